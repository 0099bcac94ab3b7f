' Holds the application-scoped mail settings (recipient, sender, SMTP server, user name and
' password) in one shared, synchronized settings object. In Windows Forms builds, it also saves
' settings when the application shuts down. Callers reach the values through Default. The first
' call to Default attaches the shutdown handler, then returns the shared instance. Each property
' looks up its value by key in the base settings store and casts it to String.
Namespace My


<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0")> _
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    ''' <summary>
    ''' Synchronized wraps the base settings store so the one instance handed out by Default can be
    ''' read from several threads.
    ''' </summary>
    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    ''' <summary>
    ''' Becomes True once the shutdown handler is attached, so later calls to Default skip both the
    ''' lock and the registration.
    ''' </summary>
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        ' The save happens only when SaveMySettingsOnExit is True, so the application can turn off
        ' saving on exit.
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region

    Public Shared ReadOnly Property [Default]() As MySettings
        Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            ' The second check inside the lock stops two threads that both passed
                            ' the outer check from attaching the handler twice, which would save
                            ' twice at shutdown.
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

    <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("recipient@clinic.example")> _
    Public ReadOnly Property SendToEmailAddress() As String
        Get
            ' The key must match the property name exactly. The indexer returns Object, hence the
            ' CType. Application-scoped settings have only a getter and cannot be changed through
            ' this class at run time.
            Return CType(Me("SendToEmailAddress"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("sender@mailer.example")> _
    Public ReadOnly Property FromEmailAddress() As String
        Get
            Return CType(Me("FromEmailAddress"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10")> _
    Public ReadOnly Property SMTPServerName() As String
        Get
            Return CType(Me("SMTPServerName"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public ReadOnly Property SMTPPassword() As String
        Get
            Return CType(Me("SMTPPassword"), String)
        End Get
    End Property

    <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("smtpuser")> _
    Public ReadOnly Property SMTPUserName() As String
        Get
            ' When the configuration file gives no value, the DefaultSettingValue attribute above
            ' supplies it, as it does for every property here.
            Return CType(Me("SMTPUserName"), String)
        End Get
    End Property
End Class
End Namespace
