''' <summary>
''' Tests the dispersion tab in full mode, where three readings give a dispersion ratio, and in
''' partial mode, where two readings give a scaled difference. StartDispersion writes OperationMode
''' "2" to settings so that the form opens in dispersion mode. Row reads the newest row untrimmed:
''' three readings, their three RIs, then the result. The tests also follow where Enter moves focus
''' and when the table is cleared.
''' </summary>
Public Class DispersionTests

    Private Function StartDispersion() As frmMain
        Return StartMain(Sub() melvavo.My.MySettings.Default.OperationMode = "2")
    End Function

    Private Function Row(ByVal main As frmMain) As String()
        Return main.listviewDisp.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()
    End Function

    <Fact>
    Public Sub FullModeGivesThreeRIsAndTheirDispersionAndEnterMovesToTheNextEmptyBox()
        Dim main As frmMain = StartDispersion()

        Enter(main.txtDispMelvizaA, "20")
        ' Enter in one reading box moves focus to the next empty one.
        Assert.Same(main.txtDispMelvizaB, main.ActiveControl)
        Enter(main.txtDispMelvizaB, "25")
        Assert.Same(main.txtDispMelvizaC, main.ActiveControl)
        Enter(main.txtDispMelvizaC, "15")

        ' (1.47825 - 1) / (1.52180 - 1.43215)
        Assert.Equal({"20.000", "25.000", "15.000", "1.47825", "1.52180", "1.43215", "5.33437"}, Row(main))
        ' Once a row is added, all three boxes are cleared and focus goes back to the first.
        Assert.Equal("", main.txtDispMelvizaA.Text & main.txtDispMelvizaB.Text & main.txtDispMelvizaC.Text)
        Assert.Same(main.txtDispMelvizaA, main.ActiveControl)
    End Sub

    <Fact>
    Public Sub EqualRI2AndRI3GiveTheMessageAndNoRow()
        Dim main As frmMain = StartDispersion()

        Enter(main.txtDispMelvizaA, "20")
        Enter(main.txtDispMelvizaB, "25")
        ' RI 2 and RI 3 come out equal, so the denominator of the ratio is zero.
        Enter(main.txtDispMelvizaC, "25")

        Assert.Equal({"The RI values from Melviza 2 and Melviza 3 match.  This has caused a mathematical error."}, Messages)
        Assert.Empty(main.listviewDisp.Items)
    End Sub

    <Fact>
    Public Sub PartialModeScalesTheDifferenceOfTwoReadings()
        Dim main As frmMain = StartDispersion()
        main.optbutDispModePartial.Checked = True
        ' Partial mode disables the third box; the result uses only the first two readings, and
        ' the third columns stay empty.
        Assert.False(main.txtDispMelvizaC.Enabled)

        Enter(main.txtDispScaling, "1000")
        Assert.Equal("(D-D)*1000", main.txtDispFormula.Text)
        Enter(main.txtDispMelvizaA, "20")
        Enter(main.txtDispMelvizaB, "25")

        ' (1.47825 - 1.52180) * 1000
        Assert.Equal({"20.000", "25.000", "", "1.47825", "1.52180", "", "-43.55"}, Row(main))
    End Sub

    <Fact>
    Public Sub ANewScalingFactorUpdatesTheFormulaAndClearsTheTable()
        Dim main As frmMain = StartDispersion()
        main.optbutDispModePartial.Checked = True
        Enter(main.txtDispMelvizaA, "20")
        Enter(main.txtDispMelvizaB, "25")

        ' A new scaling factor clears the table, so the two readings are entered again.
        Enter(main.txtDispScaling, "100")

        Assert.Equal("(D-D)*100", main.txtDispFormula.Text)
        Assert.Empty(main.listviewDisp.Items)
        Enter(main.txtDispMelvizaA, "20")
        Enter(main.txtDispMelvizaB, "25")
        ' With a factor of 100 the result is ten times smaller than the -43.55 at 1000, and it is
        ' shown with one more decimal.
        Assert.Equal("-4.355", Row(main)(6))
    End Sub

End Class
