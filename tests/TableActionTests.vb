''' <summary>
''' Tests Clear, Copy and Print on the direct, high accuracy and dispersion tabs. StartWithRows
''' gives each table rows: one high reading, one dispersion row from three instrument readings, and
''' two direct readings. Each test then checks that a button acts only on the table of its own tab.
''' </summary>
Public Class TableActionTests

    Private Function StartWithRows() As frmMain
        Dim main As frmMain = StartMain()
        ' One row for the high table, then one dispersion row from the readings 20, 25 and 15.
        Enter(main.txtHighMelviza, "20")
        main.tabcontrolMain.SelectedIndex = OperationModes.Dispersion
        Enter(main.txtDispMelvizaA, "20")
        Enter(main.txtDispMelvizaB, "25")
        Enter(main.txtDispMelvizaC, "15")
        main.tabcontrolMain.SelectedIndex = OperationModes.DirectReading
        Enter(main.txtDirectRI, "1.35")
        ' A second direct reading; the copy test expects it as the first row, above 1.35.
        Enter(main.txtDirectRI, "1.4")
        Return main
    End Function

    <Fact>
    Public Sub ClearAsksAndClearsOnlyTheTableOfItsTab()
        Dim main As frmMain = StartWithRows()

        ' No keeps both direct rows, which the next assert shows.
        Answer = DialogResult.No
        Run(Sub() main.butDirectClear.PerformClick())
        Assert.Equal(2, main.listviewDirect.Items.Count)
        Answer = DialogResult.Yes
        Run(Sub() main.butDirectClear.PerformClick())
        ' Four clicks but only three questions are expected, and this second Yes click finds the
        ' direct table already empty.
        Run(Sub() main.butDirectClear.PerformClick())
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        Run(Sub() main.butHighClear.PerformClick())

        Assert.Equal(Enumerable.Repeat("Are you sure that you want to clear the table?", 3), Messages)
        Assert.Empty(main.listviewDirect.Items)
        Assert.Empty(main.listviewHigh.Items)
        ' The dispersion tab's table is never cleared and keeps its single row.
        Assert.Single(main.listviewDisp.Items)
    End Sub

    <Fact>
    Public Sub CopyPutsAllRowsOrTheSelectedRowsOfItsTabOnTheClipboard()
        Dim main As frmMain = StartWithRows()

        ' With no row selected, Copy takes every row, each as comma-separated columns ending with
        ' CRLF.
        Run(Sub() main.butDirectCopy.PerformClick())
        Assert.Equal("20.0,1.40000 ,40.08 ,1.40000 ,1.40000 " & vbCrLf & "20.0,1.35000 ,11.41 ,1.35000 ,1.35000 " & vbCrLf, Clipboard.GetText())

        ' Once a row is selected, only the selected rows are copied.
        main.listviewDirect.Items(1).Selected = True
        Run(Sub() main.butDirectCopy.PerformClick())
        Assert.Equal("20.0,1.35000 ,11.41 ,1.35000 ,1.35000 " & vbCrLf, Clipboard.GetText())

        main.tabcontrolMain.SelectedIndex = OperationModes.Dispersion
        Run(Sub() main.butDispCopy.PerformClick())
        ' The three readings 20, 25 and 15 give the indices 1.47825, 1.52180 and 1.43215 and the
        ' value 5.33437.
        Assert.Equal("20.000,25.000,15.000,1.47825,1.52180,1.43215,5.33437" & vbCrLf, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub PrintPrintsTheHeaderSettingsAndRowsOfItsTab()
        Dim main As frmMain = StartWithRows()
        main.tabcontrolMain.SelectedIndex = OperationModes.Dispersion

        Dim printed As String = PrintedText(Sub() main.butDispPrint.PerformClick())
        ' Instrument 2 differs from the high tab's instrument 1 in type, melt code and temperature.
        OnDialog(Of frmMelviza)(Sub(d)
                                    d.comboType.SelectedIndex = 1
                                    d.comboMelt.Text = "3"
                                    d.comboWave.Text = "589.3"
                                    d.comboTemp.Text = "30.0"
                                    d.butOK.PerformClick()
                                End Sub)
        Run(Sub() main.butDispAlterB.PerformClick())
        main.tabcontrolMain.SelectedIndex = OperationModes.HighAccuracy
        ' The high print is made after instrument 2 was changed, so its settings text must still
        ' show instrument 1's 60/ED, melt 8 and 20.0°C.
        Dim printedHigh As String = PrintedText(Sub() main.butHighPrint.PerformClick())

        Assert.Contains("DISPERSION CALCULATOR", printed)
        Assert.Contains("MELVIZA (3) SETTINGS", printed)
        Assert.Contains("Full dispersion", printed)
        Assert.Contains("(D-1) / (D-D)", printed)
        Assert.Contains("5.33437", printed)
        Assert.Contains("HIGH ACCURACY SCALE CONVERTER", printedHigh)
        ' Line breaks are replaced with spaces because the settings text may be wrapped across
        ' lines in the PDF text.
        Assert.Contains("Melviza Type: 60/ED Melt Code: 8 Temperature: 20.0°C", printedHigh.Replace(vbLf, " "))
        Assert.Contains("589.3nm Sodium D", printedHigh)
        Assert.Contains("No temperature compensation", printedHigh)
        Assert.Contains("1.47825", printedHigh)
        ' The dispersion row's value must not appear in the high tab's print.
        Assert.DoesNotContain("5.33437", printedHigh)
    End Sub

End Class
