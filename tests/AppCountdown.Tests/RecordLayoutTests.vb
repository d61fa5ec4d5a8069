''' <summary>
''' Checks fixed formats: the marshalled size of the device record, DeviceInfo's $PRM line,
''' ReadPackedString's nine-byte slots and StatusCache's presence rule.
''' </summary>
Public Class RecordLayoutTests

    <Fact>
    Public Sub DeviceRecordIs578BytesAndFormatsAsPrmLine()
        Assert.Equal(578, Marshal.SizeOf(GetType(StartTimeManagerLite.NU_INFO)))
        Dim device As New DeviceInfo With {.Identifier = "/dev/ttyUSB9", .Description = "Board", .Category = "c"}
        ' Fields are joined by commas after $PRM, and an empty payload leaves a trailing comma.
        Assert.Equal("$PRM,/dev/ttyUSB9,Board,c,", device.ToString())
    End Sub

    <Fact>
    Public Sub UnpacksModuleCodesFromNineByteSlots()
        ' 27 bytes make three nine-byte slots. Slot 0 is all zeros and reads as "", slot 1 is "AB"
        ' padded with zeros, and slot 2 fills all nine bytes with no terminator.
        Dim code(26) As Byte
        Text.Encoding.ASCII.GetBytes("AB").CopyTo(code, 9)
        Text.Encoding.ASCII.GetBytes("ABCDEFGHI").CopyTo(code, 18)
        Assert.Equal("", DinkeyApi.ReadPackedString(code, 0))
        Assert.Equal("AB", DinkeyApi.ReadPackedString(code, 1))
        Assert.Equal("ABCDEFGHI", DinkeyApi.ReadPackedString(code, 2))
    End Sub

    <Fact>
    Public Sub DeviceCountsAsPresentOnlyWhenRecentlySeenOnAPort()
        Try
            StatusCache._currentPort = "/dev/ttyUSB9"
            StatusCache._lastRefreshTicks = 0
            Assert.False(StatusCache.IsDevicePresent())
            StatusCache._lastRefreshTicks = DateTime.Now.Ticks
            Assert.True(StatusCache.IsDevicePresent())
            ' A refresh sixty seconds old counts as stale.
            StatusCache._lastRefreshTicks = DateTime.Now.AddSeconds(-60).Ticks
            Assert.False(StatusCache.IsDevicePresent())
            StatusCache._lastRefreshTicks = DateTime.Now.Ticks
            ' A recent refresh with an empty port still means no device.
            StatusCache._currentPort = ""
            Assert.False(StatusCache.IsDevicePresent())
        Finally
            ' Resets the ticks so that later tests start with no device.
            StatusCache._lastRefreshTicks = 0
        End Try
    End Sub

End Class
