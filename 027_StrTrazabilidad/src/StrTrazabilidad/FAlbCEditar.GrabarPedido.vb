' Supports the purchase-order form with four tasks: listing earlier prices for the article in the
' current grid row, normalising and checking a part number when its box loses focus, sending third
' parties that need a contract to contract-based document generation, and saving the order.
' GrabarPedido runs its checks in a fixed order and writes nothing until all of them pass. It then
' inserts a new header, or rewrites the existing one, and saves the lines and runs the summary
' calculation only after the header is stored. _CodigoPedido is the shared state. When it is empty
' the header is inserted, and once the insert returns a code it is stored there, so every later
' save on this form takes the UPDATE path.
Imports StrTrazabilidad.StrT
Imports CalriRia
Imports SW
Imports DorraLor
Imports StrExtensiones
Imports NorsaNia
Imports SL
Imports DevExpress.XtraLayout.Customization

Namespace StrTrazabilidad
Partial Friend Class FAlbCEditar
    Inherits System.Windows.Forms.Form

#Region "Metodos Varios"
    ''' <summary>
    ''' Lists the earlier purchase lines for one article, joining lines, headers and third parties,
    ''' with the newest order date first. Returns True only when the list dialog ends with OK. Any
    ''' other dialog result, or a caught exception, falls through to the Function's default False.
    ''' </summary>
    Private Function MostrarUltimosPrecios(Optional SoloClienteActual As Boolean = False) As Boolean
        Try


            Dim txt As String = ""
            Dim txtEspecial As String = ""
            Dim strSql As String

            Dim codArticulo As String
            Dim fila As Integer

            ' Picks the price column to match the form's currency. For pts or euros it uses a
            ' fixed column and a literal label, so for MonedaEur the query selects
            ' L.PRECIO_EUR,'euros' AS Moneda. Any other currency reads PRECIO_DIV and takes the
            ' label from each line's own DIVISA column.
            If CoDivisa.Text = _ST.Core.MonedaPts Then
                txt = "PRECIO_PTS"
                txtEspecial = "'pts'"
            ElseIf CoDivisa.Text = _ST.Core.MonedaEur Then
                txt = "PRECIO_EUR"
                txtEspecial = "'euros'"
            Else
                txt = "PRECIO_DIV"
                txtEspecial = "L.DIVISA"
            End If

            ' The article comes from the row of the grid's current cell, so the caller must have a
            ' cell positioned on an article line.
            fila = StrGrLineas.StrGr.CurrentCell.RowIndex
            codArticulo = StrGrLineas.StrGr.Item(_ColCodArticulo, fila).Value.ToString


            strSql = "SELECT L." & txt & "," & txtEspecial & " AS Moneda,C.FECHA_PEDIDO [F.pedido],C.FECHA_ENTREGA [F.recepción],C.COD_TERCERO [Proveedor],T.NOMBRE [Nombre],L.UD_REAL AS UD,L.KG_REAL AS KG "
            strSql = strSql & "FROM " & _TablaL & " AS L, " & _TablaC & " AS C," & _ST.Core.Empresa.TablaTerceros & " AS T "
            ' Single quotes are doubled so that an apostrophe in the code stays inside the SQL
            ' string literal.
            strSql = strSql & "WHERE C.COD_PEDIDO=L.COD_PEDIDO AND L.COD_ARTICULO='" & Replace(codArticulo, "'", "''") & "' AND T.COD_TERCERO=C.COD_TERCERO "
            ' With SoloClienteActual, only headers of the third party currently typed in TTercero
            ' are listed.
            If SoloClienteActual Then strSql = strSql & " AND C.COD_TERCERO='" & Replace(TTercero.Text, "'", "''") & "'"
            strSql = strSql & " ORDER BY C.FECHA_PEDIDO DESC"

            Dim F As New FGrDatos
            If F.MostrarLista(_Sesion.Db, strSql, "Ultimos precios", False, False, True, True, True, Nothing) = DialogResult.OK Then
                Return True
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Menu entry 0 limits the price history to the current supplier.
    ''' </summary>
    Private Sub _MePreciosArt_0_Click(sender As Object, e As EventArgs) Handles _MePreciosArt_0.Click
        MostrarUltimosPrecios(True)
    End Sub
    ''' <summary>
    ''' Menu entry 1 shows the price history for every supplier of the article.
    ''' </summary>
    Private Sub _MePreciosArt_1_Click(sender As Object, e As EventArgs) Handles _MePreciosArt_1.Click
        MostrarUltimosPrecios(False)
    End Sub
    ''' <summary>
    ''' Expands a short numeric entry into the PP- form, so "42" becomes "PP-00042". It then checks
    ''' that the part exists in TB_PARTES. A missing part only raises a warning, and the typed text
    ''' is kept.
    ''' </summary>
    Private Sub TParte_Leave(sender As Object, e As EventArgs) Handles TParte.Leave
        Try


            If TParte.Text <> "" Then
                ' "PP-00042" is exactly eight characters, so a value that is already formatted
                ' skips this step. Any entry of eight or more characters passes through unchanged.
                If Len(TParte.Text) < 8 Then
                    If IsNumeric(TParte.Text) Then
                        TParte.Text = "PP-" & Format(TParte.Text.A_Integer, "00000")
                    Else
                        ' A short non-numeric entry is reported here but not cleared, and the
                        ' lookup below still runs with it.
                        MsgBox("NUMERO DE PARTE INCORRECTO")
                    End If
                End If
            End If
            If TParte.Text = "" Then Exit Sub
            Dim strSql As String
            strSql = "SELECT PARTE FROM TB_PARTES WHERE PARTE='" & Replace(TParte.Text, "'", "''") & "'"
            Dim Valores() As Object = _Sesion.Db.DimeValorCampos(strSql)
            ' A Nothing result is treated as no matching part.
            If Valores Is Nothing Then
                MsgBox("NO EXISTE EL PARTE:" & TParte.Text)
            Else
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the third party requires a contract. In that case the user picks a current
    ''' contract and may generate the document the contract names, which is then opened. This form
    ''' closes either way. Returns the default False when no contract is required. GrabarPedido
    ''' stops saving whenever this returns True.
    ''' </summary>
    Private Function RequiereContrato(codTercero As String) As Boolean
        If _ST.Core.Empresa.Terceros.RequiereContrato(True, codTercero) Then
            MsgBox("El tercero " + codTercero + " requiere contrato para genera sus documentos. Pulsa Aceptar y seleccione el contrato.")
            Dim codCont As Integer
            codCont = _ST.Core.Empresa.Contratos.SeleccionarContratoVigente(codTercero, True)
            If codCont > 0 Then
                Dim Doc As String
                Doc = _ST.Core.Empresa.Contratos.DocumentoAGenerar(codCont)
                If Doc = "" Then
                    MsgBox("El contrato " & codCont & " no tiene documento asociado")
                Else
                    If MsgBox("Se va a generar un '" & Doc & "' basado en el contrato seleccionado", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim CodDoc As String = ""
                        ' The first letter of the contract's document type picks the generator: P
                        ' generates an order, and A or F generates an albarán. Any other letter
                        ' leaves CodDoc empty and shows the error below. Doc is non-empty here, so
                        ' there is a first character to read.
                        Select Case Doc.Substring(0, 1)
                            Case "P"
                                CodDoc = _ST.Core.Empresa.Contratos.GenerarPedido(codCont)
                            Case "A", "F"
                                CodDoc = _ST.Core.Empresa.Contratos.GenerarAlbaran(codCont)
                        End Select
                        If CodDoc <> "" Then
                            StrT.Doc.AlbC.PantallaEditar(CodDoc, False, "", False)
                        Else
                            MsgBox("Error generando el documento")
                        End If
                    End If

                End If
            End If
            ' The form closes on every path that needs a contract, even when no contract was
            ' chosen or the user answered No.
            Me.Close()
            Return True
        Else
            ' no requiere contrato para este tercero
        End If
    End Function
    ''' <summary>
    ''' Returns False at the first non-empty article in the first table of _DsLineas that is not
    ''' homologated for the current third-party type, third party and centre. It shows no message,
    ''' so the caller's refusal is silent. Blank article codes are skipped, and a missing dataset
    ''' counts as all lines homologated.
    ''' </summary>
    Private Function LineasHomologadas() As Boolean
        Dim tipoTercero As String = LTipoTercero.Text
        Dim codTercero As String = TTercero.Text
        Dim codCentro As String = TCentro.Text
        If _DsLineas IsNot Nothing Then
            For Each row As DataRow In _DsLineas.Tables(0).Rows
                Dim CodArticulo As String
                CodArticulo = row.Item(_ColCodArticulo).ToString
                If CodArticulo <> "" Then
                    If Not _ST.Core.Empresa.Centros.EstaHomologadoArticulo(tipoTercero, codTercero, codCentro, CodArticulo) Then
                        Return False
                    End If
                End If
            Next
        End If

        Return True

    End Function
    ''' <summary>
    ''' Returns True only after the header, the lines and the summary calculation have all
    ''' succeeded. Every validation before the wait cursor returns False before anything is written
    ''' to the database.
    ''' </summary>
    Private Function GrabarPedido() As Boolean

        Try

            Dim CabeceraGrabada As Boolean = False

            Dim FechaPedido As Date
            Dim FechaEntrega As Date

            ' When a date box does not parse, the user is prompted for the date. The reply is
            ' converted implicitly, so an unparseable reply throws and ends in the Catch, which
            ' returns the default False.
            If IsDate(TFechaPedido.Text) Then
                FechaPedido = TFechaPedido.Text
            Else
                Dim R As String = ""
                If Util.StrInputBox("Fecha de pedido:", R, False, True, "", False, False, False, False) Then
                    FechaPedido = R
                Else
                    Util.DarMensaje("Fecha pedido incorrecta")
                    Return False
                End If
            End If
            If IsDate(TFechaEntrega.Text) Then
                FechaEntrega = TFechaEntrega.Text
            Else
                Dim R As String = ""
                If Util.StrInputBox("Fecha de entrega:", R, False, True, "", False, False, False, False) Then
                    FechaEntrega = R
                Else
                    Util.DarMensaje("Fecha entrega incorrecta")
                    Return False
                End If
            End If
            ' An empty LTercero label is treated as an invalid supplier, even when TTercero has
            ' text.
            If LTercero.Text = "" Then
                Util.DarMensaje("PROVEEDOR INCORRECTO")
                TTercero.Focus()
                Return False
            End If

            Dim codTercero = TTercero.Text
            If TTercero.Text = "" Then
                Util.DarMensaje("¿Proveedor?")
                Return False
            End If

            ' The contract check runs only for new documents. When it returns True the form has
            ' already been closed, so the save stops here.
            If _EsNuevo Then
                If RequiereContrato(codTercero) Then
                    Return False
                End If
            End If

            If _ST.Core.Empresa.Terceros.EstaBloqueado(codTercero, False, False) Then Return False

            ' If the block image is showing, PulsarBloqueo is called once and the image is checked
            ' again. The save goes on only if that call hid the image.
            If ImBloqueo.Visible Then
                _ClEvT.PulsarBloqueo()
            End If
            If ImBloqueo.Visible Then
                MsgBox("El proveedor está bloqueado")
                Return False
            End If
            ' A red foreground is how the form marks an invalid code. The cost-centre check below
            ' relies on the same marker.
            If LTercero.ForeColor = Color.Red Then
                MsgBox("El tipo de PROVEEDOR o el código del PROVEEDOR es incorrecto")
                Return False
            End If

            If TCentroCoste.Text = "" Then
                ' The cost centre is required if either parameter is non-zero. The user gets one
                ' chance to pick a centre, and a centre that is still empty refuses the save.
                If _ST.Core.ParametroConfiguracion("CentroCosteObligat").A_Integer <> 0 Or _ST.Core.ParametroConfiguracion("CentroCosteObligatC").A_Integer <> 0 Then
                    If _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionar(TCentroCoste, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "") = DialogResult.OK Then TCentroCoste.ForeColor = SystemColors.WindowText
                    If TCentroCoste.Text = "" Then
                        MsgBox("Falta el centro de coste")
                        Return False
                    End If
                End If
            Else
                If TCentroCoste.ForeColor = Color.Red Then
                    MsgBox("Centro de coste incorrecto")
                    Return False
                End If
            End If

            ' Type "PI" needs an internal third party, and it must differ from the main third
            ' party.
            If LTipoTercero.Text = "PI" Then
                If TTerceroInterno.Text = "" Then
                    MsgBox("Debe definir el tercero interno")
                    TTerceroInterno.Focus()
                    Return False
                End If
                If TTerceroInterno.Text = TTercero.Text Then
                    MsgBox("Tercero interno incorrecto")
                    Return False
                End If
            End If
            'verificar todas las lineas booleean 
            If Not LineasHomologadas() Then Return False


            ' From here on, the Finally block resets the cursor and clears the status label,
            ' unless the label reads "Documento grabado".
            Cursor.Current = Cursors.WaitCursor
            TSL_Info.Text = "CABECERA"

            Dim Divisa As String
            Dim Cambio0 As Double, Cambio1 As Double
            Dim PDescuento As Double

            Divisa = CoDivisa.Text.VCad("")
            ' An empty currency falls back to the company currency for both the insert and the
            ' update.
            If Divisa = "" Then Divisa = _ST.Core.Empresa.Moneda

            Cambio0 = LCambio_0.Text.A_Double
            Cambio1 = LCambio_1.Text.A_Double
            PDescuento = TPDescuento.Text.A_Double

            Dim CodTipoOperacion As String
            'iva fiscal albaran
            CodTipoOperacion = _ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacion, False)
            ' An empty operation type refuses the save. On the update path this value is stored in
            ' RegIva.
            If CodTipoOperacion = "" Then

                MsgBox("No se ha indicado el tipo de operación")
                Return False
            End If

            Dim CodDocumento As String
            ' An empty _CodigoPedido means a new document. An empty code returned by
            ' GrabarCabecera leaves CabeceraGrabada False, which leads to the "ERROR AL GRABAR LA
            ' CABECERA." message.
            If _CodigoPedido = "" Then
                CodDocumento = StrT.Doc.AlbC.GrabarCabecera(FechaPedido, FechaEntrega, LTipoTercero.Text, codTercero, TCentro.Text, TPara.Text, TDe.Text, TDelEntrega.Text, TEntrega_0.Text, TEntrega_1.Text, TEntrega_2.Text, TEntrega_3.Text, TEntrega_4.Text, TEntrega_5.Text,
                                TTransporte.Text, TCondiciones.Text, TObserva.Text, Divisa, False, TFPago.Text, TDiaPago.Text, TSerie.Text,
                                 TPaisOrigen.Text, TPaisCrianza.Text, TPaisSacrificio.Text, TNRSMatadero.Text, ChDespiece.Checked, TDespieceTipo.Text, TDespieceEti.Text, ChPreguntarNumOrden.Checked, TParte.Text, TTerceroInterno.Text, "", PDescuento, TCentroCoste.Text, CodTipoOperacion)
                If CodDocumento <> "" Then

                    Dim Almacen As String
                    ' The warehouse is "" when nothing is selected, so an unselected warehouse
                    ' alone does not trigger the extra update.
                    If SL_Almacen.EditValue Is Nothing Then Almacen = "" Else Almacen = SL_Almacen.EditValue.ToString
                    Dim ProvOrigen As String = TProvOrigen.Text
                    Dim RefOrigen As String = TRefOrigen.Text

                    ' The G_ fields are written only by this update, so on a new header they are
                    ' stored only when one of these values is set.
                    If (TRefTercero.Text <> "") Or (Almacen <> "") Or (ProvOrigen <> "") Or (RefOrigen <> "") Or (TGenNif.Text <> "") Or (TGenRazonSocial.Text <> "") Or (TGenContacto.Text <> "") Or (TGenDireccion.Text <> "") Or (TGenCodPostal.Text <> "") Or (TGenPoblacion.Text <> "") Or (TGenCodProvincia.Text <> "") Or (TGenProvincia.Text <> "") Or (TGenTelefono.Text <> "") Or (TGenEmail.Text <> "") Then
                        Dim strSql As String
                        strSql = "UPDATE " & _TablaC
                        strSql = strSql & " SET REF_TERCERO=" & _Sesion.Db.SQL.PonComillas(TRefTercero.Text)
                        strSql = strSql & ",Almacen=" & _Sesion.Db.SQL.PonComillas(Almacen)
                        strSql = strSql & ",PROV_ORIGEN=" & _Sesion.Db.SQL.PonComillas(ProvOrigen)
                        strSql = strSql & ",REF_ORIGEN=" & _Sesion.Db.SQL.PonComillas(RefOrigen)
                        strSql = strSql & ",G_NIF=" & _Sesion.Db.SQL.PonComillas(TGenNif.Text)
                        strSql = strSql & ",G_RAZON_SOCIAL=" & _Sesion.Db.SQL.PonComillas(TGenRazonSocial.Text)
                        strSql = strSql & ",G_CONTACTO=" & _Sesion.Db.SQL.PonComillas(TGenContacto.Text)
                        strSql = strSql & ",G_DIRECCION=" & _Sesion.Db.SQL.PonComillas(TGenDireccion.Text)
                        strSql = strSql & ",G_CDPOSTAL=" & _Sesion.Db.SQL.PonComillas(TGenCodPostal.Text)
                        strSql = strSql & ",G_POBLACION=" & _Sesion.Db.SQL.PonComillas(TGenPoblacion.Text)
                        strSql = strSql & ",G_COD_PROVINCIA=" & _Sesion.Db.SQL.PonComillas(TGenCodProvincia.Text)
                        strSql = strSql & ",G_PROVINCIA=" & _Sesion.Db.SQL.PonComillas(TGenProvincia.Text)
                        strSql = strSql & ",G_TELEFONO=" & _Sesion.Db.SQL.PonComillas(TGenTelefono.Text)
                        strSql = strSql & ",G_EMAIL=" & _Sesion.Db.SQL.PonComillas(TGenEmail.Text)
                        ' The extra update is keyed on the code the insert just returned.
                        strSql = strSql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodDocumento)
                        ' The result of this update is not checked. CabeceraGrabada depends only
                        ' on the insert returning a code.
                        _Sesion.Db.EjecutarSql(strSql, False)
                    End If

                    CabeceraGrabada = True
                    ' Storing the code switches later saves to the UPDATE path and gives the
                    ' summary calculation below its key.
                    _CodigoPedido = CodDocumento
                End If

            Else
                ' Only existing documents run this delivery-date check, and a rejected date stops
                ' the save before the UPDATE.
                If Not _ST.Core.Empresa.Docs.ComprobarFecha(FechaEntrega, "FECHA DE ENTREGA", False) Then Return False
                Dim strSql As String
                strSql = "UPDATE " & _TablaC & " SET "
                strSql = strSql & "FECHA_PEDIDO=" & _Sesion.Db.SQL.A_Fecha(FechaPedido, False)
                strSql = strSql & ",FECHA_ENTREGA=" & _Sesion.Db.SQL.A_Fecha(FechaEntrega, True)
                strSql = strSql & ",COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TTercero.Text)
                strSql = strSql & ",COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(TCentro.Text)
                strSql = strSql & ",ATT=" & _Sesion.Db.SQL.PonComillas(TPara.Text)
                strSql = strSql & ",DEL_ENTR=" & _Sesion.Db.SQL.PonComillas(TDelEntrega.Text)
                strSql = strSql & ",NOMBRE_ENTR=" & _Sesion.Db.SQL.PonComillas(TEntrega_0.Text)
                strSql = strSql & ",SIGLA_ENTR=" & _Sesion.Db.SQL.PonComillas(TEntrega_1.Text)
                strSql = strSql & ",DIR_ENTR=" & _Sesion.Db.SQL.PonComillas(TEntrega_2.Text)
                strSql = strSql & ",COD_ENTR=" & _Sesion.Db.SQL.PonComillas(TEntrega_3.Text)
                strSql = strSql & ",POBL_ENTR=" & _Sesion.Db.SQL.PonComillas(TEntrega_4.Text)
                strSql = strSql & ",PROV_ENTR=" & _Sesion.Db.SQL.PonComillas(TEntrega_5.Text)
                strSql = strSql & ",TRANSPORTE=" & _Sesion.Db.SQL.PonComillas(TTransporte.Text)
                strSql = strSql & ",CONDICIONES=" & _Sesion.Db.SQL.PonComillas(TCondiciones.Text)
                strSql = strSql & ",OBSERVACIONES=" & _Sesion.Db.SQL.PonComillas(TObserva.Text)
                strSql = strSql & ",DIVISA=" & _Sesion.Db.SQL.PonComillas(Divisa)

                ' For an existing document the warehouse is read through ValorSeleccionado, and
                ' the value is always written, even when it is empty.
                Dim Almacen As String = DorraLor.ClXtraEditors.SearchLookupEdit.ValorSeleccionado(SL_Almacen)
                strSql = strSql & ",Almacen=" & _Sesion.Db.SQL.PonComillas(Almacen)

                strSql = strSql & ",CAMBIO_PTS=" & _Sesion.Db.SQL.A_Numero(LCambio_0.Text.A_Double)
                strSql = strSql & ",CAMBIO_EUR=" & _Sesion.Db.SQL.A_Numero(LCambio_1.Text.A_Double)
                strSql = strSql & ",TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(LTipoTercero.Text)
                strSql = strSql & ",REF_TERCERO=" & _Sesion.Db.SQL.PonComillas(TRefTercero.Text)
                strSql = strSql & ",FORMA_PAGO=" & _Sesion.Db.SQL.PonComillas(TFPago.Text)
                strSql = strSql & ",DIA_PAGO=" & _Sesion.Db.SQL.PonComillas(TDiaPago.Text)
                strSql = strSql & ",PAIS_ORIGEN=" & _Sesion.Db.SQL.PonComillas(TPaisOrigen.Text)
                strSql = strSql & ",PAIS_CRIANZA=" & _Sesion.Db.SQL.PonComillas(TPaisCrianza.Text)
                strSql = strSql & ",PAIS_SACRIFICIO=" & _Sesion.Db.SQL.PonComillas(TPaisSacrificio.Text)
                strSql = strSql & ",NRS_MATADERO=" & _Sesion.Db.SQL.PonComillas(TNRSMatadero.Text)
                ' In Visual Basic CInt(True) is -1, and Math.Abs turns it into 1. An unchecked box
                ' gives 0, so CH_DESPIECE stores 1 or 0.
                strSql = strSql & ",CH_DESPIECE=" & Format(Math.Abs(CInt(ChDespiece.Checked)), "")
                strSql = strSql & ",DESPIECE_TIPO=" & _Sesion.Db.SQL.PonComillas(TDespieceTipo.Text)
                strSql = strSql & ",DESPIECE_ETI=" & _Sesion.Db.SQL.PonComillas(TDespieceEti.Text)
                strSql = strSql & ",CH_ORDEN_DESPIECE=" & Format(Math.Abs(CInt(ChPreguntarNumOrden.Checked)), "")
                strSql = strSql & ",DESPIECE_PARTE=" & _Sesion.Db.SQL.PonComillas(TParte.Text)
                strSql = strSql & ",TERCERO_INTERNO=" & _Sesion.Db.SQL.PonComillas(TTerceroInterno.Text)
                strSql = strSql & ",P_DESC=" & _Sesion.Db.SQL.A_Numero(PDescuento)
                strSql = strSql & ",CENTRO_COSTE=" & _Sesion.Db.SQL.PonComillas(TCentroCoste.Text)
                strSql = strSql & ",RegIva=" & _Sesion.Db.SQL.PonComillas(CodTipoOperacion)
                strSql = strSql & ",PROV_ORIGEN=" & _Sesion.Db.SQL.PonComillas(TProvOrigen.Text)
                strSql = strSql & ",REF_ORIGEN=" & _Sesion.Db.SQL.PonComillas(TRefOrigen.Text)
                strSql = strSql & ",G_NIF=" & _Sesion.Db.SQL.PonComillas(TGenNif.Text)
                strSql = strSql & ",G_RAZON_SOCIAL=" & _Sesion.Db.SQL.PonComillas(TGenRazonSocial.Text)
                strSql = strSql & ",G_CONTACTO=" & _Sesion.Db.SQL.PonComillas(TGenContacto.Text)
                strSql = strSql & ",G_DIRECCION=" & _Sesion.Db.SQL.PonComillas(TGenDireccion.Text)
                strSql = strSql & ",G_CDPOSTAL=" & _Sesion.Db.SQL.PonComillas(TGenCodPostal.Text)
                strSql = strSql & ",G_COD_PROVINCIA=" & _Sesion.Db.SQL.PonComillas(TGenCodProvincia.Text)
                strSql = strSql & ",G_POBLACION=" & _Sesion.Db.SQL.PonComillas(TGenPoblacion.Text)
                strSql = strSql & ",G_PROVINCIA=" & _Sesion.Db.SQL.PonComillas(TGenProvincia.Text)
                strSql = strSql & ",G_TELEFONO=" & _Sesion.Db.SQL.PonComillas(TGenTelefono.Text)
                strSql = strSql & ",G_EMAIL=" & _Sesion.Db.SQL.PonComillas(TGenEmail.Text)

                strSql = strSql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodigoPedido)
                ' If the update fails, the message shows the full SQL text, and CabeceraGrabada
                ' stays False.
                If _Sesion.Db.EjecutarSql(strSql, False) Then
                    CabeceraGrabada = True
                Else
                    MsgBox("NO SE GRABO CABECERA " & strSql)
                End If
            End If
            If CabeceraGrabada Then
                TSL_Info.Text = "Líneas"
                ' Lines are saved only after the header exists. If GrabaLineas returns False,
                ' execution falls through to the default False, and Finally clears the status
                ' label.
                If GrabaLineas() Then
                    TSL_Info.Text = "Resumen"
                    ' For a new document, _CodigoPedido here is the code assigned just after the
                    ' insert.
                    _ST.Core.Empresa.Docs.AlbC.Calcular(_CodigoPedido, 0, 0, False)
                    TSL_Info.Text = "Documento grabado"
                    Return True
                End If
            Else
                MsgBox("ERROR AL GRABAR LA CABECERA.")
                Return False
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            ' "Documento grabado" is left showing only after a full success. Every other exit,
            ' including exceptions and refusals, clears the label.
            If TSL_Info.Text <> "Documento grabado" Then TSL_Info.Text = ""
            Cursor.Current = Cursors.Default
        End Try
    End Function
#End Region
End Class
End Namespace
