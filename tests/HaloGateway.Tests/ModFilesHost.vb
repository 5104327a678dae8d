' Starts the stand-in of the mod file host in this process and points the web requests at it,
' as http_proxy does for the program.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ModFilesHost
    Public Shared ReadOnly Port As Integer = StartStandIn()

    ' A port on 127.0.0.1 that nothing listens on.
    Public Shared Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Private Shared Function StartStandIn() As Integer
        Dim freePort As Integer = ModFilesHost.FreePort()
        Dim host As New Threading.Thread(Sub() ModFiles.Program.Main(New String() {freePort.ToString()}))
        host.IsBackground = True
        host.Start()
        For tries As Integer = 1 To 50
            Try
                Using New Sockets.TcpClient("127.0.0.1", freePort)
                End Using
                Exit For
            Catch ex As Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & freePort)
        Return freePort
    End Function

    ' The bytes that the stand-in holds under a path of the host.
    Public Shared Function Bytes(ByVal hostPath As String) As Byte()
        Return File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files", hostPath))
    End Function

    ' Runs an action that opens modal boxes: presses OK in each box (or closes it) and gives their captions.
    Public Shared Function AnswerBoxes(ByVal action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Dim ticker As New Timer With {.Interval = 100}
        AddHandler ticker.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                        captions.Add(box.Text)
                                        Dim ok As Button = AllControls(box).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "OK")
                                        If ok IsNot Nothing Then ok.PerformClick() Else box.Close()
                                    Next
                                End Sub
        ticker.Start()
        Try
            action()
        Finally
            ticker.Dispose()
        End Try
        Return captions
    End Function

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) New Control() {c}.Concat(AllControls(c)))
    End Function
End Class
