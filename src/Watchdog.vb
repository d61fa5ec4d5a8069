' Polls for a wanted device in the background. Each round waits 15 seconds, scans with
' DeviceFinder on a pool thread, writes the outcome into StatusCache's shared fields, then starts
' the next round. A match resets the miss count and records the device identifier as the current
' port, together with the scan time. Stop sets Stopped and cancels the single token, which ends a
' pending delay and keeps another round from starting.
Imports System.Threading
Imports System.IO.Ports
Imports System.Threading.Tasks
Imports App.Resources

Friend Class Watchdog

    Private Shared MyCancellationTokenSource As New CancellationTokenSource

    Friend Shared CancelToken As CancellationToken = MyCancellationTokenSource.Token

    Friend Shared Stopped As Boolean = False


    Friend Shared Sub [Stop]()

        Stopped = True

        MyCancellationTokenSource.Cancel()

    End Sub


    Friend Shared Async Sub Start()

        Try
            Await Task.Delay(15000, CancelToken)

            Await Task.Run(Sub()
                               Dim found As Boolean = False

                               For Each device As DeviceInfo In New DeviceFinder(13023, "PRN").GetDevices()

                                   ' Exit For keeps the first device whose Description matches, so
                                   ' later matches never overwrite the port.
                                   If device.Description = StatusCache._wantedDescription Then

                                       found = True
                                       StatusCache._missCount = 0
                                       StatusCache._lastRefreshTicks = DateTime.Now.Ticks
                                       StatusCache._currentPort = device.Identifier


                                       Exit For
                                   End If
                               Next

                               If Not found Then

                                   ' Counts scans in a row that miss the wanted description.
                                   ' Misses 1 to 3 refresh the ticks. The fourth miss zeroes them
                                   ' and replaces the port.
                                   StatusCache._missCount += 1

                                   If StatusCache._missCount > 3 Then
                                       StatusCache._lastRefreshTicks = 0
                                       StatusCache._currentPort = StringTable.GetString153()
                                       Exit Sub
                                   End If

                                   StatusCache._lastRefreshTicks = DateTime.Now.Ticks

                               End If

                           End Sub, CancelToken)
        Catch ex As Exception

        End Try

        ' Any exception from the delay or the scan is discarded by the empty Catch. Start returns
        ' at its first Await, so this call schedules the next round rather than deepening the
        ' stack.
        If Not Stopped Then Start()

    End Sub

End Class
