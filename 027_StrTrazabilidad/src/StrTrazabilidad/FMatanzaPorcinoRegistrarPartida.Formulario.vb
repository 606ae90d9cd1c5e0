' Lets the user create or edit one pig-slaughter planning line in TB_MATANZA_PLANIF and manage its
' detail rows in TB_MATANZA_PLANIFL. The caller sets z_Proveedor, z_Fecha and z_Linea before
' showing the form, and that key drives loading, the details grid and detail deletes. Load fills
' the boxes from the stored row, and Aceptar writes them back with an UPDATE, falling back to an
' INSERT. Printing reads the key from the text boxes instead, and reuses the printer settings kept
' in _PSetting.
Namespace StrTrazabilidad
Partial Public Class FMatanzaPorcinoRegistrarPartida
    Inherits System.Windows.Forms.Form

    Private _Eventos As New SW.Form.__Eventos

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The standard dispose pattern: managed components are released only when disposing is
        ' true, not when a finalizer runs.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ' The planning line of a supplier on a day (TB_MATANZA_PLANIF): a new one (no supplier given),
    ' or the one of z_Proveedor, z_Fecha and z_Linea; with z_SoloRegistro only its lot is registered.
    Private Sub FMatanzaPorcinoRegistrarPartida_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' This makes the form see keystrokes before the focused control, so the F3 handler
            ' below works from any field.
            KeyPreview = True
            _ClEvTTte = New CalriRia.__Core.__Empresa.__Terceros.__EventosTercero(_ST.Core)
            _ClEvTTte.AsignarEventos(True, "P", BTteTipo, LTteTipo, BTteCodigo, TTteCodigo, BTteCentro, TTteCentro, Nothing, LTteTipoNombre, LTteCodigoNombre, LTteCentroNombre, Nothing, Nothing, Nothing)
            CoTipoCompra.Items.AddRange({"VIVO", "CANAL"})
            ' The "d" short-date format is the text that IsDate and CDate parse back in Aceptar
            ' and in printing.
            TFecha.Text = Format(If(z_Proveedor = "", _ST.Core.Fecha, z_Fecha), "d")
            If z_Proveedor = "" Then Return
            TTercero.Text = z_Proveedor
            TLinea.Text = z_Linea.ToString
            ' z_Fecha.Date drops any time part, matching the date-only value that Aceptar stores.
            Dim r = ConsultaDT(_Sesion.Db, "SELECT * FROM TB_MATANZA_PLANIF WHERE PROVEEDOR=@p0 AND FECHA=@p1 AND LINEA=@p2", z_Proveedor, z_Fecha.Date, z_Linea)
            ' With no stored row, only the key boxes are filled, and saving will insert a row
            ' under that key.
            If r.Rows.Count = 0 Then Return
            Dim v = r.Rows(0)
            ' Concatenating with "" turns a DBNull column into an empty string instead of throwing
            ' on assignment.
            TTipoMat.Text = v("TipoMat") & "" : TUds.Text = v("N_UDS") & "" : CoTipoCompra.Text = v("TIPO_COMPRA") & ""
            TPrecioVivo.Text = v("PRECIO_VIVO") & "" : TPrecioCanal.Text = v("PRECIO_CANAL") & "" : TPorcDescuento.Text = v("P_DTO") & ""
            ChTransporte.Checked = SL.__DB.__A_Boolean(v("CH_TRANSPORTE")) : TTteCodigo.Text = v("COD_TRANSPORT") & "" : TImporteTte.Text = v("TTE_BASE_EUR") & ""
            TPartida.Text = v("partida") & "" : TUdsEvdebex.Text = v("N_UDS_EVDEBEX") & "" : TGuia.Text = v("Guia") & "" : TExplotacion.Text = v("EXPLOTACION") & ""
            ChCompra.Checked = SL.__DB.__A_Boolean(v("EsCompra")) : ChMaquila.Checked = SL.__DB.__A_Boolean(v("EsMaquila"))
            GrPlanificacion.Enabled = Not z_SoloRegistro
            GrValoracion.Enabled = Not z_SoloRegistro
            ' The key boxes are locked for an existing line, because the UPDATE in Aceptar finds
            ' its row through them; editing them would save to a different row.
            GrDatosPrincipales.Enabled = False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FMatanzaPorcinoRegistrarPartida_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 behaves like Aceptar; passing Nothing is harmless because that handler never reads
        ' sender.
        If e.KeyCode = Keys.F3 Then TSB_Aceptar_Click(Nothing, Nothing)
    End Sub

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Close()
    End Sub

    Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha.Click
        SW.Util.MostrarCalendario(TFecha, "")
    End Sub

    Private Sub BProveedor_Click(sender As Object, e As EventArgs) Handles BProveedor.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub

    Private Sub BTipoMat_Click(sender As Object, e As EventArgs) Handles BTipoMat.Click
        _Sesion.Matanza.Tipos.WinPantallaSeleccionar(TTipoMat, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    ' The planning line in the format of TST_FormatoImpresion, printed by Planificacion.Imprimir.
    Private Sub ImprimirMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirMenuItem.Click, VistaPreviaMenuItem.Click
        Try
            ' One handler serves both menu items, and sender decides preview versus print. CDate
            ' throws on an invalid date, and the Catch reports it.
            ClMatanzaPorcino.Planificacion.Imprimir(TTercero.Text.Trim, CDate(TFecha.Text).Date, SL.__DB.__A_Integer(TLinea.Text), TST_FormatoImpresion.Text, sender Is VistaPreviaMenuItem, _PSetting)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' A detail of the saved line (TB_MATANZA_PLANIFL) in FMatanzaPorcinoPlanifDetalle.
    Private Sub TSB_DetalleNuevo_Click(sender As Object, e As EventArgs) Handles TSB_DetalleNuevo.Click
        ' Details are keyed by z_Proveedor, z_Fecha and z_Linea, which are empty for a line opened
        ' as new.
        If z_Proveedor = "" Then MsgBox("Grabe antes la partida") : Return
        ' z_Detalle 0, instead of a grid row's number, is what separates Nuevo from Editar.
        Dim F As New FMatanzaPorcinoPlanifDetalle With {.z_Proveedor = z_Proveedor, .z_Fecha = z_Fecha, .z_Linea = z_Linea, .z_Detalle = 0}
        ' The list is reloaded only when the detail dialog ends with OK.
        If F.ShowDialog() = DialogResult.OK Then TSB_DetalleRehacerLista_Click(Nothing, Nothing)
    End Sub

    ' The details of the saved line (TB_MATANZA_PLANIFL) in the Líneas tab, with the layout the grid kept.
    Private Sub TSB_DetalleRehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_DetalleRehacerLista.Click
        Try
            ' A fresh DataSet is built on each call, so the grid rebinds to the current rows only.
            _DsLineas = New DataSet
            ' Detalle must stay the first column, because Editar and Borrar read the detail number
            ' from Cells(0).
            _DsLineas.Tables.Add(ConsultaDT(_Sesion.Db, "SELECT DETALLE Detalle,TERCERO Tercero,CENTRO Centro,GUIA Guia,REMO Remo,UDS_PREV UdsPrev,UDS_REAL UdsReal" &
                                            " FROM TB_MATANZA_PLANIFL WHERE PROVEEDOR=@p0 AND FECHA=@p1 AND LINEA=@p2 ORDER BY DETALLE", z_Proveedor, z_Fecha.Date, z_Linea))
            StrGrLineas.StrGr.DataSource = _DsLineas.Tables(0)
            ' The layout is read after binding, so it applies to the columns just created.
            StrGrLineas.LeerLayout("")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_DetalleCopiar_Click(sender As Object, e As EventArgs) Handles TSB_DetalleCopiar.Click
        StrGrLineas.CopiarListado()
    End Sub

    ' The detail of the row in view, in FMatanzaPorcinoPlanifDetalle as Nuevo opens it.
    Private Sub TSB_DetalleEditar_Click(sender As Object, e As EventArgs) Handles TSB_DetalleEditar.Click
        If StrGrLineas.CurrentRow Is Nothing Then MsgBox("Seleccione registro") : Return
        Dim F As New FMatanzaPorcinoPlanifDetalle With {.z_Proveedor = z_Proveedor, .z_Fecha = z_Fecha, .z_Linea = z_Linea, .z_Detalle = SL.__DB.__A_Integer(StrGrLineas.CurrentRow.Cells(0).Value)}
        If F.ShowDialog() = DialogResult.OK Then TSB_DetalleRehacerLista_Click(Nothing, Nothing)
    End Sub

    Private Sub TSB_DetalleBorrrar_Click(sender As Object, e As EventArgs) Handles TSB_DetalleBorrrar.Click
        Try
            If StrGrLineas.CurrentRow Is Nothing Then MsgBox("Seleccione registro") : Return
            ' Cells(0) holds Detalle because of the column order in the Rehacer lista SELECT.
            Dim detalle = StrGrLineas.CurrentRow.Cells(0).Value
            If MsgBox("¿Borrar el detalle " & detalle.ToString & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
            ' The full four-part key removes exactly one detail row.
            EjecutarParam(_Sesion.Db, "DELETE FROM TB_MATANZA_PLANIFL WHERE PROVEEDOR=@p0 AND FECHA=@p1 AND LINEA=@p2 AND DETALLE=@p3", z_Proveedor, z_Fecha.Date, z_Linea, detalle)
            TSB_DetalleRehacerLista_Click(Nothing, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' A lot of the supplier (TB_MAQ_PARTIDAS), as the lot screen's "..." lists them.
    Private Sub BPartida_Click(sender As Object, e As EventArgs) Handles BPartida.Click
        If TTercero.Text.Trim = "" Then MsgBox("Escriba antes el código del tercero") : Return
        Dim fila As DataRow = Nothing
        ' fila is checked afterwards, so when it comes back Nothing, TPartida keeps its text.
        DorraLor.XtraGridManager.MostrarGrid_Seleccion("Seleccione la PARTIDA del TERCERO", ConsultaDT(_Sesion.Db, "SELECT PARTIDA Partida,NOMBRE Nombre,FECHA Fecha FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO=@p0 ORDER BY FECHA DESC", TTercero.Text.Trim), "", False, "", "", False, fila)
        ' fila(0) is the Partida column, the first one in the SELECT above.
        If fila IsNot Nothing Then TPartida.Text = fila(0) & ""
    End Sub

    ' Keeps the lines grid's layout, which Rehacer lista reads again (as FKJ's grid).
    Private Sub FMatanzaPorcinoRegistrarPartida_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The layout is saved on every close, including the Close done by Aceptar and Cancelar.
        StrGrLineas.GuardarLayout("")
    End Sub

    ' The print format in the report designer, for administrators, as XF_Escandallo's Modificar formato does.
    Private Sub ModificarFormatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarFormatoToolStripMenuItem.Click
        ' Both an administrator check and a non-empty format name are required; otherwise nothing
        ' happens.
        If _ST.Core.Sistema.EsAdministrador(False, "") AndAlso TST_FormatoImpresion.Text <> "" Then StrT.Informes.Iniciar(TST_FormatoImpresion.Text, ParentForm)
    End Sub

    Private Sub ImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripMenuItem.Click
        ' The settings are created once and then kept, so the printer chosen here is also used by
        ' later Imprimir calls.
        If _PSetting Is Nothing Then _PSetting = New Printing.PrinterSettings
        SW.Impresora.Mostrar(_PSetting)
    End Sub

    ' Saves the line: the supplier must exist and the date be valid; a new line takes the next
    ' line number of the supplier on that day.
    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        Try
            ' The supplier table name comes from the company and is concatenated, while the
            ' supplier code goes in as a parameter.
            Dim nombre = ConsultaValor(_Sesion.Db, "SELECT NOMBRE FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=@p0", TTercero.Text.Trim)
            If TTercero.Text.Trim = "" OrElse nombre Is Nothing Then MsgBox("PROVEEDOR INCORRECTO") : Return
            If Not IsDate(TFecha.Text) Then MsgBox("FECHA INCORRECTA") : Return
            ' .Date keeps the key date-only, the same form that Load and the detail queries use.
            Dim fecha = CDate(TFecha.Text).Date
            Dim linea = SL.__DB.__A_Integer(TLinea.Text)
            ' An existing line keeps its number; only when the box gives 0 is a new number
            ' requested.
            If linea = 0 Then linea = ClMatanzaPorcino.Planificacion.DimeLinea(TTercero.Text.Trim, fecha)
            ' Each element's position is its @p index: for example, valores(12) binds @p12
            ' partida. An empty lot is stored as null, not as an empty string.
            Dim valores As Object() = {TTercero.Text.Trim, fecha, linea, TTipoMat.Text, SL.__DB.__A_Integer(TUds.Text), CoTipoCompra.Text,
                SL.__DB.__A_Double(TPrecioVivo.Text), SL.__DB.__A_Double(TPrecioCanal.Text), SL.__DB.__A_Double(TPorcDescuento.Text), ChTransporte.Checked,
                TTteCodigo.Text, SL.__DB.__A_Double(TImporteTte.Text), If(TPartida.Text.Trim = "", Nothing, TPartida.Text.Trim),
                SL.__DB.__A_Integer(TUdsEvdebex.Text), TGuia.Text, TExplotacion.Text, ChCompra.Checked, ChMaquila.Checked}
            ' An UPDATE is tried first, and a return of 0 leads to an INSERT with the same values.
            ' So an existing key is overwritten and a missing one is created.
            If EjecutarParam(_Sesion.Db, "UPDATE TB_MATANZA_PLANIF SET TipoMat=@p3,N_UDS=@p4,TIPO_COMPRA=@p5,PRECIO_VIVO=@p6,PRECIO_CANAL=@p7,P_DTO=@p8,CH_TRANSPORTE=@p9," &
                             "COD_TRANSPORT=@p10,TTE_BASE_EUR=@p11,partida=@p12,N_UDS_EVDEBEX=@p13,Guia=@p14,EXPLOTACION=@p15,EsCompra=@p16,EsMaquila=@p17" &
                             " WHERE PROVEEDOR=@p0 AND FECHA=@p1 AND LINEA=@p2", valores) = 0 Then
                EjecutarParam(_Sesion.Db, "INSERT INTO TB_MATANZA_PLANIF (Proveedor,FECHA,LINEA,TipoMat,N_UDS,TIPO_COMPRA,PRECIO_VIVO,PRECIO_CANAL,P_DTO,CH_TRANSPORTE," &
                              "COD_TRANSPORT,TTE_BASE_EUR,partida,N_UDS_EVDEBEX,Guia,EXPLOTACION,EsCompra,EsMaquila)" &
                              " VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17)", valores)
            End If
            ' This is reached only when both statements finished without an exception, so the
            ' caller sees OK only after a save.
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
