Partial Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel1Planta1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1izqlat = New System.Windows.Forms.Panel()
        Me.Buttonh109 = New System.Windows.Forms.Button()
        Me.Buttonh110 = New System.Windows.Forms.Button()
        Me.Buttonh111 = New System.Windows.Forms.Button()
        Me.Buttonh112 = New System.Windows.Forms.Button()
        Me.Buttonh113 = New System.Windows.Forms.Button()
        Me.Buttonh114 = New System.Windows.Forms.Button()
        Me.Buttonh115 = New System.Windows.Forms.Button()
        Me.Panel1arriba1 = New System.Windows.Forms.Panel()
        Me.Buttonh149 = New System.Windows.Forms.Button()
        Me.Buttonh147 = New System.Windows.Forms.Button()
        Me.Buttonh145 = New System.Windows.Forms.Button()
        Me.Buttonh143 = New System.Windows.Forms.Button()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.Buttonh141 = New System.Windows.Forms.Button()
        Me.Buttonh139 = New System.Windows.Forms.Button()
        Me.Buttonh137 = New System.Windows.Forms.Button()
        Me.Buttonh135 = New System.Windows.Forms.Button()
        Me.Buttondominicos = New System.Windows.Forms.Button()
        Me.Buttonh131 = New System.Windows.Forms.Button()
        Me.Buttonh129 = New System.Windows.Forms.Button()
        Me.Buttonh127 = New System.Windows.Forms.Button()
        Me.Buttonh125 = New System.Windows.Forms.Button()
        Me.Button77 = New System.Windows.Forms.Button()
        Me.Buttonh123 = New System.Windows.Forms.Button()
        Me.Buttonh121 = New System.Windows.Forms.Button()
        Me.Buttonh119 = New System.Windows.Forms.Button()
        Me.Buttonh117 = New System.Windows.Forms.Button()
        Me.CheckBoxh167 = New System.Windows.Forms.CheckBox()
        Me.Panel1arriba2 = New System.Windows.Forms.Panel()
        Me.Panelcom1 = New System.Windows.Forms.Panel()
        Me.Panelcom2 = New System.Windows.Forms.Panel()
        Me.Panelcom3 = New System.Windows.Forms.Panel()
        Me.Buttonh148 = New System.Windows.Forms.Button()
        Me.Buttonh146 = New System.Windows.Forms.Button()
        Me.Buttonh144 = New System.Windows.Forms.Button()
        Me.Buttonh142 = New System.Windows.Forms.Button()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.Buttonh140 = New System.Windows.Forms.Button()
        Me.Buttonh138 = New System.Windows.Forms.Button()
        Me.Buttonh136 = New System.Windows.Forms.Button()
        Me.Buttonh134 = New System.Windows.Forms.Button()
        Me.Buttonh133 = New System.Windows.Forms.Button()
        Me.Buttonhss = New System.Windows.Forms.Button()
        Me.Buttonh132 = New System.Windows.Forms.Button()
        Me.Buttonh130 = New System.Windows.Forms.Button()
        Me.Buttonh128 = New System.Windows.Forms.Button()
        Me.Buttonh126 = New System.Windows.Forms.Button()
        Me.Buttonh124 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Buttonh122 = New System.Windows.Forms.Button()
        Me.Buttonh120 = New System.Windows.Forms.Button()
        Me.Buttonh118 = New System.Windows.Forms.Button()
        Me.Buttonh116 = New System.Windows.Forms.Button()
        Me.CheckBoxhs2 = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.CheckBoxh166 = New System.Windows.Forms.CheckBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.CheckBoxh164 = New System.Windows.Forms.CheckBox()
        Me.Panel1iqzabaj = New System.Windows.Forms.Panel()
        Me.Buttonh107 = New System.Windows.Forms.Button()
        Me.Buttonh105 = New System.Windows.Forms.Button()
        Me.Buttonh103 = New System.Windows.Forms.Button()
        Me.Buttonh101 = New System.Windows.Forms.Button()
        Me.CheckBoxh162 = New System.Windows.Forms.CheckBox()
        Me.Panel1iqzabaj2 = New System.Windows.Forms.Panel()
        Me.Buttonh108 = New System.Windows.Forms.Button()
        Me.Buttonh106 = New System.Windows.Forms.Button()
        Me.Buttonh104 = New System.Windows.Forms.Button()
        Me.Buttonh102 = New System.Windows.Forms.Button()
        Me.CheckBoxh160 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh116 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh158 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh118 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh156 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh120 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh165 = New System.Windows.Forms.CheckBox()
        Me.Panel1dchlat = New System.Windows.Forms.Panel()
        Me.Buttonh155 = New System.Windows.Forms.Button()
        Me.Buttonh154 = New System.Windows.Forms.Button()
        Me.Buttonh153 = New System.Windows.Forms.Button()
        Me.Buttonh152 = New System.Windows.Forms.Button()
        Me.Buttons1 = New System.Windows.Forms.Button()
        Me.Buttonh151 = New System.Windows.Forms.Button()
        Me.Buttonh150 = New System.Windows.Forms.Button()
        Me.CheckBoxh163 = New System.Windows.Forms.CheckBox()
        Me.Panel1dchabaj2 = New System.Windows.Forms.Panel()
        Me.Buttonh167 = New System.Windows.Forms.Button()
        Me.Buttonh165 = New System.Windows.Forms.Button()
        Me.Buttonh163 = New System.Windows.Forms.Button()
        Me.Buttonh161 = New System.Windows.Forms.Button()
        Me.Buttonh159 = New System.Windows.Forms.Button()
        Me.Buttonh157 = New System.Windows.Forms.Button()
        Me.CheckBoxh161 = New System.Windows.Forms.CheckBox()
        Me.Panel1dchabaj = New System.Windows.Forms.Panel()
        Me.Buttonh166 = New System.Windows.Forms.Button()
        Me.Buttonh164 = New System.Windows.Forms.Button()
        Me.Buttonh162 = New System.Windows.Forms.Button()
        Me.Buttonh160 = New System.Windows.Forms.Button()
        Me.Buttonh158 = New System.Windows.Forms.Button()
        Me.Buttonh156 = New System.Windows.Forms.Button()
        Me.CheckBoxh159 = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.CheckBoxh157 = New System.Windows.Forms.CheckBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.CheckBoxh155 = New System.Windows.Forms.CheckBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.CheckBoxh154 = New System.Windows.Forms.CheckBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.CheckBoxh153 = New System.Windows.Forms.CheckBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.CheckBoxh152 = New System.Windows.Forms.CheckBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.CheckBoxhs1 = New System.Windows.Forms.CheckBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Buttons3 = New System.Windows.Forms.Button()
        Me.CheckBoxh151 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh122 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh150 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh124 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh109 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh126 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh110 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh128 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh111 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh130 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh112 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh132 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh113 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh133 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh114 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhss = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh115 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh134 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh107 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh136 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh105 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh138 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh103 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh140 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh101 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh142 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh144 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxs3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh146 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh108 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh148 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh106 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh117 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh104 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh119 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh102 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh121 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh123 = New System.Windows.Forms.CheckBox()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Buttons2 = New System.Windows.Forms.Button()
        Me.CheckBoxh125 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh149 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh127 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh147 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh129 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh145 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh131 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh143 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhdominicos = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh141 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh135 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh139 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh137 = New System.Windows.Forms.CheckBox()
        Me.PanelPlanta2 = New System.Windows.Forms.Panel()
        Me.CheckBoxh232 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh233 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh229 = New System.Windows.Forms.CheckBox()
        Me.Panel2arriba2 = New System.Windows.Forms.Panel()
        Me.Buttonh250 = New System.Windows.Forms.Button()
        Me.Buttonh248 = New System.Windows.Forms.Button()
        Me.Buttonh246 = New System.Windows.Forms.Button()
        Me.Buttonh244 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Buttonh242 = New System.Windows.Forms.Button()
        Me.Buttonh240 = New System.Windows.Forms.Button()
        Me.Buttonh238 = New System.Windows.Forms.Button()
        Me.Buttonh236 = New System.Windows.Forms.Button()
        Me.Buttonh234 = New System.Windows.Forms.Button()
        Me.Buttonh232 = New System.Windows.Forms.Button()
        Me.Buttonh230 = New System.Windows.Forms.Button()
        Me.Buttonh228 = New System.Windows.Forms.Button()
        Me.Buttonh226 = New System.Windows.Forms.Button()
        Me.Buttonh224 = New System.Windows.Forms.Button()
        Me.Buttonh222 = New System.Windows.Forms.Button()
        Me.Buttonh220 = New System.Windows.Forms.Button()
        Me.Buttonh218 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Buttonh214 = New System.Windows.Forms.Button()
        Me.Buttonh212 = New System.Windows.Forms.Button()
        Me.Buttonh210 = New System.Windows.Forms.Button()
        Me.Panel2abajoextradch = New System.Windows.Forms.Panel()
        Me.Buttonh255 = New System.Windows.Forms.Button()
        Me.CheckBoxh255 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB20 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB18 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB16 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB14 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB12 = New System.Windows.Forms.CheckBox()
        Me.Panelbarco4 = New System.Windows.Forms.Panel()
        Me.ButtonB20 = New System.Windows.Forms.Button()
        Me.ButtonB18 = New System.Windows.Forms.Button()
        Me.ButtonB16 = New System.Windows.Forms.Button()
        Me.ButtonB14 = New System.Windows.Forms.Button()
        Me.ButtonB12 = New System.Windows.Forms.Button()
        Me.Panelbarco3 = New System.Windows.Forms.Panel()
        Me.ButtonB19 = New System.Windows.Forms.Button()
        Me.ButtonB17 = New System.Windows.Forms.Button()
        Me.ButtonB15 = New System.Windows.Forms.Button()
        Me.ButtonB13 = New System.Windows.Forms.Button()
        Me.ButtonB11 = New System.Windows.Forms.Button()
        Me.CheckBoxB19 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB17 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB15 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB13 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB11 = New System.Windows.Forms.CheckBox()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Panel2abajoextraiqz = New System.Windows.Forms.Panel()
        Me.Buttonh206 = New System.Windows.Forms.Button()
        Me.CheckBoxh206 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB10 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB8 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB6 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB2 = New System.Windows.Forms.CheckBox()
        Me.Panelbarco2 = New System.Windows.Forms.Panel()
        Me.ButtonB10 = New System.Windows.Forms.Button()
        Me.ButtonB8 = New System.Windows.Forms.Button()
        Me.ButtonB6 = New System.Windows.Forms.Button()
        Me.ButtonB4 = New System.Windows.Forms.Button()
        Me.ButtonB2 = New System.Windows.Forms.Button()
        Me.Panelbarco1 = New System.Windows.Forms.Panel()
        Me.ButtonB9 = New System.Windows.Forms.Button()
        Me.ButtonB7 = New System.Windows.Forms.Button()
        Me.ButtonB5 = New System.Windows.Forms.Button()
        Me.ButtonB3 = New System.Windows.Forms.Button()
        Me.ButtonB1 = New System.Windows.Forms.Button()
        Me.CheckBoxB9 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB7 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2izqlat = New System.Windows.Forms.Panel()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Buttonh209 = New System.Windows.Forms.Button()
        Me.Buttonh208 = New System.Windows.Forms.Button()
        Me.CheckBoxh251 = New System.Windows.Forms.CheckBox()
        Me.Panel2arriba1 = New System.Windows.Forms.Panel()
        Me.Buttonh251 = New System.Windows.Forms.Button()
        Me.Buttonh249 = New System.Windows.Forms.Button()
        Me.Buttonh247 = New System.Windows.Forms.Button()
        Me.Buttonh245 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Buttonh243 = New System.Windows.Forms.Button()
        Me.Buttonh241 = New System.Windows.Forms.Button()
        Me.Buttonh239 = New System.Windows.Forms.Button()
        Me.Buttonh237 = New System.Windows.Forms.Button()
        Me.Buttonh235 = New System.Windows.Forms.Button()
        Me.Buttonh233 = New System.Windows.Forms.Button()
        Me.Buttonh231 = New System.Windows.Forms.Button()
        Me.Buttonh229 = New System.Windows.Forms.Button()
        Me.Buttonh227 = New System.Windows.Forms.Button()
        Me.Button96 = New System.Windows.Forms.Button()
        Me.Buttonh223 = New System.Windows.Forms.Button()
        Me.Buttonh221 = New System.Windows.Forms.Button()
        Me.Buttonh219 = New System.Windows.Forms.Button()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.Buttonh217 = New System.Windows.Forms.Button()
        Me.Buttonh215 = New System.Windows.Forms.Button()
        Me.Buttonh213 = New System.Windows.Forms.Button()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.CheckBoxh261 = New System.Windows.Forms.CheckBox()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.CheckBoxh260 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh259 = New System.Windows.Forms.CheckBox()
        Me.Panel2iqzabaj = New System.Windows.Forms.Panel()
        Me.Buttonh205 = New System.Windows.Forms.Button()
        Me.Buttonh204 = New System.Windows.Forms.Button()
        Me.Buttonh203 = New System.Windows.Forms.Button()
        Me.Buttonh202 = New System.Windows.Forms.Button()
        Me.Buttonh201 = New System.Windows.Forms.Button()
        Me.CheckBoxh258 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh210 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh257 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh212 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh256 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh214 = New System.Windows.Forms.CheckBox()
        Me.Panel2dchlat = New System.Windows.Forms.Panel()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.ButtonhXXX = New System.Windows.Forms.Button()
        Me.Buttonh254 = New System.Windows.Forms.Button()
        Me.Buttonh253 = New System.Windows.Forms.Button()
        Me.Buttonh252 = New System.Windows.Forms.Button()
        Me.Panel2dchabaj = New System.Windows.Forms.Panel()
        Me.Buttonh261 = New System.Windows.Forms.Button()
        Me.Buttonh260 = New System.Windows.Forms.Button()
        Me.Buttonh259 = New System.Windows.Forms.Button()
        Me.Buttonh258 = New System.Windows.Forms.Button()
        Me.Buttonh257 = New System.Windows.Forms.Button()
        Me.Buttonh256 = New System.Windows.Forms.Button()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.Panel45 = New System.Windows.Forms.Panel()
        Me.Panel46 = New System.Windows.Forms.Panel()
        Me.Panel47 = New System.Windows.Forms.Panel()
        Me.CheckBoxh254 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh253 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh218 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh252 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh220 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh222 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh224 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh226 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh228 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh234 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh209 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh230 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxH208 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh236 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh238 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh240 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh242 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh244 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh246 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh248 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh205 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh250 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh204 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh213 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh203 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh215 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh202 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh217 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh201 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh219 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh221 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh249 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh223 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh247 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh245 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh227 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh243 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh231 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh241 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh235 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh239 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh237 = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxHBQ = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBoxHTC = New System.Windows.Forms.ComboBox()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.ComboBoxHTH = New System.Windows.Forms.ComboBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhbaño = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxverpla2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxverpla1 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel1Planta1.SuspendLayout()
        Me.Panel1izqlat.SuspendLayout()
        Me.Panel1arriba1.SuspendLayout()
        Me.Panel1arriba2.SuspendLayout()
        Me.Panel1iqzabaj.SuspendLayout()
        Me.Panel1iqzabaj2.SuspendLayout()
        Me.Panel1dchlat.SuspendLayout()
        Me.Panel1dchabaj2.SuspendLayout()
        Me.Panel1dchabaj.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.PanelPlanta2.SuspendLayout()
        Me.Panel2arriba2.SuspendLayout()
        Me.Panel2abajoextradch.SuspendLayout()
        Me.Panelbarco4.SuspendLayout()
        Me.Panelbarco3.SuspendLayout()
        Me.Panel2abajoextraiqz.SuspendLayout()
        Me.Panelbarco2.SuspendLayout()
        Me.Panelbarco1.SuspendLayout()
        Me.Panel2izqlat.SuspendLayout()
        Me.Panel2arriba1.SuspendLayout()
        Me.Panel2iqzabaj.SuspendLayout()
        Me.Panel2dchlat.SuspendLayout()
        Me.Panel2dchabaj.SuspendLayout()
        Me.Panel48.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.Panel49.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelPlanta2
        '
        Me.PanelPlanta2.BackColor = System.Drawing.Color.LightGray
        Me.PanelPlanta2.Controls.Add(Me.Label18)
        Me.PanelPlanta2.Controls.Add(Me.Button9)
        Me.PanelPlanta2.Controls.Add(Me.Label17)
        Me.PanelPlanta2.Controls.Add(Me.Button8)
        Me.PanelPlanta2.Controls.Add(Me.Label16)
        Me.PanelPlanta2.Controls.Add(Me.Button7)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh232)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh233)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh229)
        Me.PanelPlanta2.Controls.Add(Me.Panel2arriba2)
        Me.PanelPlanta2.Controls.Add(Me.Panel2abajoextradch)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh255)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB20)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB18)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB16)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB14)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB12)
        Me.PanelPlanta2.Controls.Add(Me.Panelbarco4)
        Me.PanelPlanta2.Controls.Add(Me.Panelbarco3)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB19)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB17)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB15)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB13)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB11)
        Me.PanelPlanta2.Controls.Add(Me.Panel2abajoextraiqz)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh206)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB10)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB8)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB6)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB4)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB2)
        Me.PanelPlanta2.Controls.Add(Me.Panelbarco2)
        Me.PanelPlanta2.Controls.Add(Me.Panelbarco1)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB9)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB7)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB5)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB3)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxB1)
        Me.PanelPlanta2.Controls.Add(Me.Label1)
        Me.PanelPlanta2.Controls.Add(Me.Panel2izqlat)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh251)
        Me.PanelPlanta2.Controls.Add(Me.Panel2arriba1)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh261)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh260)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh259)
        Me.PanelPlanta2.Controls.Add(Me.Panel2iqzabaj)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh258)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh210)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh257)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh212)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh256)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh214)
        Me.PanelPlanta2.Controls.Add(Me.Panel2dchlat)
        Me.PanelPlanta2.Controls.Add(Me.Panel2dchabaj)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh254)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh253)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh218)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh252)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh220)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh222)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh224)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh226)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh228)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh234)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh209)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh230)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxH208)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh236)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh238)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh240)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh242)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh244)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh246)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh248)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh205)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh250)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh204)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh213)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh203)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh215)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh202)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh217)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh201)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh219)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh221)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh249)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh223)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh247)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh245)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh227)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh243)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh231)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh241)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh235)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh239)
        Me.PanelPlanta2.Controls.Add(Me.CheckBoxh237)
        Me.PanelPlanta2.Controls.Add(Me.Panel34)
        Me.PanelPlanta2.Controls.Add(Me.Panel30)
        Me.PanelPlanta2.Controls.Add(Me.Panel31)
        Me.PanelPlanta2.Controls.Add(Me.Panel36)
        Me.PanelPlanta2.Controls.Add(Me.Panel44)
        Me.PanelPlanta2.Controls.Add(Me.Panel45)
        Me.PanelPlanta2.Controls.Add(Me.Panel46)
        Me.PanelPlanta2.Controls.Add(Me.Panel47)
        Me.PanelPlanta2.Controls.Add(Me.Label19)
        Me.PanelPlanta2.Controls.Add(Me.Button10)
        Me.PanelPlanta2.Controls.Add(Me.Label20)
        Me.PanelPlanta2.Controls.Add(Me.Button11)
        Me.PanelPlanta2.Controls.Add(Me.Label21)
        Me.PanelPlanta2.Controls.Add(Me.Button12)
        Me.PanelPlanta2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPlanta2.Location = New System.Drawing.Point(10, 625)
        Me.PanelPlanta2.Name = "PanelPlanta2"
        Me.PanelPlanta2.Size = New System.Drawing.Size(1416, 447)
        Me.PanelPlanta2.TabIndex = 145
        Me.PanelPlanta2.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(1221, 91)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 17)
        Me.Label18.TabIndex = 154
        Me.Label18.Text = "Bloqueada"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Orange
        Me.Button9.Location = New System.Drawing.Point(1183, 90)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(32, 20)
        Me.Button9.TabIndex = 153
        Me.Button9.Text = "00"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(1221, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 17)
        Me.Label17.TabIndex = 152
        Me.Label17.Text = "Ocupada"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Red
        Me.Button8.Location = New System.Drawing.Point(1183, 64)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(32, 20)
        Me.Button8.TabIndex = 151
        Me.Button8.Text = "00"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(1221, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 17)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "Libre"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.LimeGreen
        Me.Button7.Location = New System.Drawing.Point(1183, 38)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(32, 20)
        Me.Button7.TabIndex = 149
        Me.Button7.Text = "00"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'CheckBoxh232
        '
        Me.CheckBoxh232.AutoSize = True
        Me.CheckBoxh232.Location = New System.Drawing.Point(658, 107)
        Me.CheckBoxh232.Name = "CheckBoxh232"
        Me.CheckBoxh232.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh232.TabIndex = 148
        Me.CheckBoxh232.UseVisualStyleBackColor = True
        Me.CheckBoxh232.Visible = False
        '
        'CheckBoxh233
        '
        Me.CheckBoxh233.AutoSize = True
        Me.CheckBoxh233.Location = New System.Drawing.Point(663, 6)
        Me.CheckBoxh233.Name = "CheckBoxh233"
        Me.CheckBoxh233.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh233.TabIndex = 147
        Me.CheckBoxh233.UseVisualStyleBackColor = True
        Me.CheckBoxh233.Visible = False
        '
        'CheckBoxh229
        '
        Me.CheckBoxh229.AutoSize = True
        Me.CheckBoxh229.Location = New System.Drawing.Point(584, 7)
        Me.CheckBoxh229.Name = "CheckBoxh229"
        Me.CheckBoxh229.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh229.TabIndex = 146
        Me.CheckBoxh229.UseVisualStyleBackColor = True
        Me.CheckBoxh229.Visible = False
        '
        'Panel2arriba2
        '
        Me.Panel2arriba2.Controls.Add(Me.Buttonh250)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh248)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh246)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh244)
        Me.Panel2arriba2.Controls.Add(Me.Button34)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh242)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh240)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh238)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh236)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh234)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh232)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh230)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh228)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh226)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh224)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh222)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh220)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh218)
        Me.Panel2arriba2.Controls.Add(Me.Button49)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh214)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh212)
        Me.Panel2arriba2.Controls.Add(Me.Buttonh210)
        Me.Panel2arriba2.Location = New System.Drawing.Point(231, 70)
        Me.Panel2arriba2.Name = "Panel2arriba2"
        Me.Panel2arriba2.Size = New System.Drawing.Size(839, 31)
        Me.Panel2arriba2.TabIndex = 145
        '
        'Buttonh250
        '
        Me.Buttonh250.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh250.FlatAppearance.BorderSize = 0
        Me.Buttonh250.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh250.Location = New System.Drawing.Point(796, 0)
        Me.Buttonh250.Name = "Buttonh250"
        Me.Buttonh250.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh250.TabIndex = 147
        Me.Buttonh250.Text = "250"
        Me.Buttonh250.UseVisualStyleBackColor = True
        '
        'Buttonh248
        '
        Me.Buttonh248.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh248.FlatAppearance.BorderSize = 0
        Me.Buttonh248.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh248.Location = New System.Drawing.Point(756, 0)
        Me.Buttonh248.Name = "Buttonh248"
        Me.Buttonh248.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh248.TabIndex = 146
        Me.Buttonh248.Text = "248"
        Me.Buttonh248.UseVisualStyleBackColor = True
        '
        'Buttonh246
        '
        Me.Buttonh246.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh246.FlatAppearance.BorderSize = 0
        Me.Buttonh246.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh246.Location = New System.Drawing.Point(716, 0)
        Me.Buttonh246.Name = "Buttonh246"
        Me.Buttonh246.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh246.TabIndex = 145
        Me.Buttonh246.Text = "246"
        Me.Buttonh246.UseVisualStyleBackColor = True
        '
        'Buttonh244
        '
        Me.Buttonh244.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh244.FlatAppearance.BorderSize = 0
        Me.Buttonh244.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh244.Location = New System.Drawing.Point(676, 0)
        Me.Buttonh244.Name = "Buttonh244"
        Me.Buttonh244.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh244.TabIndex = 144
        Me.Buttonh244.Text = "244"
        Me.Buttonh244.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.Yellow
        Me.Button34.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button34.Enabled = False
        Me.Button34.Location = New System.Drawing.Point(658, 0)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(18, 31)
        Me.Button34.TabIndex = 143
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Buttonh242
        '
        Me.Buttonh242.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh242.FlatAppearance.BorderSize = 0
        Me.Buttonh242.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh242.Location = New System.Drawing.Point(618, 0)
        Me.Buttonh242.Name = "Buttonh242"
        Me.Buttonh242.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh242.TabIndex = 142
        Me.Buttonh242.Text = "242"
        Me.Buttonh242.UseVisualStyleBackColor = True
        '
        'Buttonh240
        '
        Me.Buttonh240.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh240.FlatAppearance.BorderSize = 0
        Me.Buttonh240.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh240.Location = New System.Drawing.Point(578, 0)
        Me.Buttonh240.Name = "Buttonh240"
        Me.Buttonh240.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh240.TabIndex = 141
        Me.Buttonh240.Text = "240"
        Me.Buttonh240.UseVisualStyleBackColor = True
        '
        'Buttonh238
        '
        Me.Buttonh238.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh238.FlatAppearance.BorderSize = 0
        Me.Buttonh238.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh238.Location = New System.Drawing.Point(538, 0)
        Me.Buttonh238.Name = "Buttonh238"
        Me.Buttonh238.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh238.TabIndex = 140
        Me.Buttonh238.Text = "238"
        Me.Buttonh238.UseVisualStyleBackColor = True
        '
        'Buttonh236
        '
        Me.Buttonh236.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh236.FlatAppearance.BorderSize = 0
        Me.Buttonh236.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh236.Location = New System.Drawing.Point(498, 0)
        Me.Buttonh236.Name = "Buttonh236"
        Me.Buttonh236.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh236.TabIndex = 139
        Me.Buttonh236.Text = "236"
        Me.Buttonh236.UseVisualStyleBackColor = True
        '
        'Buttonh234
        '
        Me.Buttonh234.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh234.FlatAppearance.BorderSize = 0
        Me.Buttonh234.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh234.Location = New System.Drawing.Point(458, 0)
        Me.Buttonh234.Name = "Buttonh234"
        Me.Buttonh234.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh234.TabIndex = 138
        Me.Buttonh234.Text = "234"
        Me.Buttonh234.UseVisualStyleBackColor = True
        '
        'Buttonh232
        '
        Me.Buttonh232.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh232.FlatAppearance.BorderSize = 0
        Me.Buttonh232.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh232.Location = New System.Drawing.Point(418, 0)
        Me.Buttonh232.Name = "Buttonh232"
        Me.Buttonh232.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh232.TabIndex = 136
        Me.Buttonh232.Text = "232"
        Me.Buttonh232.UseVisualStyleBackColor = True
        '
        'Buttonh230
        '
        Me.Buttonh230.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh230.FlatAppearance.BorderSize = 0
        Me.Buttonh230.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh230.Location = New System.Drawing.Point(378, 0)
        Me.Buttonh230.Name = "Buttonh230"
        Me.Buttonh230.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh230.TabIndex = 135
        Me.Buttonh230.Text = "230"
        Me.Buttonh230.UseVisualStyleBackColor = True
        '
        'Buttonh228
        '
        Me.Buttonh228.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh228.FlatAppearance.BorderSize = 0
        Me.Buttonh228.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh228.Location = New System.Drawing.Point(338, 0)
        Me.Buttonh228.Name = "Buttonh228"
        Me.Buttonh228.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh228.TabIndex = 134
        Me.Buttonh228.Text = "228"
        Me.Buttonh228.UseVisualStyleBackColor = True
        '
        'Buttonh226
        '
        Me.Buttonh226.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh226.FlatAppearance.BorderSize = 0
        Me.Buttonh226.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh226.Location = New System.Drawing.Point(298, 0)
        Me.Buttonh226.Name = "Buttonh226"
        Me.Buttonh226.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh226.TabIndex = 133
        Me.Buttonh226.Text = "226"
        Me.Buttonh226.UseVisualStyleBackColor = True
        '
        'Buttonh224
        '
        Me.Buttonh224.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh224.FlatAppearance.BorderSize = 0
        Me.Buttonh224.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh224.Location = New System.Drawing.Point(258, 0)
        Me.Buttonh224.Name = "Buttonh224"
        Me.Buttonh224.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh224.TabIndex = 131
        Me.Buttonh224.Text = "224"
        Me.Buttonh224.UseVisualStyleBackColor = True
        '
        'Buttonh222
        '
        Me.Buttonh222.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh222.FlatAppearance.BorderSize = 0
        Me.Buttonh222.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh222.Location = New System.Drawing.Point(218, 0)
        Me.Buttonh222.Name = "Buttonh222"
        Me.Buttonh222.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh222.TabIndex = 130
        Me.Buttonh222.Text = "222"
        Me.Buttonh222.UseVisualStyleBackColor = True
        '
        'Buttonh220
        '
        Me.Buttonh220.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh220.FlatAppearance.BorderSize = 0
        Me.Buttonh220.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh220.Location = New System.Drawing.Point(178, 0)
        Me.Buttonh220.Name = "Buttonh220"
        Me.Buttonh220.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh220.TabIndex = 129
        Me.Buttonh220.Text = "220"
        Me.Buttonh220.UseVisualStyleBackColor = True
        '
        'Buttonh218
        '
        Me.Buttonh218.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh218.FlatAppearance.BorderSize = 0
        Me.Buttonh218.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh218.Location = New System.Drawing.Point(138, 0)
        Me.Buttonh218.Name = "Buttonh218"
        Me.Buttonh218.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh218.TabIndex = 128
        Me.Buttonh218.Text = "218"
        Me.Buttonh218.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.BackColor = System.Drawing.Color.Yellow
        Me.Button49.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button49.Enabled = False
        Me.Button49.Location = New System.Drawing.Point(120, 0)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(18, 31)
        Me.Button49.TabIndex = 39
        Me.Button49.UseVisualStyleBackColor = False
        '
        'Buttonh214
        '
        Me.Buttonh214.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh214.FlatAppearance.BorderSize = 0
        Me.Buttonh214.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh214.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh214.Name = "Buttonh214"
        Me.Buttonh214.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh214.TabIndex = 3
        Me.Buttonh214.Text = "214"
        Me.Buttonh214.UseVisualStyleBackColor = True
        '
        'Buttonh212
        '
        Me.Buttonh212.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh212.FlatAppearance.BorderSize = 0
        Me.Buttonh212.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh212.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh212.Name = "Buttonh212"
        Me.Buttonh212.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh212.TabIndex = 2
        Me.Buttonh212.Text = "212"
        Me.Buttonh212.UseVisualStyleBackColor = True
        '
        'Buttonh210
        '
        Me.Buttonh210.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh210.FlatAppearance.BorderSize = 0
        Me.Buttonh210.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh210.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh210.Name = "Buttonh210"
        Me.Buttonh210.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh210.TabIndex = 1
        Me.Buttonh210.Text = "210"
        Me.Buttonh210.UseVisualStyleBackColor = True
        '
        'Panel2abajoextradch
        '
        Me.Panel2abajoextradch.Controls.Add(Me.Buttonh255)
        Me.Panel2abajoextradch.Location = New System.Drawing.Point(1030, 336)
        Me.Panel2abajoextradch.Name = "Panel2abajoextradch"
        Me.Panel2abajoextradch.Size = New System.Drawing.Size(49, 45)
        Me.Panel2abajoextradch.TabIndex = 143
        '
        'Buttonh255
        '
        Me.Buttonh255.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Buttonh255.FlatAppearance.BorderSize = 0
        Me.Buttonh255.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh255.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh255.Name = "Buttonh255"
        Me.Buttonh255.Size = New System.Drawing.Size(49, 45)
        Me.Buttonh255.TabIndex = 19
        Me.Buttonh255.Text = "255"
        Me.Buttonh255.UseVisualStyleBackColor = True
        '
        'CheckBoxh255
        '
        Me.CheckBoxh255.AutoSize = True
        Me.CheckBoxh255.Location = New System.Drawing.Point(1048, 387)
        Me.CheckBoxh255.Name = "CheckBoxh255"
        Me.CheckBoxh255.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh255.TabIndex = 144
        Me.CheckBoxh255.UseVisualStyleBackColor = True
        Me.CheckBoxh255.Visible = False
        '
        'CheckBoxB20
        '
        Me.CheckBoxB20.AutoSize = True
        Me.CheckBoxB20.Location = New System.Drawing.Point(1138, 303)
        Me.CheckBoxB20.Name = "CheckBoxB20"
        Me.CheckBoxB20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB20.TabIndex = 142
        Me.CheckBoxB20.UseVisualStyleBackColor = True
        Me.CheckBoxB20.Visible = False
        '
        'CheckBoxB18
        '
        Me.CheckBoxB18.AutoSize = True
        Me.CheckBoxB18.Location = New System.Drawing.Point(1138, 273)
        Me.CheckBoxB18.Name = "CheckBoxB18"
        Me.CheckBoxB18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB18.TabIndex = 141
        Me.CheckBoxB18.UseVisualStyleBackColor = True
        Me.CheckBoxB18.Visible = False
        '
        'CheckBoxB16
        '
        Me.CheckBoxB16.AutoSize = True
        Me.CheckBoxB16.Location = New System.Drawing.Point(1138, 245)
        Me.CheckBoxB16.Name = "CheckBoxB16"
        Me.CheckBoxB16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB16.TabIndex = 140
        Me.CheckBoxB16.UseVisualStyleBackColor = True
        Me.CheckBoxB16.Visible = False
        '
        'CheckBoxB14
        '
        Me.CheckBoxB14.AutoSize = True
        Me.CheckBoxB14.Location = New System.Drawing.Point(1138, 216)
        Me.CheckBoxB14.Name = "CheckBoxB14"
        Me.CheckBoxB14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB14.TabIndex = 139
        Me.CheckBoxB14.UseVisualStyleBackColor = True
        Me.CheckBoxB14.Visible = False
        '
        'CheckBoxB12
        '
        Me.CheckBoxB12.AutoSize = True
        Me.CheckBoxB12.Location = New System.Drawing.Point(1138, 188)
        Me.CheckBoxB12.Name = "CheckBoxB12"
        Me.CheckBoxB12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB12.TabIndex = 138
        Me.CheckBoxB12.UseVisualStyleBackColor = True
        Me.CheckBoxB12.Visible = False
        '
        'Panelbarco4
        '
        Me.Panelbarco4.Controls.Add(Me.ButtonB20)
        Me.Panelbarco4.Controls.Add(Me.ButtonB18)
        Me.Panelbarco4.Controls.Add(Me.ButtonB16)
        Me.Panelbarco4.Controls.Add(Me.ButtonB14)
        Me.Panelbarco4.Controls.Add(Me.ButtonB12)
        Me.Panelbarco4.Location = New System.Drawing.Point(1090, 179)
        Me.Panelbarco4.Name = "Panelbarco4"
        Me.Panelbarco4.Size = New System.Drawing.Size(40, 146)
        Me.Panelbarco4.TabIndex = 132
        '
        'ButtonB20
        '
        Me.ButtonB20.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB20.FlatAppearance.BorderSize = 0
        Me.ButtonB20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB20.Location = New System.Drawing.Point(0, 116)
        Me.ButtonB20.Name = "ButtonB20"
        Me.ButtonB20.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB20.TabIndex = 26
        Me.ButtonB20.Text = "B20"
        Me.ButtonB20.UseVisualStyleBackColor = True
        '
        'ButtonB18
        '
        Me.ButtonB18.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB18.FlatAppearance.BorderSize = 0
        Me.ButtonB18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB18.Location = New System.Drawing.Point(0, 87)
        Me.ButtonB18.Name = "ButtonB18"
        Me.ButtonB18.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB18.TabIndex = 25
        Me.ButtonB18.Text = "B18"
        Me.ButtonB18.UseVisualStyleBackColor = True
        '
        'ButtonB16
        '
        Me.ButtonB16.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB16.FlatAppearance.BorderSize = 0
        Me.ButtonB16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB16.Location = New System.Drawing.Point(0, 58)
        Me.ButtonB16.Name = "ButtonB16"
        Me.ButtonB16.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB16.TabIndex = 24
        Me.ButtonB16.Text = "B16"
        Me.ButtonB16.UseVisualStyleBackColor = True
        '
        'ButtonB14
        '
        Me.ButtonB14.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB14.FlatAppearance.BorderSize = 0
        Me.ButtonB14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB14.Location = New System.Drawing.Point(0, 29)
        Me.ButtonB14.Name = "ButtonB14"
        Me.ButtonB14.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB14.TabIndex = 23
        Me.ButtonB14.Text = "B14"
        Me.ButtonB14.UseVisualStyleBackColor = True
        '
        'ButtonB12
        '
        Me.ButtonB12.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB12.FlatAppearance.BorderSize = 0
        Me.ButtonB12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB12.Location = New System.Drawing.Point(0, 0)
        Me.ButtonB12.Name = "ButtonB12"
        Me.ButtonB12.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB12.TabIndex = 22
        Me.ButtonB12.Text = "B12"
        Me.ButtonB12.UseVisualStyleBackColor = True
        '
        'Panelbarco3
        '
        Me.Panelbarco3.Controls.Add(Me.ButtonB19)
        Me.Panelbarco3.Controls.Add(Me.ButtonB17)
        Me.Panelbarco3.Controls.Add(Me.ButtonB15)
        Me.Panelbarco3.Controls.Add(Me.ButtonB13)
        Me.Panelbarco3.Controls.Add(Me.ButtonB11)
        Me.Panelbarco3.Location = New System.Drawing.Point(1030, 180)
        Me.Panelbarco3.Name = "Panelbarco3"
        Me.Panelbarco3.Size = New System.Drawing.Size(40, 146)
        Me.Panelbarco3.TabIndex = 131
        '
        'ButtonB19
        '
        Me.ButtonB19.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB19.FlatAppearance.BorderSize = 0
        Me.ButtonB19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB19.Location = New System.Drawing.Point(0, 116)
        Me.ButtonB19.Name = "ButtonB19"
        Me.ButtonB19.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB19.TabIndex = 26
        Me.ButtonB19.Text = "B19"
        Me.ButtonB19.UseVisualStyleBackColor = True
        '
        'ButtonB17
        '
        Me.ButtonB17.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB17.FlatAppearance.BorderSize = 0
        Me.ButtonB17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB17.Location = New System.Drawing.Point(0, 87)
        Me.ButtonB17.Name = "ButtonB17"
        Me.ButtonB17.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB17.TabIndex = 25
        Me.ButtonB17.Text = "B17"
        Me.ButtonB17.UseVisualStyleBackColor = True
        '
        'ButtonB15
        '
        Me.ButtonB15.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB15.FlatAppearance.BorderSize = 0
        Me.ButtonB15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB15.Location = New System.Drawing.Point(0, 58)
        Me.ButtonB15.Name = "ButtonB15"
        Me.ButtonB15.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB15.TabIndex = 24
        Me.ButtonB15.Text = "B15"
        Me.ButtonB15.UseVisualStyleBackColor = True
        '
        'ButtonB13
        '
        Me.ButtonB13.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB13.FlatAppearance.BorderSize = 0
        Me.ButtonB13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB13.Location = New System.Drawing.Point(0, 29)
        Me.ButtonB13.Name = "ButtonB13"
        Me.ButtonB13.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB13.TabIndex = 23
        Me.ButtonB13.Text = "B13"
        Me.ButtonB13.UseVisualStyleBackColor = True
        '
        'ButtonB11
        '
        Me.ButtonB11.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonB11.FlatAppearance.BorderSize = 0
        Me.ButtonB11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonB11.Location = New System.Drawing.Point(0, 0)
        Me.ButtonB11.Name = "ButtonB11"
        Me.ButtonB11.Size = New System.Drawing.Size(40, 29)
        Me.ButtonB11.TabIndex = 22
        Me.ButtonB11.Text = "B11"
        Me.ButtonB11.UseVisualStyleBackColor = True
        '
        'CheckBoxB19
        '
        Me.CheckBoxB19.AutoSize = True
        Me.CheckBoxB19.Location = New System.Drawing.Point(1009, 304)
        Me.CheckBoxB19.Name = "CheckBoxB19"
        Me.CheckBoxB19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB19.TabIndex = 137
        Me.CheckBoxB19.UseVisualStyleBackColor = True
        Me.CheckBoxB19.Visible = False
        '
        'CheckBoxB17
        '
        Me.CheckBoxB17.AutoSize = True
        Me.CheckBoxB17.Location = New System.Drawing.Point(1009, 274)
        Me.CheckBoxB17.Name = "CheckBoxB17"
        Me.CheckBoxB17.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB17.TabIndex = 136
        Me.CheckBoxB17.UseVisualStyleBackColor = True
        Me.CheckBoxB17.Visible = False
        '
        'CheckBoxB15
        '
        Me.CheckBoxB15.AutoSize = True
        Me.CheckBoxB15.Location = New System.Drawing.Point(1009, 246)
        Me.CheckBoxB15.Name = "CheckBoxB15"
        Me.CheckBoxB15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB15.TabIndex = 135
        Me.CheckBoxB15.UseVisualStyleBackColor = True
        Me.CheckBoxB15.Visible = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
