Partial Class ReservarHabitaciones2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ButtonB12 = New System.Windows.Forms.Button()
        Me.CheckBoxh164 = New System.Windows.Forms.CheckBox()
        Me.Buttonh240 = New System.Windows.Forms.Button()
        Me.Buttonh238 = New System.Windows.Forms.Button()
        Me.Buttonh236 = New System.Windows.Forms.Button()
        Me.Buttonh234 = New System.Windows.Forms.Button()
        Me.Buttonh232 = New System.Windows.Forms.Button()
        Me.Buttonh230 = New System.Windows.Forms.Button()
        Me.Buttonh226 = New System.Windows.Forms.Button()
        Me.ButtonB16 = New System.Windows.Forms.Button()
        Me.ButtonB14 = New System.Windows.Forms.Button()
        Me.Buttonh228 = New System.Windows.Forms.Button()
        Me.CheckBoxh166 = New System.Windows.Forms.CheckBox()
        Me.Panelbarco3 = New System.Windows.Forms.Panel()
        Me.ButtonB19 = New System.Windows.Forms.Button()
        Me.ButtonB17 = New System.Windows.Forms.Button()
        Me.ButtonB15 = New System.Windows.Forms.Button()
        Me.ButtonB13 = New System.Windows.Forms.Button()
        Me.ButtonB11 = New System.Windows.Forms.Button()
        Me.Buttonh224 = New System.Windows.Forms.Button()
        Me.CheckBoxh160 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB18 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB16 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB14 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh162 = New System.Windows.Forms.CheckBox()
        Me.Panel1iqzabaj2 = New System.Windows.Forms.Panel()
        Me.Buttonh108 = New System.Windows.Forms.Button()
        Me.Buttonh106 = New System.Windows.Forms.Button()
        Me.Buttonh104 = New System.Windows.Forms.Button()
        Me.Buttonh102 = New System.Windows.Forms.Button()
        Me.CheckBoxB12 = New System.Windows.Forms.CheckBox()
        Me.Buttonh222 = New System.Windows.Forms.Button()
        Me.Panelbarco4 = New System.Windows.Forms.Panel()
        Me.ButtonB20 = New System.Windows.Forms.Button()
        Me.ButtonB18 = New System.Windows.Forms.Button()
        Me.Buttonbaño6 = New System.Windows.Forms.Button()
        Me.Buttonh214 = New System.Windows.Forms.Button()
        Me.Buttonh212 = New System.Windows.Forms.Button()
        Me.Panel1iqzabaj = New System.Windows.Forms.Panel()
        Me.Buttonh107 = New System.Windows.Forms.Button()
        Me.Buttonh105 = New System.Windows.Forms.Button()
        Me.Buttonh103 = New System.Windows.Forms.Button()
        Me.Buttonh101 = New System.Windows.Forms.Button()
        Me.Buttonh218 = New System.Windows.Forms.Button()
        Me.Buttonh220 = New System.Windows.Forms.Button()
        Me.Buttonh250 = New System.Windows.Forms.Button()
        Me.Buttonh248 = New System.Windows.Forms.Button()
        Me.Buttonh244 = New System.Windows.Forms.Button()
        Me.CheckBoxh167 = New System.Windows.Forms.CheckBox()
        Me.Panel1arriba2 = New System.Windows.Forms.Panel()
        Me.Buttonh148 = New System.Windows.Forms.Button()
        Me.Buttonh146 = New System.Windows.Forms.Button()
        Me.Buttonh144 = New System.Windows.Forms.Button()
        Me.Buttonh142 = New System.Windows.Forms.Button()
        Me.Buttonbaño2 = New System.Windows.Forms.Button()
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
        Me.Buttonbaño1 = New System.Windows.Forms.Button()
        Me.Buttonh122 = New System.Windows.Forms.Button()
        Me.Buttonh120 = New System.Windows.Forms.Button()
        Me.Buttonh118 = New System.Windows.Forms.Button()
        Me.Buttonh116 = New System.Windows.Forms.Button()
        Me.CheckBoxB4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB2 = New System.Windows.Forms.CheckBox()
        Me.Buttonh246 = New System.Windows.Forms.Button()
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
        Me.Buttonbaño8 = New System.Windows.Forms.Button()
        Me.CheckBoxB19 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB17 = New System.Windows.Forms.CheckBox()
        Me.Buttonh242 = New System.Windows.Forms.Button()
        Me.CheckBoxB20 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB15 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB13 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB11 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh206 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB10 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB8 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB6 = New System.Windows.Forms.CheckBox()
        Me.Buttonh210 = New System.Windows.Forms.Button()
        Me.CheckBoxh232 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh233 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh229 = New System.Windows.Forms.CheckBox()
        Me.Panel2arriba2 = New System.Windows.Forms.Panel()
        Me.Buttonh216 = New System.Windows.Forms.Button()
        Me.CheckBoxh116 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh158 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh118 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh163 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh156 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh120 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh165 = New System.Windows.Forms.CheckBox()
        Me.Panel1dchlat = New System.Windows.Forms.Panel()
        Me.Buttonh155 = New System.Windows.Forms.Button()
        Me.Buttonh154 = New System.Windows.Forms.Button()
        Me.Buttonh153 = New System.Windows.Forms.Button()
        Me.Buttonh152 = New System.Windows.Forms.Button()
        Me.Buttonsalon1 = New System.Windows.Forms.Button()
        Me.Buttonh151 = New System.Windows.Forms.Button()
        Me.Buttonh150 = New System.Windows.Forms.Button()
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
        Me.CheckBoxh157 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh155 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh154 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh153 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh152 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhs1 = New System.Windows.Forms.CheckBox()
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
        Me.Buttonh260 = New System.Windows.Forms.Button()
        Me.CheckBoxB9 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB7 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxB1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2izqlat = New System.Windows.Forms.Panel()
        Me.Buttonh207 = New System.Windows.Forms.Button()
        Me.Buttonh208 = New System.Windows.Forms.Button()
        Me.Buttonh209 = New System.Windows.Forms.Button()
        Me.CheckBoxh251 = New System.Windows.Forms.CheckBox()
        Me.Buttonh256 = New System.Windows.Forms.Button()
        Me.Panel2arriba1 = New System.Windows.Forms.Panel()
        Me.Buttonh251 = New System.Windows.Forms.Button()
        Me.Buttonh249 = New System.Windows.Forms.Button()
        Me.Buttonh247 = New System.Windows.Forms.Button()
        Me.Buttonh245 = New System.Windows.Forms.Button()
        Me.Buttonbaño7 = New System.Windows.Forms.Button()
        Me.Buttonh243 = New System.Windows.Forms.Button()
        Me.Buttonh241 = New System.Windows.Forms.Button()
        Me.Buttonh239 = New System.Windows.Forms.Button()
        Me.Buttonh237 = New System.Windows.Forms.Button()
        Me.Buttonh235 = New System.Windows.Forms.Button()
        Me.Buttonh233 = New System.Windows.Forms.Button()
        Me.Buttonh231 = New System.Windows.Forms.Button()
        Me.Buttonh229 = New System.Windows.Forms.Button()
        Me.Buttonh227 = New System.Windows.Forms.Button()
        Me.Buttonh225 = New System.Windows.Forms.Button()
        Me.Buttonh223 = New System.Windows.Forms.Button()
        Me.Buttonh221 = New System.Windows.Forms.Button()
        Me.Buttonh219 = New System.Windows.Forms.Button()
        Me.Buttonbaño5 = New System.Windows.Forms.Button()
        Me.Buttonh217 = New System.Windows.Forms.Button()
        Me.Buttonh215 = New System.Windows.Forms.Button()
        Me.Buttonh213 = New System.Windows.Forms.Button()
        Me.Buttonh259 = New System.Windows.Forms.Button()
        Me.Buttonh258 = New System.Windows.Forms.Button()
        Me.CheckBoxh261 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh260 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh259 = New System.Windows.Forms.CheckBox()
        Me.Panel2iqzabaj = New System.Windows.Forms.Panel()
        Me.Buttonh206 = New System.Windows.Forms.Button()
        Me.Buttonh205 = New System.Windows.Forms.Button()
        Me.Buttonh204 = New System.Windows.Forms.Button()
        Me.Buttonh203 = New System.Windows.Forms.Button()
        Me.Buttonh202 = New System.Windows.Forms.Button()
        Me.Buttonh201 = New System.Windows.Forms.Button()
        Me.CheckBoxh258 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh210 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh212 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh256 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh214 = New System.Windows.Forms.CheckBox()
        Me.Panel2dchlat = New System.Windows.Forms.Panel()
        Me.Buttonbaño9 = New System.Windows.Forms.Button()
        Me.Buttonh255 = New System.Windows.Forms.Button()
        Me.Buttonh254 = New System.Windows.Forms.Button()
        Me.Buttonh253 = New System.Windows.Forms.Button()
        Me.Buttonh252 = New System.Windows.Forms.Button()
        Me.Buttonh257 = New System.Windows.Forms.Button()
        Me.CheckBoxh257 = New System.Windows.Forms.CheckBox()
        Me.Panel2dchabaj = New System.Windows.Forms.Panel()
        Me.Buttonh261 = New System.Windows.Forms.Button()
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
        Me.CheckBoxh208 = New System.Windows.Forms.CheckBox()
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
        Me.CheckBoxh237 = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.DataGridViewtotales1 = New System.Windows.Forms.DataGridView()
        Me.Panelcom1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panelcom2 = New System.Windows.Forms.Panel()
        Me.Buttonleyenda3 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Buttonleyenda2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Buttonleyenda1 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel1izqlat = New System.Windows.Forms.Panel()
        Me.Buttonh109 = New System.Windows.Forms.Button()
        Me.Buttonh110 = New System.Windows.Forms.Button()
        Me.Buttonh111 = New System.Windows.Forms.Button()
        Me.Buttonh112 = New System.Windows.Forms.Button()
        Me.Buttonh113 = New System.Windows.Forms.Button()
        Me.Buttonh114 = New System.Windows.Forms.Button()
        Me.Buttonh115 = New System.Windows.Forms.Button()
        Me.Panelcom3 = New System.Windows.Forms.Panel()
        Me.Panel1arriba1 = New System.Windows.Forms.Panel()
        Me.Buttonh149 = New System.Windows.Forms.Button()
        Me.Buttonh147 = New System.Windows.Forms.Button()
        Me.Buttonh145 = New System.Windows.Forms.Button()
        Me.Buttonh143 = New System.Windows.Forms.Button()
        Me.Buttonbaño4 = New System.Windows.Forms.Button()
        Me.Buttonh141 = New System.Windows.Forms.Button()
        Me.Buttonh139 = New System.Windows.Forms.Button()
        Me.Buttonh137 = New System.Windows.Forms.Button()
        Me.Buttonh135 = New System.Windows.Forms.Button()
        Me.Buttondominicos = New System.Windows.Forms.Button()
        Me.Buttonh131 = New System.Windows.Forms.Button()
        Me.Buttonh129 = New System.Windows.Forms.Button()
        Me.Buttonh127 = New System.Windows.Forms.Button()
        Me.Buttonh125 = New System.Windows.Forms.Button()
        Me.Buttonbaño3 = New System.Windows.Forms.Button()
        Me.Buttonh123 = New System.Windows.Forms.Button()
        Me.Buttonh121 = New System.Windows.Forms.Button()
        Me.Buttonh119 = New System.Windows.Forms.Button()
        Me.Buttonh117 = New System.Windows.Forms.Button()
        Me.Buttonh211 = New System.Windows.Forms.Button()
        Me.CheckBoxh239 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh112 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBoxpreciocruz = New System.Windows.Forms.TextBox()
        Me.CheckBoxvistcruz = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxprecamsup = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBoxahsupcant = New System.Windows.Forms.TextBox()
        Me.CheckBoxsupletoria = New System.Windows.Forms.CheckBox()
        Me.CheckBoxreCalef = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCuna = New System.Windows.Forms.CheckBox()
        Me.TextBoxahcuna = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.CheckBoxUsoRed = New System.Windows.Forms.CheckBox()
        Me.CheckBoxInvitacion = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBoxh108 = New System.Windows.Forms.CheckBox()
        Me.DataGridViewrhhabitas = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1CCLI = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PictureBoxrhmodf = New System.Windows.Forms.PictureBox()
        Me.TextBoxrhdto = New System.Windows.Forms.TextBox()
        Me.TextBoxresPrecio2 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Labelresid = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1Planta1 = New System.Windows.Forms.Panel()
        Me.CheckBoxh211 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh255 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh225 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh207 = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBoxObservaPis = New System.Windows.Forms.TextBox()
        Me.ComboBoxsup = New System.Windows.Forms.ComboBox()
        Me.ComboBoxcuna = New System.Windows.Forms.ComboBox()
        Me.CheckBoxConCuna = New System.Windows.Forms.CheckBox()
        Me.CheckBoxconsup = New System.Windows.Forms.CheckBox()
        Me.ComboBoxUsoReducido = New System.Windows.Forms.ComboBox()
        Me.CheckBoxConUsoRed = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DataGridViewtotales2 = New System.Windows.Forms.DataGridView()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CheckBoxversaignados = New System.Windows.Forms.CheckBox()
        Me.CheckBoxverpendientes = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBoxh216 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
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
        Me.CheckBoxh146 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh148 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh106 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh117 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh104 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh119 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh102 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh121 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh123 = New System.Windows.Forms.CheckBox()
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panelrhhabitas = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Labelresdesde = New System.Windows.Forms.Label()
        Me.Labelreshasta = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelresPAX = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LabelresPAXrest = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.CheckBoxresreforma = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressinrefor = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresignoraref = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressolosinbaño = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBoxresignorabaño = New System.Windows.Forms.CheckBox()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.CheckBoxreslavabo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresbañera = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresducha = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresWC = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Panelbarco3.SuspendLayout()
        Me.Panel1iqzabaj2.SuspendLayout()
        Me.Panelbarco4.SuspendLayout()
        Me.Panel1iqzabaj.SuspendLayout()
        Me.Panel1arriba2.SuspendLayout()
        Me.Panelbarco2.SuspendLayout()
        Me.Panelbarco1.SuspendLayout()
        Me.Panel2arriba2.SuspendLayout()
        Me.Panel1dchlat.SuspendLayout()
        Me.Panel1dchabaj2.SuspendLayout()
        Me.Panel1dchabaj.SuspendLayout()
        Me.Panel2izqlat.SuspendLayout()
        Me.Panel2arriba1.SuspendLayout()
        Me.Panel2iqzabaj.SuspendLayout()
        Me.Panel2dchlat.SuspendLayout()
        Me.Panel2dchabaj.SuspendLayout()
        CType(Me.DataGridViewtotales1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1izqlat.SuspendLayout()
        Me.Panel1arriba1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.DataGridViewrhhabitas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1CCLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxrhmodf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1Planta1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.DataGridViewtotales2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelrhhabitas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.Panel49.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'CheckBoxh164
        '
        Me.CheckBoxh164.AutoSize = True
        Me.CheckBoxh164.Location = New System.Drawing.Point(1093, 347)
        Me.CheckBoxh164.Name = "CheckBoxh164"
        Me.CheckBoxh164.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh164.TabIndex = 111
        Me.CheckBoxh164.UseVisualStyleBackColor = True
        '
        'Buttonh240
        '
        Me.Buttonh240.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh240.FlatAppearance.BorderSize = 0
        Me.Buttonh240.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh240.Location = New System.Drawing.Point(618, 0)
        Me.Buttonh240.Name = "Buttonh240"
        Me.Buttonh240.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh240.TabIndex = 141
        Me.Buttonh240.Text = "240"
        Me.Buttonh240.UseVisualStyleBackColor = True
        '
        'Buttonh238
        '
        Me.Buttonh238.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh238.FlatAppearance.BorderSize = 0
        Me.Buttonh238.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh238.Location = New System.Drawing.Point(578, 0)
        Me.Buttonh238.Name = "Buttonh238"
        Me.Buttonh238.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh238.TabIndex = 140
        Me.Buttonh238.Text = "238"
        Me.Buttonh238.UseVisualStyleBackColor = True
        '
        'Buttonh236
        '
        Me.Buttonh236.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh236.FlatAppearance.BorderSize = 0
        Me.Buttonh236.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh236.Location = New System.Drawing.Point(538, 0)
        Me.Buttonh236.Name = "Buttonh236"
        Me.Buttonh236.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh236.TabIndex = 139
        Me.Buttonh236.Text = "236"
        Me.Buttonh236.UseVisualStyleBackColor = True
        '
        'Buttonh234
        '
        Me.Buttonh234.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh234.FlatAppearance.BorderSize = 0
        Me.Buttonh234.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh234.Location = New System.Drawing.Point(498, 0)
        Me.Buttonh234.Name = "Buttonh234"
        Me.Buttonh234.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh234.TabIndex = 138
        Me.Buttonh234.Text = "234"
        Me.Buttonh234.UseVisualStyleBackColor = True
        '
        'Buttonh232
        '
        Me.Buttonh232.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh232.FlatAppearance.BorderSize = 0
        Me.Buttonh232.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh232.Location = New System.Drawing.Point(458, 0)
        Me.Buttonh232.Name = "Buttonh232"
        Me.Buttonh232.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh232.TabIndex = 136
        Me.Buttonh232.Text = "232"
        Me.Buttonh232.UseVisualStyleBackColor = True
        '
        'Buttonh230
        '
        Me.Buttonh230.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh230.FlatAppearance.BorderSize = 0
        Me.Buttonh230.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh230.Location = New System.Drawing.Point(418, 0)
        Me.Buttonh230.Name = "Buttonh230"
        Me.Buttonh230.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh230.TabIndex = 135
        Me.Buttonh230.Text = "230"
        Me.Buttonh230.UseVisualStyleBackColor = True
        '
        'Buttonh226
        '
        Me.Buttonh226.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh226.FlatAppearance.BorderSize = 0
        Me.Buttonh226.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh226.Location = New System.Drawing.Point(338, 0)
        Me.Buttonh226.Name = "Buttonh226"
        Me.Buttonh226.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh226.TabIndex = 133
        Me.Buttonh226.Text = "226"
        Me.Buttonh226.UseVisualStyleBackColor = True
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
        'Buttonh228
        '
        Me.Buttonh228.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh228.FlatAppearance.BorderSize = 0
        Me.Buttonh228.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh228.Location = New System.Drawing.Point(378, 0)
        Me.Buttonh228.Name = "Buttonh228"
        Me.Buttonh228.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh228.TabIndex = 134
        Me.Buttonh228.Text = "228"
        Me.Buttonh228.UseVisualStyleBackColor = True
        '
        'CheckBoxh166
        '
        Me.CheckBoxh166.AutoSize = True
        Me.CheckBoxh166.Location = New System.Drawing.Point(1137, 347)
        Me.CheckBoxh166.Name = "CheckBoxh166"
        Me.CheckBoxh166.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh166.TabIndex = 112
        Me.CheckBoxh166.UseVisualStyleBackColor = True
        '
        'Panelbarco3
        '
        Me.Panelbarco3.Controls.Add(Me.ButtonB19)
        Me.Panelbarco3.Controls.Add(Me.ButtonB17)
        Me.Panelbarco3.Controls.Add(Me.ButtonB15)
        Me.Panelbarco3.Controls.Add(Me.ButtonB13)
        Me.Panelbarco3.Controls.Add(Me.ButtonB11)
        Me.Panelbarco3.Location = New System.Drawing.Point(919, 539)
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
        'Buttonh224
        '
        Me.Buttonh224.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh224.FlatAppearance.BorderSize = 0
        Me.Buttonh224.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh224.Location = New System.Drawing.Point(298, 0)
        Me.Buttonh224.Name = "Buttonh224"
        Me.Buttonh224.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh224.TabIndex = 131
        Me.Buttonh224.Text = "224"
        Me.Buttonh224.UseVisualStyleBackColor = True
        '
        'CheckBoxh160
        '
        Me.CheckBoxh160.AutoSize = True
        Me.CheckBoxh160.Location = New System.Drawing.Point(1018, 347)
        Me.CheckBoxh160.Name = "CheckBoxh160"
        Me.CheckBoxh160.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh160.TabIndex = 109
        Me.CheckBoxh160.UseVisualStyleBackColor = True
        '
        'CheckBoxB18
        '
        Me.CheckBoxB18.AutoSize = True
        Me.CheckBoxB18.Location = New System.Drawing.Point(1011, 633)
        Me.CheckBoxB18.Name = "CheckBoxB18"
        Me.CheckBoxB18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB18.TabIndex = 141
        Me.CheckBoxB18.UseVisualStyleBackColor = True
        '
        'CheckBoxB16
        '
        Me.CheckBoxB16.AutoSize = True
        Me.CheckBoxB16.Location = New System.Drawing.Point(1011, 605)
        Me.CheckBoxB16.Name = "CheckBoxB16"
        Me.CheckBoxB16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB16.TabIndex = 140
        Me.CheckBoxB16.UseVisualStyleBackColor = True
        '
        'CheckBoxB14
        '
        Me.CheckBoxB14.AutoSize = True
        Me.CheckBoxB14.Location = New System.Drawing.Point(1011, 576)
        Me.CheckBoxB14.Name = "CheckBoxB14"
        Me.CheckBoxB14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB14.TabIndex = 139
        Me.CheckBoxB14.UseVisualStyleBackColor = True
        '
        'CheckBoxh162
        '
        Me.CheckBoxh162.AutoSize = True
        Me.CheckBoxh162.Location = New System.Drawing.Point(1056, 347)
        Me.CheckBoxh162.Name = "CheckBoxh162"
        Me.CheckBoxh162.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh162.TabIndex = 110
        Me.CheckBoxh162.UseVisualStyleBackColor = True
        '
        'Panel1iqzabaj2
        '
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh108)
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh106)
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh104)
        Me.Panel1iqzabaj2.Controls.Add(Me.Buttonh102)
        Me.Panel1iqzabaj2.Location = New System.Drawing.Point(12, 276)
        Me.Panel1iqzabaj2.Name = "Panel1iqzabaj2"
        Me.Panel1iqzabaj2.Size = New System.Drawing.Size(163, 29)
        Me.Panel1iqzabaj2.TabIndex = 25
        '
        'Buttonh108
        '
        Me.Buttonh108.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh108.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh108.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh108.Name = "Buttonh108"
        Me.Buttonh108.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh108.TabIndex = 21
        Me.Buttonh108.Text = "108"
        Me.Buttonh108.UseVisualStyleBackColor = True
        '
        'Buttonh106
        '
        Me.Buttonh106.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh106.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh106.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh106.Name = "Buttonh106"
        Me.Buttonh106.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh106.TabIndex = 20
        Me.Buttonh106.Text = "106"
        Me.Buttonh106.UseVisualStyleBackColor = True
        '
        'Buttonh104
        '
        Me.Buttonh104.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh104.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh104.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh104.Name = "Buttonh104"
        Me.Buttonh104.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh104.TabIndex = 19
        Me.Buttonh104.Text = "104"
        Me.Buttonh104.UseVisualStyleBackColor = True
        '
        'Buttonh102
        '
        Me.Buttonh102.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh102.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh102.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh102.Name = "Buttonh102"
        Me.Buttonh102.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh102.TabIndex = 18
        Me.Buttonh102.Text = "102"
        Me.Buttonh102.UseVisualStyleBackColor = True
        '
        'CheckBoxB12
        '
        Me.CheckBoxB12.AutoSize = True
        Me.CheckBoxB12.Location = New System.Drawing.Point(1011, 548)
        Me.CheckBoxB12.Name = "CheckBoxB12"
        Me.CheckBoxB12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxB12.TabIndex = 138
        Me.CheckBoxB12.UseVisualStyleBackColor = True
        '
        'Buttonh222
        '
        Me.Buttonh222.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh222.FlatAppearance.BorderSize = 0
        Me.Buttonh222.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh222.Location = New System.Drawing.Point(258, 0)
        Me.Buttonh222.Name = "Buttonh222"
        Me.Buttonh222.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh222.TabIndex = 130
        Me.Buttonh222.Text = "222"
        Me.Buttonh222.UseVisualStyleBackColor = True
        '
        'Panelbarco4
        '
        Me.Panelbarco4.Controls.Add(Me.ButtonB20)
        Me.Panelbarco4.Controls.Add(Me.ButtonB18)
        Me.Panelbarco4.Controls.Add(Me.ButtonB16)
        Me.Panelbarco4.Controls.Add(Me.ButtonB14)
        Me.Panelbarco4.Controls.Add(Me.ButtonB12)
        Me.Panelbarco4.Location = New System.Drawing.Point(963, 539)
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
        'Buttonbaño6
        '
        Me.Buttonbaño6.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño6.Enabled = False
        Me.Buttonbaño6.Location = New System.Drawing.Point(160, 0)
        Me.Buttonbaño6.Name = "Buttonbaño6"
        Me.Buttonbaño6.Size = New System.Drawing.Size(18, 35)
        Me.Buttonbaño6.TabIndex = 39
        Me.Buttonbaño6.UseVisualStyleBackColor = False
        '
        'Buttonh214
        '
        Me.Buttonh214.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh214.FlatAppearance.BorderSize = 0
        Me.Buttonh214.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh214.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh214.Name = "Buttonh214"
        Me.Buttonh214.Size = New System.Drawing.Size(40, 35)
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
        Me.Buttonh212.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh212.TabIndex = 2
        Me.Buttonh212.Text = "212"
        Me.Buttonh212.UseVisualStyleBackColor = True
        '
        'Panel1iqzabaj
        '
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh107)
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh105)
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh103)
        Me.Panel1iqzabaj.Controls.Add(Me.Buttonh101)
        Me.Panel1iqzabaj.Location = New System.Drawing.Point(12, 241)
        Me.Panel1iqzabaj.Name = "Panel1iqzabaj"
        Me.Panel1iqzabaj.Size = New System.Drawing.Size(163, 29)
        Me.Panel1iqzabaj.TabIndex = 24
        '
        'Buttonh107
        '
        Me.Buttonh107.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh107.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh107.Location = New System.Drawing.Point(120, 0)
        Me.Buttonh107.Name = "Buttonh107"
        Me.Buttonh107.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh107.TabIndex = 21
        Me.Buttonh107.Text = "107"
        Me.Buttonh107.UseVisualStyleBackColor = True
        '
        'Buttonh105
        '
        Me.Buttonh105.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh105.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh105.Location = New System.Drawing.Point(80, 0)
        Me.Buttonh105.Name = "Buttonh105"
        Me.Buttonh105.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh105.TabIndex = 20
        Me.Buttonh105.Text = "105"
        Me.Buttonh105.UseVisualStyleBackColor = True
        '
        'Buttonh103
        '
        Me.Buttonh103.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh103.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh103.Location = New System.Drawing.Point(40, 0)
        Me.Buttonh103.Name = "Buttonh103"
        Me.Buttonh103.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh103.TabIndex = 19
        Me.Buttonh103.Text = "103"
        Me.Buttonh103.UseVisualStyleBackColor = True
        '
        'Buttonh101
        '
        Me.Buttonh101.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh101.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonh101.Location = New System.Drawing.Point(0, 0)
        Me.Buttonh101.Name = "Buttonh101"
        Me.Buttonh101.Size = New System.Drawing.Size(40, 29)
        Me.Buttonh101.TabIndex = 18
        Me.Buttonh101.Text = "101"
        Me.Buttonh101.UseVisualStyleBackColor = True
        '
        'Buttonh218
        '
        Me.Buttonh218.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh218.FlatAppearance.BorderSize = 0
        Me.Buttonh218.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh218.Location = New System.Drawing.Point(178, 0)
        Me.Buttonh218.Name = "Buttonh218"
        Me.Buttonh218.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh218.TabIndex = 128
        Me.Buttonh218.Text = "218"
        Me.Buttonh218.UseVisualStyleBackColor = True
        '
        'Buttonh220
        '
        Me.Buttonh220.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh220.FlatAppearance.BorderSize = 0
        Me.Buttonh220.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh220.Location = New System.Drawing.Point(218, 0)
        Me.Buttonh220.Name = "Buttonh220"
        Me.Buttonh220.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh220.TabIndex = 129
        Me.Buttonh220.Text = "220"
        Me.Buttonh220.UseVisualStyleBackColor = True
        '
        'Buttonh250
        '
        Me.Buttonh250.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh250.FlatAppearance.BorderSize = 0
        Me.Buttonh250.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh250.Location = New System.Drawing.Point(836, 0)
        Me.Buttonh250.Name = "Buttonh250"
        Me.Buttonh250.Size = New System.Drawing.Size(43, 35)
        Me.Buttonh250.TabIndex = 147
        Me.Buttonh250.Text = "250"
        Me.Buttonh250.UseVisualStyleBackColor = True
        '
        'Buttonh248
        '
        Me.Buttonh248.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh248.FlatAppearance.BorderSize = 0
        Me.Buttonh248.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh248.Location = New System.Drawing.Point(796, 0)
        Me.Buttonh248.Name = "Buttonh248"
        Me.Buttonh248.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh248.TabIndex = 146
        Me.Buttonh248.Text = "248"
        Me.Buttonh248.UseVisualStyleBackColor = True
        '
        'Buttonh244
        '
        Me.Buttonh244.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh244.FlatAppearance.BorderSize = 0
        Me.Buttonh244.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh244.Location = New System.Drawing.Point(716, 0)
        Me.Buttonh244.Name = "Buttonh244"
        Me.Buttonh244.Size = New System.Drawing.Size(40, 35)
        Me.Buttonh244.TabIndex = 144
        Me.Buttonh244.Text = "244"
        Me.Buttonh244.UseVisualStyleBackColor = True
        '
        'CheckBoxh167
        '
        Me.CheckBoxh167.AutoSize = True
        Me.CheckBoxh167.Location = New System.Drawing.Point(1137, 258)
        Me.CheckBoxh167.Name = "CheckBoxh167"
        Me.CheckBoxh167.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxh167.TabIndex = 114
        Me.CheckBoxh167.UseVisualStyleBackColor = True
        '
        'Panel1arriba2
        '
        Me.Panel1arriba2.Controls.Add(Me.Buttonh148)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh146)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh144)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh142)
        Me.Panel1arriba2.Controls.Add(Me.Buttonbaño2)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh140)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh138)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh136)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh134)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh133)
        Me.Panel1arriba2.Controls.Add(Me.Buttonhss)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh132)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh130)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh128)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh126)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh124)
        Me.Panel1arriba2.Controls.Add(Me.Buttonbaño1)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh122)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh120)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh118)
        Me.Panel1arriba2.Controls.Add(Me.Buttonh116)
        Me.Panel1arriba2.Location = New System.Drawing.Point(138, 72)
        Me.Panel1arriba2.Name = "Panel1arriba2"
        Me.Panel1arriba2.Size = New System.Drawing.Size(826, 31)
        Me.Panel1arriba2.TabIndex = 20
        '
        'Buttonh148
        '
        Me.Buttonh148.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh148.FlatAppearance.BorderSize = 0
        Me.Buttonh148.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh148.Location = New System.Drawing.Point(784, 0)
        Me.Buttonh148.Name = "Buttonh148"
        Me.Buttonh148.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh148.TabIndex = 42
        Me.Buttonh148.Text = "148"
        Me.Buttonh148.UseVisualStyleBackColor = True
        '
        'Buttonh146
        '
        Me.Buttonh146.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh146.FlatAppearance.BorderSize = 0
        Me.Buttonh146.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh146.Location = New System.Drawing.Point(744, 0)
        Me.Buttonh146.Name = "Buttonh146"
        Me.Buttonh146.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh146.TabIndex = 41
        Me.Buttonh146.Text = "146"
        Me.Buttonh146.UseVisualStyleBackColor = True
        '
        'Buttonh144
        '
        Me.Buttonh144.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh144.FlatAppearance.BorderSize = 0
        Me.Buttonh144.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh144.Location = New System.Drawing.Point(704, 0)
        Me.Buttonh144.Name = "Buttonh144"
        Me.Buttonh144.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh144.TabIndex = 40
        Me.Buttonh144.Text = "144"
        Me.Buttonh144.UseVisualStyleBackColor = True
        '
        'Buttonh142
        '
        Me.Buttonh142.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh142.FlatAppearance.BorderSize = 0
        Me.Buttonh142.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh142.Location = New System.Drawing.Point(664, 0)
        Me.Buttonh142.Name = "Buttonh142"
        Me.Buttonh142.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh142.TabIndex = 39
        Me.Buttonh142.Text = "142"
        Me.Buttonh142.UseVisualStyleBackColor = True
        '
        'Buttonbaño2
        '
        Me.Buttonbaño2.BackColor = System.Drawing.Color.Black
        Me.Buttonbaño2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonbaño2.Enabled = False
        Me.Buttonbaño2.Location = New System.Drawing.Point(645, 0)
        Me.Buttonbaño2.Name = "Buttonbaño2"
        Me.Buttonbaño2.Size = New System.Drawing.Size(19, 31)
        Me.Buttonbaño2.TabIndex = 38
        Me.Buttonbaño2.UseVisualStyleBackColor = False
        '
        'Buttonh140
        '
        Me.Buttonh140.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh140.FlatAppearance.BorderSize = 0
        Me.Buttonh140.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh140.Location = New System.Drawing.Point(605, 0)
        Me.Buttonh140.Name = "Buttonh140"
        Me.Buttonh140.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh140.TabIndex = 37
        Me.Buttonh140.Text = "140"
        Me.Buttonh140.UseVisualStyleBackColor = True
        '
        'Buttonh138
        '
        Me.Buttonh138.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh138.FlatAppearance.BorderSize = 0
        Me.Buttonh138.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh138.Location = New System.Drawing.Point(565, 0)
        Me.Buttonh138.Name = "Buttonh138"
        Me.Buttonh138.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh138.TabIndex = 36
        Me.Buttonh138.Text = "138"
        Me.Buttonh138.UseVisualStyleBackColor = True
        '
        'Buttonh136
        '
        Me.Buttonh136.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh136.FlatAppearance.BorderSize = 0
        Me.Buttonh136.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh136.Location = New System.Drawing.Point(525, 0)
        Me.Buttonh136.Name = "Buttonh136"
        Me.Buttonh136.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh136.TabIndex = 35
        Me.Buttonh136.Text = "136"
        Me.Buttonh136.UseVisualStyleBackColor = True
        '
        'Buttonh134
        '
        Me.Buttonh134.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh134.FlatAppearance.BorderSize = 0
        Me.Buttonh134.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh134.Location = New System.Drawing.Point(485, 0)
        Me.Buttonh134.Name = "Buttonh134"
        Me.Buttonh134.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh134.TabIndex = 34
        Me.Buttonh134.Text = "134"
        Me.Buttonh134.UseVisualStyleBackColor = True
        '
        'Buttonh133
        '
        Me.Buttonh133.BackColor = System.Drawing.Color.LightGray
        Me.Buttonh133.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh133.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.Buttonh133.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh133.Location = New System.Drawing.Point(432, 0)
        Me.Buttonh133.Name = "Buttonh133"
        Me.Buttonh133.Size = New System.Drawing.Size(53, 31)
        Me.Buttonh133.TabIndex = 33
        Me.Buttonh133.Text = "133"
        Me.Buttonh133.UseVisualStyleBackColor = False
        '
        'Buttonhss
        '
        Me.Buttonhss.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Buttonhss.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonhss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Buttonhss.ForeColor = System.Drawing.Color.Black
        Me.Buttonhss.Location = New System.Drawing.Point(391, 0)
        Me.Buttonhss.Name = "Buttonhss"
        Me.Buttonhss.Size = New System.Drawing.Size(41, 31)
        Me.Buttonhss.TabIndex = 32
        Me.Buttonhss.Text = "SS"
        Me.Buttonhss.UseVisualStyleBackColor = False
        '
        'Buttonh132
        '
        Me.Buttonh132.BackColor = System.Drawing.Color.LightGray
        Me.Buttonh132.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh132.FlatAppearance.BorderSize = 0
        Me.Buttonh132.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh132.Location = New System.Drawing.Point(339, 0)
        Me.Buttonh132.Name = "Buttonh132"
        Me.Buttonh132.Size = New System.Drawing.Size(52, 31)
        Me.Buttonh132.TabIndex = 31
        Me.Buttonh132.Text = "132"
        Me.Buttonh132.UseVisualStyleBackColor = False
        '
        'Buttonh130
        '
        Me.Buttonh130.BackColor = System.Drawing.Color.LightGray
        Me.Buttonh130.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh130.FlatAppearance.BorderSize = 0
        Me.Buttonh130.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh130.Location = New System.Drawing.Point(299, 0)
        Me.Buttonh130.Name = "Buttonh130"
        Me.Buttonh130.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh130.TabIndex = 30
        Me.Buttonh130.Text = "130"
        Me.Buttonh130.UseVisualStyleBackColor = False
        '
        'Buttonh128
        '
        Me.Buttonh128.BackColor = System.Drawing.Color.LightGray
        Me.Buttonh128.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh128.FlatAppearance.BorderSize = 0
        Me.Buttonh128.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Buttonh128.Location = New System.Drawing.Point(259, 0)
        Me.Buttonh128.Name = "Buttonh128"
        Me.Buttonh128.Size = New System.Drawing.Size(40, 31)
        Me.Buttonh128.TabIndex = 29
        Me.Buttonh128.Text = "128"
        Me.Buttonh128.UseVisualStyleBackColor = False
        '
        'Buttonh126
        '
        Me.Buttonh126.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buttonh126.FlatAppearance.BorderSize = 0
        Me.Buttonh126.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub


End Class
