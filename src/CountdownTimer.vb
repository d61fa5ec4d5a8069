' Runs a countdown on a background thread and reports each whole second shown, the finish and each
' repeat restart through UpdateCallback, which is called on that thread rather than the caller's.
' Start checks the settings and launches Run, while Stop raises the shared _stopRequested flag and
' waits for Run to return. The public fields must be set before Start, and Run lowers TotalSeconds
' during repeats.
Imports System.Threading
Imports App.Resources

Friend Class CountdownTimer
    '無操作(OFF)入力
    Friend TotalSeconds As Integer
    '無操作(OFF)警告
    Friend MinimumSeconds As Integer
    '無操作(OFF)変化
    Friend WarningSeconds As Integer
    '無操作(OFF)変化を適用
    Friend Repeat As Boolean

    '無操作(ON)入力
    Friend ResetSeconds As Integer
    Friend HighThreshold As Integer
    Friend HighMidThreshold As Integer

    Friend MidThreshold As Integer
    Friend MidLowThreshold As Integer
    Friend CriticalThreshold As Integer
    Friend LowThreshold As Integer

    Friend HighColor As Color
    Friend MidColor As Color
    Friend LowColor As Color
    Friend Delegate Sub DisplayUpdateHandler(text As String, finished As Boolean, color As Color)
    Friend UpdateCallback As DisplayUpdateHandler

    Private _stopwatch As Stopwatch
    Private _workerThread As Thread = Nothing
    Private _stopRequested As Boolean = True

    Friend Sub Start()
        ' Started before validation so that Run can add the delay before the thread begins to the
        ' first round's elapsed time.
        _stopwatch = Stopwatch.StartNew
        '表示更新スレッドの開始
        If Validate() Then
            _stopRequested = False
            _workerThread = New Thread(AddressOf Run)
            _workerThread.Start()
        End If
    End Sub

    Friend Sub [Stop]()
        _stopRequested = True
        '表示更新スレッドの停止待機
        If _workerThread Is Nothing OrElse _workerThread.ThreadState = System.Threading.ThreadState.Unstarted Then Return
        _workerThread.Join()
    End Sub

    Private Function Validate() As Boolean
        ' Equal values are rejected too, and Start then launches nothing.
        If TotalSeconds <= MinimumSeconds Then
            MessageBox.Show(StringTable.GetString381(), StringTable.GetString382(), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    Private Sub Run()
        Dim firstRound As Boolean = True
        Dim elapsedMilliseconds As Long = _stopwatch.ElapsedMilliseconds

        While Not _stopRequested And (firstRound Or Repeat)
            Dim roundWatch = Stopwatch.StartNew
            Dim lastShown As Integer = -1
            Dim finished As Boolean = False

            While Not _stopRequested
                Dim totalElapsed As Long = roundWatch.ElapsedMilliseconds + elapsedMilliseconds
                Dim remaining As Double = TotalSeconds * 1000.0 - totalElapsed
                ' Rounding up shows 5 while 4001 to 5000 ms remain, and shows 1 until the last
                ' millisecond.
                Dim remainingSeconds As Double = Math.Ceiling(remaining / 1000.0)

                If remaining < 1.0 Then
                    If Not finished Then
                        finished = True

                        If Not _stopRequested Then
                            UpdateCallback.Invoke(StringTable.GetString153(), True, ColorFor(0))
                        End If
                    End If

                    ' After zero, the round keeps running for MinimumSeconds more. With
                    ' TotalSeconds 5 and MinimumSeconds 2, it ends about 7 seconds after the
                    ' start.
                    If remaining < (-MinimumSeconds * 1000) Then
                        Exit While
                    End If
                ElseIf remainingSeconds <> lastShown Then
                    lastShown = CInt(remainingSeconds)
                    Dim text As String

                    If remainingSeconds >= 10.0 Then
                        text = CStr(remainingSeconds)
                    Else
                        text = StringTable.GetString383() & CStr(remainingSeconds)
                    End If

                    If Not _stopRequested Then
                        UpdateCallback.Invoke(text, False, ColorFor(CInt(remainingSeconds)))
                    End If
                End If

                ' remaining is in milliseconds, so the finer 1 ms sleep applies only in the last
                ' 30 ms.
                If remaining < 30.0 Then
                    Thread.Sleep(1)
                Else
                    Thread.Sleep(10)
                End If
            End While

            If _stopRequested Then Exit While

            If firstRound And Repeat Then
                ' This runs once, after the first round only. With MinimumSeconds 3 and
                ' ResetSeconds 1, every later round counts from TotalSeconds minus 2.
                If MinimumSeconds > ResetSeconds Then
                    TotalSeconds -= (MinimumSeconds - ResetSeconds)
                End If

                elapsedMilliseconds = 0L
            End If

            If Repeat Then
                UpdateCallback.Invoke(StringTable.GetString153(), False, ColorFor(0))
            End If

            Dim pauseStart As Long = roundWatch.ElapsedMilliseconds

            ' Pauses for ResetSeconds minus MinimumSeconds seconds, so 5 and 2 give 3 seconds.
            ' When ResetSeconds is not larger, the pause is skipped.
            While Not _stopRequested And (roundWatch.ElapsedMilliseconds - pauseStart < (ResetSeconds - MinimumSeconds) * 1000)
                Thread.Sleep(10)
            End While

            firstRound = False
        End While
    End Sub

    Private Function ColorFor(seconds As Integer) As Color
        ' The high test runs first, so it wins if the thresholds overlap. Anything strictly
        ' between the two thresholds gets MidColor.
        If seconds >= Me.HighThreshold Then Return Me.HighColor
        If seconds <= Me.LowThreshold Then Return Me.LowColor
        Return Me.MidColor
    End Function
End Class
