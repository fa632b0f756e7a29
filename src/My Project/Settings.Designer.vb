Namespace My
    ' The window position and port settings that Main keeps between starts, user-scoped.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property FormX() As Integer
            Get
                Return CType(Me("FormX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FormX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property FormY() As Integer
            Get
                Return CType(Me("FormY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FormY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ComPort() As String
            Get
                Return CType(Me("ComPort"), String)
            End Get
            Set(ByVal value As String)
                Me("ComPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("9600")> _
        Public Property rsSpeed() As String
            Get
                Return CType(Me("rsSpeed"), String)
            End Get
            Set(ByVal value As String)
                Me("rsSpeed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("8")> _
        Public Property rsDataBit() As String
            Get
                Return CType(Me("rsDataBit"), String)
            End Get
            Set(ByVal value As String)
                Me("rsDataBit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("None")> _
        Public Property rsParity() As String
            Get
                Return CType(Me("rsParity"), String)
            End Get
            Set(ByVal value As String)
                Me("rsParity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property rsStopBit() As String
            Get
                Return CType(Me("rsStopBit"), String)
            End Get
            Set(ByVal value As String)
                Me("rsStopBit") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.QUAVELOR.My.MySettings
            Get
                Return Global.QUAVELOR.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
