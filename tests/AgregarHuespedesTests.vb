Imports System.Reflection
Imports ClosedXML.Excel

''' <summary>
''' Asignar huéspedes (AgregarHuespedes), opened from Gestión de reservas on reservations of May 2049 whose rooms
''' are already given: guests registered with their document checks, placed in rooms, moved, edited, deleted,
''' filtered, and imported from the Spanish travellers' template.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class AgregarHuespedesTests

    ''' <summary>
    ''' Answer for a form raised during a test: setting DialogResult to OK closes a modal form with
    ''' OK.
    ''' </summary>
    Private ReadOnly Aceptar As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    <SetUp>
    Public Sub Preparar()
        ' Rooms for the May 2049 stays are set up before each test.
        CreaHabitaciones(#5/1/2049#, 1)
    End Sub

    <TearDown>
    Public Sub Cerrar()
        CerrarTodo()
    End Sub

    ''' <summary>A reservation of the holder with a Familiar room in each of the given rooms.</summary>
    Private Shared Function Estancia(titular As String, desde As Date, ParamArray habitaciones() As String) As Integer
        ' Every room gets the same four-value array.
        Dim tipos = habitaciones.Select(Function(h) New Integer() {4, 5, 4, 90}).ToArray()
        ' Two days from desde, with four people per room, so a stay in rooms 156 and 157 has 8.
        Dim id = NuevaEstancia(titular, desde, desde.AddDays(2), 4 * habitaciones.Length, tipos)
        For s = 0 To habitaciones.Length - 1
            ' Sub-reservation s, counted from 0, is given the s-th room named, so the order of the
            ' arguments decides which room each detail row holds.
            Tabla("update DETALLERESERVAS set DRESHABITACION = @p1 where DRESIDRESERVA = @p0 and DRES2SUBRES = @p2", id, habitaciones(s), s)
        Next
        Return id
    End Function

    ''' <summary>A guest of the reservation, placed in the room when one is given.</summary>
    Private Shared Function Huesped(reserva As Integer, nombre As String, dni As String, Optional habitacion As String = Nothing, Optional grupo As String = "") As Integer
        ' The guest's number is kept apart from the reservation's, so a list that compared USID with DOIDRESERVA
        ' instead of DOIDCLIENTE would show it.
        Dim id As Integer
        ' A clashing row is deleted and the insert is tried again. Identity values keep rising, so
        ' the next try gets a new id.
        Do
            ' Only the name, document, reservation and group vary. Every guest gets the PRUEBA
            ' surname, document type 2 and fixed Madrid details.
            id = CInt(Valor("insert into CLIENTES (USNOMBRE,USAPELLIDO1,USAPELLIDO2,USDNI,USTIPODOC,USNUMSOPORTE,USTELEFONOMOVIL,USDIRECCION,USCP,USMUNICIPIO,
            USPROVINCIA,USPAIS,USSEXO,USFECHANACIMIENTO,USESHUESPED,USRESERVA,USGRUPO,USPARENTESCO,USMENOR)
            values (@p0,'PRUEBA','',@p1,2,'ABC123456','600123123','CALLE MAYOR 1','28001','Madrid','Madrid','ESP',1,'01/02/1980',1,@p2,@p3,'00',0); select SCOPE_IDENTITY()",
            nombre, dni, reserva, grupo))
            If id <> reserva Then Exit Do
            Tabla("delete from CLIENTES where USID = @p0", id)
        Loop
        If habitacion IsNot Nothing Then
            ' The occupation row takes RESFECHAINI and two days from the reservation, so the guest
            ' is listed as already placed in that room.
            Tabla("insert into DETALLEOCUPACION (DOIDCLIENTE,DONUMHABIACION,DOIDRESERVA,DOFECHA,DODIAS) select @p0,@p1,RESID,RESFECHAINI,2 from RESERVAS where RESID = @p2", id, habitacion, reserva)
        End If
        Return id
    End Function

    ''' <summary>Opens Asignar huéspedes on the holder's reservation; the other answers follow its own.</summary>
    Private Shared Sub EnHuespedes(titular As String, cuerpo As Action(Of AgregarHuespedes), ParamArray despues() As Object)
        Dim gestion = BuscaEnGestion(titular)
        ' The first answer runs cuerpo on Asignar huéspedes once it is shown and then leaves
        ' through its exit picture box. The answers in despues follow, in the order the later
        ' dialogs ask for them.
        Dim respuestas As New List(Of Object) From {EnPantalla(cuerpo, Function(a) a.PictureBoxahsalir)}
        respuestas.AddRange(despues)
        Responder(respuestas.ToArray())
        ' The form opens from Gestión de reservas on the holder's reservation. SinFallos is only
        ' reached after the form has been left.
        Pulsar(gestion.PictureBoxgrasig)
        SinFallos()
    End Sub

    Private Shared Sub Marca(rejilla As DataGridView, columna As String, ParamArray filas() As Integer)
        For Each fila As DataGridViewRow In rejilla.Rows
            ' Every row is written, so rows not listed are unticked. A call with no row numbers
            ' clears the whole column.
            fila.Cells(columna).Value = filas.Contains(fila.Index)
        Next
    End Sub

    Private Shared Function Nombres(rejilla As DataGridView, Optional columna As String = "nombre") As String()
        ' Values are trimmed so that padded names compare equal. The result keeps the grid's row
        ' order.
        Return rejilla.Rows.Cast(Of DataGridViewRow)().Select(Function(f) CStr(f.Cells(columna).Value).Trim()).ToArray()
    End Function

    <Test>
    Public Sub RegistraUnHuespedConSuDocumentoYLoAsignaASuHabitacion()
        Dim id = Estancia("Irene Registra", #5/5/2049#, "156")
        EnHuespedes("Irene Registra",
            Sub(a)
                ' Only the reservation's own room is offered for placement.
                Assert.That(Nombres(a.DataGridViewahhabdisp, "DRESHABITACION"), [Is].EqualTo({"156"}))
                Pulsar(a.PictureBoxahnuevohu)
                a.ComboBoxahtipodni.SelectedItem = "DNI"
                a.TextBoxahdni2.Text = "12345678A"
                a.TextBoxIDESP.Text = "ABC123456"
                a.TextBoxahnom.Text = "Irene"
                a.TextBoxahape1.Text = "Registra"
                a.TextBoxahtelef.Text = "600123123"
                a.MaskedTextBoxahnac.Text = "01021980"
                a.ComboBoxahsexo.SelectedItem = "Mujer"
                a.ComboBoxahprov.SelectedValue = "28"
                a.ComboBoxahmun.SelectedIndex = 0
                a.TextBoxahcp.Text = "28001"
                a.TextBoxahcalle.Text = "Calle Mayor 1"
                ' Ticked as a minor by mistake, unticked before saving again.
                a.CheckBoxMenor.Checked = True
                Pulsar(a.PictureBoxahguarda)
                ' 12345678 mod 23 is 14, whose control letter is Z, so the A is refused and
                ' nothing is saved.
                Assert.That(Todo(), Does.Contain("El DNI no es correcto"))
                a.CheckBoxMenor.Checked = False
                a.TextBoxahdni2.Text = "12345678Z"
                Pulsar(a.PictureBoxahguarda)
                ' A saved guest shows upper-case among the guests still to be placed.
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"IRENE REGISTRA"}), Todo())

                Pulsar(a.PictureBoxahasig)
                ' Placing with no room ticked is refused; the guest and the room are then ticked
                ' on row 0.
                Assert.That(Todo(), Does.Contain("No hay habitación seleccionada"))
                Marca(a.DataGridViewghhuesp, "Selhu", 0)
                Marca(a.DataGridViewahhabdisp, "Selha", 0)
                Pulsar(a.PictureBoxahasig)
                ' Once placed, the guest moves to the grid of rooms with guests.
                Assert.That(Nombres(a.DataGridViewahhabconhuesp), [Is].EqualTo({"IRENE REGISTRA"}))
            End Sub)
        ' The record is found by the corrected DNI. The checks below show the name stored
        ' upper-case, the country ESP, the first municipality of the chosen province, sex 1 for
        ' Mujer, the masked birth date read day first, and the minor flag back at 0.
        Dim cliente = Tabla("select USID,USNOMBRE,USPAIS,USMUNICIPIO,USPROVINCIA,USNUMSOPORTE,USSEXO,USFECHANACIMIENTO,USMENOR from CLIENTES where USDNI = '12345678Z' and USRESERVA = @p0", id).Rows(0)
        Assert.That({cliente("USNOMBRE"), cliente("USPAIS"), cliente("USMUNICIPIO"), cliente("USPROVINCIA"), cliente("USNUMSOPORTE"), cliente("USSEXO"), cliente("USFECHANACIMIENTO"), cliente("USMENOR")},
                    [Is].EqualTo(New Object() {"IRENE", "ESP", "Madrid", "Madrid", "ABC123456", 1, #2/1/1980#, 0}))
        ' The occupation row ties this guest to room 156.
        Assert.That(Valor("select DONUMHABIACION from DETALLEOCUPACION where DOIDRESERVA = @p0 and DOIDCLIENTE = @p1", id, cliente("USID")), [Is].EqualTo("156"))
    End Sub

    <Test>
    Public Sub RegistraUnNIECuyaLetraDeControlEsLaDeSuPrefijo()
        Dim id = Estancia("Xenia Nie", #5/2/2049#, "156")
        EnHuespedes("Xenia Nie",
            Sub(a)
                Pulsar(a.PictureBoxahnuevohu)
                a.ComboBoxahtipodni.SelectedItem = "NIE"
                ' For a NIE the X prefix counts as 0: 01234558 mod 23 is 10, whose control letter
                ' is X, so the letter matches the prefix.
                a.TextBoxahdni2.Text = "X1234558X"
                a.TextBoxIDESP.Text = "E12345678"
                a.TextBoxahnom.Text = "Xenia"
                a.TextBoxahape1.Text = "Nie"
                a.TextBoxahtelef.Text = "600123124"
                a.MaskedTextBoxahnac.Text = "03041985"
                a.ComboBoxahsexo.SelectedItem = "Mujer"
                a.ComboBoxahprov.SelectedValue = "28"
                a.ComboBoxahmun.SelectedIndex = 0
                a.TextBoxahcp.Text = "28001"
                a.TextBoxahcalle.Text = "Calle Mayor 3"
                Pulsar(a.PictureBoxahguarda)
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"XENIA NIE"}), Todo())
            End Sub)
        ' A NIE is stored as document type 3, against 2 for the DNI guests made by Huesped and 4
        ' for passports.
        Assert.That(Valor("select USTIPODOC from CLIENTES where USDNI = 'X1234558X' and USRESERVA = @p0", id), [Is].EqualTo(3))
    End Sub

    <Test>
    Public Sub UnViajeroExtranjeroDadoDeAltaAManoGuardaSuPais()
        Dim id = Estancia("Walter Pais", #5/23/2049#, "157")
        EnHuespedes("Walter Pais",
            Sub(a)
                Pulsar(a.PictureBoxahnuevohu)
                a.ComboBoxahtipodni.SelectedItem = "Pasaporte"
                ' Picking Alemania by its exact text is what later stores DEU as the country.
                a.ComboBoxahpais.SelectedIndex = a.ComboBoxahpais.FindStringExact("Alemania")
                a.TextBoxahdni2.Text = "C01X00T47"
                a.TextBoxIDESP.Text = "C01X00T47"
                a.TextBoxahnom.Text = "Walter"
                a.TextBoxahape1.Text = "Pais"
                a.TextBoxahtelef.Text = "+49301234567"
                a.MaskedTextBoxahnac.Text = "12101970"
                a.ComboBoxahsexo.SelectedItem = "Hombre"
                ' A foreign guest's locality and province are typed into free text boxes, not
                ' picked from the Spanish combos.
                a.TextBoxahloc.Text = "Berlin"
                a.TextBoxahprov.Text = "Berlin"
                a.TextBoxahcp.Text = "10115"
                a.TextBoxahcalle.Text = "Unter den Linden 1"
                Pulsar(a.PictureBoxahguarda)
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"WALTER PAIS"}), Todo())
            End Sub)
        ' The locality is stored upper-case, and the passport as type 4.
        Assert.That(Tabla("select USPAIS,USTIPODOC,USMUNICIPIO from CLIENTES where USRESERVA = @p0", id).Rows(0).ItemArray, [Is].EqualTo(New Object() {"DEU", 4, "BERLIN"}))
    End Sub

    <Test>
    Public Sub CorrigeLosDatosDeUnHuesped()
        Dim id = Estancia("Jaime Corrige", #5/8/2049#, "156")
        Huesped(id, "JAIME", "87654321X", "156")
        EnHuespedes("Jaime Corrige",
            Sub(a)
                ' The grid's protected double-click handler is invoked by reflection on column 2,
                ' row 0, as a real double click would, which loads the guest into the edit fields.
                GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(a.DataGridViewahhabconhuesp,
                    {New DataGridViewCellMouseEventArgs(2, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))})
                Assert.That(a.TextBoxahnom.Text, [Is].EqualTo("JAIME"))
                a.TextBoxahdni2.Text = "87654321B"
                a.CheckBoxMenor.Checked = True
                ' 87654321 mod 23 is 10, so only X is a valid control letter; the B is refused.
                Pulsar(a.PictureBoxGUACLI)
                Assert.That(Todo(), Does.Contain("El DNI no es correcto"))
                a.CheckBoxMenor.Checked = False
                a.TextBoxahdni2.Text = "87654321X"
                a.TextBoxahtelef.Text = "611222333"
                a.TextBoxahape2.Text = "Nuevo"
                Pulsar(a.PictureBoxGUACLI)
                Assert.That(Todo(), Does.Contain("Huesped modificado con exito"))
                ' He is in room 156, so he is not among the guests still to be placed.
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].Empty)
            End Sub)
        Dim cliente = Tabla("select USTELEFONOMOVIL,USAPELLIDO2,USPAIS,USMUNICIPIO,USPROVINCIA,USMENOR from CLIENTES where USRESERVA = @p0", id).Rows(0)
        ' The second surname is stored upper-case. Country, municipality and province stay as
        ' Huesped set them.
        Assert.That(cliente.ItemArray, [Is].EqualTo({"611222333", "NUEVO", "ESP", "Madrid", "Madrid", 0}))
    End Sub

    <Test>
    Public Sub CambiaDeHabitacionConSuPrecioYBorraHuespedes()
        Dim id = Estancia("Karla Mueve", #5/11/2049#, "156", "157")
        Dim ana = Huesped(id, "ANA", "11111111H", "156")
        Dim blas = Huesped(id, "BLAS", "22222222J", "156")
        Huesped(id, "CARO", "33333333P", "157")
        EnHuespedes("Karla Mueve",
            Sub(a)
                ' Row index by the name shown, which is the first name plus the PRUEBA surname
                ' Huesped gives.
                Dim fila = Function(n As String) Nombres(a.DataGridViewahhabconhuesp).ToList().IndexOf(n & " PRUEBA")
                ' ANA is in 156 and CARO in 157; moving them together is refused.
                Marca(a.DataGridViewahhabconhuesp, "Selho", fila("ANA"), fila("CARO"))
                Pulsar(a.PictureBoxahdesag)
                Assert.That(Todo(), Does.Contain("Son habitaciones distintas"))
                ' ANA alone is moved, and then BLAS is deleted.
                Marca(a.DataGridViewahhabconhuesp, "Selho", fila("ANA"))
                Pulsar(a.PictureBoxahdesag)
                Marca(a.DataGridViewahhabconhuesp, "Selho", fila("BLAS"))
                Pulsar(a.PictureBoxbtnelim)
                Assert.That(Nombres(a.DataGridViewahhabconhuesp), [Is].EqualTo({"ANA PRUEBA", "CARO PRUEBA"}))
            End Sub, MsgBoxResult.Ok, MsgBoxResult.Yes, MsgBoxResult.Yes, "157", MsgBoxResult.Yes, "95", MsgBoxResult.Yes)
        Assert.That(Valor("select DONUMHABIACION from DETALLEOCUPACION where DOIDCLIENTE = @p0", ana), [Is].EqualTo("157"))
        ' The typed price is written on room 157's detail rows, so distinct gives a single 95.
        Assert.That(Tabla("select distinct DRESPRECIO from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '157'", id).Rows(0)(0), [Is].EqualTo(95D))
        ' A deleted guest is gone from CLIENTES and from DETALLEOCUPACION.
        Assert.That(Valor("select count(*) from CLIENTES where USID = @p0", blas), [Is].EqualTo(0))
        Assert.That(Valor("select count(*) from DETALLEOCUPACION where DOIDCLIENTE = @p0", blas), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub CambiaDeHabitacionSinEscribirPrecioYConservaElDeLaHabitacion()
        Dim id = Estancia("Nico Mueve", #5/20/2049#, "156", "157")
        Dim nico = Huesped(id, "NICO", "77777777B", "156")
        EnHuespedes("Nico Mueve",
            Sub(a)
                Marca(a.DataGridViewahhabconhuesp, "Selho", 0)
                Pulsar(a.PictureBoxahdesag)
            End Sub, MsgBoxResult.Yes, MsgBoxResult.Yes, "157", MsgBoxResult.Yes, "")
        ' An empty price must not end in an error message.
        Assert.That(Todo(), Does.Not.Contain("No se ha podido"))
        Assert.That(Valor("select DONUMHABIACION from DETALLEOCUPACION where DOIDCLIENTE = @p0", nico), [Is].EqualTo("157"))
        ' With no price typed, room 157 keeps the 90 it already had.
        Assert.That(Tabla("select distinct DRESPRECIO from DETALLERESERVAS where DRESIDRESERVA = @p0 and DRESHABITACION = '157'", id).Rows(0)(0), [Is].EqualTo(90D), Todo())
    End Sub

    <Test>
    Public Sub FiltraLosHuespedesBuscaElGrupoYEnseñaDondeMirarElSoporte()
        Dim id = Estancia("Luis Filtra", #5/14/2049#, "156")
        ' No room is given, so all three guests stay among those to be placed.
        Huesped(id, "LUIS", "44444444A", grupo:="PEREGRINOS DE LEON")
        Huesped(id, "MARA", "55555555K", grupo:="PEREGRINOS DE LEON")
        Huesped(id, "NURIA", "66666666Q")
        Dim ayuda As String = Nothing
        EnHuespedes("Luis Filtra",
            Sub(a)
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"LUIS PRUEBA", "MARA PRUEBA", "NURIA PRUEBA"}))
                ' The name filter ignores case, since "mara" finds MARA.
                a.TextBoxahnombus.Text = "mara"
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"MARA PRUEBA"}))
                ' Each filter box replaces the one typed before: the group filter shows both
                ' pilgrims even though the name box still holds "mara".
                a.TextBoxahgrupobus.Text = "PEREGRINOS"
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"LUIS PRUEBA", "MARA PRUEBA"}))
                ' Likewise the DNI filter alone decides, and "666" finds only NURIA.
                a.TextBoxahdni1.Text = "666"
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"NURIA PRUEBA"}))
                ' The group box suggests existing groups that contain the typed text, whatever its
                ' case.
                a.TextBoxahgrupo.Text = "grinos de"
                Assert.That(a.ListBoxahgrupo2.Items.Count, [Is].EqualTo(1))
                a.ListBoxahgrupo2.SelectedIndex = 0
                ' Choosing the suggestion fills in the full group name.
                Pulsar(a.ListBoxahgrupo2)
                Assert.That(a.TextBoxahgrupo.Text, [Is].EqualTo("PEREGRINOS DE LEON"))
                Pulsar(a.PictureBoxahnuevohu)
                ' Button3 opens the VerIDESP help. The answer after the form's own records its
                ' title and leaves through its exit.
                a.Button3.PerformClick()
            End Sub,
            New Action(Of Form)(Sub(f)
                                    ayuda = f.Text
                                    Pulsar(CType(f, VerIDESP).PictureBoxidsal)
                                End Sub))
        Assert.That(ayuda, [Is].EqualTo("Ver IDESP"))
    End Sub

    <Test>
    Public Sub FiltraPorTextoConCorchetes()
        Dim id = Estancia("Olivia Filtra", #5/26/2049#, "157")
        Huesped(id, "OLIVIA", "88888888Y", grupo:="GRUPO [A]")
        EnHuespedes("Olivia Filtra",
            Sub(a)
                ' Brackets are matched as plain characters, so "[oli" finds nothing.
                a.TextBoxahnombus.Text = "[oli"
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].Empty)
                ' "PO [A" is found inside "GRUPO [A]".
                a.TextBoxahgrupobus.Text = "PO [A"
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].EqualTo({"OLIVIA PRUEBA"}))
                ' No DNI contains "[8".
                a.TextBoxahdni1.Text = "[8"
                Assert.That(Nombres(a.DataGridViewghhuesp), [Is].Empty)
            End Sub)
    End Sub

    ''' <summary>A travellers' template: a title block, headers in row 8, one guest a row from row 9.</summary>
    Private Shared Sub Plantilla(fichero As String, ParamArray viajeros()() As Object)
        Using libro As New XLWorkbook()
            Dim hoja = libro.AddWorksheet("Hoja1")
            ' The title in F2 is what the import stores as every guest's group.
            hoja.Cell(2, 6).Value = "FAMILIA PLANTILLA"
            ' Nineteen headers, one for each column from A.
            Dim cabecera = {"Reserva", "Habitación", "Nombre", "Apellido 1", "Apellido 2", "Tipo documento", "Documento", "Sexo", "País",
                            "Teléfono", "Email", "Fecha nacimiento", "Dirección", "CP", "Localidad", "Provincia", "IDESP", "Menor", "Parentesco"}
            For c = 0 To cabecera.Length - 1
                hoja.Cell(8, c + 1).Value = cabecera(c)
            Next
            For f = 0 To viajeros.Length - 1
                For c = 0 To viajeros(f).Length - 1
                    ' Nothing leaves a cell empty, and a row may be longer than the header. The
                    ' foreign rows have 21 values, so two land past the last header.
                    If viajeros(f)(c) IsNot Nothing Then hoja.Cell(9 + f, c + 1).Value = XLCellValue.FromObject(viajeros(f)(c))
                Next
            Next
            ' The template's table is drawn further down than the rows filled in.
            hoja.Range(8, 1, 30, 19).Style.Border.OutsideBorder = XLBorderStyleValues.Thin
            libro.SaveAs(fichero)
        End Using
    End Sub

    ''' <summary>The template without the table drawn below the guests, so the sheet's used range ends at the last one.</summary>
    Private Shared Sub PlantillaJusta(fichero As String, ParamArray viajeros()() As Object)
        Plantilla(fichero, viajeros)
        Using libro As New XLWorkbook(fichero)
            ' Everything from the row after the last guest down to row 40 is cleared. For three
            ' guests in rows 9 to 11, clearing starts at row 12. Rows of empty arrays count, so
            ' they stay inside the list as blank rows.
            libro.Worksheet(1).Range(9 + viajeros.Length, 1, 40, 19).Clear()
            libro.Save()
        End Using
    End Sub

    <Test>
    Public Sub ImportaLaPlantillaDeViajerosEspañolesYListaLasFilasConErrores()
        Dim id = Estancia("Olga Plantilla", #5/17/2049#, "156", "157")
        Dim viajero = Function(habitacion As Integer, nombre As String, dni As String) _
            New Object() {id, habitacion, nombre, "Plantilla", Nothing, "DNI", dni, "M", "ESP", "600999888", Nothing, #3/4/1975#,
                          "Calle Real 2", "41001", "Sevilla", "Sevilla", "XYZ123456", Nothing, Nothing}
        Dim carpeta = CarpetaVacia("plantilla")
        Dim fichero = IO.Path.Combine(carpeta, "Plantilla viajeros españa.xlsx")
        ' Quique is in row 11, and 55555555 mod 23 is 21, which needs K, so his A is wrong; the
        ' other two DNIs are valid.
        Plantilla(fichero, viajero(156, "Olga", "44444444A"), viajero(156, "Pablo", "77777777B"), viajero(157, "Quique", "55555555A"))
        Dim errores As IXLWorksheet = Nothing
        EnHuespedes("Olga Plantilla",
            Sub(a)
                a.FolderBrowserDialogasg.SelectedPath = carpeta
                ' ExcelMostrado returns the error sheet the import shows.
                errores = ExcelMostrado(Sub() Pulsar(a.Button2))
                Assert.That(Todo(), Does.Contain("En la linea 11 el DNI/NIE 55555555A no es correcto"))
                ' A single wrong row stops the whole import; nobody is placed.
                Assert.That(a.DataGridViewahhabconhuesp.Rows.Count, [Is].EqualTo(0))
                ' Corrected and imported again.
                Plantilla(fichero, viajero(156, "Olga", "44444444A"), viajero(156, "Pablo", "77777777B"), viajero(157, "Quique", "55555555K"))
                Pulsar(a.Button2)
                Assert.That(Todo(), Does.Contain("3 Huespedes importados"))
            End Sub, Aceptar, Aceptar)
        ' In the error sheet, TipError heads column A in row 7, the one error sits in row 8, and
        ' row 9 is empty.
        Assert.That(errores.Cell(7, 1).GetString(), [Is].EqualTo("TipError"))
        Assert.That(errores.Cell(8, 1).GetString(), [Is].EqualTo("En la linea 11 el DNI/NIE 55555555A no es correcto"))
        Assert.That(errores.Cell(9, 1).IsEmpty())
        Dim huespedes = Tabla("select USNOMBRE,USDNI,USGRUPO,USCODMUNIP,DONUMHABIACION,DODIAS from CLIENTES inner join DETALLEOCUPACION on DOIDCLIENTE = USID
            where DOIDRESERVA = @p0 order by USNOMBRE", id)
        ' Each guest gets the title as group, the same municipality code, the room of their row,
        ' and the stay's two days.
        Assert.That(huespedes.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)),
                    [Is].EqualTo({"OLGA|44444444A|FAMILIA PLANTILLA|41091|156|2", "PABLO|77777777B|FAMILIA PLANTILLA|41091|156|2", "QUIQUE|55555555K|FAMILIA PLANTILLA|41091|157|2"}))
    End Sub

    <Test>
    Public Sub ListaLosMasDeMilErroresDeUnaPlantillaGrande()
        Dim id = Estancia("Paco Grande", #5/2/2049#, "157")
        Dim carpeta = CarpetaVacia("plantilla-grande")
        Dim fichero = IO.Path.Combine(carpeta, "Plantilla viajeros españa.xlsx")
        ' 90 rows with only the reservation and the room give 12 errors each.
        Plantilla(fichero, Enumerable.Repeat(New Object() {id, 157}, 90).ToArray())
        EnHuespedes("Paco Grande",
            Sub(a)
                a.FolderBrowserDialogasg.SelectedPath = carpeta
                Pulsar(a.Button2)
                ' Finding row 98's error shows the list is not cut at a thousand.
                Assert.That(Todo(), Does.Contain("En la linea 98 falta el 1º apellido"))
            End Sub, Aceptar)
    End Sub

    <Test>
    Public Sub ImportaLaPlantillaDeViajerosExtranjeros()
        Dim id = Estancia("Rene Extranjero", #5/20/2049#, "256")
        Dim viajero = Function(nombre As String, pasaporte As String, sexo As String) _
            New Object() {id, 256, nombre, "Dupont", Nothing, "PAS", pasaporte, sexo, "Francia", "+33600111222", Nothing, #6/7/1988#,
                          "Rue de Lyon 3", "75012", "Paris", "Paris", Nothing, Nothing, Nothing, Nothing, "Francia"}
        Dim carpeta = CarpetaVacia("extranjeros")
        Dim fichero = IO.Path.Combine(carpeta, "Plantilla viajeros extranjeros.xlsx")
        ' Sophie's sex X in row 10 makes the first import fail.
        Plantilla(fichero, viajero("Rene", "FR1234567", "H"), viajero("Sophie", "FR7654321", "X"))
        EnHuespedes("Rene Extranjero",
            Sub(a)
                a.FolderBrowserDialogasg.SelectedPath = carpeta
                ' Button4 imports the foreign travellers' template, where Button2 imports the
                ' Spanish one.
                Pulsar(a.Button4)
                Assert.That(Todo(), Does.Contain("En la linea 10 el sexo X no es correcto"))
                Plantilla(fichero, viajero("Rene", "FR1234567", "H"), viajero("Sophie", "FR7654321", "M"))
                Pulsar(a.Button4)
                Assert.That(Nombres(a.DataGridViewahhabconhuesp), [Is].EqualTo({"RENE DUPONT", "SOPHIE DUPONT"}), Todo())
            End Sub, Aceptar, Aceptar)
        ' Francia is stored as FRA and the passport as type 4; H becomes 0 and M becomes 1.
        Assert.That(Tabla("select concat(USDNI, '|', USPAIS, '|', USTIPODOC, '|', USSEXO) from CLIENTES where USRESERVA = @p0 order by USNOMBRE", id).Rows.Cast(Of DataRow)().Select(Function(r) r(0)),
                    [Is].EqualTo({"FR1234567|FRA|4|0", "FR7654321|FRA|4|1"}))
    End Sub

    <Test>
    Public Sub ImportaHastaLaUltimaFilaYGuardaSexoDocumentoYParentescoComoLosAceptaLaValidacion()
        Dim id = Estancia("Tere Justa", #5/26/2049#, "156")
        Dim viajero = Function(nombre As String, tipo As String, dni As String, sexo As String, parentesco As String) _
            New Object() {id, 156, nombre, "Justa", Nothing, tipo, dni, sexo, "ESP", "600999888", Nothing, #3/4/1975#,
                          "Calle Real 2", "41001", "Sevilla", "Sevilla", "XYZ123456", Nothing, parentesco}
        Dim carpeta = CarpetaVacia("plantilla-justa")
        Dim fichero = IO.Path.Combine(carpeta, "Plantilla viajeros españa.xlsx")
        ' Tere's sex is lower-case. Ugo has a passport and Vecino as parentesco. Vera's DNI in row
        ' 11 is the only fault.
        PlantillaJusta(fichero, viajero("Tere", "DNI", "44444444A", "m", Nothing), viajero("Ugo", "Pasaporte", "YA1234567", "H", "Vecino"), viajero("Vera", "DNI", "55555555A", "M", Nothing))
        EnHuespedes("Tere Justa",
            Sub(a)
                a.FolderBrowserDialogasg.SelectedPath = carpeta
                Pulsar(a.Button2)
                Assert.That(Todo(), Does.Contain("En la linea 11 el DNI/NIE 55555555A no es correcto"))
                ' Two empty rows end the list: a guest written below them is neither checked nor imported.
                PlantillaJusta(fichero, viajero("Tere", "DNI", "44444444A", "m", Nothing), viajero("Ugo", "Pasaporte", "YA1234567", "H", "Vecino"), viajero("Vera", "DNI", "55555555K", "M", Nothing),
                               New Object() {}, New Object() {}, viajero("Xavi", "DNI", "12345678Z", "H", Nothing))
                ' Rows 12 and 13 are empty, so Xavi in row 14 is never read, and the count stays
                ' at 3.
                Pulsar(a.Button2)
                Assert.That(Todo(), Does.Contain("3 Huespedes importados"))
            End Sub, Aceptar, Aceptar)
        ' Lower-case m is stored as 1, Pasaporte as type 4, and Vecino in this template as 00.
        Assert.That(Tabla("select concat(USNOMBRE, '|', USSEXO, '|', USTIPODOC, '|', USPARENTESCO) from CLIENTES where USRESERVA = @p0 order by USNOMBRE", id).Rows.Cast(Of DataRow)().Select(Function(r) r(0)),
                    [Is].EqualTo({"TERE|1|2|00", "UGO|0|4|00", "VERA|1|2|00"}))
    End Sub

    <Test>
    Public Sub ImportaExtranjerosHastaLaUltimaFilaConSusMenoresYComprobandoPaisYParentesco()
        Dim id = Estancia("Rene Justo", #5/29/2049#, "256")
        ' A guest without a passport is a minor, marked S.
        Dim viajero = Function(nombre As String, pasaporte As String, sexo As String, pais As String, parentesco As String) _
            New Object() {id, 256, nombre, "Justo", Nothing, If(pasaporte Is Nothing, Nothing, "PAS"), pasaporte, sexo, pais, "+33600111222", Nothing, #6/7/1988#,
                          "Rue de Lyon 3", "75012", "Paris", "Paris", Nothing, If(pasaporte Is Nothing, "S", Nothing), parentesco, Nothing, "Francia"}
        Dim carpeta = CarpetaVacia("extranjeros-justa")
        Dim fichero = IO.Path.Combine(carpeta, "Plantilla viajeros extranjeros.xlsx")
        ' Sophie's Vecino in row 10 and Theo's country Narnia in row 13 are both rejected. In this
        ' template the parentesco is checked.
        PlantillaJusta(fichero, viajero("Rene", "FR1234567", "H", "Francia", Nothing), viajero("Sophie", "FR7654321", "m", "Francia", "Vecino"),
                       viajero("Lea", Nothing, "M", "Francia", "Hijo/a"), viajero("Max", Nothing, "H", "Francia", "Hijo/a"), viajero("Theo", "FR1112223", "H", "Narnia", Nothing))
        EnHuespedes("Rene Justo",
            Sub(a)
                a.FolderBrowserDialogasg.SelectedPath = carpeta
                Pulsar(a.Button4)
                Assert.That(Todo(), Does.Contain("En la linea 10 el parentesco Vecino no es correcto").And.Contain("En la linea 13 el pais Narnia no es correcto"))
                ' Two empty rows end the list: a guest written below them is neither checked nor imported.
                PlantillaJusta(fichero, viajero("Rene", "FR1234567", "H", "Francia", Nothing), viajero("Sophie", "FR7654321", "m", "Francia", "Cónyuge"),
                               viajero("Lea", Nothing, "M", "Francia", "Hijo/a"), viajero("Max", Nothing, "H", "Francia", "Hijo/a"), viajero("Theo", "FR1112223", "H", "Francia", Nothing),
                               New Object() {}, New Object() {}, viajero("Zoe", "FR5556667", "M", "Francia", Nothing))
                Pulsar(a.Button4)
                ' Five guests, the two minors among them. Zoe, below the two empty rows, is not
                ' counted.
                Assert.That(Todo(), Does.Contain("5 Huespedes importados"))
            End Sub, Aceptar, Aceptar)
        ' The left join would also list a guest left without a room; all five are expected in 256.
        ' Hijo/a is stored as HJ, Cónyuge as CY, and no parentesco as 00.
        Assert.That(Tabla("select concat(USNOMBRE, '|', USSEXO, '|', USPARENTESCO, '|', DONUMHABIACION) from CLIENTES left join DETALLEOCUPACION on DOIDCLIENTE = USID
            where USRESERVA = @p0 order by USNOMBRE", id).Rows.Cast(Of DataRow)().Select(Function(r) r(0)),
                    [Is].EqualTo({"LEA|1|HJ|256", "MAX|0|HJ|256", "RENE|0|00|256", "SOPHIE|1|CY|256", "THEO|0|00|256"}))
    End Sub
End Class
