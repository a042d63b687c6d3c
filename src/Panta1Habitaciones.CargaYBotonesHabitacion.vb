' Attaches click handlers to the numbered Buttonh buttons and the ButtonB buttons, and turns a
' click on any of them into a modal VerHabitacion dialog. When the form loads, it builds a
' SqlConnection from CadenaConexionPrivaviaH and gives each listed button the Click handler of its
' group, one group per panel. Every group handler does the same three steps: it leaves if the
' sender is not a Button, copies the button's Text into the shared LasVariables.VerHabitaNum, and
' opens VerHabitacion with ShowDialog. The same handlers are also bound by Handles to their
' panel's own Click, where the type check makes them do nothing. Separate MouseClick handlers on
' four Panel1 panels walk the form's controls two levels deep, looking at buttons.
Imports SelbeVel.LasVariables

Partial Public Class Panta1Habitaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The walk starts from Me.Controls, not from sender, so it visits the same controls whichever
    ''' panel was clicked. Only the form's direct children and their direct children are reached; a
    ''' button inside a panel that sits inside another panel is not visited.
    ''' </summary>
    Private Sub Panel1arriba1_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1arriba1.MouseClick
        'recorrer todos los controles del formulario
        For Each cntrl As Control In Me.Controls
            'recorrer todos los controles de cada control
            For Each btn As Control In cntrl.Controls
                ' TypeOf ... Is is also true for any control class derived from Button, so such
                ' controls are picked up as well.
                If TypeOf btn Is Button Then

                    Dim botonhabita As String
                    botonhabita = btn.Text
                End If
            Next btn
        Next cntrl
    End Sub

    ''' <summary>
    ''' Same two-level walk as the Panel1arriba1 MouseClick handler. A mouse click on this panel's
    ''' surface raises both this and its Click handler, and the Click handler leaves at once because
    ''' sender is the panel.
    ''' </summary>
    Private Sub Panel1arriba2_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1arriba2.MouseClick
        'recorrer todos los controles del formulario
        For Each cntrl As Control In Me.Controls
            'recorrer todos los controles de cada control
            For Each btn As Control In cntrl.Controls
                If TypeOf btn Is Button Then

                    Dim botonhabita As String
                    botonhabita = btn.Text
                End If
            Next btn
        Next cntrl
    End Sub

    ''' <summary>
    ''' Same walk again, bound to Panel1dchlat; a change to the traversal has to be repeated in all
    ''' four MouseClick handlers, because none of them calls a shared routine.
    ''' </summary>
    Private Sub Panel1dchlat_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1dchlat.MouseClick
        'recorrer todos los controles del formulario
        For Each cntrl As Control In Me.Controls
            'recorrer todos los controles de cada control
            For Each btn As Control In cntrl.Controls
                If TypeOf btn Is Button Then

                    Dim botonhabita As String
                    botonhabita = btn.Text
                End If
            Next btn
        Next cntrl
    End Sub

    ''' <summary>
    ''' Fourth copy of the walk, bound to Panel1izqlat, which has no direct link to the buttons it
    ''' happens to visit.
    ''' </summary>
    Private Sub Panel1izqlat_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1izqlat.MouseClick
        'recorrer todos los controles del formulario
        For Each cntrl As Control In Me.Controls
            'recorrer todos los controles de cada control
            For Each btn As Control In cntrl.Controls
                If TypeOf btn Is Button Then

                    Dim botonhabita As String
                    botonhabita = btn.Text
                End If
            Next btn
        Next cntrl
    End Sub

    Private Sub Panta1Habitaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' New only builds the connection object and does not open it, so code that uses
        ' ConexionPrivaviaH must open it first. Since the assignment is in Load, each new instance
        ' of this form replaces the shared connection object.
        ConexionPrivaviaH = New SqlClient.SqlConnection(CadenaConexionPrivaviaH)

        ' Panel1arriba1 group, odd numbers 117 to 131 and 135 to 149, 16 buttons. The buttons are
        ' wired here with AddHandler, not with Handles, so they respond only after Load has run.
        ' Because the handlers read the control from sender, a button is moved to another group
        ' just by changing its line here.
        AddHandler Buttonh117.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh119.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh121.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh123.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh125.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh127.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh129.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh131.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh135.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh137.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh139.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh141.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh143.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh145.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh147.Click, AddressOf botonHabitacionPanel1arriba1_Click
        AddHandler Buttonh149.Click, AddressOf botonHabitacionPanel1arriba1_Click
        ' Panel1arriba2 group, 18 buttons: even numbers 116 to 148, plus Buttonh133.
        AddHandler Buttonh116.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh118.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh120.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh122.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh124.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh126.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh128.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh130.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh132.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh133.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh134.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh136.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh138.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh140.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh142.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh144.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh146.Click, AddressOf botonHabitacionPanel1arriba2_Click
        AddHandler Buttonh148.Click, AddressOf botonHabitacionPanel1arriba2_Click
        ' Panel1dchlat group, Buttonh150 to Buttonh155.
        AddHandler Buttonh150.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh151.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh152.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh153.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh154.Click, AddressOf botonHabitacionPanel1dchlat_Click
        AddHandler Buttonh155.Click, AddressOf botonHabitacionPanel1dchlat_Click
        ' Panel1izqlat group, Buttonh115 down to Buttonh109; the order of AddHandler calls has no
        ' effect on behaviour.
        AddHandler Buttonh115.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh114.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh113.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh112.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh111.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh110.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh109.Click, AddressOf botonHabitacionPanel1izqlat_Click
        AddHandler Buttonh102.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh104.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh106.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh108.Click, AddressOf botonHabitacionPanel1iqzabaj_Click
        AddHandler Buttonh101.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh103.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh105.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        AddHandler Buttonh107.Click, AddressOf botonHabitacionPanel1iqzabaj2_Click
        ' Panel1dchabaj2 takes the odd numbers 157 to 167, and the next six lines send the even
        ' numbers 156 to 166 to Panel1dchabaj.
        AddHandler Buttonh157.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh159.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh161.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh163.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh165.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh167.Click, AddressOf botonHabitacionPanel1dchabaj2_Click
        AddHandler Buttonh156.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh158.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh160.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh162.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh164.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        AddHandler Buttonh166.Click, AddressOf botonHabitacionPanel1dchabaj_Click
        'evento click de controles Buttonhxxx de los tres paneles con habitaciones
        'panel2           
        AddHandler Buttonh213.Click, AddressOf botonHabitacionPanel2arriba1_Click
        ' Panel2arriba1 group, 19 buttons: odd numbers 213 to 223 and 227 to 251.
        AddHandler Buttonh215.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh217.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh219.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh221.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh223.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh227.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh229.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh231.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh233.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh235.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh237.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh239.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh241.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh243.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh245.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh247.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh249.Click, AddressOf botonHabitacionPanel2arriba1_Click
        AddHandler Buttonh251.Click, AddressOf botonHabitacionPanel2arriba1_Click
        ' Panel2arriba2 group, 20 buttons: 210, 212, 214 and the even numbers 218 to 250.
        AddHandler Buttonh210.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh212.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh214.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh218.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh220.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh222.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh224.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh226.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh228.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh230.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh232.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh234.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh236.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh238.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh240.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh242.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh244.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh246.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh248.Click, AddressOf botonHabitacionPanel2arriba2_Click
        AddHandler Buttonh250.Click, AddressOf botonHabitacionPanel2arriba2_Click
        ' Panel2dchlat takes 252 to 254 and Panel2izqlat takes 208 and 209.
        AddHandler Buttonh252.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Buttonh253.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Buttonh254.Click, AddressOf botonHabitacionPanel2dchlat_Click
        AddHandler Buttonh208.Click, AddressOf botonHabitacionPanel2izqlat_Click
        AddHandler Buttonh209.Click, AddressOf botonHabitacionPanel2izqlat_Click
        ' Panel2dchabaj takes 256 to 261; the following five lines give 201 to 205 to
        ' Panel2iqzabaj.
        AddHandler Buttonh256.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh257.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh258.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh259.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh260.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh261.Click, AddressOf botonHabitacionPanel2dchabaj_Click
        AddHandler Buttonh201.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh202.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh203.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh204.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        AddHandler Buttonh205.Click, AddressOf botonHabitacionPanel2iqzabaj_Click
        ' Buttonh206 and Buttonh255 each have a handler of their own, matching the panel that
        ' handler is bound to.
        AddHandler Buttonh206.Click, AddressOf botonHabitacionPanel2abajoextraiqz_Click
        AddHandler Buttonh255.Click, AddressOf botonHabitacionPanel2abajoextradch_Click
        ' ButtonB1 to ButtonB20 form four groups of five, barco1 to barco4, and are handled
        ' exactly like the numbered buttons.
        AddHandler ButtonB1.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB2.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB3.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB4.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB5.Click, AddressOf botonHabitacionPanel2barco1_Click
        AddHandler ButtonB6.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB7.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB8.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB9.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB10.Click, AddressOf botonHabitacionPanel2barco2_Click
        AddHandler ButtonB11.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB12.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB13.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB14.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB15.Click, AddressOf botonHabitacionPanel2barco3_Click
        AddHandler ButtonB16.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB17.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB18.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB19.Click, AddressOf botonHabitacionPanel2barco4_Click
        AddHandler ButtonB20.Click, AddressOf botonHabitacionPanel2barco4_Click
        ' Set last, after every handler is attached and the connection object exists. If the box
        ' was unchecked, this raises CheckedChanged now; if it was already checked, no event
        ' fires.
        CheckBoxverpla1.Checked = True
    End Sub
    ''' <summary>
    ''' This runs both for the panel's own Click, declared by Handles, and for each button attached
    ''' in the load routine. A click on the panel itself is ignored; for a button, the value stored
    ''' is that button's Text.
    ''' </summary>
    Private Sub botonHabitacionPanel1arriba1_Click(sender As Object, e As EventArgs) Handles Panel1arriba1.Click
        ' TypeOf ... Is accepts any class derived from Button too, so such a control in a group
        ' would also open the dialog.
        If Not TypeOf sender Is Button Then Exit Sub
        ' sender is typed Object, so .text is resolved at run time by late binding. This needs
        ' Option Strict Off; the member name is matched without regard to case. Only a button
        ' reaches this line. For a button whose Text is "117", VerHabitaNum becomes "117".
        LasVariables.VerHabitaNum = sender.text
        ' ShowDialog is modal: this handler does not return until VerHabitacion closes, and this
        ' form takes no input meanwhile, so no second click can overwrite VerHabitaNum while the
        ' dialog is open. The number is written before the call so it is already in place when the
        ' dialog runs.
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same three steps for the 18 Panel1arriba2 buttons.
    ''' </summary>
    Private Sub botonHabitacionPanel1arriba2_Click(sender As Object, e As EventArgs) Handles Panel1arriba2.Click
        If Not TypeOf sender Is Button Then Exit Sub
        ' VerHabitaNum is shared through LasVariables instead of being passed as an argument, so
        ' it keeps the last clicked value after the dialog closes, until another click replaces
        ' it.
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles ties this to Panel1dchlat's own Click; the six buttons 150 to 155 reach it only
    ''' through the AddHandler lines in Load.
    ''' </summary>
    Private Sub botonHabitacionPanel1dchlat_Click(sender As Object, e As EventArgs) Handles Panel1dchlat.Click
        If Not TypeOf sender Is Button Then Exit Sub
        ' The value stored is the button's displayed Text, not its control name: Buttonh150 stores
        ' "150" only while its Text reads "150".
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves the even-numbered lower group, 102 to 108, and ignores clicks on its panel.
    ''' </summary>
    Private Sub botonHabitacionPanel1iqzabaj_Click(sender As Object, e As EventArgs) Handles Panel1iqzabaj.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        ' The handlers are separate copies of the same code, so a change to what a click does must
        ' be made in each of them.
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves the odd-numbered lower group, 101 to 107, and ignores clicks on its panel.
    ''' </summary>
    Private Sub botonHabitacionPanel1iqzabaj2_Click(sender As Object, e As EventArgs) Handles Panel1iqzabaj2.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Odd numbers 157 to 167; a click on the panel between buttons arrives with Panel1dchabaj2 as
    ''' sender and exits above.
    ''' </summary>
    Private Sub botonHabitacionPanel1dchabaj2_Click(sender As Object, e As EventArgs) Handles Panel1dchabaj2.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Even numbers 156 to 166, wired in Load.
    ''' </summary>
    Private Sub botonHabitacionPanel1dchabaj_Click(sender As Object, e As EventArgs) Handles Panel1dchabaj.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves Buttonh109 to Buttonh115.
    ''' </summary>
    Private Sub botonHabitacionPanel1izqlat_Click(sender As Object, e As EventArgs) Handles Panel1izqlat.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Load attaches only Buttonh206 to this handler.
    ''' </summary>
    Private Sub botonHabitacionPanel2abajoextraiqz_Click(sender As Object, e As EventArgs) Handles Panel2abajoextraiqz.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Load attaches only Buttonh255 to this handler.
    ''' </summary>
    Private Sub botonHabitacionPanel2abajoextradch_Click(sender As Object, e As EventArgs) Handles Panel2abajoextradch.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves the 19 Panel2arriba1 buttons, 213 to 251.
    ''' </summary>
    Private Sub botonHabitacionPanel2arriba1_Click(sender As Object, e As EventArgs) Handles Panel2arriba1.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves the 20 Panel2arriba2 buttons, 210 to 250.
    ''' </summary>
    Private Sub botonHabitacionPanel2arriba2_Click(sender As Object, e As EventArgs) Handles Panel2arriba2.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves Buttonh252 to Buttonh254.
    ''' </summary>
    Private Sub botonHabitacionPanel2dchlat_Click(sender As Object, e As EventArgs) Handles Panel2dchlat.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves Buttonh201 to Buttonh205.
    ''' </summary>
    Private Sub botonHabitacionPanel2iqzabaj_Click(sender As Object, e As EventArgs) Handles Panel2iqzabaj.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves Buttonh256 to Buttonh261.
    ''' </summary>
    Private Sub botonHabitacionPanel2dchabaj_Click(sender As Object, e As EventArgs) Handles Panel2dchabaj.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

    ''' <summary>
    ''' Serves Buttonh208 and Buttonh209.
    ''' </summary>
    Private Sub botonHabitacionPanel2izqlat_Click(sender As Object, e As EventArgs) Handles Panel2izqlat.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub
    ''' <summary>
    ''' Serves ButtonB1 to ButtonB5; note that the handler names use Panel2 while the Handles clause
    ''' names Panelbarco1.
    ''' </summary>
    Private Sub botonHabitacionPanel2barco1_Click(sender As Object, e As EventArgs) Handles Panelbarco1.Click
        If Not TypeOf sender Is Button Then Exit Sub
        ' As with the numbered buttons, only the Text is stored, so nothing passed to the dialog
        ' tells a B button apart from a Buttonh button with the same Text.
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub
    ''' <summary>
    ''' Serves ButtonB6 to ButtonB10, bound to Panelbarco2.
    ''' </summary>
    Private Sub botonHabitacionPanel2barco2_Click(sender As Object, e As EventArgs) Handles Panelbarco2.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub
    ''' <summary>
    ''' Serves ButtonB11 to ButtonB15, bound to Panelbarco3.
    ''' </summary>
    Private Sub botonHabitacionPanel2barco3_Click(sender As Object, e As EventArgs) Handles Panelbarco3.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub
    ''' <summary>
    ''' Serves ButtonB16 to ButtonB20, bound to Panelbarco4.
    ''' </summary>
    Private Sub botonHabitacionPanel2barco4_Click(sender As Object, e As EventArgs) Handles Panelbarco4.Click
        If Not TypeOf sender Is Button Then Exit Sub
        LasVariables.VerHabitaNum = sender.text
        VerHabitacion.ShowDialog()
    End Sub

End Class
