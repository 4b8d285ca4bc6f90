' Lets the main form open, record, save and calibrate motor thrust and pressure data held in the
' ZG1 graph's "Thrust", "Pressure" and "Wrasp" curves. Opening a file clears the graph and has
' ReadXMLFile append points and restore form fields. Saving goes the other way: SaveData builds a
' ThrustPressure list from the curves and WriteXMLFile writes it as XML. Stopping a recording
' saves a raw copy, then trims and analyses the curve. The calibration handlers average five
' sensor samples and turn zero and span readings into a slope and intercept; all of these share
' the form's flag fields FileDirty, Trimmed, Analysed and Logging.
Imports System.Threading
Imports System.IO
Imports System.Xml


Partial Public Class Main
  Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' Zoom is reset and every curve emptied before reading, because ReadXMLFile only appends points;
  ''' without this a loaded file would be mixed with the previous data.
  ''' </summary>
  Private Sub OpenFileFromPath(ByVal fname As String)
    ZG1.GraphPane.ZoomStack.PopAll(ZG1.GraphPane)
    For Each mycurve In ZG1.GraphPane.CurveList
      mycurve.Clear()

    Next
    TurnoffWrasp()
    ClearResults()
    ' A failure while opening or parsing is reported, leaving the graph empty or holding the
    ' points read so far.
    Try

      Using outfile As FileStream = New FileStream(fname, FileMode.Open, FileAccess.Read)
      ' The trim item is shown before reading; ReadXMLFile hides it again when the file's Trimmed
      ' element is True.
      TrimToolStripMenuItem.Visible = True
      TrimToolStripMenuItem.Enabled = True
      ' Points are added to the ZG1 curves looked up by name, so the graph must already contain
      ' curves called "Thrust", "Pressure" and "Wrasp".
      ReadXMLFile(outfile, ZG1.GraphPane)
      DisplaySelectedCurve()
      AddSubTitle(Path.GetFileNameWithoutExtension(fname))
      ' Remembered so that SaveFile's dialog opens in the folder of the last opened file.
      CurrentPath = Path.GetDirectoryName(fname)
      End Using
    Catch
      MsgBox("There was a problem opening " & fname, MsgBoxStyle.Critical)
    End Try
    ' Runs on failure too, so the axes rescale to whatever points were read before the error.
    ZG1.AxisChange()
    ZG1.Invalidate()
  End Sub
  Private Sub AddSubTitle(ByVal title As String)
    ' The first title line is fixed and the second holds the name; an empty string, as passed when
    ' recording starts, leaves only the fixed line visible.
    ZG1.GraphPane.Title.Text = "Thrust Curve" & vbCrLf & title
    ZG1.Invalidate()
  End Sub




  ''' <summary>
  ''' Zero calibration for pressure: lastPressure is sampled five times 100 ms apart, which blocks
  ''' the form for about half a second. For example, readings 100, 102, 101, 99 and 98 sum to 500,
  ''' giving a zero offset of 100.
  ''' </summary>
  Private Sub btnCalibrateP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalibrateP.Click
    Dim i As Integer
    Dim sum As Integer
    For i = 1 To 5
      sum += lastPressure
      Thread.Sleep(100)
    Next
    ' The bar graph's pressure axis tops out at the known calibration value.
    ZGBar.GraphPane.Y2Axis.Scale.Max = ValueP1.Value
    ZGBar.Invalidate()
    ZeroOffsetP.Value = sum / 5
    CalcPresSlopeIntercept()
  End Sub
  ''' <summary>
  ''' Unlike the thrust span handler, this one takes no samples: it uses OffsetP as it stands and
  ''' only rescales and recomputes.
  ''' </summary>
  Private Sub btnCalibrateP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalibrateP1.Click
    ZGBar.GraphPane.Y2Axis.Scale.Max = ValueP1.Value
    ZGBar.Invalidate()
    CalcPresSlopeIntercept()
  End Sub


  Private Sub btnCalibrateT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalibrateT.Click
    Dim i As Integer
    Dim sum As Integer
    For i = 1 To 5
      sum += lastThrust
      Thread.Sleep(100)
    Next
    ZeroOffsetT.Value = sum / 5
    CalcThrustSlopeIntercept()
  End Sub

  ''' <summary>
  ''' Span calibration for thrust: five samples are averaged while the known load ValueT1 is
  ''' applied.
  ''' </summary>
  Private Sub btnCalibrateT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalibrateT1.Click
    Dim i As Integer
    Dim sum As Integer
    For i = 1 To 5
      sum += lastThrust
      Thread.Sleep(100)
    Next
    OffsetT.Value = sum / 5
    ' OffsetT is already updated when the warning appears. Choosing Cancel skips
    ' CalcThrustSlopeIntercept, so the previous slope and intercept stay in force.
    If CInt(OffsetT.Value) >= 4093 Then
      Dim resp As Integer = MsgBox("The combination of this load cell and the internal amplifier is at or near the maximum. " & vbCrLf & "It is recomended that a slightly smaller load should be used for calibration." & vbCrLf & vbCrLf & "Press OK to continue with calibration or Cancel to abort calibration.", MsgBoxStyle.OkCancel, "Warning")
      If resp = MsgBoxResult.Cancel Then
        Exit Sub
      End If
    End If
    ZGBar.GraphPane.YAxis.Scale.Max = ValueT1.Value
    CalcThrustSlopeIntercept()
  End Sub

  Private Sub btnStartLogging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartLogging.Click

    Dim pi As New PropellantInfo
    Dim dlgResult As New System.Windows.Forms.DialogResult

    ' The button toggles between Start and Abort, and the two states are told apart only by its
    ' caption text.
    If btnStartLogging.Text <> "Abort" Then


      ' The user is asked to save before the curves are cleared below, since clearing discards the
      ' current recording.
      AskToSaveData()
      ClearResults()
      TurnoffWrasp()
      AddSubTitle("")
      ZG1.GraphPane.GraphObjList.Clear()

      dlgResult = pi.ShowDialog()

      ' Propellant details are stored only on OK. On Cancel the previous values are kept and
      ' recording still starts.
      If dlgResult = System.Windows.Forms.DialogResult.OK Then
        KeepPropellantInfo(pi)
      End If


      LogTime = 0
      For Each mycurve In ZG1.GraphPane.CurveList
        mycurve.Clear()
      Next
      ZG1.GraphPane.ZoomStack.PopAll(ZG1.GraphPane)
      FileDirty = True
      btnStartLogging.Text = "Abort"
      Logging = True
      BeginTime = Now
      btnStopLogging.Enabled = True
      DisableCalibrateButtons()

    Else

      ' In the Abort branch the points captured so far stay on the graph, and no raw file is
      ' written.
      FileDirty = False
      btnStartLogging.Text = "Start Recording"
      Logging = False

      btnStopLogging.Enabled = False
      EnableCalibrateButtons()
    End If

  End Sub

  ''' <summary>
  ''' Copies the dialog's controls into the form fields that WriteXMLFile writes under MotorData.
  ''' </summary>
  Private Sub KeepPropellantInfo(ByVal pi As PropellantInfo)
    PropellantName = pi.txt_propellant.Text
    CaseDiameter = pi.cmb_Case.Text
    NozzleThroatDia = pi.ThroatDia.Value
    ExitDiameter = pi.ExitDia.Value
    GrainCount = pi.Grains.Value
    Notes = pi.Comments.Text
  End Sub

  Private Sub btnStopLogging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopLogging.Click

    Logging = False

    EndTime = Now

    ' The Thrust curve's length is saved as the file's Count.
    PointCnt = ZG1.GraphPane.CurveList.Item("Thrust").NPts

    Dim dn As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\BRINERA\RAW\"
    Dim di As DirectoryInfo = New DirectoryInfo(dn)
    If Not di.Exists Then
      di.Create()
    End If
    ' The file name is a timestamp precise to the minute. Because SaveData uses FileMode.Create, a
    ' second stop within the same minute replaces the earlier raw file.
    dn = dn & DateTime.Now.ToString("dd-MMM-yy HHmm") & "-Raw.MTD1"
    ' Both flags are cleared before saving so the raw file records the data as untrimmed and
    ' unanalysed; TrimCurve and AnalyseCurve run only after it is written.
    Trimmed = False
    Analysed = False
    SaveData(dn)



    btnStartLogging.Enabled = True
    btnStartLogging.Text = "Start Recording"
    btnStopLogging.Enabled = False

    EnableCalibrateButtons()

    TrimCurve()
    AnalyseCurve()


  End Sub
  Public Sub SaveFile()
    SaveFileDialog1.InitialDirectory = CurrentPath
    SaveFileDialog1.DefaultExt = "MTD1"
    SaveFileDialog1.AddExtension = True
    SaveFileDialog1.Filter = "MDT Files (*.MTD1)|*.MTD1"
    ' The suggested name comes from the last opened file, not the last saved one.
    SaveFileDialog1.FileName = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
    If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
      SaveData(SaveFileDialog1.FileName)
      ' FileDirty and the title change only when the dialog returns OK.
      FileDirty = False
      AddSubTitle(Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName))
      CurrentPath = Path.GetDirectoryName(SaveFileDialog1.FileName)
    End If
  End Sub

  ''' <summary>
  ''' Each Thrust point at index i is paired with the Pressure point at the same index. A non-empty
  ''' Pressure curve therefore needs at least as many points as Thrust; an empty one leaves Pressure
  ''' at 0 in every entry.
  ''' </summary>
  Public Sub SaveData(ByVal filename As String)
    Dim ThrustPressureList As New System.Collections.Generic.List(Of ThrustPressure)
    Dim outfile As FileStream = New FileStream(filename, FileMode.Create)
    Dim blnPressurePlotted As Boolean = False
    If ZG1.GraphPane.CurveList("Pressure").NPts > 0 Then
      blnPressurePlotted = True
    End If
    For i As Integer = 0 To ZG1.GraphPane.CurveList.Item("Thrust").NPts - 1 Step 1
      Dim TP As ThrustPressure
      TP.time = ZG1.GraphPane.CurveList.Item("Thrust").Points.Item(i).X
      TP.Thrust = ZG1.GraphPane.CurveList.Item("Thrust").Points.Item(i).Y
      If blnPressurePlotted Then
        TP.Pressure = ZG1.GraphPane.CurveList.Item("Pressure").Points.Item(i).Y
      End If
      ThrustPressureList.Add(TP)

    Next

    WriteXMLFile(outfile, ThrustPressureList)
    outfile.Close()

  End Sub
  Private Sub SaveFileMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileMenuItem.Click
    SaveFile()
  End Sub

  ''' <summary>
  ''' The file has a Document root holding FileVersion and MotorData. MotorData holds the motor
  ''' fields, summary values to two decimals, the flags and times, one Item per point to three
  ''' decimals, and optional Wrasp data. Element names must match ReadXMLFile's Case labels exactly,
  ''' including "Impuse".
  ''' </summary>
  Public Function WriteXMLFile(ByVal stream As FileStream, ByVal points As List(Of ThrustPressure)) As Boolean
    Dim myXmlTextWriter As New Xml.XmlTextWriter(stream, Nothing)
    Dim FileVersion As Integer = 1
    With (myXMLTextWriter)
      .Formatting = Formatting.Indented
      .WriteStartElement("Document")
      .WriteElementString("FileVersion", FileVersion.ToString)
      .WriteStartElement("MotorData")
      .WriteElementString("Propellant", PropellantName)
      .WriteElementString("CaseDiameter", CaseDiameter)
      .WriteElementString("NozzleThroatDiameter", NozzleThroatDia.ToString)
      .WriteElementString("ExitDiameter", ExitDiameter.ToString)
      .WriteElementString("Grains", GrainCount.ToString)
      .WriteElementString("Notes", Notes)

      .WriteElementString("MaxThrust", CSng(MaxThrust.Value).ToString("f2"))
      .WriteElementString("MaxPressure", CSng(MaxPressure.Value).ToString("f2"))
      .WriteElementString("AvgThrust", CSng(AvgThrust.Value).ToString("f2"))
      .WriteElementString("AvgPressure", CSng(AvgPressure.Value).ToString("f2"))
      .WriteElementString("BurnTime", CSng(BurnTime.Value).ToString("f2"))
      .WriteElementString("Impuse", CSng(Impulse.Value).ToString("f2"))
      .WriteElementString("MotorClass", MotorClass.Text)
      .WriteElementString("Trimmed", Trimmed.ToString)
      .WriteElementString("Analysed", Analysed.ToString)
      .WriteElementString("SelectedAvgThrust", SelectedAvg.Thrust.ToString("f2"))
      .WriteElementString("SelectedAvgPressure", SelectedAvg.Pressure.ToString("f2"))
      .WriteElementString("SelectedAvgStartTime", SelectedAvgStartTime.ToString("f2"))
      .WriteElementString("SelectedAvgEndTime", SelectedAvgEndTime.ToString("f2"))


      ' Booleans are written as Boolean.ToString text, which ReadXMLFile converts back to Boolean.
      .WriteElementString("Metric", Metric.ToString)

      ' StartTime, EndTime and Count hold only the time of day and the point count; ReadXMLFile
      ' has no Case for them, so they are not restored on load.
      .WriteElementString("StartTime", BeginTime.ToString("H:mm:ss.ffff"))
      .WriteElementString("EndTime", EndTime.ToString("H:mm:ss.ffff"))
      .WriteElementString("Count", PointCnt.ToString)

      For Each p As ThrustPressure In points
        .WriteStartElement("Item")

        .WriteElementString("Time", p.time.ToString("f3"))
        .WriteElementString("Thrust", p.Thrust.ToString("f3"))
        .WriteElementString("Pressure", p.Pressure.ToString("f3"))


        .WriteEndElement()
      Next
      ' The Wrasp block is written only when WraspInfo holds points, and its thrust values keep
      ' four decimals.
      If WraspInfo.pts.Count > 0 Then
        .WriteElementString("MotorName", WraspInfo.MotorName)
        .WriteElementString("Diameter", WraspInfo.Diameter.ToString)
        .WriteElementString("Length", WraspInfo.Length.ToString)
        .WriteElementString("Delays", WraspInfo.Delays)
        .WriteElementString("PropellantWt", WraspInfo.PropelWt.ToString)
        .WriteElementString("TotalWt", WraspInfo.TotalWt.ToString)
        .WriteElementString("Manufacturer", WraspInfo.Manufacturer)
        For Each p As TimeThrust In WraspInfo.pts
          .WriteStartElement("WraspItem")
          .WriteElementString("Time", p.time.ToString("f3"))
          .WriteElementString("Thrust", p.thrust.ToString("f4"))
          .WriteEndElement()
        Next
      End If
      .WriteEndElement()


      .WriteEndElement()
    End With

    myXmlTextWriter.Close()


  End Function

  ''' <summary>
  ''' Only children of MotorData are interpreted, and unknown names are ignored. Text is converted
  ''' to numbers by implicit conversion, so a non-numeric value throws, and OpenFileFromPath reports
  ''' the error.
  ''' </summary>
  Public Function ReadXMLFile(ByVal stream As FileStream, ByVal pane As ZedGraph.GraphPane) As Boolean
    Dim myXmlDocument As New XmlDocument
    myXmlDocument.Load(stream)
    Dim time As Single
    Dim thrust As Single
    Dim Pres As Single
    Dim TimeWrasp As Single
    Dim ThrustWrasp As Single
    For Each firstnode As XmlNode In myXmlDocument.DocumentElement
      Select Case firstnode.Name
        Case "MotorData"
          For Each childnode As XmlNode In firstnode.ChildNodes
            Select Case childnode.Name
              Case "Item"
                ' time, thrust and Pres carry over between Items, so an Item missing an element
                ' reuses the previous Item's value. Each Item adds one point to both curves, which
                ' keeps them index-aligned for SaveData and LoadList.
                ExtractPTS(childnode, time, thrust, Pres)
                ZG1.GraphPane.CurveList.Item("Thrust").AddPoint(time, thrust)
                ZG1.GraphPane.CurveList.Item("Pressure").AddPoint(time, Pres)
              Case "Propellant"
                PropellantName = childnode.InnerText

              Case "CaseDiameter"
                CaseDiameter = childnode.InnerText

              Case "NozzleThroatDiameter"
                NozzleThroatDia = childnode.InnerText

              Case "ExitDiameter"
                ExitDiameter = childnode.InnerText

              Case "Grains"
                GrainCount = childnode.InnerText

              Case "MaxThrust"
                MaxThrust.Value = CSng(childnode.InnerText)
              Case "MaxPressure"
                MaxPressure.Value = CSng(childnode.InnerText)
              Case "AvgThrust"
                AvgThrust.Value = CSng(childnode.InnerText)
              Case "AvgPressure"
                AvgPressure.Value = CSng(childnode.InnerText)
              Case "BurnTime"
                BurnTime.Value = CSng(childnode.InnerText)
              Case "Impuse"
                Impulse.Value = CSng(childnode.InnerText)
              Case "MotorClass"
                MotorClass.Text = childnode.InnerText

              Case "Trimmed"
                Trimmed = childnode.InnerText
                ' An already trimmed file hides the trim item so trimming is not applied twice;
                ' the Analysed case below does the same for analysis.
                If Trimmed = True Then
                  TrimToolStripMenuItem.Visible = False
                Else
                  TrimToolStripMenuItem.Visible = True
                End If

              Case "Analysed"
                Analysed = childnode.InnerText
                If Analysed = True Then
                  AnalyzeToolStripMenuItem.Visible = False
                Else
                  AnalyzeToolStripMenuItem.Visible = True
                End If

              Case "Metric"
                Metric = childnode.InnerText
                ' Sets the unit check marks and switches the form's units to match the file.
                If Metric = True Then
                  NewtonsToolStripMenuItem.Checked = True
                  PoundsToolStripMenuItem.Checked = False
                  Call ChangetoMetric(Me)
                Else
                  NewtonsToolStripMenuItem.Checked = False
                  PoundsToolStripMenuItem.Checked = True
                  Call ChangetoEnglish(Me)
                End If
              Case "SelectedAvgThrust"
                SelectedAvg.Thrust = CDbl(childnode.InnerText)
              Case "SelectedAvgPressure"
                SelectedAvg.Pressure = CDbl(childnode.InnerText)
              Case "SelectedAvgStartTime"
                SelectedAvgStartTime = CSng(childnode.InnerText)
              Case "SelectedAvgEndTime"
                SelectedAvgEndTime = CSng(childnode.InnerText)
              Case "MotorName"
                WraspInfo.MotorName = childnode.InnerText
              Case "Diameter"
                WraspInfo.Diameter = CInt(childnode.InnerText)
              Case "Length"
                WraspInfo.Length = CInt(childnode.InnerText)
              Case "Delays"
                WraspInfo.Delays = childnode.InnerText
              Case "PropellantWt"
                WraspInfo.PropelWt = CSng(childnode.InnerText)
              Case "TotalWt"
                WraspInfo.TotalWt = CSng(childnode.InnerText)
              Case "Manufacturer"
                WraspInfo.Manufacturer = childnode.InnerText
              Case "WraspItem"
                ' As with Items, a WraspItem missing Time or Thrust reuses the value from the
                ' previous WraspItem.
                For Each sechild As XmlNode In childnode

                  Select Case sechild.Name
                    Case "Time"
                      TimeWrasp = sechild.InnerText
                    Case "Thrust"
                      ThrustWrasp = sechild.InnerText
                  End Select
                Next
                ' Only the curve receives these points; WraspInfo.pts, which WriteXMLFile checks,
                ' is not changed here.
                ZG1.GraphPane.CurveList.Item("Wrasp").AddPoint(TimeWrasp, ThrustWrasp)
              Case "Notes"
                Notes = childnode.InnerText
              Case Else

            End Select
          Next
        Case Else


      End Select
    Next
    ZG1.AxisChange()
    ZG1.Invalidate()
  End Function

  ''' <summary>
  ''' Only the ByRef values whose elements are present get overwritten, and other children are
  ''' skipped.
  ''' </summary>
  Public Sub ExtractPTS(ByVal childnode As Xml.XmlNode, ByRef time As Single, ByRef thrust As Single, ByRef Pres As Single)
    For Each child_child_node As XmlNode In childnode
      Select Case child_child_node.Name
        Case "Time"
          time = child_child_node.InnerText
        Case "Thrust"
          thrust = child_child_node.InnerText
        Case "Pressure"
          Pres = child_child_node.InnerText
        Case Else

      End Select
    Next
  End Sub

  ''' <summary>
  ''' Two-point linear fit: slope = known value / (span reading − zero reading), and intercept =
  ''' −slope × zero reading. For example, zero 200, span 1200 and value 50 give slope 0.05 and
  ''' intercept −10, so a reading of 700 maps to 25. Unless all three inputs are positive, the old
  ''' values are kept.
  ''' </summary>
  Public Sub CalcPresSlopeIntercept()
    If CInt(OffsetP.Value) > 0 And CInt(ZeroOffsetP.Value) > 0 And CSng(ValueP1.Value) > 0 Then
      PressureSlope = CSng(ValueP1.Value) / (CInt(OffsetP.Value) - CInt(ZeroOffsetP.Value))
      PressureYIntercept = -PressureSlope * CInt(ZeroOffsetP.Value)
    End If
  End Sub

  Public Sub CalcThrustSlopeIntercept()
    If CInt(OffsetT.Value) > 0 And CInt(ZeroOffsetT.Value) > 0 And CSng(ValueT1.Value) > 0 Then
      ' If the span and zero readings are equal, the Single division gives infinity rather than
      ' raising an error.
      ThrustSlope = CSng(ValueT1.Value) / (CInt(OffsetT.Value) - CInt(ZeroOffsetT.Value))
      ThrustYIntercept = -ThrustSlope * CInt(ZeroOffsetT.Value)
      ' All buttons are enabled only after a thrust calibration passes the guard.
      EnableAllButtons()
    End If

  End Sub

  Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Refills the list from the curves by index, so a Pressure curve shorter than Thrust throws
  ''' here.
  ''' </summary>
  Private Sub LoadList(ByRef l As List(Of ThrustPressure))
    l.Clear()
    For i As Integer = 0 To ZG1.GraphPane.CurveList.Item("Thrust").NPts - 1 Step 1
      Dim tr As ThrustPressure
      tr.time = ZG1.GraphPane.CurveList.Item("Thrust").Points.Item(i).X
      tr.Thrust = ZG1.GraphPane.CurveList.Item("Thrust").Points.Item(i).Y
      tr.Pressure = ZG1.GraphPane.CurveList.Item("Pressure").Points.Item(i).Y
      l.Add(tr)
    Next
  End Sub
  ''' <summary>
  ''' Any exception, including one from LoadList, shows the message and leaves Trimmed and the trim
  ''' menu item unchanged. The flags are set only after both processing steps succeed.
  ''' </summary>
  Private Sub TrimCurve()
    Dim l As New List(Of ThrustPressure)
    Try
      LoadList(l)
      AdjustforCaseandFuel(l)
      Crop(l)
      FileDirty = True
      Trimmed = True
      TrimToolStripMenuItem.Visible = False
      TrimToolStripMenuItem.Enabled = False
    Catch
      MsgBox("There was a problem analyzing this curve." & vbCrLf & _
             "If you believe burn to be good, please send the file to the author for analyisis.", MsgBoxStyle.Critical)
    End Try

  End Sub
End Class
