''' <summary>
''' Shows the splash window against a DeviceResponder and checks start-up. With no answers it
''' queries three times, warns and opens the main window; with a matching device it queries once and
''' opens without a warning.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub SearchesThreeTimesThenWarnsAndOpensTheMainWindow()
        ' Hidden first, so Visible afterwards shows that the splash opened it.
        Program.Forms.MainForm.Hide()
        ' The check .NET makes under a debugger: a window's handle is used only on its own thread.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Using responder As New DeviceResponder()
                Dim warning = CloseWhenShown(App.Resources.StringTable.GetString713())
                Dim splash As New SplashForm()
                splash.Show()

                Assert.True(PumpUntil(Function() warning.IsCompleted, 20000))
                Assert.True(warning.Result)
                ' The responder gives no answers, so all three searches miss.
                Assert.Equal(3, responder.Queries)
                Assert.True(PumpUntil(Function() splash.IsDisposed, 5000))
                Assert.True(Program.Forms.MainForm.Visible)
            End Using
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
    End Sub

    <Fact>
    Public Sub FindsTheDeviceAndOpensTheMainWindowWithoutWarning()
        Program.Forms.MainForm.Hide()
        ' Cleared so that the port seen afterwards comes from this start.
        StatusCache._currentPort = ""
        Using responder As New DeviceResponder("$PRM,/dev/ttyUSB6," & App.Resources.StringTable.GetString179() & ",board,")
            Dim splash As New SplashForm()
            splash.Show()

            Assert.True(PumpUntil(Function() splash.IsDisposed, 10000))
            Assert.Equal(1, responder.Queries)
            Assert.Equal("/dev/ttyUSB6", StatusCache.CurrentPort())
            Assert.True(StatusCache.IsDevicePresent())
            Assert.True(Program.Forms.MainForm.Visible)
        End Using
    End Sub

End Class
