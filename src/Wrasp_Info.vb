''' <summary>
''' Collects a motor's header fields in a dialog and writes them, together with the points of Main's
''' "Wrasp" graph curve, to a chosen .eng text file. On load, the fields are filled from
''' Main.WraspInfo, falling back to Main's motor class text and case diameter, and the thrust scale
''' is chosen from Main.Metric. OK checks the entries with TestAllEntries, then copies the fields
''' and curve points into Main.WraspInfo before SaveData runs. SaveData reads only Main.WraspInfo,
''' so that copy must come first. Every close hides the Wrasp curve.
''' </summary>
Public Class Wrasp_Info
    ''' <summary>
    ''' Multiplies each thrust value on save; Load sets it to 1 when Main.Metric is true, otherwise
    ''' to Main.NewtonsPerPound.
    ''' </summary>
    Dim conversionFactor As Single = 1

    ''' <summary>
    ''' Returns False if any of the three text boxes is empty after trimming or any of the four
    ''' numeric controls is exactly zero.
    ''' </summary>
    Private Function TestAllEntries() As Boolean
        Dim rtn As Boolean = True

        If Len(Trim(txt_MotorName.Text)) = 0 _
        Or Len(Trim(txt_Delays.Text)) = 0 _
        Or Len(Trim(txt_Manufacturer.Text)) = 0 Then rtn = False
        If (Length.Value = 0) _
        Or (Diameter.Value = 0) _
        Or (PropelWt.Value = 0) _
        Or (TotalWt.Value = 0) Then rtn = False

        Return rtn
    End Function
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If TestAllEntries() Then
            Dim sfd As New SaveFileDialog

            With Main
                .WraspInfo.MotorName = txt_MotorName.Text
                .WraspInfo.Delays = txt_Delays.Text
                .WraspInfo.Manufacturer = txt_Manufacturer.Text
                .WraspInfo.Diameter = Diameter.Value
                .WraspInfo.Length = Length.Value
                .WraspInfo.PropelWt = PropelWt.Value
                .WraspInfo.TotalWt = TotalWt.Value

                ' add thrust info from the pointpairlist.
                If .WraspInfo.pts.Count > 0 Then .WraspInfo.pts.Clear()
                Dim data As List(Of ZedGraph.PointPair) = Main.ZG1.GraphPane.CurveList("Wrasp").Points
                Dim p As Main.TimeThrust
                For Each pp As ZedGraph.PointPair In data
                    ' Relies on a conversion from PointPair to PointF; X is taken as time and Y as
                    ' thrust.
                    Dim ptf As PointF = pp
                    p.time = ptf.X
                    p.thrust = ptf.Y
                    .WraspInfo.pts.Add(p)
                Next
                'open a file dialog and allow saving.
                sfd.InitialDirectory = Main.CurrentPath
                sfd.DefaultExt = "eng"
                sfd.AddExtension = True
                sfd.Filter = "ENG Files (*.eng)|*.eng"
                Dim s As DialogResult
                s = sfd.ShowDialog()
                If s = DialogResult.OK Then
                    SaveData(sfd.FileName)
                End If
                ' The dialog closes whether the save dialog was confirmed or cancelled.
                Me.Close()
            End With

        Else
            MsgBox("Please make sure you have entered infomation in all boxes.")
        End If
    End Sub
    Sub SaveData(ByVal filename As String)

        ' FileMode.Create replaces any existing file of that name.
        Dim fp As New IO.FileStream(filename, IO.FileMode.Create)
        Dim sw As New IO.StreamWriter(fp)
        Dim invariant As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

        'we now write the info
        With Main
            ' The header is one space-separated line: name, diameter, length, delays, propellant
            ' and total weight to 4 decimals, then manufacturer. Numbers take a decimal point in
            ' any locale.
            sw.WriteLine(.WraspInfo.MotorName & " " & .WraspInfo.Diameter.ToString & " " & .WraspInfo.Length.ToString & " " & _
            .WraspInfo.Delays & " " & .WraspInfo.PropelWt.ToString("f4", invariant) & " " & .WraspInfo.TotalWt.ToString("f4", invariant) & " " & .WraspInfo.Manufacturer)
            For x As Integer = 0 To .WraspInfo.pts.Count - 1
                ' Each point line holds the time to 3 decimals, two spaces, then the scaled thrust
                ' to 4 decimals; for example, time 0.5 and thrust 10 with a factor of 1 give
                ' "0.500  10.0000".
                sw.WriteLine(.WraspInfo.pts(x).time.ToString("f3", invariant) & "  " & (.WraspInfo.pts(x).thrust * conversionFactor).ToString("f4", invariant))
            Next
        End With
        sw.Flush()
        fp.Close()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after OK, Cancel or any other close, so the curve is hidden in every case.
    ''' </summary>
    Private Sub Wrasp_Info_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '  clear the data from the graph:
        With Main
            .ZG1.GraphPane.CurveList("Wrasp").IsVisible = False
            .ZG1.Invalidate()
        End With
    End Sub

    Private Sub Wrasp_Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Main
            If Len(.WraspInfo.MotorName) > 0 Then
                txt_MotorName.Text = .WraspInfo.MotorName
            Else
                txt_MotorName.Text = Main.MotorClass.Text
            End If

            txt_Delays.Text = .WraspInfo.Delays
            txt_Manufacturer.Text = .WraspInfo.Manufacturer
            ' A stored diameter of zero or less counts as unset and is replaced by
            ' Main.CaseDiameter.
            If .WraspInfo.Diameter > 0 Then
                Diameter.Value = .WraspInfo.Diameter
            Else
                Diameter.Value = Main.CaseDiameter
            End If
            Length.Value = .WraspInfo.Length
            PropelWt.Value = .WraspInfo.PropelWt
            TotalWt.Value = .WraspInfo.TotalWt
            If Main.Metric Then
                conversionFactor = 1.0!
            Else
                conversionFactor = Main.NewtonsPerPound
            End If
        End With

    End Sub
End Class
