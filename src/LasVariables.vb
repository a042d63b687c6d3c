''' <summary>
''' Values shared between forms: the logged-in user, the connection string and the data one form hands
''' to the dialog it opens. Types follow the assignments and uses in the forms (see globals.md).
''' </summary>
Public Module LasVariables

    ' ---- connection and login (set in Acceso.vb) ----
    Public CadenaConexionPrivaviaH As String = My.Settings.CadenaConexionPrivaviaH ' first (internet) connection to SHERCOGESTIONHOTEL
    Public CadenaConexionShercohr As String = My.Settings.CadenaConexionShercohr ' LAN ("equipo") connection, tried first in Acceso_Load
    Public ConexionShercoh As System.Data.SqlClient.SqlConnection
    Public UsuarioActivo As String
    Public UsuarioActivoNombre As String
    Public IDEmpleado As String
    Public Nivelacceso As String
    Public VERSIONsght As String
    Public VERSIONsghtv As String
    Public VERSIONsghtr As String
    Public strIPAddress As String

    ' ---- room map ----
    Public miArrayHabitaciones(,) As Object ' ReDim-med by each filler; cells may hold DBNull.Value
    Public cuantasHabitaHay As Integer
    Public VerHabitaNum As String
    Public CapacidadActual As Integer

    ' ---- rr*: reservation picked in GestionReservas / NuevaReserva2 ----
    Public rridreserva As String
    Public rrfechaini As String
    Public rrfechafin As String
    Public rrfechafin2 As String
    Public rrPAX As String
    Public rrLosDias As Long
    Public rrtipocomida As String

    ' ---- ca3*: CambioHabitaciones ----
    Public ca3idreserva As String
    Public ca3fechaini As Date ' DateDiff(DateInterval.Day, ca3fechaini, …) does not build with String
    Public ca3fechafin As String
    Public ca3hfechafin2 As String
    Public ca3PAX As String
    Public ca3LosDias As Long

    ' ---- ah*: AgregarHuespedes ----
    Public ahidreserva As String
    Public ahfechaini As String
    Public ahfechafin As String
    Public ahfechafin2 As String
    Public ahPAX As String
    Public ahLosDias As Long

    ' ---- nr*: NuevaReserva2 ----
    Public nridreserva As String
    Public nrfechaini As String
    Public nrfechafin As String
    Public nrfechafin2 As String
    Public precompn As String
    Public predesn As String
    Public premedn As String

    ' ---- a3*: ReservarHabitaciones3 ----
    Public a3idreserva As String
    Public a3fechaini As String
    Public a3fechafin As String

    ' ---- mr*: ModificarReserva (filled in GestionReservas.ModificarReserva.vb) ----
    Public mridreserva As String
    Public mrfechaini As String
    Public mrfechafin As String
    Public mrPAX As String
    Public mridcliente As String
    Public mrgrupo As String
    Public mrregimen As String
    Public mresgrupo As String
    Public mrpreciogrupo As String
    Public mrESpreciogrupo As String
    Public mrmenores As String
    Public mrobserva As String
    Public mrtarjeta As String
    Public mrfechacad As String
    Public mrCVC As String
    Public mrnombre As String
    Public mrape1 As String
    Public mrape2 As String
    Public mrtelef As String
    Public mrcorreo As String
    Public mrempresa As String
    Public mrprocedencia As String
    Public mrobservarest As String
    Public mrobservacoci As String
    Public mrobservapis As String
    Public mrobservamant As String

    ' ---- mr*r: ModificarResRest (restaurant booking, GestionReservasRest.FiltrosYEstadoDia.vb) ----
    Public mridreservar As String
    Public mrfechar As String
    Public mrPAXr As String
    Public mrobservar As String
    Public mrnombrer As String
    Public mrtelefr As String
    Public mrcorreor As String
    Public mrcomedor As String
    Public mrservicior As String
    Public mrhorar As String
    Public VerTrazasRt As String
    Public FECHALIST As String

    ' ---- other dialogs' inputs ----
    Public añreserva As String
    Public ITreserva As String
    Public ITregimen As String
    Public ITpreciogrupo As String
    Public ITfecini As String
    Public ITfecfin As String
    Public itnombre As String
    Public PrecioPension As String
    Public VieneDeOtro As Integer
    Public VieneDeOtroh As Integer
    Public VONombre As String
    Public VOApe1 As String
    Public VOApe2 As String
    Public VOTelefono As String
    Public VOEmail As String
    Public VOTarjeta As String
    Public VOCaducidada As String
    Public VOCVV As String
    Public VOEmpresa As String
    Public VOReservaAnt As String
    Public SalonID As Integer
    Public SalonReserva As Integer
    Public SalonNombre As String
    Public SalonTelefono As String

    ' ---- invoices and PDF headers ----
    Public PDFPorrah As String
    Public NomcliPDF As String
    Public DNIPDF As String
    Public direccionPDF As String
    Public LocPDF As String
    Public NumFacPDF As String
    Public FechaFacPDF As String
    Public numfac1 As String
    Public fechafac1 As String
    Public tipofac As String
    Public Facobserva As String
    Public imppartida As String
    Public Efectivofac As Decimal
    Public Tarjetafac As Decimal
    Public Transffac As Decimal
    Public Bizumfac As Decimal
    Public fibase21c As String
    Public fiiva21c As String
    Public fitotal21c As String
    Public fibase10c As String
    Public fiiva10c As String
    Public fitotal10c As String
    Public fibase00c As String
    Public fiiva00c As String
    Public fitotal00c As String
    Public elnumfacrec As String
    Public elprecfacrec As String
    Public Dato1 As String
    Public Dato2 As String
    Public Dato3 As String
    Public Dato4 As String
    Public Dato5 As String
    Public Dato1d As String
    Public Dato4d As String
    Public SQLRESdf As String
    Public SQLHABdf As String
    Public SQLHABdfd As String

    ' ---- menus (AñadirMenus) ----
    Public fechaimpMENU As String
    Public PrecioimpMENU As String
    Public PrecioimpMENUi As String
    Public tEXTOMENU As String
    Public primeravezi As Integer

    ' ---- listings ----
    Public FECHALISTpta As String
    Public Trabajadorch As Object ' cell value from a LEFT JOIN, may be DBNull
    Public cuantosmañana As String

End Module
