''' <summary>
''' Exercises the serial link through the port window: connecting and disconnecting, and the labels
''' and buttons that follow. It also covers the message for a port that has gone, and how
''' SerialPortService frames queued commands and sheds droppable ones under backlog.
''' </summary>
Public Class SerialTests

    <Fact>
    Public Sub ConnectAndDisconnectThroughTheConnectionWindow()
        Dim portForm = Program.Forms.PortForm
        portForm.Show()
        Pump(200)
        ' The board's port name comes from the environment.
        portForm.cmbPort.Text = Board.PortName
        Assert.Equal(Board.PortName, portForm.cmbPort.Text)

        portForm.BtConnect.PerformClick()
        ' Connecting changes the main window's status label, swaps which button is enabled,
        ' enables Start and hides the port window.
        Assert.Equal(App.Resources.StringTable.GetString175(), Program.Forms.MainForm.PortStatusLabel.Text)
        Assert.False(portForm.BtConnect.Enabled)
        Assert.True(portForm.BtDisconnect.Enabled)
        Assert.True(Program.Forms.MainForm.StartButton.Enabled)
        Assert.False(portForm.Visible)

        ' The window closed itself on connecting; the user opens it again to disconnect.
        portForm.Show()
        Pump(200)
        portForm.BtDisconnect.PerformClick()
        Assert.Equal(App.Resources.StringTable.GetString176(), Program.Forms.MainForm.PortStatusLabel.Text)
        Assert.True(portForm.BtConnect.Enabled)
        Assert.False(portForm.BtDisconnect.Enabled)
    End Sub

    <Fact>
    Public Sub ConnectingToAMissingPortSaysSoAndStaysDisconnected()
        Dim portForm = Program.Forms.PortForm
        portForm.Show()
        Pump(200)
        ' The list is made when the window first loads; a port unplugged since then stays in it.
        portForm.cmbPort.Items.Add(Board.PortName & "-unplugged")
        portForm.cmbPort.Text = Board.PortName & "-unplugged"
        Assert.Equal(Board.PortName & "-unplugged", portForm.cmbPort.Text)
        ' The message box carries the port window's title, so the port window itself is passed in
        ' to be left out of the match.
        Dim message = CloseWhenShown(portForm.Text, portForm)

        portForm.BtConnect.PerformClick()
        ' Trying a missing port can take a while, hence the 20 seconds.
        Assert.True(PumpUntil(Function() message.IsCompleted, 20000))
        Assert.True(message.Result)
        Assert.True(portForm.BtConnect.Enabled)
        Assert.True(portForm.Visible)
        ' Hidden again, since the failed connect left the window open.
        portForm.Hide()
    End Sub

    <Fact>
    Public Sub FramesCommandsAndShedsDroppableOnesPastTheBacklog()
        Dim offset = Board.Connect()
        Dim writer = SerialPortService.GetInstance()
        ' Reads the private queue field by reflection so that the test can lock it.
        Dim queue = GetType(SerialPortService).GetField("cmds", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(writer)
        ' Holding the queue keeps the writer from taking any command until all twenty are in.
        SyncLock queue
            For i = 1 To 20
                ' Every fourth command (4, 8, 12, 16 and 20) is droppable and the rest must be
                ' kept.
                If i Mod 4 = 0 Then
                    writer.Enqueue("drop" & i, SerialPortService.WritePriority.Droppable)
                Else
                    writer.Enqueue("keep" & i)
                End If
            Next
        End SyncLock

        ' Waits for keep19, the last kept command. The expected text wraps each kept command in @
        ' and ; and leaves out all five dropped ones.
        Dim received = Board.WaitFor(offset, "keep19")
        Dim expected = String.Concat(Enumerable.Range(1, 19).Where(Function(i) i Mod 4 <> 0).Select(Function(i) "@keep" & i & ";"))
        Assert.Equal(expected, received)
    End Sub

End Class
