''' <summary>
''' Renders bar, budget bar, pie and twelve-point line charts into a new Bitmap sized to a given
''' PictureBox, then assigns it as that box's Image. The bar and line charts share one scaling
''' scheme. They take the largest positive value, and the most negative one when any value is below
''' zero, and pass it to maxpoint to get a round axis maximum. Dividing the plot height by that
''' maximum gives pixels per unit. A negative value switches a chart to a split layout, with zero at
''' mid-height and each half scaled to its own maximum. DrawPieChart turns each value's share of the
''' total into a sweep angle and calls fillPie for all slices before drawPie for all outlines.
''' </summary>
Public Class CommonGraphs

#Region "BARCHART"
    Public Shared Sub DrawBarChart(ByVal pb As PictureBox, ByVal xAxis() As String, ByVal yAxis() As Integer, ByVal cls() As String)
        '' Yearly Frequency & Amounts
        Dim isNeg = False
        Dim bmp As New Bitmap(pb.Width, pb.Height) 'Dimensions for Picturebox pb
        ' A one-pixel border is reserved on each side. For a 400 x 199 box this gives width 398
        ' and height 197.
        Dim width As Integer = pb.Width - 2
        Dim height As Integer = pb.Height - 2
        Dim graph As Graphics
        Dim i, j, labelCount, fillP, mnth, val As Integer
        Dim k, p As Double
        Dim pen As New Pen(Color.Black)
        Dim brush As SolidBrush = New SolidBrush(Color.Black)
        Dim font As Font = New Font("arial", 8, FontStyle.Regular)
        Dim font2 As Font = New Font("arial", 7, FontStyle.Regular)
        labelCount = xAxis.Length
        val = yAxis.Length
        ' fillP is the left margin where the Y-axis labels are drawn, and mnth is the plot width
        ' to its right. For a 398-pixel width, mnth is 348.
        fillP = 50
        mnth = width - fillP
        ' The bottom 25 pixels hold the X-axis labels, so val is the plot height and the row of
        ' the X axis. A 197-pixel height gives val = 172.
        val = height - 25

        graph = Graphics.FromImage(bmp)
        graph.Clear(Color.Snow)
        ' Integer / Integer yields a Double, which is rounded on assignment to i. With 12 labels
        ' and mnth 348, i is 29. An empty xAxis divides by zero, and storing the result in an
        ' Integer throws OverflowException.
        i = (mnth / labelCount)
        For j = 0 To labelCount - 1
            ' Label j and its tick sit at x = 50 + 29 * j in that example. The tick spans two
            ' pixels either side of the axis row.
            k = fillP + (i * j)
            p = val
            graph.DrawString(xAxis(j), font, brush, k, p + 5)
            graph.DrawLine(pen, CInt(k), CInt(p + 2), CInt(k), CInt(p - 2))
        Next j
        ' Any negative amount chooses the split-axis layout.
        For Each j In yAxis
            If j < 0 Then
                isNeg = True
            End If
        Next
        ' Non-negative layout: one frame, with the Y axis cut into four equal steps from zero at
        ' the bottom.
        If isNeg = False Then
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, 0, mnth, val)
            ' Finds the greatest integer in the array yAxis()
            Dim tallest As Integer
            ' tallest starts at 0, so an all-zero array leaves it at 0 and maxpoint then returns
            ' 1, which keeps the later division by topP valid.
            For Each j In yAxis
                If j > tallest Then
                    tallest = j
                End If
            Next
            ' For a largest value of 1234, topP is 2000 and yS is 500, so the axis reads 0, 500,
            ' 1000, 1500 and 2000.
            Dim topP As Integer = maxpoint(tallest) 'Finds the largest scale on Y-Axis
            Dim yS As Double = topP / 4 'Y-Axis increment unit
            ' With val 172 each step is 43 pixels. Math.Round returns a Double that is converted
            ' on assignment.
            Dim fillA As Integer = Math.Round(val / 4) 'Height unit of Y-Axis
            For j = 0 To 4
                k = fillP
                p = val - (fillA * j)
                ' The top label sits at p near 0. Moving it up only one pixel, instead of six,
                ' keeps the text inside the bitmap.
                If j = 4 Then
                    ' The Double label is converted to a String implicitly, so it prints without
                    ' fixed formatting.
                    graph.DrawString((yS * j), font2, brush, 3, p - 1)
                Else
                    graph.DrawString((yS * j), font2, brush, 3, p - 6)
                End If
                graph.DrawLine(pen, CInt(k + 2), CInt(p), CInt(k - 2), CInt(p))
            Next j
            ' un is pixels per unit: 172 / 2000 = 0.086 in the running example.
            Dim un As Double = val / topP

            For j = 0 To yAxis.Length - 1
                ' Bars sit in fixed 60-pixel slots starting at x = 60, each 35 wide, regardless of
                ' the label spacing i. The base is the fixed row 172, which equals val only when
                ' the box is 199 pixels high. A value of 1234 gives a bar 106 pixels tall with its
                ' top at row 66. cls(j) is converted to an ARGB integer and needs an entry for
                ' every value.
                graph.FillRectangle(New SolidBrush(Color.FromArgb(cls(j))), (j * 60) + 60, CInt((172 - (yAxis(j) * un))), 35, CInt((yAxis(j) * un)))
                If Not (yAxis(j) = 0) Then
                    ' The amount label is drawn at the bar's top edge, prefixed with the result of
                    ' Common.getCurrency and a space.
                    graph.DrawString(Common.getCurrency & " " & yAxis(j), font2, brush, (j * 60) + 60, (172 - (yAxis(j) * un)))
                End If
            Next
        Else
            ' The second rectangle covers the lower half, so its top edge draws the zero line at
            ' val / 2.
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, 0, mnth, val)
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, CInt(val / 2), mnth, CInt(val / 2))
            ' Finds the greatest integer in the array yAxis()
            Dim tallest As Integer
            For Each j In yAxis
                ' Only positive values count here. If none are positive, tallest stays 0 and topP
                ' becomes 1.
                If j > 0 And j > tallest Then
                    tallest = j
                End If
            Next
            Dim topP As Integer = maxpoint(tallest) 'Finds the largest scale on Y-Axis
            ' The upper half has two steps. With val 172, fillA is 43, so labels 0, topP / 2 and
            ' topP sit at rows 86, 43 and 0.
            Dim yS As Double = topP / 2 'Y-Axis increment unit
            Dim fillA As Integer = Math.Round(val / 2 / 2) 'Height unit of Y-Axis
            For j = 0 To 2
                k = fillP
                p = (val / 2) - (fillA * j)
                If j = 2 Then
                    graph.DrawString((yS * j), font2, brush, 3, p - 1)
                Else
                    graph.DrawString((yS * j), font2, brush, 3, p - 6)
                End If
                graph.DrawLine(pen, CInt(k + 2), CInt(p), CInt(k - 2), CInt(p))
            Next j

            '' Finds Negative integers in the array yAxis()
            Dim negNum As Integer
            For Each j In yAxis
                ' negNum ends as the most negative value. maxpoint drops the sign, so -750 gives
                ' topN = 800 and below-axis labels 0, -400 and -800.
                If j < 0 And j < negNum Then
                    negNum = j
                End If
            Next
            Dim topN As Integer = maxpoint(negNum) 'Finds the largest scale on Y-Axis(NEG)
            Dim yN As Double = topN / 2 'Y-Axis increment unit(NEG)
            Dim fillN As Integer = Math.Round(val / 2 / 2) 'Height unit of Y-Axis(NEG)
            For j = 0 To 2
                k = fillP
                ' Rows step downward from the zero line by the same 43 pixels used above it.
                p = (val / 2) + (fillN * j)
                If j = 2 Then
                    ' yN is positive, so the minus sign is added as text. The label at the zero
                    ' line has none.
                    graph.DrawString("-" & (yN * j), font2, brush, 3, p - 1)
                Else
                    If j = 0 Then
                        graph.DrawString((yN * j), font2, brush, 3, p - 6)
                    Else
                        graph.DrawString("-" & (yN * j), font2, brush, 3, p - 6)
                    End If
                End If
                graph.DrawLine(pen, CInt(k + 2), CInt(p), CInt(k - 2), CInt(p))
            Next j

            ' Each half is scaled separately: unitP maps topP onto val / 2 pixels and unitN maps
            ' topN onto the same span.
            Dim unitP As Double = (((val / 2) / topP)) 'To plot Positive bars
            Dim unitN As Double = (((val / 2) / topN)) 'To plot Negative bars
            For j = 0 To yAxis.Length - 1
                If yAxis(j) > 0 Then
                    ' Positive bars grow upward from the fixed row 86, half of 172, in the same
                    ' 60-pixel slots as the unsplit layout.
                    graph.FillRectangle(New SolidBrush(Color.FromArgb(cls(j))), (j * 60) + 60, CInt((86 - (yAxis(j) * unitP))), 35, CInt((yAxis(j) * unitP)))
                    graph.DrawString(Common.getCurrency & " " & yAxis(j), font2, brush, (j * 60) + 60, (86 - (yAxis(j) * unitP)))
                Else
                    ' Zero values also land here, giving a bar of zero height. Negative bars grow
                    ' down from 85, with topN mapped onto val / 2 pixels.
                    graph.FillRectangle(New SolidBrush(Color.FromArgb(cls(j))), (j * 60) + 60, 85, 35, CInt((-yAxis(j) * unitN)))
                    If Not (yAxis(j) = 0) Then
                        ' The amount label is drawn 10 pixels above the bar's foot (75 against
                        ' 85).
                        graph.DrawString(Common.getCurrency & " " & yAxis(j), font2, brush, (j * 60) + 60, (75 - (yAxis(j) * unitN)))
                    End If
                End If
            Next
        End If
        pb.Image = bmp
        GC.Collect()
    End Sub

    ''Custom Chart
    Public Shared Sub DrawBudgetBarChart(ByVal pb As PictureBox, ByVal xAxis1() As String, ByVal xAxis2() As String, ByVal yAxis() As Integer, ByVal cls() As String)
        ' Yearly Frequency & Amounts
        Dim isNeg = False
        ' Same layout and scaling as DrawBarChart, with a second row of X labels and narrower
        ' bars.
        Dim bmp As New Bitmap(pb.Width, pb.Height) 'Dimensions for Picturebox pb
        Dim width As Integer = pb.Width - 2
        Dim height As Integer = pb.Height - 2
        Dim graph As Graphics
        Dim i, j, labelCount, fillP, mnth, val As Integer
        Dim k, p As Double
        Dim pen As New Pen(Color.Black)
        Dim brush As SolidBrush = New SolidBrush(Color.Black)
        Dim bgBrush As SolidBrush = New SolidBrush(Color.Olive)
        Dim bgBrush2 As SolidBrush = New SolidBrush(Color.DarkOliveGreen)
        Dim font As Font = New Font("arial", 7, FontStyle.Regular)
        Dim font2 As Font = New Font("arial", 7, FontStyle.Bold)
        Dim font3 As Font = New Font("arial", 5, FontStyle.Regular)
        labelCount = xAxis1.Length
        val = yAxis.Length
        fillP = 50
        mnth = width - fillP
        val = height - 25

        graph = Graphics.FromImage(bmp)
        graph.Clear(Color.Snow)
        ' Both label rows share this spacing, so xAxis2 needs at least as many entries as xAxis1.
        i = (mnth / labelCount)
        For j = 0 To labelCount - 1
            k = fillP + (i * j)
            p = val
            ' Entries equal to "Budget" are written in olive and all others in dark olive green.
            If xAxis1(j) = "Budget" Then
                graph.DrawString(xAxis1(j), font, bgBrush, k, p + 5)
            Else
                graph.DrawString(xAxis1(j), font, bgBrush2, k, p + 5)
            End If
            graph.DrawLine(pen, CInt(k), CInt(p + 2), CInt(k), CInt(p - 2))
        Next
        For j = 0 To labelCount - 1
            k = fillP + (i * j)
            p = val
            ' The second label row is bold and drawn ten pixels below the first.
            graph.DrawString(xAxis2(j), font2, brush, k, p + 15)
        Next
        ' This is the same test as DrawBarChart.
        For Each j In yAxis
            If j < 0 Then
                isNeg = True
            End If
        Next
        If isNeg = False Then
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, 0, mnth, val)
            ' Finds the greatest integer in the array yAxis()
            Dim tallest As Integer
            For Each j In yAxis
                If j > tallest Then
                    tallest = j
                End If
            Next
            Dim topP As Integer = maxpoint(tallest) 'Finds the largest scale on Y-Axis
            Dim yS As Double = topP / 4 'Y-Axis increment unit
            Dim fillA As Integer = Math.Round(val / 4) 'Height unit of Y-Axis
            For j = 0 To 4
                k = fillP
                p = val - (fillA * j)
                If j = 4 Then
                    graph.DrawString((yS * j), font, brush, 3, p - 1)
                Else
                    graph.DrawString((yS * j), font, brush, 3, p - 6)
                End If
                graph.DrawLine(pen, CInt(k + 2), CInt(p), CInt(k - 2), CInt(p))
            Next j
            Dim un As Double = val / topP

            For j = 0 To yAxis.Length - 1
                ' Bars step by 30 pixels from x = fillP + 5 = 55 and are 25 wide, so bar 3 starts
                ' at x = 145. As in DrawBarChart, the base is the fixed row 172.
                graph.FillRectangle(New SolidBrush(Color.FromArgb(cls(j))), (j * 30) + fillP + 5, CInt((172 - (yAxis(j) * un))), 25, CInt((yAxis(j) * un)))
                If Not (yAxis(j) = 0) Then
                    ' Amount labels use the 5-point font so they fit over the narrower bars.
                    graph.DrawString(Common.getCurrency & " " & yAxis(j), font3, brush, (j * 30) + fillP + 5, (172 - (yAxis(j) * un)))
                End If
            Next
        Else
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, 0, mnth, val)
            ' The lower-half rectangle puts the zero line at val / 2, as in DrawBarChart.
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, CInt(val / 2), mnth, CInt(val / 2))
            ' Finds the greatest integer in the array yAxis()
            Dim tallest As Integer
            For Each j In yAxis
                If j > 0 And j > tallest Then
                    tallest = j
                End If
            Next
            Dim topP As Integer = maxpoint(tallest) 'Finds the largest scale on Y-Axis
            Dim yS As Double = topP / 2 'Y-Axis increment unit
            Dim fillA As Integer = Math.Round(val / 2 / 2) 'Height unit of Y-Axis
            For j = 0 To 2
                k = fillP
                p = (val / 2) - (fillA * j)
                If j = 2 Then
                    graph.DrawString((yS * j), font, brush, 3, p - 1)
                Else
                    graph.DrawString((yS * j), font, brush, 3, p - 6)
                End If
                graph.DrawLine(pen, CInt(k + 2), CInt(p), CInt(k - 2), CInt(p))
            Next j

            '' Finds Negative integers in the array yAxis()
            Dim negNum As Integer
            For Each j In yAxis
                If j < 0 And j < negNum Then
                    negNum = j
                End If
            Next
            ' maxpoint drops the sign of negNum, so topN is positive and unitN below stays
            ' positive.
            Dim topN As Integer = maxpoint(negNum) 'Finds the largest scale on Y-Axis(NEG)
            Dim yN As Double = topN / 2 'Y-Axis increment unit(NEG)
            Dim fillN As Integer = Math.Round(val / 2 / 2) 'Height unit of Y-Axis(NEG)
            For j = 0 To 2
                k = fillP
                p = (val / 2) + (fillN * j)
                If j = 2 Then
                    graph.DrawString("-" & (yN * j), font, brush, 3, p - 1)
                Else
                    If j = 0 Then
                        graph.DrawString((yN * j), font, brush, 3, p - 6)
                    Else
                        graph.DrawString("-" & (yN * j), font, brush, 3, p - 6)
                    End If
                End If
                graph.DrawLine(pen, CInt(k + 2), CInt(p), CInt(k - 2), CInt(p))
            Next j

            Dim unitP As Double = (((val / 2) / topP)) 'To plot Positive bars
            Dim unitN As Double = (((val / 2) / topN)) 'To plot Negative bars
            For j = 0 To yAxis.Length - 1
                If yAxis(j) > 0 Then
                    ' Positive bars rise from row 86. The negative branch below starts bars at row
                    ' 85 and extends them downward.
                    graph.FillRectangle(New SolidBrush(Color.FromArgb(cls(j))), (j * 30) + fillP + 5, CInt((86 - (yAxis(j) * unitP))), 25, CInt((yAxis(j) * unitP)))
                    graph.DrawString(Common.getCurrency & " " & yAxis(j), font3, brush, (j * 30) + fillP + 5, (86 - (yAxis(j) * unitP)))
                Else
                    graph.FillRectangle(New SolidBrush(Color.FromArgb(cls(j))), (j * 30) + fillP + 5, 85, 25, CInt((-yAxis(j) * unitN)))
                    If Not (yAxis(j) = 0) Then
                        graph.DrawString(Common.getCurrency & " " & yAxis(j), font3, brush, (j * 30) + fillP + 5, (75 - (yAxis(j) * unitN)))
                    End If
                End If
            Next
        End If
        pb.Image = bmp
        GC.Collect()
    End Sub
#End Region

    ' Return an integer e.g. 1234 returns 2000
    Shared Function maxpoint(ByVal m As Integer)
        ' Rounds the magnitude of m up to the next value whose first digit is one higher and whose
        ' other digits are zero. For example, 1234 gives 2000, 950 gives 1000, 7 gives 8 and 0
        ' gives 1. The sign is dropped, so the result is always positive and greater than |m|.
        ' That keeps the divisions by topP and topN away from zero.
        Dim firstDigit As String
        ' maxpoint builds the result as text: digit count from the string form, first digit plus
        ' one, then trailing zeros.
        Dim I As Integer
        Dim Num As String
        Dim NumLen As Integer
        Dim x As Integer
        Dim ZeroStr As String
        ' Assigning the Integer to a String converts it. Math.Abs throws OverflowException for
        ' Integer.MinValue.
        Num = Math.Abs(m)
        NumLen = Len(Num)  'No. of digit
        firstDigit = Left(Num, 1)
        ' A first digit of 9 becomes 10, which adds a digit: 9500 gives "10" followed by three
        ' zeros, 10000.
        I = firstDigit
        I = I + 1    'Increase first digit by 1
        x = NumLen - 1     'No. of zeros. Number of digit minus 1
        ' The upper bound is read once when the loop starts, so it runs NumLen - 1 times even
        ' though x is also the counter. A single digit adds no zeros.
        For x = 1 To x
            ZeroStr = ZeroStr + "0"
        Next x
        ZeroStr = I & ZeroStr
        ' Magnitudes from 2,000,000,000 upward produce a ten-digit string beginning with 3, which
        ' CInt cannot hold, so it throws OverflowException.
        maxpoint = CInt(ZeroStr)
    End Function

#Region "PIE CHART"
    Shared Sub DrawPieChart(ByVal pb As PictureBox, ByVal legends() As String, ByVal ang() As Integer, ByVal cls() As String)
        ' (cX, cY) is the pie's centre, since fillPie and drawPie start their polygon there. w = h
        ' = 140 gives a 70-pixel radius.
        Dim cX As Integer = 120
        Dim cY As Integer = 80
        Dim w As Integer = 140
        Dim h As Integer = 140
        Dim i As Integer
        Dim bmp As Bitmap
        Dim graph As Graphics
        Dim bS As Double = 0
        Dim eA As Double = 0
        Dim angle As Double = 0
        Dim j As Integer
        Dim sum As Double = 0

        ' Slices are sized by share of this total. A zero total has no meaningful shares.
        For j = 0 To ang.Length - 1
            sum += ang(j)
        Next
        bmp = New Bitmap(pb.Width, pb.Height)
        graph = Graphics.FromImage(bmp)
        graph.Clear(Color.Snow)
        ' The legend's vertical start comes from the box width: a 240-wide box gives appY 140.
        Dim appY As Integer = pb.Width / 2 + 20
        Dim swatchPoint As New Point(8, appY)
        Dim labelPoint As New Point(30, appY - 2)

#Region "Legends"
        For i = 0 To legends.Length - 1
            swatchPoint.X = 5
            labelPoint.X = 30
            ' Y advances before drawing, so the first 20 x 10 swatch sits 15 pixels below appY and
            ' each later row is 15 pixels lower.
            swatchPoint.Y += 15
            labelPoint.Y += 15
            graph.FillRectangle(New SolidBrush(Color.FromArgb(cls(i))), swatchPoint.X, swatchPoint.Y, 20, 10)
            graph.DrawRectangle(New Pen(Color.Black), swatchPoint.X, swatchPoint.Y, 20, 10)
            graph.DrawString(legends(i).ToString, New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.Black), labelPoint.X, labelPoint.Y)
        Next i
#End Region

#Region "Plotting"
        ' Every slice is filled before any outline is drawn, so later fills cannot paint over
        ' earlier borders.
        For i = 0 To ang.Length - 1
            'workout the % of Angle against Total 360
            angle = ang(i) / sum * 100
            'add up the starting angles to get the end angle
            eA = bS + (angle * 3.6)
            ' Values {1, 1, 2} sum to 4 and give sweeps of 90, 90 and 180 degrees: 0-90, 90-180
            ' and 180-360. Each slice starts where the previous one ended.
            fillPie(graph, New SolidBrush(Color.FromArgb(cls(i))), cX, cY, w, h, bS, eA)
            bS = eA
        Next
        i = 0
        ' bS is reset so the outline pass rebuilds exactly the angles used by the fill pass.
        bS = 0
        '' Draw the frame for PieChart
        For i = 0 To ang.Length - 1
            'workout the % of Angle against Total 360
            angle = ang(i) / sum * 100
            'add up the starting angles to get the end angle
            eA = bS + (angle * 3.6)
            ' Outlines use the same centre, size and angles as the fills, so each border traces
            ' its slice's edge.
            drawPie(graph, New Pen(Color.Black), cX, cY, w, h, bS, eA)
            bS = eA
        Next
#End Region

        pb.Image = bmp
        GC.Collect()
    End Sub

    ''PIECHART
    'fills the segment with the required colour
    Public Shared Sub fillPie(ByVal graphicsObject As System.Drawing.Graphics, ByVal solidBrush As System.Drawing.SolidBrush, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal startAngle As Double, ByVal endAngle As Double)

        'work out points on circumference
        Dim circumferenceX(0 To 12) As Double
        ' Thirteen slots are declared, but only indexes 0 to 11 are written.
        Dim circumferenceY(0 To 12) As Double
        ' The arc is cut into ten equal steps between the two angles. Angles run clockwise from
        ' the positive X axis because Y grows downward.
        Dim slice As Double = (endAngle - startAngle) / 10

        ' Ten steps give eleven arc points. From 0 to 90 degrees, slice is 9 and the points fall
        ' at 0, 9, ..., 90.
        Dim currentAngle As Double = startAngle
        'for each slice of the pie
        For a As Integer = 0 To 10
            'work out the outer ring of points
            circumferenceX(a) = (x + Math.Cos(currentAngle * (Math.PI / 180)) * (width / 2))
            circumferenceY(a) = (y + Math.Sin(currentAngle * (Math.PI / 180)) * (height / 2))
            currentAngle += slice
        Next
        ' Index 11 recomputes the end angle directly, so the polygon ends exactly on endAngle even
        ' if repeated addition of slice drifts slightly.
        circumferenceX(11) = (x + Math.Cos(endAngle * (Math.PI / 180)) * (width / 2))
        circumferenceY(11) = (y + Math.Sin(endAngle * (Math.PI / 180)) * (height / 2))

        ' create the points required to fill in the whole pie
        Dim pointsArray(0 To 12) As System.Drawing.Point
        ' The centre comes first, so the polygon fans from the centre over eleven chords. Sweeps
        ' over 180 degrees still fill correctly.
        pointsArray(0) = New Point(x, y)
        ' Double coordinates are rounded to whole pixels when converted for the Point constructor.
        pointsArray(1) = New Point(circumferenceX(0), circumferenceY(0))
        pointsArray(2) = New Point(circumferenceX(1), circumferenceY(1))
        pointsArray(3) = New Point(circumferenceX(2), circumferenceY(2))
        pointsArray(4) = New Point(circumferenceX(3), circumferenceY(3))
        pointsArray(5) = New Point(circumferenceX(4), circumferenceY(4))
        pointsArray(6) = New Point(circumferenceX(5), circumferenceY(5))
        pointsArray(7) = New Point(circumferenceX(6), circumferenceY(6))
        pointsArray(8) = New Point(circumferenceX(7), circumferenceY(7))
        pointsArray(9) = New Point(circumferenceX(8), circumferenceY(8))
        pointsArray(10) = New Point(circumferenceX(9), circumferenceY(9))
        pointsArray(11) = New Point(circumferenceX(10), circumferenceY(10))
        pointsArray(12) = New Point(circumferenceX(11), circumferenceY(11))
        ' FillPolygon closes the shape from the last arc point back to the centre, which forms the
        ' slice's second radius.
        graphicsObject.FillPolygon(solidBrush, pointsArray)

    End Sub
    ' draw in the lines of the pie
    Public Shared Sub drawPie(ByVal graphicsObject As System.Drawing.Graphics, ByVal pen As System.Drawing.Pen, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal startAngle As Double, ByVal endAngle As Double)
        'work out points on circumference
        Dim circumferenceX(0 To 12) As Double
        Dim circumferenceY(0 To 12) As Double
        ' The arc points match fillPie's, so each outline lies on its filled slice.
        Dim slice As Double = (endAngle - startAngle) / 10
        Dim currentAngle As Double = startAngle
        'for each slice of the pie
        For a As Integer = 0 To 10
            'work out the outer ring of points
            circumferenceX(a) = (x + Math.Cos(currentAngle * (Math.PI / 180)) * (width / 2))
            circumferenceY(a) = (y + Math.Sin(currentAngle * (Math.PI / 180)) * (height / 2))
            currentAngle += slice
        Next
        circumferenceX(11) = (x + Math.Cos(endAngle * (Math.PI / 180)) * (width / 2))
        circumferenceY(11) = (y + Math.Sin(endAngle * (Math.PI / 180)) * (height / 2))

        ' create the points required to draw every line in the pie
        Dim pointsArray(0 To 12) As System.Drawing.Point
        pointsArray(0) = New Point(x, y)
        pointsArray(1) = New Point(circumferenceX(0), circumferenceY(0))
        pointsArray(2) = New Point(circumferenceX(1), circumferenceY(1))
        pointsArray(3) = New Point(circumferenceX(2), circumferenceY(2))
        pointsArray(4) = New Point(circumferenceX(3), circumferenceY(3))
        pointsArray(5) = New Point(circumferenceX(4), circumferenceY(4))
        pointsArray(6) = New Point(circumferenceX(5), circumferenceY(5))
        pointsArray(7) = New Point(circumferenceX(6), circumferenceY(6))
        pointsArray(8) = New Point(circumferenceX(7), circumferenceY(7))
        pointsArray(9) = New Point(circumferenceX(8), circumferenceY(8))
        pointsArray(10) = New Point(circumferenceX(9), circumferenceY(9))
        pointsArray(11) = New Point(circumferenceX(10), circumferenceY(10))
        pointsArray(12) = New Point(circumferenceX(11), circumferenceY(11))
        ' DrawPolygon closes back to the centre, so the outline has both radii plus the chord
        ' approximation of the arc.
        graphicsObject.DrawPolygon(pen, pointsArray)
    End Sub
#End Region

#Region "LINECHART"
    ''' <summary>
    ''' Twelve points are always plotted, so xAxis, income, expense and saving each need at least
    ''' twelve entries.
    ''' </summary>
    Public Shared Sub DrawLineChart(ByVal pb As PictureBox, ByVal xAxis() As String, ByVal income() As Integer, ByVal expense() As Integer, ByVal saving() As Integer)
        Dim bmp As New Bitmap(pb.Width, pb.Height) 'Dimensions for Picturebox pb
        Dim width As Integer = pb.Width - 2
        Dim height As Integer = pb.Height - 2
        Dim graph As Graphics
        Dim i, j, mnth As Integer
        Dim k, p As Double
        Dim pen As New Pen(Color.Black)
        Dim penDots As New Pen(Color.Gainsboro)
        Dim brush As SolidBrush = New SolidBrush(Color.Black)
        Dim bInflow As SolidBrush = New SolidBrush(Color.OliveDrab)
        Dim bOutflow As SolidBrush = New SolidBrush(Color.Red)
        Dim bSaving As SolidBrush = New SolidBrush(Color.Blue)
        Dim font As Font = New Font("arial", 7, FontStyle.Regular)
        graph = Graphics.FromImage(bmp)
        graph.Clear(Color.Snow)
        Dim fillP As Integer = 38
        mnth = width - fillP
        ' fillP is 38 and the bottom 23 pixels hold labels. A 400 x 200 box gives mnth 360, plot
        ' height 175 and month spacing i = 30.
        height = height - 23
        i = (mnth / 12)
        For j = 0 To 11
            k = fillP + (i * j)
            p = height
            graph.DrawString(xAxis(j), font, brush, k, p + 5)
            graph.DrawLine(pen, CInt(k), CInt(p + 2), CInt(k), CInt(p - 2))
            ' A light vertical gridline runs from just above the tick to row 0 at each month.
            graph.DrawLine(penDots, CInt(k), CInt(p - 2), CInt(k), CInt(p - height))
        Next j

        ' The legend row sits below the month labels and names the series by colour.
        graph.DrawString("Legends: ", font, brush, fillP, height + 15)
        graph.DrawString("Inflow", font, bInflow, fillP + 50, height + 15)
        graph.DrawString("Outflow", font, bOutflow, fillP + 100, height + 15)
        graph.DrawString("Savings", font, bSaving, fillP + 150, height + 15)

        ' A negative value in any of the three series selects the split layout for all of them.
        If isNegGrp(income, expense, saving) = True Then
            '' For Negative Bars 
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, 0, mnth, height)
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, CInt(height / 2), mnth, CInt(height / 2))
            ' tallestBar never returns below 0, so topP is at least 1.
            Dim topP As Integer = maxpoint(tallestBar(income, expense, saving))
            Dim yS As Double = topP / 2 'Y-Axis increment unit
            ' The assignment to Integer rounds: 175 / 4 = 43.75 becomes 44 pixels per step.
            Dim fillA As Integer = height / 2 / 2 'Height unit of Y-Axis
            For j = 0 To 2
                Dim xPos As Double = fillP
                Dim yPos As Double = (height / 2) - (fillA * j)
                If j = 2 Then
                    graph.DrawString((yS * j), font, brush, 3, yPos - 1)
                Else
                    graph.DrawString((yS * j), font, brush, 3, yPos - 6)
                End If
                graph.DrawLine(pen, CInt(xPos + 2), CInt(yPos), CInt(xPos - 2), CInt(yPos))
                ' At j = 0 the row is the zero line already drawn by the frame, so no gridline is
                ' added.
                If Not (j = 0) Then
                    graph.DrawLine(penDots, CInt(xPos + 2), CInt(yPos), CInt(xPos + mnth - 1), CInt(yPos))
                End If
            Next j

            ' tallestNegBar returns the most negative value, and maxpoint turns -750 into a
            ' positive 800.
            Dim topN As Integer = maxpoint(tallestNegBar(income, expense, saving)) 'Finds the largest scale on Y-Axis(NEG)
            Dim yN As Double = topN / 2 'Y-Axis increment unit(NEG)
            Dim fillN As Integer = height / 2 / 2 'Height unit of Y-Axis(NEG)
            For j = 0 To 2
                Dim xPos2 As Double = fillP
                Dim yPos2 As Double = (height / 2) + (fillN * j)
                If j = 2 Then
                    graph.DrawString("-" & (yN * j), font, brush, 3, yPos2 - 1)
                Else
                    If j = 0 Then
                        graph.DrawString((yN * j), font, brush, 3, yPos2 - 6)
                    Else
                        graph.DrawString("-" & (yN * j), font, brush, 3, yPos2 - 6)
                    End If
                End If
                graph.DrawLine(pen, CInt(xPos2 + 2), CInt(yPos2), CInt(xPos2 - 2), CInt(yPos2))
                If Not (j = 0) Then
                    graph.DrawLine(penDots, CInt(xPos2 + 2), CInt(yPos2), CInt(xPos2 + mnth - 1), CInt(yPos2))
                End If
            Next j

            ''Income Plotting Negative
            Dim incomeList As New List(Of Point)
            Dim incomeArr() As Point
            Dim incomeBarX, incomeBarY2 As Double
            ' With height 175 and topN 800, unitBarN is 87.5 / 800, about 0.109. A value of -400
            ' maps to row 87.5 + 43.75 = 131.25, rounded to 131.
            Dim unitBarP As Double = (((height / 2) / topP)) 'To plot Positive bars
            Dim unitBarN As Double = (((height / 2) / topN)) 'To plot Negative bars
            For j = 0 To 11
                incomeBarX = fillP + (i * j)
                ' Negative values use unitBarN and the rest use unitBarP. Subtracting a negative
                ' product moves the point below the midline.
                If income(j) < 0 Then
                    incomeBarY2 = (height / 2) - ((income(j)) * unitBarN)
                Else
                    incomeBarY2 = (height / 2) - ((income(j)) * unitBarP)
                End If
                ' Points sit on the month ticks at x = 38 + 30 * j and are rounded to whole
                ' pixels.
                incomeList.Add(New Point(incomeBarX, incomeBarY2))
                ' A 3 x 3 dot marks each point before the connecting line is drawn.
                graph.FillEllipse(brush, CInt(incomeBarX - 2), CInt(incomeBarY2 - 2), 3, 3)
            Next
            'Draw lines with points incomeList
            incomeArr = incomeList.ToArray
            ' DrawLines joins the twelve points in month order.
            graph.DrawLines(New Pen(Color.Green), incomeArr)
            incomeList.Clear()
            Dim expenseList As New List(Of Point)
            Dim expenseArr() As Point
            Dim expenseBarX, expenseBarY2 As Double
            For j = 0 To 11
                expenseBarX = fillP + (i * j)
                If expense(j) < 0 Then
                    expenseBarY2 = (height / 2) - ((expense(j)) * unitBarN)
                Else
                    expenseBarY2 = (height / 2) - ((expense(j)) * unitBarP)
                End If
                expenseList.Add(New Point(expenseBarX, expenseBarY2))
                graph.FillEllipse(brush, CInt(expenseBarX - 2), CInt(expenseBarY2 - 2), 3, 3)
            Next
            'Draw lines with points expenseList
            expenseArr = expenseList.ToArray
            graph.DrawLines(New Pen(Color.Red), expenseArr)
            expenseList.Clear()
            Dim savingList As New List(Of Point)
            Dim savingArr() As Point
            Dim savingBarX, savingsBarY2 As Double
            For j = 0 To 11
                savingBarX = fillP + (i * j)
                If saving(j) < 0 Then
                    savingsBarY2 = (height / 2) - ((saving(j)) * unitBarN)
                Else
                    savingsBarY2 = (height / 2) - ((saving(j)) * unitBarP)
                End If
                savingList.Add(New Point(savingBarX, savingsBarY2))
                graph.FillEllipse(brush, CInt(savingBarX - 2), CInt(savingsBarY2 - 2), 3, 3)
            Next
            'Draw lines with points savingList
            savingArr = savingList.ToArray
            graph.DrawLines(New Pen(Color.Blue), savingArr)

        Else
            '' For Positive Bars
            graph.DrawRectangle(New Pen(Color.Black, 1), fillP, 0, mnth, height)
            ' Finds the greatest integer in the arrays
            Dim topP As Integer = maxpoint(tallestBar(income, expense, saving))
            Dim yS As Double = topP / 4 'Y-Axis increment unit
            Dim fillA As Integer = height / 4 'Height unit of Y-Axis
            For j = 0 To 4
                Dim xPos As Double = fillP
                ' Non-negative layout: four steps upward from the bottom row. With height 175 each
                ' step is 44 pixels, after 43.75 is rounded.
                Dim yPos As Double = height - (fillA * j)
                If j = 4 Then
                    graph.DrawString((yS * j), font, brush, 3, yPos - 1)
                Else
                    graph.DrawString((yS * j), font, brush, 3, yPos - 6)
                End If
                graph.DrawLine(pen, CInt(xPos + 2), CInt(yPos), CInt(xPos - 2), CInt(yPos))
                If Not (j = 0) Then
                    graph.DrawLine(penDots, CInt(xPos + 2), CInt(yPos), CInt(xPos + mnth - 1), CInt(yPos))
                End If
            Next j

            ''Income Plotting
            Dim incomeList As New List(Of Point)
            Dim incomeArr() As Point
            Dim incomeBarX, incomeBarY2 As Double
            ' unit is pixels per unit. For topP 2000 and height 175 it is 0.0875, so 1000 plots at
            ' row 87.5, rounded to 88.
            Dim unit As Double = height / topP

            For j = 0 To 11
                incomeBarX = fillP + (i * j)
                incomeBarY2 = height - (income(j) * unit)
                incomeList.Add(New Point(incomeBarX, incomeBarY2))
                graph.FillEllipse(brush, CInt(incomeBarX - 2), CInt(incomeBarY2 - 2), 3, 3)
            Next
            'Draw lines with points incomeList
            incomeArr = incomeList.ToArray
            graph.DrawLines(New Pen(Color.Green), incomeArr)
            incomeList.Clear()
            Dim expenseList As New List(Of Point)
            Dim expenseArr() As Point
            Dim expenseBarX, expenseBarY2 As Double
            For j = 0 To 11
                expenseBarX = fillP + (i * j)
                expenseBarY2 = height - (expense(j) * unit)
                expenseList.Add(New Point(expenseBarX, expenseBarY2))
                graph.FillEllipse(brush, CInt(expenseBarX - 2), CInt(expenseBarY2 - 2), 3, 3)
            Next
            'Draw lines with points expenseList
            expenseArr = expenseList.ToArray
            graph.DrawLines(New Pen(Color.Red), expenseArr)
            expenseList.Clear()
            Dim savingList As New List(Of Point)
            Dim savingArr() As Point
            Dim savingBarX, savingsBarY2 As Double
            For j = 0 To 11
                savingBarX = fillP + (i * j)
                savingsBarY2 = height - (saving(j) * unit)
                savingList.Add(New Point(savingBarX, savingsBarY2))
                graph.FillEllipse(brush, CInt(savingBarX - 2), CInt(savingsBarY2 - 2), 3, 3)
            Next
            'Draw lines with points savingList
            savingArr = savingList.ToArray
            graph.DrawLines(New Pen(Color.Blue), savingArr)
        End If
        pb.Image = bmp
    End Sub

    ''' <summary>
    ''' The result starts at 0, so it is the largest value across all three arrays, or 0 if none is
    ''' positive. The result is returned as an Object.
    ''' </summary>
    Shared Function tallestBar(ByVal income() As Integer, ByVal expense() As Integer, ByVal saving() As Integer)
        Dim tall As Integer
        Dim maxNum As Integer
        For Each tall In income
            If tall > maxNum Then
                maxNum = tall
            End If
        Next
        For Each tall In expense
            If tall > maxNum Then
                maxNum = tall
            End If
        Next
        For Each tall In saving
            If tall > maxNum Then
                maxNum = tall
            End If
        Next
        Return maxNum
    End Function

    ''' <summary>
    ''' Mirror of tallestBar: the result is the most negative value across the three arrays, or 0 if
    ''' none is negative.
    ''' </summary>
    Shared Function tallestNegBar(ByVal income() As Integer, ByVal expense() As Integer, ByVal saving() As Integer)
        Dim tall As Integer
        Dim maxNum As Integer
        For Each tall In income
            If tall < maxNum Then
                maxNum = tall
            End If
        Next
        For Each tall In expense
            If tall < maxNum Then
                maxNum = tall
            End If
        Next
        For Each tall In saving
            If tall < maxNum Then
                maxNum = tall
            End If
        Next
        Return maxNum
    End Function
    '' Check if the array contains any value that is less than zero
    Shared Function isNegGrp(ByVal income() As Integer, ByVal expense() As Integer, ByVal saving() As Integer)
        Dim num As Integer
        ' isNeg is an untyped local. When no value is negative it stays unset and is returned as
        ' Nothing. DrawLineChart compares the result with True.
        Dim isNeg
        ' Every element is scanned even after a negative is found, and the result is the same.
        For Each num In income
            If num < 0 Then
                isNeg = True
            End If
        Next
        For Each num In expense
            If num < 0 Then
                isNeg = True
            End If
        Next
        For Each num In saving
            If num < 0 Then
                isNeg = True
            End If
        Next
        Return isNeg
    End Function

#End Region

End Class
