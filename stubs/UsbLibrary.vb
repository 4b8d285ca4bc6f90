' Stand-in for UsbLibrary, the library of the thrust logger (a USB HID device) that these machines
' lack. The file named by the environment variable HID_DEVICE_FILE is the plugged-in logger: while
' it exists the logger is present. Each line in it, those there already and those appended later,
' is one reading of four raw counts: thrust pressure supply temperature (e.g. "1200 350 3000 0").
Imports System.ComponentModel
Imports System.IO
Imports System.Threading

Namespace UsbLibrary

    Public Class DataRecievedEventArgs
        Inherits EventArgs
        Public data As Byte()

        Public Sub New(ByVal data As Byte())
            Me.data = data
        End Sub
    End Class

    Public Delegate Sub DataRecievedEventHandler(ByVal sender As Object, ByVal args As DataRecievedEventArgs)

    Public Class UsbHidPort
        Inherits Component

        Public Property VendorId As Integer
        Public Property ProductId As Integer

        Public Event OnSpecifiedDeviceArrived As EventHandler
        Public Event OnSpecifiedDeviceRemoved As EventHandler
        Public Event OnDeviceArrived As EventHandler
        Public Event OnDeviceRemoved As EventHandler
        Public Event OnDataSend As EventHandler
        Public Event OnDataRecieved As DataRecievedEventHandler

        Private window As SynchronizationContext
        Private watcher As Thread

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>Starts watching for the logger; arrival and removal are raised on the calling window's thread.</summary>
        Public Sub RegisterHandle(ByVal handle As IntPtr)
            window = SynchronizationContext.Current
            If watcher Is Nothing Then
                watcher = New Thread(AddressOf Watch)
                watcher.IsBackground = True
                watcher.Start()
            End If
        End Sub

        ''' <summary>The real library finds device changes in the window's messages; here the watcher sees the file come and go.</summary>
        Public Sub ParseMessages(ByRef m As Message)
        End Sub

        Private Sub Watch()
            Dim path As String = Environment.GetEnvironmentVariable("HID_DEVICE_FILE")
            If String.IsNullOrEmpty(path) Then Return
            Dim present As Boolean = False
            Dim position As Long
            Dim pending As String = ""
            Do
                If File.Exists(path) <> present Then
                    present = Not present
                    position = 0
                    pending = ""
                    If present Then
                        window.Post(Sub() RaiseEvent OnSpecifiedDeviceArrived(Me, EventArgs.Empty), Nothing)
                    Else
                        window.Post(Sub() RaiseEvent OnSpecifiedDeviceRemoved(Me, EventArgs.Empty), Nothing)
                    End If
                End If
                If present Then
                    Try
                        Using fs As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                            fs.Seek(position, SeekOrigin.Begin)
                            pending &= New StreamReader(fs).ReadToEnd()
                            position = fs.Position
                        End Using
                    Catch ex As IOException
                    End Try
                    Dim lines As String() = pending.Split(ControlChars.Lf)
                    pending = lines(lines.Length - 1)
                    For i As Integer = 0 To lines.Length - 2
                        Dim counts As String() = lines(i).Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries)
                        If counts.Length >= 4 Then
                            ' Byte 0 is the report id, then each count low byte first.
                            Dim report(8) As Byte
                            For c As Integer = 0 To 3
                                Dim n As Integer = CInt(Val(counts(c)))
                                report(1 + 2 * c) = CByte(n And &HFF)
                                report(2 + 2 * c) = CByte((n >> 8) And &HFF)
                            Next
                            RaiseEvent OnDataRecieved(Me, New DataRecievedEventArgs(report))
                            ' The logger sends 200 readings a second.
                            Thread.Sleep(5)
                        End If
                    Next
                End If
                Thread.Sleep(50)
            Loop
        End Sub
    End Class

End Namespace
