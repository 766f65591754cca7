' Runs two tabs of the main form. On the high tab, a temperature or a reading typed into one of
' several scale boxes for instrument 0 adds a row that shows the same reading in every other
' scale. On the dispersion tab, readings from two or three instruments become RI values, and those
' are combined into one dispersion figure. Both tabs share per-instrument arrays indexed 0 to 2,
' and instrument 0 belongs to both tabs, so changing it clears both lists. After frmMelviza
' returns OK, derived values are rebuilt in order: scale variables, N20, np, then MeltLetter and
' nsi20.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing until Enter is pressed; every other key goes through KeyFilter. The box's index
    ''' comes from its control Name. An unknown name gives 5, which matches no range check and no
    ''' branch, so only SelectAll runs. Temperature (index 0) updates the settings and adds no row.
    ''' Each of indexes 1 to 4 converts its input to an RI first and derives every other column from
    ''' that RI.
    ''' </summary>
    Private Sub txtHigh_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHighTemp.KeyPress, txtHighRITC.KeyPress, txtHighUDS.KeyPress, txtHighBrix.KeyPress, txtHighMelviza.KeyPress
        Dim txtObject As TextBox = DirectCast(sender, TextBox)
        Dim InputVal As Single
        Dim AbSelect As Single
        Dim UDSSelect As Single
        Dim BrixSelect As Single
        Dim i As Integer
        Dim RiSelect As Single
        Dim Listing As ListViewItem = Nothing
        Dim Error1 As Boolean
        i = returnTxtHighIndex(txtObject)
        If e.KeyChar = vbCr Then
            Error1 = False
            Try
                ' Text that does not parse, such as a sign alone, is refused like a value out of
                ' range.
                InputVal = CType(txtObject.Text, Double)
            Catch ex As Exception
                Error1 = True
            End Try

            '.............Check if value within range
            If i = 0 Then
                ' Temperature accepted from 5 to 80. For example, 20 passes, while 4.9 is refused
                ' and the text is selected for retyping.
                If InputVal < 5 Or InputVal > 80 Then Error1 = True
            ElseIf i = 1 Then
                If InputVal < 0 Or InputVal > 60 Then Error1 = True
            ElseIf i = 2 Then
                If InputVal < -2 Or InputVal > 98 Then Error1 = True
            ElseIf i = 3 Then
                ' These RI bounds are the same ones DisplayInRI uses, so an accepted RI is never
                ' shown as "*****" in its own column.
                If InputVal < 1.15 Or InputVal > np(0) Then Error1 = True
            ElseIf i = 4 Then
                ' Uses the bounds of the currently selected user scale, the same limits
                ' DisplayGridUDS applies to the output column.
                If InputVal < UDSMin(UDSSelected) Or InputVal > UDSMax(UDSSelected) Then Error1 = True
            End If

            If Error1 = True Then
                MsgBox("The value entered is outside this scale's limits.", MsgBoxStyle.Exclamation)
                txtObject.SelectAll()
                Exit Sub
            End If
            '...................

            If Not (i = 0) Then Listing = New ListViewItem

            ' Every branch swallows its exceptions, so a failed conversion adds no row and shows
            ' no message.
            If i = 0 Then
                Try
                    ' MelvizaTemp must be set before tempindex runs, because np(0) is computed from
                    ' it. nsi20 follows because it uses the updated settings.
                    MelvizaTemp(0) = InputVal
                    np(0) = tempindex(MelvizaType(0), MeltChr(0), N20(0), MelvizaTemp(0), WaveLen(0))
                    nsi20(0) = CalcRIofSilica(0)
                    UpdateTempStatus()
                    DisplayMelvizaSet(0)
                Catch ex As Exception
                End Try
            ElseIf i = 1 Then
                Try
                    AbSelect = InputVal
                    ' The reading is converted with instrument 0's settings before any
                    ' compensation, and the scale column shows the typed value itself.
                    RiSelect = MelvizaRI(0, InputVal)
                    Listing.Text = MelvizaTemp(0).ToString("0.0")
                    Listing.SubItems.Add(DisplayGridMelviza(AbSelect))
                    ' Compensation is added to the RI after the scale conversion, so the Brix and
                    ' user-scale values come from the compensated index. MelvizaTempComp = 0 means no
                    ' compensation.
                    If Not MelvizaTempComp = 0 Then 'User defined or predefined table
                        RiSelect = RiSelect + CalcTempComp(RiSelect, MelvizaTemp(0))
                    End If
                    BrixSelect = RIBrix(RiSelect)
                    ' The user-scale value is poly of the RI minus 1.33. For example, an RiSelect
                    ' of 1.35000 calls poly(0.02).
                    UDSSelect = poly(RiSelect - 1.33)
                    Listing.SubItems.Add(DisplayGridBrix(BrixSelect))
                    Listing.SubItems.Add(DisplayInRI(RiSelect))
                    Listing.SubItems.Add(DisplayGridUDS(UDSSelect))
                    ' Inserting at 0 keeps the newest row at the top of the list.
                    listviewHigh.Items.Insert(0, Listing)
                Catch ex As Exception
                End Try
            ElseIf i = 2 Then
                Try
                    Listing.Text = MelvizaTemp(0).ToString("0.0")
                    BrixSelect = InputVal
                    ' The RI from BrixRI is treated as the compensated index, the same kind the
                    ' forward path builds, so only the scale reading needs compensation removed.
                    RiSelect = BrixRI(InputVal)
                    If Not MelvizaTempComp = 0 Then 'User defined or predefined table
                        Dim TempComp As Double
                        ' On the reverse path the compensation is taken off before RIMelviza, so the
                        ' scale reading matches the uncompensated index. If removal fails, no row
                        ' is added.
                        If CalcTempCompRemove(RiSelect, TempComp, MelvizaTemp(0)) Then
                            AbSelect = RIMelviza(0, RiSelect - TempComp)
                        Else
                            MsgBox("Error with " & UDTCName & " temperature compensation.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    Else
                        AbSelect = RIMelviza(0, RiSelect)
                    End If
                    Listing.SubItems.Add(DisplayGridMelviza(AbSelect))
                    ' Brix is recomputed from the RI rather than copied from the input, so the
                    ' Brix column shows the round-tripped value.
                    BrixSelect = RIBrix(RiSelect)
                    UDSSelect = poly(RiSelect - 1.33)
                    Listing.SubItems.Add(DisplayGridBrix(BrixSelect))
                    Listing.SubItems.Add(DisplayInRI(RiSelect))
                    Listing.SubItems.Add(DisplayGridUDS(UDSSelect))
                    listviewHigh.Items.Insert(0, Listing)
                Catch ex As Exception
                End Try
            ElseIf i = 3 Then
                Try
                    ' The typed RI is used as the compensated index, just as in the Brix branch.
                    RiSelect = InputVal
                    Listing.Text = MelvizaTemp(0).ToString("0.0")
                    If Not MelvizaTempComp = 0 Then 'User defined or predefined table
                        Dim TempComp As Double
                        If CalcTempCompRemove(RiSelect, TempComp, MelvizaTemp(0)) Then
                            AbSelect = RIMelviza(0, RiSelect - TempComp)
                        Else
                            MsgBox("Error with " & UDTCName & " temperature compensation.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    Else
                        AbSelect = RIMelviza(0, RiSelect)
                    End If
                    Listing.SubItems.Add(DisplayGridMelviza(AbSelect))
                    BrixSelect = RIBrix(RiSelect)
                    UDSSelect = poly(RiSelect - 1.33)
                    Listing.SubItems.Add(DisplayGridBrix(BrixSelect))
                    Listing.SubItems.Add(DisplayInRI(RiSelect))
                    Listing.SubItems.Add(DisplayGridUDS(UDSSelect))
                    listviewHigh.Items.Insert(0, Listing)
                Catch ex As System.Exception
                End Try
            ElseIf i = 4 Then
                Try
                    UDSSelect = InputVal
                    Listing.Text = MelvizaTemp(0).ToString("0.0")
                    ' The selected scale's RI bounds are passed in, so the same user value maps to
                    ' a different RI when another scale is selected.
                    RiSelect = UDStoRI(UDSSelect, UDSRImin(UDSSelected), UDSRImax(UDSSelected))
                    If Not MelvizaTempComp = 0 Then 'User defined or predefined table
                        Dim TempComp As Double
                        If CalcTempCompRemove(RiSelect, TempComp, MelvizaTemp(0)) Then
                            AbSelect = RIMelviza(0, RiSelect - TempComp)
                        Else
                            MsgBox("Error with " & UDTCName & " temperature compensation.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    Else
                        AbSelect = RIMelviza(0, RiSelect)
                    End If
                    ' Unlike the other branches, the user-scale column shows the typed value and
                    ' is not recomputed from the RI.
                    BrixSelect = RIBrix(RiSelect)
                    Listing.SubItems.Add(DisplayGridMelviza(AbSelect))
                    Listing.SubItems.Add(DisplayGridBrix(BrixSelect))
                    Listing.SubItems.Add(DisplayInRI(RiSelect))
                    Listing.SubItems.Add(DisplayGridUDS(UDSSelect))
                    listviewHigh.Items.Insert(0, Listing)
                Catch ex As System.Exception
                End Try
            End If
            ' Selecting the text lets the next entry overwrite it without clearing the box by
            ' hand.
            txtObject.SelectAll()
        ElseIf KeyFilter(Asc(e.KeyChar), txtObject.Text) = 0 Then
            ' KeyFilter returns 0 for a key that would break the number, and marking the event
            ' handled keeps that key out of the box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Conversion boxes are cleared on leaving because they are one-shot inputs. A temperature
    ''' typed without pressing Enter is thrown away, since both temperature boxes are rewritten from
    ''' the stored value.
    ''' </summary>
    Private Sub txtHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHighTemp.Leave, txtHighRITC.Leave, txtHighUDS.Leave, txtHighBrix.Leave, txtHighMelviza.Leave
        Dim txtObject As TextBox = DirectCast(sender, TextBox)
        Dim i As Integer
        i = returnTxtHighIndex(txtObject)
        If Not i = 0 Then
            txtObject.Text = ""
        End If

        ' Both temperature boxes are rewritten from MelvizaTemp(0) so they agree after focus leaves.
        txtDirectTemp.Text = MelvizaTemp(0).ToString("0.0")
        txtHighTemp.Text = MelvizaTemp(0).ToString("0.0")
    End Sub
    ''' <summary>
    ''' The mapping depends on control Names, so renaming a box changes or loses its index. Any
    ''' unmatched name returns 5.
    ''' </summary>
    Private Function returnTxtHighIndex(ByVal txtObject As TextBox) As Integer
        If txtObject.Name = "txtHighTemp" Then
            Return 0
        ElseIf txtObject.Name = "txtHighMelviza" Then
            Return 1
        ElseIf txtObject.Name = "txtHighBrix" Then
            Return 2
        ElseIf txtObject.Name = "txtHighRITC" Then
            Return 3
        ElseIf txtObject.Name = "txtHighUDS" Then
            Return 4
        Else
            Return 5
        End If
    End Function

    ''' <summary>
    ''' Enter validates the typed reading, then either moves focus to the next empty box or, once
    ''' all needed boxes hold values, adds one result row. DispMode 0 needs boxes A, B and C; any
    ''' other mode needs A and B only.
    ''' </summary>
    Private Sub txtDispMelviza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDispMelvizaA.KeyPress, txtDispMelvizaB.KeyPress, txtDispMelvizaC.KeyPress
        Dim txtObject As TextBox = DirectCast(sender, TextBox)
        Dim Melviza1 As Double
        Dim Melviza2 As Double
        Dim Melviza3 As Double
        Dim Error1 As Boolean
        Dim MelvizaScaleVal As Single
        Dim Index As Integer
        Dim Listing As ListViewItem = Nothing
        Dim RI1, RI2, RI3 As Double
        Dim DispValue As Double
        Dim NoError As Boolean = True

        Index = returnTxtDispIndex(txtObject)
        If e.KeyChar = vbCr Then
            Try
                MelvizaScaleVal = CType(txtObject.Text, Double)
            Catch ex As Exception
            End Try

            '.............Check if value within range
            Error1 = False
            ' Every instrument reading is limited to 0 to 60, the same bounds DisplayGridMelviza
            ' uses.
            If MelvizaScaleVal < 0 Or MelvizaScaleVal > 60 Then Error1 = True
            '...................

            If Error1 = True Then
                MsgBox("The value entered is outside this scales limits.", MsgBoxStyle.Exclamation)
                txtObject.SelectAll()
                Exit Sub
            End If

            ' The condition guarantees that the loop below visits at least one empty box, so the
            ' loop ends. In mode 0, the only box that can be empty without the others is C, which
            ' is reached from A or B.
            If txtDispMelvizaA.Text = "" Or txtDispMelvizaB.Text = "" Or (txtDispMelvizaC.Text = "" And DispMode = 0) Then
                ' Steps forward through the boxes and wraps. For example, with A filled and B
                ' empty, Enter in A goes from index 0 to 1, finds B empty and focuses it. From C,
                ' index 3 becomes 4 and wraps to 0.
                While Not txtObject.Text = ""
                    Index = Index + 1
                    If Not DispMode = 0 Then
                        If Index > 1 Then Index = 0
                    Else
                        If Index > 2 Then Index = 0
                    End If
                    txtObject = returnTxtDispObject(Index)
                End While
                txtObject.Focus()
                Exit Sub
            End If

            Try
                ' Any box that fails to parse skips the row and only selects the current box's
                ' text.
                Melviza1 = CType(txtDispMelvizaA.Text, Double)
                Melviza2 = CType(txtDispMelvizaB.Text, Double)
                If DispMode = 0 Then Melviza3 = CType(txtDispMelvizaC.Text, Double)
            Catch ex As Exception
                NoError = False
            End Try

            If NoError Then
                Listing = New ListViewItem
                ' Columns run: three readings, three RIs, then the result. Mode 1 fills C's
                ' columns with empty strings so each row keeps the same column count.
                Listing.Text = Melviza1.ToString("0.000")
                Listing.SubItems.Add(Melviza2.ToString("0.000"))
                If DispMode = 0 Then
                    Listing.SubItems.Add(Melviza3.ToString("0.000"))
                Else
                    Listing.SubItems.Add("")
                End If


                ' Each reading is converted with its own instrument's settings, indexes 0, 1 and 2
                ' for boxes A, B and C.
                RI1 = MelvizaRI(0, Melviza1)
                RI2 = MelvizaRI(1, Melviza2)

                Listing.SubItems.Add(RI1.ToString("0.00000"))
                Listing.SubItems.Add(RI2.ToString("0.00000"))

                If DispMode = 0 Then
                    RI3 = MelvizaRI(2, Melviza3)
                    Listing.SubItems.Add(RI3.ToString("0.00000"))
                    ' RI2 minus RI3 is the divisor below. The two are compared as shown to five
                    ' decimals, so values that look equal are refused rather than giving a huge or
                    ' infinite result.
                    If RI2.ToString("0.00000") = RI3.ToString("0.00000") Then
                        MsgBox("The RI values from Melviza 2 and Melviza 3 match.  This has caused a mathematical error.", MsgBoxStyle.Exclamation)
                        NoError = False
                    End If
                Else
                    listing.SubItems.Add("")
                End If

                If NoError Then
                    If DispMode = 0 Then
                        ' For example, RI1 1.51680, RI2 1.51872 and RI3 1.51472 give 0.51680 /
                        ' 0.00400 = 129.2. In mode 1, 1.51872 minus 1.51680 times a DispScale of
                        ' 1000 gives 1.92, shown with "0.00".
                        DispValue = (RI1 - 1) / (RI2 - RI3)
                    Else
                        DispValue = (RI1 - RI2) * DispScale
                    End If


                Else
                    DispValue = 0
                End If

                If NoError Then
                    ' DispFormat comes from CalcDispFormat, so larger scales show fewer decimals.
                    Listing.SubItems.Add(Format(DispValue, DispFormat))
                    listviewDisp.Items.Insert(0, Listing)
                End If
                ' The inputs are cleared after each complete entry, even when the matching-RI
                ' error drops the row, and focus returns to A for the next set.
                txtDispMelvizaA.Text = ""
                txtDispMelvizaB.Text = ""
                txtDispMelvizaC.Text = ""
                txtDispMelvizaA.Focus()
            Else
                txtObject.SelectAll()
            End If
        ElseIf KeyFilter(Asc(e.KeyChar), txtObject.Text) = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Wired to both mode buttons. The mode is chosen by comparing the sender's Text with the
    ''' full-mode button's Text, and box C with its controls is enabled only in mode 0. Existing
    ''' rows and inputs are cleared because their columns belong to the other formula.
    ''' </summary>
    Private Sub optbutDispModeFull_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optbutDispModeFull.CheckedChanged, optbutDispModePartial.CheckedChanged
        Dim RadButton As RadioButton
        RadButton = DirectCast(sender, RadioButton)
        If RadButton.Text = optbutDispModeFull.Text Then
            labDispScaling.Enabled = False
            txtDispScaling.Enabled = False
            labDispMelvizaC.Enabled = True
            txtDispMelvizaC.Enabled = True
            labDispRIC.Enabled = True
            labDispMelvizaCCaption.Enabled = True
            labDispMelvizaCSettings.Enabled = True

            butDispAlterC.Enabled = True
            butDispRefC.Enabled = True
            DispMode = 0
        Else
            labDispScaling.Enabled = True
            txtDispScaling.Enabled = True
            labDispMelvizaC.Enabled = False
            txtDispMelvizaC.Enabled = False
            labDispRIC.Enabled = False
            labDispMelvizaCCaption.Enabled = False
            labDispMelvizaCSettings.Enabled = False

            butDispAlterC.Enabled = False
            butDispRefC.Enabled = False
            DispMode = 1
        End If
        listviewDisp.Items.Clear()
        txtDispMelvizaA.Text = ""
        txtDispMelvizaB.Text = ""
        txtDispMelvizaC.Text = ""

        UpdateTextDispFormula()
    End Sub
    ''' <summary>
    ''' Swallowing every key keeps the formula box read-only by keyboard.
    ''' </summary>
    Private Sub txtDispFormula_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDispFormula.KeyPress
        e.Handled = True
    End Sub
    Private Sub txtDispFormula_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDispFormula.TextChanged
        ' Any text change is overwritten with the formula built from the current settings.
        UpdateTextDispFormula()
    End Sub
    ''' <summary>
    ''' Each tenfold rise in DispScale drops one decimal. For example, 50 gives "0.000" and 5000
    ''' gives "0.0". Above 100000, DispFormat keeps its previous value.
    ''' </summary>
    Public Sub CalcDispFormat()
        If DispScale <= 1 Then
            DispFormat = "0.00000"
        ElseIf DispScale <= 10 Then
            DispFormat = "0.0000"
        ElseIf DispScale <= 100 Then
            DispFormat = "0.000"
        ElseIf DispScale <= 1000 Then
            DispFormat = "0.00"
        ElseIf DispScale <= 10000 Then
            DispFormat = "0.0"
        ElseIf DispScale <= 100000 Then
            DispFormat = "0"
        End If
    End Sub
    Public Sub UpdateTextDispFormula()
        If DispMode = 0 Then
            txtDispFormula.Text = "(" & MeltLetter(0) & "-1) / (" & MeltLetter(1) & "-" & MeltLetter(2) & ")"
        Else
            ' Str formats with a "." decimal point and puts a leading space before positive
            ' numbers, which LTrim removes. A scale of 1000 gives "(x-y)*1000" with the current
            ' melt letters.
            txtDispFormula.Text = "(" & MeltLetter(0) & "-" & MeltLetter(1) & ")*" & LTrim(Str(DispScale))
        End If
    End Sub
    Private Sub txtDispScaling_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDispScaling.KeyPress
        If e.KeyChar = vbCr Then
            ' Moving focus away fires txtDispScaling_Leave, which applies the new scale.
            txtDispMelvizaA.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A failed parse restores the previous value and keeps focus in the box. The rows and formula
    ''' are reset only when the value changes at three decimals.
    ''' </summary>
    Private Sub txtDispScaling_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDispScaling.Leave
        Dim Temp As Double
        Temp = DispScale
        Try
            DispScale = CType(txtDispScaling.Text, Double)
        Catch ex As Exception
            txtDispScaling.Text = DispScale.ToString("0.000") 'If failed error
            txtDispScaling.Focus()
            txtDispScaling.SelectAll()
            Exit Sub
        End Try

        ' DispScale is already stored at this point. For example, changing 1 to 1.0001 compares
        ' "1.000" with "1.000", so the new scale is kept but the rows, formula and format are left
        ' as they were.
        If Not DispScale.ToString("0.000") = Temp.ToString("0.000") Then
            UpdateTextDispFormula()
            CalcDispFormat()
            txtDispMelvizaA.Text = ""
            txtDispMelvizaB.Text = ""
            txtDispMelvizaC.Text = ""
            listviewDisp.Items.Clear()
        End If
    End Sub
    Private Sub butDispAlter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDispAlterA.Click, butDispAlterB.Click, butDispAlterC.Click
        ' AlterMelviza tells frmMelviza and frmReference which instrument to act on. The high tab uses
        ' -1.
        AlterMelviza = 0
        ' The button's Name picks the instrument. Any name other than A or B falls to C (index 2).
        Dim TButton As Button = DirectCast(sender, Button)
        Dim I As Integer

        If TButton.Name = "butDispAlterA" Then
            AlterMelviza = 0
        ElseIf TButton.Name = "butDispAlterB" Then
            AlterMelviza = 1
        Else
            AlterMelviza = 2
        End If

        If frmMelviza.ShowDialog() = Windows.Forms.DialogResult.OK Then
            listviewDisp.Items.Clear()
            ' All three instruments are rebuilt, not just the altered one. CalcPrismIndexAt20 must
            ' run before tempindex, which reads N20, and MeltLetter must be set before
            ' UpdateTextDispFormula runs below.
            For I = 0 To 2
                UpdateMelvizaScaleVars(I)
                DisplayMelvizaSet(I)

                CalcPrismIndexAt20(I)
                np(I) = tempindex(MelvizaType(I), MeltChr(I), N20(I), MelvizaTemp(I), WaveLen(I))

                MeltLetter(I) = CreateMeltLetter(I, WaveLen(I))

                nsi20(I) = CalcRIofSilica(I)
                DisplayMelvizaSet(I)
            Next
            UpdateTextDispFormula()
            ' Instrument A is the high tab's instrument too, so its rows go and its compensation
            ' options follow the new wavelength.
            If AlterMelviza = 0 Then
                listviewHigh.Items.Clear()
                UpdateTempComp()
            End If
            txtDispMelvizaA.Focus()
        End If
    End Sub
    Private Sub butDispRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDispRefA.Click, butDispRefB.Click, butDispRefC.Click
        Dim TButton As Button = DirectCast(sender, Button)
        If TButton.Name = "butDispRefA" Then
            AlterMelviza = 0
        ElseIf TButton.Name = "butDispRefB" Then
            AlterMelviza = 1
        Else
            AlterMelviza = 2
        End If
        ' Nothing is recomputed after this dialog closes.
        frmReference.ShowDialog()
    End Sub
    ''' <summary>
    ''' Box C maps to 3, not 2. In the focus-cycling loop, 3 plus 1 passes the upper limit and wraps
    ''' to 0, so Enter in C moves on to A.
    ''' </summary>
    Private Function returnTxtDispIndex(ByVal txtObject As TextBox) As Integer
        If txtObject.Name = "txtDispMelvizaA" Then
            Return 0
        ElseIf txtObject.Name = "txtDispMelvizaB" Then
            Return 1
        Else
            Return 3
        End If
    End Function
    ''' <summary>
    ''' Any index other than 0 or 1 returns box C.
    ''' </summary>
    Private Function returnTxtDispObject(ByVal index As Integer) As TextBox
        If index = 0 Then
            Return txtDispMelvizaA
        ElseIf index = 1 Then
            Return txtDispMelvizaB
        Else
            Return txtDispMelvizaC
        End If
    End Function
    ''' <summary>
    ''' Type codes 0 and 1 get their own labels, and any other code is shown as the third type.
    ''' Fields are joined with the current culture's list separator. Instrument 0's text goes to
    ''' both the high tab and the dispersion A label because both tabs use that instrument.
    ''' </summary>
    Public Sub DisplayMelvizaSet(ByVal InstrIndex As Integer)
        Dim DisplayText As String = ""
        If MelvizaType(InstrIndex) = 0 Then
            DisplayText = "Type: 60/ED"
        ElseIf MelvizaType(InstrIndex) = 1 Then
            DisplayText = "Type: 60/LR"
        Else
            DisplayText = "Type: 60/HR"
        End If
        DisplayText = DisplayText & System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator & "  Melt: " & MeltChr(InstrIndex)
        DisplayText = DisplayText & System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator & "  Wavelength: " & WaveLen(InstrIndex).ToString("0.0") & "nm"
        DisplayText = DisplayText & System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator & "  Temp: " & MelvizaTemp(InstrIndex).ToString("0.0") & "°C"
        If InstrIndex = 0 Then
            labHighMelvizaSettings.Text = DisplayText
            labDispMelvizaASettings.Text = DisplayText
        ElseIf InstrIndex = 1 Then
            labDispMelvizaBSettings.Text = DisplayText
        Else
            labDispMelvizaCSettings.Text = DisplayText
        End If
    End Sub
    ''' <summary>
    ''' AlterMelviza of -1 opens frmMelviza for the high tab. Only instrument 0 is rebuilt, but both
    ''' lists are cleared because each one shows instrument 0 results. UpdateTempStatus runs before
    ''' tempindex, as in the temperature entry path.
    ''' </summary>
    Private Sub butHighMelvizaAlter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHighMelvizaAlter.Click
        AlterMelviza = -1
        If frmMelviza.ShowDialog() = Windows.Forms.DialogResult.OK Then

            listviewHigh.Items.Clear()
            listviewDisp.Items.Clear()
            UpdateMelvizaScaleVars(0)
            DisplayMelvizaSet(0)

            CalcPrismIndexAt20(0)
            UpdateTempStatus()
            np(0) = tempindex(MelvizaType(0), MeltChr(0), N20(0), MelvizaTemp(0), WaveLen(0))
            MeltLetter(0) = CreateMeltLetter(0, WaveLen(0))
            nsi20(0) = CalcRIofSilica(0)
            UpdateTextDispFormula()
            UpdateTempComp() ' Allows enabled or disallowed depending on wavelength
            txtHighTemp.Text = MelvizaTemp(0).ToString("0.0")
        End If
    End Sub
    Private Sub butHighReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHighReference.Click
        AlterMelviza = 0
        ' The high tab's reference dialog acts on instrument 0, the same one as dispersion box A.
        frmReference.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same bounds as the RI input check. The trailing space in the format pads the cell like the
    ''' "*****" marker does.
    ''' </summary>
    Public Function DisplayInRI(ByVal ri As Single) As String
        If ri < 1.15 Or ri > np(0) Then
            Return "***** "
        Else
            Return ri.ToString("0.00000 ")
        End If
    End Function
    Public Function DisplayGridBrix(ByVal Brix As Single) As String
        If Brix < -2 Or Brix > 98 Then
            Return "***** "
        Else
            ' Wavelengths are compared as one-decimal strings. Any other wavelength, such as
            ' 546.1, still shows the Brix value but with a "?" mark.
            If Not WaveLen(0).ToString("0.0") = (589.6).ToString("0.0") And Not WaveLen(0).ToString("0.0") = (589.3).ToString("0.0") Then
                Return " " & Brix.ToString("0.00") & " ? "
            Else
                Return Brix.ToString("0.00 ")
            End If
        End If
    End Function
    Public Function DisplayGridMelviza(ByVal MelvizaRead As Single) As String
        If MelvizaRead < 0 Or MelvizaRead > 60 Then
            Return "***** "
        Else
            Return MelvizaRead.ToString("0.000 ")
        End If
    End Function
    ''' <summary>
    ''' Both the range and the number format come from the selected user scale, and a space is
    ''' appended to match the other cells.
    ''' </summary>
    Public Function DisplayGridUDS(ByVal uds As Single) As String
        If uds < UDSMin(UDSSelected) Or uds > UDSMax(UDSSelected) Then
            Return "***** "
        Else
            Return Format(uds, UDSFormat(UDSSelected) & " ")
        End If
    End Function
    Public Sub DisplaySelectedUDS()
        labDirectUDS.Text = UDSName(UDSSelected)
        labHighUDS.Text = UDSName(UDSSelected)
    End Sub
    ''' <summary>
    ''' Returns the key code to accept a key or 0 to refuse it, and Backspace always passes. The
    ''' state comes from scanning the whole text, not the caret position. Each minus, digit or
    ''' separator overwrites the state, so the last such character sets it. State 0 allows a minus,
    ''' digits or the separator; state 1 allows digits or the separator; state 2 allows digits only.
    ''' </summary>
    Public Function KeyFilter(ByVal KeyPress As Integer, ByVal Text As String) As Integer
        Dim i As Integer
        Dim Result As Integer
        Dim Culture As System.Globalization.CultureInfo
        Culture = System.Globalization.CultureInfo.CurrentCulture
        If Not KeyPress = Keys.Back Then
            If Text = "" Then
                Result = (0)
            Else
                Result = 0
                For i = 1 To Len(Text)
                    ' For example, text "-" gives state 1, so a second minus is refused but a
                    ' digit is accepted.
                    If Mid(Text, i, 1) = "-" Then
                        Result = 1
                    ElseIf Culture.NumberFormat.NumberDecimalSeparator.Contains(Mid(Text, i, 1)) Then ' .Contains to handle SL, SA, or SB.
                        Result = 2
                    ElseIf Not InStr("0123456789", Mid(Text, i, 1)) = 0 Then
                        Result = 1
                    End If
                Next i
            End If

            If Result = 0 Then
                If InStr("-0123456789" & Culture.NumberFormat.NumberDecimalSeparator, Chr(KeyPress)) = 0 Then
                    KeyPress = 0
                End If
            ElseIf Result = 1 Then
                If InStr("0123456789" & Culture.NumberFormat.NumberDecimalSeparator, Chr(KeyPress)) = 0 Then
                    KeyPress = 0
                End If
            ElseIf Result = 2 Then
                If InStr("0123456789", Chr(KeyPress)) = 0 Then
                    KeyPress = 0
                End If
            End If
        End If
        Return (KeyPress)
    End Function
    ''' <summary>
    ''' Sets the three instruments to the same type, melt and 20 °C, each with its own wavelength,
    ''' along with the scale, compensation table and dispersion defaults. Only stored values are set
    ''' here; N20 and np are computed by UpdateWorkingVars.
    ''' </summary>
    Public Sub TempDefault()
        'Construct all options including dispersion scale
        MelvizaType(0) = 0
        MeltChr(0) = "7"
        WaveLen(0) = 589.6
        MelvizaTemp(0) = 20

        MelvizaType(1) = 0
        MeltChr(1) = "7"
        WaveLen(1) = 546.1
        MelvizaTemp(1) = 20

        MelvizaType(2) = 0
        MeltChr(2) = "7"
        WaveLen(2) = 643.8
        MelvizaTemp(2) = 20

        UDSSelected = 1 'Long scale
        DispScale = 1
        UDTCName = "User defined"
        UDTCTemp = 20
        'UDTCTable is an array of 9
        For i As Integer = 0 To 8 Step 1
            UDTCTable(i) = 0
        Next i

        DispMode = 0
        DispScale = 1
        UDSMaxAvailable = 50

    End Sub
    Public Sub UpdateWorkingVars()
        Dim i As Integer
        ' The order inside the loop matters: scale variables first, then N20, then np, which uses
        ' N20. MeltLetter, nsi20 and the labels are not refreshed here.
        For i = 0 To 2
            UpdateMelvizaScaleVars(i)
            CalcPrismIndexAt20(i) ' updates n20
            np(i) = tempindex(MelvizaType(i), MeltChr(i), N20(i), MelvizaTemp(i), WaveLen(i))
        Next i
    End Sub
    Public Sub UpdateTempComp()
        ' Sugar compensation is only offered when instrument 0 is at 589.6 nm. A sugar selection
        ' on either tab falls back to None at any other wavelength, also when the high tab's None
        ' is already checked and raises no event; None and user stay shown.
        If Not WaveLen(0).ToString("0.0") = (589.6).ToString("0.0") Then
            radbutHighTCSugar.Enabled = False

            ' A sugar choice leaves that button disabled and checked. When None is already
            ' checked, setting Checked again would raise no event, so the handler is called
            ' directly to apply None.
            If MelvizaTempComp = 1 And radbutHighTCNone.Checked Then radbutDirectTCNone_CheckedChanged(radbutHighTCNone, EventArgs.Empty)
            ' A user table (value 2 or above) stays in effect because it does not depend on
            ' wavelength.
            If MelvizaTempComp < 2 Then radbutHighTCNone.Checked = True Else radbutHighTCUser.Checked = True
        Else
            radbutHighTCNone.Enabled = True
            radbutHighTCSugar.Enabled = True
            radbutHighTCUser.Enabled = True

            ' Both tabs are set to the stored choice so their radio groups agree.
            If MelvizaTempComp = 0 Then
                radbutDirectTCNone.Checked = True
                radbutHighTCNone.Checked = True
            ElseIf MelvizaTempComp = 1 Then
                radbutDirectTCSugar.Checked = True
                radbutHighTCSugar.Checked = True
            Else
                radbutDirectTCUser.Checked = True
                radbutHighTCUser.Checked = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' If MeltChr matches no entry, MeltId keeps its previous value. An MelvizaType outside 0 to 2
    ''' leaves Alpha and Beta unchanged.
    ''' </summary>
    Public Sub UpdateMelvizaScaleVars(ByVal InstrIndex As Integer)
        Dim i As Integer
        ' A linear search that keeps the first match in MeltChrs.
        For i = 0 To MeltNoOf - 1
            If MeltChr(InstrIndex) = MeltChrs(i) Then
                MeltId(InstrIndex) = i
                Exit For
            End If
        Next i
        ' Each type has a fixed pair. For example, type 2 sets Alpha to 60 and Beta to 29.5.
        If MelvizaType(InstrIndex) = 0 Then
            Alpha(InstrIndex) = 68
            Beta(InstrIndex) = 38
        ElseIf MelvizaType(InstrIndex) = 1 Then
            Alpha(InstrIndex) = 68
            Beta(InstrIndex) = 48
        ElseIf MelvizaType(InstrIndex) = 2 Then
            Alpha(InstrIndex) = 60
            Beta(InstrIndex) = 29.5
        End If
    End Sub
End Class
