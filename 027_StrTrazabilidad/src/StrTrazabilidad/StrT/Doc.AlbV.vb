' Static helpers for sales delivery notes and orders. They query and update a header table and a
' lines table whose names come from _ST.Core.Empresa.Docs, open list, edit, matching and
' comparison forms once a permission check passes, and print reports. Cancelling a note adds the
' reason to its observations, deletes its stock balance movements and stamps the cancellation date
' and user, all in one database transaction on _Sesion.Db. The nested ControlTte class totals the
' headers linked to a DocControlTte row and writes the totals back to that row. Most methods catch
' exceptions, show them with MostrarError and then return the function's default value, False.
Imports System.Data.SqlClient
Imports SW.Util
Imports PelveDor.Util
Imports CalriRia.StrT.Informes
Imports StrTrazabilidad.StrT.Informes
Imports StrExtensiones
Imports StrCliente
Imports CalriRia.StrT.Docs
Imports DrameZa

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc

        Partial Friend Class AlbV
            ''' <summary>
            ''' Cancels a note in this order: optional confirmation, a required reason, an
            ''' administrator key if the note is conformed, a read of its observations, then one
            ''' transaction. The result is the commit result. If no header row matches CodPedido,
            ''' nothing is changed and the function returns False.
            ''' </summary>
            Public Shared Function Anular(CodPedido As String, ByRef RespObservacion As String, ConfirmarAnulacion As Boolean, Optional TipoAnulacion As String = "") As Boolean

                Try
                    If ConfirmarAnulacion Then
                        ' Answering No returns False before the reason prompt or any database
                        ' access.
                        If MsgBox("¿Está seguro de que desea anular '" + CodPedido + "'?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                    End If

                    ' A caller that passes a non-empty RespObservacion skips the prompt. Otherwise
                    ' the prompt repeats until text is entered. InputBox returns an empty string
                    ' on Cancel, so cancelling only shows the prompt again.
                    While RespObservacion = "" : RespObservacion = InputBox("Causa de la anulación:") : End While

                    ' A conformed note can be cancelled only with a correct administrator key. A
                    ' wrong key returns False before the transaction starts.
                    If _ST.Core.Empresa.Docs.AlbV.EstaConformado(CodPedido) = True Then
                        If _ST.Core.ClaveAdministradorOK(CodPedido + " está conformado.Clave para anular:") = False Then
                            Return False
                        End If
                    End If

                    Dim sql As String = "SELECT OBSERVACIONES FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim reg As Object() = _Sesion.Db.DimeValorCampos(sql)
                    If reg IsNot Nothing Then
                        Dim ObservacionesOriginal As String = reg(0).ToString()
                        ' The reason is added in brackets after the existing text. For example,
                        ' "Sin incidencias" with the reason "Error de precio" becomes "Sin
                        ' incidencias [Error de precio]".
                        Dim ObservacionesFinales As String = reg(0).ToString() + " [" + RespObservacion + "]"
                        ' The sql variable now holds an optional extra SET fragment that is
                        ' spliced into the UPDATE below. With an empty TipoAnulacion the TIPO
                        ' column is left unchanged.
                        sql = ""
                        If TipoAnulacion <> "" Then
                            sql = ",TIPO=" + _Sesion.Db.SQL.PonComillas(TipoAnulacion)
                        End If

                        ' The note's balance movements are removed before the header is stamped as
                        ' cancelled, in one transaction with that stamp.
                        _Sesion.Db.Transaccion("B")
                        _ST.Core.Empresa.Almacen.PorSaldos.EliminarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AV, CodPedido)

                        sql = "UPDATE " + _ST.Core.Empresa.Docs.TablaAlbVCab + " SET FECHA_ANULACION=" + _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha, True) + ",ANULADO_POR=" + _Sesion.Db.SQL.PonComillas(_ST.Usuario) + ",OBSERVACIONES=" + _Sesion.Db.SQL.PonComillas(ObservacionesFinales) + sql + " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                        ' A successful UPDATE returns whatever the commit returns. A failed UPDATE
                        ' falls through to the "R" call and the function returns False.
                        If _Sesion.Db.EjecutarSql(sql) Then
                            Anular = _Sesion.Db.Transaccion("C")
                            Exit Function
                        End If
                        _Sesion.Db.Transaccion("R")
                    End If
                Catch ex As Exception
                    ' An exception after the "B" call ends the transaction here, so movements
                    ' deleted earlier are not kept without the header stamp.
                    _Sesion.Db.Transaccion("R")
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' A note counts as cancelled only when FECHA_ANULACION holds a date. A NULL date or a
            ''' missing header returns False and leaves RespFechaAnulacion as the caller passed it.
            ''' </summary>
            Public Shared Function EstaAnulado(CodPedido As String, Optional ByRef RespFechaAnulacion As Date = Nothing) As Boolean
                Try
                    Dim sql As String

                    sql = "SELECT FECHA_ANULACION FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim reg As Object() = _Sesion.Db.DimeValorCampos(sql)
                    If reg IsNot Nothing Then
                        If IsDate(reg(0)) Then
                            RespFechaAnulacion = reg(0)
                            Return True
                        End If
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Da las tablas que hay que utilizar 
            ''' para la consulta del ejercicio
            ''' Si no hay ejercicio devuelve la tabla del ejercicio activo
            ''' </summary>
            Public Shared Function DimeTablas(Ejercicio As String, ByRef TablaC As String, ByRef TablaL As String, ByRef TablaR As String) As Boolean
                ' For a given year, the header, lines and summary tables are looked up in
                ' TB_TABLAS under TIPO 'AV-C', 'AV-L' and 'AV-R'. Each lookup must return a
                ' non-empty name.
                Try
                    If Ejercicio = "" Then
                        TablaC = _ST.Core.Empresa.Docs.TablaAlbVCab
                        TablaL = _ST.Core.Empresa.Docs.TablaAlbVLin
                        TablaR = _ST.Core.Empresa.Docs.TablaAlbVRes
                        Return True
                    End If

                    Dim sql As String = "SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO=" + _Sesion.Db.SQL.PonComillas(Ejercicio) + " AND TIPO='AV-C'"
                    Dim tablaCabecera As String = _Sesion.Db.DimeValorCampo(sql)
                    ' The three output arguments are written only after all three names are found.
                    ' A missing entry returns False and leaves the caller's variables as they
                    ' were.
                    If tablaCabecera = "" Then Return False

                    sql = "SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO=" + _Sesion.Db.SQL.PonComillas(Ejercicio) + " AND TIPO='AV-L'"
                    Dim tablaLineas As String = _Sesion.Db.DimeValorCampo(sql)
                    If tablaLineas = "" Then Return False

                    sql = "SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO=" + _Sesion.Db.SQL.PonComillas(Ejercicio) + " AND TIPO='AV-R'"
                    Dim tablaResumen As String = _Sesion.Db.DimeValorCampo(sql)
                    If tablaResumen = "" Then Return False

                    TablaC = tablaCabecera
                    TablaL = tablaLineas
                    TablaR = tablaResumen

                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Requires the ALBV_EDITAR permission, and returns False without it. If the form is
            ''' already loaded, True is returned without asking for a type. Otherwise the user picks
            ''' STR or SGI, which selects the TiposCasacion value passed to the new form.
            ''' </summary>
            Public Shared Function MostrarCasacion(Optional ByRef FormPadre As Form = Nothing) As Boolean
                Try
                    Dim NombForm As String = "ALBV_CASACION"
                    If _ST.Core.Permisos.TienePermisos("ALBV_EDITAR", True) Then
                        If SW.Form.MDI.EstaCargado(FormPadre, NombForm) = False Then
                            Dim r As String = "STR"
                            Dim TipoCasacion As XF_AlbVCasacion.TiposCasacion

                            ' StrInputBox fills r and starts with "STR". The comparison below is
                            ' exact, so "str" in lower case is rejected as an incorrect type.
                            If (StrInputBox("Indique el tipo de casación:  STR/SGI", r)) Then
                                If (r = "STR") Then
                                    TipoCasacion = XF_AlbVCasacion.TiposCasacion.STR
                                ElseIf (r = "SGI") Then
                                    TipoCasacion = XF_AlbVCasacion.TiposCasacion.SGI
                                Else
                                    MsgBox("tipo incorrecto:" + r)
                                    Return False
                                End If
                            Else
                                DarMensaje("Proceso cancelado")
                                Return False
                            End If

                            Dim F As New XF_AlbVCasacion(TipoCasacion) With {.Tag = NombForm}

                            _ST.Core.Empresa.PropiedadesControl.IniciarFormulario(F, FormPadre)
                        End If

                        Return True
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Muestra la lista de albaranes
            ''' </summary>
            Public Shared Function MostrarLista(VerAlbaranes As Boolean, Optional ByRef FormPadre As Form = Nothing, Optional CodFactura As String = "", Optional CodTercero As String = "", Optional Desde As String = "", Optional Hasta As String = "") As Boolean
                ' The permission key depends on the mode. VerAlbaranes True checks "ALBV_LISTA"
                ' and False checks "PEDV_LISTA". Both modes use the form name "ALBV_LISTA", so
                ' only one list form is open at a time in either mode.
                Try
                    Dim NombForm As String = "ALBV_LISTA"
                    Dim PermisosFormulario As String

                    If VerAlbaranes Then
                        PermisosFormulario = "ALBV"
                    Else
                        PermisosFormulario = "PEDV"
                    End If


                    If _ST.Core.Permisos.TienePermisos(PermisosFormulario + "_LISTA", True) Then
                        If SW.Form.MDI.EstaCargado(FormPadre, NombForm) = False Then
                            Dim F As New FAlbVLista With {.Tag = NombForm}
                            F._VerAlbaranes = VerAlbaranes
                            F._CodFactura = CodFactura
                            ' Date and customer filters are pre-filled only when given, so empty
                            ' arguments keep the form's own defaults.
                            If Desde <> "" Then F.TFEntregaIni.Text = Desde
                            If Hasta <> "" Then F.TFEntregaFin.Text = Hasta
                            If CodTercero <> "" Then F.TCliente.Text = CodTercero
                            _ST.Core.Empresa.PropiedadesControl.IniciarFormulario(F, FormPadre)
                        End If
                        Return True
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' With a parent form the report opens as a non-blocking MDI child. Without one it
            ''' opens modally and this call waits until it is closed.
            ''' </summary>
            Public Shared Function InformePorArticulos(Filtro As String, Optional ByRef Padre As Form = Nothing, Optional FinalizarAlCerrar As Boolean = False, Optional Ejercicio As String = "", Optional Info As String = "") As Boolean
                Try

                    Dim F As New FAlbVInformeArticulos()
                    F.Filtro = Filtro
                    F.FinalizarAlCerrar = FinalizarAlCerrar
                    If Padre IsNot Nothing Then
                        F.MdiParent = Padre
                        F.Show()
                    Else
                        F.ShowDialog()
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Pone el concepto en las lineas segun regla
            ''' </summary>
            Public Shared Function AsignarConceptoLineas(CodPedido As String,
                                                         ByRef FLog As SW.FListaMensajes,
                                                         Optional PermitirCerrados As Boolean = False) As Boolean
                ' Refreshes each line's CONCEPTO from the article name for the header's customer
                ' and centre. Closed (unless PermitirCerrados), invoiced and conformed orders are
                ' refused in that order. Each refusal writes a message to FLog when one is
                ' supplied and returns False.
                Try
                    If (Not PermitirCerrados) AndAlso (_ST.Core.Empresa.Docs.AlbV.EstaCerrado(CodPedido)) Then
                        If FLog IsNot Nothing Then FLog.NuevaLinea("El pedido " + CodPedido + " ya estaba cerrado")
                        Return False
                    End If

                    If _ST.Core.Empresa.Docs.AlbV.EstaFacturado(CodPedido) Then
                        If FLog IsNot Nothing Then FLog.NuevaLinea("El pedido " + CodPedido + " ya estaba facturado")
                        Return False
                    End If

                    If _ST.Core.Empresa.Docs.AlbV.EstaConformado(CodPedido) Then
                        If FLog IsNot Nothing Then FLog.NuevaLinea("El pedido " + CodPedido + " ya estaba conformado")
                        Return False
                    End If

                    Dim TipoTercero As String = ""
                    Dim CodCentro As String = ""
                    ' CodCentro is handed to DimeTercero before it is used in DimeNombreArti, so
                    ' the concept depends on whatever value that call leaves in it.
                    Dim CodTerceroCabecera As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedido, TipoTercero, CodCentro)

                    Dim Concepto As String
                    Dim sql As String = "SELECT SIGES_NMLINEA,COD_ARTICULO FROM " + _ST.Core.Empresa.Docs.TablaAlbVLin
                    sql += " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim dt As DataTable = _Sesion.Db.DataTable(sql)
                    ' An order with no lines exits here and returns False.
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Function

                    Dim NoActualizados As Integer = 0
                    Dim Actualizados As Integer = 0

                    ' No transaction is opened, so each UPDATE stands alone. Lines updated before
                    ' a failing one keep their new concept.
                    For Each Fila As DataRow In dt.Rows

                        Dim NumLinea As Integer = _Sesion.Db.A_Integer(Fila(0))
                        Dim CodArticulo As String = Fila(1).ToString()

                        Concepto = _ST.Core.Empresa.Articulos.DimeNombreArti(CodArticulo, CodTerceroCabecera, CodCentro)

                        sql = "UPDATE " + _ST.Core.Empresa.Docs.TablaAlbVLin + " SET CONCEPTO=" + _Sesion.Db.SQL.PonComillas(Concepto)
                        sql += " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                        sql += " AND SIGES_NMLINEA=" + NumLinea.ToString()
                        If _Sesion.Db.EjecutarSql(sql) Then
                            Actualizados += 1
                        Else
                            NoActualizados += 1
                        End If
                    Next
                    ' True only if every update succeeded. For example, with 5 lines and 1 failed
                    ' update, Actualizados is 4, NoActualizados is 1 and the result is False.
                    If NoActualizados = 0 Then Return True
                Catch ex As Exception
                    ' Errors go into FLog when one is given, so batch callers collect them instead
                    ' of getting a dialog.
                    If FLog IsNot Nothing Then FLog.NuevaLinea(ex.ToString()) Else MostrarError(ex)
                End Try

            End Function
            ''' <summary>
            ''' Campos is inserted into the select list as written, and the default "*" returns
            ''' every header column. TablaAlbVcab and TablaAlbVCab are the same member because VB
            ''' names ignore case.
            ''' </summary>
            Public Shared Function DimeDataRow(CodPedido As String, Optional Campos As String = "*") As DataRow
                Dim Sql As String

                Sql = "SELECT " + Campos + " FROM " + _ST.Core.Empresa.Docs.TablaAlbVcab
                Sql += " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                Return _Sesion.Db.DimeDataRow(Sql)
            End Function


            ''' <summary>
            ''' Returns the first column of the row as text, or "" when no header matches. A NULL
            ''' value also gives "", because DBNull.ToString returns an empty string.
            ''' </summary>
            Public Shared Function DimeDato(CodPedido As String, Campo As String) As String
                Dim Fila As DataRow = DimeDataRow(CodPedido, Campo)
                If Fila IsNot Nothing Then Return Fila(0).ToString()
                Return ""
            End Function

            ''' <summary>
            ''' Prints an order confirmation using the report format named in the PEDFormImpConf
            ''' parameter. The filter "C.COD_PEDIDO='...'" limits the report to this order.
            ''' </summary>
            Public Shared Function ImprimirConfirmacionPedido(CodPedido As String) As Boolean
                Try
                    If CodPedido <> "" Then
                        Dim Formato As String
                        Formato = _ST.Core.ParametroConfiguracion("PEDFormImpConf")
                        ' Values "0" and "1" are treated as no format configured.
                        If Formato = "0" Or Formato = "1" Then Formato = ""
                        If Formato <> "" Then
                            ' Formato is non-empty here, so reading its first character is within
                            ' range. A leading "+" is dropped, so "+X" prints format "X".
                            If Formato.Substring(0, 1) = "+" Then Formato = Formato.Substring(1)

                            Return _ST.Core.Herramientas.StrInformes.ImprimirInforme(Formato, "C.COD_PEDIDO=" + CodPedido.SQL_EntreComillas(), False)
                        Else
                            MsgBox("Formato no definido en el parámetro 'PEDFormImpConf'")
                        End If
                    Else
                        MsgBox("Seleccione antes el pedido")
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Finds the line by COD_PEDIDO and SIGES_NMLINEA. The three outputs are written only
            ''' when the line exists, and True is returned only in that case.
            ''' </summary>
            Public Shared Function DimeDatosLinea(CodPedido As String, Linea As Integer, Optional ByRef RespCodArticulo As String = "", Optional ByRef RespPrecio As Double = 0, Optional ByRef RespTipoPrecio As Integer = 0) As Boolean
                Try
                    Dim Sql As String

                    Sql = "SELECT COD_ARTICULO,PRECIO,TIPO_PRECIO"
                    Sql += " FROM " + _ST.Core.Empresa.Docs.TablaAlbVLin
                    Sql += " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido) + " AND SIGES_NMLINEA=" & Linea
                    Dim Reg As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    If Reg IsNot Nothing Then
                        RespCodArticulo = Reg(0).ToString()
                        RespPrecio = _Sesion.Db.A_Double(Reg(1))
                        RespTipoPrecio = _Sesion.Db.A_Integer(Reg(2))
                        Return True
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Opens the sales note list through Datos.EjecutarScic, only when the current profile
            ''' has ACCESO_VENTAS.
            ''' </summary>
            Public Shared Function PantallaLista_SCIC() As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_VENTAS", True) Then
                        Datos.EjecutarScic("/VENTAS:ALB:LISTA")
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Opens the comparison form modally when no parent is given, otherwise as an MDI child
            ''' of FormPadre.
            ''' </summary>
            Public Shared Function PantallaComparativos(ByRef FormPadre As Form) As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_VENTAS", True) Then
                        If FormPadre Is Nothing Then
                            Dim F As New FAlbVComparativos

                            F.ShowDialog()
                        Else
                            Dim F As New FAlbVComparativos
                            F.MdiParent = FormPadre
                            F.Show()
                        End If
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' When the NoUsarScic parameter is non-zero, an empty edit form opens as a new direct
            ''' note (not an order) with the given customer, centre and type. Otherwise creation
            ''' goes through the EjecutarScic command "/VENTAS:ALB:NUEVO".
            ''' </summary>
            Public Shared Function PantallaNuevo(ByRef FormPadre As Form, Optional CodTercero As String = "", Optional CodCentro As String = "", Optional tipoTercero As String = "") As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_VENTAS", True) Then
                        If _ST.Core.ParametroConfiguracion("NoUsarScic").A_Integer() <> 0 Then
                            Dim F As New CalriRia.FAlbVEditar(_ST.Core) With {._CodigoPedido = "", ._CodTercero = CodTercero, ._CodCentro = CodCentro, ._TipoTercero = tipoTercero, ._EsPedido = False, ._EsAlbaranDirecto = True}
                            Dim NombForm As String = "ALBV"
                            If FormPadre Is Nothing Then
                                ' A modal form is tagged plainly "ALBV". An MDI child gets a tag
                                ' built from its parent by TagFormulario.
                                F.Tag = NombForm
                                F.ShowDialog()
                            Else
                                F.Tag = _ST.Core.Utilidades.TagFormulario(FormPadre, NombForm)
                                F.MdiParent = FormPadre
                                F.Show()
                            End If
                        Else
                            Datos.EjecutarScic("/VENTAS:ALB:NUEVO")
                        End If
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            Partial Friend Class ControlTte
                ''' <summary>
                ''' Prints a transport control document through the DX report path, filtered by
                ''' "C.Id=" plus Id. An empty format or an Id of zero or less shows a message and
                ''' returns False without printing.
                ''' </summary>
                Public Shared Function ImprimirDX(Id As Integer, Optional Conf As ControlImpresion.ConfiguracionImpresion = Nothing) As Boolean
                    Try
                        If Conf.Formato = "" Then
                            MsgBox("Formato incorrecto")
                            Exit Function
                        End If

                        If Id <= 0 Then
                            MsgBox("¿id?")
                            Return False
                        End If


                        Return _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Conf, "C.Id=" + Id.ToString())
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Campo goes into the select list as written. The function returns "" when no
                ''' DocControlTte row has this Id, and also after an error.
                ''' </summary>
                Public Shared Function DimeValorCampo(Id As Integer, Campo As String) As String
                    Try


                        Dim Sql As String
                        Sql = "SELECT " + Campo + " FROM DocControlTte"
                        Sql += " WHERE ID=" + Id.ToString()
                        Dim Reg As Object() = _Sesion.Db.DimeValorCampos(Sql)
                        If Reg Is Nothing Then Return ""
                        Return Reg(0).ToString()
                    Catch ex As Exception
                        MostrarError(ex)
                        Return ""
                    End Try
                End Function

                ''' <summary>
                ''' Totals every header whose IdDocControlTte equals Id and writes the totals to
                ''' that DocControlTte row. The count goes to NumeroLineas, the units sum to
                ''' Unidades and the kilogram sum to KgNetoDoc. For example, two headers with 10 and
                ''' 15 units and 100.5 and 200 kg give NumeroLineas 2, Unidades 25 and KgNetoDoc
                ''' 300.5.
                ''' </summary>
                Public Shared Function Calcular(Id As Integer) As Boolean
                    Try

                        Dim Sql As String
                        Sql = "SELECT COUNT(COD_PEDIDO),SUM(TOTAL_UDS),SUM(TOTAL_KGS)"
                        Sql += " FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab
                        Sql += " WHERE IdDocControlTte=" + Id.ToString()
                        Dim Reg As Object() = _Sesion.Db.DimeValorCampos(Sql)
                        If Reg IsNot Nothing Then
                            Sql = "UPDATE DocControlTte SET"
                            Sql += " NumeroLineas=" + _Sesion.Db.A_Integer(Reg(0)).ToString()
                            ' Reg(2) is SUM(TOTAL_KGS) and Reg(1) is SUM(TOTAL_UDS), following the
                            ' select order above, so the indexes here are not in column order.
                            Sql += ",KgNetoDoc=" + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Reg(2)))
                            Sql += ",Unidades=" + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Reg(1)))
                            Sql += " WHERE Id=" + Id.ToString()
                            ' A failed UPDATE shows "Error calculando" and the function returns
                            ' False.
                            If _Sesion.Db.EjecutarSql(Sql) Then Return True Else MsgBox("Error calculando")
                        End If
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
            End Class
        End Class
    End Class
End Namespace
