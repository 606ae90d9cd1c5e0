' Holds shipping and pallet helpers for sales delivery notes. SacarEtiquetasExpedicion checks
' stock and, when an order is given, writes KJ shipping lines in weight chunks. It then prints one
' label per box-sized share of the weight and stamps the label count on the delivery-note line.
' Expediciones also opens the shipping screens. Palets writes, checks and deletes rows in the
' pallet header and line tables keyed by order code, and Grupo checks whether a group value
' already appears in the header table.
Imports CalriRia.StrT.Utilidades

Imports StrTrazabilidad.StrT
Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class AlbV
        Partial Friend Class Expediciones

            ''' <summary>
            ''' KJOrderLinea is ByRef, so the caller's line counter goes up once per KJ line written
            ''' and carries over between calls. RespNEti receives the number of labels counted, or 0
            ''' when HayStockKj fails. Returns True whenever no exception occurs, even when writing
            ''' a KJ line failed. On an exception it returns the default False and leaves RespNEti
            ''' unchanged.
            ''' </summary>
            Public Shared Function SacarEtiquetasExpedicion(CodPedido As String, Linea As Integer, FormatoEtiqueta As String, KJOrder As String, ByRef KJOrderLinea As Integer, CodArticulo As String, Lote As String, Peso As Double, Uds As Integer, ComprobarStockKJ As Boolean, ByRef FLog As SW.FListaMensajes, FechaEntrega As String, Marca As String, Estado As String, ObsLinea As String, ID As String, Optional ByRef RespNEti As Integer = 0, Optional ResourceForzado As String = "", Optional PausaEnCadaEti As Boolean = False, Optional NoDividir As Boolean = False) As Boolean
                Try
                    Dim nEtiquetas As Integer = 0

                    Dim Grupo As Boolean = False
                    ' A forced resource that ModKJ.EsGrupo reports as a group is replaced by the
                    ' resource it returns. The Grupo flag then makes each KJ chunk ask
                    ' DimeSiguienteResource for its own resource.
                    If ResourceForzado <> "" Then
                        Dim aResKJ As String = ""
                        If ModKJ.EsGrupo(ResourceForzado, aResKJ) Then
                            Grupo = True
                            ResourceForzado = aResKJ
                        End If
                    End If

                    Dim auxMaxPesoCaja As Double = _ST.Core.Empresa.Articulos.DimePesoMaximoCajaExpedicion(CodArticulo)
                    ' With no label format, resource "4050", NoDividir or no maximum set (0), the
                    ' limit is so high that the whole weight goes on a single label.
                    If FormatoEtiqueta = "" Or ResourceForzado = "4050" Or NoDividir Or auxMaxPesoCaja <= 0 Then auxMaxPesoCaja = 99999999
                    Dim KJKod As String = ""

                    Dim ResKJ As String = ""
                    Dim LoteAux As String = ""
                    'Comprobar stock

                    Dim Resultado As Boolean = True
                    ' HayStockKj also fills KJKod, a default ResKJ and LoteAux, which are used
                    ' below. When it returns False nothing is written or printed and the line is
                    ' not updated.
                    If HayStockKj(CodArticulo, Peso, Lote, ComprobarStockKJ, KJKod, ResKJ, Nothing, LoteAux) Then
                        If KJOrder <> "" Then
                            Dim auxPesoRestoLinea As Double = 0
                            Dim auxPesoComprometido As Double = Peso
                            ' Grouped resources take the weight in chunks of at most 25, and any
                            ' other resource takes it in one chunk. For example, 60 grouped
                            ' becomes lines of 25, 25 and 10, and KJOrderLinea rises by 3. The
                            ' small tolerance stops a float remainder from creating an extra
                            ' near-zero line.
                            Do While auxPesoComprometido > 0.000001
                                Dim auxPesoPalet As Double
                                If Grupo Then
                                    auxPesoPalet = Math.Min(auxPesoComprometido, 25)
                                Else
                                    auxPesoPalet = auxPesoComprometido
                                End If

                                auxPesoComprometido -= auxPesoPalet
                                If ResourceForzado <> "" Then
                                    If Grupo Then
                                        ResKJ = ModKJ.DimeSiguienteResource(ResourceForzado)
                                    Else
                                        ResKJ = ResourceForzado
                                    End If
                                Else
                                    ' Without a forced resource the fallback order is the resource
                                    ' from HayStockKj, then the "KJ_Location" parameter, then
                                    ' "4000".
                                    If ResKJ = "" Then ResKJ = ModGlobal._ST.Core.ParametroConfiguracion("KJ_Location")
                                    If ResKJ = "" Then ResKJ = "4000"
                                End If

                                KJOrderLinea += 1
                                If Not Datos.Almacen.KJ.Host.GenerarLineaExpedicion(KJOrder, ResKJ, KJOrderLinea, KJKod, auxPesoPalet, 0, Lote, FLog) Then
                                    Resultado = False
                                End If
                            Loop
                        End If

                        'Imprimir Etiquetas
                        Dim PesoLinea As Double = 0
                        ' Peso is ByVal, so consuming it here leaves the caller's value untouched.
                        ' With a box limit of 10 and a weight of 23 the labels get 10, 10 and 3. A
                        ' weight of exactly 20 gives two labels of 10, and a weight of 0 still
                        ' gives one label of 0.
                        Do

                            If Peso > auxMaxPesoCaja Then
                                PesoLinea = auxMaxPesoCaja
                                Peso -= auxMaxPesoCaja
                            Else
                                PesoLinea = Peso
                                Peso = 0
                            End If
                            ' After a failed KJ line no label is printed or logged, but nEtiquetas
                            ' still counts each share, so N_ETI_PREP gets the computed count.
                            If Resultado Then

                                FLog.NuevaLinea("-OK-" & CodPedido & "-" & CodArticulo & "-" & PesoLinea & "kg")

                                Dim auxEti As String = FormatoEtiqueta

                                ' Each label starts from a fresh copy of the format. Weight,
                                ' article, both date variables, brand, lot, state, note, ID,
                                ' delivery-note and article-per-third-party variables are filled
                                ' in, and then one copy is printed.
                                If auxEti <> "" Then
                                    auxEti = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesPeso(auxEti, PesoLinea, "KG", PesoLinea, 0, Uds, PesoLinea, 0, PesoLinea, 0)
                                    auxEti = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(auxEti, CodArticulo)
                                    auxEti = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesFechas(auxEti, "FECHA", FechaEntrega)
                                    auxEti = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesFechas(auxEti, "FechaEntrega", FechaEntrega)
                                    auxEti = auxEti.Replace("{MARCA}", Marca)
                                    auxEti = auxEti.Replace("{LOTE}", Lote)
                                    auxEti = auxEti.Replace("{ESTADO}", Estado)
                                    auxEti = auxEti.Replace("{OBSERVACION}", ObsLinea)
                                    auxEti = ModGlobal._ST.Core().Utilidades.Etiquetado.ReemplazarVariablesId(auxEti, ID, modGlobal._ST.Core.Empresa.TablaElementos)
                                    auxEti = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesAlbV(auxEti, CodPedido)
                                    Dim auxDato1 As String = ""
                                    Dim auxDato2 As String = ""
                                    Dim CodT As String = ModGlobal._ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedido, auxDato1, auxDato2)
                                    auxEti = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesArtTercero(auxEti, CodArticulo, CodT, auxDato2)

                                    ModGlobal._ST.Core.Utilidades.Etiquetado.ImprimeEtiqueta(_ST.Core.Utilidades.Etiquetado.TiposEtiqueta.ExpedicionGrande, auxEti, 1)
                                    ' With PausaEnCadaEti the final label text is shown after each
                                    ' print, which blocks until the user closes it.
                                    If PausaEnCadaEti Then SW.Util.MostrarError(New Exception("Etiqueta impresa"), auxEti)
                                End If
                            End If
                            nEtiquetas += 1
                            If Peso = 0 Then
                                Exit Do
                            End If
                        Loop

                        ' LOTE is written only when HayStockKj returned a lot. ETI_PREP gets the
                        ' current time and TIPO_ALMACEN gets the KJ order code, which is empty
                        ' when none was given.
                        If LoteAux <> "" Then LoteAux = ", LOTE=" & _Sesion.Db.SQL.PonComillas(LoteAux)
                        _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin &
                                               " SET N_ETI_PREP=" & nEtiquetas.ToString & LoteAux &
                                               ",ETI_PREP=" & _Sesion.Db.SQL.A_Fecha(Now) &
                                               ",TIPO_ALMACEN=" & _Sesion.Db.SQL.PonComillas(KJOrder) &
                                               " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) &
                                               " AND SIGES_NMLINEA=" & Linea
                        )

                    End If
                    RespNEti = nEtiquetas
                    Return True


                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' With no parent the shipping list opens as a modal dialog. With a parent it opens as
            ''' an MDI child and the call returns at once. Returns True unless showing the form
            ''' throws.
            ''' </summary>
            Public Shared Function PantallaLista(Optional ByRef Padre As Form = Nothing) As Boolean
                Try
                    Dim F As New XF_Expediciones
                    If Padre Is Nothing Then
                        F.ShowDialog()
                    Else
                        F.MdiParent = Padre
                        F.Show()
                    End If
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Opens the shipping-by-order-labels screen in the same two ways: modal without a
            ''' parent, MDI child with one.
            ''' </summary>
            Public Shared Function MedianteEtiquetasDePedido(Optional ByRef Padre As Form = Nothing) As Boolean
                Try
                    Dim F As New FAlbVExpeSalaEti
                    If Padre Is Nothing Then
                        F.ShowDialog()
                    Else
                        F.MdiParent = Padre
                        F.Show()
                    End If
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

        End Class

        Public Class Palets
            ''' <summary>
            ''' The order codes are handed to the pallet-generation form before it is shown modally.
            ''' With FinalizarAlCerrar the End statement stops the whole application when the form
            ''' closes, so the Return is never reached.
            ''' </summary>
            Public Shared Function MostrarPantallaGenerarPalets(CodPedidos As String, FinalizarAlCerrar As Boolean) As Boolean
                Try
                    Dim F As New FAlbVPaletsGenerar
                    With F
                        ._CodPedidos = CodPedidos
                    End With
                    F.ShowDialog()
                    If FinalizarAlCerrar Then End
                    Return True

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Removes all pallet lines and then all pallet headers of the order. Returns True once
            ''' both statements have run, and False after an exception.
            ''' </summary>
            Public Shared Function Borrar(CodPedido As String) As Boolean
                Try
                    Dim SelWhere = " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim Sql As String = "DELETE FROM TB_ALBV_PALETP_LIN" & SelWhere
                    _Sesion.Db.EjecutarSql(Sql)
                    Sql = "DELETE FROM TB_ALBV_PALETP_CAB" & SelWhere
                    _Sesion.Db.EjecutarSql(Sql)
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' True when the header query gives a non-empty PALET value for the order, so any
            ''' generated pallet counts. False when none is found or on an exception.
            ''' </summary>
            Public Shared Function YaEstabanGenerado(CodPedido As String) As Boolean
                Try
                    Dim Sql = "SELECT PALET FROM TB_ALBV_PALETP_CAB WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    If _Sesion.Db.DimeValorCampo(Sql) <> "" Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Starts from an INSERT with empty column and value lists and adds one column per
            ''' call. Text values are passed with True and numbers with False. True when the
            ''' statement reports a non-zero result. Otherwise it shows a message and returns the
            ''' default False.
            ''' </summary>
            Public Shared Function GrabarNuevo(CodPedido As String, Palet As Integer, Grupo As String, Envase As String) As Boolean
                Try
                    Dim Sql = "INSERT INTO TB_ALBV_PALETP_CAB ()" &
                              " VALUES ()"
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", CodPedido, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PALET", Format(Palet, ""), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "GRUPO", Grupo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ENVASE", Envase, True)

                    If _Sesion.Db.EjecutarSql(Sql) <> 0 Then
                        Return True
                    Else
                        MsgBox("ERROR AL GRABAR PALET")
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Builds the line INSERT the same way. UdsPedido is a Double and goes through
            ''' A_Numero, while the integer counts go through Format.
            ''' </summary>
            Public Shared Function NuevaLinea(CodPedido As String, Palet As Integer, CodArticulo As String, Concepto As String, Envase As String, LineaAlb As Integer, Uds As Integer, UdsPedido As Double) As Boolean
                Try
                    Dim Sql = "INSERT INTO TB_ALBV_PALETP_LIN ()" &
                              " VALUES ()"
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_PEDIDO", CodPedido, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PALET", Format(Palet, ""), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArticulo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", Concepto, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ENVASE", Envase, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "LINEA_ALB", Format(LineaAlb, ""), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UDS", Format(Uds, ""), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UDS_PEDIDO", _Sesion.Db.SQL.A_Numero(UdsPedido), False)

                    If _Sesion.Db.EjecutarSql(Sql) <> 0 Then
                        Return True
                    Else
                        MsgBox("ERROR AL GRABAR LINEA DE PALET")
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            Public Class Grupo
                ''' <summary>
                ''' True when any pallet header already uses this group value with a non-empty
                ''' PALET.
                ''' </summary>
                Public Shared Function YaExiste(Grupo As String) As Boolean
                    Try

                        Dim Sql = "SELECT PALET FROM TB_ALBV_PALETP_CAB WHERE GRUPO=" & _Sesion.Db.SQL.PonComillas(Grupo)
                        If _Sesion.Db.DimeValorCampo(Sql) <> "" Then
                            Return True
                        Else
                            Return False
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                    End Try
                End Function

            End Class

        End Class

    End Class

End Class
End Namespace
