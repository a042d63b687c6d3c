Partial Class ReAsignarHabitaciones
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Panelrhhabitas = New System.Windows.Forms.Panel()
        Me.DataGridViewrhhabitas = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PictureBoxrhmodfa = New System.Windows.Forms.PictureBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.CheckBoxreCalef = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCuna = New System.Windows.Forms.CheckBox()
        Me.TextBoxahcuna = New System.Windows.Forms.TextBox()
        Me.CheckBoxUsoRed = New System.Windows.Forms.CheckBox()
        Me.CheckBoxInvitacionrh = New System.Windows.Forms.CheckBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBoxpreciocruz = New System.Windows.Forms.TextBox()
        Me.CheckBoxvistcruz = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxprecamsup = New System.Windows.Forms.TextBox()
        Me.TextBoxahsupcant = New System.Windows.Forms.TextBox()
        Me.CheckBoxsupletoria = New System.Windows.Forms.CheckBox()
        Me.TextBoxrhdto = New System.Windows.Forms.TextBox()
        Me.TextBoxresPrecio2 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Labelresid = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelresPAX = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LabelresPAXrest = New System.Windows.Forms.Label()
        Me.CheckBoxresigancho = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBoxresancho = New System.Windows.Forms.ComboBox()
        Me.CheckBoxIgnoratipocama = New System.Windows.Forms.CheckBox()
        Me.CheckBoxignorathabita = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsincapa = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxcapa = New System.Windows.Forms.ComboBox()
        Me.Labelreshasta = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Labelresdesde = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBoxverpla2r = New System.Windows.Forms.CheckBox()
        Me.CheckBoxverpla1r = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.CheckBoxresreforma = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressinrefor = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresignoraref = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressolosinbaño = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBoxignoraextras = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresignorabaño = New System.Windows.Forms.CheckBox()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.CheckBoxreslavabo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresbañera = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresducha = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresWC = New System.Windows.Forms.CheckBox()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.CheckBoxressupletoria = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresruedas = New System.Windows.Forms.CheckBox()
        Me.CheckBoxrescruz = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxHTHres = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBoxHTCres = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1Planta1r = New System.Windows.Forms.Panel()
        Me.Panelcom1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panelcom2 = New System.Windows.Forms.Panel()
        Me.Buttonleyenda3 = New System.Windows.Forms.Button()
        Me.Panelcom3 = New System.Windows.Forms.Panel()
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
        Me.Buttonsalon1 = New System.Windows.Forms.Button()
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
        Me.Buttonsalon3 = New System.Windows.Forms.Button()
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
        Me.Buttonsalon2 = New System.Windows.Forms.Button()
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
        Me.PanelPlanta2r = New System.Windows.Forms.Panel()
        Me.CheckBoxh216 = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Buttonleyenda23 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Buttonleyenda22 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Buttonleyenda21 = New System.Windows.Forms.Button()
        Me.CheckBoxh232 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh233 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh229 = New System.Windows.Forms.CheckBox()
        Me.Panel2arriba2 = New System.Windows.Forms.Panel()
        Me.Buttonh250 = New System.Windows.Forms.Button()
        Me.Buttonh248 = New System.Windows.Forms.Button()
        Me.Buttonh246 = New System.Windows.Forms.Button()
        Me.Buttonh244 = New System.Windows.Forms.Button()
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
        Me.Buttonh216 = New System.Windows.Forms.Button()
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
        Me.Button3xxxxx = New System.Windows.Forms.Button()
        Me.Buttonh209 = New System.Windows.Forms.Button()
        Me.Buttonh208 = New System.Windows.Forms.Button()
        Me.CheckBoxh251 = New System.Windows.Forms.CheckBox()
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
        Me.Button2xxxxx = New System.Windows.Forms.Button()
        Me.Buttonh223 = New System.Windows.Forms.Button()
        Me.Buttonh221 = New System.Windows.Forms.Button()
        Me.Buttonh219 = New System.Windows.Forms.Button()
        Me.Buttonbaño5 = New System.Windows.Forms.Button()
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
        Me.Buttonbaño9 = New System.Windows.Forms.Button()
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
        Me.CheckBoxh239 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh237 = New System.Windows.Forms.CheckBox()
        Me.Panelrhhabitas.SuspendLayout()
        CType(Me.DataGridViewrhhabitas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxrhmodfa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel16.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel50.SuspendLayout()
        Me.Panel49.SuspendLayout()
        Me.Panel48.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1Planta1r.SuspendLayout()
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
        Me.PanelPlanta2r.SuspendLayout()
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
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(10, 1021)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1807, 10)
        Me.Panel2.TabIndex = 128
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 1031)
        Me.Panel3.TabIndex = 129
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Panelrhhabitas
        '
        Me.Panelrhhabitas.BackColor = System.Drawing.Color.LightGray
        Me.Panelrhhabitas.Controls.Add(Me.DataGridViewrhhabitas)
        Me.Panelrhhabitas.Controls.Add(Me.Panel5)
        Me.Panelrhhabitas.Controls.Add(Me.Panel4)
        Me.Panelrhhabitas.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panelrhhabitas.Location = New System.Drawing.Point(1486, 0)
        Me.Panelrhhabitas.Name = "Panelrhhabitas"
        Me.Panelrhhabitas.Size = New System.Drawing.Size(331, 1021)
        Me.Panelrhhabitas.TabIndex = 134
        '
        'DataGridViewrhhabitas
        '
        Me.DataGridViewrhhabitas.AllowUserToAddRows = False
        Me.DataGridViewrhhabitas.AllowUserToDeleteRows = False
        Me.DataGridViewrhhabitas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewrhhabitas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridViewrhhabitas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewrhhabitas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewrhhabitas.EnableHeadersVisualStyles = False
        Me.DataGridViewrhhabitas.Location = New System.Drawing.Point(0, 296)
        Me.DataGridViewrhhabitas.Name = "DataGridViewrhhabitas"
        Me.DataGridViewrhhabitas.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewrhhabitas.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewrhhabitas.RowHeadersWidth = 20
        Me.DataGridViewrhhabitas.Size = New System.Drawing.Size(331, 683)
        Me.DataGridViewrhhabitas.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.PictureBox4)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.PictureBoxrhmodfa)
        Me.Panel5.Controls.Add(Me.Panel11)
        Me.Panel5.Controls.Add(Me.Panel12)
        Me.Panel5.Controls.Add(Me.TextBoxrhdto)
        Me.Panel5.Controls.Add(Me.TextBoxresPrecio2)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Labelresid)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(331, 296)
        Me.Panel5.TabIndex = 4
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Noto Sans", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(198, 241)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(19, 17)
        Me.Label27.TabIndex = 151
        Me.Label27.Text = "%"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.door_windows
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(270, 12)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox4.TabIndex = 150
        Me.PictureBox4.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Noto Sans", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(198, 267)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(16, 17)
        Me.Label37.TabIndex = 149
        Me.Label37.Text = "€"
        '
        'PictureBoxrhmodfa
        '
        Me.PictureBoxrhmodfa.BackgroundImage = My.Resources.Resources.BTNNEGROGuarda
        Me.PictureBoxrhmodfa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxrhmodfa.Location = New System.Drawing.Point(231, 259)
        Me.PictureBoxrhmodfa.Name = "PictureBoxrhmodfa"
        Me.PictureBoxrhmodfa.Size = New System.Drawing.Size(78, 28)
        Me.PictureBoxrhmodfa.TabIndex = 148
        Me.PictureBoxrhmodfa.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Silver
        Me.Panel11.Controls.Add(Me.CheckBoxreCalef)
        Me.Panel11.Controls.Add(Me.CheckBoxCuna)
        Me.Panel11.Controls.Add(Me.TextBoxahcuna)
        Me.Panel11.Controls.Add(Me.CheckBoxUsoRed)
        Me.Panel11.Controls.Add(Me.CheckBoxInvitacionrh)
        Me.Panel11.Location = New System.Drawing.Point(12, 77)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(297, 66)
        Me.Panel11.TabIndex = 147
        '
        'CheckBoxreCalef
        '
        Me.CheckBoxreCalef.AutoSize = True
        Me.CheckBoxreCalef.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxreCalef.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxreCalef.Location = New System.Drawing.Point(6, 35)
        Me.CheckBoxreCalef.Name = "CheckBoxreCalef"
        Me.CheckBoxreCalef.Size = New System.Drawing.Size(116, 22)
        Me.CheckBoxreCalef.TabIndex = 126
        Me.CheckBoxreCalef.Text = "Calefactor (1)"
        Me.CheckBoxreCalef.UseVisualStyleBackColor = True
        '
        'CheckBoxCuna
        '
        Me.CheckBoxCuna.AutoSize = True
        Me.CheckBoxCuna.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCuna.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxCuna.Location = New System.Drawing.Point(6, 7)
        Me.CheckBoxCuna.Name = "CheckBoxCuna"
        Me.CheckBoxCuna.Size = New System.Drawing.Size(62, 22)
        Me.CheckBoxCuna.TabIndex = 123
        Me.CheckBoxCuna.Text = "Cuna"
        Me.CheckBoxCuna.UseVisualStyleBackColor = True
        '
        'TextBoxahcuna
        '
        Me.TextBoxahcuna.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahcuna.Location = New System.Drawing.Point(74, 7)
        Me.TextBoxahcuna.Name = "TextBoxahcuna"
        Me.TextBoxahcuna.Size = New System.Drawing.Size(30, 25)
        Me.TextBoxahcuna.TabIndex = 125
        Me.TextBoxahcuna.Text = "1"
        Me.TextBoxahcuna.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxUsoRed
        '
        Me.CheckBoxUsoRed.AutoSize = True
        Me.CheckBoxUsoRed.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxUsoRed.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxUsoRed.Location = New System.Drawing.Point(140, 7)
        Me.CheckBoxUsoRed.Name = "CheckBoxUsoRed"
        Me.CheckBoxUsoRed.Size = New System.Drawing.Size(115, 22)
        Me.CheckBoxUsoRed.TabIndex = 133
        Me.CheckBoxUsoRed.Text = "Uso reducido"
        Me.CheckBoxUsoRed.UseVisualStyleBackColor = True
        '
        'CheckBoxInvitacionrh
        '
        Me.CheckBoxInvitacionrh.AutoSize = True
        Me.CheckBoxInvitacionrh.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxInvitacionrh.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxInvitacionrh.Location = New System.Drawing.Point(140, 33)
        Me.CheckBoxInvitacionrh.Name = "CheckBoxInvitacionrh"
        Me.CheckBoxInvitacionrh.Size = New System.Drawing.Size(93, 22)
        Me.CheckBoxInvitacionrh.TabIndex = 131
        Me.CheckBoxInvitacionrh.Text = "Invitación"
        Me.CheckBoxInvitacionrh.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.LightGreen
        Me.Panel12.Controls.Add(Me.Label36)
        Me.Panel12.Controls.Add(Me.Label35)
        Me.Panel12.Controls.Add(Me.Label34)
        Me.Panel12.Controls.Add(Me.TextBox4)
        Me.Panel12.Controls.Add(Me.Label30)
        Me.Panel12.Controls.Add(Me.TextBoxpreciocruz)
        Me.Panel12.Controls.Add(Me.CheckBoxvistcruz)
        Me.Panel12.Controls.Add(Me.TextBox3)
        Me.Panel12.Controls.Add(Me.Label32)
        Me.Panel12.Controls.Add(Me.TextBoxprecamsup)
        Me.Panel12.Controls.Add(Me.TextBoxahsupcant)
        Me.Panel12.Controls.Add(Me.CheckBoxsupletoria)
        Me.Panel12.Location = New System.Drawing.Point(12, 149)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(297, 81)
        Me.Panel12.TabIndex = 146
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Noto Sans", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(247, 53)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(16, 17)
        Me.Label36.TabIndex = 135
        Me.Label36.Text = "€"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Noto Sans", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(247, 29)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(16, 17)
        Me.Label35.TabIndex = 134
        Me.Label35.Text = "€"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Noto Sans", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(150, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 15)
        Me.Label34.TabIndex = 133
        Me.Label34.Text = "Cant"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBox4.Location = New System.Drawing.Point(596, 81)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(30, 25)
        Me.TextBox4.TabIndex = 132
        Me.TextBox4.Text = "5"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Noto Sans", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(186, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 15)
        Me.Label30.TabIndex = 130
        Me.Label30.Text = "Precio/día"
        '
        'TextBoxpreciocruz
        '
        Me.TextBoxpreciocruz.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxpreciocruz.Location = New System.Drawing.Point(198, 52)
        Me.TextBoxpreciocruz.Name = "TextBoxpreciocruz"
        Me.TextBoxpreciocruz.Size = New System.Drawing.Size(48, 25)
        Me.TextBoxpreciocruz.TabIndex = 132
        Me.TextBoxpreciocruz.Text = "5"
        Me.TextBoxpreciocruz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxvistcruz
        '
        Me.CheckBoxvistcruz.AutoSize = True
        Me.CheckBoxvistcruz.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxvistcruz.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxvistcruz.Location = New System.Drawing.Point(9, 52)
        Me.CheckBoxvistcruz.Name = "CheckBoxvistcruz"
        Me.CheckBoxvistcruz.Size = New System.Drawing.Size(129, 22)
        Me.CheckBoxvistcruz.TabIndex = 131
        Me.CheckBoxvistcruz.Text = "Vistas a la Cruz"
        Me.CheckBoxvistcruz.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBox3.Location = New System.Drawing.Point(596, 56)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(30, 25)
        Me.TextBox3.TabIndex = 127
        Me.TextBox3.Text = "1"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Noto Sans", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(7, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(121, 17)
        Me.Label32.TabIndex = 130
        Me.Label32.Text = "CON SUPLEMENTO"
        '
        'TextBoxprecamsup
        '
        Me.TextBoxprecamsup.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxprecamsup.Location = New System.Drawing.Point(198, 25)
        Me.TextBoxprecamsup.Name = "TextBoxprecamsup"
        Me.TextBoxprecamsup.Size = New System.Drawing.Size(48, 25)
        Me.TextBoxprecamsup.TabIndex = 127
        Me.TextBoxprecamsup.Text = "0"
        Me.TextBoxprecamsup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxahsupcant
        '
        Me.TextBoxahsupcant.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxahsupcant.Location = New System.Drawing.Point(153, 24)
        Me.TextBoxahsupcant.Name = "TextBoxahsupcant"
        Me.TextBoxahsupcant.Size = New System.Drawing.Size(30, 25)
        Me.TextBoxahsupcant.TabIndex = 124
        Me.TextBoxahsupcant.Text = "1"
        Me.TextBoxahsupcant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxsupletoria
        '
        Me.CheckBoxsupletoria.AutoSize = True
        Me.CheckBoxsupletoria.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsupletoria.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsupletoria.Location = New System.Drawing.Point(8, 27)
        Me.CheckBoxsupletoria.Name = "CheckBoxsupletoria"
        Me.CheckBoxsupletoria.Size = New System.Drawing.Size(135, 22)
        Me.CheckBoxsupletoria.TabIndex = 123
        Me.CheckBoxsupletoria.Text = "Cama supletoria"
        Me.CheckBoxsupletoria.UseVisualStyleBackColor = True
        '
        'TextBoxrhdto
        '
        Me.TextBoxrhdto.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxrhdto.Location = New System.Drawing.Point(144, 237)
        Me.TextBoxrhdto.Name = "TextBoxrhdto"
        Me.TextBoxrhdto.Size = New System.Drawing.Size(48, 25)
        Me.TextBoxrhdto.TabIndex = 140
        Me.TextBoxrhdto.Text = "0"
        Me.TextBoxrhdto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxresPrecio2
        '
        Me.TextBoxresPrecio2.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TextBoxresPrecio2.Location = New System.Drawing.Point(144, 263)
        Me.TextBoxresPrecio2.Name = "TextBoxresPrecio2"
        Me.TextBoxresPrecio2.Size = New System.Drawing.Size(48, 25)
        Me.TextBoxresPrecio2.TabIndex = 141
        Me.TextBoxresPrecio2.Text = "0"
        Me.TextBoxresPrecio2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(9, 267)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(123, 18)
        Me.Label31.TabIndex = 142
        Me.Label31.Text = "Precio alternativo"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(9, 244)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 18)
        Me.Label33.TabIndex = 143
        Me.Label33.Text = "Descuento"
        '
        'Labelresid
        '
        Me.Labelresid.AutoSize = True
        Me.Labelresid.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelresid.ForeColor = System.Drawing.Color.Black
        Me.Labelresid.Location = New System.Drawing.Point(148, 18)
        Me.Labelresid.Name = "Labelresid"
        Me.Labelresid.Size = New System.Drawing.Size(29, 33)
        Me.Labelresid.TabIndex = 68
        Me.Labelresid.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(6, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 33)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "Reserva nº"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 979)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(331, 42)
        Me.Panel4.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.blarhoreservaañadir
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(56, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(235, 37)
        Me.PictureBox2.TabIndex = 66
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Panel16)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.CheckBoxresigancho)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.ComboBoxresancho)
        Me.Panel1.Controls.Add(Me.CheckBoxIgnoratipocama)
        Me.Panel1.Controls.Add(Me.CheckBoxignorathabita)
        Me.Panel1.Controls.Add(Me.CheckBoxsincapa)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboBoxcapa)
        Me.Panel1.Controls.Add(Me.Labelreshasta)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Labelresdesde)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.CheckBoxverpla2r)
        Me.Panel1.Controls.Add(Me.CheckBoxverpla1r)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Panel50)
        Me.Panel1.Controls.Add(Me.CheckBoxressolosinbaño)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CheckBoxignoraextras)
        Me.Panel1.Controls.Add(Me.CheckBoxresignorabaño)
        Me.Panel1.Controls.Add(Me.Panel49)
        Me.Panel1.Controls.Add(Me.Panel48)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.ComboBoxHTHres)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.ComboBoxHTCres)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(10, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1476, 232)
        Me.Panel1.TabIndex = 135
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(1273, 67)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 17)
        Me.Label28.TabIndex = 138
        Me.Label28.Text = "Leyenda"
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Label42)
        Me.Panel16.Controls.Add(Me.Label41)
        Me.Panel16.Controls.Add(Me.Label40)
        Me.Panel16.Controls.Add(Me.Label39)
        Me.Panel16.Controls.Add(Me.Label38)
        Me.Panel16.Controls.Add(Me.Label29)
        Me.Panel16.Location = New System.Drawing.Point(1273, 87)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(200, 112)
        Me.Panel16.TabIndex = 137
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(3, 94)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(159, 17)
        Me.Label42.TabIndex = 142
        Me.Label42.Text = "Scz = Suplemento vistas cruz"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(3, 75)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(87, 17)
        Me.Label41.TabIndex = 141
        Me.Label41.Text = "Cf = Calefactor"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(3, 58)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(63, 17)
        Me.Label40.TabIndex = 140
        Me.Label40.Text = "Cu = Cuna"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(3, 41)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(123, 17)
        Me.Label39.TabIndex = 139
        Me.Label39.Text = "Sp = Cama supletoria"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(3, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(124, 17)
        Me.Label38.TabIndex = 138
        Me.Label38.Text = "Dto = Descuento en %"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Noto Sans", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(3, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(180, 17)
        Me.Label29.TabIndex = 137
        Me.Label29.Text = "PX = Capacidad de la habitación"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(170, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(57, 59)
        Me.PictureBox3.TabIndex = 127
        Me.PictureBox3.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.LabelresPAX)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.LabelresPAXrest)
        Me.Panel6.Location = New System.Drawing.Point(249, 186)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(338, 43)
        Me.Panel6.TabIndex = 122
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(4, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 22)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "PAX Total"
        '
        'LabelresPAX
        '
        Me.LabelresPAX.AutoSize = True
        Me.LabelresPAX.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelresPAX.ForeColor = System.Drawing.Color.Black
        Me.LabelresPAX.Location = New System.Drawing.Point(94, 12)
        Me.LabelresPAX.Name = "LabelresPAX"
        Me.LabelresPAX.Size = New System.Drawing.Size(20, 22)
        Me.LabelresPAX.TabIndex = 71
        Me.LabelresPAX.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Noto Sans", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
