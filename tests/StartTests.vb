''' <summary>The window as it starts, run before every other test.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheNamedFileAndRestoresSettings()
        Dim m As BRINERA.Main = Main
        ' Started with the burn file, the window must show its title and 800 points. It must also
        ' have the saved settings: 100 and 2100 counts for 50 lb, 1000 PSI, pressure logging off,
        ' position 10, 20.
        UI(Sub()
               Assert.Equal("Thrust Curve" & vbCrLf & "burn", m.ZG1.GraphPane.Title.Text)
               Assert.Equal(800, m.ZG1.GraphPane.CurveList("Thrust").NPts)
               Assert.Equal(50.0, CDbl(m.ValueT1.Value))
               Assert.Equal(100, m.ZeroOffsetT.Value)
               Assert.Equal(2100, m.OffsetT.Value)
               Assert.Equal(1000.0, CDbl(m.ValueP1.Value))
               Assert.False(m.LogPressure.Checked)
               Assert.Equal(New Point(10, 20), m.Location)
           End Sub)
    End Sub
End Class
