' Serves the main form's result tables: clearing, copying and printing them, plus the
' temperature-compensation captions and lookups of spectral-line letters and names. The clear,
' copy and print buttons of the three modes each share one handler, which picks listviewDirect,
' listviewHigh or listviewDisp by the clicked button's Name. Printing runs butsPrint_Click, then
' printer.Print, then printer_PrintPage, which lays out the settings of the current OperationMode,
' the column headers, the rows and a footer on a single page measured in millimetres.
' butsUDTC_Click snapshots the user compensation settings before showing frmUDTC, clears the
' direct and high accuracy tables if the temperature or table changed, and then calls UpdateUDTC
' and UpdateTempStatus to refresh the captions. LightVal is read index by index alongside LightLet
' in CreateMeltLetter and alongside LightName in returnWaveLenDesc.
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrinterUnit
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one status caption and copies it to both the direct and the high accuracy labels, so
    ''' the two tabs always show the same text. MelvizaTempComp 0 shows the raw temperature of
    ''' instrument 0, 1 shows the fixed sugar compensation, and any other value shows the
    ''' user-defined name and target temperature.
    ''' </summary>
    Public Sub UpdateTempStatus()
        If MelvizaTempComp <> 0 Then
            If MelvizaTempComp = 1 Then
                labDirectTC.Text = "Readings sugar compensated to 20.0°C"
            Else 'user defined
                ' With UDTCName "Wine" and UDTCTemp 18.25, ToString("0.0") rounds the temperature
                ' to one decimal, giving "Readings Wine compensated to 18.3°C".
                labDirectTC.Text = "Readings " & UDTCName & " compensated to " & UDTCTemp.ToString("0.0") & "°C"
            End If
        Else
            ' Only instrument 0's temperature is shown here, even in dispersion mode where three
            ' instruments have their own temperatures.
            labDirectTC.Text = "Readings at " & MelvizaTemp(0).ToString("0.0") & "°C"
        End If
        ' Keeps the high accuracy tab's label identical to the direct tab's label.
        labHighTC.Text = labDirectTC.Text
    End Sub

    ''' <summary>
    ''' Both tabs have a user temperature-compensation radio button, and both take the current
    ''' UDTCName as their caption.
    ''' </summary>
    Public Sub UpdateUDTC()
        'set radio 2 caption to user defined temp comp name
        radbutDirectTCUser.Text = UDTCName
        radbutHighTCUser.Text = UDTCName
    End Sub

    ''' <summary>
    ''' Walks LightVal from index 0 and returns the LightLet entry at the same index. InstrIndex
    ''' only matters for the fallback letters x, y and z, used for instruments 0, 1 and 2 or above.
    ''' </summary>
    Function CreateMeltLetter(ByVal InstrIndex As Integer, ByVal Wave As Single) As String
        'Returns the formula melt letter of the spectral line matching the wavelength
        Dim tempint As Integer = -1
        Dim count As Integer
        Dim LightStr As String
        'loop until reach required wavelength or run out of available data
        Do
            ' tempint starts at -1, so the first pass reads index 0.
            tempint = tempint + 1
            LightStr = LightVal(tempint).ToString("0.00")
            count = 0
        Loop Until LightStr = count.ToString("0.00") Or LightVal(tempint).ToString("0.00") = Wave.ToString("0.00")

        'check correct spectral line has been found
        'this should never occur but is present as a double check for the sake of safety!
        If LightVal(tempint) <> 0 Then
            ' A match was found, but its letter may still be blank.
            If LightLet(tempint) <> "" Then
                Return LightLet(tempint)
            Else    ' this shouldn't occur but default to symmetrical equation
                ' Fallback letter chosen by instrument position: 0 gives x, 1 gives y, anything
                ' else gives z.
                If InstrIndex = 0 Then
                    Return "x"
                ElseIf InstrIndex = 1 Then
                    Return "y"
                Else
                    Return "z"
                End If
            End If
        Else    ' this shouldn't occur but default to symmetrical equation
            ' The loop stopped on the zero marker without a match, so the same positional fallback
            ' letter is used.
            If InstrIndex = 0 Then
                Return "x"
            ElseIf InstrIndex = 1 Then
                Return "y"
            Else
                Return "z"
            End If
        End If
    End Function

    Private Sub butsClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDirectClear.Click, butHighClear.Click, butDispClear.Click
        'clear the listview
        Dim clickedButton As Button = CType(sender, Button)
        Dim ListViewSelection As ListView
        ' The table is chosen from the sender's Name. Any button other than the direct or high
        ' clear buttons falls to the dispersion table.
        Select Case clickedButton.Name
            Case "butDirectClear"
                ListViewSelection = listviewDirect
            Case "butHighClear"
                ListViewSelection = listviewHigh
            Case Else
                ListViewSelection = listviewDisp
        End Select
        ' AndAlso means the confirmation box is shown only when the table has rows, so clearing an
        ' empty table does nothing silently.
        If ListViewSelection.Items.Count > 0 AndAlso MsgBox("Are you sure that you want to clear the table?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ListViewSelection.Items.Clear()
        End If
    End Sub

    Private Sub butsCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDirectCopy.Click, butHighCopy.Click, butDispCopy.Click
        'copy the listview contents into the clipboard
        Dim clickedButton As Button = CType(sender, Button)
        Dim ListViewSelection As ListView
        ' Same Name-based routing as the clear handler: any unmatched button copies the dispersion
        ' table.
        Select Case clickedButton.Name
            Case "butDirectCopy"
                ListViewSelection = listviewDirect
            Case "butHighCopy"
                ListViewSelection = listviewHigh
            Case Else
                ListViewSelection = listviewDisp
        End Select

        Dim tempstr As String = ""
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        ' Nothing is put on the clipboard when the table is empty, so the clipboard keeps its
        ' previous contents.
        If ListViewSelection.Items.Count > 0 Then
            'populate temp string with copy
            If ListViewSelection.SelectedItems.Count = 0 Then ' copy all
                For i = 0 To ListViewSelection.Items.Count - 1
                    For j = 0 To ListViewSelection.Items(i).SubItems.Count - 1
                        ' Each cell is followed by the current culture's list separator, so the
                        ' text pastes as columns into programs that use the same separator.
                        tempstr &= ListViewSelection.Items(i).SubItems(j).Text & _
                            System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
                    Next
                    ' Trims one character, which removes the trailing separator after the last
                    ' cell when the list separator is a single character such as "," or ";".
                    tempstr = tempstr.Substring(0, tempstr.Length - 1)
                    ' Every row, including the last one, ends with CR LF.
                    tempstr &= vbCrLf
                Next
            Else 'only copy selected items
                For k = 0 To ListViewSelection.SelectedItems.Count - 1
                    For l = 0 To ListViewSelection.SelectedItems(k).SubItems.Count - 1
                        tempstr &= ListViewSelection.SelectedItems(k).SubItems(l).Text & _
                            System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
                    Next
                    ' Same trailing single-character trim as in the copy-all branch.
                    tempstr = tempstr.Substring(0, tempstr.Length - 1)
                    tempstr &= vbCrLf
                Next
            End If
            Clipboard.SetText(tempstr)
        End If
    End Sub

    Private Sub butsPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDirectPrint.Click, butHighPrint.Click, butDispPrint.Click
        'Begin printing the listview contents
        Dim clickedButton As Button = CType(sender, Button)
        Dim ListViewSelection As ListView
        Select Case clickedButton.Name
            Case "butDirectPrint"
                ListViewSelection = listviewDirect
            Case "butHighPrint"
                ListViewSelection = listviewHigh
            Case Else
                ListViewSelection = listviewDisp
        End Select

        ' The print job starts only when the clicked tab's table has rows. printer_PrintPage then
        ' picks its table from OperationMode, not from this selection.
        If ListViewSelection.Items.Count > 0 Then
            printer.DocumentName = My.Application.Info.Title
            printer.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws the whole report on one page in millimetres: a title, a date line, the settings of the
    ''' current OperationMode, column headers with underlines, the rows, and a footer with a rule, a
    ''' logo and version text. e.HasMorePages is never set, so any rows that do not fit before the
    ''' footer are not printed.
    ''' </summary>
    Private Sub printer_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printer.PrintPage
        Dim PrintFontHeader As New Font("Arial", 16, FontStyle.Regular, GraphicsUnit.Point)
        Dim PrintFontText As New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point)
        Dim PrintFormula As New Font("Arial", 9, FontStyle.Italic, GraphicsUnit.Point)

        Dim MelvizaTypeArray() As String = {"60/ED", "60/LR", "60/HR"}
        ' Index 2 holds only the name. The compensation line below builds a fuller text for values
        ' of 2 and above.
        Dim TempCompArray() As String = {"No temperature compensation", "Sugar temperature compensation", UDTCName}
        Dim DispModeArray() As String = {"Full dispersion", "Partial dispersion"}

        ' The colors used for the document 
        Dim TextBrush As New SolidBrush(Color.Black)

        Dim lineoffset As Single
        Dim graph As Graphics

        'Get margins and define printable page
        graph = e.Graphics
        ' Every coordinate and size passed to DrawString and DrawImage below is read in
        ' millimetres.
        graph.PageUnit = GraphicsUnit.Millimeter
        Dim settings As PageSettings = printer.DefaultPageSettings
        ' PaperSize and Margins use hundredths of an inch, the Display unit. Converting to tenths
        ' of a millimetre and dividing by 10 gives whole millimetres. For example, a width of 827
        ' gives 8.27 in, about 2100.6 tenths, which CInt turns into 210 mm.
        Dim PageHeight As Integer = CInt(PrinterUnitConvert.Convert(settings.PaperSize.Height, Display, TenthsOfAMillimeter) / 10)
        Dim PageWidth As Integer = CInt(PrinterUnitConvert.Convert(settings.PaperSize.Width, Display, TenthsOfAMillimeter) / 10)
        ' A 100 margin (1 inch) becomes 254 tenths, which gives 25 mm.
        Dim LeftMargin As Integer = CInt(PrinterUnitConvert.Convert(printer.DefaultPageSettings.Margins.Left, Display, TenthsOfAMillimeter) / 10)
        Dim TopMargin As Integer = CInt(PrinterUnitConvert.Convert(printer.DefaultPageSettings.Margins.Top, Display, TenthsOfAMillimeter) / 10)
        settings = Nothing

        ' Columns are a fixed 22 mm apart. With a 25 mm left margin, columns 2 to 7 start at 47,
        ' 69, 91, 113, 135 and 157 mm.
        Dim ColWidth As Integer = 22
        Dim col2Start As Double = LeftMargin + ColWidth
        Dim col3Start As Double = col2Start + ColWidth
        Dim col4Start As Double = col3Start + ColWidth
        Dim col5Start As Double = col4Start + ColWidth
        Dim col6Start As Double = col5Start + ColWidth
        Dim col7Start As Double = col6Start + ColWidth

        ' lineoffset is the running vertical position in millimetres. Every drawn line advances it
        ' by one or more font heights.
        lineoffset = TopMargin
        Dim tempint As Integer
        Dim tempstr As String
        Dim ListViewSelection As ListView
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        'configure page for a landscape layout
        If printer.DefaultPageSettings.Landscape Then
            ' PaperSize reports the sheet in portrait orientation, so height and width are swapped
            ' for landscape. The footer and the row cut-off then use the landscape sizes.
            tempint = PageHeight
            PageHeight = PageWidth
            PageWidth = tempint
        End If

        'set header and the listview to print
        If OperationMode = OperationModes.DirectReading Then
            ' The title and the table both follow the current OperationMode.
            tempstr = "DIRECT READING SCALE CONVERTER"
            ListViewSelection = listviewDirect
        ElseIf OperationMode = OperationModes.HighAccuracy Then
            tempstr = "HIGH ACCURACY SCALE CONVERTER"
            ListViewSelection = listviewHigh
        Else
            tempstr = "DISPERSION CALCULATOR"
            ListViewSelection = listviewDisp
        End If

        graph.DrawString(tempstr, PrintFontHeader, Brushes.Black, LeftMargin, lineoffset)
        ' The header height plus one italic line height leaves a gap before the date line.
        lineoffset += PrintFontHeader.GetHeight(graph)
        lineoffset += PrintFormula.GetHeight(graph)

        graph.DrawString("Printing date:", PrintFormula, TextBrush, LeftMargin, lineoffset)
        graph.DrawString(Now.ToString, PrintFormula, TextBrush, col2Start, lineoffset)
        ' Twice the line height leaves a blank line after the date.
        lineoffset += PrintFormula.GetHeight(graph) * 2


        If OperationMode = OperationModes.DirectReading Or OperationMode = OperationModes.HighAccuracy Then
            'Print direct or high accuracy mode settings
            graph.DrawString("MELVIZA SETTINGS", PrintFontText, TextBrush, LeftMargin, lineoffset)
            lineoffset += PrintFontText.GetHeight(graph) * 2

            If OperationMode = OperationModes.HighAccuracy Then
                'only high accuracy mode displays these settings, direct mode uses default values only
                graph.DrawString("Melviza Type:", PrintFontText, TextBrush, LeftMargin, lineoffset)
                ' MelvizaType must be 0 to 2 and DispMode 0 or 1, or these array lookups throw.
                graph.DrawString(MelvizaTypeArray(MelvizaType(0)), PrintFontText, TextBrush, col3Start, lineoffset)
                graph.DrawString("Melt Code:", PrintFontText, TextBrush, col4Start, lineoffset)
                ' Only index 0 is shown here because high accuracy mode uses a single instrument.
                graph.DrawString(MeltChr(0), PrintFontText, TextBrush, col5Start, lineoffset)
                lineoffset += PrintFontText.GetHeight(graph)

                graph.DrawString("Temperature:", PrintFontText, TextBrush, LeftMargin, lineoffset)
                graph.DrawString(MelvizaTemp(0).ToString("0.0") & "°C", PrintFontText, TextBrush, col3Start, lineoffset)
                graph.DrawString("Wavelength:", PrintFontText, TextBrush, col4Start, lineoffset)
                ' The wavelength is printed with its spectral line name when it matches an entry
                ' in LightVal.
                graph.DrawString(returnWaveLenDesc(WaveLen(0)), PrintFontText, TextBrush, col5Start, lineoffset)
                lineoffset += PrintFontText.GetHeight(graph)
            End If

            graph.DrawString("Compensation:", PrintFontText, TextBrush, LeftMargin, lineoffset)
            ' Values 0 and 1 index the fixed captions. For 2 and above, the name and target
            ' temperature are built like the on-screen label, for example "Wine compensated to
            ' 18.3°C".
            If MelvizaTempComp < 2 Then
                tempstr = TempCompArray(MelvizaTempComp)
            Else
                tempstr = UDTCName & " compensated to " & UDTCTemp.ToString("0.0") & "°C"
            End If
            graph.DrawString(tempstr, PrintFontText, TextBrush, col3Start, lineoffset)
            lineoffset += PrintFontText.GetHeight(graph) * 2
        End If

        If OperationMode = OperationModes.Dispersion Then
            'Print three sets of dispersion settings
            For i = 0 To 2
                graph.DrawString("MELVIZA (" & (i + 1).ToString & ") SETTINGS", PrintFontText, TextBrush, LeftMargin, lineoffset)
                lineoffset += PrintFontText.GetHeight(graph) * 2

                graph.DrawString("Melviza Type:", PrintFontText, TextBrush, LeftMargin, lineoffset)
                graph.DrawString(MelvizaTypeArray(MelvizaType(i)), PrintFontText, TextBrush, col3Start, lineoffset)
                graph.DrawString("Melt Code:", PrintFontText, TextBrush, col5Start, lineoffset)
                graph.DrawString(MeltChr(i), PrintFontText, TextBrush, col6Start, lineoffset)
                lineoffset += PrintFontText.GetHeight(graph)

                graph.DrawString("Temperature:", PrintFontText, TextBrush, LeftMargin, lineoffset)
                graph.DrawString(MelvizaTemp(i).ToString("0.0") & "°C", PrintFontText, TextBrush, col3Start, lineoffset)
                graph.DrawString("Wavelength:", PrintFontText, TextBrush, col5Start, lineoffset)
                graph.DrawString(returnWaveLenDesc(WaveLen(i)), PrintFontText, TextBrush, col6Start, lineoffset)
                lineoffset += PrintFontText.GetHeight(graph) * 2
            Next

            'Print dispersion settings
            graph.DrawString("Dispersion Mode:", PrintFontText, TextBrush, LeftMargin, lineoffset)
            ' DispMode must be 0 or 1 to index DispModeArray.
            graph.DrawString(DispModeArray(DispMode), PrintFontText, TextBrush, col3Start, lineoffset)
            lineoffset += PrintFontText.GetHeight(graph)

            graph.DrawString("Dispersion Formula:", PrintFontText, TextBrush, LeftMargin, lineoffset)
            ' The formula is printed exactly as it appears in the text box.
            graph.DrawString(txtDispFormula.Text, PrintFontText, TextBrush, col3Start, lineoffset)
            lineoffset += PrintFontText.GetHeight(graph) * 2
        End If

        'Print each listview column header
        If OperationMode = OperationModes.DirectReading Then
            'direct reading mode
            graph.DrawString("Temp", PrintFontText, TextBrush, LeftMargin, lineoffset)
            graph.DrawString("RI", PrintFontText, TextBrush, col2Start, lineoffset)
            graph.DrawString("Brix", PrintFontText, TextBrush, col3Start, lineoffset)
            graph.DrawString("RI TC", PrintFontText, TextBrush, col4Start, lineoffset)
            ' The fifth header comes from the user scale name at index UDSSelected.
            graph.DrawString(UDSName(UDSSelected), PrintFontText, TextBrush, col5Start, lineoffset)
        ElseIf OperationMode = OperationModes.HighAccuracy Then
            'high accuracy mode
            graph.DrawString("Temp", PrintFontText, TextBrush, LeftMargin, lineoffset)
            graph.DrawString("Melviza", PrintFontText, TextBrush, col2Start, lineoffset)
            graph.DrawString("Brix", PrintFontText, TextBrush, col3Start, lineoffset)
            graph.DrawString("RI", PrintFontText, TextBrush, col4Start, lineoffset)
            graph.DrawString(UDSName(UDSSelected), PrintFontText, TextBrush, col5Start, lineoffset)
        Else
            'dispersion mode
            graph.DrawString("Melviza (1)", PrintFontText, TextBrush, LeftMargin, lineoffset)
            graph.DrawString("Melviza (2)", PrintFontText, TextBrush, col2Start, lineoffset)
            graph.DrawString("Melviza (3)", PrintFontText, TextBrush, col3Start, lineoffset)
            graph.DrawString("RI (1)", PrintFontText, TextBrush, col4Start, lineoffset)
            graph.DrawString("RI (2)", PrintFontText, TextBrush, col5Start, lineoffset)
            graph.DrawString("RI (3)", PrintFontText, TextBrush, col6Start, lineoffset)
            graph.DrawString("Dispersion", PrintFontText, TextBrush, col7Start, lineoffset)
        End If
        ' One line height moves down to the underline row.
        lineoffset += PrintFontText.GetHeight(graph)

        'Print header underline
        If OperationMode = OperationModes.DirectReading Or OperationMode = OperationModes.HighAccuracy Then
            'direct reading mode and high accuracy mode
            graph.DrawString("_______", PrintFontText, TextBrush, LeftMargin, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col2Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col3Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col4Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col5Start, lineoffset)
        Else
            'dispersion mode
            graph.DrawString("_______", PrintFontText, TextBrush, LeftMargin, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col2Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col3Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col4Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col5Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col6Start, lineoffset)
            graph.DrawString("_______", PrintFontText, TextBrush, col7Start, lineoffset)
        End If
        ' Two line heights leave a gap between the underlines and the first data row.
        lineoffset += PrintFontText.GetHeight(graph) * 2

        'Print the contents of the listbox
        If ListViewSelection.SelectedItems.Count = 0 Then
            For i = 0 To ListViewSelection.Items.Count - 1
                For j = 0 To ListViewSelection.Items(i).SubItems.Count - 1
                    ' Cell j is placed at LeftMargin plus j times 22 mm, so the cells line up with
                    ' the header columns 1 to 7.
                    graph.DrawString(ListViewSelection.Items(i).SubItems(j).Text, PrintFontText, TextBrush, LeftMargin + (j * ColWidth), lineoffset)
                Next j
                lineoffset += PrintFontText.GetHeight(graph)
                'check to see if printing needs to stop underneath signature
                If lineoffset >= (PageHeight - TopMargin - 12) - (PrintFontText.GetHeight(graph) * 2) Then
                    Exit For
                End If
            Next i
        Else    'only print selected items
            For k = 0 To ListViewSelection.SelectedItems.Count - 1
                For l = 0 To ListViewSelection.SelectedItems(k).SubItems.Count - 1
                    graph.DrawString(ListViewSelection.SelectedItems(k).SubItems(l).Text, PrintFontText, TextBrush, LeftMargin + (l * ColWidth), lineoffset)
                Next l
                lineoffset += PrintFontText.GetHeight(graph)
                'check to see if printing needs to stop underneath signature
                If lineoffset >= (PageHeight - TopMargin - 12) - (PrintFontText.GetHeight(graph) * 2) Then
                    Exit For
                End If
            Next k
        End If

        'Draw signature line and version number
        Using SignaturePen As New Pen(Drawing.Color.Black)
            ' The rule runs from the left margin to PageWidth minus LeftMargin, so the same margin
            ' is used on both sides.
            graph.DrawLine(SignaturePen, LeftMargin, (PageHeight - TopMargin) - 12, PageWidth - LeftMargin, (PageHeight - TopMargin) - 12)
        End Using
        'create and position companylogo
        graph.DrawImage(My.Resources.bm_defaultheaderlogo, LeftMargin, (PageHeight - TopMargin) - 10, 45, 15)

        'Add version number at bottom of page
        tempstr = "Printed from " & Chr(34) & "Melviza Utility Program" & Chr(34)
        Dim SizeOfString As System.Drawing.SizeF = graph.MeasureString(tempstr, PrintFormula)
        ' The text is right-aligned by subtracting its measured width from the right edge.
        graph.DrawString(tempstr, PrintFormula, TextBrush, PageWidth - LeftMargin - SizeOfString.Width, (PageHeight - TopMargin) - 10)

        ' The revision number becomes a letter: Chr(65 + Revision) turns revision 0 into "A" and 2
        ' into "C". Major 3 with revision 2 therefore prints "Version 3C".
        tempstr = "Code: " & My.Application.Info.ProductName & " Version " & My.Application.Info.Version.Major.ToString("0") & Chr(65 + My.Application.Info.Version.Revision)
        SizeOfString = graph.MeasureString(tempstr, PrintFormula)
        ' The second footer line sits one italic line height below the first.
        graph.DrawString(tempstr, PrintFormula, TextBrush, PageWidth - LeftMargin - SizeOfString.Width, (PageHeight - TopMargin) + PrintFormula.GetHeight(graph) - 10)
        ' The fonts and brush are created fresh on every page, so they are disposed here at the
        ' end of the handler.
        PrintFontHeader.Dispose()
        PrintFontText.Dispose()
        PrintFormula.Dispose()
        TextBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the user temperature-compensation dialog and clears the direct and high accuracy tables
    ''' when the settings that affect values have changed. The rows in those tables were computed
    ''' with the old settings.
    ''' </summary>
    Private Sub butsUDTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDirectUDTC.Click, butHighUDTC.Click
        'Displays the user temperature compensation settings
        Dim i As Integer
        Dim TempVal As Double
        Dim tempstr As String
        ' Only elements 0 to 8 are used, matching the nine UDTCTable entries that are compared.
        Dim TempArray(9) As Double
        'store current temperature compensation settings for later comparison
        tempstr = UDTCName
        TempVal = UDTCTemp
        For i = 0 To 8
            TempArray(i) = UDTCTable(i)
        Next

        ' The dialog is modal, so the comparisons below see the settings as they are once it
        ' closes.
        frmUDTC.ShowDialog()

        'As user displays the listview, need to check whether the temp comp has been changed or not
        'and whether the listviews need to be refreshed
        Dim refreshRequired As Boolean = False
        ' Compared as strings at two decimals, so a change from 20.004 to 20.001 (both "20.00")
        ' does not count as a change.
        If UDTCTemp.ToString("0.00") <> TempVal.ToString("0.00") Then
            refreshRequired = True
        End If

        For i = 0 To 8
            ' Table entries are compared at six decimals. A change in the name alone never clears
            ' the tables; it only updates the captions.
            If UDTCTable(i).ToString("0.000000") <> TempArray(i).ToString("0.000000") Then
                refreshRequired = True
            End If
        Next i

        ' The dispersion table is left untouched.
        If refreshRequired Then
            listviewDirect.Items.Clear()
            listviewHigh.Items.Clear()
        End If
        UpdateUDTC()            'button will always be called from a UDTC mode
        UpdateTempStatus()      'update the text on main form to indicate name and temp
    End Sub

    Private Sub linklabVersion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linklabVersion.LinkClicked
        Try
            ' Opens the link with the system's default handler.
            System.Diagnostics.Process.Start("http://www.refractometer-maker.example")
            ' The link is marked visited only if starting the process did not throw. Any exception
            ' is swallowed, so a failed launch shows no error.
            linklabVersion.LinkVisited = True
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Formats a wavelength for printing, adding the name of the spectral line whose LightVal entry
    ''' matches it to three decimals. For example, 589.3 gives "589.3nm   " followed by that entry's
    ''' LightName, or just "589.3nm" when there is no match.
    ''' </summary>
    Private Function returnWaveLenDesc(ByVal wavelen As Double) As String
        'Loops through the array containing spectral line values until a match is found and then returns
        ' the matching name
        Dim i As Integer
        For i = 0 To LightVal.Length - 1
            ' Both sides are formatted to three decimals before comparing, which absorbs the small
            ' differences between Single and Double values.
            If wavelen.ToString("0.000") = CDbl(LightVal(i)).ToString("0.000") Then
                Return wavelen.ToString("0.0") & "nm   " & LightName(i)
            End If
        Next
        Return wavelen.ToString("0.0") & "nm"
    End Function

    Private Sub tabcontrolMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabcontrolMain.SelectedIndexChanged
        ' Focus goes to the first entry box of the mode held in OperationMode, not of the tab
        ' index.
        Select Case OperationMode
            Case OperationModes.DirectReading
                ActiveControl = txtDirectRI
            Case OperationModes.HighAccuracy
                ActiveControl = txtHighMelviza
            Case Else   ' dispersion mode
                ActiveControl = txtDispMelvizaA
        End Select
    End Sub
End Class
