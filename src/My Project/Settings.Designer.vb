Namespace My

    'User-scoped settings: calibration, window place, Log Pressure and the data folder.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PressureSlope() As Single
            Get
                Return CType(Me("PressureSlope"), Single)
            End Get
            Set(ByVal value As Single)
                Me("PressureSlope") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PressureYIntercept() As Single
            Get
                Return CType(Me("PressureYIntercept"), Single)
            End Get
            Set(ByVal value As Single)
                Me("PressureYIntercept") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PressureZeroOffset() As Integer
            Get
                Return CType(Me("PressureZeroOffset"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PressureZeroOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("4095")> _
        Public Property PressureHighOffset() As Integer
            Get
                Return CType(Me("PressureHighOffset"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PressureHighOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property PressureHighValue() As Double
            Get
                Return CType(Me("PressureHighValue"), Double)
            End Get
            Set(ByVal value As Double)
                Me("PressureHighValue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ThrustSlope() As Single
            Get
                Return CType(Me("ThrustSlope"), Single)
            End Get
            Set(ByVal value As Single)
                Me("ThrustSlope") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ThrustYIntercept() As Single
            Get
                Return CType(Me("ThrustYIntercept"), Single)
            End Get
            Set(ByVal value As Single)
                Me("ThrustYIntercept") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ThrustZeroOffset() As Integer
            Get
                Return CType(Me("ThrustZeroOffset"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ThrustZeroOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ThrustHighValue() As Double
            Get
                Return CType(Me("ThrustHighValue"), Double)
            End Get
            Set(ByVal value As Double)
                Me("ThrustHighValue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ThrustHighOffset() As Integer
            Get
                Return CType(Me("ThrustHighOffset"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ThrustHighOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property MainScreenLoc() As Global.System.Drawing.Point
            Get
                Return CType(Me("MainScreenLoc"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("MainScreenLoc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property MainScreenSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("MainScreenSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("MainScreenSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property LogPressure() As Boolean
            Get
                Return CType(Me("LogPressure"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("LogPressure") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CurrentPath() As String
            Get
                Return CType(Me("CurrentPath"), String)
            End Get
            Set(ByVal value As String)
                Me("CurrentPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IUpgraded() As Boolean
            Get
                Return CType(Me("IUpgraded"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IUpgraded") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.BRINERA.My.MySettings
            Get
                Return Global.BRINERA.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
