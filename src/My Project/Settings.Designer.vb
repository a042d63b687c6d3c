Namespace My

    'The program's settings (app.config): the connection strings of the database server, the reservations mail account's
    'password and the code that lets a checked-out booking be changed.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'Internet route to SHERCOGESTIONHOTEL (global CadenaConexionPrivaviaH).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;User ID=sa;password=standin;initial catalog=SHERCOGESTIONHOTEL;Integrated Security=false;Connection Timeout=5")>
        Public ReadOnly Property CadenaConexionPrivaviaH() As String
            Get
                Return CType(Me("CadenaConexionPrivaviaH"), String)
            End Get
        End Property

        'LAN route ("equipo"), tried first at login (global CadenaConexionShercohr).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;User ID=sa;password=standin;initial catalog=SHERCOGESTIONHOTEL;Integrated Security=false;Connection Timeout=2")>
        Public ReadOnly Property CadenaConexionShercohr() As String
            Get
                Return CType(Me("CadenaConexionShercohr"), String)
            End Get
        End Property

        'The LAN connection string that the login takes over once the LAN route opens.
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,1433;User ID=sa;password=standin;initial catalog=SHERCOGESTIONHOTEL;Integrated Security=false;Connection Timeout=2")>
        Public ReadOnly Property CadenaConexionLan() As String
            Get
                Return CType(Me("CadenaConexionLan"), String)
            End Get
        End Property

        'Password of reservas@hostalmiravista.example on the mail server (ReservaRest, ModificarReserva), from app.config only.
        <Global.System.Configuration.ApplicationScopedSettingAttribute()>
        Public ReadOnly Property ClaveCorreoReservas() As String
            Get
                Return CType(Me("ClaveCorreoReservas"), String)
            End Get
        End Property

        'The modification code asked before a checked-out booking is changed (GestionReservas, GestionReservas2), from
        'app.config only.
        <Global.System.Configuration.ApplicationScopedSettingAttribute()>
        Public ReadOnly Property CodigoModificacion() As String
            Get
                Return CType(Me("CodigoModificacion"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.SelbeVel.My.MySettings
            Get
                Return Global.SelbeVel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
