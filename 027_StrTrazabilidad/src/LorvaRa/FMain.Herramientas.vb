' These are the main form's handlers for its tools menu and two toolbar buttons. Each handler
' opens a maintenance screen, a production or chart window, or a utility form. They all work
' through the shared `_ST` and `_Sesion` objects, and `BOffice` also uses the `_office` field.
' Most wrap their call in `Try` and pass any exception to `SW.Util.MostrarError`, so a failing
' screen reports the error and the main form keeps running. Windows given `MdiParent = Me` open
' inside the main window; the others open as separate or modal windows. The remittance email
' handler is the only multi-step flow: it reads a number, shows a review grid, asks for
' confirmation, queries again, sends one email per row and shows a summary.
Imports System.Math
Imports System.Timers
Imports SW
Imports SW.Util

Imports System.Data.OleDb
Imports NorsaNia
Imports PelvoTra
Imports System.Data.SqlClient
Imports StrMail
Imports StrExtensiones.Extensiones
Imports StrProduccion
Imports CalriRia
Imports DorraLor
Imports StrControles.CoreControles
Imports StrModbusTcp
Namespace LorvaRa
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    Private Sub TareasMenuItem_Click(sender As Object, e As EventArgs) Handles TareasMenuItem.Click
        Try
            ' Only administrators reach the task manager; for any other user the click does
            ' nothing and shows no message.
            If _ST.Core.Sistema.EsAdministrador Then
                _ST.Core.Conexion.Tareas_P.WinPantallaGestorTareas(True, "", Me)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ReglasFormatoGridsMenuItem_Click(sender As Object, e As EventArgs) Handles ReglasFormatoGridsMenuItem.Click
        Try
            _ST.Core.Herramientas.ReglasFormatoGrid.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub OrdenesCYEMenuItem_Click(sender As Object, e As EventArgs) Handles OrdenesCYEMenuItem.Click
        Try
            ' `FormProduccion` starts with the `Produccion` action and has no `MdiParent`, so it
            ' opens as a top-level window rather than inside the main form.
            Dim F = New FormProduccion(_ST.StrProduccion, StrProduccion.FormProduccion.AccionesInicio.Produccion)
            F.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub GraficoCYEMenuItem_Click(sender As Object, e As EventArgs) Handles GraficoCYEMenuItem.Click
        Try
            ' The chart is built from the session database, while the order and report windows
            ' take `_ST.StrProduccion`.
            Dim F = New FGraficoProduccion(_Sesion.Db)
            F.MdiParent = Me
            F.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ParteCYEMenuItem_Click(sender As Object, e As EventArgs) Handles ParteCYEMenuItem.Click
        Try

            Dim F = New FParteProduccion(_ST.StrProduccion)
            F.MdiParent = Me
            F.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FormulasMenuItem_Click(sender As Object, e As EventArgs) Handles FormulasMenuItem.Click
        Try

            ' Casting `Nothing` to `Form` selects the overload that takes a form, so the formula
            ' master opens with no owner window.
            _Sesion.MRP._Formulas.WinPantallaMaestro(CType(Nothing, System.Windows.Forms.Form))
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DalteTixMenuItem_Click(sender As Object, e As EventArgs) Handles DalteTixMenuItem.Click
        ' There is no `Try` here, so an exception from `Mostrar` is not routed through
        ' `MostrarError`.
        StrT.Utilidades.DalteTix.Mostrar(Me)
    End Sub

    Private Sub EnviarEmailDeTestMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarEmailDeTestMenuItem.Click
        Try

            ' The test email is sent only when `StrInputBox` returns `True`; cancelling skips both
            ' the send and any message.
            Dim Email = ""
            If StrInputBox("email del destinatario:", Email) Then
                ' The body is the current time in the `dd/MM/yyyy HH:mm:ss` pattern with a 24-hour
                ' clock, which tells repeated test emails apart.
                If _ST.Core.Utilidades.EnviarEmail(Email, "TEST desde LorvaRa", Format(Now, "dd/MM/yyyy HH:mm:ss")) Then
                    MsgBox("Se ha enviado un email de TEST a: " & Email)
                Else
                    MsgBox("Error enviando email de prueba a " & Email)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TransformacionMenuItem_Click(sender As Object, e As EventArgs) Handles TransformacionProcesosMenuItem.Click
        Try

            _ST.Core.Empresa.Produccion.Procesos.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TiposDeTransformacionMenuItem_Click(sender As Object, e As EventArgs) Handles TiposDeTransformacionMenuItem.Click
        Try
            _ST.Core.Empresa.Produccion.TiposTransformacion.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub EjecutarSqlMenuItem_Click(sender As Object, e As EventArgs) Handles EjecutarSqlMenuItem.Click
        ' There is no `Try`; the SQL window receives the session database, the shared log and this
        ' form as owner.
        DorraLor.__UtilidadesDB.__WPantalla_EjecutarSql(_Sesion.Db, _ST.Log, Me)
    End Sub

    Private Sub DiccionarioMenuItem_Click(sender As Object, e As EventArgs) Handles DiccionarioMenuItem.Click
        Try
            ' When the database has no dictionary object, the shared `__Diccionario` screen is
            ' shown for it instead; otherwise the instance held by `_Sesion.Db` shows itself.
            If _Sesion Is Nothing OrElse _Sesion.Db.Diccionario Is Nothing Then
                __Diccionario.__w_Mostrar(Nothing, Me, _Sesion.Db)
            Else
                _Sesion.Db.Diccionario.w_Mostrar(Me, _Sesion.Db)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub SqlPredefinidasMenuItem_Click(sender As Object, e As EventArgs) Handles SqlPredefinidasMenuItem.Click
        Try
            Dim FDatos As New FGrDatos
            ' Every row of `TB_SQL` is listed through the session database.
            Call FDatos.MostrarLista(_Sesion.Db, "SELECT * FROM TB_SQL")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub StrDbSchemaMenuItem_Click(sender As Object, e As EventArgs) Handles StrDbSchemaMenuItem.Click
        Try

            Dim F As New StrDbSchema.FMain
            ' The schema window is tagged `"StrDbSchema"` and hosted as a child of this window.
            F.Tag = "StrDbSchema"
            F.MdiParent = Me
            F.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub VisitasMenuItem_Click(sender As Object, e As EventArgs) Handles VisitasMenuItem.Click
        Try
            _ST.Core.Empresa.Visitas.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub StrExceleratorMenuItem_Click(sender As Object, e As EventArgs) Handles StrExceleratorMenuItem.Click
        Try
            ' A new `__Excelerator` is built on the core connection on each click.
            Dim maestro = New NorsaNia.__Excelerator(_ST.Core.Conexion)
            maestro.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub PartesDespieceMenuItem_Click(sender As Object, e As EventArgs)
        Try

            ' This opens the same production form as the orders item, but it starts with the
            ' `Proceso` action instead of `Produccion`.
            Dim F = New FormProduccion(_ST.StrProduccion, StrProduccion.FormProduccion.AccionesInicio.Proceso)
            F.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TiposDeRegistrosMenuItem_Click(sender As Object, e As EventArgs) Handles TiposDeRegistrosMenuItem.Click
        Try
            _ST.Core.Empresa.Produccion.TiposRegistros.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub EnvioCartaPagoEmailMenuItem_Click(sender As Object, e As EventArgs) Handles EnvioCartaPagoEmailMenuItem.Click

        ' `SNum` receives the typed remittance number, and the two counters feed the summary shown
        ' after the loop.
        Dim SNum = ""
        Dim Nenvios = 0
        Dim NnoEnviados = 0

        Try
            ' If the input box returns `False`, the process ends with a "Cancelado" message before
            ' anything is queried.
            If Not StrInputBox("Nº de remesa de pago", SNum, True, , , False, , True) Then
                SW.Util.DarMensaje("Cancelado")
                Exit Sub
            End If

            ' Any converted value of 0 or less is treated as a cancel, so only positive remittance
            ' numbers reach the query.
            Dim Num = SNum.A_Integer
            If Num <= 0 Then
                SW.Util.DarMensaje("Cancelado")
                Exit Sub
            End If

            Call MsgBox("COMPRUEBE QUE LAS CANTIDADES Y LOS EMAIL SEAN CORRECTOS: (Pulse Aceptar)")

            'Busco las facturas y el email del proveedor o del cliente.
            Dim SqlEfectos = "SELECT P.CODPRO,P.NOMPRO,CT.EMAIL,CT.TELEFONO1,CT.NOMBRE,COUNT(E.CODPRO) NUM_EFECTOS,SUM(E.IMPORTECOB) TOTAL,R.CODMON"
            ' `DOCPAG` codes `CNF`, `TR` and `P` are turned into readable names and all names are
            ' upper-cased; any other code passes through as stored.
            SqlEfectos &= ",UPPER(CASE E.DOCPAG WHEN 'CNF' THEN 'Confirming' WHEN 'TR' THEN 'Transferencia' WHEN 'P' THEN 'Pagaré' ELSE E.DOCPAG END) Doc"
            ' The loop later reads columns 0, 1, 2 and 4 by position (`CODPRO`, `NOMPRO`, `EMAIL`,
            ' `NOMBRE`), so the order of the `SELECT` list must be kept.
            SqlEfectos &= " From EfectosProveedores E"
            SqlEfectos &= " Join RemesasP R ON R.IdRemesa=E.PadreReme"
            SqlEfectos &= " Join PROVEED P ON P.CODPRO=E.CODPRO"
            SqlEfectos &= " Left JOIN CONTACTOS CT ON CT.CODIGO=P.IDORG"
            ' Both joins are `LEFT` joins and `C` is not used in `WHERE`, so the `TES` condition
            ' does not filter contacts. A supplier with two contacts therefore yields two rows and
            ' gets two send calls.
            SqlEfectos &= " Left JOIN __CARGOS C ON C.ID=CT.IDCARGO AND C.CODIGO='TES'"
            ' The remittance number is appended as an integer literal. For example, 125 produces
            ' `WHERE R.NUMDOC=125`.
            SqlEfectos &= " WHERE R.NUMDOC=" & Num.ToString
            ' Each row groups one supplier, currency, payment document type and contact, with
            ' `NUM_EFECTOS` and `TOTAL` summed over its items.
            SqlEfectos &= " GROUP BY P.CODPRO,P.NOMPRO,R.CODMON, E.DOCPAG,CT.EMAIL,CT.TELEFONO1, CT.NOMBRE"

            Dim DB As SW.__DB = Nothing
            ' `ConectarBBDD` supplies the database used for the grid and the send loop; if it
            ' fails, the process stops before anything is shown or sent.
            If Not ClNexus.ConectarBBDD(DB) Then
                MsgBox("Error conectando con a3")
                Exit Sub
            End If

            'Abro el grid para poder revisar los datos.
            Dim Db_ = New FGridLista(FGridLista.Accion.Listado, DB, SqlEfectos, "RemesaEmail", "Defecto", "LISTADO DE PROVEEDORES DE LA REMESA " & Num.ToString, True)
            Db_.ShowDialog()

            If MsgBox("¿Desea enviar los correos?", vbYesNo) <> vbYes Then
                SW.Util.DarMensaje("Cancelado")
                Exit Sub
            End If

            ' The query runs again after confirmation, so the emails follow the data at this
            ' moment rather than exactly what the grid showed.
            Dim dt = (DB.DataTable(SqlEfectos))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MsgBox("No hay efectos")
                Exit Sub
            End If

            Dim ListaMensajes = New FListaMensajes

            ' Each row makes one `EnviarEfectosEmail` call, which receives the shared
            ' `ListaMensajes`. Its `True` or `False` result decides which counter rises and which
            ' message is shown.
            For Each Rw As DataRow In dt.Rows
                Dim Codpro = Rw(0).ToString
                Dim NomPro = Rw(1).ToString
                Dim Email = Rw(2).ToString
                Dim NomContacto = Rw(4).ToString

                If ClNexus.EnviarEfectosEmail(Num, Codpro, Email, NomPro, NomContacto, ListaMensajes) Then
                    Nenvios += 1
                    SW.Util.DarMensaje("Enviado a " & Codpro)
                Else
                    NnoEnviados += 1
                    SW.Util.DarMensaje("**** NO ENVIADO A " & Codpro)
                End If
            Next

            ' The summary lines go after any lines added during sending, and the list is then
            ' shown modally.
            ListaMensajes.NuevaLinea(Nenvios.ToString & " documentos enviados")
            If NnoEnviados > 0 Then ListaMensajes.NuevaLinea(NnoEnviados.ToString & " no puedieron ser enviados")

            ListaMensajes.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub MotivosDevolucionMenuItem_Click(sender As Object, e As EventArgs) Handles MotivosDevolucionMenuItem.Click
        Try
            _ST.Core.Empresa.MotivosDevolucion.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TransformacionTiposPaletMenuItem_Click(sender As Object, e As EventArgs) Handles TransformacionTiposPaletMenuItem.Click

        ' There is no `Try`, so an exception here is not reported through `MostrarError`.
        _ST.Core.Empresa.ProduccionTiposPalet.WinPantallaMaestro(Me)

    End Sub

    Private Sub TransformacionProcesosMenuItem_Click(sender As Object, e As EventArgs) Handles TransformacionProcesosMenuItem.Click

    End Sub

    Private Sub CambiosVersionMenuItem_Click(sender As Object, e As EventArgs) Handles CambiosVersionMenuItem.Click
        __Core.__Utilidades.__W_www_Explorar("http://www.fabricante.example/cms/index.php/producto/historial-de-cambios")
    End Sub

    Private Sub ContratosVentaMenuItem_Click(sender As Object, e As EventArgs) Handles ContratosVentaMenuItem.Click
        ' Sales and purchase contracts share one master screen, split by the filter `EsCompra=0`
        ' or `EsCompra=1`.
        _ST.Core.Empresa.Contratos.WinPantallaMaestro(Me, "EsCompra=0")
    End Sub

    Private Sub ContratosCompraMenuItem_Click(sender As Object, e As EventArgs) Handles ContratosCompraMenuItem.Click
        _ST.Core.Empresa.Contratos.WinPantallaMaestro(Me, "EsCompra=1")
    End Sub

    Private Sub MostrarBuscadorMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarBuscadorMenuItem.Click
        Try
            ' When no session or core exists, the search screen is not opened and a message is
            ' shown instead.
            If _Sesion Is Nothing OrElse _ST.Core Is Nothing Then
                DarMensaje("Empresa no iniciada")
            Else
                _ST.Core.WinPantallaBuscador(Me)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub DiagramasMenuItem_Click(sender As Object, e As EventArgs) Handles DiagramasMenuItem.Click
        Try
            Dim F As System.Windows.Forms.Form = New StrDiagram.FrmDiagrama()
            F.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub StrTextMenuItem_Click(sender As Object, e As EventArgs) Handles StrTextMenuItem.Click
        Try
            Dim F As System.Windows.Forms.Form = New StrText.FrmStrText
            F.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub StrOfficeMenuItem_Click(sender As Object, e As EventArgs) Handles StrOfficeMenuItem.Click
        Try

            Dim F As System.Windows.Forms.Form = New StrOffice.FrmMain
            F.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub BOffice_Click(sender As Object, e As EventArgs) Handles BOffice.Click
        Try
            ' The `__Apps` panel is created on the first click, tied to the `BOffice` button, and
            ' reused on later clicks.
            If _office Is Nothing Then _office = New StrOffice.__Apps(BOffice)
            _office.MostrarPanel()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBuscar_Click(sender As Object, e As EventArgs) Handles BBuscar.Click
        Try
            _ST.Core.WinPantallaBuscador(Me)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GestionCambiosMenuItem_Click(sender As Object, e As EventArgs) Handles GestionCambiosMenuItem.Click
        Try
            ' Change management opens only when the connection provides it; otherwise the click
            ' does nothing.
            If _ST.Core.Conexion.GestionCambios IsNot Nothing Then

                ' A `GC_IdApp` value of 0 means no filter. For example, 7 gives the filter
                ' `IdApp=7`.
                Dim Idapp = _ST.Core.ParametroConfiguracion("GC_IdApp").A_Integer
                Dim Wh As String
                If Idapp = 0 Then Wh = "" Else Wh = "IdApp=" & Idapp.ToString

                _ST.Core.Conexion.GestionCambios.WinPantallaMaestro(Me, Wh)

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub GenerarExcelMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarExcelMenuItem.Click
        Try

            Dim Maestro = New __Excelerator(_ST.Core.Conexion)
            ' The Excel menus for "LorvaRa" are built under GenerarExcelMenuItem on each click.
            Maestro.CrearMenusExcelerator("LorvaRa", GenerarExcelMenuItem, True)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub GenerarHTMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarHtmlMenuItem.Click
        Try

            Dim Maestro = New __Html(_ST.Core.Conexion)
            ' The HTML menus for "LorvaRa" are built under GenerarHtmlMenuItem on each click.
            Maestro.CrearMenusHtml("LorvaRa", GenerarHtmlMenuItem, True)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub LotesMenuItem_Click(sender As Object, e As EventArgs) Handles LotesMenuItem.Click
        Try
            ' The lots master of the company's production data opens with this form as owner.
            _ST.Core.Empresa.Produccion.Lotes.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex)

        End Try
    End Sub

End Class
End Namespace
