Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        'Saved when the program ends normally (My.Application.SaveMySettingsOnExit).
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Static addedHandler As Boolean
                If Not addedHandler Then
                    AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                    addedHandler = True
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ZipArchiveLocation() As String
            Get
                Return CType(Me("ZipArchiveLocation"), String)
            End Get
            Set
                Me("ZipArchiveLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property UserZipLocation() As String
            Get
                Return CType(Me("UserZipLocation"), String)
            End Get
            Set
                Me("UserZipLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DefaultArchivesFileLocation() As String
            Get
                Return CType(Me("DefaultArchivesFileLocation"), String)
            End Get
            Set
                Me("DefaultArchivesFileLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DefaultEmailsFileLocation() As String
            Get
                Return CType(Me("DefaultEmailsFileLocation"), String)
            End Get
            Set
                Me("DefaultEmailsFileLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DefaultZipLocation() As String
            Get
                Return CType(Me("DefaultZipLocation"), String)
            End Get
            Set
                Me("DefaultZipLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Details")>
        Public Property StartupProfilesView() As String
            Get
                Return CType(Me("StartupProfilesView"), String)
            End Get
            Set
                Me("StartupProfilesView") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AlwaysBackup() As String
            Get
                Return CType(Me("AlwaysBackup"), String)
            End Get
            Set
                Me("AlwaysBackup") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PublishingTo() As String
            Get
                Return CType(Me("PublishingTo"), String)
            End Get
            Set
                Me("PublishingTo") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property StagingUserName() As String
            Get
                Return CType(Me("StagingUserName"), String)
            End Get
            Set
                Me("StagingUserName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property StagingPassword() As String
            Get
                Return CType(Me("StagingPassword"), String)
            End Get
            Set
                Me("StagingPassword") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ChromeLocation() As String
            Get
                Return CType(Me("ChromeLocation"), String)
            End Get
            Set
                Me("ChromeLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AlwaysShowPublishingDetails() As Boolean
            Get
                Return CType(Me("AlwaysShowPublishingDetails"), Boolean)
            End Get
            Set
                Me("AlwaysShowPublishingDetails") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property CheckNewVersionOnStartup() As Boolean
            Get
                Return CType(Me("CheckNewVersionOnStartup"), Boolean)
            End Get
            Set
                Me("CheckNewVersionOnStartup") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Sound() As Integer
            Get
                Return CType(Me("Sound"), Integer)
            End Get
            Set
                Me("Sound") = Value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.PubAssist.My.MySettings
            Get
                Return Global.PubAssist.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
