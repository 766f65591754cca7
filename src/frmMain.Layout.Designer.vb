Partial Class frmMain
    Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
    Me.tabcontrolMain = New System.Windows.Forms.TabControl()
    Me.tabpageDirect = New System.Windows.Forms.TabPage()
    Me.butDirectUDTC = New System.Windows.Forms.Button()
    Me.radbutDirectTCUser = New System.Windows.Forms.RadioButton()
    Me.radbutDirectTCSugar = New System.Windows.Forms.RadioButton()
    Me.radbutDirectTCNone = New System.Windows.Forms.RadioButton()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.butDirectPrint = New System.Windows.Forms.Button()
    Me.butDirectClear = New System.Windows.Forms.Button()
    Me.butDirectCopy = New System.Windows.Forms.Button()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.butDirectUDS = New System.Windows.Forms.Button()
    Me.txtDirectUDS = New System.Windows.Forms.TextBox()
    Me.labDirectUDS = New System.Windows.Forms.Label()
    Me.txtDirectRITC = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.txtDirectRI = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.txtDirectBrix = New System.Windows.Forms.TextBox()
    Me.txtDirectTemp = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.labDirectTC = New System.Windows.Forms.Label()
    Me.listviewDirect = New System.Windows.Forms.ListView()
    Me.colDirectTemp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.colDirectRI = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.colDirectBrix = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.colDirectRITC = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.colDirectUDS = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
    Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.tabpageHighAcc = New System.Windows.Forms.TabPage()
    Me.butHighReference = New System.Windows.Forms.Button()
    Me.butHighMelvizaAlter = New System.Windows.Forms.Button()
    Me.labHighMelvizaSettings = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.butHighUDTC = New System.Windows.Forms.Button()
    Me.radbutHighTCUser = New System.Windows.Forms.RadioButton()
    Me.radbutHighTCSugar = New System.Windows.Forms.RadioButton()
    Me.radbutHighTCNone = New System.Windows.Forms.RadioButton()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.butHighPrint = New System.Windows.Forms.Button()
    Me.butHighClear = New System.Windows.Forms.Button()
    Me.butHighCopy = New System.Windows.Forms.Button()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.butHighUDS = New System.Windows.Forms.Button()
    Me.txtHighUDS = New System.Windows.Forms.TextBox()
    Me.labHighUDS = New System.Windows.Forms.Label()
    Me.txtHighRITC = New System.Windows.Forms.TextBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.txtHighMelviza = New System.Windows.Forms.TextBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.txtHighBrix = New System.Windows.Forms.TextBox()
    Me.txtHighTemp = New System.Windows.Forms.TextBox()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.labHighTC = New System.Windows.Forms.Label()
    Me.listviewHigh = New System.Windows.Forms.ListView()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
    Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.tabpageDisp = New System.Windows.Forms.TabPage()
    Me.optbutDispModePartial = New System.Windows.Forms.RadioButton()
    Me.optbutDispModeFull = New System.Windows.Forms.RadioButton()
    Me.labDispRIC = New System.Windows.Forms.Label()
    Me.labDispRIB = New System.Windows.Forms.Label()
    Me.labDispScaling = New System.Windows.Forms.Label()
    Me.txtDispScaling = New System.Windows.Forms.TextBox()
    Me.Label34 = New System.Windows.Forms.Label()
    Me.txtDispFormula = New System.Windows.Forms.TextBox()
    Me.Label33 = New System.Windows.Forms.Label()
    Me.labDispRIA = New System.Windows.Forms.Label()
    Me.labDispMelvizaC = New System.Windows.Forms.Label()
    Me.labDispMelvizaB = New System.Windows.Forms.Label()
    Me.labDispMelvizaA = New System.Windows.Forms.Label()
    Me.TextBox16 = New System.Windows.Forms.TextBox()
    Me.TextBox15 = New System.Windows.Forms.TextBox()
    Me.TextBox14 = New System.Windows.Forms.TextBox()
    Me.txtDispMelvizaC = New System.Windows.Forms.TextBox()
    Me.txtDispMelvizaB = New System.Windows.Forms.TextBox()
    Me.txtDispMelvizaA = New System.Windows.Forms.TextBox()
    Me.butDispPrint = New System.Windows.Forms.Button()
    Me.butDispClear = New System.Windows.Forms.Button()
    Me.butDispCopy = New System.Windows.Forms.Button()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.listviewDisp = New System.Windows.Forms.ListView()
    Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.labDispMelvizaCCaption = New System.Windows.Forms.Label()
    Me.Label25 = New System.Windows.Forms.Label()
    Me.Label24 = New System.Windows.Forms.Label()
    Me.butDispRefC = New System.Windows.Forms.Button()
    Me.butDispAlterC = New System.Windows.Forms.Button()
    Me.labDispMelvizaCSettings = New System.Windows.Forms.Label()
    Me.butDispRefB = New System.Windows.Forms.Button()
    Me.butDispAlterB = New System.Windows.Forms.Button()
    Me.labDispMelvizaBSettings = New System.Windows.Forms.Label()
    Me.butDispRefA = New System.Windows.Forms.Button()
    Me.butDispAlterA = New System.Windows.Forms.Button()
    Me.labDispMelvizaASettings = New System.Windows.Forms.Label()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
    Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Label7 = New System.Windows.Forms.Label()
    Me.linklabVersion = New System.Windows.Forms.LinkLabel()
    Me.tabcontrolMain.SuspendLayout()
    Me.tabpageDirect.SuspendLayout()
    Me.tabpageHighAcc.SuspendLayout()
    Me.tabpageDisp.SuspendLayout()
    Me.SuspendLayout()
    '
    'tabcontrolMain
    '
    Me.tabcontrolMain.Controls.Add(Me.tabpageDirect)
    Me.tabcontrolMain.Controls.Add(Me.tabpageHighAcc)
    Me.tabcontrolMain.Controls.Add(Me.tabpageDisp)
    Me.tabcontrolMain.Location = New System.Drawing.Point(12, 12)
    Me.tabcontrolMain.Name = "tabcontrolMain"
    Me.tabcontrolMain.SelectedIndex = 0
    Me.tabcontrolMain.Size = New System.Drawing.Size(634, 419)
    Me.tabcontrolMain.TabIndex = 0
    '
    'tabpageDirect
    '
    Me.tabpageDirect.Controls.Add(Me.butDirectUDTC)
    Me.tabpageDirect.Controls.Add(Me.radbutDirectTCUser)
    Me.tabpageDirect.Controls.Add(Me.radbutDirectTCSugar)
    Me.tabpageDirect.Controls.Add(Me.radbutDirectTCNone)
    Me.tabpageDirect.Controls.Add(Me.Label9)
    Me.tabpageDirect.Controls.Add(Me.butDirectPrint)
    Me.tabpageDirect.Controls.Add(Me.butDirectClear)
    Me.tabpageDirect.Controls.Add(Me.butDirectCopy)
    Me.tabpageDirect.Controls.Add(Me.Label8)
    Me.tabpageDirect.Controls.Add(Me.butDirectUDS)
    Me.tabpageDirect.Controls.Add(Me.txtDirectUDS)
    Me.tabpageDirect.Controls.Add(Me.labDirectUDS)
    Me.tabpageDirect.Controls.Add(Me.txtDirectRITC)
    Me.tabpageDirect.Controls.Add(Me.Label6)
    Me.tabpageDirect.Controls.Add(Me.Label5)
    Me.tabpageDirect.Controls.Add(Me.txtDirectRI)
    Me.tabpageDirect.Controls.Add(Me.Label4)
    Me.tabpageDirect.Controls.Add(Me.txtDirectBrix)
    Me.tabpageDirect.Controls.Add(Me.txtDirectTemp)
    Me.tabpageDirect.Controls.Add(Me.Label3)
    Me.tabpageDirect.Controls.Add(Me.labDirectTC)
    Me.tabpageDirect.Controls.Add(Me.listviewDirect)
    Me.tabpageDirect.Controls.Add(Me.ShapeContainer1)
    Me.tabpageDirect.Location = New System.Drawing.Point(4, 22)
    Me.tabpageDirect.Name = "tabpageDirect"
    Me.tabpageDirect.Padding = New System.Windows.Forms.Padding(3)
    Me.tabpageDirect.Size = New System.Drawing.Size(626, 393)
    Me.tabpageDirect.TabIndex = 0
    Me.tabpageDirect.Text = "Direct Reading scale converter"
    Me.tabpageDirect.UseVisualStyleBackColor = True
    '
    'butDirectUDTC
    '
    Me.butDirectUDTC.Location = New System.Drawing.Point(518, 97)
    Me.butDirectUDTC.Name = "butDirectUDTC"
    Me.butDirectUDTC.Size = New System.Drawing.Size(75, 23)
    Me.butDirectUDTC.TabIndex = 14
    Me.butDirectUDTC.Text = "Alter..."
    Me.butDirectUDTC.UseVisualStyleBackColor = True
    '
    'radbutDirectTCUser
    '
    Me.radbutDirectTCUser.AutoSize = True
    Me.radbutDirectTCUser.Location = New System.Drawing.Point(496, 74)
    Me.radbutDirectTCUser.Name = "radbutDirectTCUser"
    Me.radbutDirectTCUser.Size = New System.Drawing.Size(87, 17)
    Me.radbutDirectTCUser.TabIndex = 13
    Me.radbutDirectTCUser.Text = "User Defined"
    Me.radbutDirectTCUser.UseVisualStyleBackColor = True
    '
    'radbutDirectTCSugar
    '
    Me.radbutDirectTCSugar.AutoSize = True
    Me.radbutDirectTCSugar.Location = New System.Drawing.Point(496, 51)
    Me.radbutDirectTCSugar.Name = "radbutDirectTCSugar"
    Me.radbutDirectTCSugar.Size = New System.Drawing.Size(53, 17)
    Me.radbutDirectTCSugar.TabIndex = 12
    Me.radbutDirectTCSugar.Text = "Sugar"
    Me.radbutDirectTCSugar.UseVisualStyleBackColor = True
    '
    'radbutDirectTCNone
    '
    Me.radbutDirectTCNone.AutoSize = True
    Me.radbutDirectTCNone.Checked = True
    Me.radbutDirectTCNone.Location = New System.Drawing.Point(496, 28)
    Me.radbutDirectTCNone.Name = "radbutDirectTCNone"
    Me.radbutDirectTCNone.Size = New System.Drawing.Size(50, 17)
    Me.radbutDirectTCNone.TabIndex = 11
    Me.radbutDirectTCNone.TabStop = True
    Me.radbutDirectTCNone.Text = "None"
    Me.radbutDirectTCNone.UseVisualStyleBackColor = True
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(493, 11)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(108, 13)
    Me.Label9.TabIndex = 18
    Me.Label9.Text = "Temp. Compensation"
    '
    'butDirectPrint
    '
    Me.butDirectPrint.Location = New System.Drawing.Point(395, 144)
    Me.butDirectPrint.Name = "butDirectPrint"
    Me.butDirectPrint.Size = New System.Drawing.Size(75, 23)
    Me.butDirectPrint.TabIndex = 10
    Me.butDirectPrint.Text = "Print"
    Me.butDirectPrint.UseVisualStyleBackColor = True
    '
    'butDirectClear
    '
    Me.butDirectClear.Location = New System.Drawing.Point(395, 115)
    Me.butDirectClear.Name = "butDirectClear"
    Me.butDirectClear.Size = New System.Drawing.Size(75, 23)
    Me.butDirectClear.TabIndex = 9
    Me.butDirectClear.Text = "Clear"
    Me.butDirectClear.UseVisualStyleBackColor = True
    '
    'butDirectCopy
    '
    Me.butDirectCopy.Location = New System.Drawing.Point(395, 86)
    Me.butDirectCopy.Name = "butDirectCopy"
    Me.butDirectCopy.Size = New System.Drawing.Size(75, 23)
    Me.butDirectCopy.TabIndex = 8
    Me.butDirectCopy.Text = "Copy"
    Me.butDirectCopy.UseVisualStyleBackColor = True
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(392, 69)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(47, 13)
    Me.Label8.TabIndex = 14
    Me.Label8.Text = "Controls"
    '
    'butDirectUDS
    '
    Me.butDirectUDS.Location = New System.Drawing.Point(395, 43)
    Me.butDirectUDS.Name = "butDirectUDS"
    Me.butDirectUDS.Size = New System.Drawing.Size(75, 23)
    Me.butDirectUDS.TabIndex = 7
    Me.butDirectUDS.Text = "&UDS..."
    Me.butDirectUDS.UseVisualStyleBackColor = True
    '
    'txtDirectUDS
    '
    Me.txtDirectUDS.Location = New System.Drawing.Point(300, 44)
    Me.txtDirectUDS.Name = "txtDirectUDS"
    Me.txtDirectUDS.Size = New System.Drawing.Size(89, 21)
    Me.txtDirectUDS.TabIndex = 5
    '
    'labDirectUDS
    '
    Me.labDirectUDS.Location = New System.Drawing.Point(300, 28)
    Me.labDirectUDS.Name = "labDirectUDS"
    Me.labDirectUDS.Size = New System.Drawing.Size(89, 13)
    Me.labDirectUDS.TabIndex = 10
    Me.labDirectUDS.Text = "UDS"
    Me.labDirectUDS.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtDirectRITC
    '
    Me.txtDirectRITC.Location = New System.Drawing.Point(229, 44)
    Me.txtDirectRITC.Name = "txtDirectRITC"
    Me.txtDirectRITC.Size = New System.Drawing.Size(65, 21)
    Me.txtDirectRITC.TabIndex = 4
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(229, 28)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(63, 13)
    Me.Label6.TabIndex = 8
    Me.Label6.Text = "RI"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(72, 28)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(65, 13)
    Me.Label5.TabIndex = 7
    Me.Label5.Text = "RI"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtDirectRI
    '
    Me.txtDirectRI.Location = New System.Drawing.Point(72, 44)
    Me.txtDirectRI.Name = "txtDirectRI"
    Me.txtDirectRI.Size = New System.Drawing.Size(65, 21)
    Me.txtDirectRI.TabIndex = 2
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(9, 28)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(57, 13)
    Me.Label4.TabIndex = 5
    Me.Label4.Text = "Temp."
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtDirectBrix
    '
    Me.txtDirectBrix.Location = New System.Drawing.Point(150, 44)
    Me.txtDirectBrix.Name = "txtDirectBrix"
    Me.txtDirectBrix.Size = New System.Drawing.Size(73, 21)
    Me.txtDirectBrix.TabIndex = 3
    '
    'txtDirectTemp
    '
    Me.txtDirectTemp.Location = New System.Drawing.Point(9, 44)
    Me.txtDirectTemp.Name = "txtDirectTemp"
    Me.txtDirectTemp.Size = New System.Drawing.Size(57, 21)
    Me.txtDirectTemp.TabIndex = 1
    Me.txtDirectTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(150, 28)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(73, 13)
    Me.Label3.TabIndex = 2
    Me.Label3.Text = "Brix"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'labDirectTC
    '
    Me.labDirectTC.AutoSize = True
    Me.labDirectTC.Location = New System.Drawing.Point(150, 11)
    Me.labDirectTC.Name = "labDirectTC"
    Me.labDirectTC.Size = New System.Drawing.Size(231, 13)
    Me.labDirectTC.TabIndex = 1
    Me.labDirectTC.Text = "Readings user defined compensated to 20.0°C"
    '
    'listviewDirect
    '
    Me.listviewDirect.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDirectTemp, Me.colDirectRI, Me.colDirectBrix, Me.colDirectRITC, Me.colDirectUDS})
    Me.listviewDirect.FullRowSelect = True
    Me.listviewDirect.GridLines = True
    Me.listviewDirect.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
    Me.listviewDirect.Location = New System.Drawing.Point(6, 71)
    Me.listviewDirect.Name = "listviewDirect"
    Me.listviewDirect.Size = New System.Drawing.Size(383, 314)
    Me.listviewDirect.TabIndex = 6
    Me.listviewDirect.UseCompatibleStateImageBehavior = False
    Me.listviewDirect.View = System.Windows.Forms.View.Details
    '
    'colDirectRI
    '
    Me.colDirectRI.Width = 75
    '
    'colDirectBrix
    '
    Me.colDirectBrix.Width = 83
    '
    'colDirectRITC
    '
    Me.colDirectRITC.Width = 70
    '
    'colDirectUDS
    '
    Me.colDirectUDS.Width = 70
    '
    'ShapeContainer1
    '
    Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
    Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
    Me.ShapeContainer1.Name = "ShapeContainer1"
    Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
    Me.ShapeContainer1.Size = New System.Drawing.Size(620, 387)
    Me.ShapeContainer1.TabIndex = 12
    Me.ShapeContainer1.TabStop = False
    '
    'LineShape2
    '
    Me.LineShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
    Me.LineShape2.Name = "LineShape2"
    Me.LineShape2.X1 = 479
    Me.LineShape2.X2 = 479
    Me.LineShape2.Y1 = 7
    Me.LineShape2.Y2 = 381
    '
    'LineShape1
    '
    Me.LineShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
    Me.LineShape1.Name = "LineShape1"
    Me.LineShape1.X1 = 140
    Me.LineShape1.X2 = 140
    Me.LineShape1.Y1 = 5
    Me.LineShape1.Y2 = 62
    '
    'tabpageHighAcc
    '
    Me.tabpageHighAcc.Controls.Add(Me.butHighReference)
    Me.tabpageHighAcc.Controls.Add(Me.butHighMelvizaAlter)
    Me.tabpageHighAcc.Controls.Add(Me.labHighMelvizaSettings)
    Me.tabpageHighAcc.Controls.Add(Me.Label17)
    Me.tabpageHighAcc.Controls.Add(Me.butHighUDTC)
    Me.tabpageHighAcc.Controls.Add(Me.radbutHighTCUser)
    Me.tabpageHighAcc.Controls.Add(Me.radbutHighTCSugar)
    Me.tabpageHighAcc.Controls.Add(Me.radbutHighTCNone)
    Me.tabpageHighAcc.Controls.Add(Me.Label1)
    Me.tabpageHighAcc.Controls.Add(Me.butHighPrint)
    Me.tabpageHighAcc.Controls.Add(Me.butHighClear)
    Me.tabpageHighAcc.Controls.Add(Me.butHighCopy)
    Me.tabpageHighAcc.Controls.Add(Me.Label10)
    Me.tabpageHighAcc.Controls.Add(Me.butHighUDS)
    Me.tabpageHighAcc.Controls.Add(Me.txtHighUDS)
    Me.tabpageHighAcc.Controls.Add(Me.labHighUDS)
    Me.tabpageHighAcc.Controls.Add(Me.txtHighRITC)
    Me.tabpageHighAcc.Controls.Add(Me.Label12)
    Me.tabpageHighAcc.Controls.Add(Me.Label13)
    Me.tabpageHighAcc.Controls.Add(Me.txtHighMelviza)
    Me.tabpageHighAcc.Controls.Add(Me.Label14)
    Me.tabpageHighAcc.Controls.Add(Me.txtHighBrix)
    Me.tabpageHighAcc.Controls.Add(Me.txtHighTemp)
    Me.tabpageHighAcc.Controls.Add(Me.Label15)
    Me.tabpageHighAcc.Controls.Add(Me.labHighTC)
    Me.tabpageHighAcc.Controls.Add(Me.listviewHigh)
    Me.tabpageHighAcc.Controls.Add(Me.ShapeContainer2)
    Me.tabpageHighAcc.Location = New System.Drawing.Point(4, 22)
    Me.tabpageHighAcc.Name = "tabpageHighAcc"
    Me.tabpageHighAcc.Padding = New System.Windows.Forms.Padding(3)
    Me.tabpageHighAcc.Size = New System.Drawing.Size(626, 393)
    Me.tabpageHighAcc.TabIndex = 1
    Me.tabpageHighAcc.Text = "High Accuracy scale converter"
    Me.tabpageHighAcc.UseVisualStyleBackColor = True
    '
    'butHighReference
    '
    Me.butHighReference.Location = New System.Drawing.Point(476, 357)
    Me.butHighReference.Name = "butHighReference"
    Me.butHighReference.Size = New System.Drawing.Size(75, 25)
    Me.butHighReference.TabIndex = 30
    Me.butHighReference.Text = "Reference"
    Me.butHighReference.UseVisualStyleBackColor = True
    '
    'butHighMelvizaAlter
    '
    Me.butHighMelvizaAlter.Location = New System.Drawing.Point(395, 357)
    Me.butHighMelvizaAlter.Name = "butHighMelvizaAlter"
    Me.butHighMelvizaAlter.Size = New System.Drawing.Size(75, 25)
    Me.butHighMelvizaAlter.TabIndex = 29
    Me.butHighMelvizaAlter.Text = "Alter"
    Me.butHighMelvizaAlter.UseVisualStyleBackColor = True
    '
    'labHighMelvizaSettings
    '
    Me.labHighMelvizaSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.labHighMelvizaSettings.Location = New System.Drawing.Point(9, 358)
    Me.labHighMelvizaSettings.Name = "labHighMelvizaSettings"
    Me.labHighMelvizaSettings.Size = New System.Drawing.Size(380, 23)
    Me.labHighMelvizaSettings.TabIndex = 46
    Me.labHighMelvizaSettings.Text = "Type: 60/ED, Melt code: 8, Wavelength: 589.6nm, Temp: 20.0°C"
    Me.labHighMelvizaSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.Location = New System.Drawing.Point(6, 340)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(74, 13)
    Me.Label17.TabIndex = 45
    Me.Label17.Text = "Melviza Settings"
    '
    'butHighUDTC
    '
    Me.butHighUDTC.Location = New System.Drawing.Point(518, 97)
    Me.butHighUDTC.Name = "butHighUDTC"
    Me.butHighUDTC.Size = New System.Drawing.Size(75, 23)
    Me.butHighUDTC.TabIndex = 28
    Me.butHighUDTC.Text = "Alter..."
    Me.butHighUDTC.UseVisualStyleBackColor = True
    '
    'radbutHighTCUser
    '
    Me.radbutHighTCUser.AutoSize = True
    Me.radbutHighTCUser.Location = New System.Drawing.Point(496, 74)
    Me.radbutHighTCUser.Name = "radbutHighTCUser"
    Me.radbutHighTCUser.Size = New System.Drawing.Size(87, 17)
    Me.radbutHighTCUser.TabIndex = 27
    Me.radbutHighTCUser.Text = "User Defined"
    Me.radbutHighTCUser.UseVisualStyleBackColor = True
    '
    'radbutHighTCSugar
    '
    Me.radbutHighTCSugar.AutoSize = True
    Me.radbutHighTCSugar.Location = New System.Drawing.Point(496, 51)
    Me.radbutHighTCSugar.Name = "radbutHighTCSugar"
    Me.radbutHighTCSugar.Size = New System.Drawing.Size(53, 17)
    Me.radbutHighTCSugar.TabIndex = 26
    Me.radbutHighTCSugar.Text = "Sugar"
    Me.radbutHighTCSugar.UseVisualStyleBackColor = True
    '
    'radbutHighTCNone
    '
    Me.radbutHighTCNone.AutoSize = True
    Me.radbutHighTCNone.Checked = True
    Me.radbutHighTCNone.Location = New System.Drawing.Point(496, 28)
    Me.radbutHighTCNone.Name = "radbutHighTCNone"
    Me.radbutHighTCNone.Size = New System.Drawing.Size(50, 17)
    Me.radbutHighTCNone.TabIndex = 25
    Me.radbutHighTCNone.TabStop = True
    Me.radbutHighTCNone.Text = "None"
    Me.radbutHighTCNone.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(493, 11)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(108, 13)
    Me.Label1.TabIndex = 40
    Me.Label1.Text = "Temp. Compensation"
    '
    'butHighPrint
    '
    Me.butHighPrint.Location = New System.Drawing.Point(395, 144)
    Me.butHighPrint.Name = "butHighPrint"
    Me.butHighPrint.Size = New System.Drawing.Size(75, 23)
    Me.butHighPrint.TabIndex = 24
    Me.butHighPrint.Text = "Print"
    Me.butHighPrint.UseVisualStyleBackColor = True
    '
    'butHighClear
    '
    Me.butHighClear.Location = New System.Drawing.Point(395, 115)
    Me.butHighClear.Name = "butHighClear"
    Me.butHighClear.Size = New System.Drawing.Size(75, 23)
    Me.butHighClear.TabIndex = 23
    Me.butHighClear.Text = "Clear"
    Me.butHighClear.UseVisualStyleBackColor = True
    '
    'butHighCopy
    '
    Me.butHighCopy.Location = New System.Drawing.Point(395, 86)
    Me.butHighCopy.Name = "butHighCopy"
    Me.butHighCopy.Size = New System.Drawing.Size(75, 23)
    Me.butHighCopy.TabIndex = 22
    Me.butHighCopy.Text = "Copy"
    Me.butHighCopy.UseVisualStyleBackColor = True
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(392, 69)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(47, 13)
    Me.Label10.TabIndex = 36
    Me.Label10.Text = "Controls"
    '
    'butHighUDS
    '
    Me.butHighUDS.Location = New System.Drawing.Point(395, 43)
    Me.butHighUDS.Name = "butHighUDS"
    Me.butHighUDS.Size = New System.Drawing.Size(75, 23)
    Me.butHighUDS.TabIndex = 21
    Me.butHighUDS.Text = "&UDS..."
    Me.butHighUDS.UseVisualStyleBackColor = True
    '
    'txtHighUDS
    '
    Me.txtHighUDS.Location = New System.Drawing.Point(300, 44)
    Me.txtHighUDS.Name = "txtHighUDS"
    Me.txtHighUDS.Size = New System.Drawing.Size(89, 21)
    Me.txtHighUDS.TabIndex = 19
    '
    'labHighUDS
    '
    Me.labHighUDS.Location = New System.Drawing.Point(300, 28)
    Me.labHighUDS.Name = "labHighUDS"
    Me.labHighUDS.Size = New System.Drawing.Size(89, 13)
    Me.labHighUDS.TabIndex = 33
    Me.labHighUDS.Text = "UDS"
    Me.labHighUDS.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtHighRITC
    '
    Me.txtHighRITC.Location = New System.Drawing.Point(229, 44)
    Me.txtHighRITC.Name = "txtHighRITC"
    Me.txtHighRITC.Size = New System.Drawing.Size(65, 21)
    Me.txtHighRITC.TabIndex = 18
    '
    'Label12
    '
    Me.Label12.Location = New System.Drawing.Point(229, 28)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(63, 13)
    Me.Label12.TabIndex = 31
    Me.Label12.Text = "RI"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label13
    '
    Me.Label13.Location = New System.Drawing.Point(72, 28)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(65, 13)
    Me.Label13.TabIndex = 30
    Me.Label13.Text = "Melviza"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtHighMelviza
    '
    Me.txtHighMelviza.Location = New System.Drawing.Point(72, 44)
    Me.txtHighMelviza.Name = "txtHighMelviza"
    Me.txtHighMelviza.Size = New System.Drawing.Size(65, 21)
    Me.txtHighMelviza.TabIndex = 16
    '
    'Label14
    '
    Me.Label14.Location = New System.Drawing.Point(9, 28)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(57, 13)
    Me.Label14.TabIndex = 28
    Me.Label14.Text = "Temp."
    Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtHighBrix
    '
    Me.txtHighBrix.Location = New System.Drawing.Point(150, 44)
    Me.txtHighBrix.Name = "txtHighBrix"
    Me.txtHighBrix.Size = New System.Drawing.Size(73, 21)
    Me.txtHighBrix.TabIndex = 17
    '
    'txtHighTemp
    '
    Me.txtHighTemp.Location = New System.Drawing.Point(9, 44)
    Me.txtHighTemp.Name = "txtHighTemp"
    Me.txtHighTemp.Size = New System.Drawing.Size(57, 21)
    Me.txtHighTemp.TabIndex = 15
    Me.txtHighTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label15
    '
    Me.Label15.Location = New System.Drawing.Point(150, 28)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(73, 13)
    Me.Label15.TabIndex = 25
    Me.Label15.Text = "Brix"
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'labHighTC
    '
    Me.labHighTC.AutoSize = True
    Me.labHighTC.Location = New System.Drawing.Point(150, 11)
    Me.labHighTC.Name = "labHighTC"
    Me.labHighTC.Size = New System.Drawing.Size(231, 13)
    Me.labHighTC.TabIndex = 24
    Me.labHighTC.Text = "Readings user defined compensated to 20.0°C"
    '
    'listviewHigh
    '
    Me.listviewHigh.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
    Me.listviewHigh.FullRowSelect = True
    Me.listviewHigh.GridLines = True
    Me.listviewHigh.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
    Me.listviewHigh.Location = New System.Drawing.Point(6, 71)
    Me.listviewHigh.Name = "listviewHigh"
    Me.listviewHigh.Size = New System.Drawing.Size(383, 258)
    Me.listviewHigh.TabIndex = 20
    Me.listviewHigh.UseCompatibleStateImageBehavior = False
    Me.listviewHigh.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader2
    '
    Me.ColumnHeader2.Width = 75
    '
    'ColumnHeader3
    '
    Me.ColumnHeader3.Width = 83
    '
    'ColumnHeader4
    '
    Me.ColumnHeader4.Width = 70
    '
    'ColumnHeader5
    '
    Me.ColumnHeader5.Width = 70
    '
    'ShapeContainer2
    '
    Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
    Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
    Me.ShapeContainer2.Name = "ShapeContainer2"
    Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3})
    Me.ShapeContainer2.Size = New System.Drawing.Size(620, 387)
    Me.ShapeContainer2.TabIndex = 49
    Me.ShapeContainer2.TabStop = False
    '
    'LineShape4
    '
    Me.LineShape4.BorderColor = System.Drawing.SystemColors.AppWorkspace
    Me.LineShape4.Name = "LineShape4"
    Me.LineShape4.X1 = 479
    Me.LineShape4.X2 = 479
    Me.LineShape4.Y1 = 5
    Me.LineShape4.Y2 = 323
    '
    'LineShape3
    '
    Me.LineShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
    Me.LineShape3.Name = "LineShape3"
    Me.LineShape3.X1 = 140
    Me.LineShape3.X2 = 140
    Me.LineShape3.Y1 = 5
    Me.LineShape3.Y2 = 62
    '
    'tabpageDisp
    '
    Me.tabpageDisp.Controls.Add(Me.optbutDispModePartial)
    Me.tabpageDisp.Controls.Add(Me.optbutDispModeFull)
    Me.tabpageDisp.Controls.Add(Me.labDispRIC)
    Me.tabpageDisp.Controls.Add(Me.labDispRIB)
    Me.tabpageDisp.Controls.Add(Me.labDispScaling)
    Me.tabpageDisp.Controls.Add(Me.txtDispScaling)
    Me.tabpageDisp.Controls.Add(Me.Label34)
    Me.tabpageDisp.Controls.Add(Me.txtDispFormula)
    Me.tabpageDisp.Controls.Add(Me.Label33)
    Me.tabpageDisp.Controls.Add(Me.labDispRIA)
    Me.tabpageDisp.Controls.Add(Me.labDispMelvizaC)
    Me.tabpageDisp.Controls.Add(Me.labDispMelvizaB)
    Me.tabpageDisp.Controls.Add(Me.labDispMelvizaA)
    Me.tabpageDisp.Controls.Add(Me.TextBox16)
    Me.tabpageDisp.Controls.Add(Me.TextBox15)
    Me.tabpageDisp.Controls.Add(Me.TextBox14)
    Me.tabpageDisp.Controls.Add(Me.txtDispMelvizaC)
    Me.tabpageDisp.Controls.Add(Me.txtDispMelvizaB)
    Me.tabpageDisp.Controls.Add(Me.txtDispMelvizaA)
    Me.tabpageDisp.Controls.Add(Me.butDispPrint)
    Me.tabpageDisp.Controls.Add(Me.butDispClear)
    Me.tabpageDisp.Controls.Add(Me.butDispCopy)
    Me.tabpageDisp.Controls.Add(Me.Label19)
    Me.tabpageDisp.Controls.Add(Me.listviewDisp)
    Me.tabpageDisp.Controls.Add(Me.labDispMelvizaCCaption)
    Me.tabpageDisp.Controls.Add(Me.Label25)
    Me.tabpageDisp.Controls.Add(Me.Label24)
    Me.tabpageDisp.Controls.Add(Me.butDispRefC)
    Me.tabpageDisp.Controls.Add(Me.butDispAlterC)
    Me.tabpageDisp.Controls.Add(Me.labDispMelvizaCSettings)
    Me.tabpageDisp.Controls.Add(Me.butDispRefB)
    Me.tabpageDisp.Controls.Add(Me.butDispAlterB)
    Me.tabpageDisp.Controls.Add(Me.labDispMelvizaBSettings)
    Me.tabpageDisp.Controls.Add(Me.butDispRefA)
    Me.tabpageDisp.Controls.Add(Me.butDispAlterA)
    Me.tabpageDisp.Controls.Add(Me.labDispMelvizaASettings)
    Me.tabpageDisp.Controls.Add(Me.Label21)
    Me.tabpageDisp.Controls.Add(Me.ShapeContainer3)
    Me.tabpageDisp.Location = New System.Drawing.Point(4, 22)
    Me.tabpageDisp.Name = "tabpageDisp"
    Me.tabpageDisp.Size = New System.Drawing.Size(626, 393)
    Me.tabpageDisp.TabIndex = 2
    Me.tabpageDisp.Text = "Dispersion calculator"
    Me.tabpageDisp.UseVisualStyleBackColor = True
    '
    'optbutDispModePartial
    '
    Me.optbutDispModePartial.AutoSize = True
    Me.optbutDispModePartial.Location = New System.Drawing.Point(517, 58)
    Me.optbutDispModePartial.Name = "optbutDispModePartial"
    Me.optbutDispModePartial.Size = New System.Drawing.Size(106, 17)
    Me.optbutDispModePartial.TabIndex = 38
    Me.optbutDispModePartial.TabStop = True
    Me.optbutDispModePartial.Text = "Partial dispersion"
    Me.optbutDispModePartial.UseVisualStyleBackColor = True
    '
    'optbutDispModeFull
    '
    Me.optbutDispModeFull.AutoSize = True
    Me.optbutDispModeFull.Location = New System.Drawing.Point(518, 35)
    Me.optbutDispModeFull.Name = "optbutDispModeFull"
    Me.optbutDispModeFull.Size = New System.Drawing.Size(92, 17)
    Me.optbutDispModeFull.TabIndex = 37
    Me.optbutDispModeFull.TabStop = True
    Me.optbutDispModeFull.Text = "Full dispersion"
    Me.optbutDispModeFull.UseVisualStyleBackColor = True
    '
    'labDispRIC
    '
    Me.labDispRIC.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.labDispRIC.Location = New System.Drawing.Point(272, 13)
    Me.labDispRIC.Name = "labDispRIC"
    Me.labDispRIC.Size = New System.Drawing.Size(42, 13)
    Me.labDispRIC.TabIndex = 86
    Me.labDispRIC.Text = "RI (3)"
    Me.labDispRIC.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'labDispRIB
    '
    Me.labDispRIB.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.labDispRIB.Location = New System.Drawing.Point(224, 13)
    Me.labDispRIB.Name = "labDispRIB"
    Me.labDispRIB.Size = New System.Drawing.Size(42, 13)
    Me.labDispRIB.TabIndex = 85
    Me.labDispRIB.Text = "RI (2)"
    Me.labDispRIB.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'labDispScaling
    '
    Me.labDispScaling.Location = New System.Drawing.Point(515, 88)
    Me.labDispScaling.Name = "labDispScaling"
    Me.labDispScaling.Size = New System.Drawing.Size(45, 34)
    Me.labDispScaling.TabIndex = 39
    Me.labDispScaling.Text = "Scaling factor"
    '
    'txtDispScaling
    '
    Me.txtDispScaling.Location = New System.Drawing.Point(566, 88)
    Me.txtDispScaling.Name = "txtDispScaling"
    Me.txtDispScaling.Size = New System.Drawing.Size(50, 21)
    Me.txtDispScaling.TabIndex = 40
    Me.txtDispScaling.Text = "1.3633"
    '
    'Label34
    '
    Me.Label34.AutoSize = True
    Me.Label34.Location = New System.Drawing.Point(508, 13)
    Me.Label34.Name = "Label34"
    Me.Label34.Size = New System.Drawing.Size(87, 13)
    Me.Label34.TabIndex = 82
    Me.Label34.Text = "Dispersion Setup"
    '
    'txtDispFormula
    '
    Me.txtDispFormula.Location = New System.Drawing.Point(333, 29)
    Me.txtDispFormula.Name = "txtDispFormula"
    Me.txtDispFormula.Size = New System.Drawing.Size(90, 21)
    Me.txtDispFormula.TabIndex = 80
    '
    'Label33
    '
    Me.Label33.AutoSize = True
    Me.Label33.Location = New System.Drawing.Point(330, 13)
    Me.Label33.Name = "Label33"
    Me.Label33.Size = New System.Drawing.Size(56, 13)
    Me.Label33.TabIndex = 79
    Me.Label33.Text = "Dispersion"
    '
    'labDispRIA
    '
    Me.labDispRIA.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.labDispRIA.Location = New System.Drawing.Point(174, 13)
    Me.labDispRIA.Name = "labDispRIA"
    Me.labDispRIA.Size = New System.Drawing.Size(42, 13)
    Me.labDispRIA.TabIndex = 76
    Me.labDispRIA.Text = "RI (1)"
    Me.labDispRIA.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'labDispMelvizaC
    '
    Me.labDispMelvizaC.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.labDispMelvizaC.Location = New System.Drawing.Point(118, 13)
    Me.labDispMelvizaC.Name = "labDispMelvizaC"
    Me.labDispMelvizaC.Size = New System.Drawing.Size(50, 13)
    Me.labDispMelvizaC.TabIndex = 75
    Me.labDispMelvizaC.Text = "Melviza (3)"
    Me.labDispMelvizaC.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'labDispMelvizaB
    '
    Me.labDispMelvizaB.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.labDispMelvizaB.Location = New System.Drawing.Point(62, 13)
    Me.labDispMelvizaB.Name = "labDispMelvizaB"
    Me.labDispMelvizaB.Size = New System.Drawing.Size(50, 13)
    Me.labDispMelvizaB.TabIndex = 74
    Me.labDispMelvizaB.Text = "Melviza (2)"
    Me.labDispMelvizaB.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'labDispMelvizaA
    '
    Me.labDispMelvizaA.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.labDispMelvizaA.Location = New System.Drawing.Point(6, 13)
    Me.labDispMelvizaA.Name = "labDispMelvizaA"
    Me.labDispMelvizaA.Size = New System.Drawing.Size(50, 13)
    Me.labDispMelvizaA.TabIndex = 73
    Me.labDispMelvizaA.Text = "Melviza (1)"
    Me.labDispMelvizaA.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'TextBox16
    '
    Me.TextBox16.Enabled = False
    Me.TextBox16.Location = New System.Drawing.Point(275, 29)
    Me.TextBox16.Name = "TextBox16"
    Me.TextBox16.Size = New System.Drawing.Size(45, 21)
    Me.TextBox16.TabIndex = 72
    '
    'TextBox15
    '
    Me.TextBox15.Enabled = False
    Me.TextBox15.Location = New System.Drawing.Point(224, 29)
    Me.TextBox15.Name = "TextBox15"
    Me.TextBox15.Size = New System.Drawing.Size(45, 21)
    Me.TextBox15.TabIndex = 71
    '
    'TextBox14
    '
    Me.TextBox14.Enabled = False
    Me.TextBox14.Location = New System.Drawing.Point(173, 29)
    Me.TextBox14.Name = "TextBox14"
    Me.TextBox14.Size = New System.Drawing.Size(45, 21)
    Me.TextBox14.TabIndex = 70
    '
    'txtDispMelvizaC
    '
    Me.txtDispMelvizaC.Location = New System.Drawing.Point(117, 29)
    Me.txtDispMelvizaC.Name = "txtDispMelvizaC"
    Me.txtDispMelvizaC.Size = New System.Drawing.Size(50, 21)
    Me.txtDispMelvizaC.TabIndex = 33
    '
    'txtDispMelvizaB
    '
    Me.txtDispMelvizaB.Location = New System.Drawing.Point(61, 29)
    Me.txtDispMelvizaB.Name = "txtDispMelvizaB"
    Me.txtDispMelvizaB.Size = New System.Drawing.Size(50, 21)
    Me.txtDispMelvizaB.TabIndex = 32
    '
    'txtDispMelvizaA
    '
    Me.txtDispMelvizaA.Location = New System.Drawing.Point(5, 29)
    Me.txtDispMelvizaA.Name = "txtDispMelvizaA"
    Me.txtDispMelvizaA.Size = New System.Drawing.Size(50, 21)
    Me.txtDispMelvizaA.TabIndex = 31
    '
    'butDispPrint
    '
    Me.butDispPrint.Location = New System.Drawing.Point(429, 128)
    Me.butDispPrint.Name = "butDispPrint"
    Me.butDispPrint.Size = New System.Drawing.Size(68, 23)
    Me.butDispPrint.TabIndex = 36
    Me.butDispPrint.Text = "Print"
    Me.butDispPrint.UseVisualStyleBackColor = True
    '
    'butDispClear
    '
    Me.butDispClear.Location = New System.Drawing.Point(429, 99)
    Me.butDispClear.Name = "butDispClear"
    Me.butDispClear.Size = New System.Drawing.Size(68, 23)
    Me.butDispClear.TabIndex = 35
    Me.butDispClear.Text = "Clear"
    Me.butDispClear.UseVisualStyleBackColor = True
    '
    'butDispCopy
    '
    Me.butDispCopy.Location = New System.Drawing.Point(429, 70)
    Me.butDispCopy.Name = "butDispCopy"
    Me.butDispCopy.Size = New System.Drawing.Size(68, 23)
    Me.butDispCopy.TabIndex = 34
    Me.butDispCopy.Text = "Copy"
    Me.butDispCopy.UseVisualStyleBackColor = True
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Location = New System.Drawing.Point(429, 54)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(47, 13)
    Me.Label19.TabIndex = 63
    Me.Label19.Text = "Controls"
    '
    'listviewDisp
    '
    Me.listviewDisp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17})
    Me.listviewDisp.FullRowSelect = True
    Me.listviewDisp.GridLines = True
    Me.listviewDisp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
    Me.listviewDisp.Location = New System.Drawing.Point(6, 56)
    Me.listviewDisp.Name = "listviewDisp"
    Me.listviewDisp.Size = New System.Drawing.Size(417, 220)
    Me.listviewDisp.TabIndex = 62
    Me.listviewDisp.UseCompatibleStateImageBehavior = False
    Me.listviewDisp.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader11
    '
    Me.ColumnHeader11.Width = 50
    '
    'ColumnHeader12
    '
    Me.ColumnHeader12.Width = 55
    '
    'ColumnHeader13
    '
    Me.ColumnHeader13.Width = 55
    '
    'ColumnHeader14
    '
    Me.ColumnHeader14.Width = 52
    '
    'ColumnHeader15
    '
    Me.ColumnHeader15.Width = 52
    '
    'ColumnHeader16
    '
    Me.ColumnHeader16.Width = 53
    '
    'ColumnHeader17
    '
    Me.ColumnHeader17.Width = 78
    '
    'labDispMelvizaCCaption
    '
    Me.labDispMelvizaCCaption.AutoSize = True
    Me.labDispMelvizaCCaption.Location = New System.Drawing.Point(6, 366)
    Me.labDispMelvizaCCaption.Name = "labDispMelvizaCCaption"
    Me.labDispMelvizaCCaption.Size = New System.Drawing.Size(49, 13)
    Me.labDispMelvizaCCaption.TabIndex = 61
    Me.labDispMelvizaCCaption.Text = "Melviza (3)"
    '
    'Label25
    '
    Me.Label25.AutoSize = True
    Me.Label25.Location = New System.Drawing.Point(6, 334)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(49, 13)
    Me.Label25.TabIndex = 60
    Me.Label25.Text = "Melviza (2)"
    '
    'Label24
    '
    Me.Label24.AutoSize = True
    Me.Label24.Location = New System.Drawing.Point(6, 302)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(49, 13)
    Me.Label24.TabIndex = 59
    Me.Label24.Text = "Melviza (1)"
    '
    'butDispRefC
    '
    Me.butDispRefC.Location = New System.Drawing.Point(479, 360)
    Me.butDispRefC.Name = "butDispRefC"
    Me.butDispRefC.Size = New System.Drawing.Size(75, 25)
    Me.butDispRefC.TabIndex = 46
    Me.butDispRefC.Text = "Reference"
    Me.butDispRefC.UseVisualStyleBackColor = True
    '
    'butDispAlterC
    '
    Me.butDispAlterC.Location = New System.Drawing.Point(398, 360)
    Me.butDispAlterC.Name = "butDispAlterC"
    Me.butDispAlterC.Size = New System.Drawing.Size(75, 25)
    Me.butDispAlterC.TabIndex = 43
    Me.butDispAlterC.Text = "Alter"
    Me.butDispAlterC.UseVisualStyleBackColor = True
    '
    'labDispMelvizaCSettings
    '
    Me.labDispMelvizaCSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.labDispMelvizaCSettings.Location = New System.Drawing.Point(61, 361)
    Me.labDispMelvizaCSettings.Name = "labDispMelvizaCSettings"
    Me.labDispMelvizaCSettings.Size = New System.Drawing.Size(331, 23)
    Me.labDispMelvizaCSettings.TabIndex = 56
    Me.labDispMelvizaCSettings.Text = "Type: 60/ED, Melt code: 8, Wavelength: 589.6nm, Temp: 20.0°C"
    Me.labDispMelvizaCSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'butDispRefB
    '
    Me.butDispRefB.Location = New System.Drawing.Point(479, 328)
    Me.butDispRefB.Name = "butDispRefB"
    Me.butDispRefB.Size = New System.Drawing.Size(75, 25)
    Me.butDispRefB.TabIndex = 45
    Me.butDispRefB.Text = "Reference"
    Me.butDispRefB.UseVisualStyleBackColor = True
    '
    'butDispAlterB
    '
    Me.butDispAlterB.Location = New System.Drawing.Point(398, 328)
    Me.butDispAlterB.Name = "butDispAlterB"
    Me.butDispAlterB.Size = New System.Drawing.Size(75, 25)
    Me.butDispAlterB.TabIndex = 42
    Me.butDispAlterB.Text = "Alter"
    Me.butDispAlterB.UseVisualStyleBackColor = True
    '
    'labDispMelvizaBSettings
    '
    Me.labDispMelvizaBSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.labDispMelvizaBSettings.Location = New System.Drawing.Point(61, 329)
    Me.labDispMelvizaBSettings.Name = "labDispMelvizaBSettings"
    Me.labDispMelvizaBSettings.Size = New System.Drawing.Size(331, 23)
    Me.labDispMelvizaBSettings.TabIndex = 53
    Me.labDispMelvizaBSettings.Text = "Type: 60/ED, Melt code: 8, Wavelength: 589.6nm, Temp: 20.0°C"
    Me.labDispMelvizaBSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'butDispRefA
    '
    Me.butDispRefA.Location = New System.Drawing.Point(479, 296)
    Me.butDispRefA.Name = "butDispRefA"
    Me.butDispRefA.Size = New System.Drawing.Size(75, 25)
    Me.butDispRefA.TabIndex = 44
    Me.butDispRefA.Text = "Reference"
    Me.butDispRefA.UseVisualStyleBackColor = True
    '
    'butDispAlterA
    '
    Me.butDispAlterA.Location = New System.Drawing.Point(398, 296)
    Me.butDispAlterA.Name = "butDispAlterA"
    Me.butDispAlterA.Size = New System.Drawing.Size(75, 25)
    Me.butDispAlterA.TabIndex = 41
    Me.butDispAlterA.Text = "Alter"
    Me.butDispAlterA.UseVisualStyleBackColor = True
    '
    'labDispMelvizaASettings
    '
    Me.labDispMelvizaASettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.labDispMelvizaASettings.Location = New System.Drawing.Point(61, 297)
    Me.labDispMelvizaASettings.Name = "labDispMelvizaASettings"
    Me.labDispMelvizaASettings.Size = New System.Drawing.Size(331, 23)
    Me.labDispMelvizaASettings.TabIndex = 50
    Me.labDispMelvizaASettings.Text = "Type: 60/ED, Melt code: 8, Wavelength: 589.6nm, Temp: 20.0°C"
    Me.labDispMelvizaASettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Location = New System.Drawing.Point(6, 279)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(133, 13)
    Me.Label21.TabIndex = 49
    Me.Label21.Text = "Instrument Configurations"
    '
    'ShapeContainer3
    '
    Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
    Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
    Me.ShapeContainer3.Name = "ShapeContainer3"
    Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape5})
    Me.ShapeContainer3.Size = New System.Drawing.Size(626, 393)
    Me.ShapeContainer3.TabIndex = 81
    Me.ShapeContainer3.TabStop = False
    '
    'LineShape6
    '
    Me.LineShape6.BorderColor = System.Drawing.SystemColors.AppWorkspace
    Me.LineShape6.Name = "LineShape6"
    Me.LineShape6.X1 = 503
    Me.LineShape6.X2 = 503
    Me.LineShape6.Y1 = 11
    Me.LineShape6.Y2 = 276
    '
    'LineShape5
    '
    Me.LineShape5.BorderColor = System.Drawing.SystemColors.AppWorkspace
    Me.LineShape5.Name = "LineShape5"
    Me.LineShape5.X1 = 326
    Me.LineShape5.X2 = 326
    Me.LineShape5.Y1 = 7
    Me.LineShape5.Y2 = 51
    '
    'ColumnHeader7
    '
    Me.ColumnHeader7.Width = 75
    '
    'ColumnHeader8
    '
    Me.ColumnHeader8.Width = 83
    '
    'ColumnHeader9
    '
    Me.ColumnHeader9.Width = 70
    '
    'ColumnHeader10
    '
    Me.ColumnHeader10.Width = 70
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(9, 440)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(216, 13)
    Me.Label7.TabIndex = 8
    Me.Label7.Text = "© 2017 Example Instruments Ltd. or one of its subsidiaries"
    '
    'linklabVersion
    '
    Me.linklabVersion.Location = New System.Drawing.Point(319, 440)
    Me.linklabVersion.Name = "linklabVersion"
    Me.linklabVersion.Size = New System.Drawing.Size(330, 13)
    Me.linklabVersion.TabIndex = 47
    Me.linklabVersion.TabStop = True
    Me.linklabVersion.Text = "linklabVersion"
    Me.linklabVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'frmMain
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(659, 462)
    Me.Controls.Add(Me.linklabVersion)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.tabcontrolMain)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "frmMain"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Melviza Utility Program"
    Me.tabcontrolMain.ResumeLayout(False)
    Me.tabpageDirect.ResumeLayout(False)
    Me.tabpageDirect.PerformLayout()
    Me.tabpageHighAcc.ResumeLayout(False)
    Me.tabpageHighAcc.PerformLayout()
    Me.tabpageDisp.ResumeLayout(False)
    Me.tabpageDisp.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()
End Sub
End Class
