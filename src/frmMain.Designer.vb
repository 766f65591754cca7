<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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


    Friend WithEvents tabcontrolMain As System.Windows.Forms.TabControl
    Friend WithEvents tabpageDirect As System.Windows.Forms.TabPage
    Friend WithEvents tabpageHighAcc As System.Windows.Forms.TabPage
    Friend WithEvents tabpageDisp As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDirectBrix As System.Windows.Forms.TextBox
    Friend WithEvents txtDirectTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labDirectTC As System.Windows.Forms.Label
    Friend WithEvents listviewDirect As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDirectRI As System.Windows.Forms.TextBox
    Friend WithEvents txtDirectUDS As System.Windows.Forms.TextBox
    Friend WithEvents labDirectUDS As System.Windows.Forms.Label
    Friend WithEvents txtDirectRITC As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents colDirectTemp As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDirectRI As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDirectBrix As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDirectRITC As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDirectUDS As System.Windows.Forms.ColumnHeader
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents butDirectUDS As System.Windows.Forms.Button
    Friend WithEvents butDirectPrint As System.Windows.Forms.Button
    Friend WithEvents butDirectClear As System.Windows.Forms.Button
    Friend WithEvents butDirectCopy As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents butDirectUDTC As System.Windows.Forms.Button
    Friend WithEvents radbutDirectTCUser As System.Windows.Forms.RadioButton
    Friend WithEvents radbutDirectTCSugar As System.Windows.Forms.RadioButton
    Friend WithEvents radbutDirectTCNone As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents butHighUDTC As System.Windows.Forms.Button
    Friend WithEvents radbutHighTCUser As System.Windows.Forms.RadioButton
    Friend WithEvents radbutHighTCSugar As System.Windows.Forms.RadioButton
    Friend WithEvents radbutHighTCNone As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butHighPrint As System.Windows.Forms.Button
    Friend WithEvents butHighClear As System.Windows.Forms.Button
    Friend WithEvents butHighCopy As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents butHighUDS As System.Windows.Forms.Button
    Friend WithEvents txtHighUDS As System.Windows.Forms.TextBox
    Friend WithEvents labHighUDS As System.Windows.Forms.Label
    Friend WithEvents txtHighRITC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtHighMelviza As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtHighBrix As System.Windows.Forms.TextBox
    Friend WithEvents txtHighTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents labHighTC As System.Windows.Forms.Label
    Friend WithEvents listviewHigh As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents butHighReference As System.Windows.Forms.Button
    Friend WithEvents butHighMelvizaAlter As System.Windows.Forms.Button
    Friend WithEvents labHighMelvizaSettings As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents butDispPrint As System.Windows.Forms.Button
    Friend WithEvents butDispClear As System.Windows.Forms.Button
    Friend WithEvents butDispCopy As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents listviewDisp As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents labDispMelvizaCCaption As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents butDispRefC As System.Windows.Forms.Button
    Friend WithEvents butDispAlterC As System.Windows.Forms.Button
    Friend WithEvents labDispMelvizaCSettings As System.Windows.Forms.Label
    Friend WithEvents butDispRefB As System.Windows.Forms.Button
    Friend WithEvents butDispAlterB As System.Windows.Forms.Button
    Friend WithEvents labDispMelvizaBSettings As System.Windows.Forms.Label
    Friend WithEvents butDispRefA As System.Windows.Forms.Button
    Friend WithEvents butDispAlterA As System.Windows.Forms.Button
    Friend WithEvents labDispMelvizaASettings As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents labDispMelvizaC As System.Windows.Forms.Label
    Friend WithEvents labDispMelvizaB As System.Windows.Forms.Label
    Friend WithEvents labDispMelvizaA As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents txtDispMelvizaC As System.Windows.Forms.TextBox
    Friend WithEvents txtDispMelvizaB As System.Windows.Forms.TextBox
    Friend WithEvents txtDispMelvizaA As System.Windows.Forms.TextBox
    Friend WithEvents txtDispFormula As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents labDispRIA As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents labDispScaling As System.Windows.Forms.Label
    Friend WithEvents txtDispScaling As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents labDispRIC As System.Windows.Forms.Label
    Friend WithEvents labDispRIB As System.Windows.Forms.Label
    Friend WithEvents optbutDispModePartial As System.Windows.Forms.RadioButton
    Friend WithEvents optbutDispModeFull As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents linklabVersion As System.Windows.Forms.LinkLabel
    Public WithEvents printer As New System.Drawing.Printing.PrintDocument
End Class
