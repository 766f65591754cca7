<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMelviza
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.labWavelimits = New System.Windows.Forms.Label
        Me.comboType = New System.Windows.Forms.ComboBox
        Me.comboMelt = New System.Windows.Forms.ComboBox
        Me.comboWave = New System.Windows.Forms.ComboBox
        Me.comboTemp = New System.Windows.Forms.ComboBox
        Me.butOK = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&Melviza Type:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Melt &Code:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Wave&length:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Temperature:"
        '
        'labWavelimits
        '
        Me.labWavelimits.AutoSize = True
        Me.labWavelimits.Location = New System.Drawing.Point(109, 90)
        Me.labWavelimits.Name = "labWavelimits"
        Me.labWavelimits.Size = New System.Drawing.Size(38, 13)
        Me.labWavelimits.TabIndex = 4
        Me.labWavelimits.Text = "Label5"
        '
        'comboType
        '
        Me.comboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboType.FormattingEnabled = True
        Me.comboType.Items.AddRange(New Object() {"60/ED", "60/LR", "60/HR"})
        Me.comboType.Location = New System.Drawing.Point(112, 12)
        Me.comboType.Name = "comboType"
        Me.comboType.Size = New System.Drawing.Size(121, 21)
        Me.comboType.TabIndex = 1
        '
        'comboMelt
        '
        Me.comboMelt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMelt.FormattingEnabled = True
        Me.comboMelt.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.comboMelt.Location = New System.Drawing.Point(112, 39)
        Me.comboMelt.Name = "comboMelt"
        Me.comboMelt.Size = New System.Drawing.Size(121, 21)
        Me.comboMelt.TabIndex = 3
        '
        'comboWave
        '
        Me.comboWave.FormattingEnabled = True
        Me.comboWave.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.comboWave.Location = New System.Drawing.Point(112, 66)
        Me.comboWave.Name = "comboWave"
        Me.comboWave.Size = New System.Drawing.Size(187, 21)
        Me.comboWave.TabIndex = 5
        '
        'comboTemp
        '
        Me.comboTemp.FormattingEnabled = True
        Me.comboTemp.Items.AddRange(New Object() {"0.0", "5.0", "10.0", "15.0", "20.0", "25.0", "30.0", "35.0", "40.0", "45.0", "50.0", "55.0", "60.0"})
        Me.comboTemp.Location = New System.Drawing.Point(112, 110)
        Me.comboTemp.Name = "comboTemp"
        Me.comboTemp.Size = New System.Drawing.Size(121, 21)
        Me.comboTemp.TabIndex = 7
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(346, 12)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 26)
        Me.butOK.TabIndex = 8
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(346, 44)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 26)
        Me.butCancel.TabIndex = 9
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "(nm)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "(°C)"
        '
        'frmMelviza
        '
        Me.AcceptButton = Me.butOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(433, 154)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.comboTemp)
        Me.Controls.Add(Me.comboWave)
        Me.Controls.Add(Me.comboMelt)
        Me.Controls.Add(Me.comboType)
        Me.Controls.Add(Me.labWavelimits)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMelviza"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMelvizaSettings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents labWavelimits As System.Windows.Forms.Label
    Friend WithEvents comboType As System.Windows.Forms.ComboBox
    Friend WithEvents comboMelt As System.Windows.Forms.ComboBox
    Friend WithEvents comboWave As System.Windows.Forms.ComboBox
    Friend WithEvents comboTemp As System.Windows.Forms.ComboBox
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
