' Logs thrust and pressure from a USB data logger, plots them, and persists calibration and window
' settings between runs. Main_Load restores the settings and builds both graphs, and
' Main_FormClosing writes them back. Device notifications reach UsbLogger through the overridden
' WndProc. Each data packet is converted with the calibration slopes and intercepts. While Logging
' is set, the values are appended to the ZG1 time curves; otherwise they drive the live ZGBar
' bars. The shared samplesSinceRedraw counter throttles redraws in both views, and the connection
' events enable or disable the controls.
Imports UsbLibrary
Imports ZedGraph

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the calibration and window placement, then offers to save unsaved data before the form
    ''' goes away.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim myset As My.MySettings = My.Settings
        myset.PressureSlope = PressureSlope
        myset.PressureYIntercept = PressureYIntercept
        myset.PressureZeroOffset = ZeroOffsetP.Value
        myset.PressureHighOffset = OffsetP.Value
        myset.PressureHighValue = ValueP1.Value

        myset.ThrustSlope = ThrustSlope
        myset.ThrustYIntercept = ThrustYIntercept
        myset.ThrustZeroOffset = ZeroOffsetT.Value
        myset.ThrustHighValue = ValueT1.Value
        myset.ThrustHighOffset = OffsetT.Value
        ' A minimized window reports a negative position, so placement is stored only when X is
        ' positive; otherwise the last normal placement is kept.
        If Me.Location.X > 0 Then
            myset.MainScreenLoc = Me.Location
            myset.MainScreenSize = Me.Size
        End If
        myset.LogPressure = LogPressure.Checked
        myset.CurrentPath = CurrentPath
        myset.Save()
        myset = Nothing
        AskToSaveData()

    End Sub

    ''' <summary>
    ''' UsbLogger needs the window handle to receive device notifications, and the handle exists
    ''' only once it has been created.
    ''' </summary>
    Private Sub Main_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        UsbLogger.RegisterHandle(Me.Handle)
    End Sub
    ' Held while the window is open, so a second copy finds it owned.
    Dim instanceMutex As System.Threading.Mutex
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ok As Boolean
        ' The mutex is named and requested as initially owned; ok comes back False when another
        ' process already holds it, and End then stops this copy at once.
        instanceMutex = New System.Threading.Mutex(True, "TCL Running", ok)
        If Not ok Then
            End
        End If


        ' IUpgraded reads False after a new build gets fresh settings, so the previous version's
        ' values are copied forward exactly once.
        If My.Settings.IUpgraded = False Then
            My.Settings.Upgrade()
            My.Settings.IUpgraded = True
        End If
        WraspInfo.pts = New List(Of TimeThrust)

        With My.Settings
            PressureSlope = .PressureSlope
            PressureYIntercept = .PressureYIntercept
            ZeroOffsetP.Value = .PressureZeroOffset
            OffsetP.Value = .PressureHighOffset
            ValueP1.Value = .PressureHighValue

            ThrustSlope = .ThrustSlope
            ThrustYIntercept = .ThrustYIntercept
            ZeroOffsetT.Value = .ThrustZeroOffset
            ValueT1.Value = .ThrustHighValue
            OffsetT.Value = .ThrustHighOffset
            ' Mirrors the X > 0 rule in Main_FormClosing, so an unset or off-screen location
            ' leaves the designer placement alone.
            If .MainScreenLoc.X > 0 Then
                Me.Location = .MainScreenLoc
                Me.Size = .MainScreenSize
            End If
            LogPressure.Checked = .LogPressure
            CurrentPath = .CurrentPath


        End With


        'setup graphs
        ConfigGraph()
        ' Runs after ValueT1 and ValueP1 are restored, because ConfigBarGraph sets the bar axis
        ' maxima from them. The data handler also finds its curves by the names created here.
        ConfigBarGraph()

        If txt_Connect.Text = "Connected" Then
            EnableAllButtons()
        Else
            DisableAllButtons()
        End If
        ZG1.IsEnableSelection = True

        ' Lets the program open a data file passed on the command line, for example a file
        ' launched from Explorer.
        If My.Application.CommandLineArgs.Count > 0 Then
            Dim MyFile As String = My.Application.CommandLineArgs(0)
            OpenFileFromPath(MyFile)
        End If

    End Sub


    ''' <summary>
    ''' Hands every window message to UsbLogger so it can raise its device events, then processes
    ''' the message normally.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Try
            UsbLogger.ParseMessages(m)
            MyBase.WndProc(m)

        Catch ex As Exception

        End Try


    End Sub


    Private Sub UsbLogger_OnDataSend(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsbLogger.OnDataSend

    End Sub
    Private Sub UsbLogger_OnDeviceArrived(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsbLogger.OnDeviceArrived

    End Sub

    Private Sub UsbLogger_OnDeviceRemoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsbLogger.OnDeviceRemoved
        If Me.InvokeRequired Then
            Me.Invoke(New EventHandler(AddressOf UsbLogger_OnDeviceRemoved), New Object() {sender, e})
        End If

    End Sub

    Private Sub UsbLogger_OnSpecifiedDeviceArrived(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsbLogger.OnSpecifiedDeviceArrived
        txt_Connect.Text = "Connected"
        txt_Connect.BackColor = Color.Green
        txt_Connect.ForeColor = Color.Black
        EnableAllButtons()

    End Sub

    ''' <summary>
    ''' The USB library may raise this event on another thread. The call is re-posted to the UI
    ''' thread and the current call returns, so the controls are updated only on their owning
    ''' thread.
    ''' </summary>
    Private Sub UsbLogger_OnSpecifiedDeviceRemoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsbLogger.OnSpecifiedDeviceRemoved
        If Me.InvokeRequired Then
            Me.Invoke(New EventHandler(AddressOf UsbLogger_OnSpecifiedDeviceRemoved), New Object() {sender, e})
            Exit Sub
        End If
        txt_Connect.Text = "Not Connected"
        txt_Connect.BackColor = Color.Red
        txt_Connect.ForeColor = Color.Black
        DisableAllButtons()

    End Sub
    Dim samplesSinceRedraw As Integer

    ''' <summary>
    ''' Packet bytes 1-2, 3-4, 5-6 and 7-8 are little-endian 16-bit values. For example,
    ''' data(1)=0xF4 and data(2)=0x01 give 244 + 1*256 = 500.
    ''' </summary>
    Private Sub UsbLogger_OnDataRecieved(ByVal sender As Object, ByVal args As DataRecievedEventArgs) Handles UsbLogger.OnDataRecieved
        'we have new data to log.
        If Me.InvokeRequired Then
            Try
                Me.Invoke(New DataRecievedEventHandler(AddressOf UsbLogger_OnDataRecieved), New Object() {sender, args})
            Catch
            End Try

        Else
            Try
                lastThrust = args.data(1) + args.data(2) * 256
                lastPressure = args.data(3) + args.data(4) * 256

                ' Scales the 12-bit reading to volts and adds 0.7. A raw value of 2048 gives
                ' 2048*15/4096 + 0.7 = 8.2.
                Dim V12 As Single = ((args.data(5) + args.data(6) * 256) * 15 / 4096) + 0.7

                Dim Temp As Double
                Dim P As Double
                Dim T As Double
                Temp = args.data(7) + args.data(8) * 256
                ' A slope of zero or less marks the channel as uncalibrated, and the raw count is
                ' then used as is. For example, with slope 0.01 and intercept -2, raw 500 gives 3
                ' lb and raw 150 gives -0.5, which is clamped to 0. Pressure is not clamped.
                If ThrustSlope > 0 Then 'if not calibrated dont change anything
                    T = lastThrust * ThrustSlope + ThrustYIntercept
                    If T < 0 Then T = 0 'get rid of noise
                Else
                    T = lastThrust
                End If

                If PressureSlope > 0 Then
                    P = lastPressure * PressureSlope + PressureYIntercept
                Else
                    P = lastPressure
                End If
                If Logging Then

                    ' The metric conversion is applied only to the logged points. The bar view
                    ' receives T unconverted.
                    If Metric Then
                        T = T * NewtonsPerPound
                    End If
                    ZG1.GraphPane.CurveList.Item("Thrust").AddPoint(LogTime, T)
                    If LogPressure.Checked Then
                        ZG1.GraphPane.CurveList.Item("Pressure").AddPoint(LogTime, P)
                    Else
                        ZG1.GraphPane.CurveList.Item("Pressure").AddPoint(LogTime, 0)
                    End If
                    ' The X value advances by a fixed TimeIncrement per packet, so time comes from
                    ' the sample count and not from a clock.
                    LogTime = LogTime + TimeIncrement

                    ' samplesSinceRedraw is shared with the live bar view. Points are added on every
                    ' sample, but the graph is redrawn only on every 102nd sample to keep up with the
                    ' data rate.
                    If samplesSinceRedraw > 100 Then
                        ZG1.AxisChange()
                        ZG1.Refresh()
                        samplesSinceRedraw = 0
                    Else
                        samplesSinceRedraw = samplesSinceRedraw + 1
                    End If


                Else

                    ' Each bar curve holds a single point, created in ConfigBarGraph, and its Y
                    ' value is overwritten in place.
                    ZGBar.GraphPane.CurveList.Item("Thrust").Points(0).Y = T

                    If LogPressure.Checked Then
                        ZGBar.GraphPane.CurveList.Item("Pressure").Points(0).Y = P
                    Else
                        ZGBar.GraphPane.CurveList.Item("Pressure").Points(0).Y = 0
                    End If


                    txt_12Volt.Text = V12.ToString("f1")
                    ' The bar view redraws on every 27th sample. It shares the counter with the
                    ' logging view, so switching modes carries the count over.
                    If samplesSinceRedraw > 25 Then
                        barthrust.Value = T
                        If LogPressure.Checked Then
                            barpressure.Value = P
                        Else
                            barpressure.Value = 0
                        End If
                        ZGBar.AxisChange()
                        ZGBar.Refresh()

                        samplesSinceRedraw = 0
                    Else
                        samplesSinceRedraw = samplesSinceRedraw + 1
                    End If
                End If


            Catch
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Builds the logging chart with three named curves: thrust on the left axis, pressure on Y2,
    ''' and WRASP markers. Other code finds these curves by their labels.
    ''' </summary>
    Private Sub ConfigGraph()
        'dim's
        Dim pane As GraphPane = ZG1.GraphPane
        Dim thrustCurve As New PointPairList
        Dim pressureCurve As New PointPairList
        Dim wraspCurve As New PointPairList
        Try
            'Initialize
            With pane

                .Title.Text = "Thrust Curve"
                .XAxis.Title.Text = "Seconds"
                .YAxis.Title.Text = "Thrust (lb.)"
                .Y2Axis.Title.Text = "Pressure (PSI)"

                .XAxis.Scale.Min = 0
                ' A very small grace keeps the X axis ending at the last sample instead of padding
                ' past it.
                .XAxis.Scale.MaxGrace = 0.001
                'YAxis = Thrust
                .YAxis.Scale.Min = 0
                'Y2Axis = Pressure
                .Y2Axis.Scale.Min = 0

                .YAxis.MajorTic.IsOpposite = False
                .YAxis.MinorTic.IsOpposite = False
                .XAxis.MinorTic.IsOpposite = False
                .XAxis.MajorTic.IsOpposite = False
                .Y2Axis.IsVisible = True
                .Y2Axis.Scale.FontSpec.FontColor = Color.Blue
                .Y2Axis.Title.FontSpec.FontColor = Color.Blue

                .Y2Axis.MajorTic.IsOpposite = False
                .Y2Axis.MinorTic.IsOpposite = False
                .YAxis.Scale.FontSpec.FontColor = Color.Red
                .YAxis.Title.FontSpec.FontColor = Color.Red
                .YAxis.MajorGrid.IsVisible = True
                .YAxis.MinorGrid.IsVisible = True
                .Y2Axis.Scale.Align = AlignP.Inside
                .Legend.Position = LegendPos.InsideTopRight
                .Legend.FontSpec.Size = 7.5
            End With
            Dim myCurve As LineItem
            myCurve = pane.AddCurve("Thrust", thrustCurve, Color.Red, SymbolType.None)
            ' The thrust curve can gain many points per run, and optimized drawing keeps the
            ' 102-sample refreshes fast.
            myCurve.Line.IsOptimizedDraw = True

            myCurve = pane.AddCurve("Pressure", pressureCurve, Color.Blue, SymbolType.None)
            myCurve.IsY2Axis = True

            myCurve = pane.AddCurve("WRASP", wraspCurve, Color.DarkRed, SymbolType.XCross)
            ' Hides the WRASP curve from the legend while still plotting its marks.
            myCurve.Label.IsVisible = False


            ZG1.AxisChange()

            ZG1.Invalidate()

        Catch e As Exception
            MsgBox("Error in ConfigGraph")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the live bar display: one bar each for thrust and pressure, with large fonts for
    ''' reading at a distance.
    ''' </summary>
    Private Sub ConfigBarGraph()

        'dim's
        Dim pane As GraphPane = ZGBar.GraphPane

        'Initialize

        pane.YAxis.Title.Text = "LB"
        pane.YAxis.Title.FontSpec.Size = 30
        pane.YAxis.Title.Gap = 0
        pane.Y2Axis.Title.Text = "PSI"
        pane.Y2Axis.Title.FontSpec.Size = 30
        pane.Y2Axis.IsVisible = True


        pane.Y2Axis.Title.Gap = 0
        pane.YAxis.MajorTic.Size = 10
        pane.YAxis.MinorTic.Size = 6
        pane.Y2Axis.MajorTic.Size = 10
        pane.Y2Axis.MinorTic.Size = 6

        pane.XAxis.Title.IsVisible = False
        pane.Title.Text = "  "
        pane.Title.FontSpec.Size = 35
        pane.Legend.IsVisible = False

        pane.XAxis.Type = AxisType.Text


        'YAxis = Thrust
        pane.YAxis.Scale.Min = 0
        pane.Y2Axis.Scale.Min = 0
        ' Fixes the thrust axis at the high calibration value, so a full-scale reading fills the
        ' bar. For example, ValueT1 = 50 gives an axis of 0 to 50. Zero or less falls back to 10.
        If CDbl(ValueT1.Value) > 0 Then
            pane.YAxis.Scale.Max = ValueT1.Value
            pane.YAxis.Scale.MaxAuto = False
        Else
            pane.YAxis.Scale.Max = 10
            pane.YAxis.Scale.MaxAuto = False
        End If

        'Y2Axis = Pressure


        If CDbl(ValueP1.Value) > 0 Then
            pane.Y2Axis.Scale.Max = ValueP1.Value
            pane.Y2Axis.Scale.MaxAuto = False
        Else
            pane.Y2Axis.Scale.Max = 10
            pane.Y2Axis.Scale.MaxAuto = False
        End If

        Dim curve1 As BarItem
        Dim curve2 As BarItem
        ' Each bar array holds a single element, starting at zero, which the data handler later
        ' overwrites.
        Dim x(0), y(0) As Double
        x(0) = 0
        y(0) = 0

        curve1 = pane.AddBar("Thrust", x, Nothing, Color.Red)
        curve1.Bar.Fill = New Fill(Color.Red)
        curve2 = pane.AddBar("Pressure", y, Nothing, Color.Blue)
        curve2.Bar.Fill = New Fill(Color.Blue)
        curve2.IsY2Axis = True
        pane.XAxis.MajorTic.IsBetweenLabels = True

        pane.Y2Axis.MajorTic.IsOpposite = False
        pane.YAxis.MajorTic.IsOpposite = False
        pane.YAxis.MinorTic.IsOpposite = False
        pane.Y2Axis.MinorTic.IsOpposite = False
        pane.YAxis.Scale.FontSpec.Size = 25
        pane.Y2Axis.Scale.FontSpec.Size = 25

        ZGBar.AxisChange()


    End Sub

    ''' <summary>
    ''' Used while no device is connected, so neither logging nor calibration can start.
    ''' </summary>
    Private Sub DisableAllButtons()
        btnStartLogging.Enabled = False
        btnStopLogging.Enabled = False
        DisableCalibrateButtons()

    End Sub
    Private Sub DisableCalibrateButtons()
        btnCalibrateP.Enabled = False
        btnCalibrateT.Enabled = False
        btnCalibrateT1.Enabled = False
    End Sub
    Private Sub EnableCalibrateButtons()
        btnCalibrateP.Enabled = True
        btnCalibrateT.Enabled = True
        btnCalibrateT1.Enabled = True
    End Sub
    ''' <summary>
    ''' Logging can start only after thrust has been calibrated (ThrustSlope &gt; 0). Stop stays
    ''' disabled until logging begins.
    ''' </summary>
    Private Sub EnableAllButtons()
        If ThrustSlope > 0 Then
            btnStartLogging.Enabled = True
            btnStopLogging.Enabled = False
        End If
        EnableCalibrateButtons()
    End Sub

    ''' <summary>
    ''' FileDirty is cleared whether or not the user saves, so a later call does not ask again about
    ''' the same data.
    ''' </summary>
    Private Sub AskToSaveData()
        If FileDirty Then
            Dim result As MsgBoxResult = MsgBox("Do you wish to save the current data?", _
                                    MsgBoxStyle.YesNo, "Data has Changed.")
            If result = MsgBoxResult.Yes Then
                'User chose Yes.
                SaveFile()

            End If
        End If
        FileDirty = False

    End Sub

    ''' <summary>
    ''' Leaves WRASP mode by clearing the flag and hiding both the marker curve and the button that
    ''' completes it.
    ''' </summary>
    Private Sub TurnoffWrasp()
        DoingWrasp = False
        ZG1.GraphPane.CurveList.Item("Wrasp").IsVisible = False
        btn_WraspDone.Visible = False


    End Sub

    ''' <summary>
    ''' Returns the folder for file dialogs. An empty CurrentPath, or a path that cannot be created,
    ''' falls back to BRINERA under My Documents. The fallback is returned without checking that it
    ''' exists.
    ''' </summary>
    Private Function SetCurrentPath() As String
        Dim DataFilePath As String = CurrentPath
        ' An empty saved path falls back to BRINERA under My Documents.
        If Len(CurrentPath) < 1 Then
            DataFilePath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BRINERA"

        End If
        If Not System.IO.Directory.Exists(DataFilePath) Then
            ' Create the directory if it does not exist.
            Try
                System.IO.Directory.CreateDirectory(DataFilePath)
            Catch
                DataFilePath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BRINERA"
            End Try

        End If
        Return DataFilePath

    End Function
    ''' <summary>
    ''' Offers to save first, so loading a file does not silently discard unsaved data.
    ''' </summary>
    Private Sub OpenFileMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFileMenuItem.Click
        AskToSaveData()

        OpenFileDialog1.InitialDirectory = SetCurrentPath()

        OpenFileDialog1.FileName = ""
        ' Lists both lower- and upper-case extensions so matching files appear either way.
        OpenFileDialog1.Filter = "MTD1 Files|*.mtd1;*.MTD1"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            OpenFileFromPath(OpenFileDialog1.FileName)
        End If
        ' Rescales and repaints even when the dialog is cancelled.
        ZG1.AxisChange()
        ZG1.Invalidate()

    End Sub

End Class
