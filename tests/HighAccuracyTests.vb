''' <summary>
''' Tests the high-accuracy tab, where a Melviza reading, a Brix value, an RI or a scale value each
''' gives a full row and converts back to the reading. A temperature entry recomputes the prism
''' index in Publics.np and the settings line. Row reads the newest row trimmed: temperature,
''' reading, Brix, RI and scale.
''' </summary>
Public Class HighAccuracyTests

    Private Function Row(ByVal main As frmMain) As String()
        Return main.listviewHigh.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text.Trim()).ToArray()
    End Function

    <Fact>
    Public Sub AReadingGivesRIBrixAndScaleAndEachOfThemGivesTheReadingBack()
        ' Melt 8 at 589.3 nm on a 60/ED block, at 20 °C.
        Dim main As frmMain = StartMain()

        Enter(main.txtHighMelviza, "20")
        Assert.Equal({"20.0", "20.000", "75.16", "1.47825", "1.47825"}, Row(main))

        ' Entering the RI just computed gives back the same row.
        Enter(main.txtHighRITC, "1.47825")
        Assert.Equal({"20.0", "20.000", "75.16", "1.47825", "1.47825"}, Row(main))

        Enter(main.txtHighUDS, "1.47825")
        Assert.Equal("20.000", Row(main)(1))

        Enter(main.txtHighBrix, "30")
        ' 30 Brix maps back to a reading of 9.696.
        Assert.Equal({"20.0", "9.696", "30.00", "1.38113", "1.38113"}, Row(main))
    End Sub

    <Fact>
    Public Sub ATemperatureEntryRecomputesThePrismIndexAndTheSettingsLine()
        Dim main As frmMain = StartMain()

        Enter(main.txtHighTemp, "30")
        Enter(main.txtHighMelviza, "20")

        ' About 10.5e-6 per degree for this block at 589.3 nm.
        Assert.Equal(1.74686, Math.Round(Publics.np(0), 5))
        Assert.Equal("Type: 60/ED,  Melt: 8,  Wavelength: 589.3nm,  Temp: 30.0°C", main.labHighMelvizaSettings.Text)
        Assert.Equal("Readings at 30.0°C", main.labHighTC.Text)
        ' At 30 °C the same reading of 20 gives an RI 0.00010 higher than at 20 °C.
        Assert.Equal({"30.0", "20.000", "75.20", "1.47835", "1.47835"}, Row(main))
    End Sub

    <Fact>
    Public Sub AValueOutsideTheLimitsIsRefused()
        Dim main As frmMain = StartMain()

        ' 61 is past the reading scale and 4 °C is below the temperature range.
        Enter(main.txtHighMelviza, "61")
        Enter(main.txtHighTemp, "4")
        Enter(main.txtHighRITC, "1.75")
        ' A sign alone is no number.
        Enter(main.txtHighBrix, "-")

        Assert.Equal(Enumerable.Repeat("The value entered is outside this scale's limits.", 4), Messages)
        Assert.Empty(main.listviewHigh.Items)
    End Sub

End Class
