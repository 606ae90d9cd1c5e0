' Edits a single contract. The constructor only stores the core object, the contract id and an
' optional filter. Load restores the window position and fills the fixed lists and the currency
' and unit lists, then calls Rellenar, and only afterwards attaches Control_ValueChanged to the
' editable controls, so the values set while loading never reach that handler. Rellenar either
' prepares a new contract from the filter or loads the stored row. RellenaCombos rebuilds the
' lookup lists according to the purchase/sale choice. FormClosing saves each existing grid layout
' and the window position.
Imports SW
Imports StrExtensiones

Partial Public Class frmContrato
    Inherits DevExpress.XtraEditors.XtraForm

    Private _colorCambio As Color = Color.DarkBlue

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist. Nothing is read from the
    ''' database here; that waits for Load. The filter is a list of conditions joined by " AND ",
    ''' for example "EsCompra=1".
    ''' </summary>
    Public Sub New(ByVal core_ As __Core, ByVal idContrato_ As Integer, Optional ByVal filtro_ As String = "")


        InitializeComponent()

        _core = core_
        _idContrato = idContrato_
        _filtro = filtro_

    End Sub

    ''' <summary>
    ''' Returns the id given to the constructor; nothing in this code changes it.
    ''' </summary>
    Public ReadOnly Property IdContrato As Integer
        Get
            Return _idContrato
        End Get
    End Property

    ''' <summary>
    ''' Reads the code box directly, so it reflects unsaved edits.
    ''' </summary>
    Public ReadOnly Property Contrato As String
        Get
            Return TCodigo.Text
        End Get
    End Property

    ''' <summary>
    ''' Any of the grid helpers may still be Nothing. Errors are only shown, not rethrown.
    ''' </summary>
    Private Sub frmContrato_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            If Not IsNothing(_strGridRenova) Then _strGridRenova.GuardarLayout()
            If Not IsNothing(_strGridDocs) Then _strGridDocs.GuardarLayout()
            If Not IsNothing(_strGridLineas) Then _strGridLineas.GuardarLayout()

            SW.Form.Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub frmContrato_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim s() As String

            ' Every later step uses _core, so without it the form closes at once with Cancel.
            If _core Is Nothing Then
                MsgBox("No está inicializado el CORE")
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If


            SW.Form.Posicion.Recuperar(Me, "", True)  ' recupera posición del último cierre de este formulario

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TVigenteDesde)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TVigenteHasta)

            ' The order and texts here must match the names Rellenar selects from the stored
            ' Estado codes.
            s = {"Borrador", "Activo", "Cancelado", "Finalizado"}
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoEstado, s, False, "", False, False, False)

            s = {"Pedido", "Albaran", "Factura", "Todos"}
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoDocumentos, s, False, "", False, False, False)

            s = {"dia", "semana", "mes", "trimestre", "semestre", "año"}
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoPeriodo, s, False, "", False, False, True)

            s = {"kg", "ud"}
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoTipoPrecio, s, False, "", False, False, True)

            ' The currency list starts on the company's own currency.
            _core.Sistema.Monedas.WinRellenaCombo(CoMoneda, False, "{OmitirAnulados}", "{CampoNombre}", False, True, _core.Sistema.Empresa.Moneda, "", False)

            _core.Empresa.Unidades.WinRellenaCombo(CoUdPrecio, False, "{OmitirAnulados}", "{CampoNombre}", False, True, "", "", False)


            ' Rellenar runs before the handlers are attached, so loading a contract does not count
            ' as a change.
            Rellenar()

            AddHandler TCodigo.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler TNombre.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler TObservaciones.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler CoEstado.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler CoDocumentos.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler RaCompraVenta.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler TVigenteDesde.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler TVigenteHasta.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler CoMoneda.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler TCambioEur.EditValueChanged, AddressOf Control_ValueChanged

            AddHandler SL_TipoContrato.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler SL_Tarifa.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler SL_TipoTercero.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler SL_Tercero.EditValueChanged, AddressOf Control_ValueChanged
            AddHandler SL_Centro.EditValueChanged, AddressOf Control_ValueChanged

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Builds one filter per lookup from the purchase/sale radio and reloads the four lookups. It
    ''' returns False after showing any error.
    ''' </summary>
    Private Function RellenaCombos() As Boolean
        Try

            Dim s As String
            Dim ts As String
            Dim esCompra As Boolean
            Dim ch_doc As String
            Dim t As String

            s = "{OmitirAnulados}"

            ' Index 0 means purchase. Purchase selects third-party type P, articles with
            ' CH_RECEPCION and tariffs of type C. Sale selects type C, CH_VENTAS and tariff type
            ' V.
            If RaCompraVenta.SelectedIndex = 0 Then ' compra
                esCompra = True
                s += " AND Compras=1"
                ts = "P"
                ch_doc = " AND CH_RECEPCION=1"
                t = " AND (TIPO_TARIFA='C' OR TIPO_TARIFA IS NULL)"
            Else
                esCompra = False
                s += " AND Ventas=1"
                ch_doc = " AND CH_VENTAS=1"
                ts = "C"
                t = " AND (TIPO_TARIFA='V' OR TIPO_TARIFA IS NULL)"
            End If

            _core.Empresa.TiposContrato.WinRellenaCombo(SL_TipoContrato, s, "{CampoNombre}", False, "", "", False)

            s = "{OmitirAnulados} AND Tipo=" & ts.SQL_EntreComillas("'")
            _core.Empresa.TiposTercero.WinRellenaCombo(SL_TipoTercero, s, "{CampoNombre}", False, "", "", False)

            s = "{OmitirAnulados}" & ch_doc
            _core.Empresa.Articulos.WinRellenaCombo(SL_Articulo, s, "{CampoNombre}", False, "", "", False)

            ' For a sale the filter becomes "{OmitirAnulados} AND CH_ACTIVA=1 AND (TIPO_TARIFA='V'
            ' OR TIPO_TARIFA IS NULL)". Tariffs with no type therefore appear in both modes.
            s = "{OmitirAnulados} AND CH_ACTIVA=1" & t
            _core.Empresa.Tarifas.WinRellenaCombo(SL_Tarifa, s, "{CampoNombre}", False, "", "Tarifa,Descripcion", False)


            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills the form from _idContrato and always finishes with RellenaLineas, whose result it
    ''' returns. It returns False if the row is missing or an error occurs.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try

            Dim dr As DataRow
            Dim estado As String

            Dim idTipo As Integer
            Dim tipoTercero As String
            Dim codTercero As String

            Dim moneda As String
            Dim modo As String


            TextEdit1.Text = _idContrato.ToString

            ' Zero or a negative id means a new contract, which starts as Borrador.
            If _idContrato <= 0 Then

                DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEstado, "Borrador")

                If _filtro <> "" Then

                    ' Uppercasing also turns a lowercase " and " into a separator. For example
                    ' "EsCompra=1 and X=2" becomes two items, "ESCOMPRA=1" and "X=2".
                    _filtro = _filtro.ToUpper.Replace(" AND ", vbTab)
                    Dim A() As String = _filtro.Split(vbTab)

                    For Each f As String In A

                        If f = "" Then Continue For

                        ' Only the ESCOMPRA item is acted on; other items are ignored. Without it,
                        ' RellenaCombos is not called on this path.
                        Select Case SL.Datos.VCad(f, "=")

                            Case "ESCOMPRA"

                                If f.A_Boolean Then
                                    RaCompraVenta.SelectedIndex = 0
                                Else
                                    RaCompraVenta.SelectedIndex = 1
                                End If

                                ' Once the filter fixes purchase or sale, the user cannot change
                                ' it.
                                RaCompraVenta.Enabled = False

                                RellenaCombos()

                        End Select

                    Next

                End If

                ' A new contract has no id yet, so the links tab is hidden.
                XtraTabPageVinculos.PageVisible = False

            Else

                dr = _core.Empresa.Contratos.DataRow(_idContrato)

                ' A missing row stops here, before the lines are loaded.
                If dr Is Nothing Then Return False

                TCodigo.Text = dr("Contrato").ToString
                TNombre.Text = dr("Nombre").ToString
                TObservaciones.Text = dr("Observacion").ToString

                estado = dr("Estado").ToString
                ' Estado is stored as a one-letter code. Any value other than A, C or F, including
                ' empty, shows as Borrador.
                Select Case estado
                    Case "A"
                        DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEstado, "Activo")
                    Case "C"
                        DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEstado, "Cancelado")
                    Case "F"
                        DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEstado, "Finalizado")
                    Case Else
                        DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEstado, "Borrador")
                End Select

                DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoDocumentos, dr("DocumentoGenerar").ToString)

                ' Audit dates are written only when they are valid dates, using the general date
                ' and time format.
                If IsDate(dr("FechaCrea")) Then TFechaCrea.Text = Format(dr("FechaCrea"), "G")
                TUsuarioCrea.Text = dr("UsuarioCrea").ToString
                If IsDate(dr("FechaModifica")) Then TFechaModifica.Text = Format(dr("FechaModifica"), "G")
                TUsuarioModifica.Text = dr("UsuarioModifica").ToString
                If IsDate(dr("FechaAnulacion")) Then TFechaAnulacion.Text = Format(dr("FechaAnulacion"), "G")
                TUsuarioAnulacion.Text = dr("UsuarioAnulacion").ToString

                If _core.dbE.A_Boolean(dr("EsCompra")) Then
                    RaCompraVenta.SelectedIndex = 0
                Else
                    RaCompraVenta.SelectedIndex = 1
                End If

                ' An existing contract cannot switch between purchase and sale.
                RaCompraVenta.Enabled = False


                If IsDate(dr("VigenteDesde")) Then TVigenteDesde.Text = Format(CDate(dr("VigenteDesde")), "d")

                If IsDate(dr("VigenteHasta")) Then TVigenteHasta.Text = Format(CDate(dr("VigenteHasta")), "d")

                moneda = dr("Moneda").ToString
                ' An empty stored currency is shown as EUR.
                If moneda = "" Then moneda = "EUR"
                DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoMoneda, moneda)

                ' This must run after RaCompraVenta is set and before the lookup values below are
                ' assigned. Those values must exist in the lists that this call filters by
                ' purchase or sale.
                RellenaCombos()

                idTipo = _core.dbE.A_Integer(dr("IdTipo"))
                ' An IdTipo of zero or less leaves the contract type empty.
                If idTipo > 0 Then SL_TipoContrato.ValorId = idTipo


                tipoTercero = dr("TipoTercero").ToString
                If tipoTercero <> "" Then SL_TipoTercero.EditValue = tipoTercero

                codTercero = dr("CodTercero").ToString
                If codTercero <> "" Then SL_Tercero.EditValue = codTercero

                ' The variable modo is reused, first for the centre code and then for the tariff
                ' code. Empty codes leave their lookup untouched.
                modo = dr("CodCentro").ToString
                If modo <> "" Then SL_Centro.EditValue = modo

                modo = dr("Tarifa").ToString
                If modo <> "" Then SL_Tarifa.EditValue = modo

                ' The links tab is built from the contract id as text.
                _core.Empresa.Contratos.CargarControlesVinculos(_idContrato.ToString, XtraTabPageVinculos)

            End If

            Return RellenaLineas()

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function


End Class
