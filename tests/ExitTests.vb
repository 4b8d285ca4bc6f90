''' <summary>Closing the window, run after every other test.</summary>
Public Class ExitTests

    <Fact>
    Public Sub ExitSavesTheSettings()
        Dim m As BRINERA.Main = Main
        ' ValueT1 is expected back as ThrustHighValue and the box as LogPressure; both differ from
        ' what App saved (50, False), so the asserts pass only if exiting wrote them.
        UI(Sub()
               m.ValueT1.Value = 60
               m.LogPressure.Checked = True
           End Sub)
        ClickLater(m.ExitToolStripMenuItem)
        Do Until m.IsDisposed
            ' Changed data is not kept.
            Try
                If UI(Function() OpenDialog("No")) Then Answer("No")
            Catch ex As InvalidOperationException
            End Try
            Thread.Sleep(100)
        Loop
        With BRINERA.My.MySettings.Default
            ' Reload rereads the stored settings, so the asserts check what was saved.
            .Reload()
            Assert.Equal(60.0, .ThrustHighValue)
            Assert.True(.LogPressure)
            Assert.Equal(Dir, .CurrentPath)
        End With
    End Sub
End Class
