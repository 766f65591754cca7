''' <summary>
''' Checks the temperature compensation choices (none, sugar and a user table read from settings) on
''' the direct-reading and high-accuracy tabs. Each test starts the main form through StartMain,
''' sometimes writing settings first. It then enters values and reads the newest row, the status
''' labels, the shared Publics fields and the collected messages. A change of compensation clears
''' both tables, and sugar is only kept while instrument one is at 589.6 nm, so the tests also
''' follow which radio button ends up checked after each tab change.
''' </summary>
Public Class CompensationTests

    ''' <summary>
    ''' Row 0 is the newest reading and subitem 3 is the compensated RI, so each call checks the
    ''' value just entered.
    ''' </summary>
    Private Function TCColumn(ByVal main As frmMain) As String
        Return main.listviewDirect.Items(0).SubItems(3).Text.Trim()
    End Function

    <Fact>
    Public Sub NoneSugarAndUserDefinedChangeTheRowsThatFollowAndClearBothTables()
        ' The setup action writes a user table named Salt, targeting 20 °C, into settings for the
        ' form to use.
        Dim main As frmMain = StartMain(Sub() melvavo.My.MySettings.Default.UDTC = "Salt;20;0;0;0.0001;0.0001;0;0;0;0;0")
        ' A high-accuracy row is added so that the later checks can show a compensation change
        ' clears that table as well.
        Enter(main.txtHighMelviza, "20")
        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading
        Enter(main.txtDirectTemp, "25")
        Enter(main.txtDirectRI, "1.35")
        ' With no compensation the compensated column is the entered RI unchanged.
        Assert.Equal("1.35000", TCColumn(main))

        ' Checking sugar clears both tables and makes the label name the 20.0 °C target instead of
        ' the reading temperature.
        main.radbutDirectTCSugar.Checked = True
        Assert.Empty(main.listviewDirect.Items)
        Assert.Empty(main.listviewHigh.Items)
        Assert.Equal("Readings sugar compensated to 20.0°C", main.labDirectTC.Text)
        Enter(main.txtDirectRI, "1.35")
        ' About +0.36 % sucrose at 25 °C.
        Assert.Equal("1.35058", TCColumn(main))

        main.radbutDirectTCUser.Checked = True
        Assert.Empty(main.listviewDirect.Items)
        ' The label read here is the high tab's, which shows that the direct tab's choice also
        ' drives the other tab and titles it with the table's name.
        Assert.Equal("Readings Salt compensated to 20.0°C", main.labHighTC.Text)
        Enter(main.txtDirectRI, "1.35")
        ' 0.0001 per degree for the 5 degrees from 20 °C.
        Assert.Equal("1.35050", TCColumn(main))

        main.radbutDirectTCNone.Checked = True
        Assert.Empty(main.listviewDirect.Items)
        ' None brings back the reading temperature, 25.0 °C, in the label.
        Assert.Equal("Readings at 25.0°C", main.labDirectTC.Text)

        ' Away from 589.6 nm the high tab shows the user compensation in force, and None can be
        ' chosen there.
        main.radbutDirectTCUser.Checked = True
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        Assert.True(main.radbutHighTCUser.Checked)
        main.radbutHighTCNone.Checked = True
        ' A value of 0 in MelvizaTempComp goes with None being checked, as each None case in these
        ' tests shows.
        Assert.Equal(0, Publics.MelvizaTempComp)

        ' Sugar chosen on the direct tab falls back to None there too, where None is checked.
        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading
        main.radbutDirectTCSugar.Checked = True
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        ' Instrument one is not at 589.6 nm here, so the sugar choice made on the direct tab drops
        ' back to 0 once the high tab is shown.
        Assert.Equal(0, Publics.MelvizaTempComp)
        Assert.StartsWith("Readings at ", main.labHighTC.Text)
        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading
        ' The fallback is written back to the direct tab's buttons too.
        Assert.True(main.radbutDirectTCNone.Checked)
    End Sub

    <Fact>
    Public Sub SugarCompensationRemovedFromABrixGivesTheRawRI()
        Dim main As frmMain = StartMain()
        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading
        main.radbutDirectTCSugar.Checked = True
        Enter(main.txtDirectTemp, "10")

        Enter(main.txtDirectBrix, "50")

        ' 50 % sucrose reads 0.74 % higher at 10 °C.
        Dim row As ListViewItem = main.listviewDirect.Items(0)
        Assert.Equal("1.42006", row.SubItems(3).Text.Trim())
        ' The RI column holds the raw reading, 1.42163, which is above the 20 °C value for 50 Brix
        ' because readings below 20 °C run high.
        Assert.Equal("1.42163", row.SubItems(1).Text.Trim())

        ' Half way between the 10 and 15 °C rows of the table.
        Enter(main.txtDirectTemp, "12.5")
        Enter(main.txtDirectRI, "1.333")
        ' The compensated value lies below the raw 1.333 for the same reason.
        Assert.Equal("1.33239", TCColumn(main))
    End Sub

    <Fact>
    Public Sub AUserCompensationThatCannotBeTakenOffShowsTheErrorAndAddsNoRow()
        ' With every entry of the table set to 1, the correction at 25 °C cannot be taken off
        ' 1.35, which is the case this test checks.
        Dim main As frmMain = StartMain(Sub() melvavo.My.MySettings.Default.UDTC = "Salt;20;1;1;1;1;1;1;1;1;1")
        ' User compensation can be chosen on the high tab even though the default wavelength is
        ' not 589.6 nm.
        main.radbutHighTCUser.Checked = True
        Enter(main.txtHighTemp, "25")

        Enter(main.txtHighRITC, "1.35")

        ' A single message is shown, and it names the user table.
        Assert.Equal({"Error with Salt temperature compensation."}, Messages)
        Assert.Empty(main.listviewHigh.Items)
    End Sub

    <Fact>
    Public Sub SugarIsOfferedOnTheHighAccuracyTabOnlyAt589_6()
        ' Instrument one starts at 589.6 nm, so sugar is enabled when the form opens.
        Dim main As frmMain = StartMain(Sub() melvavo.My.MySettings.Default.MelvizaSettingsA = "0;8;589.6;20.0")
        ' alterWavelength sets up the instrument dialog to take the given wavelength and press OK,
        ' then presses the chosen alter button, which opens that dialog.
        Dim alterWavelength As Action(Of Button, String) = Sub(alter, wave)
                                                              OnDialog(Of frmMelviza)(Sub(d)
                                                                                          d.comboWave.Text = wave
                                                                                          d.butOK.PerformClick()
                                                                                      End Sub)
                                                              Run(Sub() alter.PerformClick())
                                                          End Sub
        main.radbutHighTCSugar.Checked = True
        Assert.True(main.radbutHighTCSugar.Enabled)

        alterWavelength(main.butHighMelvizaAlter, "546.1")

        ' Moving away from 589.6 nm disables sugar and checks None.
        Assert.False(main.radbutHighTCSugar.Enabled)
        Assert.True(main.radbutHighTCNone.Checked)
        Assert.Equal(0, Publics.MelvizaTempComp)

        ' Instrument 1 changed on the dispersion tab does the same, and clears the high tab's rows.
        alterWavelength(main.butHighMelvizaAlter, "589.6")
        main.radbutHighTCSugar.Checked = True
        Enter(main.txtHighMelviza, "20")
        main.tabcontrolMain.SelectedIndex = OperationModes.Dispersion
        ' The dispersion tab's first alter button changes the same instrument-one setting that the
        ' high tab uses.
        alterWavelength(main.butDispAlterA, "546.1")
        Assert.Empty(main.listviewHigh.Items)
        Assert.Equal(0, Publics.MelvizaTempComp)
    End Sub

    <Fact>
    Public Sub TheUserDefinedDialogStoresNameTemperatureAndTable()
        Dim main As frmMain = StartMain()
        Enter(main.txtHighMelviza, "20")
        OnDialog(Of frmUDTC)(Sub(d)
                                 d.txtName.Text = "Salt"
                                 d.txtCompensateTo.Text = "25"
                                 d.txt30.Text = "0.0002"
                                 d.butOK.PerformClick()
                             End Sub)

        Run(Sub() main.butHighUDTC.PerformClick())
        main.radbutHighTCUser.Checked = True

        Assert.Equal("Salt", Publics.UDTCName)
        ' The value typed in txt30 is stored at index 3 of UDTCTable.
        Assert.Equal(0.0002!, Publics.UDTCTable(3))
        ' Both tabs' user buttons take the new name.
        Assert.Equal("Salt", main.radbutDirectTCUser.Text)
        Assert.Equal("Salt", main.radbutHighTCUser.Text)
        Assert.Equal("Readings Salt compensated to 25.0°C", main.labHighTC.Text)
        Assert.Empty(main.listviewHigh.Items)
    End Sub

    <Fact>
    Public Sub TheUserDefinedDialogRefusesSeparatorsInTheNameAndValuesThatAreNotNumbers()
        Dim main As frmMain = StartMain()
        Dim stayedOpen As New List(Of Boolean)
        Dim focused As Control = Nothing
        Dim swallowed As Boolean
        OnDialog(Of frmUDTC)(Sub(d)
                                 ' RaiseKey returns True when the key is swallowed, so the comma
                                 ' is refused as it is typed, while a semicolon set straight into
                                 ' Text still reaches the OK check.
                                 swallowed = RaiseKey(d.txtName, ","c)
                                 d.txtName.Text = "Salt;brine"
                                 d.butOK.PerformClick()
                                 ' DialogResult staying at None means OK did not close the dialog.
                                 stayedOpen.Add(d.DialogResult = DialogResult.None)
                                 d.txtName.Text = "Salt"
                                 d.txt10.Text = "0.0001"
                                 d.txt30.Text = "x"
                                 d.butOK.PerformClick()
                                 stayedOpen.Add(d.DialogResult = DialogResult.None)
                                 ' After the second refusal, focus sits on the box that holds the
                                 ' value that is not a number.
                                 focused = d.ActiveControl
                             End Sub)

        Run(Sub() main.butHighUDTC.PerformClick())

        Assert.True(swallowed)
        Assert.Equal({True, True}, stayedOpen)
        ' The form in MyProject.Forms is the same default instance the handler received, so its
        ' txt30 is the box that had focus.
        Assert.Same(melvavo.My.MyProject.Forms.frmUDTC.txt30, focused)
        ' Nothing of a refused dialog is kept.
        Assert.Equal({"User Defined", "0", "0"}, {Publics.UDTCName, CStr(Publics.UDTCTable(1)), CStr(Publics.UDTCTable(3))})
    End Sub

End Class
