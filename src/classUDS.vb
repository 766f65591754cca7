' Holds one scale's calibration: a list of data points, each pairing a refractive index (ri) with
' an actual reading, and up to six polynomial constants fitted to those points in x = ri - 1.33.
' Each datapoint keeps a reference to its owning classUDS, converts between ri and brix through a
' fixed reference curve, and asks the parent for its calculated value and error.
' calculate_constants_and_data copies the points into a 1-based array, solves the least-squares
' normal equations in polycalc, then refreshes every point's calc and err. copycontents gives a
' deep copy and different tests two scales for changes.
Imports System.Collections.Generic
Public Class classUDS
    Public name As String
    Public id As String
    ''' <summary>
    ''' Drives both actnumformat and dform.
    ''' </summary>
    Public noofdecimalplaces As Integer = 2
    Public offset As Double

    Public equation As Integer
    ''' <summary>
    ''' Order matters, because different compares points index by index; points should be built with
    ''' this instance as parent so their calc uses these constants.
    ''' </summary>
    Public sourcedata As New List(Of datapoint)


    ''' <summary>
    ''' calculate_constants_and_data lowers this to the point count when it is larger; polycalc
    ''' handles at most six terms, and above that an index leaves its arrays inside the Try, so it
    ''' returns False and the constants are not changed.
    ''' </summary>
    Public noofterms As Integer
    ''' <summary>
    ''' Coefficient k multiplies (ri - 1.33)^k, constant term first; only indices 0 to 5 are read or
    ''' written.
    ''' </summary>
    Public constants() As Double


    Public Sub New()
        name = "-"
        id = "--"
        offset = -1.33
        sourcedata.Clear()
        noofterms = 2
        equation = 1
        ' ReDim with bound 6 gives seven elements, so indices 0 to 5 are always in range.
        ReDim constants(6)

    End Sub


    Class datapoint
        ''' <summary>
        ''' Used only by rito_calc_and_err to reach constantsavailable and ritocalc; the constructor
        ''' does not add the point to the parent's sourcedata.
        ''' </summary>
        Dim _parent As classUDS
        Dim _ri As Single
        Dim _brix As Single
        Dim _actual As Single
        Dim _calc As Single
        Dim _err As Single

        Public Sub New(ByRef parent As classUDS)
            _parent = parent
        End Sub


        Public Sub copycontents(ByRef source As datapoint)
            ' The copy keeps the parent it was constructed with, so it belongs to its own scale.
            _ri = source._ri
            _brix = source._brix
            _actual = source._actual
            _calc = source._calc
            _err = source._err
        End Sub


        ''' <summary>
        ''' Setting ri recomputes brix from the reference curve, but neither setter refreshes calc
        ''' or err; rito_calc_and_err must run afterwards.
        ''' </summary>
        Property ri() As Single
            Get
                Return _ri
            End Get
            Set(ByVal value As Single)
                _ri = value
                _brix = ritobrix(_ri)
            End Set
        End Property
        ''' <summary>
        ''' Setting brix keeps the exact value given and derives ri by bisection, so ritobrix(ri)
        ''' can differ slightly from the stored brix.
        ''' </summary>
        Property brix() As Single
            Get
                Return _brix
            End Get
            Set(ByVal value As Single)
                _brix = value
                _ri = brixtori(_brix)
            End Set
        End Property
        Property actual() As Single
            Get
                Return _actual
            End Get
            Set(ByVal value As Single)
                _actual = value
            End Set
        End Property
        Public ReadOnly Property calc() As Single
            Get
                Return _calc
            End Get
        End Property
        Public ReadOnly Property err() As Single
            Get
                Return _err
            End Get
        End Property


        ''' <summary>
        ''' At ri = 1.33 every power term is zero, so the result is const0, -2.105086.
        ''' </summary>
        Private Function ritobrix(ByVal rivalue As Double) As Double
            Dim const0 As Double = -2.105086, const1 As Double = 710.7589 _
            , const2 As Double = -1869.377, const3 As Double = 5304.424 _
            , const4 As Double = -10657.32, const5 As Double = 11682.61, calculatedritobrix As Double
            calculatedritobrix = const0
            ' This is a fixed reference curve in powers of (ri - 1.33), independent of the
            ' fitted constants and of the scale's offset.
            calculatedritobrix = calculatedritobrix + (const1 * (rivalue - 1.33))
            calculatedritobrix = calculatedritobrix + (const2 * ((rivalue - 1.33) ^ 2))
            calculatedritobrix = calculatedritobrix + (const3 * ((rivalue - 1.33) ^ 3))
            calculatedritobrix = calculatedritobrix + (const4 * ((rivalue - 1.33) ^ 4))
            calculatedritobrix = calculatedritobrix + (const5 * ((rivalue - 1.33) ^ 5))
            Return calculatedritobrix
        End Function

        ''' <summary>
        ''' Refreshes only when the parent has two or more points; otherwise calc and err keep their
        ''' previous values, such as those copied by copycontents. A positive err means the fit is
        ''' below the actual reading.
        ''' </summary>
        Sub rito_calc_and_err()
            If _parent.constantsavailable = True Then
                _calc = _parent.ritocalc(_ri)
                _err = _actual - _calc
            End If
        End Sub

        ''' <summary>
        ''' Bisects over 1.305 to 1.605, which is the 1.33 to 1.58 range widened by a 10% margin at
        ''' each end, and assumes the curve rises with ri.
        ''' </summary>
        Private Function brixtori(ByVal aimbrix As Double)
            Dim brixset As Boolean, count As Integer, ri As Double
                Dim rilow As Double = 1.33, rihigh As Double = 1.58 _
                , changesize As Double, ridifference As Double, margin As Double
                Dim currentbrix As Double
                ridifference = rihigh - rilow
                margin = ridifference * 0.1
                ' With a range of 0.25 and a margin of 0.025, this gives 0.15, so the search
                ' starts at 1.455, the middle of the window, with a first step of 0.075.
                changesize = (ridifference + (margin * 2)) / 2
                ri = rilow - margin + changesize

                changesize = changesize / 2
                brixset = False
                count = 0
                Do
                    currentbrix = ritobrix(ri)
                    ' The step 0.075 halves to 7.15e-8 after 20 halvings, so the loop ends on pass
                    ' 21, well before the limit of 100. Targets beyond the curve's range stop
                    ' close to an edge of the window.
                    If changesize > 0.0000001 Then
                        'keep moving
                        If currentbrix > aimbrix Then
                            ri = ri - changesize
                        Else
                            ri = ri + changesize
                        End If
                        changesize = changesize / 2
                    Else
                        brixset = True
                    End If
                    count = count + 1
                Loop Until brixset = True Or count = 100
                Return ri
        End Function

    End Class
   
    ''' <summary>
    ''' Builds new points parented to Me rather than sharing the source's objects, so later edits to
    ''' either scale stay separate.
    ''' </summary>
    Public Sub copycontents(ByRef source As classUDS)
        name = source.name
        id = source.id
        noofdecimalplaces = source.noofdecimalplaces
        offset = source.offset
        equation = source.equation
        sourcedata.Clear()
        For count = 0 To source.sourcedata.Count - 1
            Dim tp As New datapoint(Me)
            tp.copycontents(source.sourcedata.Item(count))
            sourcedata.Add(tp)
        Next
        noofterms = source.noofterms
        For count = 0 To 5
            constants(count) = source.constants(count)
        Next
    End Sub


    ''' <summary>
    ''' Returns True at the first mismatch. Points are compared only on ri and actual, because brix
    ''' is derived from ri and calc and err are derived from the constants.
    ''' </summary>
    Public Function different(ByRef comparedto As classUDS)
        If Not (name = comparedto.name) Then Return True
        If Not (id = comparedto.id) Then Return True
        If Not (noofdecimalplaces = comparedto.noofdecimalplaces) Then Return True
        If Not (noofterms = comparedto.noofterms) Then Return True
        If Not (offset = comparedto.offset) Then Return True
        If Not (equation = comparedto.equation) Then Return True
        For count = 0 To 5
            ' Constants are compared as their default string forms, not as raw Doubles.
            If Not (constants(count).ToString("") = comparedto.constants(count).ToString) Then
                Return True
            End If
        Next
        If Not sourcedata.Count = comparedto.sourcedata.Count Then
            Return True
        Else
            For i = 0 To sourcedata.Count - 1
                ' Comparing at five decimals ignores tiny float noise; for example, 1.333331 and
                ' 1.333334 both format as 1.33333 and count as equal.
                If Not sourcedata(i).ri.ToString("0.00000") = comparedto.sourcedata(i).ri.ToString("0.00000") Then
                Return True
                End If
                If Not sourcedata(i).actual.ToString("0.00000") = comparedto.sourcedata(i).actual.ToString("0.00000") Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Counts points only and does not check that a fit has run; two points are the minimum.
    ''' </summary>
    Public Function constantsavailable() As Boolean
        constantsavailable = False
        If sourcedata.Count > 1 Then
            constantsavailable = True
        End If
        Return constantsavailable
    End Function
    Public Sub calculate_constants_and_data()
        'setup objects for polycalc
        Dim data(1, sourcedata.Count) As Double
        If sourcedata.Count > 1 Then
            For i = 1 To sourcedata.Count
                ' The fit uses x = ri - 1.33, as ritocalc, the added scale and the constants
                ' file do, whatever the offset read from a file.
                data(0, i) = sourcedata(i - 1).ri - 1.33
                data(1, i) = sourcedata(i - 1).actual
            Next
            ' For example, three points with noofterms 5 fit three terms, an exact fit; the field
            ' itself is lowered and stays lowered.
            If noofterms > sourcedata.Count Then
                noofterms = sourcedata.Count
            End If
            ' If polycalc returns False, the constants keep their earlier values and the points
            ' are still refreshed with them.
            polycalc(data, noofterms, constants)
            update_calc_and_errs()
        End If
    End Sub

    Public Function actnumformat() As String
        ' For example, 2 decimal places gives "0.00".
        Return "0." & New String("0"c, noofdecimalplaces)
    End Function

    Public Function dform() As Integer
        ' Maps 0 to 5 decimal places to fixed values; any other count gives 0.
        Select Case noofdecimalplaces
            Case 0
                Return 5
            Case 1
                Return 20
            Case 2
                Return 35
            Case 3
                Return 50
            Case 4
                Return 65
            Case 5
                Return 89
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Example: with constants(0) = 1, constants(1) = 100 and the rest 0, ri 1.35 gives x = 0.02
    ''' and a result of 1 + 2 = 3.
    ''' </summary>
    Public Function ritocalc(ByVal rivalue As Double) As Double
        Dim calculated As Double
        If constantsavailable() Then
            calculated = constants(0)
            calculated = calculated + (constants(1) * (rivalue - 1.33))
            calculated = calculated + (constants(2) * ((rivalue - 1.33) ^ 2))
            calculated = calculated + (constants(3) * ((rivalue - 1.33) ^ 3))
            calculated = calculated + (constants(4) * ((rivalue - 1.33) ^ 4))
            calculated = calculated + (constants(5) * ((rivalue - 1.33) ^ 5))
            Return calculated
        End If
        ' Returned when there are fewer than two points, even if the constants hold values.
        Return 0
    End Function

    Private Function polycalc(ByRef data(,) As Double, ByVal terms As Integer _
    , ByRef constants() As Double) As Boolean
        Dim chunk As Integer
        Dim element As Integer
        Dim factor As Double
        Dim colB(21) As Double
        Dim B As Double
        Dim colC(21) As Double
        Dim C As Double
        Dim colD(21) As Double
        Dim D As Double
        Dim colE(21) As Double
        Dim E As Double
        Dim colF(21) As Double
        Dim F As Double
        Dim colG(21) As Double
        Dim G As Double
        Dim sumXY(21) As Double
        Dim sumX(21) As Double
        Dim j As Integer
        Dim CellF(21) As Double
        Dim LastElementFactor As Double
        Dim NoofDataTerms As Integer
        ' This equals the point count because column 0 is padding.
        NoofDataTerms = UBound(data, 2)
        Try
            If NoofDataTerms >= terms And NoofDataTerms > 1 Then
                'initialize columns
                For i As Integer = 0 To 21
                    colB(i) = 0
                    colC(i) = 0
                    colD(i) = 0
                    colE(i) = 0
                    colF(i) = 0
                    colG(i) = 0
                    sumXY(i) = 0
                    sumX(i) = 0
                    CellF(i) = 0
                Next
                'accumulate the sums of powers
                For i As Integer = 1 To NoofDataTerms
                    ' After this loop, sumX(k) holds the sum of x^(k-1) for k = 1 to 2t-1, and
                    ' sumXY(k) holds the sum of y·x^(k-1) for k = 1 to t, which are the entries of
                    ' the normal equations.
                    For j = 0 To (terms - 1) * 2
                        sumX(j + 1) = sumX(j + 1) + (data(0, i) ^ j)
                    Next
                    For j = 0 To terms - 1
                        sumXY(j + 1) = sumXY(j + 1) + (data(1, i) * (data(0, i) ^ j))
                    Next
                Next
                ' For 1 to 6 terms this gives 1, 2, 4, 7, 11 and 16, so row i lands at index T - i
                ' + 1 with T = t(t+1)/2; with 3 terms, rows 1, 2 and 3 land at 6, 5 and 4.
                LastElementFactor = 1 - (terms / 2) + ((terms ^ 2) / 2)
                'set up a final column by changing factor to last element
                For i As Integer = 1 To terms
                    ' Row i is the equation sum over k of sumX(i+k)·coef_k = sumXY(i); colB to
                    ' colG hold the factors of constants 0 to 5, and CellF holds the right-hand
                    ' side.
                    CellF((terms + LastElementFactor) - i) = sumXY(i)
                    colB(terms + LastElementFactor - i) = sumX(i)
                    colC((terms + LastElementFactor) - i) = sumX(i + 1)
                    colD((terms + LastElementFactor) - i) = sumX(i + 2)
                    colE((terms + LastElementFactor) - i) = sumX(i + 3)
                    colF((terms + LastElementFactor) - i) = sumX(i + 4)
                    colG((terms + LastElementFactor) - i) = sumX(i + 5)
                Next
                'fill other columns
                Do While LastElementFactor > 1
                    LastElementFactor = LastElementFactor - 1
                    'get the chunk size
                    If LastElementFactor = 15 Then
                        chunk = 5
                        element = 21
                    End If
                    If LastElementFactor = 10 Then
                        chunk = 4
                        element = 15
                    End If
                    If LastElementFactor = 6 Then
                        chunk = 3
                        element = 10
                    End If
                    If LastElementFactor = 3 Then
                        chunk = 2
                        element = 6
                    End If
                    If LastElementFactor = 1 Then
                        chunk = 1
                        element = 3
                    End If
                    ' A zero divisor here gives Infinity or NaN under Double division rather than
                    ' an exception, so the Catch does not see it.
                    If chunk = 5 Then factor = colG(element) / colG(LastElementFactor + chunk)
                    If chunk = 4 Then factor = colF(element) / colF(LastElementFactor + chunk)
                    If chunk = 3 Then factor = colE(element) / colE(LastElementFactor + chunk)
                    If chunk = 2 Then factor = colD(element) / colD(LastElementFactor + chunk)
                    If chunk = 1 Then factor = colC(element) / colC(LastElementFactor + chunk)

                    CellF(LastElementFactor) = (CellF(LastElementFactor + chunk) * factor) - CellF(element)
                    colB(LastElementFactor) = (colB(LastElementFactor + chunk) * factor) - colB(element)
                    colC(LastElementFactor) = (colC(LastElementFactor + chunk) * factor) - colC(element)
                    colD(LastElementFactor) = (colD(LastElementFactor + chunk) * factor) - colD(element)
                    colE(LastElementFactor) = (colE(LastElementFactor + chunk) * factor) - colE(element)
                    colF(LastElementFactor) = (colF(LastElementFactor + chunk) * factor) - colF(element)
                Loop
                D = 0
                E = 0
                F = 0
                G = 0
                'now calculate the coefficients
                B = CellF(1) / colB(1)
                If terms > 1 Then C = (CellF(3) - (B * colB(3))) / colC(3)
                If terms > 2 Then D = (CellF(6) - (C * colC(6)) - (B * colB(6))) / colD(6)
                If terms > 3 Then E = (CellF(10) - (D * colD(10)) - (C * colC(10)) - (B * colB(10))) / colE(10)
                If terms > 4 Then F = (CellF(15) - (E * colE(15)) - (D * colD(15)) - (C * colC(15)) - (B * colB(15))) / colF(15)
                If terms > 5 Then G = (CellF(21) - (F * colF(21)) - (E * colE(21)) - (D * colD(21)) - (C * colC(21)) - (B * colB(21))) / colG(21)
                ' Coefficients beyond the term count stay 0, because D to G are reset above and C
                ' starts at 0 as a local.
                constants(0) = B
                constants(1) = C
                constants(2) = D
                constants(3) = E
                constants(4) = F
                constants(5) = G
                Return True
            End If
        Catch ex As Exception
        End Try
        ' Every exception is swallowed; since the constants are written only after all the
        ' coefficients are computed, a failure leaves them unchanged.
        Return False
    End Function

    Private Sub update_calc_and_errs()
        ' Runs after each fit so that every point's calc and err match the new constants.
        For i = 0 To sourcedata.Count - 1
            sourcedata(i).rito_calc_and_err()
        Next
    End Sub
End Class
