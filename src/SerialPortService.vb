Imports App.Resources

''' <summary>
''' One instance per process, obtained through GetInstance. A background thread sends queued
''' commands to the port.
''' </summary>
Class SerialPortService

    ''' <summary>
    ''' ïŋ―Mïŋ―Aïŋ―ïŋ―ïŋ―ïŋ―ïŋ―.
    ''' </summary>
    Private Structure QueuedMessage
        ''' <summary>
        ''' ïŋ―ïŋ―ïŋ―.
        ''' </summary>
        Public Text As String
        ''' <summary>
        ''' ïŋ―Dïŋ―æx.
        ''' </summary>
        Public Priority As WritePriority
    End Structure

    ''' <summary>
    ''' ïŋ―Mïŋ―Aïŋ―Dïŋ―æx.
    ''' </summary>
    Friend Enum WritePriority
        ''' <summary>
        ''' ïŋ―Ęíïŋ―.
        ''' </summary>
        Essential
        ''' <summary>
        ''' ïŋ―Bïŋ―ŌUïŋ―ïŋ―ÉGïŋ―ïŋ―ïŋ―ïŋ―.
        ''' </summary>
        Droppable
    End Enum

    ''' <summary>
    ''' ïŋ―{ïŋ―}. 
    ''' </summary>
    Const BacklogLimit As Integer = 16

    ''' <summary>
    ''' Setting this to True ends the writer loop. Nothing resets it, so the loop cannot restart on
    ''' this instance.
    ''' </summary>
    Private stopWriting As Boolean = False
    ''' <summary>
    ''' ïŋ―Xïŋ―ïŋ―ïŋ―bïŋ―h.
    ''' </summary>
    Private writerThread As Threading.Thread
    ''' <summary>
    ''' Guarded by SyncLock on itself whenever commands are enqueued or dequeued.
    ''' </summary>
    Dim cmds As New Queue(Of QueuedMessage)

    ''' <summary>
    ''' Guards replacing, closing and writing the port.
    ''' </summary>
    Dim writeLock As Object = New Object
    ''' <summary>
    ''' ïŋ―Vïŋ―ïŋ―ïŋ―ïŋ―ïŋ―[ïŋ―|ïŋ―[ïŋ―g.
    ''' </summary>
    Dim port As IO.Ports.SerialPort

    ''' <summary>
    ''' The writer thread starts here and polls even before any port is open.
    ''' </summary>
    Private Sub New()
        '--- ïŋ―Vïŋ―ïŋ―ïŋ―ïŋ―ïŋ―[ïŋ―Xïŋ―ïŋ―ïŋ―bïŋ―h ---
        writerThread = New Threading.Thread(AddressOf Me.WriteQueued)
        writerThread.Start()
    End Sub

    Friend Sub StopWriter()
        stopWriting = True
    End Sub

    ''' <summary>
    ''' ïŋ―Gïŋ―ïŋ―ïŋ―[.
    ''' </summary>
    Private Shared instance As SerialPortService

    ''' <summary>
    ''' ïŋ―Cïŋ―ïŋ―ïŋ―Xïŋ―^ïŋ―ïŋ―ïŋ―Xïŋ―ïŋ―ïŋ―æū.
    ''' </summary>
    ''' <returns>ïŋ―Cïŋ―ïŋ―ïŋ―Xïŋ―^ïŋ―ïŋ―ïŋ―X.</returns>
    Friend Shared ReadOnly Property GetInstance() As SerialPortService
        Get
            If instance Is Nothing Then instance = New SerialPortService
            Return instance
        End Get
    End Property

    ''' <summary>
    ''' ïŋ―Xïŋ―ïŋ―ïŋ―Cïŋ―hïŋ―zïŋ―ïŋ―ïŋ―ïŋ―ïŋ―Aïŋ―uïŋ―[ïŋ―ïŋ―ïŋ―ïŋ―ïŋ―[ïŋ―gïŋ―.
    ''' </summary>
    ''' <param name="portName">ïŋ―ïŋ―.</param>
    Friend Sub Open(portName As String)
        '--- ïŋ―Vïŋ―ïŋ―ïŋ―ïŋ―ïŋ―[ïŋ―|ïŋ―[ïŋ―gïŋ―\ïŋ―z ---
        Dim lport As New IO.Ports.SerialPort
        lport.PortName = portName
        ' The link uses 9600 baud, 8 data bits, no parity and one stop bit, and the board must
        ' use the same settings.
        lport.BaudRate = 9600
        lport.Parity = IO.Ports.Parity.None
        lport.StopBits = IO.Ports.StopBits.One
        lport.DataBits = 8
        ' If opening fails, the error goes to the caller, which shows it, and both the UI and the
        ' current port stay unchanged.
        lport.Open()

        '--- ïŋ―|ïŋ―[ïŋ―gïŋ―ÏXïŋ―ïŋ― ---
        My.Forms.MainForm.PortStatusLabel.Text = StringTable.GetString175()
        My.Forms.PortForm.BtConnect.Enabled = False
        My.Forms.PortForm.BtDisconnect.Enabled = True
        My.Forms.PortForm.TimerClock.Start()
        My.Forms.PortForm.TimerCountDwn.Start()
        My.Forms.PortForm.Close()
        My.Forms.MainForm.StartButton.Enabled = True

        '--- ïŋ―Kïŋ―Cïŋ―Aïŋ―ïŋ―Ôïŋ―ïŋ―ĖœXïŋ―V ---
        SyncLock writeLock
            ' The writer sees the new port only after it is open.
            port = lport
        End SyncLock
    End Sub

    ''' <summary>
    ''' ïŋ―Vïŋ―ïŋ―ïŋ―ïŋ―ïŋ―[ïŋ―|ïŋ―[ïŋ―gïŋ―ïŋ―ïŋ―.
    ''' </summary>
    Friend Sub Close()
        '--- ïŋ―Vïŋ―ïŋ―ïŋ―ïŋ―ïŋ―[ïŋ―Õ“] ---
        SyncLock writeLock
            If Not port Is Nothing Then
                port.Close()
                ' The writer then keeps commands queued until a port is open again.
                port = Nothing
            End If
        End SyncLock

        My.Forms.MainForm.PortStatusLabel.Text = StringTable.GetString176()
        My.Forms.PortForm.BtConnect.Enabled = True
        My.Forms.PortForm.BtDisconnect.Enabled = False
    End Sub

    ''' <summary>
    ''' ïŋ―ïŋ―ïŋ―ïŋ―.
    ''' </summary>
    ''' <param name="cmd">ïŋ―ïŋ―ïŋ―ïŋ―.</param>
    ''' <param name="importance">ïŋ―Dïŋ―æx.</param>
    Friend Sub Enqueue(cmd As String, Optional importance As WritePriority = WritePriority.Essential)
        SyncLock cmds
            cmds.Enqueue(New QueuedMessage With {.Text = cmd, .Priority = importance})
        End SyncLock
    End Sub

    Private Sub WriteQueued()
        Dim message As QueuedMessage
        While Not stopWriting

            ' This is a cheap check without the lock. The count is checked again under the lock
            ' before dequeuing.
            If cmds.Count <= 0 Then
                Threading.Thread.Sleep(1)
                Continue While
            End If

            ' writeLock is held through dequeue and write, so Open and Close wait until the
            ' current command has been sent.
            SyncLock writeLock
                If port Is Nothing Then
                    ' With no port, commands stay queued and the loop retries every 10 ms.
                    Threading.Thread.Sleep(10)
                    Continue While
                End If
                '--- ïŋ―Jïŋ―`ïŋ―ïŋ― ---
                SyncLock cmds
                    If cmds.Count <= 0 Then
                        Continue While
                    End If
                    ' A backlog over 16 removes every droppable command, and essential ones keep
                    ' their order. With 20 queued, 5 of them droppable, 15 remain.
                    If cmds.Count > BacklogLimit Then
                        Dim essentials = New List(Of QueuedMessage)(cmds.ToArray()).FindAll(Function(e) e.Priority = WritePriority.Essential)
                        cmds.Clear()
                        For Each e In essentials
                            cmds.Enqueue(e)
                        Next
                    End If
                    ' The queue is empty here if every queued command was droppable.
                    If cmds.Count <= 0 Then
                        Continue While
                    End If
                    message = cmds.Dequeue()
                End SyncLock

                '--- ïŋ―ïŋ―ïŋ―M ---
                Try
                    ' A droppable command is discarded when the port still has unsent bytes, so it
                    ' never delays the line.
                    If port.BytesToWrite > 0 AndAlso
                        message.Priority = WritePriority.Droppable Then
                        Continue While
                    End If
                    ' Each command is wrapped in a fixed prefix and suffix. If the write fails,
                    ' that command is lost.
                    port.Write(StringTable.GetString177() & message.Text & StringTable.GetString178())
                Catch ex As Exception
                End Try
            End SyncLock
        End While
    End Sub

End Class
