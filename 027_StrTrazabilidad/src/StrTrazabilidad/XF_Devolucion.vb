' Drives a return of goods, either a purchase return (AlbC) or goods coming back from an external
' deposit (AlbVDeposito). Scanned elements are first validated by the two ProcesarID overloads,
' which load them into the edit fields. Confirmar then appends each one to _detalles, and
' RellenaDetalle/RellenaLineas rebuild the detail grid and an aggregated line grid from that list.
' Aceptar runs Grabar, which writes a document header and one negative line per aggregated group.
' Grabar then updates (and, where the net weight changed, splits) each element, and closes the
' document. The first accepted element fixes the third party that every later scan must match.
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class XF_Devolucion
    ''' <summary>
    ''' Chooses the whole behaviour of the form: AlbC needs a return reason and a manual confirm
    ''' step. AlbVDeposito hides both, confirms every scan automatically and needs a location.
    ''' </summary>
    Public Enum TiposDevoluciones
        AlbC
        AlbVDeposito
    End Enum

    ''' <summary>
    ''' One row per confirmed element. UnidadesIni and NetoIni are snapshots taken in ProcesarID
    ''' before the operator can edit the fields, and Grabar compares NetoIni with Neto to decide
    ''' whether the element must be split. Codigo, TipoRegistro and Precio are the grouping key used
    ''' by RellenaLineas and Grabar.
    ''' </summary>
    Public Structure detalle
        Public Id As String
        Public Codigo As String
        Public Nombre As String
        Public TipoRegistro As String
        Public Unidades As Decimal
        Public Tara As Decimal
        Public Bruto As Decimal
        Public Neto As Decimal
        Public UnidadesIni As Decimal
        Public NetoIni As Decimal
        Public Precio As Decimal
        Public SSCC As String
        Public IdMotivoDevolucion As Integer
        Public MotivoDevolucion As String
    End Structure

    Public Structure palet
        Public SSCC As String
        Public Unidades As Decimal
        Public Tara As Decimal
        Public Bruto As Decimal
        Public Neto As Decimal
        Public UnidadesIni As Decimal
        Public NetoIni As Decimal
    End Structure

    ''' <summary>
    ''' One aggregated row per distinct Codigo/TipoRegistro/Precio, built by RellenaLineas by
    ''' summing every matching detalle. Grabar writes one document line for each of these.
    ''' </summary>
    Public Structure linea
        Public Codigo As String
        Public Nombre As String
        Public TipoRegistro As String
        Public Unidades As Decimal
        Public Tara As Decimal
        Public Bruto As Decimal
        Public Neto As Decimal
        Public UnidadesIni As Decimal
        Public NetoIni As Decimal
        Public Precio As Decimal
    End Structure

    ''' <summary>
    ''' Set only in the constructor. Load, Aceptar, Grabar, ProcesarID and Confirmar all branch on
    ''' it.
    ''' </summary>
    Private _tipoDevolucion As TiposDevoluciones

    Public CodPedido As String   'Este campo indica si se ha llegado a confirmar la devolucion

    ''' <summary>
    ''' Set True when a scan fills the empty third-party fields and False on every later accepted
    ''' scan.
    ''' </summary>
    Private _esElPrimerRegistro As Boolean
    ''' <summary>
    ''' The grid managers stay Nothing until RellenaDetalle/RellenaLineas first create them, which
    ''' is why Cancelar, Aceptar and Grabar test for Nothing before reading row counts.
    ''' </summary>
    Private _strGridLineas As DorraLor.XtraGridManager
    Private _strGridDetalle As DorraLor.XtraGridManager
    Private _strGridPalets As DorraLor.XtraGridManager
    ''' <summary>
    ''' The list the grids are always regenerated from. Nothing means no confirmed elements:
    ''' Confirmar creates it on first use and BRegVaciar resets it to Nothing.
    ''' </summary>
    Private _detalles As List(Of detalle)
    Private _palets As List(Of palet)
    ''' <summary>
    ''' Rebuilt from scratch on every RellenaLineas call, so it never holds stale totals.
    ''' </summary>
    Private _lineas As List(Of linea)

    ''' <summary>
    ''' The mode must be stored before Load runs, because Load configures the visible controls from
    ''' it.
    ''' </summary>
    Public Sub New(ByVal tipoDevolucion_ As TiposDevoluciones)
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        _tipoDevolucion = tipoDevolucion_
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Cancelar()
    End Sub
    ''' <summary>
    ''' Asks for confirmation only when the detail grid already has rows, since closing discards
    ''' every unsaved detalle. Answering No keeps the form open.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            If Not _strGridDetalle Is Nothing Then
                If _strGridDetalle.GridV.RowCount > 0 Then
                    If MsgBox("¿Desea cancelar la devolución?" & vbCrLf & "DEBERA EMPEZAR DESDE CERO", vbYesNo) = vbNo Then Return False
                End If
            End If

            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Configures captions, the reason combo and the location panel by mode. In deposit mode the
    ''' default location comes from the UbicacionDEP configuration parameter. The window position is
    ''' restored under the key "OpDev", the same key FormClosing saves to.
    ''' </summary>
    Private Sub XF_Devolucion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(Me.TUbicacion)

            Select Case _tipoDevolucion
                Case TiposDevoluciones.AlbC
                    Text = "Devolución de compras"
                    Dim instruccionSql = "COMPRAS=1 AND {OmitirAnulados}"
                    ' Only reasons flagged COMPRAS=1 are offered for purchase returns.
                    ModGlobal._ST.Core.Empresa.MotivosDevolucion.WinRellenaCombo(SL_MotivoDevolucion, instruccionSql, "{CampoNombre}", False, "", "", False)
                    PanelUbicacion.Visible = False
                Case TiposDevoluciones.AlbVDeposito
                    Text = "Retorno de mercancía depositada en almacén externo"
                    SL_MotivoDevolucion.Visible = False
                    LUnidadesIni.Text = "Nº unidades"
                    LNetoIni.Text = "Peso NETO"
                    PanelControl1.Visible = False
                    BConfirmar.Visible = False
                    PanelUbicacion.Visible = True
                    TUbicacion.Text = ModGlobal._ST.Core.ParametroConfiguracion("UbicacionDEP")
            End Select

            SW.Form.Posicion.Recuperar(Me, "OpDev", True)

            ' Focus starts on the scan field so a barcode reader can be used immediately.
            TId.Focus()
            TId.SelectAll()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Aceptar()
    End Sub

    ''' <summary>
    ''' Also reachable through F11, so the Enabled test stops the keyboard from bypassing the
    ''' disabled button. ProcesarID disables it while an element is pending, and Vaciar re-enables
    ''' it only when a third-party name is shown. The checks run in order: location (deposit mode),
    ''' at least one detail row, a third-party code. Only a successful Grabar sets DialogResult OK.
    ''' </summary>
    Private Function Aceptar() As Boolean
        Try
            If BAceptar.Enabled = False Then Return False

            If _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then
                Dim ubicacion = TUbicacion.Text
                Dim nombreUbicacion = ModGlobal._ST.Core.Empresa.Ubicaciones.DimeNombre(ubicacion)
                ' An empty name from the location lookup is treated as an unknown location.
                If nombreUbicacion = "" Then
                    ModGlobal._ST.Core.Utilidades.W_Ko("Ubicacion incorrecta")
                    Return False
                End If
            End If


            If _strGridDetalle Is Nothing Then
                MsgBox("¡NO HAY REGISTROS!")
                Return False
            End If

            If _strGridDetalle.GridV.RowCount = 0 Then
                MsgBox("¡NO HAY REGISTROS!")
                Return False
            End If

            If TCodTercero.Text = "" Then
                MsgBox("Proveedor incorrecto")
                Return False
            End If

            If Grabar() Then
                DialogResult = DialogResult.OK
                Close()
                Return True
            End If

            MsgBox("Hubo errores grabando")
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Writes the whole return. First the header, then one line per linea, then every detail
    ''' element matched to that line, then the document is closed and its edit screen opened. It
    ''' returns True once that sequence completes even when fewer detail rows were matched than
    ''' exist. An exception is shown and the function returns False, so Aceptar reports "Hubo
    ''' errores grabando".
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            If _strGridLineas Is Nothing Then
                MsgBox("No hay líneas!!")
                Return False
            End If

            ' SelectAll first, so that Seleccion is read after every line row has been selected.
            _strGridLineas.GridV.SelectAll()
            Dim n = _strGridLineas.Seleccion.Rows.Count
            If n = 0 Then
                MsgBox("No hay líneas!")
                Return False
            End If

            Dim tipoTercero = TTipoTercero.Text
            Dim codTercero = TCodTercero.Text
            Dim codCentro = TCodCentro.Text
            Dim obs As String = TObservaciones.Text

            If _tipoDevolucion = TiposDevoluciones.AlbC Then
                ' The returned document code is kept in CodPedido. An empty code means the header
                ' was not written, which is checked right after.
                CodPedido = StrTrazabilidad.StrT.Doc.AlbC.GrabarCabecera(Now, Now, tipoTercero, codTercero, codCentro, "", "", "", "", "", "", "", "", "", "", "", obs, "", False, "", "", "", "", "", "", "", False, "", "", False, "", "", "", 0, "", "")
            ElseIf _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then
                CodPedido = ModGlobal._ST.Core.Empresa.Docs.AlbV.GrabarCabecera("D", codTercero, codCentro, Now, Now, tipoTercero, "", "", 0, False, "", "", "", "", False, "", 0, "", False, "", "", "", "", "", "", "", "", "", "", False, "", "", "", "", "", "", "", False, "", False)
            Else
                MsgBox("Tipo de devolución incorrecto")
                Return False
            End If


            If CodPedido = "" Then
                MsgBox("Error grabando cabecera de devolución")
                Return False
            End If

            ' The VAT regime is looked up once for the third party and reused for every line.
            Dim codRegIva = ModGlobal._ST.Core.Empresa.Terceros.DimeRegIva(True, codTercero, codCentro, tipoTercero)
            Dim codPedidoVenta As String = CodPedido
            ' Only the last 15 characters are kept for stamping COD_PEDIDO_VENTA on elements. For
            ' example, a 20-character code keeps characters 6 to 20.
            If codPedidoVenta.Length > 15 Then codPedidoVenta = codPedidoVenta.Substring(codPedidoVenta.Length - 15)
            Dim n_ok = 0
            ' nreg is the 1-based document line number. It is also stamped as LIN_PEDIDO on that
            ' line's elements, linking each element back to its line.
            Dim nreg = 0

            For Each fila As DataRow In _strGridLineas.Seleccion.Rows
                nreg += 1
                Dim Unidades As Decimal = ModGlobal._Sesion.Db.A_Decimal(fila("Unidades"))
                Dim Neto As Double = ModGlobal._Sesion.Db.A_Double(fila("Neto"))
                Dim Precio As Decimal = ModGlobal._Sesion.Db.A_Decimal(fila("Precio"))

                Dim tipoRegistro As String = fila("TipoRegistro").ToString
                Dim codigoArticulo As String = fila("Codigo").ToString
                Dim tipoPrecio As Integer = ModGlobal._ST.Core.Empresa.Articulos.DimeTipoPrecio(codigoArticulo)
                Dim nombreArticulo As String = fila("Nombre").ToString
                Dim codOperacionTercero As String = ""
                Dim coefTO As Double
                ' The values left in codOperacionTercero and coefTO after this call are what the
                ' AlbC line writer receives.
                ModGlobal._ST.Core.Sistema.TiposOperacion.DimeTipos(Now, codRegIva, codOperacionTercero, coefTO, 0)

                If _tipoDevolucion = TiposDevoluciones.AlbC Then
                    ' Quantities are negated because the document records goods going back: 10
                    ' units and 25.5 kg become -10 and -25.5.
                    StrTrazabilidad.StrT.Doc.AlbC.NuevaLinea(CodPedido, nreg, 0, 0, -Unidades, -Neto, tipoPrecio, codigoArticulo, nombreArticulo, Precio, codOperacionTercero, coefTO)
                ElseIf _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then
                    ' Both quantity pairs are written negative here as well. LInfo plus Refresh
                    ' shows progress while the loop is still running.
                    ModGlobal._ST.Core.Empresa.Docs.AlbV.GrabarLinea(CodPedido, Now, codigoArticulo, codTercero, codCentro, tipoTercero, codRegIva, -Unidades, -Neto, Precio, -Unidades, -Neto, 0, 0, "", "", "", False, 0, "", "")
                    LInfo.Text = "Grabada línea " & codigoArticulo & " - " & Format(Neto, "0.00") & " kg"
                    Refresh()
                End If


                ' While nueva_etiqueta is True, no label is printed for the elements of this line.
                ' In deposit mode it is always True. In AlbC mode the question is asked once per
                ' line when ChEtiquetar is checked, and a No answer sets it True.
                Dim nueva_etiqueta As Boolean = False
                If _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then
                    nueva_etiqueta = True
                Else
                    If ChEtiquetar.Checked = True Then
                        If MsgBox("¿Va a querer una nueva etiqueta por cada elemento devuelto?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then nueva_etiqueta = True
                    End If
                End If
                Dim Ubicacion = TUbicacion.Text

                ' The detail grid is scanned in full for every line, so the work grows with lines
                ' times details.
                _strGridDetalle.GridV.SelectAll()
                For Each filaD As DataRow In _strGridDetalle.Seleccion.Rows
                    ' Detail rows are matched to the current line on TipoRegistro, Codigo and
                    ' Precio.
                    If filaD("TipoRegistro").ToString = tipoRegistro AndAlso filaD("Codigo").ToString = codigoArticulo AndAlso ModGlobal._Sesion.Db.A_Decimal(filaD("Precio")) = Precio Then
                        Dim Id As String = filaD("Id").ToString
                        ' This variable holds the detail's NetoIni, the net weight captured at
                        ' scan time.
                        Dim unidadesForzosas As Decimal = ModGlobal._Sesion.Db.A_Decimal(filaD("NetoIni"))
                        Dim kgneto As Decimal = ModGlobal._Sesion.Db.A_Decimal(filaD("Neto"))
                        Dim kgtara As Decimal = ModGlobal._Sesion.Db.A_Decimal(filaD("Tara"))
                        Dim unidadesDet As Integer = ModGlobal._Sesion.Db.A_Integer(filaD("Unidades"))
                        Dim IdMotivo As Integer = ModGlobal._Sesion.Db.A_Integer(filaD("IdMotivoDevolucion"))

                        Dim IdDividido As String
                        ' A changed net weight means only part of the element is returned. A
                        ' logistics record is built with the counted units and a visor gross of
                        ' neto plus tara (8.0 kg + 0.5 kg gives 8.5 kg), and Dividir returns the
                        ' Id of the separated part. An unchanged weight keeps the original Id.
                        If unidadesForzosas <> kgneto Then
                            Dim LogisticaDev As CalriRia.__Logistica = CalriRia.__Logistica.__NuevaLogistica(ModGlobal._ST.Core, Id)
                            LogisticaDev.NumBultos = unidadesDet
                            LogisticaDev.PesoBrutoVisor = kgneto + kgtara
                            IdDividido = ModGlobal._ST.Core.Empresa.ProduccionElementos.Dividir(Id, LogisticaDev, "", "", False)
                        Else
                            IdDividido = Id
                        End If

                        ' The location and destination updates are applied to IdDividido, the same
                        ' element that gets the label.
                        If _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then ModGlobal._ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(IdDividido, Ubicacion, False, "", "", CodPedido)
                        If _tipoDevolucion = TiposDevoluciones.AlbC Then
                            ' Purchase returns mark the element as Devolucion, link it to the
                            ' document and line, store the reason and clear its pallet. Deposit
                            ' returns set the destination back to Almacen and link it.
                            ModGlobal._ST.Core.Empresa.ProduccionElementos.ActualizarId(IdDividido, {"Destino", "COD_PEDIDO_VENTA", "LIN_PEDIDO", "IdMotivo", "COD_PALET"}, {"Devolucion", codPedidoVenta, nreg, IdMotivo, "NULL"})
                        Else
                            ModGlobal._ST.Core.Empresa.ProduccionElementos.ActualizarId(IdDividido, {"Destino", "COD_PEDIDO_VENTA", "LIN_PEDIDO"}, {"Almacen", codPedidoVenta, nreg})
                        End If

                        If nueva_etiqueta = False Then
                            If ChEtiquetar.Checked = True Then
                                SacarEtiqueta(IdDividido)
                            End If
                        End If

                        ' Every detail belongs to exactly one Codigo/TipoRegistro/Precio group, so
                        ' a full pass leaves n_ok equal to the detail row count.
                        n_ok += 1
                    End If
                Next
            Next

            If n_ok = _strGridDetalle.GridV.RowCount Then
                MsgBox("PROCESO FINALIZADO SIN ERRORES")
            Else
                ' This message is only informative. The document is still closed below.
                MsgBox("SE HA GENERADO EL DOCUMENTO DE ABONO. SE HAN ACTUALIZADO " & n_ok & " REGISTROS DE DETALLE Y SE DEBERÍAN HABER ACTUALIZADO " & _strGridDetalle.GridV.RowCount)
            End If

            ' For purchase returns the header is marked as type D, totals are recalculated, and
            ' only then is the document closed and opened for editing.
            If _tipoDevolucion = TiposDevoluciones.AlbC Then
                StrTrazabilidad.StrT.Doc.AlbC.Actualizar(CodPedido, {"TIPO"}, {"D"}, False)

                Dim netoDoc As Double
                Dim brutoDoc As Double
                ModGlobal._ST.Core.Empresa.Docs.AlbC.Calcular(CodPedido, netoDoc, brutoDoc, False)

                StrTrazabilidad.StrT.Doc.AlbC.Cerrar(CodPedido, False, False, True, "", "", 0, False)
                StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar(CodPedido, False, TCodTercero.Text, True)
            ElseIf _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then
                ' Deposit returns follow the same order: calculate, close, then open the sales
                ' document editor.
                ModGlobal._ST.Core.Empresa.Docs.AlbV.Calcula(CodPedido, False, False)
                ModGlobal._ST.Core.Empresa.Docs.AlbV.Cerrar(CodPedido, DateTime.MinValue, False, "", 0, False, False)
                ModGlobal._ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(CodPedido, Nothing)
            End If


            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Prints a return label for one element. The model comes from the EtiDevolucionCompra
    ''' parameter and falls back to "DEV" when that is empty. Any failure is shown and returns
    ''' False; Grabar ignores the result, so one failed label does not stop the save loop.
    ''' </summary>
    Private Function SacarEtiqueta(ByVal Id As String) As Boolean
        Try
            Dim ModeloEtiqueta As String = ModGlobal._ST.Core.ParametroConfiguracion("EtiDevolucionCompra")
            If ModeloEtiqueta = "" Then ModeloEtiqueta = "DEV"

            Dim miEle As New Elemento()
            miEle.CargarDatos(Id, "")
            miEle.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Devolucion, ModeloEtiqueta, "", 0, "", LInfoComEti, 0, False)
            ModGlobal._ST.Core.Utilidades.W_Ok("Etiqueta OK", 0)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try
            ' Enter completes a scan. Any exception here is swallowed silently.
            If e.KeyCode = Keys.Enter Then ProcesarID()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Normalises the scanned text before processing. A text of 20 or more characters starting with
    ''' "00" loses that prefix and is cut to 18 characters, and a 4-character text is resolved
    ''' through DimeIdDadoCodCorto. An 18-character result is expanded as a grouping into its
    ''' elements. Anything else is processed as a single element Id.
    ''' </summary>
    Private Function ProcesarID() As Boolean
        Try
            Dim smallId As String = TId.Text

            If smallId = "" Then Return True

            If smallId.Length >= 20 Then If smallId.Substring(0, 2) = "00" Then smallId = smallId.Substring(2, 18)
            If smallId.Length = 4 Then smallId = Elemento.DimeIdDadoCodCorto(smallId, False, 0, True)

            If smallId.Length = 18 Then
                Dim Tabla As DataTable = ModGlobal._ST.Core.Empresa.ProduccionAgrupaciones.DimeElementos(smallId, , , "Id,TipoRegistro")
                If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then
                    ModGlobal._ST.Core.Utilidades.W_Ko("No hay elementos en la agrupación " & TId.Text)
                    Return False
                End If
                ' A grouping with one element is handled like a single scan. With several, each is
                ' confirmed straight away, so the edit fields are emptied before the next element
                ' is loaded. A rejected element just calls Vaciar and the loop continues.
                If Tabla.Rows.Count = 1 Then
                    Return ProcesarID(Tabla.Rows(0)(0).ToString)
                End If
                For Each fila As DataRow In Tabla.Rows
                    ProcesarID(fila(0).ToString, True)
                Next fila

                ' This overwrites the per-element message from Confirmar. The count is the number
                ' of elements found in the grouping, not the number accepted.
                LInfo.Text = "Registrado ID: " & smallId & "    Nº cajas: " & Tabla.Rows.Count.ToString
                LInfo.Refresh()
            Else
                Return ProcesarID(smallId)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Validates one element and loads it into the edit fields. An empty Id clears the fields. An
    ''' Id already in _detalles, or one not found, is rejected. AlbC mode needs Origen Recepcion, a
    ''' purchase document, and that document's third party equal to the element's PROVEEDOR. Deposit
    ''' mode needs Destino Almacen. Every rejection calls Vaciar, which keeps the confirmed list.
    ''' </summary>
    Private Function ProcesarID(ByVal Id As String, Optional pulsarConfirmar As Boolean = False) As Boolean

        Try


            If Id = "" Then
                Vaciar()
                Return True
            End If

            ' The confirm button is hidden in deposit mode, so every element there is confirmed
            ' automatically.
            If _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then pulsarConfirmar = True

            ' Only confirmed elements are checked here. An element loaded but not yet confirmed is
            ' not in the list.
            If Not _detalles Is Nothing Then
                For Each elem In _detalles
                    If elem.Id = Id Then
                        ModGlobal._ST.Core.Utilidades.W_Ko("Id repetido:" & Id)
                        Vaciar()
                        Return False
                    End If
                Next
            End If

            Dim filaEle = ModGlobal._ST.Core.Empresa.ProduccionElementos.DataRow(Id)
            If filaEle Is Nothing Then
                ModGlobal._ST.Core.Utilidades.W_Ko(Id & " NO ENCONTRADO")
                Vaciar()
                Return False
            End If

            Dim Origen = filaEle("Origen").ToString
            Dim Destino = filaEle("Destino").ToString


            Dim codPedidoElem As String = ""
            Dim linPedido As Integer
            Dim precio As Decimal = 0
            Dim codTercero As String = ""
            Dim codCentro As String = ""
            Dim tipoTercero As String = ""

            If _tipoDevolucion = TiposDevoluciones.AlbC Then
                If Origen <> "Recepcion" Then
                    ModGlobal._ST.Core.Utilidades.W_Ko("No se puede devolver una mercancía con origen: " & Origen)
                    Vaciar()
                    Return False
                End If

                codPedidoElem = filaEle("CodPedidoCompra").ToString
                If codPedidoElem = "" Then
                    MsgBox("El registro no pertenece a ningún documento de compra para gestinar la devolución")
                    Vaciar()
                    Return False
                End If
                linPedido = ModGlobal._Sesion.Db.A_Integer(filaEle("LinPedidoCompra"))
                ' The price comes from the purchase line's PRECIO_DIV column. When no line row is
                ' returned, the price stays 0.
                Dim filaLin = StrTrazabilidad.StrT.Doc.AlbC.Linea.Datarow(codPedidoElem, linPedido, "PRECIO_DIV")
                If Not filaLin Is Nothing Then precio = ModGlobal._Sesion.Db.A_Decimal(filaLin(0))


                Dim Proveedor As String = filaEle("PROVEEDOR").ToString

                ' The values left in tipoTercero and codCentro after this call are what gets
                ' copied into, or compared against, the third-party fields.
                codTercero = ModGlobal._ST.Core.Empresa.Docs.AlbC.DimeTercero(codPedidoElem, tipoTercero, codCentro)

                If codTercero <> Proveedor Then
                    MsgBox("El proveedor es incorrecto...." & codTercero & " <> " & Proveedor)
                    Vaciar()
                    Return False
                End If

            ElseIf _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then
                If Destino <> "Almacen" Then
                    ModGlobal._ST.Core.Utilidades.W_Ko("No se puede devolver una mercancía que no tiene destin Almacen. El registro es: " & Destino)
                    Vaciar()
                    Return False
                End If
                codPedidoElem = filaEle("Cod_Pedido_Venta").ToString
                linPedido = ModGlobal._Sesion.Db.A_Integer(filaEle("Lin_Pedido"))
                codTercero = ModGlobal._ST.Core.Empresa.Docs.AlbV.DimeTercero(codPedidoElem, tipoTercero, codCentro, "", "")
            End If


            ' Setting the code fires TCodArticulo_EditValueChanged, which fills the name. An empty
            ' name right after therefore means the article is unknown.
            TCodArticulo.Text = filaEle("COD_ARTICULO").ToString
            If TNombreArticulo.Text = "" Then
                MsgBox("Articulo incorrecto " & TCodArticulo.Text)
                Vaciar()
                Return False
            End If

            If TCodTercero.Text = "" Then
                ' Setting these fields fires the name handlers for the third party and its centre,
                ' so the checks below see freshly looked-up names.
                TCodTercero.Text = codTercero
                TCodCentro.Text = codCentro
                TTipoTercero.Text = tipoTercero

                ' A centre name is required only when a centre code was set. An empty centre code
                ' passes.
                If TNombreTercero.Text = "" OrElse (TNombreCentro.Text = "" AndAlso TCodCentro.Text <> "") Then
                    MsgBox("TERCERO incorrecto")
                    Vaciar()
                    Return False
                End If

                _esElPrimerRegistro = True
            Else
                _esElPrimerRegistro = False
                ' All three values must equal those fixed by the first accepted scan.
                If TCodTercero.Text = codTercero AndAlso TCodCentro.Text = codCentro AndAlso TTipoTercero.Text = tipoTercero Then
                    'OK
                Else
                    MsgBox("El tercero o el centro no concuerda con anteriores lecturas: CODIGO:" & codTercero & " Centro:" & codCentro & " Tipo:" & tipoTercero)
                    Vaciar()
                    Return False
                End If
            End If
            Tsscc.Text = filaEle("COD_PALET").ToString


            ' "0.00##" shows two to four decimals: 1.5 becomes "1.50" and 1.23456 becomes
            ' "1.2346".
            TPrecio.Text = Format(precio, "0.00##")

            TTipoRegistro.Text = filaEle("TipoRegistro").ToString
            ' Each assignment fires TTara_EditValueChanged, which recomputes TNeto. Tara and bruto
            ' must therefore be set before TNetoIni copies TNeto below: bruto 12.40 with tara 0.40
            ' gives a net of "12.00".
            TTara.Text = Format(ModGlobal._Sesion.Db.A_Double(filaEle("TARA")), "0.00")
            TBruto.Text = Format(ModGlobal._Sesion.Db.A_Double(filaEle("PESO_BRUTO")), "0.00")

            ' TIPO_PR 0 takes the unit count from NUM_BULTOS. Any other value takes it from
            ' NumUnidades.
            If ModGlobal._Sesion.Db.A_Integer(filaEle("TIPO_PR")) = 0 Then
                TUnidades.Text = filaEle("NUM_BULTOS").ToString
            Else
                TUnidades.Text = filaEle("NumUnidades").ToString
            End If

            TUnidadesIni.Text = TUnidades.Text
            TNetoIni.Text = TNeto.Text


            ' In AlbC mode the operator can review or edit the values, then press Confirmar (or
            ' F3), or use BReleer to drop the element.
            If BConfirmar.Visible Then
                BConfirmar.Enabled = True
                BReleer.Enabled = True
                BConfirmar.Focus()
            End If

            ' These controls stay disabled while an element is pending. Confirmar or any rejection
            ' restores them through Vaciar.
            TId.Enabled = False
            BAceptar.Enabled = False
            BCancelar.Enabled = False


            If pulsarConfirmar Then
                TId.Text = Id
                Confirmar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Clears only the pending element's fields. The third-party fields and _detalles are kept.
    ''' Every rejection and every confirmation goes through here, and it is what re-enables
    ''' scanning.
    ''' </summary>
    Private Function Vaciar() As Boolean
        Try
            TId.Text = ""
            TCodArticulo.Text = ""
            TTipoRegistro.Text = ""
            Tsscc.Text = ""
            TPrecio.Text = ""
            TNetoIni.Text = ""
            TTara.Text = ""
            TBruto.Text = ""
            TNeto.Text = ""
            TUnidadesIni.Text = ""
            TUnidades.Text = ""

            TId.Enabled = True
            BConfirmar.Enabled = False
            BReleer.Enabled = False
            TId.Focus()
            If TNombreTercero.Text <> "" Then BAceptar.Enabled = True Else BAceptar.Enabled = False

            BCancelar.Enabled = True

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Keeps the article name in step with the code. ProcesarID relies on an empty name to reject
    ''' unknown articles.
    ''' </summary>
    Private Sub TCodArticulo_EditValueChanged(sender As Object, e As EventArgs) Handles TCodArticulo.EditValueChanged
        Try
            If TCodArticulo.Text = "" Then
                TNombreArticulo.Text = ""
            Else
                TNombreArticulo.Text = ModGlobal._ST.Core.Empresa.Articulos.DimeNombre(TCodArticulo.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Fills the third-party name. Vaciar later uses this name to decide whether BAceptar is
    ''' enabled.
    ''' </summary>
    Private Sub TCodTercero_EditValueChanged(sender As Object, e As EventArgs) Handles TCodTercero.EditValueChanged
        Try
            If TCodTercero.Text = "" Then
                TNombreTercero.Text = ""
            Else
                TNombreTercero.Text = ModGlobal._ST.Core.Empresa.Terceros.DimeNombre(TCodTercero.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs when any of the three fields changes. A centre name is looked up only when type, code
    ''' and centre are all filled.
    ''' </summary>
    Private Sub TTipoTercero_EditValueChanged(sender As Object, e As EventArgs) Handles TTipoTercero.EditValueChanged, TCodTercero.EditValueChanged, TCodCentro.EditValueChanged
        Try
            If TTipoTercero.Text = "" OrElse TCodCentro.Text = "" OrElse TCodTercero.Text = "" Then
                TNombreCentro.Text = ""
            Else
                TNombreCentro.Text = ModGlobal._ST.Core.Empresa.Centros.DimeNombreCentro(TTipoTercero.Text, TCodTercero.Text, TCodCentro.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Net is always gross minus tare, recomputed whenever either one changes. Errors from partly
    ''' typed text are ignored.
    ''' </summary>
    Private Sub TTara_EditValueChanged(sender As Object, e As EventArgs) Handles TBruto.EditValueChanged, TTara.EditValueChanged
        Try
            Dim bruto = TBruto.Text.A_Decimal
            Dim tara = TTara.Text.A_Decimal

            TNeto.Text = Format(bruto - tara, "0.00##")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the detail grid from _detalles, then the line grid from the same table. When
    ''' _detalles is Nothing, both grids and the counter are emptied and _lineas is dropped. LNReg
    ''' shows how many elements are confirmed.
    ''' </summary>
    Private Function RellenaDetalle() As Boolean
        Try

            If _strGridDetalle Is Nothing Then
                ' The grid is created here the first time it is needed.
                _strGridDetalle = New DorraLor.XtraGridManager(GridDetalle, ModGlobal._Sesion.Db, "DevAlbCDetalle", "Defecto", "")
            End If

            If _detalles Is Nothing Then
                _lineas = Nothing
                If Not _strGridLineas Is Nothing Then _strGridLineas.VaciarLista()
                _strGridDetalle.VaciarLista()
                LNReg.Text = "0"
            Else
                Dim TB = SL.Datos.A_DataTable(Of detalle)(_detalles, "")
                If TB Is Nothing Then
                    _strGridLineas.VaciarLista()
                    _strGridDetalle.VaciarLista()
                    LNReg.Text = "0"
                Else
                    _strGridDetalle.RellenaLista(TB)
                    LNReg.Text = TB.Rows.Count.ToString
                End If

                ' The line grid is always derived from the same table just shown in the detail
                ' grid, so the two stay in step.
                Return RellenaLineas(TB)
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds one linea per distinct Codigo/Nombre/TipoRegistro/Precio and sums each numeric column
    ''' over the detail rows with the same Codigo, TipoRegistro and Precio. For example, details of
    ''' article A at 2.00 with Neto 5 and 7, plus one at 2.50 with Neto 3, give two lines with Neto
    ''' 12 and 3.
    ''' </summary>
    Private Function RellenaLineas(ByVal dt As DataTable) As Boolean
        Try
            _lineas = New List(Of linea)

            If _strGridLineas Is Nothing Then
                _strGridLineas = New DorraLor.XtraGridManager(GridLineas, ModGlobal._Sesion.Db, "DevAlbCLin", "Defecto", "")
            End If

            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                _strGridLineas.VaciarLista()
                Exit Try
            End If

            Dim Dv As DataView = dt.DefaultView
            ' ToTable with True returns only distinct rows over the listed columns.
            Dim Tabla = Dv.ToTable(True, "Codigo", "Nombre", "TipoRegistro", "Precio")

            If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then
                _strGridLineas.VaciarLista()
                Exit Try
            End If

            For Each filaT As DataRow In Tabla.Rows
                Dim nueva As New linea
                nueva.Codigo = filaT(0).ToString
                nueva.Nombre = filaT(1).ToString
                nueva.TipoRegistro = filaT(2).ToString
                nueva.Precio = ModGlobal._Sesion.Db.A_Decimal(filaT(3))

                nueva.Unidades = 0
                nueva.Tara = 0
                nueva.Bruto = 0
                nueva.Neto = 0
                nueva.UnidadesIni = 0
                nueva.NetoIni = 0

                ' Every detail row is scanned for every distinct group, so each detail is added to
                ' exactly one line.
                For Each filaD As DataRow In dt.Rows
                    Dim CodArticulo = filaD("Codigo").ToString
                    Dim tipoRegistro = filaD("TipoRegistro").ToString
                    Dim precio = ModGlobal._Sesion.Db.A_Decimal(filaD("Precio"))

                    If nueva.Codigo = CodArticulo AndAlso nueva.TipoRegistro = tipoRegistro AndAlso nueva.Precio = precio Then
                        nueva.Unidades += ModGlobal._Sesion.Db.A_Decimal(filaD("Unidades"))
                        nueva.UnidadesIni += ModGlobal._Sesion.Db.A_Decimal(filaD("UnidadesIni"))
                        nueva.Tara += ModGlobal._Sesion.Db.A_Decimal(filaD("Tara"))
                        nueva.Bruto += ModGlobal._Sesion.Db.A_Decimal(filaD("Bruto"))
                        nueva.Neto += ModGlobal._Sesion.Db.A_Decimal(filaD("Neto"))
                        nueva.NetoIni += ModGlobal._Sesion.Db.A_Decimal(filaD("NetoIni"))
                    End If
                Next

                _lineas.Add(nueva)
            Next

            Dim TB = SL.Datos.A_DataTable(Of linea)(_lineas, "")
            If TB Is Nothing Then
                Return _strGridLineas.VaciarLista()
            Else
                Return _strGridLineas.RellenaLista(TB)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BConfirmar_Click(sender As Object, e As EventArgs) Handles BConfirmar.Click
        Confirmar()
    End Sub


    ''' <summary>
    ''' Adds the pending element to _detalles. When the button is visible but disabled, nothing is
    ''' pending and F3 does nothing. AlbC needs a return reason; deposit mode needs a location. The
    ''' Id is re-read from TId, which ProcesarID overwrites with the resolved Id before
    ''' auto-confirming.
    ''' </summary>
    Private Function Confirmar() As Boolean
        Try
            If BConfirmar.Visible = True AndAlso BConfirmar.Enabled = False Then Exit Try
            LInfo.Text = ""

            Dim IdMotivoDevolucion As Integer = SL_MotivoDevolucion.ValorId
            If _tipoDevolucion = TiposDevoluciones.AlbC Then
                If IdMotivoDevolucion = 0 Then
                    ModGlobal._ST.Core.Utilidades.W_Ko("¡Indique motivo de devolucion!", 0, False)
                    Return False
                End If
            ElseIf _tipoDevolucion = TiposDevoluciones.AlbVDeposito Then
                Dim ubicacion As String = TUbicacion.Text
                If ubicacion.Trim = "" Then
                    ModGlobal._ST.Core.Utilidades.W_Ko("¡Indique antes la ubicación!", 0, False)
                    Vaciar()
                    Return False
                End If

            End If


            Dim smallId = TId.Text
            ' The same "00" prefix rule as the scan normaliser, so a 20-character "00" code is
            ' stored as the 18 characters after the prefix.
            If smallId.Length >= 20 Then
                If smallId.Substring(0, 2) = "00" Then
                    smallId = smallId.Substring(2, 18)
                End If
            End If

            Dim nuevo As New detalle
            nuevo.Id = smallId
            nuevo.Codigo = TCodArticulo.Text
            nuevo.Nombre = TNombreArticulo.Text
            nuevo.TipoRegistro = TTipoRegistro.Text
            nuevo.Unidades = TUnidades.Text.A_Decimal
            nuevo.Tara = TTara.Text.A_Decimal
            nuevo.Bruto = TBruto.Text.A_Decimal
            nuevo.Neto = TNeto.Text.A_Decimal
            nuevo.UnidadesIni = TUnidadesIni.Text.A_Decimal
            nuevo.NetoIni = TNetoIni.Text.A_Decimal
            nuevo.Precio = TPrecio.Text.A_Decimal
            nuevo.IdMotivoDevolucion = IdMotivoDevolucion
            ' The reason text is stored for display. In deposit mode the combo is hidden, so these
            ' values come from an untouched combo.
            nuevo.MotivoDevolucion = SL_MotivoDevolucion.Text
            nuevo.SSCC = Tsscc.Text

            If _detalles Is Nothing Then _detalles = New List(Of detalle)
            _detalles.Add(nuevo)

            ' Rebuilding both grids right after every add keeps the line totals current.
            RellenaDetalle()

            LInfo.Text = "Registrado ID: " & TId.Text & "    Peso BRUTO: " & Format(nuevo.Bruto, "0.00") & "    Peso NETO: " & Format(nuevo.Neto, "0.00")
            LInfo.Refresh()
            Vaciar()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Drops the pending element without adding it.
    ''' </summary>
    Private Sub BReleer_Click(sender As Object, e As EventArgs) Handles BReleer.Click
        Vaciar()
    End Sub

    ''' <summary>
    ''' Empties both grids and saves the window position under "OpDev", the key Load restores from.
    ''' </summary>
    Private Sub XF_Devolucion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If Not _strGridDetalle Is Nothing Then _strGridDetalle.VaciarLista()

            If Not _strGridLineas Is Nothing Then _strGridLineas.VaciarLista()

            SW.Form.Posicion.Guardar(Me, "OpDev", True, Nothing, Nothing, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Discards every confirmed element. RellenaDetalle with a Nothing list empties both grids.
    ''' </summary>
    Private Sub BRegVaciar_Click(sender As Object, e As EventArgs) Handles BRegVaciar.Click
        Try
            _detalles = Nothing
            RellenaDetalle()
            SW.Util.DarMensaje("Ok")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the detalle whose Id is the first column of the current detail row. Exit Sub right
    ''' after Remove is needed, because a List changed inside For Each makes the next iteration
    ''' throw.
    ''' </summary>
    Private Sub BRegEliminarSeleccion_Click(sender As Object, e As EventArgs) Handles BRegEliminarSeleccion.Click
        Try
            If _strGridDetalle Is Nothing Then Exit Try
            Dim filaActual = _strGridDetalle.FilaActual
            If filaActual Is Nothing Then
                SW.Util.DarMensaje("No hay selección")
            Else
                Dim Id = filaActual(0).ToString
                If Id = "" Then Exit Try
                For Each elem In _detalles
                    If elem.Id = Id Then
                        _detalles.Remove(elem)
                        SW.Util.DarMensaje("OK")
                        RellenaDetalle()
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub XF_Devolucion_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F3 confirms the pending element and F11 accepts the whole return, through the same
            ' guards as the buttons.
            Select Case e.KeyCode
                Case Keys.F3
                    Confirmar()
                Case Keys.F11
                    Aceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Focus goes back to the scan field on reactivation, but only when no element is pending.
    ''' </summary>
    Private Sub XF_Devolucion_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Try
            If TId.Enabled Then
                TId.Focus()
                TId.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TUbicacion_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TUbicacion.ButtonClick
        Try
            ' Only locations flagged CH_RECEPCION=1 are offered.
            Dim Instruccion As String = "CH_RECEPCION=1 AND {OmitirAnulados}"
            ModGlobal._ST.Core.Empresa.Ubicaciones.WinPantallaSeleccionarTactil(TUbicacion, Instruccion, "", "{CampoCodigo}", "", "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TId_EditValueChanged(sender As Object, e As EventArgs) Handles TId.EditValueChanged

    End Sub
End Class


End Namespace
