''' <summary>
''' Checks what CountdownTimer passes to its callback each second (text, finished flag and colour)
''' and that it refuses to start when its total does not exceed its minimum.
''' </summary>
Public Class CountdownTimerTests

    <Fact>
    Public Sub CallsBackWithCountsColoursAndTheEnd()
        Dim calls As New List(Of Tuple(Of String, Boolean, Color))
        Dim timer As New CountdownTimer With {
            .TotalSeconds = 3, .MinimumSeconds = 0, .HighThreshold = 3, .LowThreshold = 1,
            .HighColor = Color.Green, .MidColor = Color.Yellow, .LowColor = Color.Red,
            .UpdateCallback = Sub(text, finished, colour)
                                  ' The callback may run off the test thread, so the lock guards
                                  ' the list the test thread reads.
                                  SyncLock calls
                                      calls.Add(Tuple.Create(text, finished, colour))
                                  End SyncLock
                              End Sub}
        timer.Start()
        ' Item2 is the finished flag, so this pumps until the end call comes.
        Assert.True(PumpUntil(Function() calls.Any(Function(c) c.Item2), 6000))
        timer.Stop()

        ' The high threshold is 3 and the low threshold is 1, so 03 is green, 02 is yellow between
        ' the two and 01 is red. The end call has empty text and keeps red.
        Assert.Equal({Tuple.Create("03", False, Color.Green), Tuple.Create("02", False, Color.Yellow),
                      Tuple.Create("01", False, Color.Red), Tuple.Create("", True, Color.Red)}, calls)
    End Sub

    <Fact>
    Public Sub RefusesARoundNotLongerThanItsRunPastZero()
        Dim called = False
        Dim timer As New CountdownTimer With {.TotalSeconds = 2, .MinimumSeconds = 2, .UpdateCallback = Sub(t, f, c) called = True}
        ' The watch starts before Start, since Start shows the notice.
        Dim notice = CloseWhenShown(App.Resources.StringTable.GetString382())
        timer.Start()
        Assert.True(notice.Result)
        ' Gives any stray tick time to call back before asserting that none did.
        Thread.Sleep(300)
        Assert.False(called)
    End Sub

End Class
