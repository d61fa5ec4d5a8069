''' <summary>
''' Tests device discovery over UDP against a DeviceResponder. DeviceFinder must parse $PRM lines,
''' and the Watchdog must hold StatusCache's port across missed scans.
''' </summary>
Public Class DeviceTests

    ''' <summary>
    ''' The description the watchdog accepts, so each answer that should be found carries it.
    ''' </summary>
    Private ReadOnly _wanted As String = App.Resources.StringTable.GetString179()

    <Fact>
    Public Sub FindsTheDevicesThatAnswerAndSkipsMalformedAnswers()
        ' The answers are a well-formed line whose JSON has a quoted comma, a line without $PRM, a
        ' line with broken JSON, and a line with an empty fifth field. Only the first and last
        ' should come back.
        Using responder As New DeviceResponder("$PRM,/dev/ttyUSB9," & _wanted & ",board,{""port"": ""a, b""}",
                                               "hello", "$PRM,no,json,here,{broken", "$PRM,second,Other,cat,")
            Dim devices = New DeviceFinder(13023, "PRN").GetDevices()

            Assert.Equal("PRN", responder.LastQuery)
            Assert.Equal(2, devices.Count)
            Assert.Equal("/dev/ttyUSB9", devices(0).Identifier)
            Assert.Equal(_wanted, devices(0).Description)
            Assert.Equal("board", devices(0).Category)
            ' The payload is parsed as JSON, so the comma inside "a, b" does not split the line.
            Assert.Equal("a, b", devices(0).Payload.Value(Of String)("port"))
            Assert.Equal("second", devices(1).Identifier)
            Assert.Null(devices(1).Payload)
        End Using
    End Sub

    <Fact>
    Public Sub WatchdogKeepsTheDeviceUntilFourScansInARowMissIt()
        ' Clears the cached port so that the first find comes from this test's responder.
        StatusCache._currentPort = ""
        Using responder As New DeviceResponder("$PRM,/dev/ttyUSB5," & _wanted & ",board,")
            Watchdog.Start()
            Assert.True(PumpUntil(Function() StatusCache.CurrentPort() = "/dev/ttyUSB5", 20000))
            Assert.True(StatusCache.IsDevicePresent())

            ' With no answers, every later scan misses.
            responder.Answers = {}
            ' After a single miss, the port and presence are both kept.
            Assert.True(PumpUntil(Function() StatusCache._missCount = 1, 20000))
            Assert.Equal("/dev/ttyUSB5", StatusCache.CurrentPort())
            Assert.True(StatusCache.IsDevicePresent())

            ' Four scans must miss in a row, hence the long wait. The port and refresh ticks are
            ' then cleared together.
            Assert.True(PumpUntil(Function() StatusCache.CurrentPort() = "", 60000))
            Assert.Equal(4, StatusCache._missCount)
            Assert.Equal(0, StatusCache._lastRefreshTicks)
            Assert.False(StatusCache.IsDevicePresent())
        End Using
    End Sub

End Class
