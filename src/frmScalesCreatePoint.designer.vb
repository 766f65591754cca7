<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScalesCreatePoint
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
        Me.butCancel = New System.Windows.Forms.Button
        Me.butOK = New System.Windows.Forms.Button
        Me.txtBrix = New System.Windows.Forms.TextBox
        Me.txtActual = New System.Windows.Forms.TextBox
        Me.txtRI = New System.Windows.Forms.TextBox
        Me.labBrix = New System.Windows.Forms.Label
        Me.labActual = New System.Windows.Forms.Label
        Me.labRI = New System.Windows.Forms.Label
        Me.radbutBrix = New System.Windows.Forms.RadioButton
        Me.radbutRI = New System.Windows.Forms.RadioButton
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.SuspendLayout()
        '
        'butCancel
        '
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(311, 44)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 26)
        Me.butCancel.TabIndex = 22
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(311, 12)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 26)
        Me.butOK.TabIndex = 21
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'txtBrix
        '
        Me.txtBrix.Location = New System.Drawing.Point(202, 33)
        Me.txtBrix.Name = "txtBrix"
        Me.txtBrix.Size = New System.Drawing.Size(60, 21)
        Me.txtBrix.TabIndex = 20
        '
        'txtActual
        '
        Me.txtActual.Location = New System.Drawing.Point(67, 62)
        Me.txtActual.Name = "txtActual"
        Me.txtActual.Size = New System.Drawing.Size(60, 21)
        Me.txtActual.TabIndex = 19
        '
        'txtRI
        '
        Me.txtRI.Location = New System.Drawing.Point(67, 33)
        Me.txtRI.Name = "txtRI"
        Me.txtRI.Size = New System.Drawing.Size(60, 21)
        Me.txtRI.TabIndex = 18
        '
        'labBrix
        '
        Me.labBrix.AutoSize = True
        Me.labBrix.Location = New System.Drawing.Point(153, 36)
        Me.labBrix.Name = "labBrix"
        Me.labBrix.Size = New System.Drawing.Size(29, 13)
        Me.labBrix.TabIndex = 17
        Me.labBrix.Text = "Brix:"
        '
        'labActual
        '
        Me.labActual.AutoSize = True
        Me.labActual.Location = New System.Drawing.Point(12, 65)
        Me.labActual.Name = "labActual"
        Me.labActual.Size = New System.Drawing.Size(41, 13)
        Me.labActual.TabIndex = 16
        Me.labActual.Text = "Actual:"
        '
        'labRI
        '
        Me.labRI.AutoSize = True
        Me.labRI.Location = New System.Drawing.Point(25, 36)
        Me.labRI.Name = "labRI"
        Me.labRI.Size = New System.Drawing.Size(22, 13)
        Me.labRI.TabIndex = 15
        Me.labRI.Text = "RI:"
        '
        'radbutBrix
        '
        Me.radbutBrix.AutoSize = True
        Me.radbutBrix.Location = New System.Drawing.Point(156, 8)
        Me.radbutBrix.Name = "radbutBrix"
        Me.radbutBrix.Size = New System.Drawing.Size(43, 17)
        Me.radbutBrix.TabIndex = 14
        Me.radbutBrix.TabStop = True
        Me.radbutBrix.Text = "Brix"
        Me.radbutBrix.UseVisualStyleBackColor = True
        '
        'radbutRI
        '
        Me.radbutRI.AutoSize = True
        Me.radbutRI.Location = New System.Drawing.Point(67, 8)
        Me.radbutRI.Name = "radbutRI"
        Me.radbutRI.Size = New System.Drawing.Size(36, 17)
        Me.radbutRI.TabIndex = 13
        Me.radbutRI.TabStop = True
        Me.radbutRI.Text = "RI"
        Me.radbutRI.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(401, 94)
        Me.ShapeContainer1.TabIndex = 23
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 142
        Me.LineShape1.X2 = 142
        Me.LineShape1.Y1 = 34
        Me.LineShape1.Y2 = 79
        '
        'frmScalesCreatePoint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 94)
        Me.ControlBox = False
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.txtBrix)
        Me.Controls.Add(Me.txtActual)
        Me.Controls.Add(Me.txtRI)
        Me.Controls.Add(Me.labBrix)
        Me.Controls.Add(Me.labActual)
        Me.Controls.Add(Me.labRI)
        Me.Controls.Add(Me.radbutBrix)
        Me.Controls.Add(Me.radbutRI)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScalesCreatePoint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmScalesCreatePoint"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents txtBrix As System.Windows.Forms.TextBox
    Friend WithEvents txtActual As System.Windows.Forms.TextBox
    Friend WithEvents txtRI As System.Windows.Forms.TextBox
    Friend WithEvents labBrix As System.Windows.Forms.Label
    Friend WithEvents labActual As System.Windows.Forms.Label
    Friend WithEvents labRI As System.Windows.Forms.Label
    Friend WithEvents radbutBrix As System.Windows.Forms.RadioButton
    Friend WithEvents radbutRI As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
