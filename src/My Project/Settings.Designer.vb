Namespace My

    ''' <summary>
    ''' The user settings of the main window and the watch folder, saved between runs.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Under Mono a setting that was not read since the last Reload is written empty; each one is
        ''' read and set again first, so that every value is written.
        ''' </summary>
        Public Overrides Sub Save()
            For Each setting As Global.System.Configuration.SettingsProperty In Properties
                Me(setting.Name) = Me(setting.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("MOV DNxHD 120 - 8-bit")>
        Public Property CodecSetting() As String
            Get
                Return CType(Me("CodecSetting"), String)
            End Get
            Set(value As String)
                Me("CodecSetting") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("25i")>
        Public Property FramerateSetting() As String
            Get
                Return CType(Me("FramerateSetting"), String)
            End Get
            Set(value As String)
                Me("FramerateSetting") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Auto-select High Depth Codec")>
        Public Property ColorDepthSetting() As String
            Get
                Return CType(Me("ColorDepthSetting"), String)
            End Get
            Set(value As String)
                Me("ColorDepthSetting") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("STD. (fast)")>
        Public Property P2ISetting() As String
            Get
                Return CType(Me("P2ISetting"), String)
            End Get
            Set(value As String)
                Me("P2ISetting") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property OutputFolder() As String
            Get
                Return CType(Me("OutputFolder"), String)
            End Get
            Set(value As String)
                Me("OutputFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property WatchFolderIN() As String
            Get
                Return CType(Me("WatchFolderIN"), String)
            End Get
            Set(value As String)
                Me("WatchFolderIN") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property WatchFolderOUT() As String
            Get
                Return CType(Me("WatchFolderOUT"), String)
            End Get
            Set(value As String)
                Me("WatchFolderOUT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property INOUTFPS() As Integer
            Get
                Return CType(Me("INOUTFPS"), Integer)
            End Get
            Set(value As Integer)
                Me("INOUTFPS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ConvertedClips() As Integer
            Get
                Return CType(Me("ConvertedClips"), Integer)
            End Get
            Set(value As Integer)
                Me("ConvertedClips") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.DroneDocPro.My.MySettings
            Get
                Return Global.DroneDocPro.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
