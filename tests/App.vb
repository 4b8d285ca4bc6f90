Imports System.Globalization
Imports System.Text

''' <summary>
''' The program's window, started once per test run as Sub Main starts it (Main_Load ends the
''' process when its mutex is held), with the logger stand-in pointed at DeviceFile and a made-up
''' burn named on the command line. Every touch of a control goes through UI on the window's thread.
''' </summary>
Public Module App
    Public ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "brinera-tests-" & Process.GetCurrentProcess().Id)).FullName
    Public ReadOnly DeviceFile As String = Path.Combine(Dir, "logger.txt")
    Public ReadOnly BurnFile As String = Path.Combine(Dir, "burn.mtd1")
    Private window As BRINERA.Main

    Public ReadOnly Property Main As BRINERA.Main
        Get
            SyncLock Dir
                If window Is Nothing Then Start()
            End SyncLock
            Return window
        End Get
    End Property

    Private Sub Start()
        Environment.SetEnvironmentVariable("HID_DEVICE_FILE", DeviceFile)
        WriteBurn(BurnFile)
        ' Saved settings that the window must restore.
        With BRINERA.My.MySettings.Default
            .ThrustZeroOffset = 100
            .ThrustHighOffset = 2100
            .ThrustHighValue = 50
            .ThrustSlope = 0.025
            .ThrustYIntercept = -2.5
            .PressureZeroOffset = 200
            .PressureHighOffset = 4095
            .PressureHighValue = 1000
            .PressureSlope = 1000 / 3895
            .PressureYIntercept = -200 * 1000 / 3895
            .LogPressure = False
            .MainScreenLoc = New Point(10, 20)
            .MainScreenSize = New Size(1100, 760)
            .CurrentPath = Dir
            .Save()
        End With
        Dim ui As New Thread(Sub() BRINERA.My.MyApplication.Main(New String() {BurnFile}))
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Dim deadline As Date = Now.AddSeconds(60)
        Do
            window = Application.OpenForms.OfType(Of BRINERA.Main)().FirstOrDefault()
            If Now > deadline Then Throw New TimeoutException("the window did not open")
            Thread.Sleep(100)
        Loop Until window IsNot Nothing AndAlso window.IsHandleCreated AndAlso CBool(ShownRaised.GetValue(window))
    End Sub

    Public Sub UI(ByVal action As Action)
        Main.Invoke(action)
    End Sub

    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    ''' <summary>Clicks without waiting, for a command that opens a modal dialog.</summary>
    Public Sub ClickLater(ByVal item As Object)
        Main.BeginInvoke(New Action(Sub() item.PerformClick()))
    End Sub

    ''' <summary>
    ''' Waits for a dialog with a button of that text, lets fill set its boxes, then clicks the
    ''' button and waits until the dialog has closed or opened another.
    ''' </summary>
    Public Function Answer(ByVal buttonText As String, Optional ByVal fill As Action(Of Form) = Nothing) As Form
        Dim found As Form = Nothing
        Dim clicked As Boolean = False
        WaitUntil(Function() OpenDialog(buttonText, found))
        If fill IsNot Nothing Then UI(Sub() fill(found))
        Main.BeginInvoke(New Action(Sub()
                                        clicked = True
                                        FindButton(found, buttonText).PerformClick()
                                    End Sub))
        WaitUntil(Function() clicked AndAlso (Not found.Visible OrElse Application.OpenForms.Cast(Of Form)().SkipWhile(Function(f) f IsNot found).Skip(1).Any(Function(f) f.Visible)))
        Return found
    End Function

    ' Mono sets Visible before a form has loaded; Shown comes after.
    Private ReadOnly ShownRaised As Reflection.FieldInfo = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>True, with the newest dialog, when a form other than the window has been shown with a button of that text.</summary>
    Public Function OpenDialog(ByVal buttonText As String, Optional ByRef found As Form = Nothing) As Boolean
        found = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot window AndAlso f.Visible AndAlso CBool(ShownRaised.GetValue(f)) AndAlso FindButton(f, buttonText) IsNot Nothing)
        Return found IsNot Nothing
    End Function

    ''' <summary>Answers an open or save file dialog with a path.</summary>
    Public Sub AnswerFile(ByVal button As String, ByVal fileName As String)
        Answer(button, Sub(f) Controls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName)
    End Sub

    Public Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Private Function FindButton(ByVal f As Form, ByVal text As String) As Button
        Return Controls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = text AndAlso b.Visible AndAlso b.Enabled)
    End Function

    ''' <summary>Where time t and thrust y of the graph lie on the screen, for xdotool.</summary>
    Public Function OnScreen(ByVal t As Double, ByVal y As Double) As Point
        Return UI(Function() Main.ZG1.PointToScreen(Point.Round(Main.ZG1.GraphPane.GeneralTransform(t, y, ZedGraph.CoordType.AxisXYScale))))
    End Function

    ''' <summary>Real mouse and keys on the test display.</summary>
    Public Sub Xdotool(ByVal args As String)
        Process.Start("xdotool", args).WaitForExit()
    End Sub

    ''' <summary>Waits until the condition holds on the window's thread.</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until UI(condition)
            If Now > deadline Then Throw New TimeoutException()
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Thrust in lb of a made-up burn: a second at rest with the motor's weight on the load cell, a
    ''' quick rise, a slowly falling plateau, a tail-off, then rest again with the empty case.
    ''' </summary>
    Public Function BurnThrust(ByVal t As Double) As Double
        If t < 1.0 Then Return 1.0
        If t < 1.05 Then Return 1.0 + (t - 1.0) / 0.05 * 39
        If t < 2.5 Then Return 40 - (t - 1.05) / 1.45 * 10
        If t < 2.7 Then Return 30 - (t - 2.5) / 0.2 * 29.4
        Return 0.6
    End Function

    ''' <summary>Writes the made-up burn, 4 s at 200 samples a second or the first samples of it, as an untrimmed test file.</summary>
    Public Sub WriteBurn(ByVal fileName As String, Optional ByVal metric As Boolean = False, Optional ByVal samples As Integer = 800)
        Dim sb As New StringBuilder("<Document><MotorData><Propellant>KNSU</Propellant><CaseDiameter>38 mm</CaseDiameter><Notes>static test</Notes>")
        sb.Append("<Trimmed>False</Trimmed><Analysed>False</Analysed><Metric>" & metric & "</Metric>")
        For i As Integer = 0 To samples - 1
            Dim t As Double = i * 0.005
            sb.AppendFormat(CultureInfo.InvariantCulture, "<Item><Time>{0:f3}</Time><Thrust>{1:f3}</Thrust><Pressure>{2:f3}</Pressure></Item>", t, BurnThrust(t), BurnThrust(t) * 12)
        Next
        File.WriteAllText(fileName, sb.Append("</MotorData></Document>").ToString())
    End Sub

    ''' <summary>After a command that may first ask to save changed data: answers No, then waits for the dialog that follows.</summary>
    Public Sub DropChanges(ByVal nextButton As String)
        WaitUntil(Function() OpenDialog(nextButton) OrElse OpenDialog("No"))
        If UI(Function() OpenDialog("No")) Then Answer("No")
    End Sub

    ''' <summary>Opens a test file through File > Open.</summary>
    Public Sub OpenFile(ByVal fileName As String)
        ClickLater(Main.OpenFileMenuItem)
        DropChanges("Open")
        AnswerFile("Open", fileName)
        WaitUntil(Function() Main.ZG1.GraphPane.Title.Text.EndsWith(Path.GetFileNameWithoutExtension(fileName)))
    End Sub
End Module
