''' <summary>
''' Holds user-scoped application settings in one shared, synchronized instance, which the module's
''' Settings property hands out. In Windows Forms builds, the first read of Instance subscribes to
''' application shutdown, so settings are saved on exit when the application's save-on-exit flag is
''' set. Each property reads or writes a named entry through the base class indexer, and attributes
''' supply its default value.
''' </summary>
<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
Friend NotInheritable Class AppSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    ''' <summary>
    ''' Synchronized wraps the new instance so its settings can be used from several threads, and
    ''' the instance is created once per application domain.
    ''' </summary>
    Private Shared defaultInstance As AppSettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New AppSettings), AppSettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            ' Saves through the module property, which returns the same shared instance.
            SettingsHolder.Settings.Save()
        End If
    End Sub
#End If
#End Region

    Public Shared ReadOnly Property Instance() As AppSettings
        Get

#If _MyType = "WindowsForms" Then
            ' The outer test avoids locking once the handler is subscribed. The inner test stops
            ' two threads that both passed the outer test from subscribing twice, which would make
            ' shutdown save twice.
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

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("English")> _
    Public WriteOnly Property Language() As String
        Set(value As String)
            Me("Language") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public WriteOnly Property Title() As String
        Set(value As String)
            Me("Title") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property IsEnabled() As Boolean
        Get
            ' Until a value is stored, this returns the "True" default, converted to Boolean.
            Return CType(Me("IsEnabled"), Boolean)
        End Get
        Set(value As Boolean)
            Me("IsEnabled") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("-")> _
    Public Property Separator() As String
        Get
            Return CType(Me("Separator"), String)
        End Get
        Set(value As String)
            Me("Separator") = value
        End Set
    End Property
End Class

<Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module SettingsHolder

    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
    Friend ReadOnly Property Settings() As AppSettings
        Get
            ' Going through Instance, rather than a field, ensures the shutdown save handler is
            ' registered.
            Return AppSettings.Instance
        End Get
    End Property
End Module
