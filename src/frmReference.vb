Public Class frmReference

    Private Sub frmReference_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Display the reference settings as calculated in the main form
        'note that reference displays a different set of values depending on whether it was invoked from
        ' high accuracy or dispersion mode

        If AlterMelviza = 0 Then
            ' Only dispersion mode numbers the first instrument. High accuracy shows the plain
            ' title.
            If OperationMode = OperationModes.Dispersion Then labMelviza.Text = "Melviza Refractometer (1)" Else labMelviza.Text = "Melviza Refractometer" 'high accuracy mode has no sub melviza refs

            labTemp.Text = MelvizaTemp(0).ToString("0.0")
            labWave.Text = WaveLen(0).ToString("0.0")
            ' nsit is shown to 5 decimals and nsi20 to 3 decimals.
            labRefSet.Text = "= " & nsit(0).ToString("0.00000") & " to read " & nsi20(0).ToString("0.000")
        End If

        If AlterMelviza = 1 Then
            labMelviza.Text = "Melviza Refractometer (2)"
            labTemp.Text = MelvizaTemp(1).ToString("0.0")
            labWave.Text = WaveLen(1).ToString("0.0")
            labRefSet.Text = "= " & nsit(1).ToString("0.00000") & " to read " & nsi20(1).ToString("0.000")
        End If

        If AlterMelviza = 2 Then
            labMelviza.Text = "Melviza Refractometer (3)"
            labTemp.Text = MelvizaTemp(2).ToString("0.0")
            labWave.Text = WaveLen(2).ToString("0.0")
            labRefSet.Text = "= " & nsit(2).ToString("0.00000") & " to read " & nsi20(2).ToString("0.000")
        End If
    End Sub
End Class
