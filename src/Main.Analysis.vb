Imports ZedGraph

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub AnalyseCurve()
        Dim l As New List(Of ThrustPressure)
        Dim c As ThrustPressure
        Dim maxt As ThrustPressure
        Dim start, [stop] As Integer
        Try
            LoadList(l)
            maxt = FindMax(l)
            MaxThrust.Value = maxt.Thrust
            MaxPressure.Value = maxt.Pressure
            start = BurnStart(l, MaxThrust.Value)
            [stop] = BurnStop(l, MaxThrust.Value)
            ' Sample index difference over 200 samples per second, e.g. start 100 and stop 500
            ' give 2.0.
            BurnTime.Value = ([stop] - start) / 200 ' returns samples, not actual time
            'curve has already been adjusted in form for wrasp position, so use original list
            If l.Count > 5 Then
                TotalImpulse = IntegrateCurve(l)
                Impulse.Value = TotalImpulse.Thrust
                'Time to find average thrust and pressure
                c = FindAvg(l)
                AvgThrust.Value = c.Thrust
                AvgPressure.Value = c.Pressure
            End If
            If Impulse.Value > 0 Then
                Dim t As Single = AvgThrust.Value
                ' Class and thrust suffix are always in newtons, e.g. impulse 60 N·s and average
                ' 32 N give "F32". CInt rounds to the nearest integer.
                If Not Metric Then t *= NewtonsPerPound
                MotorClass.Text = MotorClassLookup(Impulse.Value) & CInt(t)
            End If

            AnalyzeToolStripMenuItem.Visible = False
            Analysed = True
        Catch
            MsgBox("There was a problem analyzing this curve.", MsgBoxStyle.Critical)
        End Try

    End Sub
    Private Sub AnalysePartialCurve(ByVal s As Single, ByVal e As Single)
        Dim l As New List(Of ThrustPressure)
        Dim c As ThrustPressure
        LoadList(l)
        If l.Count > 5 Then
            'Time to find average thrust and pressure
            c = FindAvg(l, s, e)
            SelectedAvg.Thrust = c.Thrust
            SelectedAvg.Pressure = c.Pressure
            SelectedAvgStartTime = s
            SelectedAvgEndTime = e
            DisplaySelectedCurve()
            FileDirty = True
        End If
    End Sub
    Private Sub DisplaySelectedCurve()
        Dim arrow As ArrowObj
        Dim selectBox As BoxObj
        Dim myText As TextObj
        Dim Ylim As Double
        Ylim = Math.Max(SelectedAvg.Pressure, SelectedAvg.Thrust)

        ' An end time of 0 means no selection, and ClearResults sets that, so the overlays are
        ' removed.
        If SelectedAvgEndTime > 0 Then
            'Create the selected average curve
            With ZG1.GraphPane

                ' Removes every graph object, including the previous selection marks, before
                ' redrawing.
                .GraphObjList.Clear()
                'Add background for selected average
                selectBox = New BoxObj(SelectedAvgStartTime, .YAxis.Scale.Max, SelectedAvgEndTime - SelectedAvgStartTime, .YAxis.Scale.Max, Drawing.Color.Empty, Color.FromArgb(235, 235, 255))
                selectBox.Location.CoordinateFrame = CoordType.AxisXYScale
                selectBox.Location.AlignH = AlignH.Left
                selectBox.Location.AlignV = AlignV.Top
                selectBox.ZOrder = ZOrder.E_BehindCurves
                ' Add the box to the GraphObjList, but put it beneath everything else (like the legend and curves)
                'The other objects need to be initially in the list, though, otherwise the list is empty and ZOrder is ignored
                selectBox.ZOrder = ZOrder.F_BehindGrid
                ' Make sure it is clipped to the axis rect 
                selectBox.IsClippedToChartRect = True
                ZG1.GraphPane.GraphObjList.Add(selectBox)
                'Draw a box up to the average for Thrust
                selectBox = New BoxObj(0, SelectedAvg.Thrust, SelectedAvgEndTime, 1, Color.Red, Color.Red)
                'Add an arrow pointing to the line.
                arrow = New ArrowObj(Color.Red, 10, SelectedAvgEndTime, SelectedAvg.Thrust, 0, SelectedAvg.Thrust)

                arrow.Location.CoordinateFrame = CoordType.AxisXYScale
                ZG1.GraphPane.GraphObjList.Add(arrow)
                'Now put a text label in the middle of the avg thrust line
                myText = New TextObj(SelectedAvg.Thrust.ToString("f2"), SelectedAvgStartTime / 2, SelectedAvg.Thrust, CoordType.AxisXYScale, AlignH.Center, AlignV.Bottom)
                myText.FontSpec.Border.IsVisible = False
                myText.FontSpec.FontColor = Color.Red
                .GraphObjList.Add(myText)

                If SelectedAvg.Pressure > 0 Then
                    arrow = New ArrowObj(Color.Blue, 12, SelectedAvgStartTime, SelectedAvg.Pressure, .XAxis.Scale.Max, SelectedAvg.Pressure)
                    ' Pressure marks use the Y2 axis, so their Y values are in pressure units.
                    arrow.Location.CoordinateFrame = CoordType.AxisXY2Scale
                    .GraphObjList.Add(arrow)
                    myText = New TextObj(SelectedAvg.Pressure.ToString("f2"), SelectedAvgEndTime + (.XAxis.Scale.Max - SelectedAvgEndTime) / 2, SelectedAvg.Pressure, CoordType.AxisXY2Scale, AlignH.Center, AlignV.Bottom)
                    myText.FontSpec.Border.IsVisible = False
                    myText.FontSpec.FontColor = Color.Blue
                    .GraphObjList.Add(myText)
                End If
                ' Add the text box
                myText = New TextObj("Selected Avg.", SelectedAvgStartTime + (SelectedAvgEndTime - SelectedAvgStartTime) / 2, 0.98 * .YAxis.Scale.Max, CoordType.AxisXYScale, AlignH.Center, AlignV.Top)
                myText.FontSpec.Border.IsVisible = False
                myText.FontSpec.Size = 12
                myText.FontSpec.FontColor = Color.Black
                myText.FontSpec.Fill.Color = Color.Transparent
                .GraphObjList.Add(myText)
            End With
        Else
            ZG1.GraphPane.GraphObjList.Clear()
        End If
        ZG1.Invalidate()

    End Sub
    ''' <summary>
    ''' First sample reaching 5% of the given peak, e.g. peak 50 gives threshold 2.5. Returns 0 when
    ''' no sample qualifies.
    ''' </summary>
    Private Function BurnStart(ByVal l As List(Of ThrustPressure), ByVal max As Single) As Integer
        max = max * 0.05
        For i As Integer = 0 To l.Count - 1
            If l(i).Thrust >= max Then Return i
        Next
    End Function
    ''' <summary>
    ''' Same 5% threshold searched from the end, so dips inside the burn do not end it early.
    ''' </summary>
    Private Function BurnStop(ByVal l As List(Of ThrustPressure), ByVal max As Single) As Integer
        max = max * 0.05
        For i As Integer = l.Count - 1 To 0 Step -1
            If l(i).Thrust >= max Then Return i
        Next
    End Function
    Private Function FindAvg(ByVal l As List(Of ThrustPressure), Optional ByVal s As Single = -1, Optional ByVal e As Single = -1) As ThrustPressure
        Dim t As Double
        Dim p As Double
        If s = -1 Then
            If CType(BurnTime.Value, Single) > 0 Then
                For Each d As ThrustPressure In l
                    t += d.Thrust
                    p += d.Pressure
                Next
                ' Divides by the burn span in samples (BurnTime * 200), not by l.Count, although
                ' every sample in l is summed. A thrust sum of 8000 with BurnTime 2.0 gives 8000 /
                ' 400 = 20. With BurnTime 0 both fields stay 0.
                FindAvg.Thrust = t / (CType(BurnTime.Value, Single) * 200)
                FindAvg.Pressure = p / (CType(BurnTime.Value, Single) * 200)
            End If
        Else
            Dim sampleCount As Integer
            Dim startavg As Integer
            Dim stopavg As Integer
            sampleCount = 0
            startavg = 0
            stopavg = 0
            'Find the start and stop record...
            For i As Integer = 0 To l.Count - 1
                ' s and e must equal a sample time rounded to 3 decimals; an index with no match
                ' stays 0.
                If s = CSng(Math.Round(l(i).time, 3)) Then startavg = i
                If e = CSng(Math.Round(l(i).time, 3)) Then stopavg = i
            Next
            For a As Integer = startavg To stopavg
                p += l(a).Pressure
                t += l(a).Thrust
                sampleCount += 1
            Next
            ' If stopavg is below startavg the loop adds nothing and sampleCount is 0, so Double
            ' division gives NaN or Infinity, not an exception.
            FindAvg.Thrust = t / sampleCount
            FindAvg.Pressure = p / sampleCount
        End If

    End Function
    Private Function FindMax(ByVal l As List(Of ThrustPressure)) As ThrustPressure
        For Each d As ThrustPressure In l
            ' Starts from a zeroed value, so with no positive thrust the peak stays 0 at time 0.
            If d.Thrust > FindMax.Thrust Then
                FindMax.Thrust = d.Thrust
                FindMax.time = d.time
            End If
            ' Peak pressure is tracked on its own and may come from a different sample than peak
            ' thrust.
            If d.Pressure > FindMax.Pressure Then FindMax.Pressure = d.Pressure
        Next

    End Function
    Private Sub AdjustforCaseandFuel(ByRef l As List(Of ThrustPressure))
        Dim ImpulseTarget As Double
        Dim CaseEndPt As Double
        Dim candidateImpulse As Double
        Dim StartAdjustImpulse As Double
        Dim AdjustedThrust As Double
        Dim BurnStartlocation As Integer
        Dim BurnEndlocation As Integer
        Dim FuelSlope As Double
        Dim SampleTime As Double
        Dim StartLoc As Integer
        Dim EndLoc As Integer
        ImpulseTarget = 0
        CaseEndPt = 0
        FuelSlope = 0
        Dim Correctedlist As List(Of Double)
        Dim burnImpulse As Double
        Dim mypair As ThrustPressure
        BurnStartlocation = FindStartLoc(l)
        If BurnStartlocation > 20 Then
            StartLoc = 20
        Else
            StartLoc = BurnStartlocation
        End If
        'get the average thrust over the first samples of the burn
        For i As Integer = StartLoc To 1 Step -1
            ImpulseTarget += l(BurnStartlocation - i).Thrust
        Next
        ImpulseTarget = ImpulseTarget / StartLoc

        'Find the end of the burn
        StartLoc = BurnStartlocation + 100
        Do While l(StartLoc).Thrust >= ImpulseTarget
            StartLoc += 10
            If StartLoc > l.Count - 1 Then
                MsgBox("Could not find the end of the Burn")
                Exit Sub
            End If
        Loop
        ' FindEnd gives l.Count when the burn runs to the end of the list; the end read here is at
        ' most the last sample.
        BurnEndlocation = Math.Min(FindEnd(l, StartLoc), l.Count - 1)
        ' Averages the 21 samples from the burn end on when at least 26 remain; otherwise what is left.
        If l.Count > BurnEndlocation + 25 Then
            EndLoc = 20
        Else
            EndLoc = l.Count - BurnEndlocation - 1
        End If
        'Find the average muzzle thrust
        For j As Integer = BurnEndlocation To BurnEndlocation + EndLoc
            CaseEndPt += l(j).Thrust
        Next
        CaseEndPt = CaseEndPt / (EndLoc + 1)
        StartAdjustImpulse = ImpulseTarget - CaseEndPt
        'Calculate the impulse in the 
        SampleTime = l(2).time - l(1).time
        ' burnImpulse is the raw trapezoid impulse over the burn and is the denominator of the ratio
        ' below; it must be summed before any sample is changed.
        For i As Integer = BurnStartlocation To BurnEndlocation - 1
            burnImpulse += ((l(i + 1).Thrust + l(i).Thrust) / 2) * SampleTime
        Next

        'Now make the corrected curve, use the input curve for the pre-burn period
        Correctedlist = New List(Of Double)
        candidateImpulse = 0
        For i As Integer = 0 To BurnStartlocation - 1

            If l(i).Thrust - ImpulseTarget > 0 Then
                Correctedlist.Add(l(i).Thrust - ImpulseTarget)
            Else
                Correctedlist.Add(0)
            End If
            ' l keeps negative values here, while Correctedlist clamps them to 0.
            mypair.Thrust = l(i).Thrust - ImpulseTarget
            mypair.time = l(i).time
            mypair.Pressure = l(i).Pressure
            l(i) = mypair
        Next
        For i As Integer = BurnStartlocation To BurnEndlocation - 1
            ' l(i) is overwritten only after this sum is taken, and l(i + 1) is still untouched,
            ' so candidateImpulse adds raw thrust on the same basis as burnImpulse and the ratio ends
            ' near 1.
            candidateImpulse += ((l(i + 1).Thrust + l(i).Thrust) / 2) * SampleTime
            'StartAdjustImpulse is in the process of being reduced as the thrust is increased
            AdjustedThrust = ((StartAdjustImpulse) * (1 - (candidateImpulse / burnImpulse))) + CaseEndPt
            Correctedlist.Add(l(i).Thrust - AdjustedThrust)
            mypair.Thrust = l(i).Thrust - AdjustedThrust
            mypair.time = l(i).time
            mypair.Pressure = l(i).Pressure
            l(i) = mypair
        Next
        For i As Integer = BurnEndlocation To l.Count - 1
            If (l(i).Thrust - CaseEndPt) > 0 Then
                Correctedlist.Add(l(i).Thrust - CaseEndPt)
            Else
                Correctedlist.Add(0)
            End If
            mypair.Thrust = l(i).Thrust - CaseEndPt
            mypair.time = l(i).time
            mypair.Pressure = l(i).Pressure
            l(i) = mypair
        Next
        ZG1.Refresh()
    End Sub

    Private Function Slope(ByVal l As List(Of ThrustPressure), ByVal s As Integer, ByVal count As Integer) As Single
        'the count can be zero !
        Dim SampleCount As Integer
        Dim sumT As Double
        Dim sumT_2 As Double
        Dim sumTDt As Double
        Dim sumTht As Double
        SampleCount = 0
        sumT = 0
        sumT_2 = 0
        sumTDt = 0
        sumTht = 0
        For i As Integer = s To s + count - 1
            sumT += l(i).time
            sumTht += l(i).Thrust
            sumTDt += l(i).time * l(i).Thrust
            sumT_2 += l(i).time * l(i).time
            SampleCount += 1
        Next
        ' Least-squares slope of thrust against time. Thrust 0, 1, 2 at 0, 0.005 and 0.01 s gives
        ' 200 per second. Fewer than 2 samples make the denominator 0.
        Slope = ((SampleCount * sumTDt) - (sumT * sumTht)) / ((SampleCount * sumT_2) - (sumT * sumT))

    End Function
    Private Function FindStart(ByVal l As List(Of ThrustPressure)) As Integer
        Dim Index As Integer
        Dim maxpt As ThrustPressure
        Dim thresh As Double
        Index = 0
        maxpt = FindMax(l)
        thresh = 0.01 * maxpt.Thrust
        ' Maps the peak time to a sample index at 200 samples per second, so time must start at 0
        ' at index 0. A peak at 1.234 s gives index 247.
        Index = Math.Round(maxpt.time * 200)
        ' Walks back from the peak to the first sample at or below 1% of peak thrust; if there is
        ' none the function returns 0.
        For i As Integer = Index To 0 Step -1
            If l(i).Thrust <= thresh Then
                Return i
            End If
        Next

    End Function

    Private Function FindStartLoc(ByVal l As List(Of ThrustPressure)) As Integer
        Dim BurnSlope As Single
        BurnSlope = 0
        FindStartLoc = 0
        ' Steps 5 samples at a time until the 20-sample slope exceeds 1. The result is always at
        ' least 15, which keeps StartLoc above 0 in the division in AdjustforCaseandFuel.
        Do Until BurnSlope > 1 And FindStartLoc < l.Count - 20
            FindStartLoc += 5
            BurnSlope = Slope(l, FindStartLoc, 20)
        Loop
        ' Moves from the window start to its middle.
        FindStartLoc += 10
    End Function
    Private Function FindEnd(ByVal l As List(Of ThrustPressure), ByVal start As Integer) As Integer
        Dim Burn_slope As Single
        Burn_slope = 2
        ' Backs up 25 samples, then steps 5 at a time until the 20-sample slope flattens to
        ' magnitude 1 or less. The starting Burn_slope of 2 forces at least one evaluation.
        start = start - 25
        Do Until (Math.Abs(Burn_slope) <= 1 And start < l.Count - 25)
            start += 5
            If start >= l.Count - 19 Then
                ' Returns l.Count when a full 20-sample window no longer fits; callers must treat
                ' it as an exclusive end.
                Return l.Count ' give the end of the list
            End If
            Burn_slope = Slope(l, start, 20)
        Loop
        FindEnd = start + 10

    End Function
    Private Sub Crop(ByRef l As List(Of ThrustPressure))
        Dim SampleRate As Double
        Dim StartLoc As Integer
        Dim EndLoc As Integer
        Dim s As ThrustPressure
        Dim timeStamp As Double
        SampleRate = l(2).time - l(1).time

        StartLoc = FindStart(l)
        EndLoc = StartLoc + 50

        'Move the end point to where the thrust <=0.1
        Do Until l(EndLoc).Thrust <= 0.1
            EndLoc += 10
            If EndLoc > l.Count - 1 Then
                MsgBox(" Could not find End of burn in Crop Curve")
                Exit Sub
            End If
        Loop
        EndLoc = FindEnd(l, EndLoc)

        'Delete the end data first, so we don't have to recalc the list in the enumerator
        'Remove the stoppers
        l.RemoveRange(EndLoc, l.Count - EndLoc)
        ' Keeps one sample before StartLoc; Math.Max stops a negative count when StartLoc is 0.
        l.RemoveRange(0, Math.Max(StartLoc - 1, 0))
        'now fix the time index
        ZG1.GraphPane.CurveList("Thrust").Clear()
        ZG1.GraphPane.CurveList("Pressure").Clear()
        timeStamp = 0
        ' Times restart at 0 using the spacing of samples 1 and 2.
        For Each s In l
            s.time = timeStamp
            ZG1.GraphPane.CurveList("Thrust").AddPoint(s.time, s.Thrust)
            ZG1.GraphPane.CurveList("Pressure").AddPoint(s.time, s.Pressure)
            timeStamp += SampleRate
        Next
        'reset the list...it has changed
        LoadList(l)
        ZG1.AxisChange()
        ZG1.Invalidate()

    End Sub
    ''' <summary>
    ''' Trapezoid rule over the actual time steps. Thrust 10 then 12, 0.005 s apart, adds 11 * 0.005
    ''' = 0.055. Lists of 2 samples or fewer give 0.
    ''' </summary>
    Private Function IntegrateCurve(ByVal l As List(Of ThrustPressure)) As ThrustPressure
        Dim Thrust As Double
        Dim Press As Double
        Dim deltatime As Double
        Dim lastPoint As Integer
        IntegrateCurve.Thrust = 0
        IntegrateCurve.Pressure = 0
        lastPoint = l.Count - 1
        If l.Count > 2 Then
            For i As Integer = 1 To lastPoint
                Thrust = (l(i - 1).Thrust + l(i).Thrust) / 2
                Press = (l(i - 1).Pressure + l(i).Pressure) / 2
                deltatime = l(i).time - l(i - 1).time
                IntegrateCurve.Thrust += Thrust * deltatime
                IntegrateCurve.Pressure += Press * deltatime
            Next
        End If

    End Function
    Private Sub AnalyzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyzeToolStripMenuItem.Click
        AnalyseCurve()
    End Sub
    Private Function ZedGraphControl_MouseDownEvent(ByVal zg1Control As ZedGraph.ZedGraphControl, ByVal e As MouseEventArgs) As Boolean Handles ZG1.MouseDownEvent
        'define starting point if shift button is pressed
        If Control.ModifierKeys = Keys.Shift Then
            ' A Shift press in Wrasp mode does not start a selection.
            If DoingWrasp = False Then
                Dim p As New PointF(e.X, e.Y)
                Dim myPane As GraphPane = zg1Control.MasterPane.FindChartRect(p)
                ' Make sure the point is within a ChartRect

                If Not myPane Is Nothing Then
                    ' Pass the ScreenCoord point to the ReverseT method
                    ' to calculate the user scale values
                    Dim x As Double
                    Dim y As Double
                    myPane.ReverseTransform(p, x, y)
                    'use the x value to find the index into the arrays
                    startPt.X = Math.Round(x, 2)
                End If

            End If
        End If
    End Function
    Private Function ZedGraphControl_MouseMoveEvent(ByVal sender As ZedGraph.ZedGraphControl, ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean Handles ZG1.MouseMoveEvent
        Dim p As New PointF(e.X, e.Y)
        Dim myPane As GraphPane = sender.MasterPane.FindChartRect(p)
        ' Make sure the point is within a ChartRect

        If Not myPane Is Nothing Then
            ' Pass the ScreenCoord point to the ReverseT method
            ' to calculate the user scale values
            Dim x As Double
            Dim y As Double
            myPane.ReverseTransform(p, x, y)
        End If
    End Function
    Private Function ZedGraphControl_MouseUpEvent(ByVal zgControl As ZedGraph.ZedGraphControl, ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean Handles ZG1.MouseUpEvent
        'Ctrl-left button will delete the nearest wrasp point
        'Shift-Left button will create an average
        'left mouse button will add a wrasp point at the nearest thrust sample
        If Control.ModifierKeys = Keys.Control Then
            Dim curve As CurveItem = Nothing
            Dim index As Integer
            Dim p As New PointF(e.X, e.Y)
            Dim myPane As GraphPane = zgControl.GraphPane

            If myPane.FindNearestPoint(p, ZG1.GraphPane.CurveList("Wrasp"), curve, index) Then

                ZG1.GraphPane.CurveList("Wrasp").RemovePoint(index)
                ZG1.Invalidate()
                Return True

            End If
            ' Returning True tells ZedGraph the event is handled, so its own click handling does
            ' not run.
            Return True 'can't remove the point
        End If

        If startPt <> Nothing AndAlso Control.ModifierKeys = Keys.Shift Then
            'Estimate the time that ends the grab - if they already started
            'X,Y - point clicked
            Dim p As New PointF(e.X, e.Y)

            Dim myPane As GraphPane = zgControl.MasterPane.FindChartRect(p)
            ' Make sure the point is within a ChartRect

            If Not myPane Is Nothing Then
                ' Pass the ScreenCoord point to the ReverseT method
                ' to calculate the user scale values
                Dim x As Double
                Dim y As Double
                myPane.ReverseTransform(p, x, y)
                'use the x value to find the index into the arrays
                endpt.X = Math.Round(x, 2)
                'swap them if needed
                If endpt.X < startPt.X Then
                    x = startPt.X
                    startPt.X = endpt.X
                    endpt.X = CType(x, Single)
                End If
                'This is the routine that actually does the work
                AnalysePartialCurve(startPt.X, endpt.X)
                ' Clears the start so the next Shift release needs a new Shift press.
                startPt = Nothing
                Return False
            End If
        End If

        If DoingWrasp = True Then
            'Snap the wrasp datapoint to the nearest time stamp
            Dim mypt As Integer
            Dim p As New PointF(e.X, e.Y)
            Dim myPane As GraphPane = zgControl.MasterPane.FindChartRect(p)
            Try
                ' A release outside any chart rect fails here or below and ends in the empty
                ' Catch.
                myPane.FindNearestPoint(p, ZG1.GraphPane.CurveList("Thrust"), mypt)
                If Not myPane Is Nothing Then
                    Dim xVal As Double = myPane.CurveList("Thrust").Points(mypt).X
                    Dim yVal As Double = myPane.CurveList("Thrust").Points(mypt).Y
                    AddWraspPt(xVal, yVal)
                End If
            Catch
            End Try
        End If

    End Function
    Private Sub AddWraspPt(ByVal x As Double, ByVal y As Double)
        Dim templist As New PointPairList
        Dim tempcurve As CurveItem
        tempcurve = ZG1.GraphPane.CurveList("Wrasp")
        tempcurve.AddPoint(x, y)
        templist = tempcurve.Points
        ' Keeps Wrasp points in time order wherever a new one is clicked.
        templist.Sort()
        tempcurve = Nothing
        ZG1.Invalidate()
    End Sub
    Public Function Tokenize(ByVal TokenString As String, ByRef TokenSeparators() As String) As List(Of String)
        Dim NoOfTokens As Integer
        Dim tokenList As New List(Of String)
        Dim i As Integer
        Dim MinCharPos As Integer
        Dim CharPos As Integer
        Dim ActualSeparator As Integer
        Dim Token As String
        Dim CharsToLastPos As Integer

        i = 0
        NoOfTokens = UBound(TokenSeparators) + 1
        Do
            MinCharPos = 0
            ActualSeparator = -1

            ' Find position of next token separator
            For I2 As Integer = 0 To NoOfTokens - 1
                ' InStr is 1-based and returns 0 when the separator is absent; the earliest match
                ' across separators wins.
                CharPos = InStr(TokenString, TokenSeparators(I2))
                If (CharPos > 0) And ((MinCharPos = 0) Or (CharPos < MinCharPos)) Then
                    MinCharPos = CharPos
                    ActualSeparator = I2
                End If
            Next

            If (ActualSeparator < 0) Then ' No separator at all
                If (Len(TokenString) > 0) Then
                    ' Remainder of TokenString is last token
                    tokenList.Add(TokenString)
                End If
            Else ' Return token found, trimmed of leading & trailing spaces
                Token = Trim(Strings.Left(TokenString, MinCharPos - 1))
                ' Empty tokens, such as from two separators in a row, are dropped.
                If (Len(Token) > 0) Then
                    tokenList.Add(Token)
                End If

                'Delete token parsed off end of token string
                CharsToLastPos = MinCharPos + Len(TokenSeparators(ActualSeparator))
                TokenString = Trim(Mid(TokenString, CharsToLastPos))
            End If
            i += 1
        Loop Until (ActualSeparator < 0)
        Return tokenList
    End Function

    Private Sub txt_12Volt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_12Volt.TextChanged
        Dim voltage As Single
        ' Text that is not a number, including an empty box, throws InvalidCastException here.
        voltage = CType(txt_12Volt.Text, Single)
        ' 12 V or more is green on white, 11 V up to 12 V is yellow on black, and below 11 V is
        ' red on black.
        If voltage >= 12 Then
            txt_12Volt.ForeColor = Color.Green
            txt_12Volt.BackColor = Color.White
        ElseIf voltage >= 11 Then
            txt_12Volt.ForeColor = Color.Yellow
            txt_12Volt.BackColor = Color.Black
        ElseIf voltage < 11 Then
            txt_12Volt.ForeColor = Color.Red
            txt_12Volt.BackColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Each class doubles the upper bound, starting at 2.5 N·s. Bounds are inclusive, so 80 is F
    ''' and 80.1 is G. Above 20971520 the result is "?".
    ''' </summary>
    Private Function MotorClassLookup(ByVal impulse As Single) As String
        If Not Metric Then
            impulse = impulse * NewtonsPerPound

        End If
        'Code could probably be adapted to do it with arithmetic
        'but this works....
        Select Case impulse
            Case Is <= 2.5
                Return "A"
            Case Is <= 5
                Return "B"
            Case Is <= 10
                Return "C"
            Case Is <= 20
                Return "D"
            Case Is <= 40
                Return "E"
            Case Is <= 80
                Return "F"
            Case Is <= 160
                Return "G"
            Case Is <= 320
                Return "H"
            Case Is <= 640
                Return "I"
            Case Is <= 1280
                Return "J"
            Case Is <= 2560
                Return "K"
            Case Is <= 5120
                Return "L"
            Case Is <= 10240
                Return "M"
            Case Is <= 20480
                Return "N"
            Case Is <= 40960
                Return "O"
            Case Is <= 81920
                Return "P"
            Case Is <= 163840
                Return "Q"
            Case Is <= 327680
                Return "R"
            Case Is <= 655360
                Return "S"
            Case Is <= 1310720
                Return "T"
            Case Is <= 2621440
                Return "U"
            Case Is <= 5242880
                Return "V"
            Case Is <= 10485760
                Return "W"
            Case Is <= 20971520
                Return "X"
            Case Else
                Return "?"
        End Select

    End Function
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        printDocument1.DefaultPageSettings.Landscape = True
        printDocument1.Print()
    End Sub

    Private Sub printDocument1_Printpage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles printDocument1.PrintPage
        Dim imageLocation As SizeF

        'We print the bitmap of the group box below the graph
        'Usercontrols draw the background and the text, but won't print that way

        Dim myMasterPane As MasterPane = ZG1.MasterPane
        Dim bmp As Bitmap

        ' Save the original size
        Dim saveRect As RectangleF = myMasterPane.Rect

        ' Leave a margin around the outside of the page.
        ' Dimension the temporary bitmap to be the MasterPane size, in pixels.
        myMasterPane.ReSize(e.Graphics, New RectangleF(e.MarginBounds.Left, _
                                             e.MarginBounds.Top, e.MarginBounds.Width, CType(e.MarginBounds.Height * 0.8, Single)))

        ' Perform the render into the Graphics device 
        ' This automatically draws to the MasterPane.PaneList[0].Rect area of the bitmap
        ' corresponding to the MasterPane.PaneList[0].Rect coordinates
        myMasterPane.Draw(e.Graphics)
        '--This is where we print the JALLANOR image
        bmp = New Bitmap(boxResults.Width, boxResults.Height)
        boxResults.DrawToBitmap(bmp, boxResults.ClientRectangle)
        ' 20 units below the graph. With margin top 100 and height 700 the graph ends at 660 and
        ' the image starts at 680.
        imageLocation.Height = CType(e.MarginBounds.Top + (e.MarginBounds.Height * 0.8) + 20, Single)
        ' Centres the results bitmap across the margin width.
        imageLocation.Width = CType(e.MarginBounds.Left + (e.MarginBounds.Width - boxResults.ClientRectangle.Width) / 2, Single)

        e.Graphics.DrawImage(bmp, imageLocation.Width, imageLocation.Height)
        bmp.Dispose()

        ' Return the original size
        Dim g As System.Drawing.Graphics = Me.CreateGraphics()
        ' Restores the on-screen size, which the print layout changed.
        myMasterPane.ReSize(g, saveRect)
        g.Dispose()

    End Sub
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Dim tempdoc As PrintPreviewDialog
        tempdoc = New PrintPreviewDialog
        printDocument1.DefaultPageSettings.Landscape = True
        tempdoc.Document = printDocument1
        tempdoc.Show()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()

    End Sub

    Private Sub ZG1_ContextMenuBuilder(ByVal sender As ZedGraph.ZedGraphControl, ByVal menuStrip As ContextMenuStrip, ByVal mousePt As System.Drawing.Point, ByVal objState As ZedGraph.ZedGraphControl.ContextMenuObjectState) Handles ZG1.ContextMenuBuilder
        Dim menuItem As ToolStripMenuItem
        'remove zoom out menu item...makes no sense looking at a chart
        'Use a Tag property of the MenuItem to uniquely identify it
        For Each menuItem In menuStrip.Items
            If menuItem.Tag.ToString() = "set_default" Then
                menuStrip.Items.Remove(menuItem)
                Return
            End If
        Next
    End Sub

    Private Sub TrimToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrimToolStripMenuItem.Click
        TrimCurve()
    End Sub
    Private Sub UnitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PoundsToolStripMenuItem.Click, NewtonsToolStripMenuItem.Click
        Metric = sender Is NewtonsToolStripMenuItem
        NewtonsToolStripMenuItem.Checked = Metric
        PoundsToolStripMenuItem.Checked = Not Metric
        If Metric Then
            ChangetoMetric(Me)
        Else
            ChangetoEnglish(Me)
        End If
    End Sub

    Private Sub RevisePropellantInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevisePropellantInfoToolStripMenuItem.Click
        Dim pi As New PropellantInfo
        If pi.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            KeepPropellantInfo(pi)
            FileDirty = True
        End If
    End Sub

    Private Sub SaveWRASPFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveWRASPFileToolStripMenuItem.Click
        'click points on the thrust curve, then Done Entering Points
        DoingWrasp = True
        ZG1.GraphPane.CurveList.Item("Wrasp").IsVisible = True
        btn_WraspDone.Visible = True
        ZG1.Invalidate()
    End Sub

    Private Sub btn_WraspDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WraspDone.Click
        Dim wi As New Wrasp_Info
        DoingWrasp = False
        btn_WraspDone.Visible = False
        wi.ShowDialog()
    End Sub

    Private Sub ExportToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToClipboardToolStripMenuItem.Click
        Dim l As New List(Of ThrustPressure)
        Dim text As New System.Text.StringBuilder("Time" & vbTab & "Thrust" & vbTab & "Pressure" & vbCrLf)
        LoadList(l)
        For Each tp As ThrustPressure In l
            text.Append(tp.time.ToString("f3") & vbTab & tp.Thrust.ToString("f3") & vbTab & tp.Pressure.ToString("f3") & vbCrLf)
        Next
        Clipboard.SetText(text.ToString)
    End Sub

    Private Sub ClearResults()
        MaxThrust.Value = 0
        MaxPressure.Value = 0
        AvgPressure.Value = 0
        AvgThrust.Value = 0
        BurnTime.Value = 0
        Impulse.Value = 0
        MotorClass.Text = ""
        SelectedAvg.Pressure = 0
        SelectedAvg.Thrust = 0
        SelectedAvgStartTime = 0
        SelectedAvgEndTime = 0
        Notes = ""
    End Sub

End Class
