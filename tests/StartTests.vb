''' <summary>
''' Tests the program's start: the tab stored in the settings is selected and the light and melt
''' tables are loaded.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartLoadsTheTablesAndSettingsAndRestoresTheLastTab()
        ' The setUp runs after the reset and before the form shows, so the start reads tab 2 from
        ' the settings.
        Dim main As frmMain = StartMain(Sub() melvavo.My.MySettings.Default.OperationMode = "2")

        Assert.Equal(2, main.tabcontrolMain.SelectedIndex)
        Assert.Equal(11, Publics.NoOfLight)
        Assert.Equal(12, Publics.MeltNoOf)
        Assert.Equal("Refractive Index", main.labDirectUDS.Text)
        ' The settings put all three instruments at 589.3 nm, the D line.
        Assert.Equal("(D-1) / (D-D)", main.txtDispFormula.Text)
        Assert.Equal("Type: 60/ED,  Melt: 8,  Wavelength: 589.3nm,  Temp: 20.0°C", main.labHighMelvizaSettings.Text)
    End Sub

End Class
