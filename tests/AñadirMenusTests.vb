''' <summary>
''' Control › Menús: plan a day's menu with its children's dishes, find and delete dishes of a date, and
''' print the menu as PDF, through the screen's own buttons. Every test keeps to its own day of March 2051.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AñadirMenusTests

    <SetUp>
    Public Sub Empleado()
        ' Each test starts as employee and user 1, whatever an earlier test left in these globals.
        IDEmpleado = "1" : UsuarioActivo = "1"
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>A dish as the screen stores it (menu types 1 Menú del día, 3 Infantil; categories 1 Primeros, 2 Segundos, 3 Postres).</summary>
    Private Shared Sub Plato(fecha As String, tipo As Integer, categoria As Integer, nombre As String, Optional infantil As Integer = 0)
        ' The dish is written straight into the TPVHOSPEDERIA database with a fixed action time
        ' and 20 portions available.
        Tabla("insert into TPVHOSPEDERIA.dbo.MENUS (MUFECHA,MUTIPOMENU,MUCATEGORIA,MUNOMBRE,MUEMPLEADO,MUACCION,MUIDINFANTIL,MUDISPONIBLES) values (@p0,@p1,@p2,@p3,1,'01/03/2051 09:00:00',@p4,20)",
              fecha, tipo, categoria, nombre, infantil)
    End Sub

    Private Shared Sub Elegir(combo As ComboBox, texto As String)
        ' FindStringExact gives -1 when no item matches, which clears the selection instead of
        ' failing here.
        combo.SelectedIndex = combo.FindStringExact(texto)
    End Sub

    Private Shared Function Platos(pantalla As AñadirMenus) As List(Of String)
        ' Each row becomes menu|category|dish|column 7. Convert.ToString turns an empty cell into
        ' "", so dishes without that value end in a bare pipe.
        Return pantalla.DataGridViewMENUS.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("MEUNOMBRE").Value & "|" & r.Cells("CMNOMBRE").Value & "|" & r.Cells("MUNOMBRE").Value & "|" & Convert.ToString(r.Cells(7).Value))).ToList()
    End Function

    <Test>
    Public Sub PlatosDelInfantilYDelMenuDelDiaAlQueVa()
        Dim pantalla As New AñadirMenus()
        pantalla.Show()
        pantalla.DateTimePickerañfech.Value = #3/22/2051#
        Elegir(pantalla.ComboBoxtmenu, "Infantil")
        Assert.That(pantalla.Panelinf.Visible, [Is].True)
        ' The parent-menu combo is cleared so that the check for a missing parent menu can be
        ' reached.
        pantalla.ComboBoxmenuinf.SelectedIndex = -1
        Elegir(pantalla.ComboBoxcatpla, "Segundos")
        pantalla.TextBoxmeNOM.Text = "Croquetas caseras"
        ' A quantity of 0 is refused before the missing parent menu is checked.
        pantalla.TextBoxcantpla.Text = "0"
        Responder()
        Pulsar(pantalla.PictureBoxNRBOTHABITA)
        Assert.That(Todo(), Does.Contain("No se ha metido la cantidad de raciones"))
        pantalla.TextBoxcantpla.Text = "25"
        Responder()
        Pulsar(pantalla.PictureBoxNRBOTHABITA)
        Assert.That(Todo(), Does.Contain("No se ha metido el tipo de menu al que va el infantil"))

        Elegir(pantalla.ComboBoxmenuinf, "Menú del día")
        ' The Infantil dish is saved, tied to Menú del día.
        Pulsar(pantalla.PictureBoxNRBOTHABITA)
        Elegir(pantalla.ComboBoxtmenu, "Menú del día")
        Elegir(pantalla.ComboBoxcatpla, "Primeros")
        pantalla.TextBoxmeNOM.Text = "Sopa de ajo"
        ' The quantity box still holds 25, so this second dish is saved with 25 portions too.
        Pulsar(pantalla.PictureBoxNRBOTHABITA)
        Assert.That(Platos(pantalla), [Is].EqualTo({"Infantil|Segundos|Croquetas caseras|Menú del día", "Menú del día|Primeros|Sopa de ajo|"}), Todo())
        ' 25 + 25 = 50 portions for the day.
        Assert.That(Valor("select sum(MUDISPONIBLES) from TPVHOSPEDERIA.dbo.MENUS where MUFECHA = '22/03/2051'"), [Is].EqualTo(50))
        Assert.That(Valor("select count(*) from TRAZAS where TZIDACCION = 29 and TZOBSERVACION like '%del 22/03/2051'"), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub BuscaLosPlatosDeUnDiaYBorraElElegido()
        Plato("23/03/2051", 1, 1, "Gazpacho")
        Plato("23/03/2051", 1, 2, "Pollo asado")
        Dim pantalla As New AñadirMenus()
        pantalla.Show()
        pantalla.DateTimePickerbusme.Value = #3/23/2051#
        ' PictureBox4 searches by the date in DateTimePickerbusme, not the one in the add picker.
        Pulsar(pantalla.PictureBox4)
        Assert.That(Platos(pantalla), [Is].EqualTo({"Menú del día|Primeros|Gazpacho|", "Menú del día|Segundos|Pollo asado|"}))
        pantalla.DataGridViewMENUS.ClearSelection()
        Responder()
        Pulsar(pantalla.PictureBox2)
        Assert.That(Todo(), Does.Contain("No se ha seleccionado nungun plato para eliminar"))

        ' The expected trace names 23/03/2051, so the add picker is set to that day before
        ' deleting.
        pantalla.DateTimePickerañfech.Value = #3/23/2051#
        ' Row 1 is Pollo asado, following the order checked above.
        pantalla.DataGridViewMENUS.Rows(1).Selected = True
        Pulsar(pantalla.PictureBox2)
        Assert.That(Platos(pantalla), [Is].EqualTo({"Menú del día|Primeros|Gazpacho|"}))
        Assert.That(Valor("select count(*) from TRAZAS where TZIDACCION = 30 and TZOBSERVACION = 'Eliminado el plato Pollo asado del menú Menú del día del 23/03/2051'"), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub ImprimeElMenuDelDiaConElInfantilEnPdf()
        Plato("24/03/2051", 1, 1, "Lentejas")
        Plato("24/03/2051", 1, 3, "Flan")
        ' The Infantil dish is tied to menu 1, so it prints with Menú del día. Cordero and Paella
        ' are under menu type 2 and must stay out of the PDF.
        Plato("24/03/2051", 3, 2, "Filete empanado", infantil:=1)
        Plato("24/03/2051", 2, 2, "Cordero")
        Plato("24/03/2051", 2, 1, "Paella", infantil:=1)
        Dim pantalla As New AñadirMenus()
        pantalla.Show()
        Elegir(pantalla.ComboBoxtpomenuimp, "Menú del día")
        ' 25 March has no dishes, so the print stops with a warning.
        pantalla.DateTimePickerimp.Value = #3/25/2051#
        Responder()
        Pulsar(pantalla.PictureBox5)
        Assert.That(Todo(), Does.Contain("No hay platos metidos"))

        pantalla.DateTimePickerimp.Value = #3/24/2051#
        Dim carpeta = CarpetaVacia("menu")
        pantalla.FolderBrowserDialogmenu.SelectedPath = carpeta
        ' The answer closes whatever form it receives with OK, accepting the folder already set.
        Responder(New Action(Of Form)(Sub(f) f.DialogResult = DialogResult.OK))
        Pulsar(pantalla.PictureBox5)
        ' Single fails unless exactly one file of this name pattern was written in the new folder.
        Dim texto = TextoPDF(IO.Directory.GetFiles(carpeta, "Menu 24032051-*.pdf").Single())
        Assert.That(texto, Does.Contain("Lentejas").And.Contain("Flan").And.Contain("Importe: 15,00").And.Contain("MEN").And.Contain("Filete empanado").And.Contain("Importe: 9,00").And.Not.Contain("Cordero").And.Not.Contain("Paella"))
    End Sub
End Class
