Namespace My

    'The program's user settings, with their defaults.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AutoconnectCOM() As Boolean
            Get
                Return CType(Me("AutoconnectCOM"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoconnectCOM") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property COMLogLevel() As Integer
            Get
                Return CType(Me("COMLogLevel"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("COMLogLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ComPort() As String
            Get
                Return CType(Me("ComPort"), String)
            End Get
            Set(ByVal value As String)
                Me("ComPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ComPortCol() As String
            Get
                Return CType(Me("ComPortCol"), String)
            End Get
            Set(ByVal value As String)
                Me("ComPortCol") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property CyclicTestMode() As Boolean
            Get
                Return CType(Me("CyclicTestMode"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CyclicTestMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ExpertMode() As Boolean
            Get
                Return CType(Me("ExpertMode"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ExpertMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50")>
        Public Property HighTemp() As Double
            Get
                Return CType(Me("HighTemp"), Double)
            End Get
            Set(ByVal value As Double)
                Me("HighTemp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property LogCOMToFile() As Boolean
            Get
                Return CType(Me("LogCOMToFile"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("LogCOMToFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")>
        Public Property NormTemp() As Double
            Get
                Return CType(Me("NormTemp"), Double)
            End Get
            Set(ByVal value As Double)
                Me("NormTemp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property OptionCode() As String
            Get
                Return CType(Me("OptionCode"), String)
            End Get
            Set(ByVal value As String)
                Me("OptionCode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PreBeadSize() As UInteger
            Get
                Return CType(Me("PreBeadSize"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("PreBeadSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PreBeadType() As String
            Get
                Return CType(Me("PreBeadType"), String)
            End Get
            Set(ByVal value As String)
                Me("PreBeadType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PreInnerDiam() As UInteger
            Get
                Return CType(Me("PreInnerDiam"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("PreInnerDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PreLength() As UInteger
            Get
                Return CType(Me("PreLength"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("PreLength") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PreOperatorID() As String
            Get
                Return CType(Me("PreOperatorID"), String)
            End Get
            Set(ByVal value As String)
                Me("PreOperatorID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PreOuterDiam() As UInteger
            Get
                Return CType(Me("PreOuterDiam"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("PreOuterDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PrePullDate() As String
            Get
                Return CType(Me("PrePullDate"), String)
            End Get
            Set(ByVal value As String)
                Me("PrePullDate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property PreUserID() As UInteger
            Get
                Return CType(Me("PreUserID"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("PreUserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PreUserLbl() As String
            Get
                Return CType(Me("PreUserLbl"), String)
            End Get
            Set(ByVal value As String)
                Me("PreUserLbl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("5")>
        Public Property ReturnTime() As String
            Get
                Return CType(Me("ReturnTime"), String)
            End Get
            Set(ByVal value As String)
                Me("ReturnTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ServerLogLevel() As Integer
            Get
                Return CType(Me("ServerLogLevel"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ServerLogLevel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ShowGraph() As Boolean
            Get
                Return CType(Me("ShowGraph"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowGraph") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property TestCycleTime() As UInteger
            Get
                Return CType(Me("TestCycleTime"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("TestCycleTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("30")>
        Public Property TiltPosition() As String
            Get
                Return CType(Me("TiltPosition"), String)
            End Get
            Set(ByVal value As String)
                Me("TiltPosition") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property TiltSpeed() As String
            Get
                Return CType(Me("TiltSpeed"), String)
            End Get
            Set(ByVal value As String)
                Me("TiltSpeed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("40")>
        Public Property WorkPosition() As String
            Get
                Return CType(Me("WorkPosition"), String)
            End Get
            Set(ByVal value As String)
                Me("WorkPosition") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.LanreTec.My.MySettings
            Get
                Return Global.LanreTec.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
