' Code for the main form that keeps the screen in step with the connection and the document being
' entered. ColocarEstado reads the connection state from _nexusSession, enables or disables the
' whole workspace and then calls ComprobarDocumento. The Comprobar... checks paint each input box
' LightGreen when valid or LightSalmon when not, and ComprobarDocumento reads those colours back
' to decide whether BProcesar is enabled. Entering a supplier loads its data, maps its VAT type by
' the document date and seeds the first grid line. Closing shuts the session down and saves the
' window layout.
Imports SW
Imports SL
Imports PelvoTra
Imports StrControles

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    Private Sub SalirMenuItem_Click(sender As Object, e As EventArgs) Handles SalirMenuItem.Click
        Try
            ' Close raises FormClosing, which closes connections and saves the window layout; End
            ' then stops the whole process.
            Me.Close()
            End
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ConfiguracionMenuItem_Click(sender As Object, e As EventArgs) Handles ConfiguracionMenuItem.Click
        Try
            MostrarPantallaConfiguracion()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    'Devuelve si todo ha ido bien, tanto si cambia como si no
    Public Function MostrarPantallaConfiguracion() As Boolean
        Try

            ' The company in use is read before the dialog opens, so ConectarTodo can compare it
            ' with whatever the dialog leaves configured.
            Dim sEmpresaActual As String = ""

            If _nexusSession IsNot Nothing Then sEmpresaActual = _nexusSession.NAX_Empresa

            Using oFConfiguracion As New DocusOCR.FConfiguracion
            ' The dialog is modal, and the Using block disposes it on every exit path, including
            ' the Returns inside it.
            If oFConfiguracion.ShowDialog = Windows.Forms.DialogResult.OK Then  'Desde el focm de configuración han dado al botón OK
                'Miramos si la empresa que ha seleccionado es la misma que estaba colocada
                If ConectarTodo(sEmpresaActual, False) Then
                    Return True

                End If
            Else
                ' Cancelling counts as success because nothing changed; the result is False only
                ' when ConectarTodo fails or an exception is shown.
                Return True
            End If
            End Using

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    'Devuelve si hay conexión total para continuar
    Private Function ColocarEstado() As Boolean
        Try
            ' Refresh repaints the title at once, because the checks below run on the UI thread
            ' and would otherwise leave the old title showing.
            Me.Text = "Colocando estado..."
            Me.Refresh()

            Dim bEstadoCorecto As Boolean = True
            ' All three labels start red and only the success branches turn them DarkGreen, so any
            ' path that does not reach them shows red.
            TSL_CnxSistema.ForeColor = Color.Red
            NaxConnectionLabel.ForeColor = Color.Red
            TSL_Empresa.ForeColor = Color.Red

            'Tenemos Conexión con un sistema?
            If _nexusSession Is Nothing OrElse Not _nexusSession.DB_EstoyConectadoSistema Then
                bEstadoCorecto = False
                TSL_CnxSistema.Text = "Sin conexión"

            Else  'Hay conexión con al menos un sitema

                TSL_CnxSistema.Text = "Conectado"
                TSL_CnxSistema.ForeColor = Color.DarkGreen

                TSL_Usuario.Text = _nexusSession.StrNax.UsuarioActual()

                If _nexusSession.NAX_EstoyConectado Then
                    NaxConnectionLabel.Text = "Conectado"
                    NaxConnectionLabel.ForeColor = Color.DarkGreen
                    TSL_Empresa.Text = _nexusSession.NAX_Empresa
                    TSL_Empresa.ForeColor = Color.DarkGreen

                Else
                    ' With the system connected but NAX_EstoyConectado False, the system label
                    ' stays green while the company and connection labels are reset below.
                    bEstadoCorecto = False
                End If
            End If

            'Entonces?
            If bEstadoCorecto = False Then
                TSL_Empresa.Text = "--"
                NaxConnectionLabel.Text = "Sin conexión"
            End If

            'Y habilitamos la generacion de documentos

            For Each ctrlTab As Control In Me.TabDocumentos.Controls
                ' Every control on the document tab follows the connection state, so without a
                ' full connection nothing can be typed or processed.
                ctrlTab.Enabled = bEstadoCorecto
            Next

            ClientesMenuItem.Enabled = bEstadoCorecto
            ProveedoresMenuItem.Enabled = bEstadoCorecto
            AticulosMenuItem.Enabled = bEstadoCorecto
            CuentasMenuItem.Enabled = bEstadoCorecto
            CarteraMenuItem.Enabled = bEstadoCorecto
            ActualizarCacheMenuItem.Enabled = bEstadoCorecto
            UtilidadesMenuItem.Enabled = bEstadoCorecto

            ' Example: connected, the title becomes "DocusOCR " plus the version, " - " and the
            ' company name; otherwise it ends in "(Revise configuración)".
            Dim sTx As String = "DocusOCR " & My.Application.Info.Version.ToString & " - "
            If bEstadoCorecto Then
                Me.Text = sTx & TSL_Empresa.Text
            Else
                Me.Text = sTx & "(Revise configuración)"
            End If

            ' Run after enabling so that BProcesar reflects the current field colours even when
            ' the connection state has just changed.
            ComprobarDocumento()

            'Y lo ponemos el cursor en el codigo de proveedor
            If bEstadoCorecto Then
                TProveedor.Focus()
                TProveedor.SelectAll()
            End If


            ' True only means no exception occurred; the connection state itself is shown by the
            ' enabled controls and the title.
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    'Comprobar si está listo para procesarse y en ese caso habilitamos el botón
    Private Function ComprobarDocumento() As Boolean
        Try
            Dim bActivado As Boolean = True

            ' The background colour is the validation state: each field counts as ready only when
            ' its own check has painted it LightGreen. Painting these boxes any other way changes
            ' whether processing is allowed.
            If TFecha.BackColor <> Color.LightGreen Then
                bActivado = False
            ElseIf TReferencia.BackColor <> Color.LightGreen Then
                bActivado = False
            ElseIf TProveedor.BackColor <> Color.LightGreen Then
                bActivado = False
            ElseIf TTotal.BackColor <> Color.LightGreen Then
                bActivado = False
            ElseIf LTipIva.Text = "" Or LTipIva.Text = ".." Then
                bActivado = False
            End If

            ' With no explicit Return, the function result stays False; only the button state
            ' carries the outcome.
            BProcesar.Enabled = bActivado

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function ComprobarReferencia() As Boolean
        Try

            Dim sRef As String = TReferencia.Text.Trim
            ' Only spaces count as empty; the trimmed text is copied to LReferencia as the value
            ' to use.
            If sRef <> "" Then
                LReferencia.Text = sRef
                TReferencia.BackColor = Color.LightGreen
                Return True
            Else
                LReferencia.Text = ""
                TReferencia.BackColor = Color.LightSalmon
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            ' Runs in Finally so the process button is re-evaluated on both the valid and the
            ' invalid path, and even after an error.
            ComprobarDocumento()
        End Try
    End Function

    Private Function ColocaTipIva(ByVal TipIva As String) As Boolean
        Try
            Dim dFechaDoc As Date
            ' The document date drives the VAT mapping; if LFecha does not parse as a date, the
            ' current date is used instead.
            If IsDate(LFecha.Text) Then
                dFechaDoc = LFecha.Text
            Else
                dFechaDoc = Now
            End If
            'Miramos si esta por debajo de la correspondencia que hay que ver
            If TipIva <> "" Then
                ' An empty type is not looked up, so LTipIva becomes empty and ComprobarDocumento
                ' then blocks processing.
                TipIva = CnxNax.DB_CalculaCorrespondenciaTipIva(_nexusSession.StrDb, TipIva, dFechaDoc)
            End If

            ' LTipIva gets the supplier's mapped type before the loop reuses the TipIva variable
            ' for each row's own value.
            LTipIva.Text = TipIva

            'Recolocamos los tipos de iva del grid
            If TipIva <> "" Then
                'Y recorremos las lineas del grid para asignarle el tipo de iva de los articulos

                For i As Integer = 0 To StrGrLineas.StrGr.RowCount - 1
                    ' Each line keeps its own article VAT type, mapped with the same date; a cell
                    ' is written only when the mapping returns a different value.
                    TipIva = StrGrLineas.Texto(_ColTipIva, i)
                    Dim sTipIvaNuevo As String = CnxNax.DB_CalculaCorrespondenciaTipIva(_nexusSession.StrDb, TipIva, dFechaDoc)
                    If sTipIvaNuevo <> TipIva Then
                        StrGrLineas.StrGr.Item(_ColTipIva, i).Value = sTipIvaNuevo 'Se lo asignamos
                    End If
                Next
            End If

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    'Comprueba que el proveedor que hay colocado realmente exista
    Private Function ComprobarProveedor(Optional ByVal sPro As String = "") As Boolean
        Try
            ' The multiple-match count label is hidden first and shown again only when more than
            ' one record matches.
            Me.LNregistros.Visible = False
            Dim iRecordCount As Integer = 0
            Dim sCodPro As String = ""
            Dim sNomPro As String = ""
            Dim sTipIva As String = ""
            Dim sTarifa As String = ""
            Dim sCodFormPago As String = ""
            Dim sCodDocPago As String = ""
            Dim sCodBanco As String = ""

            ' With no argument, the supplier code is taken from the trimmed TProveedor text.
            If sPro = "" Then sPro = TProveedor.Text.Trim

            ' The return value is the number of matching records; the local strings passed in are
            ' then read as the matched supplier's code, name, VAT type, payment data, rate and
            ' bank.
            iRecordCount = _nexusSession.DimeProveedor(sPro, sCodPro, sNomPro, sTipIva, sCodFormPago, sCodDocPago, sTarifa, sCodBanco, False)
            If iRecordCount > 0 Then
                ' The VAT type is mapped before the supplier box turns green, and
                ' ComprobarDocumento in Finally then sees both results together.
                ColocaTipIva(sTipIva)

                CoBanco.Text = sCodBanco
                CoFormaPago.Text = sCodFormPago
                CoDocPago.Text = sCodDocPago
                LProveedor.Text = sCodPro
                LProveedorNombre.Text = sNomPro
                LTarifa.Text = sTarifa
                TProveedor.BackColor = Color.LightGreen

                'Colocamos el primero artículo
                ColocaLinea(sCodPro)

                If iRecordCount > 1 Then
                    LNregistros.Text = iRecordCount.ToString
                    Me.LNregistros.Visible = True
                End If

                'Colocamos si muestra el genérico
                If sPro = "0" Then
                    If Not Me.PanelGenerico.Visible Then Me.PanelGenerico.Visible = True
                Else
                    Me.PanelGenerico.Visible = False
                End If
                Return True
            Else
                ' On no match every supplier-derived field is cleared, so no data from a previous
                ' supplier stays visible.
                LTipIva.Text = ""
                CoFormaPago.Text = ""
                CoBanco.Text = ""
                CoDocPago.Text = ""
                LProveedor.Text = ""
                LProveedorNombre.Text = ""
                LTarifa.Text = ""
                LNomArt.Text = ""
                TProveedor.BackColor = Color.LightSalmon

                ' Only a grid with exactly one line, the single line ColocaLinea creates, is
                ' cleared; grids with more lines are kept.
                If StrGrLineas.StrGr.RowCount = 1 Then
                    StrGrLineas.StrGr.Rows.Clear()
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            ' Runs in Finally so BProcesar follows the new supplier state on both paths and after
            ' an error.
            ComprobarDocumento()
        End Try

    End Function

    Private Function ColocaLinea(ByVal CodPro As String) As Boolean
        Try
            'Soló permite un registros, creamos también uno
            'Lo colocamos
            If _nexusSession IsNot Nothing Then

                Dim sCodArt As String
                If StrGrLineas.StrGr.RowCount = 0 Then StrGrLineas.StrGr.Rows.Add() 'La primera linea
                ' The default article comes from the supplier code plus the configured
                ' default-article field and the first-supplier-reference setting held by the
                ' session.
                sCodArt = _nexusSession.StrNax.DB_ProveedorDimeArticuloDefecto(_nexusSession.StrDb, CodPro, "", _nexusSession.CFG_CampoArtDefecto, _nexusSession.CFG_BuscarPrimeraReferenciaProveedor)
                With StrGrLineas.StrGr.Rows(0)
                    .Cells(_ColCodigo).Value = sCodArt
                End With
            End If


        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub FMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try

            ' _Activado makes sure focus moves to the supplier box only on the first activation,
            ' not every time the form regains focus.
            If _Activado = False Then
                _Activado = True
                TProveedor.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the cache is updated while the session still exists, the session is ended, a
    ''' 500 ms pause follows, and only then are the database and session references released. Any
    ''' exception, including a missing session, is ignored and the result is False.
    ''' </summary>
    Private Function CerrarConexiones() As Boolean
        Try
            Me.Text = "Cerrando conexiones...."
            Me.Refresh()


            _nexusSession.ActualizarCache()

            If _nexusSession.NAX_EstoyConectado Then
                _nexusSession.StrNax.Acabar()
            End If

            Sistema.Pausa(500)

            ' _nexusSession is set to Nothing last, after every member it holds has been used.
            If _nexusSession.DB_EstoyConectado Then _nexusSession.StrDb = Nothing
            _nexusSession = Nothing
            Return True
        Catch ex As Exception
        End Try
    End Function

    Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Connections close first so the title and pause below show shutdown progress before
            ' the layout is saved.
            CerrarConexiones()

            Me.Text = "Finalizando aplicación..."
            Me.Refresh()
            Sistema.Pausa(500)

            'Guardamos la poización de la ventana para cuando se vuelva a abrir
            If Me.WindowState = FormWindowState.Maximized Then
                My.Settings.VentanaMaximizada = True
            Else
                My.Settings.VentanaMaximizada = False
            End If
            My.Settings.VentanaPosicionX = Me.Location.X
            My.Settings.VentanaPosicionY = Me.Location.Y
            My.Settings.VentanaAncho = Me.Size.Width
            My.Settings.VentanaAlto = Me.Size.Height
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F3 processes, F5 opens the last document, F6 shows the accounting entry and F7 shows
            ' the portfolio.
            Select Case e.KeyCode
                Case Keys.F3 : Procesar()
                Case Keys.F5 : AbrirUltimoDocumento()
                Case Keys.F6 : VerAsiento()
                Case Keys.F7 : VerCartera()
                Case Keys.Escape
                    ' Escape steps back one field only when the focused field is empty: payment
                    ' date to total, total to reference, reference to date, date to supplier.
                    If TFecha.Focused AndAlso TFecha.Text = "" Then
                        TProveedor.Focus()
                    ElseIf TReferencia.Focused AndAlso TReferencia.Text = "" Then
                        TFecha.Focus()
                    ElseIf TTotal.Focused AndAlso TTotal.Text = "" Then
                        TReferencia.Focus()
                    ElseIf TFechaPago.Focused AndAlso TFechaPago.Text = "" Then
                        TTotal.Focus()
                    End If
                Case Keys.F4

            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function CargarCabecerasLvLog() As Boolean
        Try
            ' Items and columns are both cleared so the method can run again without duplicating
            ' the twelve headers.
            LvLog.Items.Clear()
            LvLog.Columns.Clear()

            ' Each column is added with a header, a width in pixels and an alignment; amounts and
            ' numbers are right-aligned.
            LvLog.Columns.Add("Registro", 130, HorizontalAlignment.Left)
            LvLog.Columns.Add("Empresa", 120, HorizontalAlignment.Left)
            LvLog.Columns.Add("IdNexus", 60, HorizontalAlignment.Right)
            LvLog.Columns.Add("Nº interno", 80, HorizontalAlignment.Right)
            LvLog.Columns.Add("Documento", 40, HorizontalAlignment.Left)
            LvLog.Columns.Add("Referencia", 60, HorizontalAlignment.Left)
            LvLog.Columns.Add("Fecha", 80, HorizontalAlignment.Left)
            LvLog.Columns.Add("Proveedor", 60, HorizontalAlignment.Left)
            LvLog.Columns.Add("Nombre", 80, HorizontalAlignment.Left)
            LvLog.Columns.Add("Base", 80, HorizontalAlignment.Right)
            LvLog.Columns.Add("Iva", 60, HorizontalAlignment.Right)
            LvLog.Columns.Add("Total", 80, HorizontalAlignment.Right)


            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function CargarCabecerasGridLineas() As Boolean
        Try


            ' Fifteen columns are added in a fixed order; the _Col... values below must select
            ' these same columns, so adding or reordering here must be matched there.
            StrGrLineas.StrGr.Columns.Add("Línea", "Línea")
            StrGrLineas.StrGr.Columns.Add("Artículo", "Artículo")
            StrGrLineas.StrGr.Columns.Add("Código", "Código")
            StrGrLineas.StrGr.Columns.Add("Nombre", "Nombre")
            StrGrLineas.StrGr.Columns.Add("Cuenta", "Cuenta")
            StrGrLineas.StrGr.Columns.Add("Cantidad", "Cantidad")
            StrGrLineas.StrGr.Columns.Add("Precio", "Precio")
            StrGrLineas.StrGr.Columns.Add("Importe", "Importe")
            StrGrLineas.StrGr.Columns.Add("Dto1", "%dto.1")
            StrGrLineas.StrGr.Columns.Add("Dto2", "%dto.2")
            StrGrLineas.StrGr.Columns.Add("Dto3", "%dto.3")
            StrGrLineas.StrGr.Columns.Add("Dto4", "%dto.4")
            StrGrLineas.StrGr.Columns.Add("Base", "Base")
            StrGrLineas.StrGr.Columns.Add("TipoIva", "Tipo")
            StrGrLineas.StrGr.Columns.Add("PorcIva", "%iva")

            'Tamanos
            With StrGrLineas.StrGr.Columns(_ColLinea)
                .Width = 40
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Yellow
            End With
            With StrGrLineas.StrGr.Columns(_ColBuscar)
                .Width = 80
                .DefaultCellStyle.BackColor = Color.LightSalmon
            End With
            With StrGrLineas.StrGr.Columns(_ColCodigo)
                .Width = 65
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.LightYellow
            End With
            With StrGrLineas.StrGr.Columns(_ColNombre)
                .Width = 100
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.LightYellow
            End With
            With StrGrLineas.StrGr.Columns(_ColCuenta)
                .Width = 80
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.LightYellow
            End With
            With StrGrLineas.StrGr.Columns(_ColCantidad)
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With StrGrLineas.StrGr.Columns(_ColPrecio)
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With StrGrLineas.StrGr.Columns(_ColImporte)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Yellow
            End With
            ' The four discount columns and the base exist as hidden read-only columns, so code
            ' can use their cells even though the user cannot see them.
            With StrGrLineas.StrGr.Columns(_ColDto1)
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .DefaultCellStyle.BackColor = Color.LightYellow
                .ReadOnly = True
            End With
            With StrGrLineas.StrGr.Columns(_ColDto2)
                .Width = 45
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .DefaultCellStyle.BackColor = Color.LightYellow
                .ReadOnly = True
            End With
            With StrGrLineas.StrGr.Columns(_ColDto3)
                .Width = 45
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .DefaultCellStyle.BackColor = Color.LightYellow
                .ReadOnly = True
            End With
            With StrGrLineas.StrGr.Columns(_ColDto4)
                .Width = 45
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .DefaultCellStyle.BackColor = Color.LightYellow
                .ReadOnly = True
            End With
            With StrGrLineas.StrGr.Columns(_ColBase)
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Yellow

            End With
            With StrGrLineas.StrGr.Columns(_ColTipIva)
                .Width = 40
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.LightYellow
            End With
            With StrGrLineas.StrGr.Columns(_ColPorcIva)
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Yellow
            End With

            ' Sorting is disabled so lines stay in entry order and row 0 remains the one
            ' ColocaLinea writes.
            StrGrLineas.StrGr.Ordenacion = DataGridViewColumnSortMode.NotSortable

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function VaciarDocActual() As Boolean
        Try
            ' Only display labels are cleared; input boxes, their colours and the grid keep their
            ' state.
            LProveedor.Text = ""
            LProveedorNombre.Text = ""
            LFecha.Text = ""
            LFechaPago.Text = ""
            LReferencia.Text = ""
            LNomArt.Text = ""
            LCantidad.Text = ""
            LPrecio.Text = ""

            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

#Region "Gestión  de procesos"


#End Region

#Region "Gestión licencias"

    Private Function RegistroWeb() As Boolean
        Try
            ' The result of the usage registration is returned directly; any exception gives
            ' False.
            Return StrL.Utils.RegistroUsoAplicacion("A3-OCR", Sesion.Producto, 0, 0)
        Catch ex As Exception
        End Try
    End Function

    Private Function AccesoGestorLicencias() As Boolean
        Try

            Dim bHuboReg As Boolean = False
            ' A session is created on demand, so the dialog can run before any other code has set
            ' Sesion.
            If Sesion Is Nothing Then Sesion = New ZalmeLix.ClSesion

            ' For the "PRO" product each process asks for the licence itself, so the confirmation
            ' message below is skipped.
            If Sesion.Producto = "PRO" Then bHuboReg = True 'Cada proceso, pedirá la licencia
            Dim Acceso As New ZalmeLix.FAcceso
            Acceso.ShowDialog()

            ' The message appears only for other products, and only after the modal access dialog
            ' has closed and activation is confirmed.
            If bHuboReg = False And Sesion.EstaActivado(False) Then
                MsgBox("El programa está correctamente registrado en este equipo")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

#End Region

    Private Function ComprobarVersion() As Boolean
        Try
            'Colocamos la versión del programa
            Dim sVersionActual As String = My.Application.Info.Version.ToString
            ' A different version means a new build has its own settings store, so Upgrade copies
            ' the previous values into it.
            If sVersionActual <> My.Settings.Version Then
                'Es una versión distinta, ( releemos la configuracion anterior
                My.Settings.Upgrade()
                ' The stored version is saved right away so the upgrade runs only once per new
                ' version.
                My.Settings.Version = My.Application.Info.Version.ToString
                My.Settings.Save()
            End If

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

End Class
