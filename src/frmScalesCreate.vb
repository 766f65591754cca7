''' <summary>
''' This form builds a user defined scale from calibration points, each pairing a refractive index
''' (ri) with an actual reading. Points are added, altered or deleted through the shared
''' frmScalesCreatePoint dialog, which is given a datapoint and an frmMode before ShowDialog. After
''' each change the points are re-sorted by ri and uds.calculate_constants_and_data recomputes
''' constants and per-point results. UpdateControls then redraws the point list, term buttons,
''' constants and graph. The scale is read from or written to .uds text files, can be exported as a
''' .usc constants file, and butAddScale copies its constants and ranges into the shared UDS arrays
''' at slot UDSAvailable.
''' </summary>
Public Class frmScalesCreate

    ''' <summary>
    ''' butAdd_Click refuses any new point once the list holds this many, so at most 25 points
    ''' exist.
    ''' </summary>
    Public Const MAXDATAPOINTS As Integer = 25

    ''' <summary>
    ''' The scale being edited; butOpen_Click replaces the whole object, not just its points.
    ''' </summary>
    Public uds As New classUDS
    ''' <summary>
    ''' Receives a copy of uds after every successful open and save.
    ''' </summary>
    Public lastsaveduds As New classUDS

    Public inscale As frmScalesCreatePoint.inscales = frmScalesCreatePoint.inscales.ri

    ''' <summary>
    ''' The number of terms is read from the second character of the sender's caption, so each of
    ''' the five captions must carry a digit 2 to 6 there or the conversion throws. CheckedChanged
    ''' fires for the button being unchecked as well as the one being checked, and also when
    ''' UpdateNoOfTerms sets Checked, so one change can run this more than once.
    ''' </summary>
    Private Sub radbutTermX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbutTerm2.CheckedChanged, radbutTerm6.CheckedChanged, radbutTerm5.CheckedChanged, radbutTerm4.CheckedChanged, radbutTerm3.CheckedChanged
        Dim rb As RadioButton = CType(sender, RadioButton)
        uds.noofterms = CType(rb.Text.Substring(1, 1), Integer)
        uds.calculate_constants_and_data()
        UpdateSourceListView()
        UpdateConstants()
        UpdateGraph()
    End Sub

    ''' <summary>
    ''' Rows follow sourcedata order, which is kept sorted by ri, so a selected row's Index is also
    ''' its index in sourcedata for the alter and delete handlers.
    ''' </summary>
    Private Sub UpdateSourceListView()
        listviewSource.Items.Clear()

        For point = 0 To uds.sourcedata.Count - 1
            Dim row As New ListViewItem
            row.Text = uds.sourcedata(point).ri.ToString("0.00000")
            row.SubItems.Add(uds.sourcedata(point).brix.ToString("0.00"))
            row.SubItems.Add(uds.sourcedata(point).actual.ToString(uds.actnumformat))
            ' Calculated value and error are only shown once two or more points exist; with one
            ' point both columns show "-".
            If uds.sourcedata.Count >= 2 Then
                row.SubItems.Add(uds.sourcedata(point).calc.ToString(uds.actnumformat))
                row.SubItems.Add(uds.sourcedata(point).err.ToString(uds.actnumformat))
            Else
                row.SubItems.Add("-")
                row.SubItems.Add("-")
            End If
            listviewSource.Items.Add(row)
        Next
    End Sub

    ''' <summary>
    ''' Constants are laid out in two column pairs: A to C on the left, D to F beside them. The row
    ''' count is noofterms capped at three. For example, with 5 terms noofpairsofterms is 4, capped
    ''' to 2, giving rows A with D, B with E, and C alone, since F needs more than 5 terms; with 2
    ''' terms only rows A and B appear.
    ''' </summary>
    Private Sub UpdateConstants()
        listviewTerms.Items.Clear()
        If uds.sourcedata.Count > 1 Then
            Dim noofpairsofterms As Integer = uds.noofterms - 1

            If noofpairsofterms > 2 Then noofpairsofterms = 2
            For pair = 0 To noofpairsofterms
                Dim row As New ListViewItem

                row.Text = Chr(65 + pair)
                row.SubItems.Add(uds.constants(pair).ToString("0.00000E+00"))
                If pair = 0 Then
                    If uds.noofterms > 3 Then
                        row.SubItems.Add("D")
                        row.SubItems.Add(uds.constants(3 + pair).ToString("0.00000E+00"))
                    End If
                ElseIf pair = 1 Then
                    If uds.noofterms > 4 Then
                        row.SubItems.Add("E")
                        row.SubItems.Add(uds.constants(3 + pair).ToString("0.00000E+00"))
                    End If
                Else
                    If uds.noofterms > 5 Then
                        row.SubItems.Add("F")
                        row.SubItems.Add(uds.constants(3 + pair).ToString("0.00000E+00"))
                    End If
                End If

                listviewTerms.Items.Add(row)
            Next

            ' A scale can be added only while the shared UDS table has a free slot; saving needs
            ' just two points.
            If UDSAvailable < UDSMaxAvailable Then
                butAddScale.Enabled = True
            Else
                butAddScale.Enabled = False
            End If
            butSave.Enabled = True
        Else
            butAddScale.Enabled = False
            butSave.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A fit with n terms needs at least n points, so button n is enabled only when the count
    ''' exceeds n minus 1; for example 3 points enable the 2 and 3 term buttons. The button matching
    ''' uds.noofterms is then checked, which raises its CheckedChanged and recomputes the constants.
    ''' If noofterms is outside 2 to 6, no button is checked.
    ''' </summary>
    Public Sub UpdateNoOfTerms()
        If uds.sourcedata.Count > 1 Then
            radbutTerm2.Enabled = True
        Else
            radbutTerm2.Enabled = False
        End If
        If uds.sourcedata.Count > 2 Then
            radbutTerm3.Enabled = True
        Else
            radbutTerm3.Enabled = False
        End If
        If uds.sourcedata.Count > 3 Then
            radbutTerm4.Enabled = True
        Else
            radbutTerm4.Enabled = False
        End If
        If uds.sourcedata.Count > 4 Then
            radbutTerm5.Enabled = True
        Else
            radbutTerm5.Enabled = False
        End If
        If uds.sourcedata.Count > 5 Then
            radbutTerm6.Enabled = True
        Else
            radbutTerm6.Enabled = False
        End If
        If uds.noofterms = 2 Then radbutTerm2.Checked = True
        If uds.noofterms = 3 Then radbutTerm3.Checked = True
        If uds.noofterms = 4 Then radbutTerm4.Checked = True
        If uds.noofterms = 5 Then radbutTerm5.Checked = True
        If uds.noofterms = 6 Then radbutTerm6.Checked = True
    End Sub


    ''' <summary>
    ''' The combo index is 5 minus the decimal places, so 2 places selects index 3. Setting it
    ''' raises comboActFormat_SelectedIndexChanged, which writes the same value back. The point list
    ''' is refreshed before the term buttons so the enabled states match the current count.
    ''' </summary>
    Private Sub UpdateControls()
        UpdateSourceListView()
        comboActFormat.SelectedIndex = 5 - uds.noofdecimalplaces
        UpdateNoOfTerms()
        UpdateConstants()
        UpdateGraph()
    End Sub


    ''' <summary>
    ''' With one point or none the picture box is simply cleared. Otherwise the range comes from the
    ''' first and last points, which relies on sourcedata being sorted by ri. A zero-width range in
    ''' ri or actual returns early and leaves the previous plot on screen.
    ''' </summary>
    Private Sub UpdateGraph()
        If uds.sourcedata.Count <= 1 Then
            Dim gr As Graphics
            gr = picGraph.CreateGraphics()
            gr.Clear(picGraph.BackColor)
            gr.Dispose()
            Exit Sub
        End If

        Dim minri As Single = uds.sourcedata.First.ri
        Dim minact As Double = uds.sourcedata.First.actual
        Dim maxri As Double = uds.sourcedata.Last.ri
        Dim maxact As Double = uds.sourcedata.Last.actual

        If (maxri - minri = 0) Or (maxact - minact = 0) Then
            Exit Sub
        End If

        ' Set 0 is the fitted curve and set 1 holds the source points; both are filled from index
        ' 1 upward.
        graph.NoSets = 2

        graph.NoPoints(0) = 0

        ' The ri range is split into 200 steps, giving about 201 curve samples. For example, ri
        ' from 1.3330 to 1.3530 gives a step of 0.0001.
        Dim stepsize As Double = (maxri - minri) / 200
        Dim act As Double
        Dim ri As Double

        Dim point As Integer
        For ri = minri To maxri Step stepsize
            graph.NoPoints(0) += 1
            act = uds.ritocalc(ri)
            graph.Points(0, 0, graph.NoPoints(0)) = ri
            graph.Points(0, 1, graph.NoPoints(0)) = act
        Next

        For point = 1 To uds.sourcedata.Count
            graph.Points(1, 0, point) = uds.sourcedata(point - 1).ri
            graph.Points(1, 1, point) = uds.sourcedata(point - 1).actual
        Next
        ' The loop leaves point at Count + 1, so this stores the number of source points.
        graph.NoPoints(1) = point - 1

        graph.PlotGraph(picGraph)

    End Sub

    ''' <summary>
    ''' The new datapoint is bound to uds and handed to the dialog, which fills in its values. After
    ''' OK, the point is refused if its ri matches an existing one at five decimals or its actual
    ''' matches in the display format. For example, 1.333004 and 1.333001 both format as "1.33300",
    ''' so the second is refused.
    ''' </summary>
    Private Sub butAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdd.Click
        If uds.sourcedata.Count >= MAXDATAPOINTS Then Exit Sub

        frmScalesCreatePoint.frmMode = frmScalesCreatePoint.frmModes.newpoint

        Dim dp As New classUDS.datapoint(uds)
        frmScalesCreatePoint.datapoint = dp

        If frmScalesCreatePoint.ShowDialog = Windows.Forms.DialogResult.OK Then

            For point = 0 To uds.sourcedata.Count - 1
                If uds.sourcedata(point).ri.ToString("0.00000") = dp.ri.ToString("0.00000") Or uds.sourcedata(point).actual.ToString(uds.actnumformat) = dp.actual.ToString(uds.actnumformat) Then
                    MsgBox("Invalid data point.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next

            uds.sourcedata.Add(dp)
            ' Sorting keeps First and Last at the lowest and highest ri, which the graph, the
            ' saved ranges and butAddScale all read.
            uds.sourcedata.Sort(Function(x, y) x.ri.CompareTo(y.ri))
            uds.calculate_constants_and_data()
            UpdateControls()
        End If
    End Sub

    Private Sub butAlter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAlter.Click
        If listviewSource.SelectedItems.Count <> 1 Then Exit Sub
        ' This row index matches sourcedata because the list is rebuilt in sorted order.
        Dim point As Integer = listviewSource.SelectedItems(0).Index
        ' The dialog edits a copy, so a refused or cancelled alteration leaves the point as it was.
        Dim dp As New classUDS.datapoint(uds)
        dp.copycontents(uds.sourcedata(point))
        frmScalesCreatePoint.datapoint = dp
        frmScalesCreatePoint.frmMode = frmScalesCreatePoint.frmModes.alterpoint

        If frmScalesCreatePoint.ShowDialog = Windows.Forms.DialogResult.OK Then
            For pnt = 0 To uds.sourcedata.Count - 1
                If uds.sourcedata(pnt).ri.ToString("0.00000") = frmScalesCreatePoint.datapoint.ri.ToString("0.00000") Or uds.sourcedata(pnt).actual.ToString(uds.actnumformat) = frmScalesCreatePoint.datapoint.actual.ToString(uds.actnumformat) Then
                    ' A match with the point's own index is allowed, so an edit that keeps the
                    ' same ri or actual is not refused.
                    If pnt <> point Then
                        MsgBox("Invalid data point.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                End If
            Next

            uds.sourcedata(point) = dp
            ' The edited ri may have moved the point, so the list is sorted again.
            uds.sourcedata.Sort(Function(x, y) x.ri.CompareTo(y.ri))
            uds.calculate_constants_and_data()
            UpdateControls()
        End If
    End Sub

    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        If listviewSource.SelectedItems.Count <> 1 Then Exit Sub
        Dim point As Integer = listviewSource.SelectedItems(0).Index
        ' The dialog is given the stored point itself, only to confirm the deletion.
        frmScalesCreatePoint.datapoint = uds.sourcedata(point)
        frmScalesCreatePoint.frmMode = frmScalesCreatePoint.frmModes.deletepoint

        If frmScalesCreatePoint.ShowDialog = Windows.Forms.DialogResult.OK Then
            uds.sourcedata.Remove(uds.sourcedata(point))
            uds.calculate_constants_and_data()
            UpdateControls()
        End If
    End Sub

    ''' <summary>
    ''' Points are cleared first, so butNew_Click sees fewer than two and skips its confirmation
    ''' prompt on load.
    ''' </summary>
    Private Sub frmScalesCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        uds.sourcedata.Clear()
        txtName.Text = ""
        butNew_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Only a scale with more than one point asks for confirmation; a single point is discarded
    ''' silently. noofterms is left as it was.
    ''' </summary>
    Private Sub butNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNew.Click

        If uds.sourcedata.Count > 1 Then
            If MsgBox("Are you sure you want to clear this scale?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        uds.name = "-"
        uds.noofdecimalplaces = 2
        uds.sourcedata.Clear()
        UpdateControls()

        Me.ActiveControl = txtName
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click

        If uds.sourcedata.Count > 1 Then
            If MsgBox("Are you sure you want to close the User Defined Scale Calculator?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The name must be non-empty, contain no comma or semicolon, and not exactly match,
    ''' case-sensitively, any name already in the UDS table. All six constants are stored whatever
    ''' noofterms is. Min and max come from the points at the lowest and highest ri. With one point
    ''' or none nothing is stored, but the form still closes with OK.
    ''' </summary>
    Private Sub butAddScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddScale.Click
        If uds.sourcedata.Count > 1 Then

            If (txtName.Text = "") Then
                MsgBox("Enter a scale name.", MsgBoxStyle.Information)
                txtName.Focus()
                txtName.SelectAll()
                Exit Sub
            End If

            If txtName.Text.Contains(",") Or txtName.Text.Contains(";") Then
                MsgBox("Ensure that the scale name does not contain either ',' or ';' characters.", MsgBoxStyle.Exclamation)
                txtName.Focus()
                txtName.SelectAll()
                Exit Sub
            End If

            For scale As Integer = 0 To UDSAvailable - 1
                If (UDSName(scale) = txtName.Text) Then
                    MsgBox("There is already a user defined scale using the name " & txtName.Text & ".", MsgBoxStyle.Exclamation)
                    txtName.Focus()
                    txtName.SelectAll()
                    Exit Sub
                End If
            Next

            UDSName(UDSAvailable) = txtName.Text
            For term = 0 To 5
                UDSTerm(UDSAvailable, term) = uds.constants(term)
            Next
            UDSMin(UDSAvailable) = uds.sourcedata.First.actual
            UDSMax(UDSAvailable) = uds.sourcedata.Last.actual
            UDSRImin(UDSAvailable) = uds.sourcedata.First.ri
            UDSRImax(UDSAvailable) = uds.sourcedata.Last.ri
            UDSFormat(UDSAvailable) = comboActFormat.Text
            UDSStandard(UDSAvailable) = 0
            UDSAvailable += 1
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Reads the format butSave_Click writes for .uds files: bracketed headers, then key=value
    ''' details with case-insensitive keys, then one ri,actual pair per line after the "No of
    ''' points" line. The count on that line is ignored, and data is read to the end of the file.
    ''' Parsing uses Publics.uknumformat, and a malformed number throws.
    ''' </summary>
    Private Sub butOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOpen.Click
        Dim opendialog As New OpenFileDialog
        Dim termsfound As Boolean = False

        opendialog.Filter = "UDS Files (*.uds)|*.uds"

        If (opendialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Cursor = Cursors.WaitCursor

            Dim sr As New System.IO.StreamReader(opendialog.FileName)
            Dim line As String
            Dim info() As String
            Dim tempuds As New classUDS
            Dim dp As classUDS.datapoint

            ' Skips the header lines that begin with "[". A blank line ends them, and an empty file
            ' reads nothing.
            Do
                line = sr.ReadLine
            Loop Until sr.EndOfStream OrElse Not line.StartsWith("[")

            If Not sr.EndOfStream Then
                Do
                    ' Lines without "=", such as "[Source Data]", are passed over, and only the
                    ' text between the first and second "=" is kept as the value.
                    If line.Contains("=") Then
                        info = line.Split("="c)
                        If info(0).ToLower = "title" Then
                            tempuds.name = info(1)
                        ElseIf info(0).ToLower = "scale id" Then
                            tempuds.id = info(1)
                        ElseIf info(0).ToLower = "terms" Then
                            tempuds.noofterms = CInt(info(1))
                        ElseIf info(0).ToLower = "equation" Then
                            tempuds.equation = CInt(info(1))
                        ElseIf info(0).ToLower = "offset" Then
                            tempuds.offset = Convert.ToDouble(info(1), Publics.uknumformat)
                        ElseIf info(0).ToLower = "dform" Then
                            ' The decimal places sit above the low four bits of Dform; for example
                            ' a Dform of 32 shifted right by 4 gives 2.
                            tempuds.noofdecimalplaces = CInt(info(1)) >> 4
                        ElseIf info(0).ToLower = "no of points" Then
                            termsfound = True
                        End If
                    End If
                    ' Once "No of points" is found, no further line is read here, so the first
                    ' ReadLine in the data loop returns the first point.
                    If Not termsfound Then
                        line = sr.ReadLine
                    End If
                Loop Until sr.EndOfStream Or termsfound = True
            End If

            If Not sr.EndOfStream Then

                Do
                    line = sr.ReadLine
                    info = line.Split(","c)

                    dp = New classUDS.datapoint(tempuds)
                    ' Both values are narrowed to Single as they are stored.
                    dp.ri = CSng(Convert.ToDouble(info(0), Publics.uknumformat))
                    dp.actual = CSng(Convert.ToDouble(info(1), Publics.uknumformat))

                    tempuds.sourcedata.Add(dp)
                Loop Until sr.EndOfStream

                ' tempuds is completed before it replaces uds, so a file with no data section
                ' leaves the current scale untouched.
                tempuds.calculate_constants_and_data()

                uds = tempuds
                txtName.Text = uds.name

                lastsaveduds.copycontents(uds)

            End If

            sr.Close()

            Cursor = Cursors.Arrow

        End If

        ' This runs even when the open dialog is cancelled.
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Filter index 1 writes the .uds source format that butOpen_Click reads back; index 2 writes a
    ''' .usc constants file. Save is only enabled with two or more points, so First and Last exist
    ''' here.
    ''' </summary>
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Dim savedialog As New SaveFileDialog

        savedialog.Filter = "UDS Files (*.uds)|*.uds|User Scale Constant file (*.usc)|*.usc"
        savedialog.FilterIndex = 1

        If (savedialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
            If savedialog.FilterIndex <> 1 And (txtName.Text.Length < 2) Then

                ' The .usc Scale ID is the first two characters of the name, lowercased, so a
                ' shorter name is refused before the file is opened.
                MsgBox("Ensure that the scale name is at least 2 characters long.", MsgBoxStyle.Exclamation)
                Exit Sub

            End If

            Cursor = Cursors.WaitCursor

            Dim sw As New System.IO.StreamWriter(savedialog.FileName)
            Dim point As Integer
            Dim term As Integer

            If savedialog.FilterIndex = 1 Then

                sw.WriteLine("[User Defined Scale Source]")
                sw.WriteLine("[Scale Details]")
                sw.WriteLine("Title=" & txtName.Text)
                sw.WriteLine("Scale ID=--")
                sw.WriteLine("Terms=" & uds.noofterms.ToString(Publics.uknumformat))
                sw.WriteLine("Equation=1")
                sw.WriteLine("Offset=" & uds.offset.ToString(Publics.uknumformat))
                ' Decimal places are taken from the combo just before uds.dform is written.
                uds.noofdecimalplaces = (5 - comboActFormat.SelectedIndex)
                sw.WriteLine("Dform=" & uds.dform.ToString())
                sw.WriteLine("[Source Data]")
                sw.WriteLine("No of points=" & uds.sourcedata.Count.ToString())
                For point = 0 To uds.sourcedata.Count - 1
                    sw.WriteLine(uds.sourcedata(point).ri.ToString(Publics.uknumformat) & "," & uds.sourcedata(point).actual.ToString(Publics.uknumformat))
                Next

            Else

                sw.WriteLine("[User Defined Scale Constants]")
                sw.WriteLine("[Code: xx-xxx Issue: x]")
                sw.WriteLine("Title = " & txtName.Text)
                sw.WriteLine("Scale ID = " & txtName.Text.Substring(0, 2).ToLower)
                sw.WriteLine("Resolution D.P. = " & uds.noofdecimalplaces.ToString)
                sw.WriteLine("Scale Type = Refractometer Type A")
                sw.WriteLine("X Units = R.I. - 1.33")
                sw.WriteLine("Y Units = UDS")
                sw.WriteLine("Range = " & uds.sourcedata.First.actual.ToString(Publics.uknumformat) & " to " & uds.sourcedata.Last.actual.ToString(Publics.uknumformat) & " UDS")
                ' X values are ri minus 1.33 at five decimals; for example an ri of 1.34512 is
                ' written as 0.01512.
                sw.WriteLine("Minimum X = " & (uds.sourcedata.First.ri - 1.33).ToString("0.00000", Publics.uknumformat))
                sw.WriteLine("Maximum X = " & (uds.sourcedata.Last.ri - 1.33).ToString("0.00000", Publics.uknumformat))
                sw.WriteLine("Data Source = not recorded")
                sw.WriteLine("Maximum Residual = not recorded")

                sw.WriteLine("[Constants]")
                ' All six constants, A to F, are written whatever noofterms is.
                For term = 0 To 5
                    sw.WriteLine("Constant " & Chr(65 + term) & " = " & uds.constants(term).ToString("0.00000E+00", Publics.uknumformat))
                Next

            End If

            sw.Close()
            sw.Dispose()

            Cursor = Cursors.Arrow

            lastsaveduds.copycontents(uds)

        End If
    End Sub

    ''' <summary>
    ''' Index 0 means 5 decimal places and index 5 means none. Only the point list is refreshed,
    ''' because the constants do not depend on the display format.
    ''' </summary>
    Private Sub comboActFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboActFormat.SelectedIndexChanged
        uds.noofdecimalplaces = (5 - comboActFormat.SelectedIndex)
        UpdateSourceListView()
    End Sub

    ''' <summary>
    ''' Double-clicking reuses the alter handler, which checks that exactly one row is selected.
    ''' </summary>
    Private Sub listviewSource_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listviewSource.DoubleClick
        butAlter_Click(Nothing, Nothing)
    End Sub
End Class
