''' <summary>
''' Tests the instrument setup dialog for the high-accuracy instrument and for the three dispersion
''' instruments. It checks what is stored and shown in the settings labels, the dispersion formula
''' and the prism index, along with the wavelength and temperature limits and the reference dialog.
''' Each dialog is answered by a handler passed to OnDialog before the button that opens it is
''' pressed under Run. Because the Publics melt tables are shared state, the limit test edits them
''' and then clears the added letter.
''' </summary>
Public Class InstrumentTests

    <Fact>
    Public Sub TheHighAccuracySetupIsStoredAndShownWithItsMeltLetter()
        Dim main As frmMain = StartMain()
        Dim title As String = Nothing
        OnDialog(Of frmMelviza)(Sub(d)
                                    title = d.Text
                                    ' Type index 2 is the 60/HR block, as the settings label
                                    ' shows.
                                    d.comboType.SelectedIndex = 2
                                    d.comboMelt.Text = "X"
                                    d.comboWave.Text = "546.1"
                                    d.comboTemp.Text = "25.0"
                                    d.butOK.PerformClick()
                                End Sub)

        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        Run(Sub() main.butHighMelvizaAlter.PerformClick())
        ' The wavelength set stays on a change between tabs other than the direct tab.
        main.tabcontrolMain.SelectedIndex = OperationModes.Dispersion

        Assert.Equal("Melviza Setup", title)
        Assert.Equal("Type: 60/HR,  Melt: X,  Wavelength: 546.1nm,  Temp: 25.0°C", main.labHighMelvizaSettings.Text)
        ' The high tab and dispersion instrument one show the same settings line, since both
        ' describe instrument one.
        Assert.Equal(main.labHighMelvizaSettings.Text, main.labDispMelvizaASettings.Text)
        Assert.Equal("25.0", main.txtHighTemp.Text)
        ' Instrument one at 546.1 nm puts e in the numerator, while the other two instruments are
        ' still at D.
        Assert.Equal("(e-1) / (D-D)", main.txtDispFormula.Text)
        ' A 60/HR block of melt X at 546.1 nm.
        Assert.Equal(1.88925, Math.Round(Publics.np(0), 5))
    End Sub

    <Fact>
    Public Sub TheDispersionSetupOfEachInstrumentIsStoredAndShown()
        Dim main As frmMain = StartMain(Sub() melvavo.My.MySettings.Default.OperationMode = "2")
        Dim titles As New List(Of String)
        For Each wave As String In {"486.1", "546.1", "656.3"}
            ' Each handler keeps the wavelength of its own pass through the loop.
            Dim chosen As String = wave
            OnDialog(Of frmMelviza)(Sub(d)
                                        titles.Add(d.Text)
                                        d.comboMelt.Text = "7"
                                        d.comboWave.Text = chosen
                                        d.butOK.PerformClick()
                                    End Sub)
        Next

        Run(Sub() main.butDispAlterA.PerformClick())
        Run(Sub() main.butDispAlterB.PerformClick())
        Run(Sub() main.butDispAlterC.PerformClick())

        ' In dispersion mode the dialog titles number the instruments; for the high-accuracy
        ' instrument the title has no number.
        Assert.Equal({"Melviza (1) Setup", "Melviza (2) Setup", "Melviza (3) Setup"}, titles)
        Assert.Equal("Type: 60/ED,  Melt: 7,  Wavelength: 546.1nm,  Temp: 20.0°C", main.labDispMelvizaBSettings.Text)
        Assert.Equal("(F-1) / (e-C)", main.txtDispFormula.Text)
    End Sub

    <Fact>
    Public Sub WavelengthsOutsideTheMeltLimitsAndTemperaturesOutside0To100AreRefused()
        Dim main As frmMain = StartMain()
        Dim shown As New List(Of String)
        OnDialog(Of frmMelviza)(Sub(d)
                                    ' Item 7 of the wavelength list is the sodium D1 line, shown
                                    ' with its name.
                                    shown.Add(d.comboWave.Items(7).ToString())
                                    ' 395 nm is below the default melt's lower limit of 400, so it
                                    ' is refused.
                                    d.comboWave.Text = "395"
                                    d.butOK.PerformClick()
                                    shown.Add(d.labWavelimits.Text)
                                    ' Melt 3 has two ranges, and the limits label lists both of
                                    ' them.
                                    d.comboMelt.Text = "3"
                                    shown.Add(d.labWavelimits.Text)
                                    ' 520 nm falls in the gap between melt 3's two ranges.
                                    d.comboWave.Text = "520"
                                    d.butOK.PerformClick()
                                    d.comboWave.Text = "600"
                                    ' 101 °C is refused while 100 °C is accepted, so the upper
                                    ' temperature bound is inclusive.
                                    d.comboTemp.Text = "101"
                                    d.butOK.PerformClick()
                                    d.comboTemp.Text = "100"
                                    d.butOK.PerformClick()
                                End Sub)

        Run(Sub() main.butHighMelvizaAlter.PerformClick())
        Assert.Equal("Type: 60/ED,  Melt: 3,  Wavelength: 600.0nm,  Temp: 100.0°C", main.labHighMelvizaSettings.Text)

        ' A melt code whose two ranges are the last two entries of the table.
        Publics.MeltMax(11) = 500
        Publics.MeltChrs(12) = "Y"
        Publics.MeltMin(12) = 540
        Publics.MeltMax(12) = 710
        OnDialog(Of frmMelviza)(Sub(d)
                                    d.comboType.SelectedIndex = 2
                                    d.comboMelt.Text = "Y"
                                    shown.Add(d.labWavelimits.Text)
                                    d.comboWave.Text = "600"
                                    d.butOK.PerformClick()
                                End Sub)
        Run(Sub() main.butHighMelvizaAlter.PerformClick())
        ' The added letter is cleared once the dialog has run.
        Publics.MeltChrs(12) = Nothing

        ' The fourth entry shows the two ranges of melt Y, taken from the last two rows of the
        ' table.
        Assert.Equal({"589.6   Sodium D1", "Limits 400 to 710", "Limits 400 to 500 and 540 to 710", "Limits 400 to 500 and 540 to 710"}, shown)
        Assert.Equal({"The wavelength value is outside the limits.", "The wavelength value is outside the limits.", "The temperature value is outside to range of 0 to 100°C."}, Messages)
        Assert.Equal("Type: 60/HR,  Melt: Y,  Wavelength: 600.0nm,  Temp: 100.0°C", main.labHighMelvizaSettings.Text)
    End Sub

    <Fact>
    Public Sub TheReferenceShowsTheSilicaSettingOfTheChosenInstrument()
        ' Instrument three is set to 643.8 nm at 30 °C, while the others keep the default of 589.3
        ' nm at 20 °C.
        Dim main As frmMain = StartMain(Sub() melvavo.My.MySettings.Default.MelvizaSettingsC = "0;7;643.8;30.0")
        Dim shown As New List(Of String)
        Dim show As Action(Of frmReference) = Sub(d) shown.Add(d.labMelviza.Text & "|" & d.labTemp.Text & "|" & d.labWave.Text & "|" & d.labRefSet.Text)
        OnDialog(show)
        Run(Sub() main.butHighReference.PerformClick())
        main.tabcontrolMain.SelectedIndex = OperationModes.Dispersion
        OnDialog(show)
        Run(Sub() main.butDispRefA.PerformClick())
        OnDialog(show)
        Run(Sub() main.butDispRefB.PerformClick())
        OnDialog(show)
        Run(Sub() main.butDispRefC.PerformClick())
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        OnDialog(show)
        Run(Sub() main.butHighReference.PerformClick())

        ' Each reference shows the instrument it was opened for, and going back to the high tab
        ' shows instrument one's setting again.
        Assert.Equal({"Melviza Refractometer|20.0|589.3|= 1.45840 to read 17.817",
                      "Melviza Refractometer (1)|20.0|589.3|= 1.45840 to read 17.817",
                      "Melviza Refractometer (2)|20.0|589.3|= 1.45840 to read 17.817",
                      "Melviza Refractometer (3)|30.0|643.8|= 1.45683 to read 18.446",
                      "Melviza Refractometer|20.0|589.3|= 1.45840 to read 17.817"}, shown)
    End Sub

End Class
