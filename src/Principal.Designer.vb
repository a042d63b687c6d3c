Partial Class Principal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Principal))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ReservasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaReservaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestiónDeReservasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservaRestauranteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficoDeOcupaciónPorMesesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiberarHabitacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CierreDiarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadranteOcupaciónToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadranteSalonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestiónSalonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservarSalónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccesoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlDíaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlCierresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadrantesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OcupaciónRestauranteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OcupaciónHabitacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PorTipoDeHabitacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrevisiónComedorToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HabitacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MantenimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TotalDisponibilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoProductoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AñadirPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlAlbaranesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadranteOcupaciónToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrevisiónComedorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminisradorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlAccionesReservasRestauranteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlAccionesReservasRestauranteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoPuertaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearFicheroGuardiaCivilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaseManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlFacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlFacturasGestoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlFacturasRectificativasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturaManualToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FACTURToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesarolloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FechasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasePuertaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MivinexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SymeviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Timerchk = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LabelUsuarioConc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Labelprversion = New System.Windows.Forms.Label()
        Me.PanelContenedor = New System.Windows.Forms.Panel()
        Me.CofiguraciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarPreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HabitacionesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenúYRegimenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HabitacionesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimiteRestauranteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoGuardiaCivilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenusToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BloqueoHabitacionesEnLaWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HospedadosPorDiasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerHabitaDispToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoHabitacionesOcupadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturarSalonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestionReservas2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservarHabitaciones3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservarPorTipoHabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservasWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BolqueoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightGray
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReservasToolStripMenuItem, Me.ControlToolStripMenuItem, Me.ProveedoresToolStripMenuItem, Me.AdminisradorToolStripMenuItem, Me.ListadosToolStripMenuItem, Me.FacturasToolStripMenuItem, Me.DesarolloToolStripMenuItem, Me.PasePuertaToolStripMenuItem, Me.CofiguraciónToolStripMenuItem, Me.MivinexToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1013, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ReservasToolStripMenuItem
        '
        Me.ReservasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaReservaToolStripMenuItem, Me.GestiónDeReservasToolStripMenuItem, Me.ReservaRestauranteToolStripMenuItem, Me.GraficoDeOcupaciónPorMesesToolStripMenuItem, Me.VerHabitaDispToolStripMenuItem, Me.LiberarHabitacionesToolStripMenuItem, Me.CierreDiarioToolStripMenuItem, Me.CuadranteOcupaciónToolStripMenuItem1, Me.BlogToolStripMenuItem, Me.SalonesToolStripMenuItem})
        Me.ReservasToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ReservasToolStripMenuItem.Name = "ReservasToolStripMenuItem"
        Me.ReservasToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.ReservasToolStripMenuItem.Text = "Reservas"
        '
        'NuevaReservaToolStripMenuItem
        '
        Me.NuevaReservaToolStripMenuItem.Name = "NuevaReservaToolStripMenuItem"
        Me.NuevaReservaToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.NuevaReservaToolStripMenuItem.Text = "Nueva reserva"
        '
        'GestiónDeReservasToolStripMenuItem
        '
        Me.GestiónDeReservasToolStripMenuItem.Name = "GestiónDeReservasToolStripMenuItem"
        Me.GestiónDeReservasToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.GestiónDeReservasToolStripMenuItem.Text = "Gestión de reservas"
        '
        'ReservaRestauranteToolStripMenuItem
        '
        Me.ReservaRestauranteToolStripMenuItem.Name = "ReservaRestauranteToolStripMenuItem"
        Me.ReservaRestauranteToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ReservaRestauranteToolStripMenuItem.Text = "Reservas restaurante"
        '
        'GraficoDeOcupaciónPorMesesToolStripMenuItem
        '
        Me.GraficoDeOcupaciónPorMesesToolStripMenuItem.Name = "GraficoDeOcupaciónPorMesesToolStripMenuItem"
        Me.GraficoDeOcupaciónPorMesesToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.GraficoDeOcupaciónPorMesesToolStripMenuItem.Text = "Grafico de ocupación por meses"
        '
        'LiberarHabitacionesToolStripMenuItem
        '
        Me.LiberarHabitacionesToolStripMenuItem.Name = "LiberarHabitacionesToolStripMenuItem"
        Me.LiberarHabitacionesToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.LiberarHabitacionesToolStripMenuItem.Text = "Liberar habitaciones"
        '
        'CierreDiarioToolStripMenuItem
        '
        Me.CierreDiarioToolStripMenuItem.Name = "CierreDiarioToolStripMenuItem"
        Me.CierreDiarioToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.CierreDiarioToolStripMenuItem.Text = "Cierre diario"
        '
        'CuadranteOcupaciónToolStripMenuItem1
        '
        Me.CuadranteOcupaciónToolStripMenuItem1.Name = "CuadranteOcupaciónToolStripMenuItem1"
        Me.CuadranteOcupaciónToolStripMenuItem1.Size = New System.Drawing.Size(301, 22)
        Me.CuadranteOcupaciónToolStripMenuItem1.Text = "Cuadrante ocupación"
        '
        'BlogToolStripMenuItem
        '
        Me.BlogToolStripMenuItem.Name = "BlogToolStripMenuItem"
        Me.BlogToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.BlogToolStripMenuItem.Text = "Tareas pendientes"
        '
        'SalonesToolStripMenuItem
        '
        Me.SalonesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CuadranteSalonesToolStripMenuItem, Me.GestiónSalonesToolStripMenuItem, Me.ReservarSalónToolStripMenuItem})
        Me.SalonesToolStripMenuItem.Name = "SalonesToolStripMenuItem"
        Me.SalonesToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.SalonesToolStripMenuItem.Text = "Salones"
        '
        'CuadranteSalonesToolStripMenuItem
        '
        Me.CuadranteSalonesToolStripMenuItem.Name = "CuadranteSalonesToolStripMenuItem"
        Me.CuadranteSalonesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.CuadranteSalonesToolStripMenuItem.Text = "Cuadrante salones"
        '
        'GestiónSalonesToolStripMenuItem
        '
        Me.GestiónSalonesToolStripMenuItem.Name = "GestiónSalonesToolStripMenuItem"
        Me.GestiónSalonesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.GestiónSalonesToolStripMenuItem.Text = "Gestión Salones"
        '
        'ReservarSalónToolStripMenuItem
        '
        Me.ReservarSalónToolStripMenuItem.Name = "ReservarSalónToolStripMenuItem"
        Me.ReservarSalónToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.ReservarSalónToolStripMenuItem.Text = "Reservar salón"
        '
        'ControlToolStripMenuItem
        '
        Me.ControlToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccesoToolStripMenuItem, Me.ControlDíaToolStripMenuItem, Me.ControlCierresToolStripMenuItem, Me.CuadrantesToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.HabitacionesToolStripMenuItem, Me.NuevaToolStripMenuItem, Me.HospedadosPorDiasToolStripMenuItem, Me.ClientesToolStripMenuItem, Me.MantenimientoToolStripMenuItem, Me.MenusToolStripMenuItem, Me.TotalDisponibilidadToolStripMenuItem})
        Me.ControlToolStripMenuItem.Name = "ControlToolStripMenuItem"
        Me.ControlToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ControlToolStripMenuItem.Text = "Control"
        '
        'AccesoToolStripMenuItem
        '
        Me.AccesoToolStripMenuItem.Name = "AccesoToolStripMenuItem"
        Me.AccesoToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.AccesoToolStripMenuItem.Text = "Acceso"
        Me.AccesoToolStripMenuItem.Visible = False
        '
        'ControlDíaToolStripMenuItem
        '
        Me.ControlDíaToolStripMenuItem.Name = "ControlDíaToolStripMenuItem"
        Me.ControlDíaToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ControlDíaToolStripMenuItem.Text = "Control día"
        '
        'ControlCierresToolStripMenuItem
        '
        Me.ControlCierresToolStripMenuItem.Name = "ControlCierresToolStripMenuItem"
        Me.ControlCierresToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ControlCierresToolStripMenuItem.Text = "Control cierres"
        Me.ControlCierresToolStripMenuItem.Visible = False
        '
        'CuadrantesToolStripMenuItem
        '
        Me.CuadrantesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OcupaciónRestauranteToolStripMenuItem, Me.OcupaciónHabitacionesToolStripMenuItem, Me.PorTipoDeHabitacionToolStripMenuItem, Me.PrevisiónComedorToolStripMenuItem2})
        Me.CuadrantesToolStripMenuItem.Name = "CuadrantesToolStripMenuItem"
        Me.CuadrantesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.CuadrantesToolStripMenuItem.Text = "Cuadrantes"
        '
        'OcupaciónRestauranteToolStripMenuItem
        '
        Me.OcupaciónRestauranteToolStripMenuItem.Name = "OcupaciónRestauranteToolStripMenuItem"
        Me.OcupaciónRestauranteToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.OcupaciónRestauranteToolStripMenuItem.Text = "Ocupación restaurante"
        Me.OcupaciónRestauranteToolStripMenuItem.Visible = False
        '
        'OcupaciónHabitacionesToolStripMenuItem
        '
        Me.OcupaciónHabitacionesToolStripMenuItem.Name = "OcupaciónHabitacionesToolStripMenuItem"
        Me.OcupaciónHabitacionesToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.OcupaciónHabitacionesToolStripMenuItem.Text = "Ocupación habitaciones"
        '
        'PorTipoDeHabitacionToolStripMenuItem
        '
        Me.PorTipoDeHabitacionToolStripMenuItem.Name = "PorTipoDeHabitacionToolStripMenuItem"
        Me.PorTipoDeHabitacionToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PorTipoDeHabitacionToolStripMenuItem.Text = "Por tipo de habitacion"
        '
        'PrevisiónComedorToolStripMenuItem2
        '
        Me.PrevisiónComedorToolStripMenuItem2.Name = "PrevisiónComedorToolStripMenuItem2"
        Me.PrevisiónComedorToolStripMenuItem2.Size = New System.Drawing.Size(243, 22)
        Me.PrevisiónComedorToolStripMenuItem2.Text = "Previsión comedor"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ExtrasToolStripMenuItem.Text = "Extras"
        Me.ExtrasToolStripMenuItem.Visible = False
        '
        'HabitacionesToolStripMenuItem
        '
        Me.HabitacionesToolStripMenuItem.Name = "HabitacionesToolStripMenuItem"
        Me.HabitacionesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HabitacionesToolStripMenuItem.Text = "Habitaciones"
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        Me.ClientesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ClientesToolStripMenuItem.Text = "Huespedes"
        Me.ClientesToolStripMenuItem.Visible = False
        '
        'MantenimientoToolStripMenuItem
        '
        Me.MantenimientoToolStripMenuItem.Name = "MantenimientoToolStripMenuItem"
        Me.MantenimientoToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.MantenimientoToolStripMenuItem.Text = "Mantenimiento"
        Me.MantenimientoToolStripMenuItem.Visible = False
        '
        'MenusToolStripMenuItem
        '
        Me.MenusToolStripMenuItem.Name = "MenusToolStripMenuItem"
        Me.MenusToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.MenusToolStripMenuItem.Text = "Menús"
        '
        'TotalDisponibilidadToolStripMenuItem
        '
        Me.TotalDisponibilidadToolStripMenuItem.Name = "TotalDisponibilidadToolStripMenuItem"
        Me.TotalDisponibilidadToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.TotalDisponibilidadToolStripMenuItem.Text = "Total disponibilidad"
        '
        'ProveedoresToolStripMenuItem
        '
        Me.ProveedoresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoProveedorToolStripMenuItem, Me.NuevoProductoToolStripMenuItem, Me.AñadirPedidoToolStripMenuItem, Me.ControlAlbaranesToolStripMenuItem, Me.CuadranteOcupaciónToolStripMenuItem2, Me.PrevisiónComedorToolStripMenuItem1})
        Me.ProveedoresToolStripMenuItem.Name = "ProveedoresToolStripMenuItem"
        Me.ProveedoresToolStripMenuItem.Size = New System.Drawing.Size(110, 20)
        Me.ProveedoresToolStripMenuItem.Text = "Proveedores"
        '
        'NuevoProveedorToolStripMenuItem
        '
        Me.NuevoProveedorToolStripMenuItem.Name = "NuevoProveedorToolStripMenuItem"
        Me.NuevoProveedorToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.NuevoProveedorToolStripMenuItem.Text = "Nuevo Proveedor"
        '
        'NuevoProductoToolStripMenuItem
        '
        Me.NuevoProductoToolStripMenuItem.Name = "NuevoProductoToolStripMenuItem"
        Me.NuevoProductoToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.NuevoProductoToolStripMenuItem.Text = "Nuevo Producto"
        '
        'AñadirPedidoToolStripMenuItem
        '
        Me.AñadirPedidoToolStripMenuItem.Name = "AñadirPedidoToolStripMenuItem"
        Me.AñadirPedidoToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.AñadirPedidoToolStripMenuItem.Text = "Añadir albaran"
        '
        'ControlAlbaranesToolStripMenuItem
        '
        Me.ControlAlbaranesToolStripMenuItem.Name = "ControlAlbaranesToolStripMenuItem"
        Me.ControlAlbaranesToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ControlAlbaranesToolStripMenuItem.Text = "Control albaranes"
        '
        'CuadranteOcupaciónToolStripMenuItem2
        '
        Me.CuadranteOcupaciónToolStripMenuItem2.Name = "CuadranteOcupaciónToolStripMenuItem2"
        Me.CuadranteOcupaciónToolStripMenuItem2.Size = New System.Drawing.Size(223, 22)
        Me.CuadranteOcupaciónToolStripMenuItem2.Text = "Cuadrante ocupación"
        Me.CuadranteOcupaciónToolStripMenuItem2.Visible = False
        '
        'PrevisiónComedorToolStripMenuItem1
        '
        Me.PrevisiónComedorToolStripMenuItem1.Name = "PrevisiónComedorToolStripMenuItem1"
        Me.PrevisiónComedorToolStripMenuItem1.Size = New System.Drawing.Size(223, 22)
        Me.PrevisiónComedorToolStripMenuItem1.Text = "Previsión comedor"
        Me.PrevisiónComedorToolStripMenuItem1.Visible = False
        '
        'AdminisradorToolStripMenuItem
        '
        Me.AdminisradorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlAccionesReservasRestauranteToolStripMenuItem, Me.ControlAccionesReservasRestauranteToolStripMenuItem1})
        Me.AdminisradorToolStripMenuItem.Name = "AdminisradorToolStripMenuItem"
        Me.AdminisradorToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.AdminisradorToolStripMenuItem.Text = "Trazas"
        Me.AdminisradorToolStripMenuItem.Visible = False
        '
        'ControlAccionesReservasRestauranteToolStripMenuItem
        '
        Me.ControlAccionesReservasRestauranteToolStripMenuItem.Name = "ControlAccionesReservasRestauranteToolStripMenuItem"
        Me.ControlAccionesReservasRestauranteToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
        Me.ControlAccionesReservasRestauranteToolStripMenuItem.Text = "Control Acciones Reservas Restaurante"
        '
        'ControlAccionesReservasRestauranteToolStripMenuItem1
        '
        Me.ControlAccionesReservasRestauranteToolStripMenuItem1.Name = "ControlAccionesReservasRestauranteToolStripMenuItem1"
        Me.ControlAccionesReservasRestauranteToolStripMenuItem1.Size = New System.Drawing.Size(360, 22)
        Me.ControlAccionesReservasRestauranteToolStripMenuItem1.Text = "Control Acciones Reservas Habitaciones"
        '
        'ListadosToolStripMenuItem
        '
        Me.ListadosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoPuertaToolStripMenuItem, Me.ListadoHabitacionesOcupadasToolStripMenuItem, Me.CrearFicheroGuardiaCivilToolStripMenuItem, Me.PaseManualToolStripMenuItem})
        Me.ListadosToolStripMenuItem.Name = "ListadosToolStripMenuItem"
        Me.ListadosToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.ListadosToolStripMenuItem.Text = "Listados"
        '
        'ListadoPuertaToolStripMenuItem
        '
        Me.ListadoPuertaToolStripMenuItem.Name = "ListadoPuertaToolStripMenuItem"
        Me.ListadoPuertaToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ListadoPuertaToolStripMenuItem.Text = "Listado puerta"
        '
        'CrearFicheroGuardiaCivilToolStripMenuItem
        '
        Me.CrearFicheroGuardiaCivilToolStripMenuItem.Name = "CrearFicheroGuardiaCivilToolStripMenuItem"
        Me.CrearFicheroGuardiaCivilToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.CrearFicheroGuardiaCivilToolStripMenuItem.Text = "Crear fichero Guardia Civil"
        '
        'PaseManualToolStripMenuItem
        '
        Me.PaseManualToolStripMenuItem.Name = "PaseManualToolStripMenuItem"
        Me.PaseManualToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.PaseManualToolStripMenuItem.Text = "Pase manual"
        '
        'FacturasToolStripMenuItem
        '
        Me.FacturasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlFacturasToolStripMenuItem, Me.ControlFacturasGestoriaToolStripMenuItem, Me.ControlFacturasRectificativasToolStripMenuItem, Me.FacturarToolStripMenuItem, Me.FacturarSalonesToolStripMenuItem, Me.FacturaManualToolStripMenuItem1, Me.FACTURToolStripMenuItem})
        Me.FacturasToolStripMenuItem.Name = "FacturasToolStripMenuItem"
        Me.FacturasToolStripMenuItem.Size = New System.Drawing.Size(80, 20)
        Me.FacturasToolStripMenuItem.Text = "Facturas"
        '
        'ControlFacturasToolStripMenuItem
        '
        Me.ControlFacturasToolStripMenuItem.Name = "ControlFacturasToolStripMenuItem"
        Me.ControlFacturasToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ControlFacturasToolStripMenuItem.Text = "Control Facturas"
        '
        'ControlFacturasGestoriaToolStripMenuItem
        '
        Me.ControlFacturasGestoriaToolStripMenuItem.Name = "ControlFacturasGestoriaToolStripMenuItem"
        Me.ControlFacturasGestoriaToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ControlFacturasGestoriaToolStripMenuItem.Text = "Control facturas gestoria"
        Me.ControlFacturasGestoriaToolStripMenuItem.Visible = False
        '
        'ControlFacturasRectificativasToolStripMenuItem
        '
        Me.ControlFacturasRectificativasToolStripMenuItem.Name = "ControlFacturasRectificativasToolStripMenuItem"
        Me.ControlFacturasRectificativasToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ControlFacturasRectificativasToolStripMenuItem.Text = "Control Facturas Rectificativas"
        Me.ControlFacturasRectificativasToolStripMenuItem.Visible = False
        '
        'FacturarToolStripMenuItem
        '
        Me.FacturarToolStripMenuItem.Name = "FacturarToolStripMenuItem"
        Me.FacturarToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.FacturarToolStripMenuItem.Text = "Facturar"
        '
        'FacturaManualToolStripMenuItem1
        '
        Me.FacturaManualToolStripMenuItem1.Name = "FacturaManualToolStripMenuItem1"
        Me.FacturaManualToolStripMenuItem1.Size = New System.Drawing.Size(287, 22)
        Me.FacturaManualToolStripMenuItem1.Text = "Factura manual"
        Me.FacturaManualToolStripMenuItem1.Visible = False
        '
        'FACTURToolStripMenuItem
        '
        Me.FACTURToolStripMenuItem.Name = "FACTURToolStripMenuItem"
        Me.FACTURToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.FACTURToolStripMenuItem.Text = "Factura manual rectificativa"
        Me.FACTURToolStripMenuItem.Visible = False
        '
        'DesarolloToolStripMenuItem
        '
        Me.DesarolloToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FechasToolStripMenuItem, Me.GestionReservas2ToolStripMenuItem, Me.ReservarHabitaciones3ToolStripMenuItem, Me.ReservarPorTipoHabToolStripMenuItem, Me.ReservasWebToolStripMenuItem})
        Me.DesarolloToolStripMenuItem.Name = "DesarolloToolStripMenuItem"
        Me.DesarolloToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.DesarolloToolStripMenuItem.Text = "desarollo"
        Me.DesarolloToolStripMenuItem.Visible = False
        '
        'FechasToolStripMenuItem
        '
        Me.FechasToolStripMenuItem.Name = "FechasToolStripMenuItem"
        Me.FechasToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.FechasToolStripMenuItem.Text = "fechas"
        '
        'PasePuertaToolStripMenuItem
        '
        Me.PasePuertaToolStripMenuItem.Name = "PasePuertaToolStripMenuItem"
        Me.PasePuertaToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.PasePuertaToolStripMenuItem.Text = "Pase puerta"
        Me.PasePuertaToolStripMenuItem.Visible = False
        '
        'MivinexToolStripMenuItem
        '
        Me.MivinexToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SymeviaToolStripMenuItem})
        Me.MivinexToolStripMenuItem.Name = "MivinexToolStripMenuItem"
        Me.MivinexToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.MivinexToolStripMenuItem.Text = "Mivinex"
        Me.MivinexToolStripMenuItem.Visible = False
        '
        'SymeviaToolStripMenuItem
        '
        Me.SymeviaToolStripMenuItem.Name = "SymeviaToolStripMenuItem"
        Me.SymeviaToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.SymeviaToolStripMenuItem.Text = "Symevia"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1387, 30)
        Me.Panel1.TabIndex = 3
        '
        'FlowLayoutBotones
        '
        Me.FlowLayoutBotones.AutoSize = True
        Me.FlowLayoutBotones.BackColor = System.Drawing.Color.LightGray
        Me.FlowLayoutBotones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutBotones.Location = New System.Drawing.Point(0, 30)
        Me.FlowLayoutBotones.Name = "FlowLayoutBotones"
        Me.FlowLayoutBotones.Size = New System.Drawing.Size(1387, 0)
        Me.FlowLayoutBotones.TabIndex = 16
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 30)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 822)
        Me.Panel4.TabIndex = 18
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1377, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 822)
        Me.Panel2.TabIndex = 17
        '
        'Timerchk
        '
        Me.Timerchk.Interval = 60000
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Controls.Add(Me.LabelUsuarioConc)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(10, 828)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1367, 24)
        Me.Panel3.TabIndex = 22
        '
        'LabelUsuarioConc
        '
        Me.LabelUsuarioConc.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelUsuarioConc.AutoSize = True
        Me.LabelUsuarioConc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUsuarioConc.Location = New System.Drawing.Point(68, 7)
        Me.LabelUsuarioConc.Name = "LabelUsuarioConc"
        Me.LabelUsuarioConc.Size = New System.Drawing.Size(14, 13)
        Me.LabelUsuarioConc.TabIndex = 4
        Me.LabelUsuarioConc.Text = "0"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Usuario: "
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGray
        Me.Panel5.Controls.Add(Me.Labelprversion)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(1173, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(194, 24)
        Me.Panel5.TabIndex = 2
        '
        'Labelprversion
        '
        Me.Labelprversion.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Labelprversion.AutoSize = True
        Me.Labelprversion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelprversion.Location = New System.Drawing.Point(72, 7)
        Me.Labelprversion.Name = "Labelprversion"
        Me.Labelprversion.Size = New System.Drawing.Size(14, 13)
        Me.Labelprversion.TabIndex = 1
        Me.Labelprversion.Text = "0"
        '
        'PanelContenedor
        '
        Me.PanelContenedor.BackColor = System.Drawing.Color.White
        Me.PanelContenedor.BackgroundImage = My.Resources.Resources.fondo3b
        Me.PanelContenedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelContenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenedor.Location = New System.Drawing.Point(10, 30)
        Me.PanelContenedor.Name = "PanelContenedor"
        Me.PanelContenedor.Size = New System.Drawing.Size(1367, 798)
        Me.PanelContenedor.TabIndex = 23
        '
        'CofiguraciónToolStripMenuItem
        '
        Me.CofiguraciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarPreciosToolStripMenuItem, Me.HabitacionesToolStripMenuItem2, Me.LimiteRestauranteToolStripMenuItem, Me.ListadoGuardiaCivilToolStripMenuItem, Me.MenusToolStripMenuItem1, Me.UsuariosToolStripMenuItem1, Me.BloqueoHabitacionesEnLaWebToolStripMenuItem, Me.BolqueoWebToolStripMenuItem})
        Me.CofiguraciónToolStripMenuItem.Image = My.Resources.Resources.unnamed
        Me.CofiguraciónToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CofiguraciónToolStripMenuItem.Name = "CofiguraciónToolStripMenuItem"
        Me.CofiguraciónToolStripMenuItem.Size = New System.Drawing.Size(131, 20)
        Me.CofiguraciónToolStripMenuItem.Text = "Configuración"
        Me.CofiguraciónToolStripMenuItem.Visible = False
        '
        'CambiarPreciosToolStripMenuItem
        '
        Me.CambiarPreciosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HabitacionesToolStripMenuItem1, Me.MenúYRegimenToolStripMenuItem})
        Me.CambiarPreciosToolStripMenuItem.Name = "CambiarPreciosToolStripMenuItem"
        Me.CambiarPreciosToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.CambiarPreciosToolStripMenuItem.Text = "Cambiar precios"
        Me.CambiarPreciosToolStripMenuItem.Visible = False
        '
        'HabitacionesToolStripMenuItem1
        '
        Me.HabitacionesToolStripMenuItem1.Name = "HabitacionesToolStripMenuItem1"
        Me.HabitacionesToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.HabitacionesToolStripMenuItem1.Text = "Habitaciones"
        '
        'MenúYRegimenToolStripMenuItem
        '
        Me.MenúYRegimenToolStripMenuItem.Name = "MenúYRegimenToolStripMenuItem"
        Me.MenúYRegimenToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.MenúYRegimenToolStripMenuItem.Text = "Menú y regimen"
        '
        'HabitacionesToolStripMenuItem2
        '
        Me.HabitacionesToolStripMenuItem2.Name = "HabitacionesToolStripMenuItem2"
        Me.HabitacionesToolStripMenuItem2.Size = New System.Drawing.Size(300, 22)
        Me.HabitacionesToolStripMenuItem2.Text = "Habitaciones"
        '
        'LimiteRestauranteToolStripMenuItem
        '
        Me.LimiteRestauranteToolStripMenuItem.Name = "LimiteRestauranteToolStripMenuItem"
        Me.LimiteRestauranteToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.LimiteRestauranteToolStripMenuItem.Text = "Límite restaurante"
        '
        'ListadoGuardiaCivilToolStripMenuItem
        '
        Me.ListadoGuardiaCivilToolStripMenuItem.Name = "ListadoGuardiaCivilToolStripMenuItem"
        Me.ListadoGuardiaCivilToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.ListadoGuardiaCivilToolStripMenuItem.Text = "Listado Guardia civil"
        '
        'MenusToolStripMenuItem1
        '
        Me.MenusToolStripMenuItem1.Name = "MenusToolStripMenuItem1"
        Me.MenusToolStripMenuItem1.Size = New System.Drawing.Size(300, 22)
        Me.MenusToolStripMenuItem1.Text = "Menus"
        '
        'UsuariosToolStripMenuItem1
        '
        Me.UsuariosToolStripMenuItem1.Name = "UsuariosToolStripMenuItem1"
        Me.UsuariosToolStripMenuItem1.Size = New System.Drawing.Size(300, 22)
        Me.UsuariosToolStripMenuItem1.Text = "Usuarios"
        '
        'BloqueoHabitacionesEnLaWebToolStripMenuItem
        '
        Me.BloqueoHabitacionesEnLaWebToolStripMenuItem.Name = "BloqueoHabitacionesEnLaWebToolStripMenuItem"
        Me.BloqueoHabitacionesEnLaWebToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.BloqueoHabitacionesEnLaWebToolStripMenuItem.Text = "Bloqueo Habitaciones en la web"
        '
        'HospedadosPorDiasToolStripMenuItem
        '
        Me.HospedadosPorDiasToolStripMenuItem.Name = "HospedadosPorDiasToolStripMenuItem"
        Me.HospedadosPorDiasToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.HospedadosPorDiasToolStripMenuItem.Text = "Hospedados por dias"
        '
        'VerHabitaDispToolStripMenuItem
        '
        Me.VerHabitaDispToolStripMenuItem.Name = "VerHabitaDispToolStripMenuItem"
        Me.VerHabitaDispToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.VerHabitaDispToolStripMenuItem.Text = "Ver habitaciones disponibles"
        '
        'NuevaToolStripMenuItem
        '
        Me.NuevaToolStripMenuItem.Name = "NuevaToolStripMenuItem"
        Me.NuevaToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.NuevaToolStripMenuItem.Text = "Estado habitaciones"
        '
        'ListadoHabitacionesOcupadasToolStripMenuItem
        '
        Me.ListadoHabitacionesOcupadasToolStripMenuItem.Name = "ListadoHabitacionesOcupadasToolStripMenuItem"
        Me.ListadoHabitacionesOcupadasToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ListadoHabitacionesOcupadasToolStripMenuItem.Text = "Habitaciones ocupadas"
        '
        'FacturarSalonesToolStripMenuItem
        '
        Me.FacturarSalonesToolStripMenuItem.Name = "FacturarSalonesToolStripMenuItem"
        Me.FacturarSalonesToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.FacturarSalonesToolStripMenuItem.Text = "Facturar salones"
        '
        'GestionReservas2ToolStripMenuItem
        '
        Me.GestionReservas2ToolStripMenuItem.Name = "GestionReservas2ToolStripMenuItem"
        Me.GestionReservas2ToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.GestionReservas2ToolStripMenuItem.Text = "Gestión reservas2"
        '
        'ReservarHabitaciones3ToolStripMenuItem
        '
        Me.ReservarHabitaciones3ToolStripMenuItem.Name = "ReservarHabitaciones3ToolStripMenuItem"
        Me.ReservarHabitaciones3ToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ReservarHabitaciones3ToolStripMenuItem.Text = "Reservar habitaciones"
        '
        'ReservarPorTipoHabToolStripMenuItem
        '
        Me.ReservarPorTipoHabToolStripMenuItem.Name = "ReservarPorTipoHabToolStripMenuItem"
        Me.ReservarPorTipoHabToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ReservarPorTipoHabToolStripMenuItem.Text = "Reservar por tipo habitación"
        '
        'ReservasWebToolStripMenuItem
        '
        Me.ReservasWebToolStripMenuItem.Name = "ReservasWebToolStripMenuItem"
        Me.ReservasWebToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.ReservasWebToolStripMenuItem.Text = "Reservas web"
        '
        'BolqueoWebToolStripMenuItem
        '
        Me.BolqueoWebToolStripMenuItem.Name = "BolqueoWebToolStripMenuItem"
        Me.BolqueoWebToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.BolqueoWebToolStripMenuItem.Text = "Bloqueo web"
        '
        'Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1387, 852)
        Me.Controls.Add(Me.PanelContenedor)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.FlowLayoutBotones)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Principal"
        Me.Text = "Hospedería Modelo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
