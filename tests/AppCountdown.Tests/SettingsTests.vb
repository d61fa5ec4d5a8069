''' <summary>
''' Calls the private AutoSaveSettings handler as a shutdown event would, then checks that a new
''' AppSettings reads back SessionId 7.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub SettingsAreSavedWhenTheProgramShutsDown()
        Dim settings = SettingsAccess.Settings
        settings.SessionId = 7
        Try
            GetType(AppSettings).GetMethod("AutoSaveSettings", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {Nothing, EventArgs.Empty})
            Assert.Equal(7, New AppSettings().SessionId)
        Finally
            ' Restores 1 and saves, so the stored settings do not keep the test value.
            settings.SessionId = 1
            settings.Save()
        End Try
    End Sub

End Class
