Imports ZedGraph

''' <summary>Start, open, save, trim, analyze, selected average, about and the graph's menu.</summary>
Public Class FileTests

    Private Shared Function ThrustCurve() As CurveItem
        ' The curve is looked up by label on each call and touches the graph, so callers run this
        ' on the window's thread through UI or WaitUntil.
        Return Main.ZG1.GraphPane.CurveList("Thrust")
    End Function

    Private Shared Function ThrustPoints() As List(Of PointPair)
        Return Enumerable.Range(0, ThrustCurve().NPts).Select(Function(i) ThrustCurve().Points(i)).ToList()
    End Function

    <Fact>
    Public Sub OpenShowsTheCurveAndMotorData()
        ' BurnFile holds 800 samples (4 s at 0.005 s each), and its peak is BurnThrust(1.05) = 40
        ' lb.
        OpenFile(BurnFile)
        UI(Sub()
               Assert.Equal(800, ThrustCurve().NPts)
               Assert.Equal(40.0, ThrustPoints().Max(Function(p) p.Y), 2)
               Assert.Equal("38 mm", Main.CaseDiameter)
               Assert.Equal("KNSU", Main.PropellantName)
               Assert.True(Main.TrimToolStripMenuItem.Available)
           End Sub)
    End Sub

    Private Shared Sub TrimAndAnalyze()
        OpenFile(BurnFile)
        ' Each click runs through Invoke, so Trim has finished before Analyze is clicked.
        UI(Sub() Main.TrimToolStripMenuItem.PerformClick())
        UI(Sub() Main.AnalyzeToolStripMenuItem.PerformClick())
    End Sub

    <Fact>
    Public Sub TrimTakesOutTheWeightAndCropsToTheBurn()
        OpenFile(BurnFile)
        UI(Sub() Main.TrimToolStripMenuItem.PerformClick())
        UI(Sub()
               Dim pts As List(Of PointPair) = ThrustPoints()
               Assert.Equal(0.0, pts(0).X)
               Assert.InRange(pts.Count, 330, 380)
               ' The 1 lb resting weight is subtracted, so the 40 lb peak becomes 39. The burn
               ' from about 1.0 s to 2.7 s leaves roughly 1.7 × 200 = 340 samples.
               Assert.InRange(pts.Max(Function(p) p.Y), 38.5, 39.5)
               ' The empty case's 0.6 lb is taken out in full.
               Assert.Equal(0.0, pts.Last().Y, 3)
               Assert.False(Main.TrimToolStripMenuItem.Available)
           End Sub)
        ' A recording stopped 0.1 s after the tail-off: the burn runs to the end of the list.
        Dim stoppedEarly As String = Path.Combine(Dir, "stopped.mtd1")
        WriteBurn(stoppedEarly, samples:=560)
        OpenFile(stoppedEarly)
        ' ClickLater is used instead of UI because Trim may report a problem in a modal dialog
        ' that would block Invoke. The wait ends on either outcome.
        ClickLater(Main.TrimToolStripMenuItem)
        WaitUntil(Function() Not Main.TrimToolStripMenuItem.Available OrElse OpenDialog("OK"))
        Assert.False(UI(Function() OpenDialog("OK")), "Trim reported a problem")
        UI(Sub() Assert.Equal(0.0, ThrustPoints()(0).X))
    End Sub

    <Fact>
    Public Sub AnalyzeGivesResultsAndMotorClass()
        TrimAndAnalyze()
        UI(Sub()
               ' 142 is the average thrust in newtons: about 32 lb × 4.448 N/lb. Max pressure is
               ' 12 × the 40 lb peak, as WriteBurn records it.
               Assert.Equal("H142", Main.MotorClass.Text)
               Assert.InRange(CDbl(Main.MaxThrust.Value), 38.5, 39.5)
               Assert.Equal(480.0, CDbl(Main.MaxPressure.Value))
               Assert.Equal(1.68, CDbl(Main.BurnTime.Value))
               ' Impulse is about 0.05 × 39/2 + 1.45 × (39 + 29)/2 + 0.2 × 29/2 ≈ 1 + 49.3 + 2.9 ≈
               ' 53 lb-s; over 1.68 s that averages about 31.7 lb.
               Assert.InRange(CDbl(Main.Impulse.Value), 52, 55)
               Assert.InRange(CDbl(Main.AvgThrust.Value), 31, 32.5)
               Assert.False(Main.AnalyzeToolStripMenuItem.Available)
           End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesAFileThatOpensBack()
        TrimAndAnalyze()
        Dim saved As String = Path.Combine(Dir, "saved.MTD1")
        ClickLater(Main.SaveFileMenuItem)
        AnswerFile("Save", saved)
        WaitUntil(Function() File.Exists(saved) AndAlso Main.ZG1.GraphPane.Title.Text.EndsWith("saved"))
        ' Point count, impulse and class are recorded as text. Opening BurnFile in between makes
        ' the final values come from the saved file, not from what was already shown.
        Dim before As String = UI(Function() ThrustCurve().NPts & " " & Main.Impulse.Text & " " & Main.MotorClass.Text)
        OpenFile(BurnFile)
        OpenFile(saved)
        Assert.Equal(before, UI(Function() ThrustCurve().NPts & " " & Main.Impulse.Text & " " & Main.MotorClass.Text))
        UI(Sub() Assert.False(Main.TrimToolStripMenuItem.Available))
    End Sub

    <Fact>
    Public Sub ShiftDragAveragesTheSpanAndKeepsItInTheFile()
        OpenFile(BurnFile)
        Dim a As Point = OnScreen(1.5, 20)
        Dim b As Point = OnScreen(2.0, 20)
        ' A real shift-drag on the test display, from 1.5 s to 2.0 s at the same height, with
        ' pauses and a midway move between the steps.
        Xdotool("mousemove " & a.X & " " & a.Y & " sleep 0.3 keydown shift sleep 0.3 mousedown 1 sleep 0.3 mousemove " & (a.X + b.X) \ 2 & " " & a.Y & " sleep 0.3 mousemove " & b.X & " " & b.Y & " sleep 0.3 mouseup 1 sleep 0.3 keyup shift")
        WaitUntil(Function() Marks().Contains("Selected Avg."))
        Dim average As String = UI(Function() Marks()(0))
        ' Thrust falls from 36.9 lb at 1.5 s to 33.4 lb at 2.0 s on the plateau, so the mean is
        ' about 35.2.
        Assert.InRange(CDbl(average), 34.5, 35.5)
        Dim saved As String = Path.Combine(Dir, "average.MTD1")
        ClickLater(Main.SaveFileMenuItem)
        AnswerFile("Save", saved)
        WaitUntil(Function() File.Exists(saved))
        OpenFile(BurnFile)
        OpenFile(saved)
        Assert.Equal(average, UI(Function() Marks()(0)))
    End Sub

    <Fact>
    Public Sub ChangedDataIsSavedWhenOpenAsks()
        OpenFile(BurnFile)
        UI(Sub() Main.TrimToolStripMenuItem.PerformClick())
        Dim saved As String = Path.Combine(Dir, "asked.MTD1")
        ClickLater(Main.OpenFileMenuItem)
        ' Trim left the data changed, so Open first asks. Yes leads to a save dialog, then the
        ' open dialog.
        Assert.Equal("Data has Changed.", Answer("Yes").Text)
        AnswerFile("Save", saved)
        AnswerFile("Open", BurnFile)
        ' 800 points means the untrimmed BurnFile is loaded, while the saved copy keeps the trim.
        WaitUntil(Function() ThrustCurve().NPts = 800)
        Assert.Contains("<Trimmed>True</Trimmed>", File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub ABrokenFileOpensEmpty()
        Dim broken As String = Path.Combine(Dir, "broken.mtd1")
        File.WriteAllText(broken, "<Document><MotorData><Item><Time>0")
        ' Trimming leaves changed data, hence DropChanges answering the save prompt before the
        ' open dialog.
        TrimAndAnalyze()
        ClickLater(Main.OpenFileMenuItem)
        DropChanges("Open")
        AnswerFile("Open", broken)
        ' The failure is reported.
        Answer("OK")
        WaitUntil(Function() ThrustCurve().NPts = 0)
        ' The failed load leaves no curve and clears the motor class from the earlier analysis.
        UI(Sub() Assert.Equal("", Main.MotorClass.Text))
    End Sub

    ''' <summary>The texts drawn on the graph: the thrust average first.</summary>
    Private Shared Function Marks() As List(Of String)
        Return Main.ZG1.GraphPane.GraphObjList.OfType(Of TextObj)().Select(Function(t) t.Text).ToList()
    End Function

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        ClickLater(Main.AboutToolStripMenuItem)
        Dim shown As String = ""
        ' The texts of every control, nested ones included, are gathered before OK closes the box.
        Answer("OK", Sub(f) shown = String.Join("|", Controls(f).Select(Function(c) c.Text)))
        Assert.Contains("BRINERA", shown)
        Assert.Contains("Version 1.0.0.0", shown)
    End Sub

    <Fact>
    Public Sub GraphMenuHasNoSetScaleToDefault()
        Dim tags As List(Of String) = UI(Function()
                                             Dim menu As ContextMenuStrip = Main.ZG1.ContextMenuStrip
                                             ' ZedGraph fills this menu as it opens, so it is
                                             ' shown before its item tags are read, then closed.
                                             menu.Show(Main.ZG1, New Point(200, 200))
                                             Dim shown As List(Of String) = menu.Items.Cast(Of ToolStripItem)().Select(Function(i) CStr(i.Tag)).ToList()
                                             menu.Close()
                                             Return shown
                                         End Function)
        Assert.Contains("unzoom", tags)
        Assert.DoesNotContain("set_default", tags)
    End Sub
End Class
