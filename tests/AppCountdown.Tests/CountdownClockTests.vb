''' <summary>
''' Drives a CountdownClock worker against the serial board and checks the framed commands that
''' reach the board's log. NewClock gives each test the same title, message, message index, two lead
''' seconds, one trail second and final text. Each test then starts the worker and stops it in
''' Finally, whether or not its asserts pass.
''' </summary>
Public Class CountdownClockTests

    Private Function NewClock() As CountdownClock
        Dim clock As New CountdownClock()
        clock.SetTitle("T")
        clock.SetMessage("C")
        clock.SetMessageIndex(1)
        clock.SetLeadSeconds(2)
        clock.SetTrailSeconds(1)
        clock.SetFinalText("GO")
        Return clock
    End Function

    <Fact>
    Public Sub SendsTheCountdownAndTheFinalTextInsideTheWindow()
        Dim offset = Board.Connect()
        ' A set port and a fresh refresh time make the status cache report a device present, which
        ' lets the clock send the real countdown.
        StatusCache._currentPort = "/dev/ttyUSB9"
        StatusCache._lastRefreshTicks = DateTime.Now.Ticks
        Dim clock = NewClock()
        clock.SetPlayCueSounds(True)
        ' Cue one falls four seconds from now, and the hour-long interval keeps any other round
        ' out of the 8-second wait.
        clock.SetCueTimeOne(DateTime.Now.AddSeconds(4))
        clock.SetCueOneEnabled(True)
        clock.SetIntervalSeconds(3600)
        clock.StartWorker()
        Try
            Dim text = Board.WaitFor(offset, "@C1GO;", 8000)
            ' Looks up where each expected command sits in the log. A -1 means it is missing, and
            ' matching the sorted list proves the order was clear, 01, 00, then the final text.
            Dim order = {"@C1CLEAR;", "@C101;", "@C100;", "@C1GO;"}.Select(Function(s) text.IndexOf(s)).ToList()
            Assert.DoesNotContain(-1, order)
            Assert.Equal(order.OrderBy(Function(i) i), order)
            Assert.Contains("@T1" & DateTime.Now.ToString("HH:mm"), text)
        Finally
            clock.Stop()
            StatusCache._lastRefreshTicks = 0
        End Try
    End Sub

    <Fact>
    Public Sub SendsTheNoDeviceTextWhileNoDeviceIsPresent()
        Dim offset = Board.Connect()
        ' Zero refresh ticks make the cache report no device, so the clock sends the no-device
        ' text to both the title and the message.
        StatusCache._lastRefreshTicks = 0
        Dim clock = NewClock()
        clock.StartWorker()
        Try
            Dim text = Board.WaitFor(offset, "@T1NO DEVICE;")
            Assert.Contains("@C1NO DEVICE;", text)
        Finally
            clock.Stop()
        End Try
    End Sub

End Class
