<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScalesCreate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.picGraph = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.listviewTerms = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.radbutTerm6 = New System.Windows.Forms.RadioButton()
        Me.radbutTerm5 = New System.Windows.Forms.RadioButton()
        Me.radbutTerm4 = New System.Windows.Forms.RadioButton()
        Me.radbutTerm3 = New System.Windows.Forms.RadioButton()
        Me.radbutTerm2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.butAlter = New System.Windows.Forms.Button()
        Me.butAdd = New System.Windows.Forms.Button()
        Me.listviewSource = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.comboActFormat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butNew = New System.Windows.Forms.Button()
        Me.butOpen = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butAddScale = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.picGraph)
        Me.GroupBox4.Location = New System.Drawing.Point(458, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(550, 441)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Result Graph"
        '
        'picGraph
        '
        Me.picGraph.BackColor = System.Drawing.Color.White
        Me.picGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picGraph.Location = New System.Drawing.Point(19, 26)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(514, 397)
        Me.picGraph.TabIndex = 0
        Me.picGraph.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.listviewTerms)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.radbutTerm6)
        Me.GroupBox3.Controls.Add(Me.radbutTerm5)
        Me.GroupBox3.Controls.Add(Me.radbutTerm4)
        Me.GroupBox3.Controls.Add(Me.radbutTerm3)
        Me.GroupBox3.Controls.Add(Me.radbutTerm2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 297)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(440, 156)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Constants"
        '
        'listviewTerms
        '
        Me.listviewTerms.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.listviewTerms.FullRowSelect = True
        Me.listviewTerms.GridLines = True
        Me.listviewTerms.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listviewTerms.Location = New System.Drawing.Point(136, 55)
        Me.listviewTerms.Name = "listviewTerms"
        Me.listviewTerms.Size = New System.Drawing.Size(288, 83)
        Me.listviewTerms.TabIndex = 7
        Me.listviewTerms.UseCompatibleStateImageBehavior = False
        Me.listviewTerms.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Term"
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Constant"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Term"
        Me.ColumnHeader8.Width = 40
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Constant"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Terms:"
        '
        'radbutTerm6
        '
        Me.radbutTerm6.AutoSize = True
        Me.radbutTerm6.Location = New System.Drawing.Point(284, 25)
        Me.radbutTerm6.Name = "radbutTerm6"
        Me.radbutTerm6.Size = New System.Drawing.Size(31, 17)
        Me.radbutTerm6.TabIndex = 5
        Me.radbutTerm6.TabStop = True
        Me.radbutTerm6.Text = "&6"
        Me.radbutTerm6.UseVisualStyleBackColor = True
        '
        'radbutTerm5
        '
        Me.radbutTerm5.AutoSize = True
        Me.radbutTerm5.Location = New System.Drawing.Point(247, 25)
        Me.radbutTerm5.Name = "radbutTerm5"
        Me.radbutTerm5.Size = New System.Drawing.Size(31, 17)
        Me.radbutTerm5.TabIndex = 4
        Me.radbutTerm5.TabStop = True
        Me.radbutTerm5.Text = "&5"
        Me.radbutTerm5.UseVisualStyleBackColor = True
        '
        'radbutTerm4
        '
        Me.radbutTerm4.AutoSize = True
        Me.radbutTerm4.Location = New System.Drawing.Point(210, 25)
        Me.radbutTerm4.Name = "radbutTerm4"
        Me.radbutTerm4.Size = New System.Drawing.Size(31, 17)
        Me.radbutTerm4.TabIndex = 3
        Me.radbutTerm4.TabStop = True
        Me.radbutTerm4.Text = "&4"
        Me.radbutTerm4.UseVisualStyleBackColor = True
        '
        'radbutTerm3
        '
        Me.radbutTerm3.AutoSize = True
        Me.radbutTerm3.Location = New System.Drawing.Point(173, 25)
        Me.radbutTerm3.Name = "radbutTerm3"
        Me.radbutTerm3.Size = New System.Drawing.Size(31, 17)
        Me.radbutTerm3.TabIndex = 2
        Me.radbutTerm3.TabStop = True
        Me.radbutTerm3.Text = "&3"
        Me.radbutTerm3.UseVisualStyleBackColor = True
        '
        'radbutTerm2
        '
        Me.radbutTerm2.AutoSize = True
        Me.radbutTerm2.Location = New System.Drawing.Point(136, 25)
        Me.radbutTerm2.Name = "radbutTerm2"
        Me.radbutTerm2.Size = New System.Drawing.Size(31, 17)
        Me.radbutTerm2.TabIndex = 1
        Me.radbutTerm2.TabStop = True
        Me.radbutTerm2.Text = "&2"
        Me.radbutTerm2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Number of Terms:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.butDelete)
        Me.GroupBox2.Controls.Add(Me.butAlter)
        Me.GroupBox2.Controls.Add(Me.butAdd)
        Me.GroupBox2.Controls.Add(Me.listviewSource)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 79)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(440, 212)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sa&mple Data"
        '
        'butDelete
        '
        Me.butDelete.Location = New System.Drawing.Point(346, 91)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(78, 26)
        Me.butDelete.TabIndex = 3
        Me.butDelete.Text = "&Delete"
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'butAlter
        '
        Me.butAlter.Location = New System.Drawing.Point(346, 59)
        Me.butAlter.Name = "butAlter"
        Me.butAlter.Size = New System.Drawing.Size(78, 26)
        Me.butAlter.TabIndex = 2
        Me.butAlter.Text = "A&lter..."
        Me.butAlter.UseVisualStyleBackColor = True
        '
        'butAdd
        '
        Me.butAdd.Location = New System.Drawing.Point(346, 27)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(78, 26)
        Me.butAdd.TabIndex = 1
        Me.butAdd.Text = "&Add..."
        Me.butAdd.UseVisualStyleBackColor = True
        '
        'listviewSource
        '
        Me.listviewSource.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.listviewSource.FullRowSelect = True
        Me.listviewSource.GridLines = True
        Me.listviewSource.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listviewSource.Location = New System.Drawing.Point(12, 27)
        Me.listviewSource.Name = "listviewSource"
        Me.listviewSource.Size = New System.Drawing.Size(328, 165)
        Me.listviewSource.TabIndex = 0
        Me.listviewSource.UseCompatibleStateImageBehavior = False
        Me.listviewSource.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "RI"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Brix"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Actual"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Calc"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Error"
        '
        'comboActFormat
        '
        Me.comboActFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboActFormat.FormattingEnabled = True
        Me.comboActFormat.Items.AddRange(New Object() {"0.00000", "0.0000", "0.000", "0.00", "0.0", "0."})
        Me.comboActFormat.Location = New System.Drawing.Point(292, 26)
        Me.comboActFormat.Name = "comboActFormat"
        Me.comboActFormat.Size = New System.Drawing.Size(81, 21)
        Me.comboActFormat.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(207, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Actual Format:"
        '
        'butNew
        '
        Me.butNew.Location = New System.Drawing.Point(12, 468)
        Me.butNew.Name = "butNew"
        Me.butNew.Size = New System.Drawing.Size(82, 26)
        Me.butNew.TabIndex = 7
        Me.butNew.Text = "New"
        Me.butNew.UseVisualStyleBackColor = True
        '
        'butOpen
        '
        Me.butOpen.Location = New System.Drawing.Point(100, 468)
        Me.butOpen.Name = "butOpen"
        Me.butOpen.Size = New System.Drawing.Size(82, 26)
        Me.butOpen.TabIndex = 8
        Me.butOpen.Text = "Open"
        Me.butOpen.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Location = New System.Drawing.Point(188, 468)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(82, 26)
        Me.butSave.TabIndex = 9
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'butAddScale
        '
        Me.butAddScale.Location = New System.Drawing.Point(276, 468)
        Me.butAddScale.Name = "butAddScale"
        Me.butAddScale.Size = New System.Drawing.Size(82, 26)
        Me.butAddScale.TabIndex = 10
        Me.butAddScale.Text = "Add Scale..."
        Me.butAddScale.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Location = New System.Drawing.Point(364, 468)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(82, 26)
        Me.butClose.TabIndex = 11
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.comboActFormat)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 61)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(84, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(100, 21)
        Me.txtName.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "&Name:"
        '
        'frmScalesCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1025, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butAddScale)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.butOpen)
        Me.Controls.Add(Me.butNew)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScalesCreate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Defined Scale Calculator"
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents listviewTerms As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents radbutTerm6 As System.Windows.Forms.RadioButton
    Friend WithEvents radbutTerm5 As System.Windows.Forms.RadioButton
    Friend WithEvents radbutTerm4 As System.Windows.Forms.RadioButton
    Friend WithEvents radbutTerm3 As System.Windows.Forms.RadioButton
    Friend WithEvents radbutTerm2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents comboActFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butDelete As System.Windows.Forms.Button
    Friend WithEvents butAlter As System.Windows.Forms.Button
    Friend WithEvents butAdd As System.Windows.Forms.Button
    Friend WithEvents listviewSource As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents butNew As System.Windows.Forms.Button
    Friend WithEvents butOpen As System.Windows.Forms.Button
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents butAddScale As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader

End Class
