<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReference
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
        Me.labMelviza = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.labTemp = New System.Windows.Forms.Label
        Me.labWave = New System.Windows.Forms.Label
        Me.labRefSet = New System.Windows.Forms.Label
        Me.butClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labMelviza
        '
        Me.labMelviza.AutoSize = True
        Me.labMelviza.Location = New System.Drawing.Point(12, 9)
        Me.labMelviza.Name = "labMelviza"
        Me.labMelviza.Size = New System.Drawing.Size(105, 13)
        Me.labMelviza.TabIndex = 1
        Me.labMelviza.Text = "Melviza Refractometer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Silica:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(87, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "n"
        '
        'labTemp
        '
        Me.labTemp.AutoSize = True
        Me.labTemp.Location = New System.Drawing.Point(106, 38)
        Me.labTemp.Name = "labTemp"
        Me.labTemp.Size = New System.Drawing.Size(47, 13)
        Me.labTemp.TabIndex = 4
        Me.labTemp.Text = "labTemp"
        '
        'labWave
        '
        Me.labWave.AutoSize = True
        Me.labWave.Location = New System.Drawing.Point(106, 58)
        Me.labWave.Name = "labWave"
        Me.labWave.Size = New System.Drawing.Size(49, 13)
        Me.labWave.TabIndex = 5
        Me.labWave.Text = "labWave"
        '
        'labRefSet
        '
        Me.labRefSet.AutoSize = True
        Me.labRefSet.Location = New System.Drawing.Point(160, 46)
        Me.labRefSet.Name = "labRefSet"
        Me.labRefSet.Size = New System.Drawing.Size(54, 13)
        Me.labRefSet.TabIndex = 6
        Me.labRefSet.Text = "labRefSet"
        '
        'butClose
        '
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(323, 12)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(75, 26)
        Me.butClose.TabIndex = 19
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'frmReference
        '
        Me.AcceptButton = Me.butClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(412, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.labRefSet)
        Me.Controls.Add(Me.labWave)
        Me.Controls.Add(Me.labTemp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.labMelviza)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReference"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reference Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labMelviza As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents labTemp As System.Windows.Forms.Label
    Friend WithEvents labWave As System.Windows.Forms.Label
    Friend WithEvents labRefSet As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
