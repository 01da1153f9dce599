Namespace My

    ''' <summary>
    ''' The clock's user settings, stored per user and saved when the program ends.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property backgroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("backgroundColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("backgroundColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("69, 69, 69")> _
        Public Property foregroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("foregroundColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("foregroundColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Segoe UI, 48pt")> _
        Public Property setFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("setFont"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("setFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("585, 290")> _
        Public Property windowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("windowSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("windowSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100, 100")> _
        Public Property windowPosition() As Global.System.Drawing.Point
            Get
                Return CType(Me("windowPosition"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("windowPosition") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property showSeconds() As Boolean
            Get
                Return CType(Me("showSeconds"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("showSeconds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property dismissedInitialBox() As Boolean
            Get
                Return CType(Me("dismissedInitialBox"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("dismissedInitialBox") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.WindowsApplication163.My.MySettings
            Get
                Return Global.WindowsApplication163.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
