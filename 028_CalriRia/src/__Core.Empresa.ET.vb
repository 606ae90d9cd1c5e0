' Provides the company-level operations for one area: a modal lot-selection dialog that hands
' values back through ByRef arguments, a check that rejects NATUR-branded pieces by the days
' between slaughter and cutting, and a generator that splits a parent production element into
' child elements from a cut-up definition. GenerarDespiece calls FallaNatur before creating
' anything. It then calls itself for each component, so nested cut-ups expand before leaf elements
' are written. Each public method catches exceptions, shows them with SW.Util.MostrarError and
' returns False or 0 instead of rethrowing. The only shared state is the __Core reference passed
' to the constructor.
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Public Class __ET
            ''' <summary>
            ''' Gives access to configuration parameters, the database helper dbE and the other
            ''' company objects such as ProduccionElementos.
            ''' </summary>
            Private _core As __Core

            Public Sub New(ByVal core_ As __Core)
                _core = core_
            End Sub
            ''' <summary>
            ''' Loads the dialog with the current value of each ByRef argument and copies the values
            ''' back only when the user closes it with OK. On cancel or on an exception the caller's
            ''' variables keep their original values and the result is False. VerOperario and
            ''' VerOrigen are only inputs and are never written back.
            ''' </summary>
            Public Function WinPantallaSeleccionarLoteET(ByRef Lote As Long, ByRef Lote2 As String, ByRef PaisOrigen As String, ByRef Operario As String, ByVal VerOperario As Boolean, ByVal VerOrigen As Boolean, ByRef Serie As String, ByRef ClientePrevisto As String, ByRef Marcas As String) As Boolean
                Try
                    ' Using disposes the form on every exit from the block, including the Return
                    ' statements inside it.
                    Using Dlg As New FrmSeleccionarLote(_core)
                        Dlg.z_Lote = Lote
                        Dlg.z_Lote2 = Lote2
                        Dlg.z_PaisOrigen = PaisOrigen
                        Dlg.z_Operario = Operario
                        Dlg.z_VerOperario = VerOperario
                        Dlg.z_VerOrigen = VerOrigen
                        Dlg.z_Serie = Serie

                        Dlg.z_Marca = Marcas
                        Dlg.z_Cliente = ClientePrevisto

                        ' The Cliente and Marca fields are read back as well, so a confirmed
                        ' dialog can change ClientePrevisto and Marcas.
                        If Dlg.ShowDialog = DialogResult.OK Then
                            Lote = Dlg.z_Lote
                            Lote2 = Dlg.z_Lote2
                            PaisOrigen = Dlg.z_PaisOrigen
                            Operario = Dlg.z_Operario
                            Serie = Dlg.z_Serie
                            ClientePrevisto = Dlg.z_Cliente
                            Marcas = Dlg.z_Marca
                            Return True
                        Else
                            Return False
                        End If
                    End Using
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Returns True when the piece must not go to transformation and False when it passes
            ''' or its brand is not NATUR. The brand test ignores case. For NATUR, a missing or
            ''' unparseable date fails. Otherwise the day gap must lie between two configured
            ''' bounds, with both bounds included. For example, cutting 4 days after slaughter with
            ''' bounds 3 and 10 returns False; with a minimum of 5 it returns True. DarMensajeFallo
            ''' only controls whether the reason is shown.
            ''' </summary>
            Public Function FallaNatur(ByVal Marca As String, ByVal FechaMatanza As String, ByVal FechaDespiece As String, ByVal DarMensajeFallo As Boolean) As Boolean
                Try
                    If UCase(Marca) = "NATUR" Then
                        Dim FMat As Date
                        Dim FDes As Date
                        If IsDate(FechaMatanza) Then
                            ' The string is converted to Date implicitly, using the same culture
                            ' rules that IsDate applied just above.
                            FMat = FechaMatanza
                        Else
                            If DarMensajeFallo = True Then
                                MsgBox("No se puede pasar a transformar. Es NATUR y no tiene fecha de sacrificio")
                            End If

                            Return True
                        End If
                        If IsDate(FechaDespiece) Then
                            FDes = FechaDespiece
                        Else
                            If DarMensajeFallo = True Then
                                MsgBox("No se puede pasar a transformar. Es NATUR y no tiene fecha de despiece")
                            End If

                            Return True
                        End If
                        ' The bounds are read from configuration on every call, so a change to
                        ' NaturDiasMaxDesdeMat or NaturDiasMinDesdeMat takes effect without a
                        ' restart.
                        Dim DiferenciaMax As Integer = A_Integer(_core.ParametroConfiguracion("NaturDiasMaxDesdeMat"))
                        Dim DiferenciaMin As Integer = A_Integer(_core.ParametroConfiguracion("NaturDiasMinDesdeMat"))
                        Dim Diferencia As Integer
                        ' DateDiff by Day counts calendar-day boundaries. It gives a negative
                        ' value when the cutting date is earlier than the slaughter date, and that
                        ' value then fails any minimum of zero or more.
                        Diferencia = DateDiff(DateInterval.Day, FMat, FDes)
                        Dim Txt As String
                        ' The minimum is tested before the maximum, so if the configured minimum
                        ' is greater than the maximum, a short gap is reported against the
                        ' minimum.
                        Select Case Diferencia
                            Case Is < DiferenciaMin
                                Txt = "Entrada a transformación cancelada de producto NATUR"
                                Txt = Txt & vbCrLf & " - Días desde matanza: " & Diferencia
                                Txt = Txt & vbCrLf & " - Se necesita mínimo: " & DiferenciaMin
                                If DarMensajeFallo = True Then
                                    MsgBox(Txt)
                                End If

                                Return True
                            Case Is > DiferenciaMax
                                Txt = "Entrada a transformación cancelada de producto NATUR"
                                Txt = Txt & vbCrLf & " - Días desde matanza: " & Diferencia
                                Txt = Txt & vbCrLf & " - El Máximo es: " & DiferenciaMax & " días"
                                If DarMensajeFallo = True Then
                                    MsgBox(Txt)
                                End If

                                Return True
                            Case Else
                                Return False
                        End Select
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    ' An exception makes the method return False, which callers treat as "does not
                    ' fail".
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Creates child elements for every component that the cut-up codDespiece lists under
            ''' CodArtPadre, recursing into components that have their own list. The return value
            ''' counts leaf component rows, not units. If A splits into B (2 units) and C (1 unit)
            ''' and neither has further rows, 3 elements are created and 2 is returned. A return of
            ''' 0 means nothing was generated or an error occurred. The component lists under one
            ''' codDespiece must not form a cycle, or the recursion never ends.
            ''' </summary>
            Public Function GenerarDespiece(ByVal idPadre As String, ByVal codDespiece As String, Optional ByVal sacarEtiqueta As Boolean = False, Optional ByVal codEtiqueta As String = "", Optional ByRef ultimaRistra As String = "", Optional ByVal forzarLote As Integer = 0, Optional ByVal parteForzado As String = "", Optional ByRef ContEt As Integer = 0, Optional ByVal EsPt As Boolean = False, Optional ByVal CodArtPadre As String = "") As Integer
                Try
                    ' Empty identifiers return 0 before any cache or database work is done.
                    If idPadre = "" Then Return 0
                    If codDespiece = "" Then Return 0
                    _core.Empresa.ProduccionElementos.BorrarCaches()
                    Dim dr As DataRow = _core.Empresa.ProduccionElementos.DataRow(idPadre)
                    If dr Is Nothing Then Return 0
                    Dim FechaMovPadre As Date
                    ' The parent must already have an entry date. That date becomes both dates of
                    ' every child movement and is also the cutting date checked by FallaNatur.
                    If IsDate(dr("FECHA_ENTRADA")) Then
                        FechaMovPadre = dr("FECHA_ENTRADA")
                    Else
                        MsgBox("LA PIEZA NO ESTÁ TRANSFORMADA" & vbCrLf & idPadre)
                        Return 0
                    End If
                    Dim Madre As String = ""
                    ' The slaughter date is formatted as a short date so that FallaNatur can parse
                    ' it again. It stays empty when the date is not valid, which makes a NATUR
                    ' piece fail.
                    If IsDate(dr("FECHA_MATANZA").ToString) Then Madre = Format(dr("FECHA_MATANZA"), "d")
                    Dim codTrz As String = dr("COD_TRAZAB").ToString
                    Dim crotal As String = dr("CROTAL").ToString

                    Dim PaisOrigen As String = dr("PAIS_ORIGEN").ToString
                    Dim PaisCrianza As String = dr("PAIS_CRIANZA").ToString
                    Dim PaisSacrificio As String = dr("PAIS_SACRIFICIO").ToString
                    Dim NRE As String = dr("NRS_MATADERO").ToString
                    Dim FechaNacim As String
                    If IsDate(dr("FECHA_NACIMIENTO")) Then FechaNacim = Format(dr("FECHA_NACIMIENTO"), "d") Else FechaNacim = ""

                    Dim lote As Integer = _core.dbE.A_Integer(dr("LOTE"))
                    Dim lote2 As String = dr("LOTE2").ToString
                    Dim clasif As String = dr("CLASIFICACION").ToString
                    Dim marca As String = dr("MARCA").ToString
                    Dim pedido As Integer = _core.dbE.A_Integer(dr("ORDEN"))
                    ' The check runs again in every recursive call, so a failing NATUR piece stops
                    ' generation at the top level before anything is written.
                    If FallaNatur(marca, Madre, Format(FechaMovPadre, "d"), True) = True Then Return 0

                    ' Any non-zero value of EtiDespieceMsg counts as true.
                    Dim EtiquetarDespiece As Boolean = If(_core.ParametroConfiguracion("EtiDespieceMsg").A_Integer = 0, False, True)
                    ' Only the top-level call reads the article from the parent row. Recursive
                    ' calls pass the component code, which selects whose component rows the query
                    ' below returns.
                    If CodArtPadre = "" Then CodArtPadre = dr("COD_ARTICULO").ToString
                    ' Lists the components of CodArtPadre within this cut-up, in ORDEN order. The
                    ' second column gives the number of units to create for each component.
                    Dim sqlDespieces As String = "SELECT COD_ELEMENTO,UDS_SALIDA_T FROM TB_DESPIECE_ELEM WHERE COD_DESPIECE=" & codDespiece.SQL_EntreComillas & " AND COD_ARTICULO=" & CodArtPadre.SQL_EntreComillas & " ORDER BY ORDEN"
                    Dim dtDespieces As DataTable = _core.dbE.DataTable(sqlDespieces)
                    If dtDespieces Is Nothing Then Return 0
                    ' No rows means the article has no further breakdown. The caller's loop reads
                    ' the resulting 0 as a leaf.
                    If dtDespieces.Rows.Count = 0 Then Return 0
                    Dim lista As String = ""
                    Dim ContGen As Integer = 0
                    For Each dr1 As DataRow In dtDespieces.Rows
                        Dim codArticuloDT1 As String = dr1(0).ToString 'COD_ELEMENTO
                        ' The recursion shares the same ByRef ultimaRistra and ContEt variables
                        ' and the same options as this call.
                        Dim resultado1 As Integer = GenerarDespiece(idPadre, codDespiece, sacarEtiqueta, codEtiqueta, ultimaRistra, forzarLote, parteForzado, ContEt, EsPt, codArticuloDT1)
                        If resultado1 > 0 Then
                            ContGen += resultado1
                        Else
                            ' A leaf adds 1 to the count whatever its unit count is.
                            ContGen += 1
                            Dim Unidades As Integer = _core.dbE.A_Integer(dr1(1)) 'UDS_SALIDA_T
                            ' A zero, negative or non-numeric unit count still creates one
                            ' element.
                            If Unidades <= 0 Then Unidades = 1

                            ' A forced lot replaces the parent's lot for every element created
                            ' from here on in this call.
                            If forzarLote > 0 Then lote = forzarLote
                            For i As Integer = 1 To Unidades
                                Dim idMovNuevo As String = ""
                                Dim ubicacion As String = _core.ParametroConfiguracion("UbicacionPT")
                                ' EsPt set to True throws on the first element about to be
                                ' created. The Catch turns that into a return of 0.
                                If EsPt = True Then Throw New Exception("Generación en tablaPT obsoleta")
                                Dim logis As __Logistica = __Logistica.__NuevaLogistica_PZ(_core, codArticuloDT1, 0, 0)
                                ' CV and CVVal are parallel column-name and value arrays. The
                                ' CV_Incrementar calls below extend them, and Nuevo_PT receives
                                ' them to fill the new row.
                                Dim CV() As String = {"ParteOrigen", "ID_Inicial", "Marca"}
                                Dim CVVal() As Object = {parteForzado, idPadre, marca}
                                ' FechaRec is added only when the parent holds a valid date.
                                If IsDate(dr("FechaRec")) Then _core.dbE.CV_Incrementar(CV, CVVal, "FechaRec", CDate(dr("FechaRec")))
                                Dim Proveedor As String = dr("Proveedor").ToString
                                Dim PedCompra As String = dr("CodPedidoCompra").ToString
                                Dim LinPedCompra As Integer = _core.dbE.A_Integer(dr("LinPedidoCompra"))
                                Dim PrecioCompra As Double = _core.dbE.A_Double(dr("Precio_Compra"))
                                Dim PartidaT As String = dr("PARTIDAT").ToString
                                _core.dbE.CV_Incrementar(CV, CVVal, "Proveedor", Proveedor)
                                _core.dbE.CV_Incrementar(CV, CVVal, "CodPedidoCompra", PedCompra)
                                _core.dbE.CV_Incrementar(CV, CVVal, "LinPedidoCompra", LinPedCompra)
                                _core.dbE.CV_Incrementar(CV, CVVal, "Precio_compra", PrecioCompra)
                                _core.dbE.CV_Incrementar(CV, CVVal, "PartidaT", PartidaT)
                                _core.dbE.CV_Incrementar(CV, CVVal, "Clasificacion", dr("Clasificacion").ToString)
                                ' Trace data is read from the parent again for each unit and added
                                ' to the same name/value arrays.
                                Dim datosTraza As __Core.DatosTrazabilidad = _core.Empresa.ProduccionElementos.DimeDatosTrazabilidad(idPadre)
                                _core.Empresa.ProduccionElementos.CV_Trazabilidad(datosTraza, CV, CVVal)

                                _core.dbE.CV_Incrementar(CV, CVVal, "ORDEN", _core.dbE.A_Integer(dr("ORDEN")))
                                _core.dbE.CV_Incrementar(CV, CVVal, "CROTAL", dr("CROTAL"))
                                _core.dbE.CV_Incrementar(CV, CVVal, "CROTAL_PROPIO", dr("CROTAL_PROPIO"))
                                _core.dbE.CV_Incrementar(CV, CVVal, "DESPIECE", codDespiece)
                                _core.dbE.CV_Incrementar(CV, CVVal, "CodArticuloCaja", CodArtPadre)
                                _core.dbE.CV_Incrementar(CV, CVVal, "CONT_ET", _core.dbE.A_Integer(dr("Cont_ET")))
                                ' The blank argument leaves that optional parameter at its
                                ' default. Every child gets state Otro and the UbicacionPT
                                ' location from configuration.
                                idMovNuevo = _core.Empresa.ProduccionElementos.Nuevo_PT(logis, FechaMovPadre, FechaMovPadre, lote, lote2, __Empresa.__ProduccionElementos.Estados.Otro, ubicacion,, CV, CVVal)
                                ' An empty identifier means the element was not saved. A message
                                ' is shown and the loop continues with the next unit, and the
                                ' component has already been counted.
                                If idMovNuevo <> "" Then
                                    ' The identifiers of the new elements are joined with
                                    ' semicolons. For example, two elements give "id1;id2".
                                    If lista <> "" Then lista &= ";"
                                    lista &= idMovNuevo
                                    If sacarEtiqueta = True Then
                                        _core.Empresa.ProduccionElementos.SacarEtiqueta(idMovNuevo, __Core.__Utilidades.__Etiquetado.TiposEtiqueta.InternaCaja, codEtiqueta)
                                        If EtiquetarDespiece Then
                                        End If
                                    End If
                                    ' Each new child receives a copy of the parent's processed
                                    ' elements.
                                    _core.Empresa.ProduccionElementos.ElementosProcesados.ClonarElementosProcesados(idPadre, idMovNuevo)
                                Else
                                    SW.Util.DarMensaje("Fallo al grabar PT ")
                                End If

                            Next

                        End If
                    Next
                    ' Each call overwrites ultimaRistra with its own list. After nested calls, the
                    ' caller therefore receives only the identifiers created directly in the
                    ' top-level loop.
                    ultimaRistra = lista
                    Return ContGen
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return 0
                End Try
            End Function
        End Class
    End Class

End Class
