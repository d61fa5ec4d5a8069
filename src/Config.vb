' Holds the program's persisted settings behind one shared, synchronized instance: GetInstance
' hands it out and, on first use in a Windows Forms build, hooks application shutdown so settings
' are saved then if the application's save-on-exit option is on. SessionId is a per-user, writable
' value, while DeviceAddress is application-wide and read-only. SettingsAccess.Settings is the
' usual way in, so a first read through it also installs the save hook.
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"), _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
Partial Friend NotInheritable Class AppSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    ''' <summary>
    ''' Synchronized wraps the instance so property reads and writes from different threads are
    ''' serialized.
    ''' </summary>
    Private Shared defaultInstance As AppSettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New AppSettings), AppSettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            SettingsAccess.Settings.Save()
        End If
    End Sub
#End If
#End Region

    Public Shared ReadOnly Property GetInstance() As AppSettings
        Get

#If _MyType = "WindowsForms" Then
            ' The outer check skips the lock once the handler is registered; the inner one stops
            ' two threads that both passed the outer check from adding the handler twice, which
            ' would save twice at shutdown.
            If Not addedHandler Then
                SyncLock addedHandlerLockObject
                    If Not addedHandler Then
                        AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                        addedHandler = True
                    End If
                End SyncLock
            End If
#End If
            Return defaultInstance
        End Get
    End Property

    ''' <summary>
    ''' The session id that SelectionForm puts in every command it sends.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property SessionId() As Integer
        Get
            Return CType(Me("SessionId"), Integer)
        End Get
        Set
            ' Changes stay in memory until Save runs, which AutoSaveSettings does at shutdown.
            Me("SessionId") = value
        End Set
    End Property

    ''' <summary>
    ''' The address that the device search sends its query to (App.config).
    ''' </summary>
    <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
    Public ReadOnly Property DeviceAddress() As String
        Get
            Return CType(Me("DeviceAddress"), String)
        End Get
    End Property
End Class

<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module SettingsAccess
    ''' <summary>
    '''''A. My.Settings ïŋ―ïŋ―ïŋ―Üjïŋ― ïŋ―×g.
    ''' </summary>
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
    Friend ReadOnly Property Settings() As Global.App.Countdown.AppSettings
        Get
            ' Going through GetInstance rather than the field makes the first access register the
            ' shutdown save.
            Return Global.App.Countdown.AppSettings.GetInstance
        End Get
    End Property
End Module
