Public Class frmMelviza
    Dim Limits As Double
    Dim TempMeltMin As Double, TempMeltMax As Double
    Dim TempMeltMin2 As Double, TempMeltMax2 As Double 'This is a dealing with double (two) melt code limits for Melviza accuracy tuning

    Private Sub frmMelviza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This routine displays the coded variables from the configuration files of individual Abbes in a human-readable form on the dialogue box
        'It takes the guesswork out of configuring the Melviza for operation.
        Dim i As Integer, Wave As String, IndexWave As Integer = -1

        ' A value of -1 means no instrument was chosen, so the first one is edited.
        If AlterMelviza = -1 Then
            Text = "Melviza Setup"
            AlterMelviza = 0
        Else
            Text = "Melviza (" & LTrim(Str(AlterMelviza + 1)) & ") Setup"
        End If 'Adjust for base-1 convension for users

        'WAVELENGTHS
        comboWave.Items.Clear()
        For i = 0 To (NoOfLight - 1)
            Wave = LightVal(i).ToString(".0")
            If LightName(i) <> "" Then Wave = Wave & "   " & LightName(i)
            ' Comparing at three decimals lets the stored Single match the list value despite
            ' rounding. If several entries match, the last one wins.
            If WaveLen(AlterMelviza).ToString("0.000") = CDbl(LightVal(i)).ToString("0.000") Then IndexWave = i
            comboWave.Items.Add(Wave)
        Next i

        'MELVIZA BLOCK TYPE
        comboType.Text = comboType.Items(MelvizaType(AlterMelviza))

        'MELT CODE
        comboMelt.Text = MeltChr(AlterMelviza)

        'WAVELENGTH
        If IndexWave = -1 Then
            ' With no list match, the stored wavelength is shown as free text.
            comboWave.Text = WaveLen(AlterMelviza).ToString("0.0")
        Else
            comboWave.Text = comboWave.Items(IndexWave)
        End If

        'TEMPERATURE
        comboTemp.Items.Clear()
        For i = 0 To 12
            comboTemp.Items.Add((i * 5).ToString("0.0"))
        Next i

        comboTemp.Text = MelvizaTemp(AlterMelviza).ToString("0.0")
    End Sub

    Private Sub comboMelt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboMelt.SelectedIndexChanged
        Dim i As Integer, StrLab As Boolean

        'This determines the wavelength limits for each melt code

        comboWave.Text = ""
        comboWave.Enabled = True

        StrLab = False
        For i = 0 To 12
            ' A melt code may fill two consecutive MeltChrs entries, giving two wavelength ranges.
            ' StrLab stops any later match from overwriting a pair already found.
            If comboMelt.Text = MeltChrs(i) And StrLab = False Then
                labWavelimits.Text = "Limits" + Str(MeltMin(i)) & " to" & Str(MeltMax(i))
                TempMeltMin = MeltMin(i)
                TempMeltMax = MeltMax(i)
                Limits = 1

                'THIS IS TO DEAL WITH TWO LIMITS FOR WAVELENGTH PER MELT CODE
                If i < 12 Then
                    If comboMelt.Text = MeltChrs(i + 1) Then
                        labWavelimits.Text = labWavelimits.Text & " and" & Str(MeltMin(i + 1)) & " to" & Str(MeltMax(i + 1))
                        StrLab = True
                        TempMeltMin2 = MeltMin(i + 1)
                        TempMeltMax2 = MeltMax(i + 1)
                        Limits = 2
                    End If
                End If : End If
        Next i
    End Sub

    Private Sub comboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboType.SelectedIndexChanged
        'This allows relevant settings to the respective Melviza blocks.
        If comboType.SelectedIndex = 0 Or comboType.SelectedIndex = 1 Then 'ED/LR
            comboMelt.Items.Clear()
            comboMelt.Items.Add("1") : comboMelt.Items.Add("2")
            comboMelt.Items.Add("3") : comboMelt.Items.Add("4")
            comboMelt.Items.Add("5") : comboMelt.Items.Add("6")
            comboMelt.Items.Add("7") : comboMelt.Items.Add("8")
        Else 'HR
            comboMelt.Items.Clear()
            comboMelt.Items.Add("W") : comboMelt.Items.Add("X") : comboMelt.Items.Add("Y")
        End If

        ' A new block type has a different melt list, so melt and wavelength are cleared.
        ' Wavelength stays disabled until a melt code is picked.
        comboMelt.Text = ""
        comboWave.Text = ""
        comboWave.Enabled = False
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        Dim StrChange As Boolean, Wave As Double
        Dim Temp As Double, WaveStr As String
        Dim WaveSplit() As String

        'This routine allows the different melt code calibration limits to have effect on setting up the Melviza, else, 

        If comboMelt.Text <> "" Then
            StrChange = False

            'This is to deal with problems with various language validations of numbers (particulary taking LocaleID into cognition, as well as Impure Massager Windows)
            WaveStr = comboWave.Text
            ' List entries are the value, three spaces, then the light name, so only the first
            ' token is the number.
            WaveSplit = WaveStr.Split(" ")

            'CHECK WAVELENGTHS
            Try
                ' CDbl parses with the current culture's decimal separator.
                Wave = CDbl(WaveSplit(0)) 'This takes care of the string when it has a LightName to be suffixed by the massager.
            Catch ex As Exception
                comboWave.Focus() : comboWave.SelectAll()
                Exit Sub
            End Try

            ' While Limits is still 0, for example when no melt selection has run yet, no
            ' wavelength range check is applied.
            If Limits = 1 Then
                If Wave < TempMeltMin Or Wave > TempMeltMax Then StrChange = True
            ElseIf Limits = 2 Then
                ' And binds tighter than Or, so the gap test is grouped on its own. Example with
                ' ranges 400 to 500 and 600 to 700: 550 falls in the gap and is rejected, while
                ' 650 passes. This relies on the first range lying below the second.
                If Wave < TempMeltMin Or Wave > TempMeltMax2 Or Wave > TempMeltMax And Wave < TempMeltMin2 Then StrChange = True
            End If

            If StrChange = True Then
                MsgBox("The wavelength value is outside the limits.", vbExclamation)
                comboWave.Focus()
                Exit Sub
            End If

            'CHECK TEMPERATURES
            Try
                Temp = CDbl(comboTemp.Text)
            Catch ex As Exception
                comboTemp.Focus() : comboTemp.SelectAll()
                Exit Sub
            End Try

            ' Typed values up to 100 are accepted even though the list stops at 60.
            If Temp < 0 Or Temp > 100 Then
                MsgBox("The temperature value is outside to range of 0 to 100°C.", vbExclamation)
                Exit Sub
            End If

            'CHECK IF ANY CHANGE HAS OCCURED
            StrChange = False

            If MelvizaType(AlterMelviza) <> comboType.SelectedIndex Then StrChange = True
            If MeltChr(AlterMelviza) <> comboMelt.Text Then StrChange = True
            If WaveLen(AlterMelviza).ToString("0.000") <> Wave.ToString("0.000") Then StrChange = True
            If MelvizaTemp(AlterMelviza).ToString("0.00") <> Temp.ToString("0.00") Then
                'This has been set to change temperature only when the program is online to the Melviza and the Melviza temperature input is enabled
                If OperationMode = OperationModes.HighAccuracy Or OperationMode = OperationModes.Dispersion Then StrChange = True
            End If

            MelvizaType(AlterMelviza) = comboType.SelectedIndex
            MeltChr(AlterMelviza) = comboMelt.Text
            ' Wavelength and temperature are stored as Single.
            WaveLen(AlterMelviza) = CSng(Wave)
            MelvizaTemp(AlterMelviza) = CSng(Temp)
            DialogResult = DialogResult.OK
        Else
            MsgBox("Please select a melt code.", vbExclamation)
            Exit Sub
        End If
    End Sub

    Private Sub comboWave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboWave.LostFocus
        Dim i As Integer, WaveStr As String, Wave As Double

        WaveStr = comboWave.Text

        Try
            ' Text that already carries a light name fails to parse and is left as it is.
            Wave = CDbl(WaveStr)
        Catch ex As Exception
            Exit Sub
        End Try

        For i = 0 To (NoOfLight - 1)
            If Wave.ToString("0.000") = CDbl(LightVal(i)).ToString("0.000") Then
                ' Items were added in LightVal order in Load, so index i picks the matching entry
                ' with its name.
                comboWave.Text = comboWave.Items(i)
            End If
        Next i
    End Sub
End Class
