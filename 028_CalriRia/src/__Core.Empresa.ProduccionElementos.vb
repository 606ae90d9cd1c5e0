' Wraps several master tables (routes, vehicles, labels, return reasons) on top of
' NorsaNia.__Maestro, resolves which table holds slaughter data, and manages production elements:
' reweighing, deleting, lock checks and lot block checks. Each class keeps the __Core passed to
' its constructor and reaches the database, configuration and other modules through it. Deleting a
' production element runs BorrarElemento, which sets TablaBorrado and GuardarElementosBorrados on
' the shared ProduccionElementos instance before calling Borrar. That instance's Borrar_C override
' reads TablaBorrado to choose the target table, and both flags are restored in a Finally block
' after the delete.
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Rutas : Inherits NorsaNia.__Maestro
            Public Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "Rutas", NorsaNia.__Maestro.Crear_DD("TB_RUTAS", "RUT", "", "Cod_Ruta", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 10), "", 300)
                ' PuedoBorrar reaches the third-party and centre tables through _core, so it must
                ' be set before any deletion is attempted.
                _core = core_
            End Sub

            ''' <summary>
            ''' The base delete runs only when PuedoBorrar returns True. When the route code cannot
            ''' be resolved the function falls through and returns the default False. When the route
            ''' is still referenced, PuedoBorrar throws, and the exception reaches the caller
            ''' instead of a False result.
            ''' </summary>
            Public Overrides Function Borrar_C(condicionUnica As String) As Boolean
                If PuedoBorrar(condicionUnica) Then Return MyBase.Borrar_C(condicionUnica)
            End Function
            Private Function PuedoBorrar(CondicionUnica As String) As Boolean
                ' An empty code from DimeCodigo leaves the function without a Return, so it yields
                ' False and the delete is refused.
                Dim Ruta As String = DimeCodigo(CondicionUnica)
                If Ruta <> "" Then
                    Dim sLista As String
                    ' A non-empty NOMBRE means some third party still uses the route; that name is
                    ' appended to the exception message so the user can see which record blocks
                    ' the delete.
                    sLista = _DB.DimeValorCampo("SELECT NOMBRE FROM " + _core.Empresa.TablaTerceros + " WHERE RUTA=" + _DB.SQL.PonComillas(Ruta))
                    If sLista <> "" Then Throw New Exception("Hay terceros con la ruta asignada." + vbCrLf + sLista)
                    sLista = _DB.DimeValorCampo("SELECT NOMBRE FROM " + _core.Empresa.TablaCentros + " WHERE RUTA=" + _DB.SQL.PonComillas(Ruta))
                    If sLista <> "" Then Throw New Exception("Hay centros con la ruta asignada." + vbCrLf + sLista)
                    ' Reached only when neither the third-party table nor the centre table
                    ' references the route.
                    Return True
                End If
            End Function
        End Class
        ''' <summary>
        ''' A plain master over TB_VEHICULOS keyed by Matricula. It adds nothing to the base
        ''' behaviour.
        ''' </summary>
        Public Class __Vehiculos : Inherits NorsaNia.__Maestro
            Public Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "Vehiculos", NorsaNia.__Maestro.Crear_DD("TB_VEHICULOS", "VEH", "", "Matricula", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Vehículos", 300)
            End Sub
        End Class
        ''' <summary>
        ''' Resolves and caches the name of the table configured in TB_TABLAS with TIPO 'MT', and
        ''' falls back to a fixed table name when none is found.
        ''' </summary>
        Public Class __MatP
            Private _core As __Core
            Private _tablaMatanza As String
            Public Property TablaMatanza() As String
                Get
                    ' An empty value triggers the lookup. DimeTablaMatanza returns a non-empty
                    ' name on every shown path, so the lookup runs once and its result is kept;
                    ' assigning "" forces a fresh lookup on the next read.
                    If _tablaMatanza = "" Then _tablaMatanza = DimeTablaMatanza()
                    Return _tablaMatanza
                End Get
                Set(ByVal Value As String)
                    _tablaMatanza = Value
                End Set
            End Property
            Public Sub New(ByVal core_ As __Core)
                _core = core_
            End Sub
            Private Function DimeTablaMatanza() As String
                Try
                    ' The first choice is the 'MT' entry with no EJERCICIO, that is, one not tied
                    ' to a fiscal year.
                    Dim sSql As String = "SELECT TABLA,DESCRIPCION FROM TB_TABLAS WHERE TIPO='MT' AND EJERCICIO IS NULL"
                    Dim Tabla As String = _core.dbE.DimeValorCampo(sSql)
                    If Tabla <> "" Then Return Tabla

                    ' Otherwise the entry with the highest EJERCICIO is tried, because the query
                    ' sorts by year descending.
                    sSql = "SELECT TABLA,DESCRIPCION FROM TB_TABLAS WHERE TIPO='MT' ORDER BY EJERCICIO DESC"
                    Tabla = _core.dbE.DimeValorCampo(sSql)
                    If Tabla <> "" Then Return Tabla

                    ' Used when TB_TABLAS has no 'MT' entry at all.
                    Tabla = "TB_MAQUILA"
                    Return Tabla
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    ' The error is shown and the same fallback is returned, so the property getter
                    ' never receives an empty name.
                    Return "TB_MAQUILA"
                End Try
            End Function
        End Class
        Public Class __Etiquetas : Inherits NorsaNia.__Maestro
            Private _core As __Core
            Public Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "Etiquetas", NorsaNia.__Maestro.Crear_DD(
                                           "TB_ETIQUETAS", "ETI", "", "COD_ETIQUETA", "DESCRIPCION", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "", 300)
                _core = core_
            End Sub
            ''' <summary>
            ''' Stamps UltimoUso with the database server's GETDATE(). When the EtiOmitirUltimoUso
            ''' configuration parameter is true, the update is skipped and the call still reports
            ''' success. An exception returns False.
            ''' </summary>
            Public Function RegistrarUltimoUsoEtiqueta(codEti As String) As Boolean
                Try
                    If _core.ParametroConfiguracion("EtiOmitirUltimoUso").A_Boolean Then Return True
                    Dim sql As String
                    sql = "UPDATE TB_ETIQUETAS SET UltimoUso=GETDATE() WHERE COD_ETIQUETA=" + codEti.SQL_EntreComillas("'")
                    If _core.dbE.EjecutarSql(sql) Then Return True Else Return False
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            Public Function SacarRistraGenerica() As Boolean
                Try
                    Dim codEti As String = ""
                    Dim rdo As String = ""
                    ' SeleccionaEtiqueta fills codEti and rdo through ByRef. If no label is
                    ' selected, the function falls through and returns False.
                    If _core.Utilidades.Etiquetado.SeleccionaEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Generica, codEti, rdo) Then
                        ' The result of recording the last use is ignored; printing goes ahead
                        ' even if that update fails.
                        RegistrarUltimoUsoEtiqueta(codEti)
                        ' Prints one copy of the selected generic label. The result of
                        ' ImprimeEtiqueta becomes the function's result.
                        Return _core.Utilidades.Etiquetado.ImprimeEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Generica, rdo, 1, Nothing, 0)
                    End If
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function
            Public Overrides Function WinPantallaNuevo(Optional ByRef NuevoId As Integer = -1, Optional ByRef CodigoNuevo As String = "", Optional Tabs() As String = Nothing, Optional ByVal CamposTab() As String = Nothing, Optional ByVal Filtro As String = "") As DialogResult
                ' Creating a label reuses the edit form with an empty code. NuevoId, CodigoNuevo,
                ' Tabs and CamposTab are not used.
                WinPantallaNuevo = WinPantallaEditar("", Filtro)
            End Function
            Public Overrides Function WinPantallaEditar(ByRef Codigo As String, Optional ByVal filtro As String = "") As DialogResult
                Try
                    ' Without the ETIQUETAS permission for the current profile, the form is never
                    ' opened and Cancel is returned.
                    If Not _core.Permisos.TienePermisos(_core.Conexion.Identificacion.Perfil, "ETIQUETAS", False) Then Return DialogResult.Cancel
                    Dim f As New frmEtiqueta(_core, Codigo, False)
                    f.ShowDialog()
                    Return f.DialogResult
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    ' None lets callers tell an error apart from a user cancel.
                    Return DialogResult.None
                End Try
            End Function
        End Class

        ''' <summary>
        ''' A master over TB_MotivosDevolucion with IdMotivo as its numeric id, Motivo as the code
        ''' and Nombre as the description.
        ''' </summary>
        Public Class __MotivosDevolucion : Inherits NorsaNia.__Maestro
            Private _core As __Core
            Public Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "MotivosDev", NorsaNia.__Maestro.Crear_DD(
                           "TB_MotivosDevolucion", "MDEV", "IdMotivo", "Motivo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "", 300)
                _core = core_
            End Sub
        End Class
        Partial Public Class __ProduccionElementos : Inherits NorsaNia.__Maestro
            ''' <summary>
            ''' BorrarElemento sets this to False around its own delete and back to True in its
            ''' Finally block.
            ''' </summary>
            Public Property GuardarElementosBorrados As Boolean = True
            Public Overrides Function Borrar_C(condicionUnica As String) As Boolean
                ' With no alternate table, or one equal to Tabla, the normal base delete runs.
                ' Otherwise condicionUnica is pasted as raw SQL into a DELETE on TablaBorrado, and
                ' success means at least one row was affected.
                If TablaBorrado = "" OrElse TablaBorrado = Tabla Then Return MyBase.Borrar_C(condicionUnica)
                Return _DB.EjecutarSql("DELETE FROM " & TablaBorrado & " WHERE " & condicionUnica, False) > 0
            End Function
            Private _elementosProcesados As __ElementosProcesados
            Public Function DimeEstado(estado As String) As Estados
                ' The match ignores case: "f" and "Fresco" give Fresco, "C" and "congelado" give
                ' Congelado, and anything else, including "", gives Otro. A Nothing argument would
                ' throw at ToUpper.
                Select Case estado.ToUpper
                    Case "F", "FRESCO" : Return Estados.Fresco
                    Case "C", "CONGELADO" : Return Estados.Congelado
                    Case Else : Return Estados.Otro
                End Select
            End Function
            Public ReadOnly Property ElementosProcesados() As __ElementosProcesados
                Get
                    ' Created on first access and reused afterwards.
                    If _elementosProcesados Is Nothing Then _elementosProcesados = New __ElementosProcesados(_core)
                    Return _elementosProcesados
                End Get
            End Property

            Private _core As __Core
            Public Sub New(ByVal core_ As __Core, ByVal tablaElementos As String)
                ' The element table name comes from the caller, so the same class can serve
                ' different element tables. Only the creating user and creation date are
                ' configured as audit fields.
                MyBase.New(core_.Conexion, "Elementos", NorsaNia.__Maestro.Crear_DD(
                           tablaElementos, "E", "", "Id", "",
                           "UsuCrea", "FechaCrea", "", "", "", "", "", True, 13) _
                           , "Detalle de pesadas", 0)
                _core = core_
            End Sub
            Public Function WinPantallaBorrarElementos() As Boolean
                Try
                    Dim f As New FrmOpElementosBorrar(_core)
                    f.ShowDialog()
                    ' Returns True once the dialog closes, whatever the user did in it.
                    Return True
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            Public Function WinPantallaEditarId(ByVal id As String) As Boolean
                Try
                    Dim f As New FrmEditarID(_core, id)
                    f.ShowDialog()
                    Return True
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            Public Function DimeTipoRegistro_s(ByVal id As String) As String
                Return ValorCampo_s(id, "TipoRegistro", False)
            End Function
            Public Function DimeTipoRegistro(ByVal id As String) As __Produccion.__TiposRegistros.tiposRegistro
                ' Reads TipoRegistro as text and converts it through Produccion.TiposRegistros.
                Return _core.Empresa.Produccion.TiposRegistros.DimeTipoRegistro(DimeTipoRegistro_s(id))
            End Function
            Public Function CambiarPeso(ByVal Id As String, ByVal PesoBruto As Double, ByVal Tara As Double, Optional EsPt As Boolean = False, Optional tablaDatos As String = "") As Boolean
                Try
                    ' A 4-character value is taken as a short id and expanded to the full ID
                    ' before any query.
                    If Id.Length = 4 Then Id = IdDadoIdCorto(Id)

                    Dim vCampos() As Object
                    Dim sCampos As String = ""
                    ' Finished-product rows always use TablaPT, so any tablaDatos passed in is
                    ' overridden. Their base count comes from N_ELEM instead of NUM_BULTOS.
                    If EsPt Then
                        tablaDatos = _core.Empresa.TablaPT
                        sCampos = "COD_ARTICULO,TIPO_PR,N_ELEM"
                    Else
                        If tablaDatos = "" Then tablaDatos = Tabla
                        sCampos = "COD_ARTICULO,TIPO_PR,NUM_BULTOS"
                    End If

                    Dim codArticulo As String
                    Dim TipoPr As Integer
                    Dim cantBase As Double
                    ' The null-conditional operator gives Nothing when no row matches, and the
                    ' next check handles that case.
                    vCampos = DimeDatarow(Id, sCampos, tablaDatos)?.ItemArray
                    If vCampos Is Nothing Then
                        ' Return Nothing in a Boolean function yields False.
                        MsgBox("No encontrado " + Id) : Return Nothing
                    Else
                        codArticulo = vCampos(0).ToString()
                        TipoPr = _DB.A_Integer(vCampos(1))
                        cantBase = _DB.A_Double(vCampos(2))
                    End If

                    ' Both weights are rounded through the FormatoPeso format and parsed back. For
                    ' example, with a two-decimal format 12.3456 becomes 12.35, so the stored net
                    ' equals the difference of the rounded values.
                    PesoBruto = Format(PesoBruto, _core.FormatoPeso).A_Double
                    Tara = Format(Tara, _core.FormatoPeso).A_Double
                    Dim pesoNeto As Double = PesoBruto - Tara

                    Dim sql As String = "UPDATE " & tablaDatos & " SET"
                    sql &= " PESO_BRUTO=" & _DB.SQL.A_Numero(PesoBruto)
                    Dim taraSQL As String = _DB.SQL.A_Numero(Tara)
                    sql &= ",TARA=" & taraSQL
                    Dim importe As Double
                    ' TipoPr 1 takes its quantity from the stored base count, and every other type
                    ' takes it from the net weight. Example: gross 25.5 and tare 1.5 give net 24;
                    ' with NUM_BULTOS 3, a type-1 row gets Cantidad 3, while any other type gets
                    ' 24.
                    If TipoPr = 1 Then
                        importe = cantBase
                    Else
                        importe = pesoNeto
                    End If
                    Dim importeSQL As String
                    Dim pesoSQL As String
                    ' Finished-product rows only get gross weight and tare. Other rows also get
                    ' the origin and destination quantity, net and tare set to the same values.
                    If Not EsPt Then
                        importeSQL = _DB.SQL.A_Numero(importe)
                        sql &= ",Cantidad=" & importeSQL
                        sql &= ",CantidadOrigen=" & importeSQL
                        sql &= ",CantidadDestino=" & importeSQL
                        pesoSQL = _DB.SQL.A_Numero(pesoNeto)
                        sql &= ",NetoOrigen=" & pesoSQL
                        sql &= ",NetoDestino=" & pesoSQL
                        sql &= ",TaraOrigen=" & taraSQL
                        sql &= ",TaraDestino=" & taraSQL
                    End If
                    sql &= " WHERE ID=" & Id.SQL_EntreComillas("'")
                    ' Locked rows (FechaBloqueo set) are excluded, so the update leaves them
                    ' unchanged.
                    sql &= " AND FechaBloqueo IS NULL"
                    If _DB.EjecutarSql(sql) Then
                        If EsPt Then
                            Return True
                        Else
                            ' Non-PT rows are then passed to CorrigePesos for this ID only, and
                            ' its result becomes the final result.
                            Return _core.Empresa.ProduccionElementos.CorrigePesos("ID=" + Id.SQL_EntreComillas("'"))
                        End If
                    Else
                        Dim Existe As Boolean = False
                        ' The final flag decides whether an error message is shown: "Error
                        ' actualizando" appears only when Existe leaves Existe False.
                        _core.Empresa.ProduccionElementos.Existe(Id, tablaDatos, "", "", Existe, True)
                        If Not Existe Then MsgBox("Error actualizando: " + Id)
                        Return False
                    End If
                Catch ex As System.Exception
                    ' After an exception the function returns the default False.
                    SW.Util.MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Borra un elemento y si tiene el mismo ID en el banco lo pasa a QAR
            ''' </summary>
            Public Function BorrarElemento(ByVal Id As String,
                                           Optional ByVal Preguntar As Boolean = False,
                                           Optional ByRef respError As String = "",
                                           Optional darMensajeError As Boolean = False,
                                           Optional ActualizarAlbC As Boolean = False,
                                           Optional ActualizarAlbV As Boolean = False,
                                           Optional GrabarEnElemBorrado As Boolean = True,
                                           Optional tablaDatos As String = "") As Boolean
                Try
                    If tablaDatos = "" Then tablaDatos = Tabla

                    If Preguntar Then
                        If MsgBox("¿Desea borrar el elemento " + Id + "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                    End If
                    'borrado por caja o palet
                    If Id.Length = 20 AndAlso Id.Substring(0, 2) = "00" Then
                        ' A 20-character value starting with "00" is treated as a pallet or box
                        ' code. The prefix is stripped, and every element whose COD_PALET or
                        ' CODCAJA equals the remaining 18 characters is deleted.
                        Dim c As Integer = 0
                        Id = Id.Substring(2)
                        Dim sql As String = "SELECT ID FROM " + tablaDatos + " WHERE COD_PALET=" + _DB.SQL.PonComillas(Id) + " OR CODCAJA=" + _DB.SQL.PonComillas(Id)
                        Dim dt As DataTable = _DB.DataTable(sql)
                        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                            For Each dr As DataRow In dt.Rows
                                ' Each element is deleted by a recursive call with Preguntar
                                ' False, so no per-element prompt appears. respError keeps the
                                ' message from the last failing element.
                                If BorrarElemento(dr(0).ToString, False, respError, darMensajeError, ActualizarAlbC, ActualizarAlbV, GrabarEnElemBorrado, tablaDatos) Then c += 1
                            Next
                        End If
                        ' True when at least one element of the pallet or box was deleted.
                        If c > 0 Then Return True Else Return False
                    End If

                    If Id.Length = 4 Then
                        Id = IdDadoIdCorto(Id)
                        ' An unknown short id shows a message and returns False.
                        If Id = "" Then MsgBox("NO ENCONTRADO") : Return Nothing
                    End If

                    Dim vCampos() As Object
                    ' Reads the order and destination fields needed to decide whether the element
                    ' is already sold.
                    Dim sCampos As String = "SELECT COD_ARTICULO,PESO_BRUTO-TARA,COD_PEDIDO_VENTA,LIN_PEDIDO,NUM_BULTOS,Destino"
                    sCampos = sCampos & " FROM " & tablaDatos
                    sCampos = sCampos & " WHERE ID=" & _DB.SQL.PonComillas(Id)
                    vCampos = _DB.DimeValorCampos(sCampos)
                    ' When no row is found the sales check is skipped, but the delete below is
                    ' still attempted.
                    If vCampos Is Nothing Then
                    Else
                        Dim codArticulo As String = vCampos(0).ToString
                        Dim Peso As Double = _DB.A_Double(vCampos(1))
                        Dim Pedido As String = vCampos(2).ToString
                        Dim Linea As Integer = _DB.A_Integer(vCampos(3))
                        Dim Bultos As Double = _DB.A_Double(vCampos(4))
                        Dim destino As String = vCampos(5).ToString

                        ' An element sent to Expedicion with a sales order is deleted only if it
                        ' is first unassigned from the sales delivery note. When Preguntar is set,
                        ' the user is asked whether to do that.
                        If destino = "Expedicion" AndAlso Pedido <> "" Then
                            If Preguntar And Not ActualizarAlbV Then
                                If MsgBox("¿Actualizo el albarán de venta?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then ActualizarAlbV = True
                            End If
                            If ActualizarAlbV Then
                                _core.Empresa.Docs.AlbV.DesasignarId(Id)
                            Else
                                respError = "El ID " + Id + " está vendido. No se puede borrar."
                                If darMensajeError Then MsgBox(respError)
                                Return False
                            End If
                        End If
                    End If

                    ' The purchase order and line are read before the delete, because the row is
                    ' gone afterwards.
                    Dim pedidoCompra As String = ValorCampo_s(Id, "CodPedidoCompra", False)
                    Dim lineaPedido As Integer = ValorCampo_s(Id, "LINPEDIDOcompra", False).A_Integer

                    ' Points the shared instance's Borrar_C at the alternate table for this one
                    ' call. The Finally block restores both flags even when Borrar throws.
                    If tablaDatos <> _core.Empresa.ProduccionElementos.Tabla Then _core.Empresa.ProduccionElementos.TablaBorrado = tablaDatos
                    _core.Empresa.ProduccionElementos.GuardarElementosBorrados = False
                    Dim Rdo As Boolean
                    Try
                        Rdo = _core.Empresa.ProduccionElementos.Borrar(Id)
                    Finally
                        _core.Empresa.ProduccionElementos.GuardarElementosBorrados = True
                        _core.Empresa.ProduccionElementos.TablaBorrado = ""
                    End Try
                    ' The status check runs after the element is already deleted, so a False
                    ' result from this branch does not mean the element still exists.
                    If ActualizarAlbC Then
                        If pedidoCompra <> "" And lineaPedido > 0 Then
                            Dim estado As String = _core.Empresa.Docs.AlbC.DimeEstado(pedidoCompra)
                            Select Case estado
                                Case "P", ""
                                Case Else
                                    SW.Util.DarMensaje("ESTADO<>P")
                                    Return False
                            End Select
                            ' Recomputes the purchase line from the receipt elements that remain.
                            ' For example, 3 remaining elements totalling 75 kg net set UD_REAL to
                            ' 3 and KG_REAL to 75. The count is always taken from ELEM_RECEPCION,
                            ' whatever tablaDatos is.
                            sCampos = "SELECT COUNT(ID),SUM(PESO_BRUTO-TARA) FROM ELEM_RECEPCION WHERE CodPedidoCompra=" & _DB.SQL.PonComillas(pedidoCompra) & " AND LINPEDIDOcompra=" & lineaPedido
                            vCampos = _DB.DimeValorCampos(sCampos)
                            If vCampos IsNot Nothing Then
                                sCampos = "UPDATE TB_ALBC_LIN SET UD_REAL=" + _DB.SQL.A_Numero(_DB.A_Double(vCampos(0))) + ",KG_REAL=" + _DB.SQL.A_Numero(_DB.A_Double(vCampos(1))) + " WHERE COD_PEDIDO=" + _DB.SQL.PonComillas(pedidoCompra) + " AND NUM_LINEA=" + lineaPedido.ToString
                                _DB.EjecutarSql(sCampos)
                            End If
                        End If
                    End If

                    Return Rdo
                Catch ex As System.Exception
                    ' The full exception text goes to respError, and the function returns False.
                    respError = ex.ToString
                    If darMensajeError Then MsgBox("Error borrando:" + respError)
                End Try
            End Function
            ''' <summary>
            ''' An element counts as finished product when its ID exists in TablaPT; any error is
            ''' reported as False.
            ''' </summary>
            Public Function EsPT(ByVal Id As String) As Boolean
                Try
                    If _core.Empresa.ProduccionElementos.Existe(Id, _core.Empresa.TablaPT) Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As System.Exception
                    Return False
                End Try
            End Function
            Public Function EstaBloqueado(ByVal dr As DataRow, Optional ByVal PantallaBloquear As Boolean = True, Optional ByRef usuarioBloqueo As String = "", Optional ByRef fechaBloqueo As String = "") As Boolean
                Try
                    ' A missing row counts as locked, so callers do not proceed on data they could
                    ' not read.
                    If dr Is Nothing Then usuarioBloqueo = "" : fechaBloqueo = "" : Return True
                    ' A row is locked when FechaBloqueo holds a date; the user and the date (in
                    ' general "G" format) are passed back through ByRef.
                    If IsDate(dr("FechaBloqueo")) Then
                        usuarioBloqueo = dr("UsuBloqueo").ToString()
                        fechaBloqueo = Format(dr("FechaBloqueo"), "G")
                        If PantallaBloquear Then _core.Utilidades.W_Ko("El ID " + dr("Id").ToString() + " esta bloqueado" + vbCrLf + "·Usuario:" + usuarioBloqueo + vbCrLf + "·Fecha de bloqueo: " + fechaBloqueo, 0, False)
                        Return True
                    Else
                        usuarioBloqueo = ""
                        fechaBloqueo = ""
                        Return False
                    End If
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    ' Errors also count as locked.
                    Return True
                End Try
            End Function
            ''' <summary>
            ''' Returns the ID of the heaviest element with this CROTAL, or "" when the crotal is
            ''' empty or nothing matches. When EnAlmacen is set, only elements with no FECHA_ENTRADA
            ''' are considered.
            ''' </summary>
            Public Function DimeIdDadoCrotal(ByVal Crotal As String, ByVal EnAlmacen As Boolean) As String
                Try
                    If Crotal = "" Then Return ""
                    Dim sql As String = "SELECT ID FROM " & Tabla
                    sql &= " WHERE CROTAL=" & Crotal.SQL_EntreComillas("'")
                    If EnAlmacen Then
                        sql &= " AND FECHA_ENTRADA IS NULL"
                    End If
                    sql &= " ORDER BY PESO_BRUTO DESC"
                    Dim vCampos() As Object = _DB.DimeValorCampos(sql)
                    If vCampos Is Nothing Then
                        Return ""
                    Else
                        DimeIdDadoCrotal = vCampos(0).ToString
                    End If
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function
            Public Function EstaLoteBloqueado(lote As String, lote2 As String, codArticulo As String, comprobarBloqueoSTR As Boolean, comprobarBloqueoSGI As Boolean) As Boolean
                ' "0" is treated as no lot. A second lot equal to the first is cleared so it is
                ' not checked twice; for example, "L7" and "L7" leave only "L7" to check.
                If lote = "0" Then lote = ""
                If lote2 = "0" Then lote2 = ""
                If lote = lote2 Then lote2 = ""
                ' Both lots are checked against SGI first and then against the local blocked-lot
                ' list for the article. The first block found returns True.
                If comprobarBloqueoSGI Then
                    If _core.SGI.LoteBloqueado(lote) Then Return True
                    If _core.SGI.LoteBloqueado(lote2) Then Return True
                End If

                If comprobarBloqueoSTR Then
                    If _core.Empresa.Produccion.LotesBloqueados.EstaLoteBloqueado(lote, codArticulo) Then Return True
                    If _core.Empresa.Produccion.LotesBloqueados.EstaLoteBloqueado(lote2, codArticulo) Then Return True
                End If
                Return False
            End Function

        End Class
    End Class
End Class
