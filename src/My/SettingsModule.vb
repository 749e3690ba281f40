' Holds the application's user-scoped settings and exposes one shared instance as My.Settings.
' Each property reads and writes its value by name through the ApplicationSettingsBase indexer.
' Reading Default, directly or through the Settings module property, attaches a Shutdown handler
' the first time. At shutdown that handler saves every changed value if the project's save-on-exit
' option is on. Assigning a property only changes the value in memory until Save runs.
Imports Microsoft.VisualBasic

Namespace My

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0")> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' The instance is wrapped with SettingsBase.Synchronized so that property access is
        ''' synchronized across threads. The cast is needed because Synchronized is typed as
        ''' SettingsBase.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.SettingsBase.Synchronized(New MySettings()), MySettings)

        ''' <summary>
        ''' Records whether AutoSaveSettings is attached to Shutdown, so repeated reads of Default
        ''' do not add it again and save more than once.
        ''' </summary>
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Object, ByVal e As EventArgs)
            ' My.Settings resolves to the same Default instance, so this saves the values the rest
            ' of the program has been changing.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                ' The outer test skips the lock on nearly every call once the handler is attached.
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        ' The test is repeated inside the lock because two threads can both pass
                        ' the outer test, and only one of them may add the handler.
                        If Not addedHandler Then
                            ' The handler is attached lazily, so settings are saved at shutdown
                            ' only if Default or My.Settings was read at least once during the
                            ' run.
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        'Declare some settings here 
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SelectedEditorTheme() As String
            Get
                ' The key must match the property name exactly, or the indexer throws. Because the
                ' default value attribute is an empty string, a new user gets an empty string
                ' here, not Nothing.
                Return CStr(Me("SelectedEditorTheme"))
            End Get
            Set(ByVal value As String)
                ' The new value is kept in memory only until Save writes it to the user's settings
                ' store.
                Me("SelectedEditorTheme") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property UserEmail() As String
            Get
                Return CStr(Me("UserEmail"))
            End Get
            Set(ByVal value As String)
                Me("UserEmail") = value
            End Set
        End Property
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property PromptNewUpdate() As Boolean
            Get
                ' The default value text "True" is converted to Boolean, so the update prompt
                ' stays on until the user turns it off.
                Return CBool(Me("PromptNewUpdate"))
            End Get
            Set(ByVal value As Boolean)
                Me("PromptNewUpdate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property PageContainerLayout() As String
            Get
                Return CStr(Me("PageContainerLayout"))
            End Get
            Set(ByVal value As String)
                Me("PageContainerLayout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Setting() As String
            Get
                Return CStr(Me("Setting"))
            End Get
            Set(ByVal value As String)
                Me("Setting") = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings instead of naming the module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As MySettings
            Get
                ' Every access to My.Settings goes through Default, which also makes sure the
                ' save-on-shutdown handler is attached.
                Return MySettings.Default
            End Get
        End Property

    End Module

End Namespace
