Module maths

    Public Function ArcSin(ByVal x As Double) As Double
        ' Valid for -1 < x < 1. Beyond that, Sqrt of a negative gives NaN.
        ArcSin = Math.Atan(x / Math.Sqrt(-x * x + 1))
    End Function

    Public Function CalcRIofSilica(ByVal Melviza As Integer) As Double
        Dim Tg As Double
        Dim ns As Double

        Const d2r As Double = 0.017453292522222223

        ' Sellmeier form, with the wavelength converted to micrometres and squared.
        Tg = (WaveLen(Melviza) / 1000) ^ 2
        ns = Math.Sqrt(1.0# + (0.6961663 * Tg / (Tg - 0.004679148) _
            + 0.4079426 * Tg / (Tg - 0.013512063) _
            + 0.8974794 * Tg / (Tg - 97.93400254)))

        ' Adds 1.28e-5 per degree above 20, so 25 degrees adds 6.4e-5. nsit must be set here
        ' before the next line reads it.
        nsit(Melviza) = CSng(ns + (MelvizaTemp(Melviza) - 20) * 1.28 * 0.00001)
        CalcRIofSilica = (Beta(Melviza) * d2r + ArcSin(np(Melviza) * Math.Sin(ArcSin(nsit(Melviza) / np(Melviza)) - Alpha(Melviza) * d2r))) / d2r

    End Function

    Public Function CalcTempComp(ByVal ri As Double, ByVal Temp As Double) As Double
        ' provides comp in RI units
        Dim i As Integer, j As Integer
        Dim Fraction As Double, dTemp As Double
        Dim Worktemp(12) As Double   ' indexes 0-6 are for backwards compatibility
        Dim IntTemp As Long          ' used to setup working temps

        If MelvizaTempComp = 1 Then

            ' finding location in tables by interpolating
            ' around ri and around column found above
            ' done in x direction and then in y direction

            ' first: find fraction between gridlines in x direction and y direction
            i = 0
            ' The loop stops at i = 18, so tcbreaks(i + 1) and column i + 1 never pass index 19.
            ' If ri is below tcbreaks(1), i stays 0.
            Do
                If ri < tcbreaks(i + 1) Then
                    Exit Do
                End If
                i = i + 1
            Loop Until i = 18

            If Temp < 5 Then
                j = 0
            Else

                ' Row j is for 5 + 5j degrees. Temp / 5 is rounded with ties to even, as for
                ' IntTemp below, so both pick the same row: Temp 12.5 gives row 1, 17.5 row 3.
                j = Math.Round(Temp / 5.0) - 1

            End If

            Worktemp(7) = tclookup(j, i)
            Worktemp(8) = tclookup(j + 1, i)
            Worktemp(9) = tclookup(j, i + 1)

            Worktemp(10) = tclookup(j + 1, i + 1)

            If (ri < tcbreaks(0)) Then
                Worktemp(11) = Worktemp(7)
                Worktemp(12) = Worktemp(8)
            ElseIf (ri > tcbreaks(19)) Then
                Worktemp(11) = Worktemp(9)
                Worktemp(12) = Worktemp(10)
            Else

                ' interpolate interval
                Fraction = (ri - tcbreaks(i)) / (tcbreaks(i + 1) - tcbreaks(i))

                Worktemp(11) = Worktemp(7) + (Fraction * (Worktemp(9) - Worktemp(7)))
                Worktemp(12) = Worktemp(8) + (Fraction * (Worktemp(10) - Worktemp(8)))

                ' Finally, interpolate in direction of temperature
            End If

            If Temp < 5 Then
                ' Below 5 degrees the row j + 1 value is scaled linearly towards 20 degrees. At 0
                ' degrees it is multiplied by 20/15.
                dTemp = Worktemp(12) / 100000.0# * (20.0 - Temp) / 15.0
                ' this needs to compensate from the table between 5 and 20 degrees
                ' further, if there are two different values for temp < 5, then
                ' this wont work
            Else
                Fraction = Temp / 5.0

                ' Assigning a Double to a Long rounds to nearest, with ties to even, instead of
                ' truncating. So Fraction ends between -0.5 and 0.5. Temp 23 gives 4.6, IntTemp 5
                ' and Fraction -0.4.
                IntTemp = Fraction
                Fraction = Fraction - IntTemp

                ' Table entries are in units of 1e-5 RI.
                dTemp = (Worktemp(11) + (Fraction * (Worktemp(12) - Worktemp(11)))) / 100000.0#
            End If

        ElseIf MelvizaTempComp = 2 Then
            i = 0
            ' Finds the 10-degree band that holds Temp, with i at least 1. Temp 25 gives i = 3 and
            ' a weight of 0.5 between UDTCTable(2) and UDTCTable(3).
            Do
                i = i + 1
            Loop Until (Temp < (i * 10))
            dTemp = ((((Temp - ((i - 1) * 10)) / 10) * (UDTCTable(i) - UDTCTable(i - 1))) + (UDTCTable(i - 1) * (Temp - UDTCTemp)))
        End If

        ' If MelvizaTempComp is neither 1 nor 2, dTemp stays 0 and no compensation is applied.
        Return dTemp

    End Function

    Public Function CalcTempCompRemove(ByVal riIn As Double, ByRef riOut As Double, ByVal Temp As Double) As Boolean
        ' provides comp in RI units
        ' This function is used to provide the temp and comp values for secondary melviza temp
        ' compensation. It denotes temp effect on prism instrument etc.
        ' returns true if converged, false if not


        Dim stepsize As Double
        Dim ri As Double
        Dim valout As Double

        ri = riIn
        stepsize = 0.2

        valout = ri + CalcTempComp(ri, Temp)

        ' Halving from 0.2 runs 21 passes before the step drops below 1e-7, so ri moves at most
        ' about 0.4 from riIn. The search assumes ri + CalcTempComp(ri) rises with ri.
        Do While (stepsize > 1.0E-7)
            ' chose direction

            If valout < riIn Then
                ri = ri + stepsize
            Else
                ri = ri - stepsize
            End If

            stepsize = stepsize / 2.0

            valout = ri + CalcTempComp(ri, Temp)

        Loop

        ' riOut receives the compensation amount riIn - ri, not the corrected index.
        riOut = riIn - ri

        ' The residual must be under 5e-6 RI. A solution more than 0.4 away also ends here as
        ' False.
        If Math.Abs(valout - riIn) < 5.0E-6 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function tempindex(ByVal Melviza As Integer, ByVal Glass As String, ByVal Index As Double, ByVal temperature As Double, ByVal wavelength As Double)

        Dim D0 As Double, E0 As Double, TK As Double, Lamda_tk As Double, TE As Double

        ' At exactly 20, the reference temperature, Index is returned unchanged.
        If temperature = 20 Then
            Return Index
        End If

        If Melviza = 2 Then

            D0 = 1.075877
            E0 = 5.927484
            TK = 1.8
            Lamda_tk = 220.0
        Else
            D0 = 0.9799922 + 0.000340564 * temperature - 0.000004770317 * temperature ^ 2 + 0.000000296987 * temperature ^ 3
            E0 = 5.599794 + 0.025156808 * temperature - 0.0001704694 * temperature ^ 2
            TK = 1.39
            Lamda_tk = 240.0
        End If

        ' TE is in 1e-6 RI per degree. For Melviza 2 at 589.3 it is about 12.4, so 25 degrees adds
        ' about 6.2e-5. A wavelength at or below Lamda_tk gives infinity or NaN.
        TE = ((1000 / (wavelength - Lamda_tk)) ^ TK) * D0 + E0
        'Calculate index at temperature from reference index
        Return (Index + (temperature - 20) * TE / 1000000.0#)
    End Function

    'Convert RI value to Brix
    Public Function RIBrix(ByVal ri As Double) As Double

        Dim Brix(6) As Double
        Dim dy(8) As Double

        Dim i As Integer
        If ri < 1.6 Then
            'Initialise brix coefficent array based on RI
            Brix(0) = 92.616348
            Brix(1) = 44.197959
            Brix(2) = -3.705839
            Brix(3) = 0.462087
            Brix(4) = -0.045247
            Brix(5) = 0.00416
            Brix(6) = -0.000856
            dy(8) = 0
            dy(7) = 0
            dy(6) = Brix(6)
            'Calculate Brix based on array values and coefficents
            Dim xx As Double
            ' Maps ri 1.33 to -1 and 1.51 to +1 for the Chebyshev series, which the Clenshaw
            ' recurrence below sums. An ri of 1.6 or more returns 200 instead.
            xx = (ri - 1.42) / 0.09
            For i = 5 To 0 Step -1
                dy(i) = (2 * xx * dy(i + 1) - dy(i + 2)) + Brix(i)
            Next
            'Get and return final brix value
            RIBrix = (dy(0) - dy(2)) / 2
        Else
            RIBrix = 200.0
        End If
    End Function
    'Convert Brix value to RI
    Public Function BrixRI(ByVal brix As Double) As Double

        'Initialise RI coefficent array based on brix
        Dim RI(5) As Double
        Dim dy(7) As Double
        RI(0) = 2.82328245
        RI(1) = 0.08520279
        RI(2) = 0.00686324
        RI(3) = 0.00029442
        RI(4) = -0.00002861
        RI(5) = -0.00000779

        dy(7) = 0
        dy(6) = 0
        dy(5) = RI(5)
        Dim i As Integer
        Dim x As Double
        ' Maps 0 to 85 Brix onto -1 to +1. Brix 0 yields about 1.33299.
        x = (2 * brix - 85) / 85

        'Calculate and return RI based on array values and coefficents
        For i = 4 To 0 Step -1
            dy(i) = (2 * x * dy(i + 1) - dy(i + 2)) + RI(i)
        Next
        ' This Clenshaw ending halves the leading coefficient.
        BrixRI = (dy(0) - dy(2)) / 2
    End Function
    'UDS evaluate
    Public Function poly(ByVal fnx) As Double
        Dim d As Double, e As Double, f As Double, g As Double, h As Double, i As Double
        d = UDSTerm(UDSSelected, 0)
        e = UDSTerm(UDSSelected, 1)
        f = UDSTerm(UDSSelected, 2)
        g = UDSTerm(UDSSelected, 3)
        h = UDSTerm(UDSSelected, 4)
        i = UDSTerm(UDSSelected, 5)
        poly = d + (e * fnx) + (f * fnx ^ 2) + (g * fnx ^ 3) + (h * fnx ^ 4) + (i * fnx ^ 5)
    End Function
    'Convert UDS value to RI
    Public Function UDStoRI(ByVal UDSentered As Double, ByVal RImin As Double, ByVal RImax As Double) As Double

        Dim RIn As Double
        Dim Interval As Double, work As Double

        ' Input outside the UDS range returns 1.0 instead of a search result.
        If Not (UDSentered >= UDSMin(UDSSelected) And UDSentered <= UDSMax(UDSSelected)) Then
            UDStoRI = 1.0
            Exit Function
        End If

        'Return through binary search if new entered number is within UDS range
        RIn = ((RImax - RImin) / 2) + RImin
        Interval = (RImax - RImin) / 4

        ' Bisection starts at the midpoint with a quarter-range step, so it can reach either end.
        ' It assumes poly rises with RI, evaluated at RIn - 1.33.
        Do While (Interval > 2.0E-06)
            work = poly(RIn - 1.33)

            'Selected RI chosen as solution
            If work = UDSentered Then
                Exit Do

                'Solution is less than  selected RI
            ElseIf work > UDSentered Then
                RIn = RIn - Interval

                'solution is greater than the selected RI
            Else
                RIn = RIn + Interval
            End If

            Interval = Interval / 2

        Loop

        UDStoRI = RIn

    End Function

    Public Sub CalcPrismIndexAt20(ByVal InstrIndex As Integer)

        Dim n As Integer

        Dim fLambda As Double
        Dim x As Double

        Const m As Single = 1000 'divide by 1000 for Calculation (as for Melviza refractometer formula)

        'Calculate Index @ fMelviza20Lambda

        N20(InstrIndex) = 0

        Select Case (MeltEq(MeltId(InstrIndex)))
            Case "A"

                fLambda = WaveLen(InstrIndex) / m
                For n = 0 To 10
                    ' Exponents run 2, 0, -2 down to -18 with the wavelength in micrometres. The
                    ' square root then gives the index.
                    N20(InstrIndex) += MeltTerms(MeltId(InstrIndex), n) * fLambda ^ (2 + n * -2)
                Next
                N20(InstrIndex) = Math.Sqrt(N20(InstrIndex))

            Case "B"

                x = 2 * Math.Log(WaveLen(InstrIndex))
                ' ln(WaveLen) equal to MeltXMin maps to -1 and equal to MeltXMax maps to +1. This
                ' case uses the wavelength unscaled.
                x = (x - MeltXMin(MeltId(InstrIndex)) - MeltXMax(MeltId(InstrIndex)))
                x = x / (MeltXMax(MeltId(InstrIndex)) - MeltXMin(MeltId(InstrIndex)))

                N20(InstrIndex) = 0
                For n = 0 To 10
                    N20(InstrIndex) = N20(InstrIndex) + MeltTerms(MeltId(InstrIndex), n) * x ^ n
                Next
        End Select

    End Sub
    Public Function MelvizaRI(ByVal InstrIndex As Integer, ByVal MelvizaVal As Single) As Single

        ' Calculates index for a given paralell melviza reading. To see this index
        ' as an melviza, you must take the RI from the melviza that you generated
        ' by calling this function (ie make Abbevalue = IndexAt20)

        ' We must calculate whether the image will fall on the left or the right side of the
        ' prism under test. We should be able to calculate the RI vs Melviza value for either the
        ' right or left side. To find the right and the left values, just take the alpha value
        ' and beta value and call "RIMelviza". 

        Const d2r As Double = 0.017453292522222223

        Dim Tnn As Double

        ' Tnn is negative when sin(reading - Beta) exceeds np, and Sqrt then gives NaN.
        Tnn = ((np(InstrIndex)) ^ 2) - ((Math.Sin((MelvizaVal - Beta(InstrIndex)) * d2r)) ^ 2)
        MelvizaRI = Math.Sin((Alpha(InstrIndex)) * d2r) * Math.Sqrt(Tnn) + Math.Cos((Alpha(InstrIndex)) * d2r) * Math.Sin((MelvizaVal - Beta(InstrIndex)) * d2r)

    End Function

    Public Function RIMelviza(ByVal InstrIndex As Integer, ByVal ri As Single) As Single

        ' calculates melviza for a given ri. This function will calculate Melviza 2
        ' ie the counterpart of "Sub MelvizaRI" above (to find the other value of the 
        ' calculation)

        Const d2r As Double = 0.017453292522222223 'pi/180

        ' ri / np must lie within -1 to 1 for ArcSin. This is the same geometry as the last step
        ' of CalcRIofSilica.
        RIMelviza = CSng(Beta(InstrIndex) + ArcSin(np(InstrIndex) * Math.Sin(ArcSin(ri / np(InstrIndex)) - Alpha(InstrIndex) * d2r)) / d2r)

    End Function

End Module
