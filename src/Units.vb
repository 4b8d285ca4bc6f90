''' <summary>
''' Thrust captions of the main window in newtons or pounds; the data is not converted.
''' </summary>
Module Units

    Public Sub ChangetoMetric(ByVal f As Main)
        SetThrustCaptions(f, "N", "N", "N-s")
    End Sub

    Public Sub ChangetoEnglish(ByVal f As Main)
        SetThrustCaptions(f, "lb.", "LB", "lb-s")
    End Sub

    Private Sub SetThrustCaptions(ByVal f As Main, ByVal unit As String, ByVal barUnit As String, ByVal impulseUnit As String)
        f.ZG1.GraphPane.YAxis.Title.Text = "Thrust (" & unit & ")"
        f.ZGBar.GraphPane.YAxis.Title.Text = barUnit
        f.Label18.Text = unit
        f.Label19.Text = unit
        f.Label25.Text = impulseUnit
        f.ZG1.Invalidate()
        f.ZGBar.Invalidate()
    End Sub

End Module
