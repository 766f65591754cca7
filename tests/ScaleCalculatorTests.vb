''' <summary>
''' Tests the user-defined scale calculator. Points can be entered as RI or Brix, altered and
''' deleted, and the fitted constants A, B and C are listed. The tests also cover saving and opening
''' scale files and adding the fitted scale to the scale table. AddPoint answers the point dialog
''' with a handler set before Add is pressed, and Rows joins each row's cells with "|".
''' ShowCalculator opens the calculator's default instance modally, so everything a test does
''' happens inside the handler given to it. The source rows hold RI, Brix, actual value, fitted
''' value and residual.
''' </summary>
Public Class ScaleCalculatorTests

    ''' <summary>
    ''' byBrix selects which radio button and which box take the value.
    ''' </summary>
    Private Sub AddPoint(ByVal d As frmScalesCreate, ByVal value As String, ByVal actual As String, Optional ByVal byBrix As Boolean = False)
        OnDialog(Of frmScalesCreatePoint)(Sub(p)
                                              p.radbutBrix.Checked = byBrix
                                              p.radbutRI.Checked = Not byBrix
                                              If byBrix Then p.txtBrix.Text = value Else p.txtRI.Text = value
                                              p.txtActual.Text = actual
                                              p.butOK.PerformClick()
                                          End Sub)
        d.butAdd.PerformClick()
    End Sub

    Private Function Rows(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>Shows the calculator as the scales dialog shows it.</summary>
    Private Sub ShowCalculator(ByVal action As Action(Of frmScalesCreate))
        StartMain()
        OnDialog(action)
        ' The dialog is shown under Run, so the handler set just above drives it.
        Run(Sub() melvavo.My.MyProject.Forms.frmScalesCreate.ShowDialog())
    End Sub

    <Fact>
    Public Sub PointsAreAddedByRIOrBrixAlteredAndDeletedAndRefitted()
        Dim seen As New List(Of String())
        ShowCalculator(Sub(d)
                           AddPoint(d, "1.34", "10")
                           AddPoint(d, "1.36", "25")
                           seen.Add(Rows(d.listviewTerms))
                           ' The Brix point of 30 is turned into RI 1.38115 before the fit.
                           AddPoint(d, "30", "40", True)
                           seen.Add(Rows(d.listviewSource))
                           ' Neither of these points reaches the source list, as the three rows in
                           ' seen(2) show.
                           AddPoint(d, "1.6", "50")
                           AddPoint(d, "1.37", "25")
                           ' Row 2 is the Brix point; altering its RI to 1.38 gives three points
                           ' on one line, so every residual becomes 0.
                           d.listviewSource.Items(2).Selected = True
                           OnDialog(Of frmScalesCreatePoint)(Sub(p)
                                                                 p.radbutRI.Checked = True
                                                                 p.txtRI.Text = "1.38"
                                                                 p.butOK.PerformClick()
                                                             End Sub)
                           d.butAlter.PerformClick()
                           seen.Add(Rows(d.listviewSource))
                           ' An alteration to another point's RI is refused and changes nothing.
                           d.listviewSource.Items(0).Selected = True
                           OnDialog(Of frmScalesCreatePoint)(Sub(p)
                                                                 ' Each label's offset from its box is taken relative
                                                                 ' to the Brix label's offset, so 0 means the same
                                                                 ' placement.
                                                                 seen.Add({p.labRI.Top - p.txtRI.Top, p.labActual.Top - p.txtActual.Top}.Select(Function(n) CStr(n - (p.labBrix.Top - p.txtBrix.Top))).ToArray())
                                                                 p.radbutRI.Checked = True
                                                                 p.txtRI.Text = "1.38"
                                                                 p.butOK.PerformClick()
                                                             End Sub)
                           d.butAlter.PerformClick()
                           ' Row 0 is deselected so that only row 1 is selected when Delete is
                           ' pressed.
                           d.listviewSource.Items(0).Selected = False
                           d.listviewSource.Items(1).Selected = True
                           ' Delete also shows the point dialog, and OK confirms the removal.
                           OnDialog(Of frmScalesCreatePoint)(Sub(p) p.butOK.PerformClick())
                           d.butDelete.PerformClick()
                           seen.Add(Rows(d.listviewSource))
                       End Sub)

        ' The line through two points; RI is held as a Single, hence the last digits.
        Assert.Equal({"A|2.49997E+00", "B|7.50001E+02"}, seen(0))
        ' The residual is the actual value minus the fitted value; for example, 10.00 - 10.14 =
        ' -0.14.
        Assert.Equal({"1.34000|4.82|10.00|10.14|-0.14", "1.36000|17.67|25.00|24.72|0.28", "1.38115|30.00|40.00|40.14|-0.14"}, seen(1))
        Assert.Equal({"Invalid data point.", "Invalid data point."}, Messages)
        Assert.Equal({"1.34000|4.82|10.00|10.00|0.00", "1.36000|17.67|25.00|25.00|0.00", "1.38000|29.36|40.00|40.00|0.00"}, seen(2))
        ' The RI and Actual labels stand beside their boxes as the Brix label does.
        Assert.Equal({"0", "0"}, seen(3))
        Assert.Equal({"1.34000|4.82|10.00|10.00|0.00", "1.38000|29.36|40.00|40.00|0.00"}, seen(4))
    End Sub

    <Fact>
    Public Sub TheNumberOfTermsAndTheFormatChangeTheFitAndTheListedConstants()
        Dim seen As New List(Of String())
        ShowCalculator(Sub(d)
                           AddPoint(d, "1.34", "10")
                           AddPoint(d, "1.36", "30")
                           AddPoint(d, "1.38", "40")
                           seen.Add(Rows(d.listviewTerms))
                           ' Three terms fit a parabola, which passes exactly through the three
                           ' points.
                           d.radbutTerm3.Checked = True
                           seen.Add(Rows(d.listviewTerms))
                           ' Format index 1 shows the actual, fitted and residual columns with
                           ' four decimals.
                           d.comboActFormat.SelectedIndex = 1
                           seen.Add(Rows(d.listviewSource))
                       End Sub)

        ' The least squares line, then the parabola through the three points.
        Assert.Equal({"A|4.16663E+00", "B|7.50001E+02"}, seen(0))
        ' Both fits use x = RI - 1.33, so the parabola gives -3.75 + 1500·0.01 - 12500·0.0001 = 10
        ' at RI 1.34.
        Assert.Equal({"A|-3.75006E+00", "B|1.50000E+03", "C|-1.25000E+04"}, seen(1))
        Assert.Equal({"1.34000|4.82|10.0000|10.0000|0.0000", "1.36000|17.67|30.0000|30.0000|0.0000", "1.38000|29.36|40.0000|40.0000|0.0000"}, seen(2))
    End Sub

    ''' <summary>Picks a file type and name in a file dialog and presses its Save or Open button.</summary>
    Private Sub ChooseFile(ByVal path As String, Optional ByVal fileType As Integer = 0)
        OnDialog(Of Form)(Sub(f)
                              ' The exact type test leaves out combo box subclasses, so the first
                              ' box left is the file type and the second is the file name.
                              Dim boxes As ComboBox() = f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).ToArray()
                              boxes(0).SelectedIndex = fileType
                              boxes(1).Text = path
                              f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
                          End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesUdsAndUscFilesAndOpenReadsTheUdsBack()
        ' A new folder under the temp path keeps the files of each run apart.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim source As String = IO.Path.Combine(folder, "linear.uds")
        Dim constants As String = IO.Path.Combine(folder, "linear.usc")
        ' One term, another offset with a blank line among the headers, and an empty file.
        Dim others As String() = {IO.Path.Combine(folder, "mean.uds"), IO.Path.Combine(folder, "shifted.uds"), IO.Path.Combine(folder, "empty.uds")}
        ' With one term, the fit is the mean of the actual values, 17.5, as seen(3) shows.
        IO.File.WriteAllLines(others(0), {"[User Defined Scale Source]", "Title=Mean", "Terms=1", "No of points=2", "1.34,10", "1.36,25"})
        IO.File.WriteAllLines(others(1), {"[User Defined Scale Source]", "", "[Scale Details]", "Title=Shifted", "Terms=2", "Offset=-1.3", "[Source Data]", "No of points=2", "1.34,10", "1.36,25"})
        ' Opening the empty file leaves the rows from the previous file unchanged, which is what
        ' seen(5) checks.
        IO.File.WriteAllText(others(2), "")
        Dim seen As New List(Of String())
        ShowCalculator(Sub(d)
                           d.txtName.Text = "Linear"
                           AddPoint(d, "1.34", "10")
                           AddPoint(d, "1.36", "25")
                           ChooseFile(source)
                           d.butSave.PerformClick()
                           ' File type 1 saves the constants file.
                           ChooseFile(constants, 1)
                           d.butSave.PerformClick()
                           ' New asks for confirmation (the first message) and empties the source
                           ' list.
                           d.butNew.PerformClick()
                           seen.Add(Rows(d.listviewSource))
                           ChooseFile(source)
                           d.butOpen.PerformClick()
                           seen.Add(Rows(d.listviewSource))
                           seen.Add({d.txtName.Text})
                           For Each other As String In others
                               ChooseFile(other)
                               d.butOpen.PerformClick()
                               seen.Add(Rows(d.listviewSource))
                           Next
                           ' The constants file needs a name of two characters; a refused save
                           ' leaves the file as it was.
                           d.txtName.Text = "L"
                           ChooseFile(constants, 1)
                           d.butSave.PerformClick()
                       End Sub)

        ' Below the headers the source file holds the point count, then each point as RI and
        ' actual value.
        Assert.Equal({"[User Defined Scale Source]", "[Scale Details]", "Title=Linear", "Scale ID=--", "Terms=2", "Equation=1", "Offset=-1.33", "Dform=35", "[Source Data]", "No of points=2", "1.34,10", "1.36,25"}, IO.File.ReadAllLines(source))
        ' Read after the refused save, which left the file as it was.
        Dim written As String() = IO.File.ReadAllLines(constants)
        ' The scale ID is the first two letters of Linear in lower case.
        Assert.Equal({"Title = Linear", "Scale ID = li", "Resolution D.P. = 2"}, written.Skip(2).Take(3))
        ' Minimum and Maximum X are the RIs plus the offset of -1.33: 1.34 - 1.33 = 0.01 and 1.36
        ' - 1.33 = 0.03.
        Assert.Equal({"Range = 10 to 25 UDS", "Minimum X = 0.01000", "Maximum X = 0.03000"}, written.Skip(8).Take(3))
        ' A = 10 - 750·0.01 = 2.5 and B = (25 - 10) / (0.03 - 0.01) = 750; C is 0 for a two-term
        ' fit.
        Assert.Equal({"Constant A = 2.49997E+00", "Constant B = 7.50001E+02", "Constant C = 0.00000E+00"}, written.Skip(14).Take(3))
        Assert.Equal("Are you sure you want to clear this scale?", Messages(0))
        ' The second save to the existing constants file reports that the file already exists.
        Assert.Contains("linear.usc"" already exists.", Messages(1))
        Assert.Equal("Ensure that the scale name is at least 2 characters long.", Messages(2))
        Assert.Empty(seen(0))
        Assert.Equal({"1.34000|4.82|10.00|10.00|0.00", "1.36000|17.67|25.00|25.00|0.00"}, seen(1))
        Assert.Equal("Linear", seen(2)(0))
        Assert.Equal({"1.34000|4.82|10.00|17.50|-7.50", "1.36000|17.67|25.00|17.50|7.50"}, seen(3))
        ' The shifted file gives the same rows as the saved linear file.
        Assert.Equal(seen(1), seen(4))
        Assert.Equal(seen(4), seen(5))
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub AddScalePutsTheFittedScaleIntoTheTableAndRefusesBadNames()
        Dim main As frmMain = StartMain()
        Dim listed As String() = Nothing
        OnDialog(Of frmScales)(Sub(d)
                                   ' Create opens the calculator, which is handled below, and
                                   ' after it closes the list includes the new scale.
                                   d.butCreate.PerformClick()
                                   listed = d.listboxScales.Items.Cast(Of String).ToArray()
                                   d.listboxScales.SelectedItem = "Linear"
                                   d.butClose.PerformClick()
                               End Sub)
        OnDialog(Of frmScalesCreate)(Sub(d)
                                         AddPoint(d, "1.34", "10")
                                         AddPoint(d, "1.36", "25")
                                         ' An empty name, a name with a comma and the existing
                                         ' name Brix are each refused before Linear is accepted.
                                         For Each name As String In {"", "Li,near", "Brix", "Linear"}
                                             d.txtName.Text = name
                                             d.butAddScale.PerformClick()
                                         Next
                                     End Sub)

        Run(Sub() main.butHighUDS.PerformClick())

        Assert.Equal({"Enter a scale name.", "Ensure that the scale name does not contain either ',' or ';' characters.", "There is already a user defined scale using the name Brix."}, Messages)
        Assert.Equal({"Brix", "Linear", "Refractive Index"}, listed)
        Assert.Equal("Linear", main.labHighUDS.Text)
        ' The new scale takes slot 2 of the UDS tables, with format "0.00".
        Assert.Equal({"0", "0.00"}, {CStr(Publics.UDSStandard(2)), Publics.UDSFormat(2)})
        ' The scale and RI limits come from the smallest and largest points.
        Assert.Equal({10.0!, 25.0!, 1.34!, 1.36!}, {Publics.UDSMin(2), Publics.UDSMax(2), Publics.UDSRImin(2), Publics.UDSRImax(2)})
        Enter(main.txtHighUDS, "17.5")
        ' 17.5 lies half way between 10 and 25, so the linear scale gives the RI half way between
        ' 1.34 and 1.36.
        Assert.Equal("1.35000", main.listviewHigh.Items(0).SubItems(3).Text.Trim())
    End Sub

End Class
