Partial Class VerHabitaDisp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LabelPaxoc = New System.Windows.Forms.Label()
        Me.LabelPaxocuphd = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelresPAXhd = New System.Windows.Forms.Label()
        Me.CheckBoxreslavabo = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresbañera = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresducha = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresigancho = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBoxresancho = New System.Windows.Forms.ComboBox()
        Me.CheckBoxIgnoratipocama = New System.Windows.Forms.CheckBox()
        Me.CheckBoxignorathabita = New System.Windows.Forms.CheckBox()
        Me.CheckBoxsincapa = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresWC = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxresignoraref = New System.Windows.Forms.CheckBox()
        Me.ComboBoxcapa = New System.Windows.Forms.ComboBox()
        Me.CheckBoxresreforma = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressupletoria = New System.Windows.Forms.CheckBox()
        Me.CheckBoxrescruz = New System.Windows.Forms.CheckBox()
        Me.CheckBoxressinrefor = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresruedas = New System.Windows.Forms.CheckBox()
        Me.CheckBoxverpla2r = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePickerNRFINhd = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePickerNRINIhd = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxverpla1r = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel50 = New System.Windows.Forms.Panel()
        Me.CheckBoxressolosinbaño = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBoxignoraextras = New System.Windows.Forms.CheckBox()
        Me.CheckBoxresignorabaño = New System.Windows.Forms.CheckBox()
        Me.Panel49 = New System.Windows.Forms.Panel()
        Me.Panel48 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBoxHTHres = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBoxHTCres = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelPlanta2r = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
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
        Me.Buttonbaño8 = New System.Windows.Forms.Button()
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
        Me.Buttonbaño6 = New System.Windows.Forms.Button()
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
        Me.Label14 = New System.Windows.Forms.Label()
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
        Me.CheckBoxh261 = New System.Windows.Forms.CheckBox()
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
        Me.CheckBoxh137 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh139 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh135 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh141 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhdominicos = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh143 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh131 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh145 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh129 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh147 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh127 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh149 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh125 = New System.Windows.Forms.CheckBox()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Buttonsalon2 = New System.Windows.Forms.Button()
        Me.CheckBoxh123 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh121 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh102 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh119 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh104 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh117 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh106 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh148 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh108 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh146 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxs3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh144 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh142 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh101 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh140 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh103 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh138 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh105 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh136 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh107 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh134 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh115 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhss = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh114 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh133 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh113 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh132 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh112 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh130 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh111 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh128 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh110 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh126 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh109 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh124 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh150 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh122 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh151 = New System.Windows.Forms.CheckBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Buttonsalon3 = New System.Windows.Forms.Button()
        Me.CheckBoxhs1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh152 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh153 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh154 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh155 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh157 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh159 = New System.Windows.Forms.CheckBox()
        Me.Panel1dchabaj = New System.Windows.Forms.Panel()
        Me.Buttonh166 = New System.Windows.Forms.Button()
        Me.Buttonh164 = New System.Windows.Forms.Button()
        Me.Buttonh162 = New System.Windows.Forms.Button()
        Me.Buttonh160 = New System.Windows.Forms.Button()
        Me.Buttonh158 = New System.Windows.Forms.Button()
        Me.Buttonh156 = New System.Windows.Forms.Button()
        Me.CheckBoxh161 = New System.Windows.Forms.CheckBox()
        Me.Panel1dchabaj2 = New System.Windows.Forms.Panel()
        Me.Buttonh167 = New System.Windows.Forms.Button()
        Me.Buttonh165 = New System.Windows.Forms.Button()
        Me.Buttonh163 = New System.Windows.Forms.Button()
        Me.Buttonh161 = New System.Windows.Forms.Button()
        Me.Buttonh159 = New System.Windows.Forms.Button()
        Me.Buttonh157 = New System.Windows.Forms.Button()
        Me.CheckBoxh163 = New System.Windows.Forms.CheckBox()
        Me.Panel1dchlat = New System.Windows.Forms.Panel()
        Me.Buttonh155 = New System.Windows.Forms.Button()
        Me.Buttonh154 = New System.Windows.Forms.Button()
        Me.Buttonh153 = New System.Windows.Forms.Button()
        Me.Buttonh152 = New System.Windows.Forms.Button()
        Me.Buttonsalon1 = New System.Windows.Forms.Button()
        Me.Buttonh151 = New System.Windows.Forms.Button()
        Me.Buttonh150 = New System.Windows.Forms.Button()
        Me.CheckBoxh165 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh120 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh156 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh118 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh158 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh116 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh160 = New System.Windows.Forms.CheckBox()
        Me.Panel1iqzabaj2 = New System.Windows.Forms.Panel()
        Me.Buttonh108 = New System.Windows.Forms.Button()
        Me.Buttonh106 = New System.Windows.Forms.Button()
        Me.Buttonh104 = New System.Windows.Forms.Button()
        Me.Buttonh102 = New System.Windows.Forms.Button()
        Me.CheckBoxh162 = New System.Windows.Forms.CheckBox()
        Me.Panel1iqzabaj = New System.Windows.Forms.Panel()
        Me.Buttonh107 = New System.Windows.Forms.Button()
        Me.Buttonh105 = New System.Windows.Forms.Button()
        Me.Buttonh103 = New System.Windows.Forms.Button()
        Me.Buttonh101 = New System.Windows.Forms.Button()
        Me.CheckBoxh164 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxh166 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxhs2 = New System.Windows.Forms.CheckBox()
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
        Me.CheckBoxh167 = New System.Windows.Forms.CheckBox()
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
        Me.Panel1izqlat = New System.Windows.Forms.Panel()
        Me.Buttonh109 = New System.Windows.Forms.Button()
        Me.Buttonh110 = New System.Windows.Forms.Button()
        Me.Buttonh111 = New System.Windows.Forms.Button()
        Me.Buttonh112 = New System.Windows.Forms.Button()
        Me.Buttonh113 = New System.Windows.Forms.Button()
        Me.Buttonh114 = New System.Windows.Forms.Button()
        Me.Buttonh115 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Buttonleyenda1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Buttonleyenda2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panelcom3 = New System.Windows.Forms.Panel()
        Me.Buttonleyenda3 = New System.Windows.Forms.Button()
        Me.Panelcom2 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panelcom1 = New System.Windows.Forms.Panel()
        Me.Panel1Planta1r = New System.Windows.Forms.Panel()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel50.SuspendLayout()
        Me.Panel49.SuspendLayout()
        Me.Panel48.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel1dchabaj.SuspendLayout()
        Me.Panel1dchabaj2.SuspendLayout()
        Me.Panel1dchlat.SuspendLayout()
        Me.Panel1iqzabaj2.SuspendLayout()
        Me.Panel1iqzabaj.SuspendLayout()
        Me.Panel1arriba2.SuspendLayout()
        Me.Panel1arriba1.SuspendLayout()
        Me.Panel1izqlat.SuspendLayout()
        Me.Panel1Planta1r.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.LabelPaxoc)
        Me.Panel6.Controls.Add(Me.LabelPaxocuphd)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.LabelresPAXhd)
        Me.Panel6.Location = New System.Drawing.Point(249, 186)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(338, 43)
        Me.Panel6.TabIndex = 122
        '
        'LabelPaxoc
        '
        Me.LabelPaxoc.AutoSize = True
        Me.LabelPaxoc.Font = New System.Drawing.Font("Noto Sans", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPaxoc.ForeColor = System.Drawing.Color.Black
        Me.LabelPaxoc.Location = New System.Drawing.Point(174, 8)
        Me.LabelPaxoc.Name = "LabelPaxoc"
        Me.LabelPaxoc.Size = New System.Drawing.Size(116, 20)
        Me.LabelPaxoc.TabIndex = 72
        Me.LabelPaxoc.Text = "PAX ocupadas"
        '
        'LabelPaxocuphd
        '
        Me.LabelPaxocuphd.AutoSize = True
        Me.LabelPaxocuphd.Font = New System.Drawing.Font("Noto Sans", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPaxocuphd.ForeColor = System.Drawing.Color.Black
        Me.LabelPaxocuphd.Location = New System.Drawing.Point(296, 8)
        Me.LabelPaxocuphd.Name = "LabelPaxocuphd"
        Me.LabelPaxocuphd.Size = New System.Drawing.Size(18, 20)
        Me.LabelPaxocuphd.TabIndex = 73
        Me.LabelPaxocuphd.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Noto Sans", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(7, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(121, 20)
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "PAX diponibles"
        '
        'LabelresPAXhd
        '
        Me.LabelresPAXhd.AutoSize = True
        Me.LabelresPAXhd.Font = New System.Drawing.Font("Noto Sans", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelresPAXhd.ForeColor = System.Drawing.Color.Black
        Me.LabelresPAXhd.Location = New System.Drawing.Point(134, 8)
        Me.LabelresPAXhd.Name = "LabelresPAXhd"
        Me.LabelresPAXhd.Size = New System.Drawing.Size(18, 20)
        Me.LabelresPAXhd.TabIndex = 71
        Me.LabelresPAXhd.Text = "0"
        '
        'CheckBoxreslavabo
        '
        Me.CheckBoxreslavabo.AutoSize = True
        Me.CheckBoxreslavabo.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxreslavabo.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxreslavabo.Location = New System.Drawing.Point(91, 3)
        Me.CheckBoxreslavabo.Name = "CheckBoxreslavabo"
        Me.CheckBoxreslavabo.Size = New System.Drawing.Size(74, 22)
        Me.CheckBoxreslavabo.TabIndex = 27
        Me.CheckBoxreslavabo.Text = "Lavabo"
        Me.CheckBoxreslavabo.UseVisualStyleBackColor = True
        '
        'CheckBoxresbañera
        '
        Me.CheckBoxresbañera.AutoSize = True
        Me.CheckBoxresbañera.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresbañera.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresbañera.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxresbañera.Name = "CheckBoxresbañera"
        Me.CheckBoxresbañera.Size = New System.Drawing.Size(74, 22)
        Me.CheckBoxresbañera.TabIndex = 26
        Me.CheckBoxresbañera.Text = "Bañera"
        Me.CheckBoxresbañera.UseVisualStyleBackColor = True
        '
        'CheckBoxresducha
        '
        Me.CheckBoxresducha.AutoSize = True
        Me.CheckBoxresducha.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresducha.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresducha.Location = New System.Drawing.Point(9, 26)
        Me.CheckBoxresducha.Name = "CheckBoxresducha"
        Me.CheckBoxresducha.Size = New System.Drawing.Size(70, 22)
        Me.CheckBoxresducha.TabIndex = 25
        Me.CheckBoxresducha.Text = "Ducha"
        Me.CheckBoxresducha.UseVisualStyleBackColor = True
        '
        'CheckBoxresigancho
        '
        Me.CheckBoxresigancho.AutoSize = True
        Me.CheckBoxresigancho.Checked = True
        Me.CheckBoxresigancho.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresigancho.Font = New System.Drawing.Font("Noto Sans", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresigancho.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresigancho.Location = New System.Drawing.Point(249, 160)
        Me.CheckBoxresigancho.Name = "CheckBoxresigancho"
        Me.CheckBoxresigancho.Size = New System.Drawing.Size(102, 19)
        Me.CheckBoxresigancho.TabIndex = 81
        Me.CheckBoxresigancho.Text = "Ignora ancho"
        Me.CheckBoxresigancho.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(248, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 18)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Ancho C."
        '
        'ComboBoxresancho
        '
        Me.ComboBoxresancho.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxresancho.FormattingEnabled = True
        Me.ComboBoxresancho.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBoxresancho.Location = New System.Drawing.Point(251, 126)
        Me.ComboBoxresancho.Name = "ComboBoxresancho"
        Me.ComboBoxresancho.Size = New System.Drawing.Size(63, 26)
        Me.ComboBoxresancho.TabIndex = 79
        Me.ComboBoxresancho.Text = "1"
        '
        'CheckBoxIgnoratipocama
        '
        Me.CheckBoxIgnoratipocama.AutoSize = True
        Me.CheckBoxIgnoratipocama.Checked = True
        Me.CheckBoxIgnoratipocama.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxIgnoratipocama.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIgnoratipocama.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxIgnoratipocama.Location = New System.Drawing.Point(372, 54)
        Me.CheckBoxIgnoratipocama.Name = "CheckBoxIgnoratipocama"
        Me.CheckBoxIgnoratipocama.Size = New System.Drawing.Size(147, 22)
        Me.CheckBoxIgnoratipocama.TabIndex = 78
        Me.CheckBoxIgnoratipocama.Text = "Ignorar tipo cama"
        Me.CheckBoxIgnoratipocama.UseVisualStyleBackColor = True
        '
        'CheckBoxignorathabita
        '
        Me.CheckBoxignorathabita.AutoSize = True
        Me.CheckBoxignorathabita.Checked = True
        Me.CheckBoxignorathabita.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxignorathabita.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxignorathabita.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxignorathabita.Location = New System.Drawing.Point(372, 5)
        Me.CheckBoxignorathabita.Name = "CheckBoxignorathabita"
        Me.CheckBoxignorathabita.Size = New System.Drawing.Size(183, 22)
        Me.CheckBoxignorathabita.TabIndex = 77
        Me.CheckBoxignorathabita.Text = "Ignorar tipo habitación"
        Me.CheckBoxignorathabita.UseVisualStyleBackColor = True
        '
        'CheckBoxsincapa
        '
        Me.CheckBoxsincapa.AutoSize = True
        Me.CheckBoxsincapa.Checked = True
        Me.CheckBoxsincapa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxsincapa.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsincapa.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxsincapa.Location = New System.Drawing.Point(361, 158)
        Me.CheckBoxsincapa.Name = "CheckBoxsincapa"
        Me.CheckBoxsincapa.Size = New System.Drawing.Size(165, 22)
        Me.CheckBoxsincapa.TabIndex = 76
        Me.CheckBoxsincapa.Text = "Cualquier capacidad"
        Me.CheckBoxsincapa.UseVisualStyleBackColor = True
        '
        'CheckBoxresWC
        '
        Me.CheckBoxresWC.AutoSize = True
        Me.CheckBoxresWC.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresWC.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresWC.Location = New System.Drawing.Point(91, 26)
        Me.CheckBoxresWC.Name = "CheckBoxresWC"
        Me.CheckBoxresWC.Size = New System.Drawing.Size(48, 22)
        Me.CheckBoxresWC.TabIndex = 24
        Me.CheckBoxresWC.Text = "WC"
        Me.CheckBoxresWC.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(358, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 18)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Capacidad"
        '
        'CheckBoxresignoraref
        '
        Me.CheckBoxresignoraref.AutoSize = True
        Me.CheckBoxresignoraref.Checked = True
        Me.CheckBoxresignoraref.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresignoraref.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresignoraref.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresignoraref.Location = New System.Drawing.Point(10, 47)
        Me.CheckBoxresignoraref.Name = "CheckBoxresignoraref"
        Me.CheckBoxresignoraref.Size = New System.Drawing.Size(96, 22)
        Me.CheckBoxresignoraref.TabIndex = 24
        Me.CheckBoxresignoraref.Text = "Ver ambas"
        Me.CheckBoxresignoraref.UseVisualStyleBackColor = True
        '
        'ComboBoxcapa
        '
        Me.ComboBoxcapa.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxcapa.FormattingEnabled = True
        Me.ComboBoxcapa.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBoxcapa.Location = New System.Drawing.Point(361, 126)
        Me.ComboBoxcapa.Name = "ComboBoxcapa"
        Me.ComboBoxcapa.Size = New System.Drawing.Size(49, 26)
        Me.ComboBoxcapa.TabIndex = 74
        Me.ComboBoxcapa.Text = "1"
        '
        'CheckBoxresreforma
        '
        Me.CheckBoxresreforma.AutoSize = True
        Me.CheckBoxresreforma.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresreforma.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresreforma.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxresreforma.Name = "CheckBoxresreforma"
        Me.CheckBoxresreforma.Size = New System.Drawing.Size(159, 22)
        Me.CheckBoxresreforma.TabIndex = 26
        Me.CheckBoxresreforma.Text = "Ver solo reformadas"
        Me.CheckBoxresreforma.UseVisualStyleBackColor = True
        '
        'CheckBoxressupletoria
        '
        Me.CheckBoxressupletoria.AutoSize = True
        Me.CheckBoxressupletoria.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressupletoria.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressupletoria.Location = New System.Drawing.Point(9, 3)
        Me.CheckBoxressupletoria.Name = "CheckBoxressupletoria"
        Me.CheckBoxressupletoria.Size = New System.Drawing.Size(170, 22)
        Me.CheckBoxressupletoria.TabIndex = 26
        Me.CheckBoxressupletoria.Text = "Cabe cama supletoria"
        Me.CheckBoxressupletoria.UseVisualStyleBackColor = True
        '
        'CheckBoxrescruz
        '
        Me.CheckBoxrescruz.AutoSize = True
        Me.CheckBoxrescruz.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxrescruz.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxrescruz.Location = New System.Drawing.Point(9, 49)
        Me.CheckBoxrescruz.Name = "CheckBoxrescruz"
        Me.CheckBoxrescruz.Size = New System.Drawing.Size(129, 22)
        Me.CheckBoxrescruz.TabIndex = 24
        Me.CheckBoxrescruz.Text = "Vistas a la Cruz"
        Me.CheckBoxrescruz.UseVisualStyleBackColor = True
        '
        'CheckBoxressinrefor
        '
        Me.CheckBoxressinrefor.AutoSize = True
        Me.CheckBoxressinrefor.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressinrefor.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressinrefor.Location = New System.Drawing.Point(9, 25)
        Me.CheckBoxressinrefor.Name = "CheckBoxressinrefor"
        Me.CheckBoxressinrefor.Size = New System.Drawing.Size(134, 22)
        Me.CheckBoxressinrefor.TabIndex = 25
        Me.CheckBoxressinrefor.Text = "Ver sin reformar"
        Me.CheckBoxressinrefor.UseVisualStyleBackColor = True
        '
        'CheckBoxresruedas
        '
        Me.CheckBoxresruedas.AutoSize = True
        Me.CheckBoxresruedas.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresruedas.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresruedas.Location = New System.Drawing.Point(9, 26)
        Me.CheckBoxresruedas.Name = "CheckBoxresruedas"
        Me.CheckBoxresruedas.Size = New System.Drawing.Size(172, 22)
        Me.CheckBoxresruedas.TabIndex = 25
        Me.CheckBoxresruedas.Text = "Acceso silla de ruedas"
        Me.CheckBoxresruedas.UseVisualStyleBackColor = True
        '
        'CheckBoxverpla2r
        '
        Me.CheckBoxverpla2r.AutoSize = True
        Me.CheckBoxverpla2r.Font = New System.Drawing.Font("Noto Sans", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverpla2r.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverpla2r.Location = New System.Drawing.Point(17, 179)
        Me.CheckBoxverpla2r.Name = "CheckBoxverpla2r"
        Me.CheckBoxverpla2r.Size = New System.Drawing.Size(194, 41)
        Me.CheckBoxverpla2r.TabIndex = 63
        Me.CheckBoxverpla2r.Text = "Ver planta 2"
        Me.CheckBoxverpla2r.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.DateTimePickerNRFINhd)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.DateTimePickerNRINIhd)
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
        Me.Panel1.Size = New System.Drawing.Size(1416, 232)
        Me.Panel1.TabIndex = 143
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.BTNLARGOmosfiltro
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(1113, 33)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(225, 43)
        Me.PictureBox2.TabIndex = 132
        Me.PictureBox2.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(1090, 199)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 18)
        Me.Label19.TabIndex = 131
        Me.Label19.Text = "Fecha salida"
        '
        'DateTimePickerNRFINhd
        '
        Me.DateTimePickerNRFINhd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRFINhd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRFINhd.Location = New System.Drawing.Point(1190, 199)
        Me.DateTimePickerNRFINhd.Name = "DateTimePickerNRFINhd"
        Me.DateTimePickerNRFINhd.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerNRFINhd.TabIndex = 129
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(858, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 18)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "Fecha entrada"
        '
        'DateTimePickerNRINIhd
        '
        Me.DateTimePickerNRINIhd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerNRINIhd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerNRINIhd.Location = New System.Drawing.Point(976, 199)
        Me.DateTimePickerNRINIhd.Name = "DateTimePickerNRINIhd"
        Me.DateTimePickerNRINIhd.Size = New System.Drawing.Size(107, 21)
        Me.DateTimePickerNRINIhd.TabIndex = 128
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.logocruzg2
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(17, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(110, 112)
        Me.PictureBox3.TabIndex = 127
        Me.PictureBox3.TabStop = False
        '
        'CheckBoxverpla1r
        '
        Me.CheckBoxverpla1r.AutoSize = True
        Me.CheckBoxverpla1r.Font = New System.Drawing.Font("Noto Sans", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxverpla1r.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxverpla1r.Location = New System.Drawing.Point(17, 138)
        Me.CheckBoxverpla1r.Name = "CheckBoxverpla1r"
        Me.CheckBoxverpla1r.Size = New System.Drawing.Size(194, 41)
        Me.CheckBoxverpla1r.TabIndex = 62
        Me.CheckBoxverpla1r.Text = "Ver planta 1"
        Me.CheckBoxverpla1r.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(610, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 18)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Reformadas"
        '
        'Panel50
        '
        Me.Panel50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel50.Controls.Add(Me.CheckBoxresreforma)
        Me.Panel50.Controls.Add(Me.CheckBoxressinrefor)
        Me.Panel50.Controls.Add(Me.CheckBoxresignoraref)
        Me.Panel50.Location = New System.Drawing.Point(607, 28)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(217, 74)
        Me.Panel50.TabIndex = 60
        '
        'CheckBoxressolosinbaño
        '
        Me.CheckBoxressolosinbaño.AutoSize = True
        Me.CheckBoxressolosinbaño.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxressolosinbaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxressolosinbaño.Location = New System.Drawing.Point(861, 85)
        Me.CheckBoxressolosinbaño.Name = "CheckBoxressolosinbaño"
        Me.CheckBoxressolosinbaño.Size = New System.Drawing.Size(141, 22)
        Me.CheckBoxressolosinbaño.TabIndex = 59
        Me.CheckBoxressolosinbaño.Text = "Ver solo sin baño"
        Me.CheckBoxressolosinbaño.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(851, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 18)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Componentes baño"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(604, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 18)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Extras"
        '
        'CheckBoxignoraextras
        '
        Me.CheckBoxignoraextras.AutoSize = True
        Me.CheckBoxignoraextras.Checked = True
        Me.CheckBoxignoraextras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxignoraextras.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxignoraextras.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxignoraextras.Location = New System.Drawing.Point(618, 204)
        Me.CheckBoxignoraextras.Name = "CheckBoxignoraextras"
        Me.CheckBoxignoraextras.Size = New System.Drawing.Size(122, 22)
        Me.CheckBoxignoraextras.TabIndex = 56
        Me.CheckBoxignoraextras.Text = "Ignorar extras"
        Me.CheckBoxignoraextras.UseVisualStyleBackColor = True
        '
        'CheckBoxresignorabaño
        '
        Me.CheckBoxresignorabaño.AutoSize = True
        Me.CheckBoxresignorabaño.Checked = True
        Me.CheckBoxresignorabaño.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxresignorabaño.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxresignorabaño.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxresignorabaño.Location = New System.Drawing.Point(861, 111)
        Me.CheckBoxresignorabaño.Name = "CheckBoxresignorabaño"
        Me.CheckBoxresignorabaño.Size = New System.Drawing.Size(266, 22)
        Me.CheckBoxresignorabaño.TabIndex = 28
        Me.CheckBoxresignorabaño.Text = "Ver todos los componentes del baño"
        Me.CheckBoxresignorabaño.UseVisualStyleBackColor = True
        '
        'Panel49
        '
        Me.Panel49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel49.Controls.Add(Me.CheckBoxreslavabo)
        Me.Panel49.Controls.Add(Me.CheckBoxresbañera)
        Me.Panel49.Controls.Add(Me.CheckBoxresducha)
        Me.Panel49.Controls.Add(Me.CheckBoxresWC)
        Me.Panel49.Location = New System.Drawing.Point(849, 27)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(204, 50)
        Me.Panel49.TabIndex = 55
        '
        'Panel48
        '
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel48.Controls.Add(Me.CheckBoxressupletoria)
        Me.Panel48.Controls.Add(Me.CheckBoxresruedas)
        Me.Panel48.Controls.Add(Me.CheckBoxrescruz)
        Me.Panel48.Location = New System.Drawing.Point(607, 124)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(217, 74)
        Me.Panel48.TabIndex = 54
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Noto Sans", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(855, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(347, 33)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Ver habitaciones disponibles"
        '
        'ComboBoxHTHres
        '
        Me.ComboBoxHTHres.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTHres.FormattingEnabled = True
        Me.ComboBoxHTHres.Location = New System.Drawing.Point(249, 26)
        Me.ComboBoxHTHres.Name = "ComboBoxHTHres"
        Me.ComboBoxHTHres.Size = New System.Drawing.Size(259, 26)
        Me.ComboBoxHTHres.TabIndex = 53
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(248, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 18)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Tipo de cama"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.BTNNEGROmostrar
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(1227, 138)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 50)
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        '
        'ComboBoxHTCres
        '
        Me.ComboBoxHTCres.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ComboBoxHTCres.FormattingEnabled = True
        Me.ComboBoxHTCres.Location = New System.Drawing.Point(249, 76)
        Me.ComboBoxHTCres.Name = "ComboBoxHTCres"
        Me.ComboBoxHTCres.Size = New System.Drawing.Size(300, 26)
        Me.ComboBoxHTCres.TabIndex = 49
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Noto Sans", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(248, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 18)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Tipo habitación"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 1054)
        Me.Panel3.TabIndex = 141
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 1054)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1426, 10)
        Me.Panel2.TabIndex = 140
        '
        'PanelPlanta2r
        '
        Me.PanelPlanta2r.BackColor = System.Drawing.Color.LightGray
        Me.PanelPlanta2r.Controls.Add(Me.Label10)
        Me.PanelPlanta2r.Controls.Add(Me.Buttonleyenda23)
        Me.PanelPlanta2r.Controls.Add(Me.Label20)
        Me.PanelPlanta2r.Controls.Add(Me.Buttonleyenda22)
        Me.PanelPlanta2r.Controls.Add(Me.Label21)
        Me.PanelPlanta2r.Controls.Add(Me.Buttonleyenda21)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh232)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh233)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh229)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2arriba2)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2abajoextradch)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh255)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB20)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB18)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB16)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB14)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB12)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco4)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco3)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB19)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB17)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB15)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB13)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB11)
        Me.PanelPlanta2r.Controls.Add(Me.Panel2abajoextraiqz)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxh206)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB10)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB8)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB6)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB4)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB2)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco2)
        Me.PanelPlanta2r.Controls.Add(Me.Panelbarco1)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB9)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB7)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB5)
        Me.PanelPlanta2r.Controls.Add(Me.CheckBoxB3)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()

    End Sub
End Class
