' A worker thread repeatedly reads the local time and finds the next target instant. While the
' time lies in a window from the lead seconds before that target to the trail seconds after it, it
' sends a countdown, with an optional color tag and bell sounds, through SerialPortService;
' outside windows it sends an idle text. Targets come from the first enabled cue time still ahead,
' or else from a grid of _intervalSeconds, optionally counted from StartTime and cut off at
' EndTime. The setters fill fields that Run reads on every pass, and SetIntervalSeconds must be
' called before any window is computed.
Imports System.Threading
Imports App.Resources

Class CountdownClock
    Private Const DEFAULT_TIME = "--:--:--"
    Private Const DEFAULT_TIME_LONG = "--:--:--.-"
    Private Const DEFAULT_SECOND = "--.-"
    Private Const DEFAULT_COUNT = "--"
    ''' <summary>
    ''' DateTime ticks are 100 ns, so one millisecond is 10,000 ticks and one second is 10,000,000
    ''' ticks.
    ''' </summary>
    Private Const HNS_TO_MS = 10000L
    Private Const HNS_TO_S = 10000000L

    'スレッド
    Private StopThread As Boolean = False

    Private AlignToStart As Boolean
    Private StartTime As Date
    Private LimitToEnd As Boolean
    Private EndTime As Date

    '色関連
    Private StepDurations() As Integer 'ハイライト秒数
    Private StepColors() As Color 'ハイライト色配列
    Private BaseColor As Color 'ベース色
    Private ReachedColor As Color 'アラート時色
    Private ColorsEnabled As Boolean = False 'ハイライト有効

    'サブタイトル
    Private TitleText As String
    Private MessageText As String
    Private MessageIndex As Integer

    'オフセット
    Private beforeSec As Integer
    Private afterSec As Integer

    Private FinalText As String
    Friend _showHundredths As Boolean = False
    Private AlarmStatus As Color = Color.GreenYellow
    Private CueTimeOne As Date
    Private CueTimeTwo As Date
    Private CueTimeThree As Date
    Private CueOneEnabled As Boolean
    Private CueTwoEnabled As Boolean
    Private CueThreeEnabled As Boolean
    Private PlayCueSounds As Boolean
    ''' <summary>
    ''' True while the previous pass was inside a window; Run clears it on leaving, so the next
    ''' window entry sends a clear first.
    ''' </summary>
    Private AlarmSounded As Boolean = False
    Private PrevClockText As String = StringTable.GetString153()
    Private PrevDisplayText As String = StringTable.GetString153()

    Friend _isRunning As Boolean = False
    Friend _intervalSeconds As Integer
    Friend _nowTicks As Long
    Friend _nowText As String = StringTable.GetString686()
    Friend _currentTarget As Long
    Friend _targetText As String = StringTable.GetString503()
    Friend _windowStart As Long
    Friend _windowEnd As Long
    Friend _windowStartText As String = StringTable.GetString503()
    Friend _spareTicks As Long
    Friend _displayText As String = StringTable.GetString501()
    Friend _currentColor As Color = Color.White
    ''' <summary>
    ''' Whole seconds left at the last low bell, or -1 once the high bell has played for the current
    ''' window.
    ''' </summary>
    Private BellSecond As Integer = 0

    ''' <summary>
    ''' Each call starts another thread running Run; all such loops share StopThread, so one Stop
    ''' call ends them after their current pass.
    ''' </summary>
    Friend Sub StartWorker()
        Dim worker = New Thread(AddressOf Run) With {.Priority = ThreadPriority.AboveNormal}
        worker.Start()
    End Sub
    Friend Sub [Stop]()
        StopThread = True
    End Sub

    Friend Sub SetIntervalSeconds(vpos As Integer)
        _intervalSeconds = vpos
        ' IsInWindow stays False until an interval is set. The value must be positive, because
        ' UpdateTarget divides by it.
        _isRunning = True
    End Sub
    ''' <summary>
    ''' After Reset, IsInWindow returns False until SetIntervalSeconds is called again; _windowEnd =
    ''' 0 also makes UpdateTarget build a fresh window.
    ''' </summary>
    Friend Sub Reset()
        _isRunning = False
        _currentTarget = 0
        _targetText = StringTable.GetString503()
        _windowStart = 0
        _windowEnd = 0
        _windowStartText = StringTable.GetString503()
    End Sub

    Friend Sub SetColorsEnabled(s As Boolean)
        ColorsEnabled = s
    End Sub
    ''' <summary>
    ''' UpdateColor reads StepColors with the indices of StepDurations, so set both arrays before
    ''' SetColorsEnabled(True).
    ''' </summary>
    Friend Sub SetStepDurations(hl As Integer())
        StepDurations = hl
    End Sub
    Friend Sub SetStepColors(cl As Color())
        StepColors = cl
    End Sub
    Friend Sub SetBaseColor(cl As Color)
        BaseColor = cl
    End Sub
    Friend Sub SetReachedColor(cl As Color)
        ReachedColor = cl
    End Sub
    Friend Sub SetTitle(cl As String)
        TitleText = cl
    End Sub
    Friend Sub SetMessage(cl As String)
        MessageText = cl
    End Sub
    Friend Sub SetAlignToStart(cl As Boolean)
        AlignToStart = cl
    End Sub
    Friend Sub SetLimitToEnd(cl As Boolean)
        LimitToEnd = cl
    End Sub
    Friend Sub SetStartTime(sec As Date)
        StartTime = sec
    End Sub
    Friend Sub SetEndTime(sec As Date)
        EndTime = sec
    End Sub
    Friend Sub SetMessageIndex(cl As Integer)
        MessageIndex = cl
    End Sub
    Friend Sub SetLeadSeconds(cl As Integer)
        beforeSec = cl
    End Sub
    Friend Sub SetTrailSeconds(cl As Integer)
        afterSec = cl
    End Sub
    Friend Sub SetFinalText(cl As String)
        ' The pad width is read by name through CallByName from the IdleText result, which depends
        ' on _showHundredths, so set that first; cl must not be Nothing.
        FinalText = cl.PadRight(CInt(CallByName(IdleText(), StringTable.GetString687(), CallType.Get)))
    End Sub
    Friend Sub SetShowHundredths(cl As Boolean)
        _showHundredths = cl
    End Sub
    Friend Sub SetCueTimeOne(tick As Date)
        CueTimeOne = tick
    End Sub
    Friend Sub SetCueTimeTwo(tick As Date)
        CueTimeTwo = tick
    End Sub
    Friend Sub SetCueTimeThree(tick As Date)
        CueTimeThree = tick
    End Sub
    Friend Sub SetCueOneEnabled(cl As Boolean)
        CueOneEnabled = cl
    End Sub
    Friend Sub SetCueTwoEnabled(cl As Boolean)
        CueTwoEnabled = cl
    End Sub
    Friend Sub SetCueThreeEnabled(cl As Boolean)
        CueThreeEnabled = cl
    End Sub
    Friend Sub SetPlayCueSounds(cl As Boolean)
        PlayCueSounds = cl
    End Sub
    ''' <summary>
    ''' Returns one of two StringTable entries depending on _showHundredths; Run shows it outside a
    ''' window and SetFinalText reads its pad width from it.
    ''' </summary>
    Private Function IdleText() As Object
        If Not _showHundredths Then Return StringTable.GetString501()
        Return StringTable.GetString688()
    End Function

    ''' <summary>
    ''' Each pass reads the clock once, decides window membership, sends the countdown or the idle
    ''' text, then the clock text, and sleeps 1 ms inside a window or 15 ms outside.
    ''' </summary>
    Private Sub Run()
        While Not StopThread
            ReadClock()
            ' Each IsInWindow call reruns UpdateTarget. inWindow keeps the first result for the
            ' subtitle and sleep decisions below.
            Dim inWindow = IsInWindow()

            If IsInWindow() Then
                If Not AlarmSounded Then
                    ' The clear text is sent only on the first pass inside a window.
                    SendClear()
                End If

                UpdateCountdown()

                AlarmSounded = True
            Else
                _displayText = IdleText()

                AlarmSounded = False
                SendDisplayText(True)
            End If

            ' Outside a window the clock text is always considered; inside, it goes out only when
            ' MessageText differs from TitleText, so with equal prefixes the countdown alone uses
            ' that prefix during a window.
            If Not inWindow Or MessageText <> TitleText Then
                SendClockText()
            End If

            Thread.Sleep(If(inWindow, 1, 15))
        End While
    End Sub

    ''' <summary>
    ''' Capturing the time once per pass gives every method in the pass the same instant through
    ''' _nowTicks and _nowText.
    ''' </summary>
    Private Sub ReadClock()
        Dim nowTime = DateTime.Now
        _nowTicks = nowTime.Ticks
        _nowText = nowTime.ToString(StringTable.GetString689())
    End Sub

    Private Function IsInWindow() As Boolean
        If Not _isRunning Then Return False
        UpdateTarget()

        Dim currentTick = _nowTicks
        ' Both ends are inclusive: with target 10:01:00, lead 10 s and trail 5 s, the window runs
        ' from 10:00:50 to 10:01:05.
        Return _windowStart <= currentTick And currentTick <= _windowEnd
    End Function

    Private Sub SendClockText()
        ' Only a changed clock text is queued; when no device is present a fixed table string
        ' replaces the time, still as Droppable.
        If Not PrevClockText = _nowText Then
            PrevClockText = _nowText

            If StatusCache.IsDevicePresent() Then
                SerialPortService.GetInstance().Enqueue(TitleText & MessageIndex & ClockColorTag() & _nowText, SerialPortService.WritePriority.Droppable)
            Else
                SerialPortService.GetInstance().Enqueue(TitleText & MessageIndex & StringTable.GetString690(), SerialPortService.WritePriority.Droppable)
            End If

        End If
    End Sub

    Private Sub UpdateCountdown()
        Dim currentTick = _nowTicks
        ' This is the target the window was built around; inside a window _currentTarget can
        ' already point to a later target, because UpdateTarget then searches from _windowEnd.
        Dim alarmTick = _windowStart + beforeSec * HNS_TO_S

        Dim alarmEndFlag As Boolean = False
        ' At or past the target the final text is shown and the high bell plays once; BellSecond =
        ' -1 makes the first second of the next countdown differ, so the low bell rings again.
        If currentTick >= alarmTick Then
            If BellSecond <> -1 And PlayCueSounds Then
                SoundHighBell()
                BellSecond = -1
            End If

            _displayText = FinalText

            alarmEndFlag = True
        Else
            Dim remaining = alarmTick - currentTick
            ' Integer division gives whole seconds left: 4.7 s left gives 4, and the low bell
            ' rings each time this value changes.
            Dim sec = remaining \ HNS_TO_S

            If BellSecond <> sec And PlayCueSounds Then
                SoundLowBell()
                BellSecond = CInt(sec)
            End If

            If _showHundredths Then
                ' Adding 9,990,000 ticks (0.999 s) lifts the shown value, so 2.300 s left is
                ' formatted as 3.299 s.
                _displayText = New Date(remaining + 9990000).ToString(StringTable.GetString691())
            Else
                _displayText = New Date(remaining).ToString(StringTable.GetString692())
            End If
        End If

        SendDisplayText(alarmEndFlag)
    End Sub

    Private Sub SoundLowBell()
        My.Computer.Audio.Play(StringTable.GetString693())
    End Sub
    Private Sub SoundHighBell()
        My.Computer.Audio.Play(StringTable.GetString694())
    End Sub

    Private Sub SendDisplayText(finish As Boolean)
        If Not PrevDisplayText = _displayText Then
            PrevDisplayText = _displayText

            ' A finishing text is preceded by a clear; for the idle text this happens only when
            ' the shown text actually changes.
            If finish Then SendClear()
            UpdateColor()

            If StatusCache.IsDevicePresent() Then
                ' The final text is queued with WritePriority value 0 and countdown texts with
                ' value 1.
                SerialPortService.GetInstance().Enqueue(MessageText & MessageIndex & CountdownColorTag() & _displayText, CType(If(_displayText = FinalText, 0, 1), SerialPortService.WritePriority))
            Else
                SerialPortService.GetInstance().Enqueue(MessageText & MessageIndex & StringTable.GetString690(), SerialPortService.WritePriority.Droppable)
            End If
        End If
    End Sub

    Private Function CountdownColorTag()
        If Not ColorsEnabled Then Return StringTable.GetString153()
        Return StringTable.GetString695() + _currentColor.ToArgb().ToString(StringTable.GetString696()).Substring(2) + StringTable.GetString697()
    End Function

    Private Sub UpdateColor()
        If Not ColorsEnabled Then
            _currentColor = Color.White
            Return
        End If

        Dim currentTick = _nowTicks

        ' Inside the window the color is ReachedColor at or after the target, otherwise a step
        ' color, or BaseColor when the gap is above every threshold; outside it, white.
        If _windowStart <= currentTick And currentTick <= _windowEnd Then
            Dim alarmTick = _windowStart + beforeSec * HNS_TO_S

            Dim stepColor = BaseColor

            If currentTick >= alarmTick Then
                stepColor = ReachedColor
            Else
                Dim gap = alarmTick - currentTick
                ' The scan runs from the last entry to the first, and the first threshold that
                ' covers the gap wins. With {30, 10, 5} and 7 s left, 5 fails and 10 matches.
                ' StepColors needs at least as many entries as StepDurations.
                For i = StepDurations.Count - 1 To 0 Step -1
                    Dim threshold = StepDurations(i) * HNS_TO_S
                    If gap <= threshold Then
                        stepColor = StepColors(i)
                        Exit For
                    End If
                Next
            End If

            _currentColor = stepColor
        Else
            _currentColor = Color.White
        End If
    End Sub

    Private Function ClockColorTag()
        If Not ColorsEnabled Then Return StringTable.GetString153()

        ' The clock text always carries white when colors are enabled.
        Return StringTable.GetString695() + Color.White.ToArgb().ToString(StringTable.GetString696()).Substring(2) + StringTable.GetString697()
    End Function

    Private Sub SendClear()
        ' Queued as Essential, unlike the Droppable clock and no-device texts.
        SerialPortService.GetInstance().Enqueue(MessageText & MessageIndex & StringTable.GetString698(), SerialPortService.WritePriority.Essential)
    End Sub

    Private Sub UpdateTarget()
        Dim updateCurrentTime = _nowTicks

        ' Inside the current window the search starts from _windowEnd, so the target found is the
        ' one after this window, and the window itself is kept.
        If updateCurrentTime <= _windowEnd And updateCurrentTime >= _windowStart Then
            updateCurrentTime = _windowEnd
        End If

        Dim previousTarget = _currentTarget

        Dim nextTarget As Long
        Dim cueTarget = NextEnabledCue(updateCurrentTime)
        ' Cue times take precedence over the interval grid and bypass PullUpToStart, DropPastEnd
        ' and the zero check.
        If cueTarget > 0 Then
            nextTarget = cueTarget
            _currentTarget = nextTarget
        Else
            'Feedが設定していない場合、現在の時刻を基に計算する
            Dim startTick = StartTime.Ticks
            If AlignToStart Then
                updateCurrentTime -= startTick
            End If
            Dim interval = _intervalSeconds
            ' With interval 60 s, AlignToStart off and the time 10:00:25, steps counts whole
            ' minutes, stepStart is 10:00:00 and nextTarget is 10:01:00; at exactly 10:00:00
            ' stepStart equals the time and becomes the target. With AlignToStart the grid counts
            ' from StartTime, so a start of 09:00:10 gives targets 09:01:10, 09:02:10 and so on.
            Dim steps = Math.Truncate(updateCurrentTime / HNS_TO_S / interval)
            nextTarget = CLng(Math.Ceiling((steps + 1) * interval) * HNS_TO_S)
            Dim stepStart = Math.Ceiling(steps * interval) * HNS_TO_S
            If AlignToStart Then
                nextTarget += startTick
                stepStart += startTick
                updateCurrentTime += startTick
            End If

            If stepStart >= updateCurrentTime Then
                _currentTarget = CLng(stepStart)
            ElseIf Not nextTarget = _currentTarget Then
                _currentTarget = nextTarget
            End If

            _currentTarget = PullUpToStart(_currentTarget)
            _currentTarget = DropPastEnd(_currentTarget)

            ' Zero means DropPastEnd removed the target; the texts are reset only when the target
            ' changed, and the old window is left as it was.
            If _currentTarget <= 0 Then
                If previousTarget <> _currentTarget Then
                    _targetText = StringTable.GetString503()
                    _windowStartText = StringTable.GetString503()
                End If
                Return
            End If
        End If

        Dim nextAlarmStatusStartTimeTick As Long = _currentTarget - CLng(beforeSec * HNS_TO_S)
        Dim nextAlarmStatusEndTimeTick As Long = _currentTarget + CLng(afterSec * HNS_TO_S)

        ' A new window is built when none exists yet or the search time lies outside the old one;
        ' lead and trail seconds are converted to ticks.
        If _windowEnd = 0 Or _windowEnd < updateCurrentTime Or _windowStart > updateCurrentTime Then
            _windowStart = nextAlarmStatusStartTimeTick
            _windowEnd = nextAlarmStatusEndTimeTick

            _targetText = New Date(_currentTarget).ToString(StringTable.GetString699())
            _windowStartText = New Date(_windowStart).ToString(StringTable.GetString699())
        Else
            _targetText = StringTable.GetString503()
            _windowStartText = StringTable.GetString503()
        End If

        _targetText = New Date(_currentTarget).ToString(StringTable.GetString699())
    End Sub

    Private Function NextEnabledCue(nowTick As Long) As Long
        Dim cueTicks = {CueTimeOne.Ticks, CueTimeTwo.Ticks, CueTimeThree.Ticks}
        Dim cueEnabled = {CueOneEnabled, CueTwoEnabled, CueThreeEnabled}
        Dim cueIndex = 0

        For Each cueTick In cueTicks
            ' cueIndex pairs each cue with its enabled flag. The first enabled cue in order
            ' One, Two, Three that is not yet past is returned, not the earliest.
            If cueTick >= nowTick And cueEnabled(cueIndex) Then
                Return cueTick
            End If
            cueIndex += 1
        Next

        ' Zero means no enabled cue lies ahead, and UpdateTarget then falls back to the interval
        ' grid.
        Return 0
    End Function

    Private Function PullUpToStart(target As Long) As Object
        ' When AlignToStart is set, a target before StartTime moves up to StartTime.
        If Not AlignToStart Then Return target
        Dim startTick = StartTime.Ticks

        If startTick <= target Then
            Return target
        End If

        Return startTick
    End Function

    Private Function DropPastEnd(target As Long) As Object
        ' With LimitToEnd, a target after EndTime becomes 0, which UpdateTarget treats as no
        ' target.
        If Not LimitToEnd Then Return target
        Dim endTick = EndTime.Ticks

        If target <= endTick Then
            Return target
        End If

        Return 0L
    End Function
End Class
