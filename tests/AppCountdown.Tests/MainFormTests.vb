''' <summary>
''' Starts a 3-second countdown from the main window, checks the label, its colour and the board
''' commands, then clicks again to stop it.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub StartCountsDownOnTheWindowAndTheBoardUntilClickedAgain()
        Dim offset = Board.Connect()
        Dim window = Program.Forms.MainForm
        window.Show()
        window.IntervalBox.Value = 3
        Assert.True(window.StartButton.Enabled)

        window.StartButton.PerformClick()
        Try
            Assert.True(PumpUntil(Function() window.CountLabel.Text = "02", 3000))
            Assert.Equal(Color.Red, window.CountLabel.ForeColor)
            Board.WaitFor(offset, "@T1")
            Assert.Contains("@C1", Board.Received(offset))
        Finally
            ' The second click stops the countdown. It sits in Finally so the countdown does not
            ' run on after a failed assert.
            window.StartButton.PerformClick()
        End Try
        Assert.Equal("Start", window.StartButton.Text)
        Dim shown = window.CountLabel.Text
        ' After stopping, 1.5 seconds of pumping must leave the label unchanged, which shows that
        ' no tick still runs.
        Pump(1500)
        Assert.Equal(shown, window.CountLabel.Text)
    End Sub

End Class
