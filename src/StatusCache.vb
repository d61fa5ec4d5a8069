Imports App.Resources

''' <summary>
''' ïŋ―bïŋ―ïŋ―ïŋ―Zïŋ―ïŋ―ïŋ―ïŋ― ïŋ―Sïŋ―}ïŋ―Nïŋ―ïŋ― ïŋ―Ėïŋ―.
''' </summary>
Friend Module StatusCache

    Friend _wantedDescription As String = StringTable.GetString179()

    Friend _currentPort As String = StringTable.GetString153()

    ''' <summary>
    ''' Zero means never refreshed, and IsDevicePresent then returns False.
    ''' </summary>
    Friend _lastRefreshTicks As Long = 0
    Friend _missCount As Long = 1000

    Friend Function IsDevicePresent() As Boolean
        ' Returns True only when a refresh happened within the last 50 seconds and a port name is
        ' set.
        Return If(_lastRefreshTicks < DateTime.Now.AddSeconds(-50).Ticks, False, _currentPort <> StringTable.GetString153())
    End Function

    Friend Function CurrentPort() As String
        Return _currentPort
    End Function

End Module
