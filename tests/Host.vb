'the forms share one screen and one list of open forms, so the tests run one at a time
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' How the tests run the program: a working directory laid out as the start command lays it, the
' http_proxy setting pointed at this machine, and message boxes closed and read.
Public Module Host

    'the port that http_proxy names; a test listens on it when it wants the internet to answer
    Public ReadOnly ProxyPort As Integer

    Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        ProxyPort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & ProxyPort & "/")
    End Sub

    'a fresh working directory with the stand-ins of stubs/, made the current one
    Public Sub NewWorkdir()
        Dim stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Dim dir As String = Path.Combine(Path.GetTempPath(), "aldatra-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "bin"))
        'the stand-ins alone, not the files that a run from stubs/ leaves beside them
        For Each f As String In Directory.GetFiles(Path.Combine(stubs, "bin"), "*.bat").Concat({Path.Combine(stubs, "bin", "hostednetwork.sh")})
            File.Copy(f, Path.Combine(dir, "bin", Path.GetFileName(f)))
        Next
        File.Copy(Path.Combine(stubs, "ncpa.cpl"), Path.Combine(dir, "ncpa.cpl"))
        Environment.CurrentDirectory = dir
    End Sub

    'Form1 loaded as the program loads it, in a fresh working directory that prepare fills first
    Public Function StartForm1(Optional ByVal prepare As Action = Nothing) As Form1
        NewWorkdir()
        If prepare IsNot Nothing Then prepare()
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    'the hosted network's state that the stand-ins keep
    Public Function State() As String()
        Return File.ReadAllLines(Path.Combine("bin", "hostednetwork.state"))
    End Function

    'runs action, closing each message box that it opens; gives their captions and texts
    Public Function MessageBoxes(ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        WhileRunning(action, Sub(timer)
                                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If f.GetType().Name = "MessageBoxForm" Then
                                         Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                                         seen.Add(f.Text & ": " & CStr(text))
                                         f.Close()
                                     End If
                                 Next
                             End Sub)
        Return seen
    End Function

    'runs show, which opens a modal T, and answers that dialog once it is open
    Public Sub Answer(Of T As Form)(ByVal show As Action, ByVal reply As Action(Of T))
        WhileRunning(show, Sub(timer)
                               Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                               If dialog IsNot Nothing Then
                                   timer.Stop()
                                   reply(dialog)
                               End If
                           End Sub)
    End Sub

    'runs action while tick runs every 100 ms on this thread, also inside the modal loops it opens
    Private Sub WhileRunning(ByVal action As Action, ByVal tick As Action(Of Timer))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub() tick(timer)
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

End Module

'an HTTP server on this machine at the port that http_proxy names, answering every request
Public Class Internet
    Implements IDisposable

    Private ReadOnly listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, ProxyPort)

    Public Sub New()
        listener.Server.SetSocketOption(Net.Sockets.SocketOptionLevel.Socket, Net.Sockets.SocketOptionName.ReuseAddress, True)
        listener.Start()
        Dim answering As New Threading.Thread(AddressOf Answer) With {.IsBackground = True}
        answering.Start()
    End Sub

    Private Sub Answer()
        Dim ok() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 0" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Do
            Dim client As Net.Sockets.TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Do 'the listener stopped
            End Try
            Try
                Dim reader As New StreamReader(client.GetStream())
                Do While reader.ReadLine() <> ""
                Loop
                client.GetStream().Write(ok, 0, ok.Length)
            Catch ex As IOException
            End Try
            client.Close()
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
    End Sub
End Class
