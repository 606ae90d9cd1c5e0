Imports SW
Imports SL

Namespace StrTrazabilidad
Partial Public Class FDoc

    ''' <summary>
    ''' Lays out the lines grid (one column per _Col index), shows the document that z_Doc holds
    ''' (a saved one from its tables) and the save button.
    ''' </summary>
    Private Sub FDoc_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            _Rellenando = True
            _EsFra = (z_Doc.Tipo = Doc.TiposDocumentos.FraV OrElse z_Doc.Tipo = Doc.TiposDocumentos.FraC)
            _EsPed = (z_Doc.Tipo = Doc.TiposDocumentos.PedV OrElse z_Doc.Tipo = Doc.TiposDocumentos.PedC)
            _EsCompra = (z_Doc.Tipo = Doc.TiposDocumentos.OfeC OrElse z_Doc.Tipo = Doc.TiposDocumentos.FraC OrElse z_Doc.Tipo = Doc.TiposDocumentos.PedC)
            _NombreTipoDocumento = If(_EsFra, If(_EsCompra, "Factura de proveedor", "Factura a cliente"), If(_EsPed, If(_EsCompra, "Pedido a proveedor", "Pedido de cliente"), If(_EsCompra, "Oferta de proveedor", "Oferta a cliente")))
            Text = _NombreTipoDocumento
            TSB_Grabar.Visible = True

            Dim Cols() As String = {"LINEA", "ORDEN", "BUSCAR", "CODIGO", "NOMBRE", "ESTADO", "MARCA", "DESCRIPCION", "UNIDADES", "TIPOUD", "KG", "TIPOPRECIO", "CANTIDAD", "UD", "PRECIO", "IMPORTE", "DTO1", "DTO2", "DTO3", "DTO4", "DTO5", "IMPORTEDESC", "IMPORTENETO", "CODIVA", "CENTROCOSTE", "CENTROCOSTE2", "CENTROCOSTE3"}
            With StrGrLineas.StrGr
                .Columns.Clear()
                For Each c In Cols
                    .Columns.Add(c, c)
                Next
                .AllowUserToAddRows = True
            End With
            ColocarAnchoColumnasLineas()
            _ST.Core.Sistema.TiposOperacion.WinRellenaCombo(CoTipoOperacion, _EsCompra, False)
            SW.Form.Control.Combo.Situar(CoTipoOperacion, If(_EsCompra, _ST.Core.Sistema.Empresa.RegIvaCompra, _ST.Core.Sistema.Empresa.RegIvaVenta))

            If z_Doc.Id <> 0 Then
                LId.Text = z_Doc.Id.ToString
                TTercero.Text = z_Doc.ValorCampoCabecera("CodTercero", "", True)
                LTerceroNombre.Text = z_Doc.ValorCampoCabecera("NombreTercero")
                TCentro.Text = z_Doc.ValorCampoCabecera("CodCentro")
                TFecha.Text = z_Doc.ValorCampoCabecera("Fecha", "d")
                TReferencia.Text = z_Doc.ValorCampoCabecera("Referencia")
                For Each Dr As DataRow In If(z_Doc.DTL(True), New DataTable).Rows
                    Dim i As Integer = StrGrLineas.StrGr.Rows.Add()
                    With StrGrLineas.StrGr.Rows(i)
                        .Cells(_ColLinea).Value = Dr("Linea")
                        .Cells(_ColOrden).Value = Dr("Orden")
                        .Cells(_ColCodigo).Value = Dr("CodArticulo")
                        .Cells(_ColNombre).Value = _ST.Core.Empresa.Articulos.DimeNombre(Dr("CodArticulo").ToString)
                        .Cells(_ColDescripcion).Value = Dr("Concepto")
                        .Cells(_ColUnidades).Value = Dr("Unidades")
                        .Cells(_ColTipoUd).Value = Dr("TipoUd")
                        .Cells(_ColKg).Value = Dr("Kg")
                        .Cells(_ColTipoPrecio).Value = Dr("TipoPrecio")
                        .Cells(_ColCantidad).Value = Dr("Cantidad")
                        .Cells(_ColUd).Value = Dr("Ud")
                        .Cells(_ColPrecio).Value = Dr("PrecioMon")
                        .Cells(_ColTipIva).Value = Dr("CodIva")
                    End With
                Next
            Else
                TTercero.Text = z_CodTercero
                TFecha.Text = If(String.IsNullOrEmpty(z_Fecha), Format(_ST.Core.Fecha, "d"), z_Fecha)
            End If
            _FormularioIniciado = True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            _Rellenando = False
        End Try
    End Sub

    Private _EsFra As Boolean
    Private _EsPed As Boolean

    ''' <summary>
    ''' Saves the header and then each line of the grid that has an article or a concept. Returns
    ''' False, after a message, when the header or a line is refused. An invoice (FraV/FraC) is
    ''' numbered and saved once through Doc.Fra (header, then its new lines, then its totals), as
    ''' the invoice screen saves one; its code goes into z_Doc.sId. An order (PedV/PedC) is saved
    ''' the same way as the order screens save one: a sales order through the core's AlbV
    ''' (GrabarCabecera, GrabarLineaPedido, Calcula), a purchase order through Doc.AlbC
    ''' (GrabarCabecera, NuevaLinea, then the core's Calcular). The totals saved are shown.
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            StrGrLineas.StrGr.EndEdit()
            Dim RespError As String = ""
            Dim TipoTercero As String = StrT.Datos.Terceros.DimeTipoTercero(_EsCompra, TTercero.Text, TCentro.Text)
            Dim RegIva As String = _ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacion, False)
            If _EsFra Then
                If z_Doc.sId = "" Then z_Doc.sId = Doc.Fra.GrabarCabecera(_EsCompra, "F", CDate(TFecha.Text), "", "", TTercero.Text, TCentro.Text, TipoTercero, "", 0, False, "", RegIvaPredefinido:=RegIva, RefTercero:=TReferencia.Text)
                If z_Doc.sId = "" Then Return False
            ElseIf _EsPed Then
                If z_Doc.sId = "" Then z_Doc.sId = If(_EsCompra, Doc.AlbC.GrabarCabecera(CDate(TFecha.Text), CDate(TFecha.Text), TipoTercero, TTercero.Text, TCentro.Text),
                                                      _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", TTercero.Text, TCentro.Text, CDate(TFecha.Text), CDate(TFecha.Text), TipoTercero, RefCliente:=TReferencia.Text))
                If z_Doc.sId = "" Then Return False
            ElseIf Not z_Doc.GrabarCabecera(_EsCompra, CDate(TFecha.Text), TipoTercero, TTercero.Text, TCentro.Text, TReferencia.Text,
                                        z_Doc.Estado, "", New String() {}, New String() {}, RespError) Then
                MsgBox("No se ha podido grabar el documento: tercero " & TTercero.Text & vbCrLf & RespError)
                Return False
            End If
            LId.Text = If(_EsFra OrElse _EsPed, z_Doc.sId, z_Doc.Id.ToString)
            Dim Orden As Integer = 0
            For Each Fila As System.Windows.Forms.DataGridViewRow In StrGrLineas.StrGr.Rows
                If Fila.IsNewRow Then Continue For
                Dim T = Function(c As Integer) If(Fila.Cells(c).Value, "").ToString
                Dim N = Function(c As Integer) If(IsNumeric(T(c)), CDbl(T(c)), 0)
                If T(_ColCodigo) = "" AndAlso T(_ColDescripcion) = "" Then Continue For
                Orden += 1
                Dim Linea As Integer = CInt(N(_ColLinea))
                If _EsFra OrElse _EsPed Then
                    If Linea <> 0 Then Continue For
                    Dim TipIva As String = T(_ColTipIva), PIva As Double = 0, PRe As Double = 0
                    If TipIva <> "" Then _ST.Core.Sistema.TiposOperacion.DimeTipos(CDate(TFecha.Text), RegIva, TipIva, PIva, PRe)
                    Linea = Orden
                    If _EsPed AndAlso _EsCompra Then
                        Linea = Doc.AlbC.NuevaLinea(z_Doc.sId, Doc.AlbC.DimeNumeroSiguienteLinea(z_Doc.sId), N(_ColUnidades), N(_ColKg), 0, 0, CInt(N(_ColTipoPrecio)), T(_ColCodigo), T(_ColDescripcion), N(_ColPrecio), TipIva, PIva)
                    ElseIf _EsPed Then
                        Linea = _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(z_Doc.sId, CDate(TFecha.Text), T(_ColCodigo), UdsPedido:=N(_ColUnidades), KgsPedido:=N(_ColKg), Precio:=N(_ColPrecio), ConceptoPredefinido:=T(_ColDescripcion))
                    End If
                    If Linea = 0 Then Return False
                    If _EsFra AndAlso Not Doc.Fra.NuevaLinea(_EsCompra, CDate(TFecha.Text), Doc.DimeTabla(z_Doc.Tipo, "C"), Doc.DimeTabla(z_Doc.Tipo, "L"), z_Doc.sId, Linea, CInt(N(_ColTipoPrecio)), TCentro.Text, CDec(N(_ColUnidades)), N(_ColKg), T(_ColCodigo), T(_ColDescripcion), "", N(_ColPrecio),
                                              _ST.Core.Empresa.Moneda, 0, 0, 0, 0, TipIva, PIva, PRe, 0, "", Date.MinValue, Date.MinValue, True) Then Return False
                ElseIf Not z_Doc.GrabarLinea(_EsCompra, CDate(TFecha.Text), Linea = 0, Linea, Orden, T(_ColCodigo), T(_ColDescripcion),
                                         N(_ColUnidades), T(_ColTipoUd), N(_ColKg), CInt(N(_ColTipoPrecio)), N(_ColPrecio),
                                         _ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacion, False), T(_ColTipIva), New String() {}, New String() {}, RespError) Then
                    If RespError <> "" Then MsgBox("Línea " & Orden.ToString & ": " & RespError)
                    Return False
                End If
                Fila.Cells(_ColLinea).Value = Linea
                Fila.Cells(_ColOrden).Value = Orden
            Next
            If _EsFra Then Doc.Fra.Calcular(_EsCompra, z_Doc.sId, True)
            If _EsPed AndAlso _EsCompra Then _ST.Core.Empresa.Docs.AlbC.Calcular(z_Doc.sId)
            If _EsPed AndAlso Not _EsCompra Then _ST.Core.Empresa.Docs.AlbV.Calcula(z_Doc.sId, False, True)
            If _EsFra OrElse _EsPed Then MostrarTotales()
            _HayCambios = False
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
        Grabar()
    End Sub

    ''' <summary>F3 saves, as the save button's text says.</summary>
    Private Sub FDoc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.F3 Then Grabar()
    End Sub

    Private Sub FDoc_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _FormularioIniciado Then GrabarAnchosColumnasLineas()
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Close()
    End Sub

    ''' <summary>The lines options button opens its menu with the left button too.</summary>
    Private Sub BLinOpciones_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles BLinOpciones.MouseDown
        ContextMenuLineasOpciones.Show(BLinOpciones, New Point(0, BLinOpciones.Height))
    End Sub

    ''' <summary>Each "Permitir edición directa" option opens or closes its column of the lines grid.</summary>
    Private Sub LinPermitirEdicionConceptoMenuItem_Click(sender As Object, e As EventArgs) Handles LinPermitirEdicionConceptoMenuItem.Click
        StrGrLineas.StrGr.Columns(_ColDescripcion).ReadOnly = Not LinPermitirEdicionConceptoMenuItem.Checked
    End Sub

    Private Sub LinPermitirEdicionEstadoMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles LinPermitirEdicionEstadoMenuItem.CheckedChanged
        If StrGrLineas.StrGr.Columns.Count > _ColEstado Then StrGrLineas.StrGr.Columns(_ColEstado).ReadOnly = Not LinPermitirEdicionEstadoMenuItem.Checked
    End Sub

    Private Sub LinPermitirEdicionPrecioMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles LinPermitirEdicionPrecioMenuItem.CheckedChanged
        If StrGrLineas.StrGr.Columns.Count > _ColPrecio Then StrGrLineas.StrGr.Columns(_ColPrecio).ReadOnly = Not LinPermitirEdicionPrecioMenuItem.Checked
    End Sub

    ''' <summary>
    ''' "Recientes" shows the third party's usual articles beside the lines; the options of its menu
    ''' (calculated from recent documents, prices) fill the list again.
    ''' </summary>
    Private Sub ChRecientes_CheckedChanged(sender As Object, e As EventArgs) Handles ChRecientes.CheckedChanged, TipicosCalculadosMenuItem.CheckedChanged, TipicosVerPrecios.CheckedChanged
        ListaArtTipicos.Items.Clear()
        If _Rellenando OrElse Not ChRecientes.Checked Then Exit Sub
        Doc.RellenaListaArticulosTipicos(ListaArtTipicos, z_Doc.Tipo, _EsCompra, TTercero.Text, TCentro.Text,
                                         StrT.Datos.Terceros.DimeTipoTercero(_EsCompra, TTercero.Text, TCentro.Text),
                                         TipicosVerPrecios.Checked, TipicosCalculadosMenuItem.Checked, _DiasTipicos)
    End Sub

    Private _DiasTipicos As Integer = 60

    Private Sub TipicosDiasCalculoMenuItem_Click(sender As Object, e As EventArgs) Handles TipicosDiasCalculoMenuItem.Click
        Dim r As String = InputBox("Días de cálculo", , _DiasTipicos.ToString)
        If Not IsNumeric(r) Then Exit Sub
        _DiasTipicos = CInt(r)
        TipicosDiasCalculoMenuItem.Text = "Días de cálculo: " & _DiasTipicos.ToString
        ChRecientes_CheckedChanged(sender, e)
    End Sub

    ''' <summary>A double click (or Enter) on a usual article adds it as a new line.</summary>
    Private Sub ListaArtTipicos_DoubleClick(sender As Object, e As EventArgs) Handles ListaArtTipicos.DoubleClick
        If ListaArtTipicos.SelectedItem Is Nothing Then Exit Sub
        Dim s As String = ListaArtTipicos.SelectedItem.ToString
        Dim i As Integer = StrGrLineas.StrGr.Rows.Add()
        StrGrLineas.StrGr.Rows(i).Cells(_ColCodigo).Value = Strings.Left(s, 8).Trim
        StrGrLineas.StrGr.Rows(i).Cells(_ColDescripcion).Value = Mid(s, 9).Trim
        _HayCambios = True
    End Sub

    Private Sub ListaArtTipicos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListaArtTipicos.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then ListaArtTipicos_DoubleClick(sender, e)
    End Sub

    ''' <summary>The mark type only applies while "Marca" is ticked.</summary>
    Private Sub ChMarca_CheckedChanged(sender As Object, e As EventArgs) Handles ChMarca.CheckedChanged
        CoTipoMarca.Enabled = ChMarca.Checked
    End Sub

    ''' <summary>The second date shows its weekday; its button picks it from a calendar.</summary>
    Private Sub TSegundaFecha_TextChanged(sender As Object, e As EventArgs) Handles TSegundaFecha.TextChanged
        LSegundaFechaDiaSemana.Text = If(IsDate(TSegundaFecha.Text), Format(CDate(TSegundaFecha.Text), "dddd"), "")
    End Sub

    Private Sub BSegundaFecha_Click(sender As Object, e As EventArgs) Handles BSegundaFecha.Click
        SW.Util.MostrarCalendario(TSegundaFecha)
    End Sub

    ''' <summary>The "..." buttons pick the third party (its name beside it), its centre and the date.</summary>
    Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
        If Not StrT.Datos.Terceros.SeleccionarTercerosPorTipo(TTercero, If(_EsCompra, "P", "C"), NoEditar:=True) Then Exit Sub
        Dim Nombre As String = ""
        _ST.Core.Empresa.Terceros.DimeTerceroCentro(_EsCompra, TTercero.Text, "", NombreTercero:=Nombre, PermitirInactivos:=PermitirInactivosMenuItem.Checked)
        LTerceroNombre.Text = Nombre
    End Sub

    Private Sub BCentro_Click(sender As Object, e As EventArgs) Handles BCentro.Click
        _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(TCentro, TTercero.Text, "", If(_EsCompra, CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Proveedor, CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Cliente))
        TTercero_Leave(sender, e)
    End Sub

    Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha.Click
        SW.Util.MostrarCalendario(TFecha)
    End Sub

    ''' <summary>"Riesgo" shows the third party's credit granted and risk (the customers' risk check, with its information).</summary>
    Private Sub TSB_Credito_Click(sender As Object, e As EventArgs) Handles TSB_Credito.Click
        _ST.Core.Empresa.Clientes.ComprobarRiesgoCliente(TTercero.Text, True)
    End Sub

    ''' <summary>
    ''' "Últimos precios" opens its menu: the current line's article's prices in delivery notes, for
    ''' the third party and centre, for the third party, or for anyone.
    ''' </summary>
    Private Sub BUltimosPrecios_Click(sender As Object, e As EventArgs) Handles BUltimosPrecios.Click
        ContextMenuUltimosPrecios.Show(BUltimosPrecios, New Point(0, BUltimosPrecios.Height))
    End Sub

    Private Sub UltimosPrecios_Click(sender As Object, e As EventArgs) Handles UltimosPreciosClienteCentroMenuItem.Click, UltimosPreciosClienteMenuItem.Click, UltimosPreciosArticuloMenuItem.Click
        Dim Articulo As String = If(StrGrLineas.StrGr.CurrentRow Is Nothing, "", If(StrGrLineas.StrGr.CurrentRow.Cells(_ColCodigo).Value, "").ToString)
        Dim Tercero As String = If(sender Is UltimosPreciosArticuloMenuItem, "", TTercero.Text)
        Dim Centro As String = If(sender Is UltimosPreciosClienteCentroMenuItem, TCentro.Text, "")
        If _EsCompra Then Doc.AlbC.PantallaUltimosPrecios(Articulo, "", Tercero, Centro) Else Doc.AlbV.PantallaUltimosPrecios(Articulo, "", Tercero, Centro)
    End Sub

    ''' <summary>
    ''' "Actualizar datos de terceros y artículos": the third parties', centres' and articles' tables
    ''' that the lookups keep are read again, and the header shows the third party and centre as the
    ''' master has them now. "Permitir clientes y proveedores inactivos" does the same with inactive
    ''' ones taken in or left out (the lookup's kept table holds the flag it was read with).
    ''' </summary>
    Private Sub ActualizarDatosMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarDatosMenuItem.Click, PermitirInactivosMenuItem.Click
        _ST.BorrarCache()
        With _ST.Core.Empresa
            .Terceros.z_DT_Clientes = Nothing
            .Terceros.z_DT_Proveedores = Nothing
            .Centros.z_DT_ClientesCentros = Nothing
            .Centros.z_DT_ProveedoresCentros = Nothing
        End With
        TTercero_Leave(sender, e)
    End Sub

    ''' <summary>A third party or centre typed shows its names on leaving its box (the centre looked up among the third party's).</summary>
    Private Sub TTercero_Leave(sender As Object, e As EventArgs) Handles TTercero.Leave, TCentro.Leave
        Dim Nombre As String = "", NombreCentro As String = "", Cod As String = TTercero.Text
        If _ST.Core.Empresa.Terceros.DimeTerceroCentro(_EsCompra, TTercero.Text, TCentro.Text, CodTercero:=Cod, NombreTercero:=Nombre, NombreCentro:=NombreCentro,
                                                      PermitirInactivos:=PermitirInactivosMenuItem.Checked) = 0 Then Nombre = "" : NombreCentro = ""
        LTerceroNombre.Text = Nombre
        LCentroNombre.Text = NombreCentro
    End Sub

    ''' <summary>
    ''' Imprimir prints the offer (saved first) in the format of the box beside it ("(Defecto)": OFEC or
    ''' OFEV) through StrT.Doc, as the offers list prints it, on the printer that Impresora chose; Vista
    ''' previa shows it; Modificar formato opens that format in the report designer.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click, TSB_Imprimir.ButtonClick, VistaPreviaToolStripMenuItem.Click
        If Not Grabar() Then Exit Sub
        Dim Conf As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing
        Conf.VistaPrevia = sender Is VistaPreviaToolStripMenuItem
        Conf.Formato = TST_FormatoImpresion.Text
        If _Impresora IsNot Nothing Then Conf.Impresora = _Impresora.PrinterName
        Doc.Imprimir(z_Doc.Tipo, z_Doc.Id, Conf)
    End Sub

    Private Sub ImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripMenuItem.Click
        If _Impresora Is Nothing Then _Impresora = New System.Drawing.Printing.PrinterSettings
        SW.Impresora.Mostrar(_Impresora)
    End Sub

    Private Sub ModificarFormatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarFormatoToolStripMenuItem.Click
        StrT.Informes.Iniciar(If(TST_FormatoImpresion.Text = "(Defecto)", If(_EsCompra, "OFEC", "OFEV"), TST_FormatoImpresion.Text), MdiParent)
    End Sub

    ''' <summary>Calcular saves the offer, works out its lines, VAT summary and totals and shows the totals in euros; an invoice's or order's totals are worked out and shown by its save.</summary>
    Private Sub TSB_Calcular_Click(sender As Object, e As EventArgs) Handles TSB_Calcular.Click
        If _EsFra OrElse _EsPed Then
            Grabar()
            Exit Sub
        End If
        If Not Grabar() OrElse Not z_Doc.Calcular() Then Exit Sub
        LBaseEur.Text = Format(SL.__DB.__A_Double(z_Doc.ValorCampoCabecera("ImpBaseEur", "", True)), "0.00")
        LIvaEur.Text = Format(SL.__DB.__A_Double(z_Doc.ValorCampoCabecera("ImpIvaEur")), "0.00")
        LReEur.Text = Format(SL.__DB.__A_Double(z_Doc.ValorCampoCabecera("ImpReEur")), "0.00")
        LIrpfEur.Text = Format(SL.__DB.__A_Double(z_Doc.ValorCampoCabecera("ImpIrpfEur")), "0.00")
        LTotalEur.Text = Format(SL.__DB.__A_Double(z_Doc.ValorCampoCabecera("ImpTotalEur")), "0.00")
        TSL_InfoError.Visible = False
    End Sub

    ''' <summary>The totals in euros of the saved invoice or order (the order's own: a purchase order has no RE, a sales order no IRPF); the totals shown are then no longer in error.</summary>
    Private Sub MostrarTotales()
        Dim V = Function(c As String) Format(SL.__DB.__A_Double(If(_EsFra, Doc.Fra.DimeValorCampo(_EsCompra, z_Doc.sId, c), If(_EsCompra, Doc.AlbC.DimeValorCampo(z_Doc.sId, c), Doc.AlbV.DimeDato(z_Doc.sId, c)))), "0.00")
        LBaseEur.Text = V("BASE_EUR") : LIvaEur.Text = V("IVA_EUR") : LTotalEur.Text = V("TOTAL_EUR")
        If _EsFra OrElse Not _EsCompra Then LReEur.Text = V("RE_EUR")
        If _EsFra OrElse _EsCompra Then LIrpfEur.Text = V("IRPF_EUR")
        TSL_InfoError.Visible = False
    End Sub

    ''' <summary>The totals in euros repeated in the status bar (and the total in the header's box).</summary>
    Private Sub LBaseEur_TextChanged(sender As Object, e As EventArgs) Handles LBaseEur.TextChanged, LIvaEur.TextChanged, LReEur.TextChanged, LIrpfEur.TextChanged, LTotalEur.TextChanged
        TSL_Base.Text = LBaseEur.Text : TSL_Iva.Text = LIvaEur.Text : TSL_Re.Text = LReEur.Text : TSL_Irpf.Text = LIrpfEur.Text : TSL_Total.Text = LTotalEur.Text
        LTotalEurCab.Text = LTotalEur.Text & " €"
    End Sub

    ''' <summary>
    ''' Entering a line: with "Preguntar precio si es cero" the line left (an article at price 0) asks
    ''' for its price; with "Visualizar siempre el último precio" the line's article's last price for
    ''' the centre and for the third party shows beside Últimos precios (as its tooltip says).
    ''' </summary>
    Private _FilaAnterior As Integer = -1

    Private Sub StrGrLineas_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGrLineas.RowEnter, StrGrLineas.CellEndEdit
        If _Rellenando Then Exit Sub
        Dim g = StrGrLineas.StrGr
        If LinPreguntarPrecioSiEsCeroMenuItem.Checked AndAlso _FilaAnterior >= 0 AndAlso _FilaAnterior <> e.RowIndex AndAlso _FilaAnterior < g.RowCount Then
            With g.Rows(_FilaAnterior)
                If Not .IsNewRow AndAlso If(.Cells(_ColCodigo).Value, "").ToString <> "" AndAlso Val(If(.Cells(_ColPrecio).Value, "").ToString) = 0 Then
                    Dim r As String = InputBox("Precio de " & .Cells(_ColCodigo).Value.ToString, "Precio a cero")
                    If IsNumeric(r) Then .Cells(_ColPrecio).Value = CDbl(r) : _HayCambios = True
                End If
            End With
        End If
        _FilaAnterior = e.RowIndex
        Dim Art As String = If(g.Rows(e.RowIndex).Cells(_ColCodigo).Value, "").ToString
        LUltPrecio.Visible = VisualizarUltimoPrecioMenuItem.Checked AndAlso Art <> ""
        If Not LUltPrecio.Visible Then Exit Sub
        Dim P = Function(Centro As String) If(_EsCompra, Doc.AlbC.DimeUltimoPrecio(Art, "", TTercero.Text, Centro), Doc.AlbV.DimeUltimoPrecio(Art, "", TTercero.Text, Centro))
        LUltPrecio.Text = Format(P(TCentro.Text), "0.00") & " / " & Format(P(""), "0.00")
    End Sub

    ''' <summary>An article typed in a line shows its name and takes its VAT type (the document's purchase or sale one).</summary>
    Private Sub StrGrLineas_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StrGrLineas.CellEndEdit
        If _Rellenando OrElse e.ColumnIndex <> _ColCodigo Then Exit Sub
        With StrGrLineas.StrGr.Rows(e.RowIndex)
            Dim Art As String = If(.Cells(_ColCodigo).Value, "").ToString
            .Cells(_ColNombre).Value = _ST.Core.Empresa.Articulos.DimeNombre(Art)
            .Cells(_ColTipIva).Value = _ST.Core.Empresa.Articulos.DimeTipoIva(_EsCompra, Art)
        End With
    End Sub

    ''' <summary>
    ''' "Bloquear documento" locks the offer's third party, centre and lines against changes (the
    ''' padlock shows beside the third party); "Desbloquear" frees them.
    ''' </summary>
    Private Sub TSB_Bloqueo_Click(sender As Object, e As EventArgs) Handles TSB_BloqueoAbierto.Click, TSB_BloqueoCerrado.Click
        _Bloqueado = sender Is TSB_BloqueoAbierto
        TSB_BloqueoAbierto.Visible = Not _Bloqueado : TSB_BloqueoCerrado.Visible = _Bloqueado : LBloqueado.Visible = _Bloqueado
        TTercero.ReadOnly = _Bloqueado : TCentro.ReadOnly = _Bloqueado : BTercero.Enabled = Not _Bloqueado : BCentro.Enabled = Not _Bloqueado
        StrGrLineas.StrGr.ReadOnly = _Bloqueado
    End Sub

End Class
End Namespace
