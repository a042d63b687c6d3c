Partial Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents Panel49 As Panel
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBoxverpla2 As CheckBox
    Friend WithEvents CheckBoxverpla1 As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents Button7 As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents Button8 As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents Button9 As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents Button10 As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents Button11 As Button
    Friend WithEvents Label21 As Label
    Friend WithEvents Button12 As Button
    Friend WithEvents NotifyIcon1 As NotifyIcon

End Class
