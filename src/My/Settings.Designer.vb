Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property WarnDupFiles() As Boolean
            Get
                Return CType(Me("WarnDupFiles"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WarnDupFiles") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property WarnCloakedLibs() As Boolean
            Get
                Return CType(Me("WarnCloakedLibs"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WarnCloakedLibs") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property SaveSettings() As Boolean
            Get
                Return CType(Me("SaveSettings"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SaveSettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AskTargetDir() As Boolean
            Get
                Return CType(Me("AskTargetDir"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AskTargetDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultInstDir() As String
            Get
                Return CType(Me("DefaultInstDir"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultInstDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property InstallLibsSubFldr() As Boolean
            Get
                Return CType(Me("InstallLibsSubFldr"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("InstallLibsSubFldr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultDownLdDir() As String
            Get
                Return CType(Me("DefaultDownLdDir"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultDownLdDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultLogodds() As String
            Get
                Return CType(Me("DefaultLogodds"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultLogodds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UseLogoMissing() As Boolean
            Get
                Return CType(Me("UseLogoMissing"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseLogoMissing") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultSplash() As String
            Get
                Return CType(Me("DefaultSplash"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultSplash") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UseSplashMissing() As Boolean
            Get
                Return CType(Me("UseSplashMissing"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseSplashMissing") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultFlag() As String
            Get
                Return CType(Me("DefaultFlag"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultFlag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UseDefaultFlag() As Boolean
            Get
                Return CType(Me("UseDefaultFlag"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseDefaultFlag") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fixed3D")> _
        Public ReadOnly Property BorderStyle() As Global.System.Windows.Forms.BorderStyle
            Get
                Return CType(Me("BorderStyle"), Global.System.Windows.Forms.BorderStyle)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property SaveDownldDir() As Boolean
            Get
                Return CType(Me("SaveDownldDir"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SaveDownldDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property FirstRun() As Boolean
            Get
                Return CType(Me("FirstRun"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FirstRun") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DefaultLibInstDir() As String
            Get
                Return CType(Me("DefaultLibInstDir"), String)
            End Get
            Set(ByVal value As String)
                Me("DefaultLibInstDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property HideUninstallBtn() As Boolean
            Get
                Return CType(Me("HideUninstallBtn"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HideUninstallBtn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Username() As String
            Get
                Return CType(Me("Username"), String)
            End Get
            Set(ByVal value As String)
                Me("Username") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.TW08Caddiex64.My.MySettings
            Get
                Return Global.TW08Caddiex64.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
