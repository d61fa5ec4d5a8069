' A splash screen advances a progress bar on Timer1 while a pool thread searches for the device
' whose description matches StatusCache._wantedDescription, storing its identifier and the refresh
' time in StatusCache. BigTreatment sets bft when the search ends, found or not, and the next
' timer tick then hides the splash, shows MainForm and closes.
Imports App.Resources

Partial Class SplashForm
    Private lsi As Double = 17 'LoadingScreenInterval : 計測間隔(ms)
    Private ltm As Double = 1500 'LoadingTime Minimum : 最短表示時間(ms)
    Private Stack As Double = 0
    Private bft As Boolean = False 'BigFilesTreatment : 追加データロード完了

    Public Sub New()
        InitializeComponent()
        Timer1.Start()

        SetUp()
    End Sub
    Private Sub SetUp()
        My.Application.SplashScreen = Me
        My.Application.MinimumSplashScreenDisplayTime = 30000000

        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub SplashScreen_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadingText.Text = StringTable.GetString685()
        Timer1.Start()

        Start()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stack grows by 17/1500 ≈ 0.0113 per tick, and Increment gets it rounded to an Integer,
        ' so the bar starts moving after about 45 ticks.
        Stack += (lsi / ltm)
        ProgressBar1.Increment(Stack)

        Console.WriteLine(bft)

        If Not bft Then Return

        Me.Hide()
        My.Forms.MainForm.Show()
        Me.Close()
    End Sub

    Private Async Function Start() As Task
        Await Task.Delay(500)
        Await Task.Run(AddressOf BigTreatment)
    End Function
    Private Async Function BigTreatment() As Task
        Dim found As Boolean = False
        Dim attempt As Integer = 0
        ' Up to three attempts run 500 ms apart; when several devices match, the last one
        ' enumerated wins.
        Do While Not found And attempt < 3
            For Each device In New DeviceFinder(13023, StringTable.GetString703()).GetDevices()
                If device.Description = StatusCache._wantedDescription Then
                    StatusCache._lastRefreshTicks = DateTime.Now.Ticks
                    StatusCache._currentPort = device.Identifier
                    found = True
                End If
            Next

            attempt += 1
            If found Then Continue Do
            Await Task.Delay(500)
        Loop

        ' The warning is shown on the splash's own thread; this method runs on a pool thread.
        If Not found Then Invoke(Sub() MessageBox.Show(Me, StringTable.GetString712(), StringTable.GetString713(), MessageBoxButtons.OK, MessageBoxIcon.Error))

        bft = True
    End Function
End Class
