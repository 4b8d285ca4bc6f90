''' <summary>Units, Revise Propellant Info, the WRASP file, Export to Clipboard and printing.</summary>
Public Class MenuTests

    Private Shared Function Captions() As String
        ' Joins both graphs' axis titles and three labels with spaces, so one string shows every
        ' unit caption.
        Return UI(Function() Main.ZG1.GraphPane.YAxis.Title.Text & " " & Main.ZGBar.GraphPane.YAxis.Title.Text & " " & Main.Label18.Text & " " & Main.Label19.Text & " " & Main.Label25.Text)
    End Function

    <Fact>
    Public Sub UnitsChangeCaptionsChecksAndClassLookup()
        OpenFile(BurnFile)
        ' Newtons must relabel every caption, and trimming and analysing then read the same curve
        ' in newtons.
        UI(Sub() Main.NewtonsToolStripMenuItem.PerformClick())
        Assert.Equal("Thrust (N) N N N N-s", Captions())
        UI(Sub()
               Assert.True(Main.NewtonsToolStripMenuItem.Checked)
               Assert.False(Main.PoundsToolStripMenuItem.Checked)
               Main.TrimToolStripMenuItem.PerformClick()
               Main.AnalyzeToolStripMenuItem.PerformClick()
               ' The same curve read as newtons: 53 N-s is an F.
               Assert.Equal("F32", Main.MotorClass.Text)
               ' Switching back must restore the pound captions and leave only one unit checked.
               Main.PoundsToolStripMenuItem.PerformClick()
               Assert.True(Main.PoundsToolStripMenuItem.Checked)
               Assert.False(Main.NewtonsToolStripMenuItem.Checked)
           End Sub)
        Assert.Equal("Thrust (lb.) LB lb. lb. lb-s", Captions())
    End Sub

    <Fact>
    Public Sub AFileInNewtonsOpensInNewtons()
        Dim metric As String = Path.Combine(Dir, "metric.mtd1")
        ' WriteBurn with True writes the burn in newtons. Opening it must switch the units, and
        ' opening the pound file must switch them back.
        WriteBurn(metric, True)
        OpenFile(metric)
        Assert.Equal("Thrust (N) N N N N-s", Captions())
        UI(Sub() Assert.True(Main.NewtonsToolStripMenuItem.Checked))
        OpenFile(BurnFile)
        Assert.Equal("Thrust (lb.) LB lb. lb. lb-s", Captions())
    End Sub

    <Fact>
    Public Sub RevisedPropellantInfoIsKeptAndSaved()
        OpenFile(BurnFile)
        ClickLater(Main.RevisePropellantInfoToolStripMenuItem)
        Dim shownNotes As String = ""
        ' The dialog opens with the notes of the opened burn file. They are captured here and
        ' checked once it closes, after a new name and new notes are typed.
        Answer("OK", Sub(f)
                         Dim pi As BRINERA.PropellantInfo = CType(f, BRINERA.PropellantInfo)
                         shownNotes = pi.Comments.Text
                         pi.txt_propellant.Text = "KNER"
                         pi.Comments.Text = "second try"
                     End Sub)
        Assert.Equal("static test", shownNotes)
        WaitUntil(Function() Main.PropellantName = "KNER")
        UI(Sub() Assert.Equal("second try", Main.Notes))
        Dim saved As String = Path.Combine(Dir, "revised.MTD1")
        ClickLater(Main.SaveFileMenuItem)
        ' The save must write the revised name and notes into the file's XML.
        AnswerFile("Save", saved)
        WaitUntil(Function() File.Exists(saved))
        Dim xml As String = File.ReadAllText(saved)
        Assert.Contains("<Propellant>KNER</Propellant>", xml)
        Assert.Contains("<Notes>second try</Notes>", xml)
    End Sub

    Private Shared Sub ClickOn(ByVal t As Double, Optional ByVal modifier As String = Nothing)
        ' Moves the mouse with xdotool to the screen point of the burn curve at time t and clicks
        ' it. A modifier key is held only around the click, with 0.3 s pauses between events.
        Dim p As Point = OnScreen(t, BurnThrust(t))
        Xdotool("mousemove " & p.X & " " & p.Y & " sleep 0.3" & If(modifier Is Nothing, "", " keydown " & modifier & " sleep 0.3") & " click 1 sleep 0.3" & If(modifier Is Nothing, "", " keyup " & modifier & " sleep 0.3"))
    End Sub

    <Fact>
    Public Sub WraspFileHasHeaderAndPointsInNewtons()
        Dim eng As String = Path.Combine(Dir, "motor.eng")
        OpenFile(BurnFile)
        UI(Sub() Main.SaveWRASPFileToolStripMenuItem.PerformClick())
        ' Each click in WRASP mode adds a point. The ctrl-click on 2.0 s removes that point,
        ' leaving 1.5 s and 2.4 s.
        For Each t As Double In {1.5, 2.0, 2.4}
            ClickOn(t)
        Next
        WaitUntil(Function() Main.ZG1.GraphPane.CurveList("Wrasp").NPts = 3)
        ClickOn(2.0, "ctrl")
        WaitUntil(Function() Main.ZG1.GraphPane.CurveList("Wrasp").NPts = 2)
        ClickLater(Main.btn_WraspDone)
        ' OK runs, and saves, where the decimal separator is a comma: a call into the window
        ' takes the caller's culture.
        Dim culture As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Answer("OK", Sub(f)
                             Dim wi As BRINERA.Wrasp_Info = CType(f, BRINERA.Wrasp_Info)
                             Assert.Equal("38", wi.Diameter.Text)
                             wi.txt_MotorName.Text = "H142"
                             wi.Length.Text = "200"
                             wi.txt_Delays.Text = "6"
                             wi.PropelWt.Text = "0.12"
                             wi.TotalWt.Text = "0.3"
                             wi.txt_Manufacturer.Text = "Test"
                         End Sub)
        Finally
            ' The thread's culture is put back even if answering fails.
            Thread.CurrentThread.CurrentCulture = culture
        End Try
        AnswerFile("Save", eng)
        ' The file existing and the Done button hidden show that the WRASP save has finished.
        WaitUntil(Function() File.Exists(eng) AndAlso Not Main.btn_WraspDone.Visible)
        ' 36.897 lb and 30.690 lb in the file, in newtons.
        Assert.Equal({"H142 38 200 6 0.1200 0.3000 Test", "1.500  164.1260", "2.400  136.5159"}, File.ReadAllLines(eng))
    End Sub

    <Fact>
    Public Sub WraspDialogRefusesAnEmptyBox()
        ' Counts the existing .eng files so the test can show that no new one is written.
        Dim before As Integer = Directory.GetFiles(Dir, "*.eng").Length
        OpenFile(BurnFile)
        UI(Sub() Main.SaveWRASPFileToolStripMenuItem.PerformClick())
        ClickOn(1.5)
        ClickLater(Main.btn_WraspDone)
        ' With the manufacturer box emptied, OK must open a separate message while the dialog
        ' stays visible. Cancel then closes the dialog without saving.
        Dim wi As Form = Answer("OK", Sub(f) CType(f, BRINERA.Wrasp_Info).txt_Manufacturer.Text = "")
        Dim message As Form = Answer("OK")
        Assert.NotSame(wi, message)
        Assert.True(UI(Function() wi.Visible))
        Answer("Cancel")
        Assert.Equal(before, Directory.GetFiles(Dir, "*.eng").Length)
    End Sub

    <Fact>
    Public Sub ExportPutsTheSamplesOnTheClipboard()
        OpenFile(BurnFile)
        ' The menu click and the clipboard read both run on the window's thread.
        Dim text As String = UI(Function()
                                    Main.ExportToClipboardToolStripMenuItem.PerformClick()
                                    Return Clipboard.GetText()
                                End Function)
        Dim lines As String() = text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(801, lines.Length)
        Assert.Equal("Time" & vbTab & "Thrust" & vbTab & "Pressure", lines(0))
        Assert.Equal("1.500" & vbTab & "36.897" & vbTab & "442.759", lines(301))
    End Sub

    <Fact>
    Public Sub PrintSendsAPageToThePrinter()
        Dim pdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        Dim started As Date = Now.AddSeconds(-1)
        OpenFile(BurnFile)
        UI(Sub() Main.PrintMenuItem.PerformClick())
        ' The test waits up to 60 s for a PDF of over 1000 bytes written since it began.
        Dim deadline As Date = Now.AddSeconds(60)
        Do Until Directory.Exists(pdfDir) AndAlso New DirectoryInfo(pdfDir).GetFiles("*.pdf").Any(Function(f) f.LastWriteTime >= started AndAlso f.Length > 1000)
            Assert.True(Now < deadline, "no PDF from the cups-pdf printer")
            Thread.Sleep(200)
        Loop
    End Sub
End Class
