<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScales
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labNoOf = New System.Windows.Forms.Label()
        Me.listboxScales = New System.Windows.Forms.ListBox()
        Me.butClose = New System.Windows.Forms.Button()
        Me.butAdd = New System.Windows.Forms.Button()
        Me.butCreate = New System.Windows.Forms.Button()
        Me.butEdit = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Scales"
        '
        'labNoOf
        '
        Me.labNoOf.AutoSize = True
        Me.labNoOf.Location = New System.Drawing.Point(15, 36)
        Me.labNoOf.Name = "labNoOf"
        Me.labNoOf.Size = New System.Drawing.Size(38, 13)
        Me.labNoOf.TabIndex = 1
        Me.labNoOf.Text = "Label2"
        '
        'listboxScales
        '
        Me.listboxScales.FormattingEnabled = True
        Me.listboxScales.Location = New System.Drawing.Point(72, 12)
        Me.listboxScales.Name = "listboxScales"
        Me.listboxScales.Size = New System.Drawing.Size(158, 173)
        Me.listboxScales.Sorted = True
        Me.listboxScales.TabIndex = 0
        '
        'butClose
        '
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(375, 12)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(75, 26)
        Me.butClose.TabIndex = 5
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'butAdd
        '
        Me.butAdd.Location = New System.Drawing.Point(236, 13)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.Size = New System.Drawing.Size(103, 26)
        Me.butAdd.TabIndex = 1
        Me.butAdd.Text = "&Add Scale..."
        Me.butAdd.UseVisualStyleBackColor = True
        '
        'butCreate
        '
        Me.butCreate.Location = New System.Drawing.Point(236, 45)
        Me.butCreate.Name = "butCreate"
        Me.butCreate.Size = New System.Drawing.Size(103, 26)
        Me.butCreate.TabIndex = 2
        Me.butCreate.Text = "&Create Scale..."
        Me.butCreate.UseVisualStyleBackColor = True
        '
        'butEdit
        '
        Me.butEdit.Location = New System.Drawing.Point(236, 77)
        Me.butEdit.Name = "butEdit"
        Me.butEdit.Size = New System.Drawing.Size(103, 26)
        Me.butEdit.TabIndex = 3
        Me.butEdit.Text = "&Edit Scale..."
        Me.butEdit.UseVisualStyleBackColor = True
        '
        'butDelete
        '
        Me.butDelete.Location = New System.Drawing.Point(236, 109)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(103, 26)
        Me.butDelete.TabIndex = 4
        Me.butDelete.Text = "Delete Scale"
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'frmScales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(463, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.butEdit)
        Me.Controls.Add(Me.butCreate)
        Me.Controls.Add(Me.butAdd)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.listboxScales)
        Me.Controls.Add(Me.labNoOf)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScales"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Defined Scales"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labNoOf As System.Windows.Forms.Label
    Friend WithEvents listboxScales As System.Windows.Forms.ListBox
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents butAdd As System.Windows.Forms.Button
    Friend WithEvents butCreate As System.Windows.Forms.Button
    Friend WithEvents butEdit As System.Windows.Forms.Button
    Friend WithEvents butDelete As System.Windows.Forms.Button
End Class
