<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("App.Countdown.Tests.StartFirst", "AppCountdown.Tests")>

''' <summary>
''' The tests share the program's singletons, so they run one at a time, and the start runs first:
''' each later test that opens the main window starts the watchdog, whose device queries the start
''' would count as its own.
''' </summary>
Public Class StartFirst
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) Not c.DisplayName.EndsWith("." & NameOf(StartTests)))
    End Function

End Class

Friend Module Support

    ''' <summary>
    ''' Runs this thread's window messages until the condition holds or the time is up.
    ''' </summary>
    Friend Function PumpUntil(condition As Func(Of Boolean), Optional timeoutMs As Integer = 10000) As Boolean
        Dim watch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While watch.ElapsedMilliseconds < timeoutMs
        Return condition()
    End Function

    Friend Sub Pump(milliseconds As Integer)
        PumpUntil(Function() False, milliseconds)
    End Sub

    ''' <summary>
    ''' Watches, on another thread, for an open window with the given title and closes it as a user
    ''' would; the task tells whether the window came.
    ''' </summary>
    Friend Function CloseWhenShown(title As String, Optional besides As Form = Nothing) As Task(Of Boolean)
        Return Task.Run(Function()
                            Dim watch = Stopwatch.StartNew()
                            Do While watch.ElapsedMilliseconds < 20000
                                Dim window = Application.OpenForms.Cast(Of Form)().ToList().FirstOrDefault(Function(f) f.Text = title AndAlso f IsNot besides)
                                If window IsNot Nothing Then
                                    Thread.Sleep(200)
                                    window.BeginInvoke(Sub() window.Close())
                                    Return True
                                End If
                                Thread.Sleep(50)
                            Loop
                            Return False
                        End Function)
    End Function

    ''' <summary>
    ''' Clicks a control that has no PerformClick, such as a PictureBox.
    ''' </summary>
    Friend Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

End Module

''' <summary>
''' The board stand-in that tests/run.sh starts: its serial-port name and the log of what it got.
''' </summary>
Friend Module Board

    Friend ReadOnly PortName As String = Environment.GetEnvironmentVariable("BOARD_PORT")
    Friend ReadOnly LogPath As String = Environment.GetEnvironmentVariable("BOARD_LOG")

    ''' <summary>
    ''' Opens the line as the connection window does; what is written afterwards lands in the log.
    ''' </summary>
    Friend Function Connect() As Long
        SerialPortService.GetInstance().Open(PortName)
        Return New FileInfo(LogPath).Length
    End Function

    ''' <summary>
    ''' Waits until the log, read from the given offset on, holds the expected text.
    ''' </summary>
    Friend Function WaitFor(offset As Long, expected As String, Optional timeoutMs As Integer = 5000) As String
        Dim text = ""
        PumpUntil(Function()
                      text = Received(offset)
                      Return text.Contains(expected)
                  End Function, timeoutMs)
        Return text
    End Function

    Friend Function Received(offset As Long) As String
        Using log As New FileStream(LogPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            log.Seek(offset, SeekOrigin.Begin)
            Return New StreamReader(log).ReadToEnd()
        End Using
    End Function

End Module

''' <summary>
''' A display device on this machine's port 13023 for one test: it counts the queries and answers
''' each one with the lines it holds at the time.
''' </summary>
Friend Class DeviceResponder
    Implements IDisposable

    Private ReadOnly _socket As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, 13023))
    Friend Queries As Integer
    Friend LastQuery As String
    Friend Answers As String()

    Friend Sub New(ParamArray answers As String())
        Me.Answers = answers
        Task.Run(AddressOf Listen)
    End Sub

    Private Sub Listen()
        Try
            Do
                Dim sender As Net.IPEndPoint = Nothing
                LastQuery = Text.Encoding.ASCII.GetString(_socket.Receive(sender))
                Interlocked.Increment(Queries)
                For Each answer In Answers
                    Dim bytes = Text.Encoding.UTF8.GetBytes(answer)
                    _socket.Send(bytes, bytes.Length, sender)
                Next
            Loop
        Catch ex As Exception When TypeOf ex Is Net.Sockets.SocketException OrElse TypeOf ex Is ObjectDisposedException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _socket.Close()
    End Sub

End Class
