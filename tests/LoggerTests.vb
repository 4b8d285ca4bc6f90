Imports System.Globalization

''' <summary>Logger status, live readings, calibration and recording through the logger stand-in.</summary>
Public Class LoggerTests

    ''' <summary>
    ''' Converts raw supply counts to the volts the window shows: 3400 × 15 / 4096 + 0.7 = 13.15,
    ''' shown as "13.2"; 2949 gives 11.4996, shown as "11.5".
    ''' </summary>
    Private Shared Function Volts(ByVal supply As Integer) As String
        Return (supply * 15 / 4096 + 0.7).ToString("f1")
    End Function

    Private Shared Sub PlugIn()
        ' The window reports a connection while the device file exists. An empty file is enough,
        ' and lines already in it are kept.
        If Not File.Exists(DeviceFile) Then File.WriteAllText(DeviceFile, "")
        WaitUntil(Function() Main.txt_Connect.Text = "Connected")
    End Sub

    ''' <summary>Holds the logger at these raw counts until the window has read them.</summary>
    Private Shared Sub Hold(ByVal thrust As Integer, ByVal pressure As Integer, Optional ByVal supply As Integer = 3400)
        PlugIn()
        ' The readings go in two rounds of 60 lines. The first round, with supply 0, moves the
        ' battery text to "0.7". The second wait can then pass only after the window has read
        ' second-round lines, not older ones that already showed the same voltage.
        For Each s As Integer In {0, supply}
            File.AppendAllLines(DeviceFile, Enumerable.Repeat(thrust & " " & pressure & " " & s & " 0", 60))
            WaitUntil(Function() Main.txt_12Volt.Text = Volts(s))
        Next
    End Sub

    Private Shared Function Bar(ByVal name As String) As Double
        ' Reads, on the window's thread, the Y value of the first point of the named bar-graph
        ' curve.
        Return UI(Function() Main.ZGBar.GraphPane.CurveList(name).Points(0).Y)
    End Function

    ''' <summary>Calibrates thrust with the zero and load counts and the known load.</summary>
    Private Shared Sub CalibrateThrust(ByVal zero As Integer, ByVal load As Integer, ByVal value As Double)
        ' The zero counts must be held while btnCalibrateT is clicked. The known load is entered
        ' before the load counts are held and btnCalibrateT1 is clicked. The load is written in
        ' the invariant culture so its text does not depend on the current culture.
        Hold(zero, 0)
        UI(Sub() Main.btnCalibrateT.PerformClick())
        UI(Sub() Main.ValueT1.Text = value.ToString(CultureInfo.InvariantCulture))
        Hold(load, 0)
        UI(Sub() Main.btnCalibrateT1.PerformClick())
    End Sub

    <Fact>
    Public Sub StatusFollowsThePlug()
        PlugIn()
        ' Deleting the device file must turn the status red and disable calibration and recording
        ' until the file is back.
        File.Delete(DeviceFile)
        WaitUntil(Function() Main.txt_Connect.Text = "Not Connected")
        UI(Sub()
               Assert.Equal(Color.Red, Main.txt_Connect.BackColor)
               Assert.False(Main.btnCalibrateT.Enabled)
               Assert.False(Main.btnStartLogging.Enabled)
           End Sub)
        PlugIn()
        UI(Sub()
               Assert.Equal(Color.Green, Main.txt_Connect.BackColor)
               Assert.True(Main.btnCalibrateT.Enabled)
               Assert.True(Main.btnCalibrateP.Enabled)
               Assert.True(Main.btnStartLogging.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub LiveReadingsShowCalibratedThrustPressureAndBattery()
        UI(Sub() Main.LogPressure.Checked = True)
        ' 40 lb and 480 PSI with the restored calibration; 13.2 V.
        Hold(1700, 2070, 3400)
        ' Thrust is (1700 − 100) / (2100 − 100) × 50 = 40 lb. Pressure, with zero at 200 counts
        ' and 1000 at 4095, is (2070 − 200) / 3895 × 1000 = 480.1.
        Assert.Equal(40.0, Bar("Thrust"), 3)
        Assert.Equal(480.1, Bar("Pressure"), 1)
        UI(Sub()
               Assert.Equal(40.0, CDbl(Main.barthrust.Value))
               Assert.Equal("13.2", Main.txt_12Volt.Text)
               Assert.Equal(Color.Green, Main.txt_12Volt.ForeColor)
               Assert.Equal(Color.White, Main.txt_12Volt.BackColor)
           End Sub)
    End Sub

    <Fact>
    Public Sub ThrustCalibrationSetsSlopeAndIntercept()
        Try
            ' With zero at 600 counts and 25 lb at 1600, a reading of 1100 counts gives (1100 −
            ' 600) / 1000 × 25 = 12.5 lb.
            CalibrateThrust(600, 1600, 25)
            UI(Sub()
                   Assert.Equal(600, Main.ZeroOffsetT.Value)
                   Assert.Equal(1600, Main.OffsetT.Value)
                   Assert.True(Main.btnStartLogging.Enabled)
               End Sub)
            Hold(1100, 0)
            Assert.Equal(12.5, Bar("Thrust"), 3)
        Finally
            ' Puts back 100, 2100 and 50 lb, which the other tests' expected readings rely on.
            CalibrateThrust(100, 2100, 50)
        End Try
    End Sub

    <Fact>
    Public Sub PressureCalibrationTakesTheZeroCounts()
        UI(Sub()
               Main.LogPressure.Checked = True
               Main.TabControl1.SelectedTab = Main.PressurePage
           End Sub)
        Try
            UI(Sub() Main.ValueP1.Text = "2000")
            ' Takes the zero at 300 counts with 2000 entered, so 4095 counts must read 2000 and
            ' 300 counts must read 0.
            Hold(0, 300)
            UI(Sub() Main.btnCalibrateP.PerformClick())
            UI(Sub() Assert.Equal(300, Main.ZeroOffsetP.Value))
            Hold(0, 4095)
            Assert.Equal(2000.0, Bar("Pressure"), 2)
            Hold(0, 300)
            Assert.Equal(0.0, Bar("Pressure"), 2)
        Finally
            ' Back to zero at 200 counts and 1000 at 4095, the values the live and recording tests
            ' convert with.
            UI(Sub() Main.ValueP1.Text = "1000")
            Hold(0, 200)
            UI(Sub() Main.btnCalibrateP.PerformClick())
            UI(Sub() Main.TabControl1.SelectedTab = Main.ThrustPage)
        End Try
    End Sub

    <Fact>
    Public Sub RecordingWritesTheRawFileThenTrimsAndAnalyses()
        UI(Sub() Main.LogPressure.Checked = True)
        PlugIn()
        Dim rawDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "BRINERA", "RAW")
        ' A raw file written since one second before the start counts as this run's.
        Dim started As Date = Now.AddSeconds(-1)
        ' ClickLater does not wait, so the dialogs the click opens can be answered here in order.
        ' The propellant typed must come back as the run's name.
        ClickLater(Main.btnStartLogging)
        DropChanges("OK")
        Answer("OK", Sub(f) CType(f, BRINERA.PropellantInfo).txt_propellant.Text = "KNDX")
        WaitUntil(Function() Main.btnStartLogging.Text = "Abort")
        ' The made-up burn as raw counts under the restored calibration.
        File.AppendAllLines(DeviceFile, Enumerable.Range(0, 800).Select(Function(i)
                                                                             ' There are 800 samples 5 ms apart. 40·t + 100
                                                                             ' counts read t lb, and 12·t·3.895 + 200 counts read
                                                                             ' 12·t PSI, so a 40 lb peak gives 1700 and 2070
                                                                             ' counts.
                                                                             Dim t As Double = BurnThrust(i * 0.005)
                                                                             Return CInt(40 * t + 100) & " " & CInt(12 * t * 3.895 + 200) & " 3400 0"
                                                                         End Function))
        WaitUntil(Function() Main.ZG1.GraphPane.CurveList("Thrust").NPts >= 800, 60)
        UI(Sub() Main.btnStopLogging.PerformClick())
        ' Single fails unless this run wrote exactly one raw file.
        Dim raw As FileInfo = New DirectoryInfo(rawDir).GetFiles("*-Raw.MTD1").Single(Function(f) f.LastWriteTime >= started)
        UI(Sub()
               Assert.Equal("KNDX", Main.PropellantName)
               Assert.Equal("Start Recording", Main.btnStartLogging.Text)
               Assert.StartsWith("H14", Main.MotorClass.Text)
               Assert.InRange(CDbl(Main.MaxPressure.Value), 470, 490)
               ' After Stop the run is trimmed and analysed: an H motor, a peak near 480 PSI and
               ' only 330 to 380 points left.
               Assert.InRange(Main.ZG1.GraphPane.CurveList("Thrust").NPts, 330, 380)
           End Sub)
        Dim recorded As Integer = UI(Function() Main.PointCnt)
        ' PointCnt keeps the untrimmed count, and reopening the raw file must show all of those
        ' points.
        Assert.InRange(recorded, 800, 900)
        OpenFile(raw.FullName)
        UI(Sub()
               Assert.Equal(recorded, Main.ZG1.GraphPane.CurveList("Thrust").NPts)
               Assert.Equal("KNDX", Main.PropellantName)
           End Sub)
    End Sub

    <Fact>
    Public Sub BatteryBands()
        Hold(0, 0, 2949)
        UI(Sub() Assert.Equal("11.5", Main.txt_12Volt.Text))
        UI(Sub() Assert.Equal(Color.Yellow, Main.txt_12Volt.ForeColor))
        Hold(0, 0, 2676)
        UI(Sub() Assert.Equal("10.5", Main.txt_12Volt.Text))
        UI(Sub() Assert.Equal(Color.Red, Main.txt_12Volt.ForeColor))
        UI(Sub() Assert.Equal(Color.Black, Main.txt_12Volt.BackColor))
    End Sub

    <Fact>
    Public Sub PressureReadsZeroWhenNotLogged()
        UI(Sub() Main.LogPressure.Checked = False)
        Hold(1700, 2070)
        Assert.Equal(0.0, Bar("Pressure"))
        UI(Sub() Assert.Equal(0.0, CDbl(Main.barpressure.Value)))
    End Sub

    <Fact>
    Public Sub CancelOnTheFullScaleWarningKeepsTheCalibration()
        ' Full-scale counts on the load step bring a warning. Cancelling it must leave 1100 counts
        ' reading (1100 − 100) / 2000 × 50 = 25 lb.
        Hold(4095, 0)
        ClickLater(Main.btnCalibrateT1)
        Assert.Equal("Warning", Answer("Cancel").Text)
        Hold(1100, 0)
        Assert.Equal(25.0, Bar("Thrust"), 3)
    End Sub

    <Fact>
    Public Sub AbortDropsTheRun()
        PlugIn()
        ClickLater(Main.btnStartLogging)
        DropChanges("OK")
        Answer("OK")
        WaitUntil(Function() Main.btnStartLogging.Text = "Abort")
        File.AppendAllLines(DeviceFile, Enumerable.Repeat("1100 0 3400 0", 20))
        WaitUntil(Function() Main.ZG1.GraphPane.CurveList("Thrust").NPts > 0)
        ' While recording, this button reads Abort; clicking it must return the buttons to idle.
        UI(Sub() Main.btnStartLogging.PerformClick())
        UI(Sub()
               Assert.Equal("Start Recording", Main.btnStartLogging.Text)
               Assert.False(Main.btnStopLogging.Enabled)
               Assert.True(Main.btnCalibrateT.Enabled)
           End Sub)
        ' Nothing is left to save: Open asks no question.
        ClickLater(Main.OpenFileMenuItem)
        Answer("Cancel")
    End Sub
End Class
