''' <summary>
''' Exercises the direct-reading tab. Each of the four entry boxes (RI, Brix, compensated RI and
''' user scale) adds a row with every column converted, a temperature entry changes only the status
''' labels, and values out of range are refused with a message. It also checks the key filter on
''' number boxes and the clearing of a box on leave. StartDirect opens the main form on the direct
''' tab, and Row returns the trimmed cells of one row.
''' </summary>
Public Class DirectReadingTests

    Private Function StartDirect(Optional ByVal setUp As Action = Nothing) As frmMain
        Dim main As frmMain = StartMain(setUp)
        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading
        Return main
    End Function

    Private Function Row(ByVal main As frmMain, ByVal index As Integer) As String()
        ' Trimming the cells means the assertions do not depend on padding in the columns.
        Return main.listviewDirect.Items(index).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Trim()).ToArray()
    End Function

    <Fact>
    Public Sub EachEntryAddsARowOfTemperatureRIBrixRITCAndScale()
        Dim main As frmMain = StartDirect()

        Enter(main.txtDirectRI, "1.35")
        Enter(main.txtDirectBrix, "20")
        Enter(main.txtDirectRITC, "1.36")
        ' The scale column equals the RI in every row, so the scale in use at start maps an RI
        ' onto itself.
        Enter(main.txtDirectUDS, "1.4")

        ' The newest row is on top.
        Assert.Equal({"20.0", "1.40000", "40.08", "1.40000", "1.40000"}, Row(main, 0))
        ' The columns are temperature, RI, Brix, compensated RI and scale; at 20 °C with no
        ' compensation, RI and compensated RI match.
        Assert.Equal({"20.0", "1.36000", "17.68", "1.36000", "1.36000"}, Row(main, 1))
        Assert.Equal({"20.0", "1.36383", "20.00", "1.36383", "1.36383"}, Row(main, 2))
        Assert.Equal({"20.0", "1.35000", "11.41", "1.35000", "1.35000"}, Row(main, 3))
    End Sub

    <Fact>
    Public Sub ATemperatureEntryChangesTheStatusAndAddsNoRow()
        Dim main As frmMain = StartDirect()

        Enter(main.txtDirectTemp, "25")

        Assert.Equal("Readings at 25.0°C", main.labDirectTC.Text)
        Assert.Equal("Readings at 25.0°C", main.labHighTC.Text)
        Assert.Empty(main.listviewDirect.Items)
    End Sub

    <Fact>
    Public Sub AValueOutsideTheLimitsShowsTheMessageAndAddsNoRow()
        Dim main As frmMain = StartDirect()

        ' Each value lies just past its limit. The refused temperature is why the label stays at
        ' 20.0 °C.
        Enter(main.txtDirectTemp, "81")
        Enter(main.txtDirectRI, "1.8")
        Enter(main.txtDirectBrix, "98.5")
        Enter(main.txtDirectRITC, "1.1")
        Enter(main.txtDirectUDS, "1.75")

        Assert.Equal(Enumerable.Repeat("The value entered is outside this scale's limits.", 5), Messages)
        Assert.Empty(main.listviewDirect.Items)
        Assert.Equal("Readings at 20.0°C", main.labDirectTC.Text)
    End Sub

    <Fact>
    Public Sub KeysThatAreNotPartOfANumberAreSwallowed()
        Dim main As frmMain = StartDirect()
        Dim box As TextBox = main.txtDirectRI

        ' A True result means the key was swallowed: a letter is dropped, a minus sign passes in
        ' an empty box but not after a digit, and a second decimal point is dropped.
        Assert.True(RaiseKey(box, "a"c))
        Assert.False(RaiseKey(box, "-"c))
        Assert.False(RaiseKey(box, ChrW(8)))
        box.Text = "1"
        Assert.True(RaiseKey(box, "-"c))
        Assert.False(RaiseKey(box, "."c))
        box.Text = "1."
        Assert.True(RaiseKey(box, "."c))
        Assert.False(RaiseKey(box, "5"c))
    End Sub

    <Fact>
    Public Sub LeavingAnEntryClearsItAndBothTemperatureBoxesShowInstrumentOne()
        ' Instrument two is set to 30 °C, yet both temperature boxes show instrument one's 20.0.
        Dim main As frmMain = StartDirect(Sub() melvavo.My.MySettings.Default.MelvizaSettingsB = "0;8;589.3;30.0")

        main.txtDirectRI.Focus()
        main.txtDirectRI.Text = "1.3"
        main.txtDirectBrix.Focus()
        ' DoEvents lets the queued focus change run, so the RI box's leave handling clears it.
        Application.DoEvents()

        Assert.Equal("", main.txtDirectRI.Text)
        Assert.Equal("20.0", main.txtDirectTemp.Text)
        Assert.Equal("20.0", main.txtHighTemp.Text)
    End Sub

End Class
