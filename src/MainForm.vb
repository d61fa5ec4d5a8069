Partial Friend Class MainForm

    Private _clock As CountdownClock
    Private _timer As CountdownTimer

    ''' <summary>
    ''' InitializeComponent must run first so the form's size and title are set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The interval in seconds between countdown targets, as ConfigForm saves it.
    ''' </summary>
    Friend ReadOnly Property CurrentValue As Decimal
        Get
            Return IntervalBox.Value
        End Get
    End Property

    ''' <summary>
    ''' Sets the interval from the text ConfigForm saved.
    ''' </summary>
    Friend Sub ApplyValue(text As String)
        IntervalBox.Value = CDec(text)
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Watchdog.Start()
    End Sub

    Private Sub MainForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Watchdog.Stop()
        StopCountdowns()
        SerialPortService.GetInstance().StopWriter()
    End Sub

    Private Sub ConnectionButton_Click(sender As Object, e As EventArgs) Handles ConnectionButton.Click
        My.Forms.PortForm.Show()
    End Sub

    Private Sub SettingsButton_Click(sender As Object, e As EventArgs) Handles SettingsButton.Click
        My.Forms.ConfigForm.Show()
    End Sub

    Private Sub SelectionButton_Click(sender As Object, e As EventArgs) Handles SelectionButton.Click
        My.Forms.SelectionForm.Show()
    End Sub

    ''' <summary>
    ''' The first click starts the board's countdown to the next interval target and the on-screen
    ''' countdown over the same interval; the second click stops both.
    ''' </summary>
    Private Sub StartButton_Click(sender As Object, e As EventArgs) Handles StartButton.Click
        If _clock IsNot Nothing Then
            StopCountdowns()
            Return
        End If
        Dim interval = CInt(IntervalBox.Value)

        _clock = New CountdownClock()
        _clock.SetTitle("T")
        _clock.SetMessage("C")
        _clock.SetMessageIndex(1)
        _clock.SetLeadSeconds(5)
        _clock.SetTrailSeconds(1)
        _clock.SetShowHundredths(False)
        _clock.SetFinalText("GO")
        _clock.SetColorsEnabled(True)
        _clock.SetBaseColor(Color.Lime)
        _clock.SetStepDurations({3, 1})
        _clock.SetStepColors({Color.Yellow, Color.Red})
        _clock.SetReachedColor(Color.Red)
        _clock.SetPlayCueSounds(True)
        _clock.SetIntervalSeconds(interval)
        _clock.StartWorker()

        _timer = New CountdownTimer With {
            .TotalSeconds = interval, .MinimumSeconds = 1, .ResetSeconds = 1, .Repeat = True,
            .HighThreshold = 10, .LowThreshold = 3,
            .HighColor = Color.Lime, .MidColor = Color.Yellow, .LowColor = Color.Red,
            .UpdateCallback = AddressOf ShowCount}
        _timer.Start()
        StartButton.Text = "Stop"
    End Sub

    Private Sub StopCountdowns()
        If _clock IsNot Nothing Then _clock.Stop()
        If _timer IsNot Nothing Then _timer.Stop()
        _clock = Nothing
        _timer = Nothing
        StartButton.Text = "Start"
    End Sub

    ''' <summary>
    ''' CountdownTimer calls this on its own thread, so the label is set on the UI thread.
    ''' </summary>
    Private Sub ShowCount(text As String, finished As Boolean, color As Color)
        BeginInvoke(Sub()
                        CountLabel.Text = text
                        CountLabel.ForeColor = color
                    End Sub)
    End Sub

End Class
