' Plots data sets as crosses or joined lines on a PictureBox, with ticked and labelled axes,
' keeping all state in module fields. Callers fill Points and NoPoints and set NoSets, then
' PlotGraph runs LoadUpGraph to pick rounded axis ranges and tick counts, GraphFrame to clear the
' box and draw the axes, and GraphPoint to draw the data. GraphFrame must come before GraphPoint
' because it sets the pixel rectangle Gl, Gt, Gw and Gh that GraphPoint maps into.
Option Strict Off
Option Explicit On

Module graph
    ''' <summary>
    ''' Indexed as (set, 0 for x or 1 for y, point); points are read from index 1 up to
    ''' NoPoints(set).
    ''' </summary>
    Public Points(2, 2, 1000) As Single
    Public RI(2, 1000) As Single
    ''' <summary>
    ''' SetType bit 1 draws a cross at each point and bit 2 joins the points with a line; both may
    ''' be set.
    ''' </summary>
    Public NoPoints(2) As Short, NoSets As Short, SetType(10) As Short
    Public Gheight As Short, Gleft As Short, Gwidth As Short, Gtop As Short
    ''' <summary>
    ''' Gl, Gt, Gw and Gh are the plot area's left, top, width and height in pixels, written by
    ''' GraphFrame and read by GraphPoint.
    ''' </summary>
    Public GraphType As Short, Gh As Short, Gl As Short, Gw As Short, Gt As Short
    ''' <summary>
    ''' AutoScale bits 1 and 2 let LoadUpGraph recompute the X and Y ranges; bits 4 and 8 also cap
    ''' the X and Y tick counts at 5.
    ''' </summary>
    Public AutoScale As Short, Xticks As Short, Yticks As Short
    Public Xmin, Xmax, Ymin, Ymax, Xexp, Yexp

    Public Ysmallest, Xsmallest, Xbiggest, Ybiggest

    Public Sub GraphFrame(ByRef OutputForm As PictureBox)

        Dim FontTitle As System.Drawing.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
        Dim i As Short, LineSpacing As Short
        Dim StringSize As SizeF, StringH As String, ForeColourBrush As SolidBrush
        Dim MyGraphics As Graphics
        Dim PenFore As System.Drawing.Pen
        ForeColourBrush = New SolidBrush(Color.Black)
        Gl = 50
        Gt = 50
        Gh = OutputForm.Height - 100
        Gw = OutputForm.Width - 100
        MyGraphics = OutputForm.CreateGraphics()
        PenFore = New System.Drawing.Pen(Color.Black)
        MyGraphics.Clear(OutputForm.BackColor)
        MyGraphics.DrawLine(PenFore, (Gl + Gw), (Gt + Gh), Gl, Gt + Gh) ' Base Graph Line
        MyGraphics.DrawLine(PenFore, Gl, Gt + Gh, Gl, Gt)               ' Vertical Graph Line

        ' Plot X Axis Ticks And Label
        For i = 0 To Xticks
            ' Spacing is truncated to whole pixels, so with Gw 400 and 6 ticks each step is 66 and
            ' the last tick lands at 396.
            LineSpacing = Int(Gw / Xticks)
            MyGraphics.DrawLine(PenFore, Gl + (LineSpacing * i), Gt + Gh, Gl + (LineSpacing * i), (Gt + Gh) - 5) ' Offset 5 Pixels
            ' Rounds the tick value to the nearest 10^(Xexp-1): with Xmin 0, Xmax 50, Xticks 5 and
            ' Xexp 2, tick 3 gives 30/10 + 0.5 = 3.5, Int 3, label 30.
            StringH = (Int(((((Xmax - Xmin) / Xticks) * i) + Xmin) / (10 ^ (Xexp - 1)) + 0.5) * (10 ^ (Xexp - 1))).ToString
            StringSize = MyGraphics.MeasureString(StringH, FontTitle)
            MyGraphics.DrawString(StringH, FontTitle, ForeColourBrush, (Gl + (LineSpacing * i)) - StringSize.Width / 2, Gt + Gh + 5) ' Offset 5 Pixels
        Next

        ' Plot Y Axis Ticks And Label    
        For i = 0 To Yticks
            LineSpacing = Int(Gh / Yticks)
            MyGraphics.DrawLine(PenFore, Gl, Gt + Gh - (LineSpacing * i), Gl + 5, Gt + Gh - (LineSpacing * i)) ' Offset 5 Pixels
            StringH = (Int(((((Ymax - Ymin) / Yticks) * i) + Ymin) / (10 ^ (Yexp - 1)) + 0.5) * (10 ^ (Yexp - 1))).ToString
            StringSize = MyGraphics.MeasureString(StringH, FontTitle)
            MyGraphics.DrawString(StringH, FontTitle, ForeColourBrush, Gl - 5 - StringSize.Width, (Gt + Gh - (LineSpacing * i)) - StringSize.Height / 2) 'Offset 5 Pixels
        Next
        StringSize = MyGraphics.MeasureString("RI", FontTitle)
        MyGraphics.DrawString("RI", FontTitle, ForeColourBrush, ((OutputForm.Width - StringSize.Width) / 2), Gt + Gh + 25 - StringSize.Height / 2)
        PenFore.Dispose()
        ForeColourBrush.Dispose()
        FontTitle.Dispose()
        MyGraphics.Dispose()
    End Sub

    Public Sub GraphPoint(ByRef c As Short, ByRef OutputForm As PictureBox)
        Dim i As Short, x As Short, y As Short, x2 As Short, y2 As Short
        Dim MyGraphics As Graphics
        Dim Pen1, Pen2 As System.Drawing.Pen

        MyGraphics = OutputForm.CreateGraphics
        Pen1 = New System.Drawing.Pen(Color.Red)
        Pen2 = New System.Drawing.Pen(Color.Blue)
        Dim PointArray() As PointF = Nothing
        MyGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        For i = 0 To NoSets - 1
            Application.DoEvents()
            Dim p1, p2, t1, t2
            For n As Short = 1 To NoPoints(i)
                p1 = Points(i, 0, n)
                t1 = Points(i, 1, n)
                If n < NoPoints(i) Then
                    p2 = Points(i, 0, n + 1)
                    t2 = Points(i, 1, n + 1)
                Else
                    p2 = p1
                    t2 = t1
                End If
                ' Linear map to pixels with Y inverted so larger values sit higher; with Xmin 0,
                ' Xmax 50, Gw 400 and Gl 50, p1 = 25 gives x = 250.
                x = ((p1 - Xmin) / (Xmax - Xmin) * Gw) + Gl
                y = ((Ymax - t1) / (Ymax - Ymin) * Gh) + Gt
                x2 = ((p2 - Xmin) / (Xmax - Xmin) * Gw) + Gl
                y2 = ((Ymax - t2) / (Ymax - Ymin) * Gh) + Gt
                ' At n = 1 the array holds the first two points and each later n appends point n +
                ' 1 at index n, so the last point appears twice; resizing to two slots at n = 1
                ' also discards the array left from an earlier set.
                If (SetType(i) And 2) Then
                    If n = 1 Then
                        ReDim Preserve PointArray(n)
                        PointArray(0).X = x
                        PointArray(0).Y = y
                        PointArray(1).X = x2
                        PointArray(1).Y = y2
                    Else
                        ReDim Preserve PointArray(n)
                        PointArray(n).X = x2
                        PointArray(n).Y = y2
                    End If
                End If
                If (SetType(i) And 1) Then
                    ' Arms reach c pixels either side of the point.
                    MyGraphics.DrawLine(Pen2, x - c, y, x + c, y)
                    MyGraphics.DrawLine(Pen2, x, y - c, x, y + c)
                End If
            Next
            If (SetType(i) And 2) Then
                MyGraphics.DrawLines(Pen1, PointArray)
            End If
        Next
        Pen1.Dispose()
        Pen2.Dispose()
        MyGraphics.Dispose()
    End Sub

    Public Sub LoadUpGraph()
        Dim i As Short, x As Object
        Dim t As Object, d As Object
        SetType(0) = 2
        SetType(1) = 1

        ' Sentinels that any real value replaces; with no points at all they stay at plus or minus
        ' 10^30.
        Xsmallest = 10 ^ 30
        Xbiggest = -10 ^ 30
        Ysmallest = 10 ^ 30
        Ybiggest = -10 ^ 30
        For i = 0 To NoSets - 1
            For x = 1 To NoPoints(i)
                If Points(i, 0, x) < Xsmallest Then Xsmallest = Points(i, 0, x)
                If Points(i, 0, x) > Xbiggest Then Xbiggest = Points(i, 0, x)
                If Points(i, 1, x) < Ysmallest Then Ysmallest = Points(i, 1, x)
                If Points(i, 1, x) > Ybiggest Then Ybiggest = Points(i, 1, x)
            Next x
        Next i

        If (AutoScale And 1) Then
            d = Xbiggest - Xsmallest
            Xexp = 0
            Do
                ' Finds Xexp with 10^(Xexp-1) < d <= 10^Xexp. For example, d = 0.03 gives Xexp =
                ' -1 and a step of 0.01. A zero range stops at Xexp = -1, one step of 0.01.
                If d > 10 ^ Xexp Then
                    Xexp = Xexp + 1
                ElseIf d < 10 ^ Xexp Then
                    Xexp = Xexp - 1
                End If
            Loop Until d = 0 Or ((d > 10 ^ (Xexp - 1)) And (d <= 10 ^ (Xexp)))
            ' Floors the minimum to the step 10^(Xexp-1) and lifts the maximum one step above its
            ' floor: Xsmallest 3 and Xbiggest 40 give d 37, Xexp 2, step 10, Xmin 0, Xmax 50,
            ' Xticks 5.
            Xmin = Int(Xsmallest / 10 ^ (Xexp - 1)) * 10 ^ (Xexp - 1)
            Xmax = (Int(Xbiggest / 10 ^ (Xexp - 1)) + 1) * 10 ^ (Xexp - 1)
            Xticks = (Xmax - Xmin) / (10 ^ (Xexp - 1))
            If (AutoScale And 4) And (Xticks > 5) Then
                ' Keeps Xmin and stretches Xmax to ten steps so each of five ticks spans two; with
                ' step 10, Xmin 0 and Xticks 8, Xmax becomes 100.
                Xmax = (((Xmax - Xmin) / Xticks) * 10) + Xmin
                Xticks = 5
            End If
        End If

        If (AutoScale And 2) Then
            ' Same exponent search and rounding as for X, on the Y values.
            t = Ybiggest - Ysmallest
            Yexp = 0
            Do
                If t > 10 ^ Yexp Then
                    Yexp = Yexp + 1
                ElseIf t < 10 ^ Yexp Then
                    Yexp = Yexp - 1
                End If
            Loop Until t = 0 Or ((t > 10 ^ (Yexp - 1)) And (t <= 10 ^ (Yexp)))
            Ymin = Int(Ysmallest / 10 ^ (Yexp - 1)) * 10 ^ (Yexp - 1)
            Ymax = (Int(Ybiggest / 10 ^ (Yexp - 1)) + 1) * 10 ^ (Yexp - 1)
            Yticks = (Ymax - Ymin) / (10 ^ (Yexp - 1))
            If (AutoScale And 8) And (Yticks > 5) Then
                Ymax = (((Ymax - Ymin) / Yticks) * 10) + Ymin
                Yticks = 5
            End If
        End If
    End Sub


    Public Sub PlotGraph(ByRef OutputForm As PictureBox)

        AutoScale = 3
        Dim c As Short
        c = 3
        Gwidth = OutputForm.Width
        Gheight = OutputForm.Height
        If (Gwidth < 4000) Then Gwidth = 4000
        If (Gheight < 3500) Then Gheight = 3500

        LoadUpGraph()
        GraphFrame(OutputForm)
        GraphPoint(c, OutputForm)

    End Sub

End Module
