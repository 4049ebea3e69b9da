Namespace My

    ' The options Form1 restores at start and saves as they change, one user-scoped setting each.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property date_format() As Integer
            Get
                Return CType(Me("date_format"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("date_format") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property calc_op() As Integer
            Get
                Return CType(Me("calc_op"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("calc_op") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_inc_start() As Boolean
            Get
                Return CType(Me("bool_inc_start"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_inc_start") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_inc_finish() As Boolean
            Get
                Return CType(Me("bool_inc_finish"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_inc_finish") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_mon() As Boolean
            Get
                Return CType(Me("bool_ign_mon"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_mon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_tue() As Boolean
            Get
                Return CType(Me("bool_ign_tue"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_tue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_wed() As Boolean
            Get
                Return CType(Me("bool_ign_wed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_wed") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_thu() As Boolean
            Get
                Return CType(Me("bool_ign_thu"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_thu") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_fri() As Boolean
            Get
                Return CType(Me("bool_ign_fri"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_fri") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_sat() As Boolean
            Get
                Return CType(Me("bool_ign_sat"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_sat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_sun() As Boolean
            Get
                Return CType(Me("bool_ign_sun"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_sun") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property bool_ign_fed() As Boolean
            Get
                Return CType(Me("bool_ign_fed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("bool_ign_fed") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.datecalc.My.MySettings
            Get
                Return Global.datecalc.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
