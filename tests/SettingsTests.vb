''' <summary>
''' Tests that the settings made through the main form and its dialogs survive a close and a
''' restart. One test picks a scale, defines a user temperature compensation, sets instrument 1 on
''' the high accuracy tab and instrument 2 on the dispersion tab, picks partial dispersion with a
''' scaling, and leaves the direct reading tab selected. Restart closes the form, which saves the
''' settings, then reloads them and shows the form again, and the test checks each restored value.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub WhatTheUserSetIsSavedOnCloseAndRestoredAtTheNextStart()
        Dim main As frmMain = StartMain()
        OnDialog(Of frmScales)(Sub(d)
                                   d.listboxScales.SelectedItem = "Brix"
                                   d.butClose.PerformClick()
                               End Sub)
        Run(Sub() main.butHighUDS.PerformClick())
        ' The compensation button shows this dialog; the value typed into txt30 is the one read
        ' back from UDTCTable(3).
        OnDialog(Of frmUDTC)(Sub(d)
                                 d.txtName.Text = "Salt"
                                 d.txtCompensateTo.Text = "25"
                                 d.txt30.Text = "0.0002"
                                 d.butOK.PerformClick()
                             End Sub)
        Run(Sub() main.butHighUDTC.PerformClick())
        ' Choosing the user compensation is what makes the restored label name Salt and 25.0°C.
        main.radbutHighTCUser.Checked = True
        main.tabcontrolMain.SelectedIndex = OperationModes.Dispersion
        OnDialog(Of frmMelviza)(Sub(d)
                                    d.comboMelt.Text = "7"
                                    d.comboWave.Text = "546.1"
                                    d.comboTemp.Text = "25.0"
                                    d.butOK.PerformClick()
                                End Sub)
        Run(Sub() main.butDispAlterB.PerformClick())
        main.optbutDispModePartial.Checked = True
        ' With partial mode, a scaling of 1000 gives the formula "(F-e)*1000", which is restored
        ' with it.
        Enter(main.txtDispScaling, "1000")
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        OnDialog(Of frmMelviza)(Sub(d)
                                    d.comboMelt.Text = "5"
                                    d.comboWave.Text = "486.1"
                                    d.comboTemp.Text = "22.0"
                                    d.butOK.PerformClick()
                                End Sub)
        Run(Sub() main.butHighMelvizaAlter.PerformClick())
        ' The tab left selected on close is the tab restored at the next start.
        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading

        main = Restart()

        ' The direct tab puts 589.6 in the place of instrument 1's wavelength, which was saved.
        Assert.Equal(OperationModes.DirectReading, CType(main.tabcontrolMain.SelectedIndex, OperationModes))
        Assert.Contains("Wavelength: 589.6nm", main.labHighMelvizaSettings.Text)
        ' Only on the high tab does the label show instrument 1's saved 486.1 nm.
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        Assert.Equal("Type: 60/ED,  Melt: 5,  Wavelength: 486.1nm,  Temp: 22.0°C", main.labHighMelvizaSettings.Text)
        Assert.Equal("Brix", main.labHighUDS.Text)
        Assert.Equal("Salt", main.radbutHighTCUser.Text)
        Assert.Equal("Readings Salt compensated to 25.0°C", main.labHighTC.Text)
        Assert.Equal(0.0002!, Publics.UDTCTable(3))
        Assert.Equal("Type: 60/ED,  Melt: 7,  Wavelength: 546.1nm,  Temp: 25.0°C", main.labDispMelvizaBSettings.Text)
        Assert.True(main.optbutDispModePartial.Checked)
        Assert.Equal("1000.000", main.txtDispScaling.Text)
        Assert.Equal("(F-e)*1000", main.txtDispFormula.Text)
    End Sub

End Class
