Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load Main form (should be loaded before any other forms have been loaded).


        ' load code version
        linklabVersion.Text = "Code: " & My.Application.Info.ProductName & " " & "Version" & " " & My.Application.Info.Version.Major.ToString("0") & Chr(Asc("A") + My.Application.Info.Version.Revision)
        ' Load default temperatures and compositions.
        TempDefault()
        ' Read settings file.
        ReadSettings()
        ' Load melt chart table and scale type table.
        tables.LoadMeltTable()
        tables.LoadScaleTable()
        tables.LoadLightTable()


        ' The scale and light tables are loaded first, because the displays and calculations below
        ' read them.
        DisplaySelectedUDS()

        ' update temp in values.
        UpdateTempInValues()
        UpdateTempComp()
        UpdateWorkingVars()

        'Obtain Melt Letters for default wavelengths.
        Publics.MeltLetter(0) = CreateMeltLetter(0, Publics.WaveLen(0))
        ' Melt letters depend on the wavelengths just read from settings, so this must follow
        ' ReadSettings.
        Publics.MeltLetter(1) = CreateMeltLetter(1, Publics.WaveLen(1))
        Publics.MeltLetter(2) = CreateMeltLetter(2, Publics.WaveLen(2))

        ' calc silica RIs
        Publics.nsi20(0) = CalcRIofSilica(0)
        Publics.nsi20(1) = CalcRIofSilica(1)
        Publics.nsi20(2) = CalcRIofSilica(2)


        ' update formula label captions
        UpdateTextDispFormula()
        ' update temperature statuses.
        UpdateTempStatus()
        ' update list view(s) USD titles.
        UpdateUDTC()
        CalcDispFormat()

        ' loop through all three lights and display Melviza settings.
        For i As Integer = 0 To 2
            DisplayMelvizaSet(i)
        Next

        ' update tabcontrol selection
        tabcontrolMain.SelectedIndex = Publics.OperationMode
        ' The explicit call runs the handler even when the stored mode is already the current tab,
        ' which raises no change event. The arguments are Nothing, so the handler must not use
        ' sender.
        tabcontrolMain_SelectedIndexChanged(Nothing, Nothing)
        ' Likewise Selected, so that a start on the direct tab puts 589.6 in force.
        tabcontrolMain_Selected(tabcontrolMain, Nothing)

        ' update display mode options
        If Publics.DispMode = 0 Then
            optbutDispModeFull.Checked = True
        Else
            optbutDispModePartial.Checked = True
        End If
        ' The scale is shown with three decimals, e.g. 1.000.
        txtDispScaling.Text = Publics.DispScale.ToString("0.000")

    End Sub
    ''' <summary>
    ''' Both boxes show the temperature of light 0.
    ''' </summary>
    Private Sub UpdateTempInValues()
        txtDirectTemp.Text = Publics.MelvizaTemp(0).ToString("0.0")
        txtHighTemp.Text = Publics.MelvizaTemp(0).ToString("0.0")
    End Sub

    ''' <summary>
    ''' WriteSettings only copies values into My.Settings. Save must follow it or nothing is
    ''' persisted.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Attempt to save settings file.
        WriteSettings()
        My.Settings.Save()
    End Sub


    Private Sub ReadSettings()

        ' Read settings from Settings file

        ' variables
        Dim splitstrings() As String


        ' read in operation mode, UDS selected and Melviza Temp Comp type
        Publics.OperationMode = CInt(My.Settings.OperationMode)
        Publics.UDSSelected = CInt(My.Settings.UDSSelected)
        Publics.MelvizaTempComp = CInt(My.Settings.MelvizaTempComp)

        ' load settings for each light
        Try

            ' Each light has its own setting string, A to C, for indexes 0 to 2.
            For i As Integer = 0 To 2
                If i = 0 Then
                    splitstrings = My.Settings.MelvizaSettingsA.Split(";"c)
                ElseIf i = 1 Then
                    splitstrings = My.Settings.MelvizaSettingsB.Split(";"c)
                Else
                    splitstrings = My.Settings.MelvizaSettingsC.Split(";"c)
                End If
                Publics.MelvizaType(i) = CInt(splitstrings(0))
                Publics.MeltChr(i) = splitstrings(1)
                ' Parsed with uknumformat so a setting written on one locale reads back the same
                ' on another.
                Publics.WaveLen(i) = CSng(Convert.ToDouble(splitstrings(2), Publics.uknumformat))
                Publics.MelvizaTemp(i) = CSng(Convert.ToDouble(splitstrings(3), Publics.uknumformat))

            Next
        Catch ex As Exception
            ' Any missing field or bad number makes TempDefault run again.
            TempDefault()
        End Try
        ' read UDTC settings
        Try

            splitstrings = My.Settings.UDTC.Split(";"c)
            Publics.UDTCName = splitstrings(0)
            Publics.UDTCTemp = CSng(Convert.ToDouble(splitstrings(1), Publics.uknumformat))

            ' The UDTC string holds a name, a temperature and exactly nine table values, so field
            ' i+2 is table entry i. Fewer than eleven fields throws and falls back to TempDefault.
            For i As Integer = 0 To 8
                Publics.UDTCTable(i) = CSng(Convert.ToDouble(splitstrings(i + 2), Publics.uknumformat))
            Next
        Catch ex As Exception
            TempDefault()
        End Try
        ' read DispSettings settings
        Try

            splitstrings = My.Settings.DispSettings.Split(";"c)
            Publics.DispMode = CInt(splitstrings(0))
            Publics.DispScale = CSng(Convert.ToDouble(splitstrings(1), Publics.uknumformat))

        Catch ex As Exception
            'display mode and scale default 
            TempDefault()
        End Try

    End Sub


    Private Sub WriteSettings()

        'variable
        Dim strdata As String

        ' Write settings to settings file.
        My.Settings.OperationMode = Publics.OperationMode.ToString
        My.Settings.UDSSelected = Publics.UDSSelected.ToString
        My.Settings.MelvizaTempComp = Publics.MelvizaTempComp.ToString
        For i As Integer = 0 To 2
            ' The format must match the parser in ReadSettings: type;melt;wavelength;temperature,
            ' written with uknumformat. Wavelength and temperature are kept to one decimal, so
            ' 589.63 is stored as "589.6". A ";" inside MeltChr would shift every later field.
            ' Instrument 1's own wavelength is written, not the direct tab's 589.6.
            strdata = Publics.MelvizaType(i).ToString & ";" & Publics.MeltChr(i) & ";" & If(i = 0 And WavelenStore <> 0, WavelenStore, Publics.WaveLen(i)).ToString("0.0", Publics.uknumformat) & ";" & Publics.MelvizaTemp(i).ToString("0.0", Publics.uknumformat)
            If i = 0 Then
                My.Settings.MelvizaSettingsA = strdata
            ElseIf i = 1 Then
                My.Settings.MelvizaSettingsB = strdata
            Else
                My.Settings.MelvizaSettingsC = strdata
            End If
        Next
        ' write in display settings in to machine settings.
        My.Settings.DispSettings = Publics.DispMode.ToString & ";" & Publics.DispScale.ToString(Publics.uknumformat)
        ' write in UDTC settings into machine
        My.Settings.UDTC = Publics.UDTCName & ";" & Publics.UDTCTemp.ToString(Publics.uknumformat)
        For i As Integer = 0 To 8
            My.Settings.UDTC &= ";" & Publics.UDTCTable(i).ToString(Publics.uknumformat)
        Next

    End Sub

    ''' <summary>Instrument 1's own wavelength while the direct tab is shown, else 0.</summary>
    Private WavelenStore As Single

    Private Sub tabcontrolMain_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tabcontrolMain.Selected

        ' When the tabs between Direct & High abbes are selected, change operation mode.

        Dim tc As Windows.Forms.TabControl = DirectCast(sender, Windows.Forms.TabControl)

        ' workaround to set wavelength when standing on the high tab.
        ' On the direct tab the instrument's wavelength is kept in WavelenStore and 589.6 is used in
        ' its place, so the order of these two lines must stay. Only leaving that tab restores it.
        Publics.OperationMode = tc.SelectedIndex
        If Publics.OperationMode = OperationModes.DirectReading Then
            If WavelenStore = 0 Then WavelenStore = Publics.WaveLen(0)
            Publics.WaveLen(0) = 589.6
        ElseIf WavelenStore <> 0 Then
            Publics.WaveLen(0) = WavelenStore
            WavelenStore = 0
        End If

        For i As Integer = 0 To 2
            ' Redisplay all three lights, because the wavelength of light 0 may have just changed.
            DisplayMelvizaSet(i)
        Next

        ' update values
        UpdateTempInValues()
        UpdateTempComp()
        UpdateTempStatus()

    End Sub


    Private Sub txtDirectTemp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirectTemp.GotFocus

        ' When user clicks into textbox, select all contents of text box.

        txtDirectTemp.SelectAll()

    End Sub

    Private Sub txtDirect_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDirectUDS.KeyPress, txtDirectTemp.KeyPress, txtDirectRITC.KeyPress, txtDirectRI.KeyPress, txtDirectBrix.KeyPress


        ' When user presses enter, check value entered is within limits of Light type entry number.
        ' if so, calculate data for data grid view.


        ' Variables
        Dim outofrange As Boolean
        Dim indexval As Integer

        Dim newti As ListViewItem = Nothing
        Dim directtxtobject As TextBox = DirectCast(sender, TextBox)
        Dim textvalue As Single
        Dim RI As Single
        Dim Brix As Single
        Dim UDS As Single
        Dim RItc As Double
        Dim RIusertc As Double
        Dim UDStc As Double

        indexval = returnTxtDirectIndex(directtxtobject)

        ' only attempt to read in textbox if enter key is pressed.
        If e.KeyChar = vbCr Then

            ' attempt to read in textbox
            outofrange = False
            Try
                ' Text that does not parse is refused like a value out of range.
                textvalue = CDbl(directtxtobject.Text)
            Catch ex As Exception
                outofrange = True
                Exit Try
            End Try

            ' capture data bounds
            If indexval = 0 Then
                ' temp
                If textvalue < 5.0 Or textvalue > 80.0 Then
                    outofrange = True
                End If
            ElseIf indexval = 1 Then
                ' RI
                If textvalue < 1.15 Or textvalue > Publics.np(0) Then
                    outofrange = True
                End If
            ElseIf indexval = 2 Then
                ' Brix
                If textvalue < -2.0 Or textvalue > 98.0 Then
                    outofrange = True
                End If
            ElseIf indexval = 3 Then
                ' RI TC
                If textvalue < 1.15 Or textvalue > Publics.np(0) Then
                    outofrange = True
                End If
            ElseIf indexval = 4 Then
                ' UDS TC
                If textvalue < Publics.UDSMin(Publics.UDSSelected) Or textvalue > Publics.UDSMax(Publics.UDSSelected) Then
                    outofrange = True
                End If
            End If
            ' if out of range, then display message to user, else attempt to calculate row.
            If outofrange Then
                MsgBox("The value entered is outside this scale's limits.", MsgBoxStyle.Exclamation)
            Else
                ' Only entries 1 to 4 add a table row. A temperature entry only updates state, and
                ' an unrecognised control (index 5) matches no branch.
                If indexval <> 0 Then newti = New ListViewItem
                If indexval = 0 Then
                    ' copy text value into Melviza temp & then calc new np of main light.
                    Try
                        Publics.MelvizaTemp(0) = textvalue
                        ' The temperature is stored for light 0, but np and nsi20 are recomputed
                        ' for the light at Publics.AlterMelviza.
                        Publics.np(Publics.AlterMelviza) = CType(tempindex(Publics.MelvizaType(Publics.AlterMelviza), Publics.MeltChr(Publics.AlterMelviza), Publics.N20(Publics.AlterMelviza), Publics.MelvizaTemp(Publics.AlterMelviza), Publics.WaveLen(Publics.AlterMelviza)), Single)
                        Publics.nsi20(Publics.AlterMelviza) = CalcRIofSilica(Publics.AlterMelviza)
                        UpdateTempStatus()
                    Catch ex As Exception
                        Exit Try
                    End Try
                ElseIf indexval = 1 Then
                    ' Reverse Calc from RI to determine Brix and UDS
                    Try
                        RI = textvalue
                        newti.Text = Publics.MelvizaTemp(0).ToString("0.0")
                        ' The raw RI goes in the second column. The compensated RI used for Brix
                        ' and UDS goes in the fourth.
                        newti.SubItems.Add(DisplayInRI(RI))
                        If Not Publics.MelvizaTempComp = 0 Then
                            RI += CalcTempComp(RI, Publics.MelvizaTemp(0))
                        End If
                        Brix = RIBrix(RI)
                        ' The polynomial takes RI offset by 1.33, e.g. RI 1.3330 gives an argument
                        ' of 0.0030.
                        UDS = poly(RI - 1.33)

                        newti.SubItems.Add(DisplayGridBrix(Brix))
                        newti.SubItems.Add(DisplayInRI(RI))
                        newti.SubItems.Add(DisplayGridUDS(UDS))
                        listviewDirect.Items.Insert(0, newti)
                    Catch ex As Exception
                        Exit Try
                    End Try
                ElseIf indexval = 2 Then
                    ' Reverse calc from Brix to determine RI
                    Try
                        newti.Text = Publics.MelvizaTemp(0).ToString("0.0")
                        Brix = textvalue
                        RI = BrixRI(textvalue)
                        ' remove temperature compensation
                        If Not Publics.MelvizaTempComp = 0 Then
                            ' attempt to remove TC
                            If CalcTempCompRemove(RI, RItc, Publics.MelvizaTemp(0)) Then
                                ' The raw RI column shows RI minus the correction returned by
                                ' CalcTempCompRemove.
                                newti.SubItems.Add(DisplayInRI(RI - RItc))
                            Else
                                MsgBox("Error with " & Publics.UDTCName & " temperature compensation.", MsgBoxStyle.Critical)
                                ' Exit Sub drops the row and also skips the SelectAll at the end,
                                ' so the entry is left as typed.
                                Exit Sub
                            End If
                        Else
                            ' no temp compensation required
                            newti.SubItems.Add(DisplayInRI(RI))
                        End If
                        Brix = RIBrix(RI)
                        UDS = poly(RI - 1.33)
                        newti.SubItems.Add(DisplayGridBrix(Brix))
                        newti.SubItems.Add(DisplayInRI(RI))
                        newti.SubItems.Add(DisplayGridUDS(UDS))
                        listviewDirect.Items.Insert(0, newti)
                    Catch ex As Exception
                        Exit Try
                    End Try
                ElseIf indexval = 3 Then
                    ' Reverse calc from RI TC to determine RI
                    Try
                        RI = textvalue
                        newti.Text = Publics.MelvizaTemp(0).ToString("0.0")
                        If Not Publics.MelvizaTempComp = 0 Then
                            If CalcTempCompRemove(RI, RIusertc, Publics.MelvizaTemp(0)) Then
                                newti.SubItems.Add(DisplayInRI(RI - RIusertc))
                            Else
                                MsgBox("Error with " & Publics.UDTCName & " temperature compensation.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        Else
                            ' no temp compensation required
                            newti.SubItems.Add(DisplayInRI(RI))
                        End If
                        Brix = RIBrix(RI)
                        UDS = poly(RI - 1.33)

                        newti.SubItems.Add(DisplayGridBrix(Brix))
                        newti.SubItems.Add(DisplayInRI(RI))
                        newti.SubItems.Add(DisplayGridUDS(UDS))
                        listviewDirect.Items.Insert(0, newti)
                    Catch ex As Exception
                        Exit Try
                    End Try
                ElseIf indexval = 4 Then
                    Try
                        ' Reverse calc from UDS TC to determine RI

                        UDS = textvalue
                        newti.Text = Publics.MelvizaTemp(0).ToString("0.0")
                        RI = UDStoRI(UDS, Publics.UDSRImin(Publics.UDSSelected), Publics.UDSRImax(Publics.UDSSelected))
                        If Not Publics.MelvizaTempComp = 0 Then
                            If CalcTempCompRemove(RI, UDStc, Publics.MelvizaTemp(0)) Then
                                newti.SubItems.Add(DisplayInRI(RI - UDStc))
                            Else
                                MsgBox("Error with " & Publics.UDTCName & " temperature compensation.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        Else
                            newti.SubItems.Add(DisplayInRI(RI))
                        End If


                        ' The UDS column shows the entered value itself and is not recomputed
                        ' through poly.
                        Brix = RIBrix(RI)
                        newti.SubItems.Add(DisplayGridBrix(Brix))
                        newti.SubItems.Add(DisplayInRI(RI))
                        newti.SubItems.Add(DisplayGridUDS(UDS))
                        listviewDirect.Items.Insert(0, newti)
                    Catch ex As Exception
                        Exit Try
                    End Try
                End If
            End If
            ' Selecting all lets the next value typed replace the previous one.
            directtxtobject.SelectAll()
            ' if user presses non-numeric keys then consume it except backspace, delete and .
        ElseIf KeyFilter(Asc(e.KeyChar), directtxtobject.Text) = 0 Then
            ' Keys that KeyFilter rejects (return 0) are swallowed, so they never reach the text
            ' box.
            e.Handled = True
        End If

    End Sub
    Private Sub txtDirect_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirectTemp.Leave, txtDirectUDS.Leave, txtDirectRITC.Leave, txtDirectRI.Leave, txtDirectBrix.Leave

        ' Assign Values from temperature entries
        Dim indexval As Integer
        Dim directtxtobject As TextBox = DirectCast(sender, TextBox)
        indexval = returnTxtDirectIndex(directtxtobject)
        ' Leaving any entry except temperature clears it, and both temperature boxes are rewritten
        ' from the stored values.
        If indexval <> 0 Then
            directtxtobject.Text = ""
        End If
        txtDirectTemp.Text = Format(Publics.MelvizaTemp(0), "0.0")
        txtHighTemp.Text = Format(Publics.MelvizaTemp(0), "0.0")

    End Sub

    Private Sub radbutDirectTCNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbutDirectTCNone.CheckedChanged, radbutHighTCNone.CheckedChanged

        'Checking state changes.

        Publics.MelvizaTempComp = 0
        ' Rows already in the tables were calculated under the previous compensation mode, so both
        ' tables are cleared.
        listviewDirect.Items.Clear()
        listviewHigh.Items.Clear()
        UpdateTempStatus()
    End Sub

    Private Sub radbutDirectTCSugar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbutDirectTCSugar.CheckedChanged, radbutHighTCSugar.CheckedChanged

        ' Checking state changes
        Publics.MelvizaTempComp = 1
        listviewDirect.Items.Clear()
        listviewHigh.Items.Clear()
        UpdateTempStatus()
    End Sub


    Private Sub radbutDirectTCUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbutDirectTCUser.CheckedChanged, radbutHighTCUser.CheckedChanged
        ' Checking state changes
        Publics.MelvizaTempComp = 2
        listviewDirect.Items.Clear()
        listviewHigh.Items.Clear()
        UpdateTempStatus()
    End Sub

    Private Sub butDirectUDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDirectUDS.Click, butHighUDS.Click

        'Loads and displays Choose Scale form
        frmScales.ShowDialog()

        'Update scale displays with scale choice 
        DisplaySelectedUDS()
        ' SubItems(4) is the UDS column, which every inserted row fills as its fifth field. Old
        ' values belong to the previous scale, so they are blanked.
        For i As Integer = 0 To listviewDirect.Items.Count - 1
            listviewDirect.Items(i).SubItems(4).Text = ""
        Next
        For i As Integer = 0 To listviewHigh.Items.Count - 1
            listviewHigh.Items(i).SubItems(4).Text = ""
        Next

    End Sub
    ''' <summary>
    ''' The mapping relies on the designer control names. Renaming a text box makes it return 5, and
    ''' its entries are then neither range-checked nor calculated.
    ''' </summary>
    Private Function returnTxtDirectIndex(ByVal txtObject As TextBox) As Integer

        ' Translates the textbox name of the control selected to an index number so that text
        ' can be read in and processed.

        If txtObject.Name = "txtDirectTemp" Then
            Return 0
        ElseIf txtObject.Name = "txtDirectRI" Then
            Return 1
        ElseIf txtObject.Name = "txtDirectBrix" Then
            Return 2
        ElseIf txtObject.Name = "txtDirectRITC" Then
            Return 3
        ElseIf txtObject.Name = "txtDirectUDS" Then
            Return 4
        Else
            ' return a non-recognised number if launched by another control.
            Return 5
        End If

    End Function


    Private Sub txtHighMelviza_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHighMelviza.GotFocus
        txtHighMelviza.SelectAll()
    End Sub

End Class
