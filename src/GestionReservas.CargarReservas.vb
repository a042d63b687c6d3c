' Builds a filtered search over hotel bookings from the form's search controls, loads up to fifty
' rows per query part into the bookings grid, and then recomputes each listed booking's RESPAGADO
' flag in the database. The search text becomes WHERE fragments that are pasted identically into
' every part of one large UNION ALL query, while the typed values are sent as SQL parameters. The
' grid columns are then set up by position, so the select lists and the column indices below must
' stay in the same order. After the grid is filled, the detail grid is recoloured and cleared, and
' a second pass runs two count queries and one UPDATE per shown booking.
Imports System.Data.SqlClient


Partial Public Class GestionReservas
    Inherits Form

    ''' <summary>
    ''' Reads the search controls, queries the bookings, sets up DataGridViewgrreservas and calls
    ''' PintaReservas, then marks each shown booking as paid or not paid. Every fragment it builds
    ''' is a string that is either empty or starts with a space, so the fragments can be joined with
    ''' spaces after WHERE in any combination.
    ''' </summary>
    Private Sub RellenaDatos()

        ' The wait cursor is set back to Default on the normal path and in each query's Catch.
        Cursor = Cursors.WaitCursor
        Dim textohabitaciones As String = ""
        Dim Wherevariableentrada As String = ""
        Dim wherevariablemedia As String = ""
        Dim wherevariablesalio As String = ""
        Dim wherevariablereserva As String = ""

        ' Base condition: the booking must end today or later. Mid takes the first ten characters
        ' of the current date converted to text under the current culture, which is the date part
        ' when the short date is ten characters long. The text is compared with RESFECHAfin, so
        ' SQL Server converts it using the session's date format.
        Dim where As String = " RESFECHAfin >= '" & Mid(Date.Now, 1, 10) & "'"

        ' With the checkbox unchecked, only rows with RESPAGADO = 'N' are kept. With it checked,
        ' the paid filter is dropped and the base condition is replaced by a fixed, earlier
        ' end-date bound, so older bookings are included too.
        If CheckBoxgrpendpago.Checked = False Then
            textohabitaciones = " AND RESPAGADO = 'N'"
        Else
            textohabitaciones = ""
            where = " RESFECHAfin >= '1/1/2022'"

        End If


        'Entrada
        If Len(MaskedTextBoxinibus.Text.Trim) > 4 Then
            ' The operator comes straight from the combo box text and the date from the @fechaini
            ' parameter. Clearing where makes this fragment the first condition after WHERE, which
            ' is why it has no leading "and". A masked date box counts as filled once its trimmed
            ' text is longer than four characters.
            Wherevariableentrada = " RESFECHAINI " & ComboBoxrtcontrolgr.Text.Trim & " @fechaini"
            where = ""
        End If

        'Salio
        If Len(MaskedTextBoxfinbus.Text.Trim) > 4 Then
            ' An empty where means an earlier date fragment already opened the condition list, so
            ' this one needs a leading "and". Otherwise this fragment replaces the base condition
            ' and becomes the first one. Example: if both entry and exit dates are given, the
            ' WHERE is " RESFECHAINI >= @fechaini  and RESFECHAfin <= @fechafin ..." with the
            ' operators taken from the combo boxes.
            If where = "" Then
                If Wherevariableentrada = "" Then
                    wherevariablesalio = " RESFECHAfin " & ComboBoxrtcontrolgrs.Text.Trim & " @fechafin"
                Else
                    wherevariablesalio = " and RESFECHAfin " & ComboBoxrtcontrolgrs.Text.Trim & " @fechafin"
                End If
            Else
                ' Here the exit-date fragment takes the place of the base end-date condition, so
                ' where is cleared to avoid two leading conditions with no "and" between them.
                wherevariablesalio = " RESFECHAfin " & ComboBoxrtcontrolgrs.Text.Trim & " @fechafin"
                where = ""
            End If
        End If

        'Estancia
        If Len(MaskedTextBoxCont.Text.Trim) > 4 Then
            ' The stay-date test keeps bookings whose start-to-end range contains @fechacont. It
            ' follows the same rule as the exit date: add "and" when a date fragment already
            ' leads, otherwise replace where.
            If where = "" Then
                If Wherevariableentrada = "" And wherevariablesalio = "" Then
                    wherevariablemedia = " @fechacont between RESFECHAINI and RESFECHAfin "
                Else
                    wherevariablemedia = " and @fechacont between RESFECHAINI and RESFECHAfin "
                End If
            Else
                wherevariablemedia = " @fechacont between RESFECHAINI and RESFECHAfin "
                where = ""
            End If
        End If


        'NOMBRE
        If TextBoxNomBus.Text.Trim <> "" Then
            ' The name filter matches anywhere inside the trimmed first name and both surnames
            ' joined by single spaces. Its leading "and" relies on where or a date fragment coming
            ' before it.
            wherevariablereserva = " and rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) like '%' + @nombre + '%'"
        End If

        Dim grresbusq As String = ""
        Dim grresbusqresres As String = ""
        ' An ID filter needs at least two characters. The detail-based query parts filter on
        ' DRESIDRESERVA, while the appended part, which has no detail join, filters on RESID with
        ' the same parameter.
        If Len(TextBoxgrresbus.Text.Trim) > 1 Then
            grresbusq = " and DRESIDRESERVA = @idreserva"
            grresbusqresres = " and RESID = @idreserva"
        End If


        Dim grHAB As String = ""
        ' The room filter also needs at least two characters and applies to DRESHABITACION, which
        ' only exists in the parts that join DETALLERESERVAS.
        If Len(TextBoxbushab.Text.Trim) > 1 Then
            grHAB = " and DRESHABITACION = @habitacion"
        End If

        'SI NO HAY CAMBIO, NO BUSCO POR FECHAS
        If wherevariablereserva = "" And Wherevariableentrada = "" And wherevariablesalio = "" And wherevariablemedia = "" And grHAB = "" And grresbusq = "" Then
            ' With no name, date, room or ID filter, the search defaults to bookings in stay
            ' today. The stay box is filled with today's date text so that @fechacont, bound later
            ' from that box, carries it. The paid checkbox does not count as a filter for this
            ' test.
            MaskedTextBoxCont.Text = Mid(Date.Now, 1, 10)
            wherevariablemedia = " @fechacont between RESFECHAINI and RESFECHAfin "
            where = ""
        End If

        ' Cancellation state is always filtered: the checkbox switches between RESESTADO 0 and
        ' RESESTADO 1, so the two sets are never shown together.
        Dim acacancel As String = " and RESESTADO = 0"
        If CheckBoxcdinvitaccancel.Checked = True Then
            acacancel = " and RESESTADO = 1"
        End If

        ' The connection is opened before the state check. The same connection object is used for
        ' the main query and, later, for the per-booking paid checks.
        Dim ConBD As New SqlConnection(LasVariables.CadenaConexionPrivaviaH)
        ConBD.Open()
        If ConBD.State = ConnectionState.Open Then

        Else
            MsgBox("No se ha podido conectar al servidor", vbCritical)
            Exit Sub
        End If


        ' consController holds four SELECTs joined by UNION ALL. Each one carries TOP 50 on its
        ' own, so the result can hold up to 200 rows, or 250 with the appended part. Each part
        ' gets the same WHERE fragments. The parts are: bookings with no invoice and at least one
        ' detail row with a room; invoiced bookings whose detail rows all have DRESPREFACTURADA =
        ' 3; bookings whose detail rows have no room at all; and invoiced bookings with some
        ' detail row not at 3, which show '?' as RESPAGADO.
        Dim consController As String

        ' Every part must return the same 45 columns in the same order, because UNION ALL matches
        ' columns by position and the grid is set up by index. DRESPAXREAL is the sum of
        ' DRESPAXREAL over one DRESFECHA group, taken by TOP 1 without ORDER BY, so SQL Server
        ' does not fix which date's sum is used. reservadas counts the distinct rooms, and salon
        ' counts DETALLESALONES rows with DSALESTADO = 0.
        consController = "SELECT  distinct top 50 RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,    " & vbNewLine &
                "        rtrim(USEMPRESA) as empresa,RESFECHAINI ,RESFECHAFIN ,RESPAX,(SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID) as CHK, " & vbNewLine &
                "        (select top 1 SUM( DRESPAXREAL) FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLERESERVAS] where DRESIDRESERVA = RESID" & vbNewLine &
                "        group by DRESFECHA) AS DRESPAXREAL,COUNT(distinct DRESHABITACION) as reservadas" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO    " & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,'' as nada,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,trim(USTELEFONOMOVIL) as USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION," & vbNewLine &
                "        isnull(RESTIPOPAGO,1) as RESTIPOPAGO,'' as pago,(SELECT count(*) as cantidad from DETALLESALONES WHERE  SALIDRESERVA = resid and DSALESTADO = 0 ) as salon" & vbNewLine &
                "        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   " & vbNewLine &
                "        inner join DETALLERESERVAS on DRESIDRESERVA = RESID     " & vbNewLine &
                "        inner join EMPLEADOS on RESEMPLEADO = EMID       " & vbNewLine &
                "        inner join CLIENTESRESERVA on USID = RESIDCLIENTE   " & vbNewLine &
                "        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    " & vbNewLine &
                "        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   " & vbNewLine &
                "        --inner join [HABITACIONES] on HATIPOHABITACION = DRESTIPOHAB and HAIDCAMA = DRESTIPOCAMA" & vbNewLine &
                "        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA" & vbNewLine &
                "        WHERE " & where & " " & Wherevariableentrada & " " & wherevariablesalio & " " & wherevariablemedia & " " & textohabitaciones & " " & wherevariablereserva & " " & grHAB & " " & grresbusq & " " & acacancel & " " & vbNewLine &
                "        and RESID not in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID)" & vbNewLine &
                "        and RESID in (select DRESIDRESERVA from DETALLERESERVAS where DRESIDRESERVA = RESID and DRESHABITACION is not null)" & vbNewLine &
                "        group by RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    " & vbNewLine &
                "        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO" & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION,RESTIPOPAGO" & vbNewLine &
                "" & vbNewLine &
                "        UNION ALL" & vbNewLine &
                "" & vbNewLine &
                "        SELECT distinct top 50 RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,    " & vbNewLine &
                "        rtrim(USEMPRESA) as empresa,RESFECHAINI ,RESFECHAFIN ,RESPAX,(SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID) as CHK, " & vbNewLine &
                "        (select top 1 SUM( DRESPAXREAL) FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLERESERVAS] where DRESIDRESERVA = RESID" & vbNewLine &
                "        group by DRESFECHA) AS DRESPAXREAL,COUNT(distinct DRESHABITACION) as reservadas" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO AS RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO    " & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,'' as nada,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,trim(USTELEFONOMOVIL) as USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION," & vbNewLine &
                "        isnull(RESTIPOPAGO,1) as RESTIPOPAGO ,'' as pago,(SELECT count(*) as cantidad from DETALLESALONES WHERE  SALIDRESERVA = resid and DSALESTADO = 0 ) as salon" & vbNewLine &
                "        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   " & vbNewLine &
                "        inner join DETALLERESERVAS on DRESIDRESERVA = RESID     " & vbNewLine &
                "        inner join EMPLEADOS on RESEMPLEADO = EMID       " & vbNewLine &
                "        inner join CLIENTESRESERVA on USID = RESIDCLIENTE   " & vbNewLine &
                "        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    " & vbNewLine &
                "        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   " & vbNewLine &
                "        inner join [HABITACIONES] on HATIPOHABITACION = DRESTIPOHAB and HAIDCAMA = DRESTIPOCAMA" & vbNewLine &
                "        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA" & vbNewLine &
                "        WHERE " & where & " " & Wherevariableentrada & " " & wherevariablesalio & " " & wherevariablemedia & " " & textohabitaciones & " " & wherevariablereserva & " " & grHAB & " " & grresbusq & " " & acacancel & "  --and RESCHECKOUT = 'S'" & vbNewLine &
                "        and RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID)" & vbNewLine &
                "		and RESID in (select DRESIDRESERVA from DETALLERESERVAS where DRESIDRESERVA = RESID and DRESPREFACTURADA = 3)" & vbNewLine &
                "        and RESID not in (select DRESIDRESERVA from DETALLERESERVAS where DRESIDRESERVA = RESID and DRESPREFACTURADA <> 3)" & vbNewLine &
                "        group by RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    " & vbNewLine &
                "        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO" & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION,RESTIPOPAGO" & vbNewLine &
                "" & vbNewLine &
                "        UNION ALL" & vbNewLine &
                "" & vbNewLine &
                "        SELECT distinct top 50 RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,    " & vbNewLine &
                "        rtrim(USEMPRESA) as empresa,RESFECHAINI ,RESFECHAFIN ,RESPAX,(SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID) as CHK, " & vbNewLine &
                "        (select top 1 SUM( DRESPAXREAL) FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLERESERVAS] where DRESIDRESERVA = RESID" & vbNewLine &
                "        group by DRESFECHA) AS DRESPAXREAL,COUNT(distinct DRESHABITACION) as reservadas" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO AS RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO    " & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,'' as nada,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,trim(USTELEFONOMOVIL) as USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION," & vbNewLine &
                "        isnull(RESTIPOPAGO,1) as RESTIPOPAGO,'' as pago,(SELECT count(*) as cantidad from DETALLESALONES WHERE  SALIDRESERVA = resid and DSALESTADO = 0 ) as salon" & vbNewLine &
                "        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   " & vbNewLine &
                "        inner join DETALLERESERVAS on DRESIDRESERVA = RESID     " & vbNewLine &
                "        inner join EMPLEADOS on RESEMPLEADO = EMID       " & vbNewLine &
                "        inner join CLIENTESRESERVA on USID = RESIDCLIENTE   " & vbNewLine &
                "        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    " & vbNewLine &
                "        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   " & vbNewLine &
                "        inner join [HABITACIONES] on HATIPOHABITACION = DRESTIPOHAB and HAIDCAMA = DRESTIPOCAMA" & vbNewLine &
                "        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA" & vbNewLine &
                "        WHERE " & where & " " & Wherevariableentrada & " " & wherevariablesalio & " " & wherevariablemedia & " " & textohabitaciones & " " & wherevariablereserva & " " & grHAB & " " & grresbusq & " " & acacancel & "  --and RESCHECKOUT = 'S'" & vbNewLine &
                "        and RESID in (select DRESIDRESERVA from DETALLERESERVAS where DRESIDRESERVA = RESID and DRESHABITACION is null)" & vbNewLine &
                "        and RESID not in (select DRESIDRESERVA from DETALLERESERVAS where DRESIDRESERVA = RESID and DRESHABITACION is not null)" & vbNewLine &
                "        group by RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    " & vbNewLine &
                "        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO" & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION,RESTIPOPAGO" & vbNewLine &
                "" & vbNewLine &
                "        UNION ALL" & vbNewLine &
                "" & vbNewLine &
                "        Select distinct top 50 RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,    " & vbNewLine &
                "        RTrim(USEMPRESA) As empresa,RESFECHAINI ,RESFECHAFIN ,RESPAX,(Select COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID) As CHK, " & vbNewLine &
                "        (select top 1 SUM( DRESPAXREAL) FROM [SHERCOGESTIONHOTEL].[dbo].[DETALLERESERVAS] where DRESIDRESERVA = RESID" & vbNewLine &
                "        group by DRESFECHA) AS DRESPAXREAL,COUNT(distinct DRESHABITACION) as reservadas" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,'?' AS RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO    " & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,'' as nada,resgrupo," & vbNewLine &
                "        RESFECHAFIN2, trim(USTELEFONOMOVIL) as USTELEFONOMOVIL, usemail, RESSINFACTURA, RESTARJETA, RESCADUCUDAD, RESCVC, RESIDTIPOCOMIDA, RESOBSERVAREST, RESOBSERVACOCINA, RESOBSERVAPISOS, RESOBSERVAMANT, RESPRECIOPENSION," & vbNewLine &
                "        isnull(RESTIPOPAGO,1) as RESTIPOPAGO,'' as pago,(SELECT count(*) as cantidad from DETALLESALONES WHERE  SALIDRESERVA = resid and DSALESTADO = 0 ) as salon" & vbNewLine &
                "        From SHERCOGESTIONHOTEL.dbo.RESERVAS   " & vbNewLine &
                "        inner Join DETALLERESERVAS on DRESIDRESERVA = RESID     " & vbNewLine &
                "        inner Join EMPLEADOS on RESEMPLEADO = EMID       " & vbNewLine &
                "        inner Join CLIENTESRESERVA on USID = RESIDCLIENTE   " & vbNewLine &
                "        inner Join TIPOPAGOS on RESIDFORMAPAGO = FPID    " & vbNewLine &
                "        inner Join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   " & vbNewLine &
                "        inner Join [HABITACIONES] on HATIPOHABITACION = DRESTIPOHAB And HAIDCAMA = DRESTIPOCAMA" & vbNewLine &
                "        inner Join TIPOPROCEDENCIA on prid = RESPROCEDENCIA" & vbNewLine &
                "        WHERE " & where & " " & Wherevariableentrada & " " & wherevariablesalio & " " & wherevariablemedia & " " & textohabitaciones & " " & wherevariablereserva & " " & grHAB & " " & grresbusq & " " & acacancel & " " & vbNewLine &
                "        And RESID in (select FACIDRESERVA from FACTURAS where FACIDRESERVA = RESID)" & vbNewLine &
                "		And RESID in (select DRESIDRESERVA from DETALLERESERVAS where DRESIDRESERVA = RESID and DRESPREFACTURADA <> 3 )" & vbNewLine &
                "        group by RESID, USDNI, RTrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    " & vbNewLine &
                "        RTrim(USEMPRESA), RESFECHAINI, RESFECHAFIN, RESPAX" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO" & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo," & vbNewLine &
                "        RESFECHAFIN2, USTELEFONOMOVIL, usemail, RESSINFACTURA, RESTARJETA, RESCADUCUDAD, RESCVC, RESIDTIPOCOMIDA, RESOBSERVAREST, RESOBSERVACOCINA, RESOBSERVAPISOS, RESOBSERVAMANT, RESPRECIOPENSION,RESTIPOPAGO"


        ' This extra part lists bookings that have no DETALLERESERVAS rows at all. It fills
        ' DRESPAXREAL and reservadas with zeros, since there are no detail rows to count, and uses
        ' grresbusqresres so the ID filter works without the detail join. Its ORDER BY RESID desc
        ' is the last clause, so it orders the whole union.
        Dim Masconsulta As String = " union all" & vbNewLine &
                "" & vbNewLine &
                "        SELECT distinct top 50 RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) as nombre,    " & vbNewLine &
                "        rtrim(USEMPRESA) as empresa,RESFECHAINI ,RESFECHAFIN ,RESPAX,(SELECT COUNT(*) from DETALLEOCUPACION where DOIDRESERVA = RESID) as CHK, " & vbNewLine &
                "        '0' AS DRESPAXREAL,0 as reservadas" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO    " & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,'' as nada,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,trim(USTELEFONOMOVIL) as USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION," & vbNewLine &
                "        isnull(RESTIPOPAGO,1) as RESTIPOPAGO,'' as pago,(SELECT count(*) as cantidad from DETALLESALONES WHERE  SALIDRESERVA = resid and DSALESTADO = 0 ) as salon" & vbNewLine &
                "        FROM SHERCOGESTIONHOTEL.dbo.RESERVAS   " & vbNewLine &
                "        inner join EMPLEADOS on RESEMPLEADO = EMID       " & vbNewLine &
                "        inner join CLIENTESRESERVA on USID = RESIDCLIENTE   " & vbNewLine &
                "        inner join TIPOPAGOS on RESIDFORMAPAGO = FPID    " & vbNewLine &
                "        inner join TIPOCOMIDA on RESIDTIPOCOMIDA = TCOID   " & vbNewLine &
                "        inner join TIPOPROCEDENCIA on prid = RESPROCEDENCIA" & vbNewLine &
                "        WHERE " & where & " " & Wherevariableentrada & " " & wherevariablesalio & " " & wherevariablemedia & " " & textohabitaciones & " " & wherevariablereserva & " " & grHAB & " " & grresbusqresres & " " & acacancel & " " & vbNewLine &
                "		and RESID not in (select DRESIDRESERVA from DETALLERESERVAS  where DRESIDRESERVA = RESID)" & vbNewLine &
                "        group by RESID,USDNI,rtrim(USNOMBRE) + ' ' + rtrim(USAPELLIDO1) + ' ' + rtrim(USAPELLIDO2) ,    " & vbNewLine &
                "        rtrim(USEMPRESA) ,RESFECHAINI ,RESFECHAFIN ,RESPAX" & vbNewLine &
                "        ,RESFECHARESERVA,RESOBSERVACION,RESPAGADO,RESCHECKOUT,FPNOMBRE,RESFECHAPAGO,RESTOTALPAGADOef,EMUSUARIO" & vbNewLine &
                "        ,TCONOMBRE,RESPICNIC,RESCONPRECIOGRUPO,RESPRECIOGRUPO,RESFACNUM,RESTOTALPAGADOTRJ,RESTOTALPAGADOTRANS,usid,PRNOMBRE,resgrupo," & vbNewLine &
                "        RESFECHAFIN2,USTELEFONOMOVIL,usemail,RESSINFACTURA,RESTARJETA,RESCADUCUDAD,RESCVC,RESIDTIPOCOMIDA,RESOBSERVAREST,RESOBSERVACOCINA,RESOBSERVAPISOS,RESOBSERVAMANT,RESPRECIOPENSION,RESTIPOPAGO" & vbNewLine &
                "       " & vbNewLine &
                "        ORDER BY RESID desc"
        ' The extra part is added only when the room box is empty, because grHAB refers to
        ' DRESHABITACION, which this part does not join. A one-character room entry adds no room
        ' filter and still leaves this part out, and without this part the union has no ORDER BY.
        If Len(TextBoxbushab.Text.Trim) = 0 Then

            consController = consController & Masconsulta

        End If

        ' All six parameters are bound every time, even when the SQL text does not reference some
        ' of them. This lets any combination of fragments find its placeholders.
        Dim ComandoX As New SqlCommand(consController, ConBD)
        ' AddWithValue sends the trimmed box text as strings, so SQL Server converts the date
        ' texts to dates under the session's date format when it compares them with the date
        ' columns.
        ComandoX.Parameters.AddWithValue("@fechaini", MaskedTextBoxinibus.Text.Trim)
        ComandoX.Parameters.AddWithValue("@fechafin", MaskedTextBoxfinbus.Text.Trim)
        ComandoX.Parameters.AddWithValue("@fechacont", MaskedTextBoxCont.Text.Trim)
        ComandoX.Parameters.AddWithValue("@nombre", TextBoxNomBus.Text.Trim)
        ComandoX.Parameters.AddWithValue("@idreserva", TextBoxgrresbus.Text.Trim)
        ComandoX.Parameters.AddWithValue("@habitacion", TextBoxbushab.Text.Trim)
        ' The adapter opens no connection of its own here, because ConBD is already open when Fill
        ' runs.
        Dim DaX As New SqlDataAdapter(ComandoX)
        Dim dt As New DataTable

        ' The command timeout is raised to 100 seconds because the union runs several correlated
        ' subqueries per booking.
        ComandoX.CommandTimeout = 100
        Try
            ' On failure the user sees the server message, the connection is closed and the method
            ' ends before the grid or the paid flags are touched.
            DaX.Fill(dt)
        Catch ex As Exception
            MsgBox("No se ha podido obtenerlas reservas" & vbLf & ex.Message, vbCritical)
            ConBD.Close()
            Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The grid gets word wrap and alternating light gray and white rows before it is bound to
        ' the new table.
        DataGridViewgrreservas.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]

        'This enables word wrap on all cells
        'Now to set the alternating row colors:

        Me.DataGridViewgrreservas.RowsDefaultCellStyle.BackColor = Color.LightGray
        Me.DataGridViewgrreservas.AlternatingRowsDefaultCellStyle.BackColor = Color.White

        ' Binding a new DataTable makes the grid regenerate its columns, so the header and width
        ' settings below must be applied again after each search.
        DataGridViewgrreservas.DataSource = dt


        ' Columns are addressed by position in the select list: 0 RESID, 1 USDNI, 2 the joined
        ' name, 3 the company, 4 and 5 the start and end dates.
        DataGridViewgrreservas.Columns.Item(0).HeaderText = "ID"
        DataGridViewgrreservas.Columns.Item(0).Width = 35

        DataGridViewgrreservas.Columns.Item(1).HeaderText = "CIF/NIF"
        DataGridViewgrreservas.Columns.Item(1).Width = 70

        DataGridViewgrreservas.Columns.Item(2).HeaderText = "Nombre"
        DataGridViewgrreservas.Columns.Item(2).Width = 250

        DataGridViewgrreservas.Columns.Item(3).HeaderText = "Empresa"
        DataGridViewgrreservas.Columns.Item(3).Width = 150

        DataGridViewgrreservas.Columns.Item(4).HeaderText = "Entrada"
        DataGridViewgrreservas.Columns.Item(4).Width = 70

        DataGridViewgrreservas.Columns.Item(5).HeaderText = "Salida"
        DataGridViewgrreservas.Columns.Item(5).Width = 70


        ' 6 is RESPAX, 7 is CHK (the number of DETALLEOCUPACION rows), 8 is DRESPAXREAL and 9 is
        ' the distinct room count.
        DataGridViewgrreservas.Columns.Item(6).HeaderText = "Rs"
        DataGridViewgrreservas.Columns.Item(6).Width = 25

        DataGridViewgrreservas.Columns.Item(7).HeaderText = "CH"
        DataGridViewgrreservas.Columns.Item(7).Width = 25

        DataGridViewgrreservas.Columns.Item(8).HeaderText = "Rl"
        DataGridViewgrreservas.Columns.Item(8).Width = 25

        DataGridViewgrreservas.Columns.Item(9).HeaderText = "Hb"
        DataGridViewgrreservas.Columns.Item(9).Width = 25

        DataGridViewgrreservas.Columns.Item(10).HeaderText = "Reservado"
        DataGridViewgrreservas.Columns.Item(10).Width = 70

        DataGridViewgrreservas.Columns.Item(11).HeaderText = "Observación"
        DataGridViewgrreservas.Columns.Item(11).Width = 300

        ' 12 is RESPAGADO, which is 'S', 'N', or '?' for rows from the fourth query part, and 13
        ' is RESCHECKOUT.
        DataGridViewgrreservas.Columns.Item(12).HeaderText = "Pag"
        DataGridViewgrreservas.Columns.Item(12).Width = 30

        DataGridViewgrreservas.Columns.Item(13).HeaderText = "OUT"
        DataGridViewgrreservas.Columns.Item(13).Width = 30
        ' 14 to 16 hold the payment method name, payment date and cash total. They stay in the
        ' table but are hidden.
        DataGridViewgrreservas.Columns.Item(14).Visible = False
        DataGridViewgrreservas.Columns.Item(15).Visible = False
        DataGridViewgrreservas.Columns.Item(16).Visible = False
        ' 17 is EMUSUARIO and 18 is TCONOMBRE. Columns 19 to 25 are the picnic flag, group price
        ' fields, invoice number, card and transfer totals, and usid.
        DataGridViewgrreservas.Columns.Item(17).HeaderText = "Empleado"
        DataGridViewgrreservas.Columns.Item(17).Width = 120
        DataGridViewgrreservas.Columns.Item(18).HeaderText = "Régimen"
        DataGridViewgrreservas.Columns.Item(18).Width = 120
        DataGridViewgrreservas.Columns.Item(19).Visible = False
        DataGridViewgrreservas.Columns.Item(20).Visible = False
        DataGridViewgrreservas.Columns.Item(21).Visible = False
        DataGridViewgrreservas.Columns.Item(22).Visible = False
        DataGridViewgrreservas.Columns.Item(23).Visible = False
        DataGridViewgrreservas.Columns.Item(24).Visible = False
        DataGridViewgrreservas.Columns.Item(25).Visible = False
        ' 26 is PRNOMBRE, 27 is the empty nada column, 28 is resgrupo and 29 is RESFECHAFIN2.
        DataGridViewgrreservas.Columns.Item(26).HeaderText = "Procedencia"
        DataGridViewgrreservas.Columns.Item(26).Width = 100

        DataGridViewgrreservas.Columns.Item(27).Visible = False
        DataGridViewgrreservas.Columns.Item(28).HeaderText = "Grupo"
        DataGridViewgrreservas.Columns.Item(28).Width = 150

        DataGridViewgrreservas.Columns.Item(29).Visible = False

        ' 30 is the trimmed mobile phone and 31 is usemail.
        DataGridViewgrreservas.Columns.Item(30).HeaderText = "Teléfono"
        DataGridViewgrreservas.Columns.Item(30).Width = 100
        DataGridViewgrreservas.Columns.Item(31).HeaderText = "Correo"
        DataGridViewgrreservas.Columns.Item(31).Width = 150


        ' Columns 32 to 42 hold the billing, card, meal type, department notes, board price and
        ' RESTIPOPAGO fields. They are hidden but still available in the bound rows.
        DataGridViewgrreservas.Columns.Item(32).Visible = False
        DataGridViewgrreservas.Columns.Item(33).Visible = False
        DataGridViewgrreservas.Columns.Item(34).Visible = False
        DataGridViewgrreservas.Columns.Item(35).Visible = False
        DataGridViewgrreservas.Columns.Item(36).Visible = False
        DataGridViewgrreservas.Columns.Item(37).Visible = False
        DataGridViewgrreservas.Columns.Item(38).Visible = False
        DataGridViewgrreservas.Columns.Item(39).Visible = False
        DataGridViewgrreservas.Columns.Item(40).Visible = False
        DataGridViewgrreservas.Columns.Item(41).Visible = False
        DataGridViewgrreservas.Columns.Item(42).Visible = False
        ' 43 is the empty pago column, shown under this header. Column 44, salon, is left with the
        ' grid's generated settings.
        DataGridViewgrreservas.Columns.Item(43).HeaderText = "Pago Previsto"
        DataGridViewgrreservas.Columns.Item(43).Width = 120

        DataGridViewgrreservas.Columns.Item(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservas.Columns.Item(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewgrreservas.Columns.Item(30).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' PintaReservas runs on the rows as they were loaded, before the paid flags are recomputed
        ' further down.
        PintaReservas()


        ' The detail grid is coloured by whether the key was handed over: 'S' marks four cells
        ' light green, and anything else marks them light gray.
        For Each Dato As DataGridViewRow In DataGridViewgrdetalle.Rows
            ' A null value is replaced by "N" first, so the "S" comparison below never meets
            ' DBNull.
            If Dato.Cells("DRESLLAVEENTREGADA").Value Is DBNull.Value Then
                Dato.Cells("DRESLLAVEENTREGADA").Value = "N"
            End If

            If Dato.Cells("DRESLLAVEENTREGADA").Value = "S" Then
                Dato.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGreen
                Dato.Cells("DONUMHABIACION").Style.BackColor = Color.LightGreen
                Dato.Cells("nombre").Style.BackColor = Color.LightGreen
                Dato.Cells("usdni").Style.BackColor = Color.LightGreen
            Else
                Dato.Cells("DRESLLAVEENTREGADA").Style.BackColor = Color.LightGray
                Dato.Cells("DONUMHABIACION").Style.BackColor = Color.LightGray
                Dato.Cells("nombre").Style.BackColor = Color.LightGray
                Dato.Cells("usdni").Style.BackColor = Color.LightGray
            End If
        Next

        ' The detail grid's table is emptied, with dtLimpia holding its DataSource, so that no
        ' details from an earlier booking stay visible after a new search. Nothing is cleared when
        ' it has no DataSource.
        dtLimpia = DataGridViewgrdetalle.DataSource

        If dtLimpia IsNot Nothing Then
            dtLimpia.Rows.Clear()
        End If
        ' The name and ID boxes are emptied after the search, so the next search does not reuse
        ' them. The date and room boxes keep their text.
        Labeldrtotal.Text = "0"
        ConBD.Close()
        TextBoxNomBus.Text = ""
        TextBoxgrresbus.Text = ""

        ' Second pass: for each booking now shown, the paid flag in RESERVAS is recomputed from
        ' its occupancy and extras rows. RESID is read from the bound column of that name.
        For Each fila As DataGridViewRow In Me.DataGridViewgrreservas.Rows
            Dim RESID = fila.Cells("RESID").Value
            ' This query collects the occupancy rows and extras of the booking whose prefacturada
            ' value is 3. UNION ALL keeps duplicates, so the row count is the total of both
            ' tables.
            Dim Texto2 = "select DOIDRESERVA from DETALLEOCUPACION where DOIDRESERVA = @resid and DOPPREFACTURADA = 3" & vbNewLine &
            "            " & vbNewLine &
            "		                    union all" & vbNewLine &
            "" & vbNewLine &
            "		                    select ARRESERVA FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA" & vbNewLine &
            "                            where ARRESERVA = @resid AND ARPREFACTURADA = 3"
            Dim Comando = New SqlCommand(Texto2, ConBD)
            Comando.Parameters.AddWithValue("@resid", RESID)
            Dim Da As New SqlDataAdapter(Comando)
            Dim Dt2 As New DataTable
            Comando.CommandTimeout = 100
            Try
                Da.Fill(Dt2)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar que esta todo pagado" & vbLf & ex.Message, vbCritical)
                Cursor = Cursors.Default
                Exit Sub
            End Try

            ' Same union without the value filter, giving the total number of occupancy and extras
            ' rows for the booking. Example: two occupancies at 3 plus one extra at another value
            ' gives Dt2 = 2 and Dt3 = 3, so the booking gets 'N'.
            Dim Texto3 = "select DOIDRESERVA from DETALLEOCUPACION where DOIDRESERVA = @resid" & vbNewLine &
            "		                    union all" & vbNewLine &
            "		                    select ARRESERVA FROM SHERCOGESTIONHOTEL.dbo.EXTRASRESERVA" & vbNewLine &
            "                            where ARRESERVA = @resid"
            Dim Comando3 = New SqlCommand(Texto3, ConBD)
            Comando3.Parameters.AddWithValue("@resid", RESID)
            Dim Da3 As New SqlDataAdapter(Comando3)
            Dim Dt3 As New DataTable
            Comando3.CommandTimeout = 100
            Try
                Da3.Fill(Dt3)
            Catch ex As Exception
                MsgBox("No se ha podido comprobar si hay habitaciones en la reserva" & vbLf & ex.Message, vbCritical)
                Cursor = Cursors.Default
                Exit Sub
            End Try
            ' Dt2 holds the occupancies and extras at state 3 and Dt3 all of them for the same
            ' booking, so the booking is set to 'S' only when there is at least one and every one
            ' is at state 3. Otherwise it is set to 'N'.
            If Dt2.Rows.Count = Dt3.Rows.Count And Dt3.Rows.Count > 0 Then

                ' The UPDATE is run through SqlDataAdapter.Fill, which executes the command.
                ' Because it returns no result set, Dt4 stays empty.
                Dim Texto4 = "update reservas set RESPAGADO = 'S' where resid = @resid"
                Dim Comando4 = New SqlCommand(Texto4, ConBD)
                Comando4.Parameters.AddWithValue("@resid", RESID)
                Dim Da4 As New SqlDataAdapter(Comando4)
                Dim Dt4 As New DataTable
                Comando4.CommandTimeout = 100
                Try
                    Da4.Fill(Dt4)
                Catch ex As Exception
                    ' An error here stops the loop, so bookings after this one keep the flag they
                    ' had before.
                    MsgBox("No se ha podido poner la reserva en pagado" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try
            Else

                ' This covers both partly settled bookings and bookings with no occupancy or
                ' extras rows, where Dt3 is 0. Either way the flag is set back to 'N'.
                Dim Texto4 = "update reservas set RESPAGADO = 'N' where resid = @resid"
                Dim Comando4 = New SqlCommand(Texto4, ConBD)
                Comando4.Parameters.AddWithValue("@resid", RESID)
                Dim Da4 As New SqlDataAdapter(Comando4)
                Dim Dt4 As New DataTable
                Comando4.CommandTimeout = 100
                Try
                    Da4.Fill(Dt4)
                Catch ex As Exception
                    MsgBox("No se ha podido poner la reserva en pagado" & vbLf & ex.Message, vbCritical)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If
        Next

        ' The grid is not reloaded after these updates, so the Pag column shows the values read
        ' before this pass until the next search.
        ConBD.Close()
        Cursor = Cursors.Default

    End Sub


End Class
