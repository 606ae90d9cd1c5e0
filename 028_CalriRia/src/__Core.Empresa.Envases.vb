' Defines company-level masters built on __Maestro, each from a table definition made by Crear_DD:
' the EDI receipt-advice tables, document sending channels, containers (envases), punto verde
' types and Liquidaciones. The container flow starts in AsignaEnvasesAlbaran. It reads the lines
' of a sales delivery note, matches each article to a container in TB_P_VERDE_LIN, and calls
' PonEnvaseEnAlbaran to append a numbered row to TB_PED_ENVASES. EditarRegistroEnvase lets the
' user edit one of those rows and then recomputes its balance and amount. Both of these end by
' calling PuntoVerde.AlbVCalcular, which copies the order's summed amount into the delivery-note
' header; PonEnvaseEnAlbaran does not, so a caller that adds rows directly must recompute
' afterwards.
Imports NorsaNia
Imports SW
Imports StrExtensiones
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Partial Public Class __Core
    Partial Public Class __Empresa

        Partial Public Class __EDI

            ''' <summary>
            ''' Created on first read and reused afterwards. Like the other EDI masters here, it
            ''' uses the _cnx connection stored by the constructor, so the constructor must have run
            ''' before any of these properties is read.
            ''' </summary>
            Public ReadOnly Property RecAdvCan As __Maestro
                Get
                    If _EdiRecAdvCan Is Nothing Then
                        _EdiRecAdvCan = New __Maestro(_cnx, "Recadv_Can", __Maestro.Crear_DD("EDI_RecAdvCan", "ERD", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Cantidades de aviso de recepción", 300, __Conexion.BasesDeDatos.Empresa)
                    End If
                    Return _EdiRecAdvCan
                End Get
            End Property

            Private WithEvents _EdiRecAdvEmb As __Maestro
            Public ReadOnly Property RecAdvEmb As __Maestro
                Get
                    ' Same lazy pattern: the Recadv_Emb master is built once, and later reads
                    ' return the same instance with its event wiring kept.
                    If _EdiRecAdvEmb Is Nothing Then
                        _EdiRecAdvEmb = New __Maestro(_cnx, "Recadv_Emb", __Maestro.Crear_DD("EDI_RecAdvEmb", "ERE", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Embalajes de aviso de recepción", 300, __Conexion.BasesDeDatos.Empresa)
                    End If
                    Return _EdiRecAdvEmb
                End Get
            End Property

            Private WithEvents _EdiRecAdvObs As __Maestro
            Public ReadOnly Property RecAdvObs As __Maestro
                Get
                    If _EdiRecAdvObs Is Nothing Then
                        _EdiRecAdvObs = New __Maestro(_cnx, "Recadv_Obs", __Maestro.Crear_DD("EDI_RecAdvObs", "ERO", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Observaciones de aviso de recepción", 300, __Conexion.BasesDeDatos.Empresa)
                    End If
                    Return _EdiRecAdvObs
                End Get
            End Property

            Private WithEvents _EdiCasacion As __Maestro
            Public ReadOnly Property Casacion As __Maestro
                Get
                    If _EdiCasacion Is Nothing Then
                        ' Unlike the three receipt-advice masters above, this definition passes
                        ' "Nombre" where they pass an empty string.
                        _EdiCasacion = New __Maestro(_cnx, "Casacion", __Maestro.Crear_DD("EDI_Casacion", "CAS", "IdCasacion", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Casaciones", 300, __Conexion.BasesDeDatos.Empresa)
                    End If
                    Return _EdiCasacion
                End Get
            End Property

            Sub New(cnx_ As __Conexion)
                _cnx = cnx_
            End Sub

        End Class

        Public Class __CanalesEnvioDoc
            Inherits __Maestro
            Private _core As __Core
            Sub New(core_ As __Core)
                ' The Conexion comes from the shared core object, which is also kept so later code
                ' can reach the rest of the company model.
                MyBase.New(core_.Conexion, "CanalesEnvioDoc", Crear_DD("TB_CanalesEnvioDoc", "CE", "IdCanal", "Canal", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Canales de envío de documentos", 300, __Conexion.BasesDeDatos.Empresa)
                Me.CampoOrden = "Orden"
                _core = core_
            End Sub

        End Class

        Public Class __Envases
            Inherits __Maestro
            Private _core As __Core
            Sub New(core_ As __Core)
                ' The definition passes an empty string where the other masters pass an Id column,
                ' and names Cod_Envase next; _core is kept because the container methods below
                ' reach delivery notes and third parties through it.
                MyBase.New(core_.Conexion, "Envases", Crear_DD("TB_ENVASES", "ENV", "", "Cod_Envase", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 12), "Envases", 300, __Conexion.BasesDeDatos.Empresa)
                _core = core_
            End Sub

            Private _puntoVerde As __PuntoVerde
            Public ReadOnly Property PuntoVerde As __PuntoVerde
                Get
                    ' Built on first use with the same core, so AsignaEnvasesAlbaran and the other
                    ' container methods share one punto verde master.
                    If _puntoVerde Is Nothing Then _puntoVerde = New __PuntoVerde(_core)
                    Return _puntoVerde
                End Get
            End Property

            Private Function UltimoNumeroLineaEnvases(CodPedido As String) As Integer
                Dim sql As String = "SELECT LINEA FROM TB_PED_ENVASES WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                sql = sql & " ORDER BY LINEA DESC"
                Dim f = _DB.DimeValorCampos(sql)
                If f Is Nothing Then Return 0
                Return _DB.A_Integer(f(0))
            End Function

            ''' <summary>
            ''' Sums SALDO over all container rows of this container type on delivery notes of the
            ''' same third party, type and centre, so the result is that party's running balance
            ''' across orders, not just one order. No matching rows gives a NULL sum, which is
            ''' passed to A_Integer as is.
            ''' </summary>
            Private Function DimeSaldoEnvase(Envase As String, TipoTercero As String, Tercero As String, Centro As String) As Integer
                Dim sql As String = "SELECT SUM(E.SALDO) FROM TB_PED_ENVASES AS E JOIN " & _core.Empresa.Docs.AlbV.Tabla & " AS C ON E.COD_PEDIDO=C.COD_PEDIDO WHERE E.COD_ENVASE=" & Envase.SQL_EntreComillas("'") & " AND C.COD_TERCERO=" & Tercero.SQL_EntreComillas("'")
                ' An empty centre is matched with IS NULL, because an equality test against NULL
                ' would never match in SQL.
                If Centro <> "" Then
                    sql = sql & " AND C.COD_CENTRO=" & Centro.SQL_EntreComillas("'")
                Else
                    sql = sql & " AND C.COD_CENTRO IS NULL "
                End If
                sql = sql & " AND C.TIPO_TERCERO=" & TipoTercero.SQL_EntreComillas("'")
                Dim f = _DB.DimeValorCampos(sql)
                If f IsNot Nothing Then
                    Return _DB.A_Integer(f(0))
                Else
                    Return 0
                End If
            End Function

            ''' <summary>
            ''' Appends one container row to an order and returns False, after showing a message,
            ''' when the container code is unknown or the INSERT fails. Any exception is shown
            ''' through MostrarError and also gives False.
            ''' </summary>
            Public Function PonEnvaseEnAlbaran(CodPedido As String, CodEnvase As String, UdsEntregadas As Integer) As Boolean
                Try
                    ' The line number is taken as the current maximum plus one, read just before
                    ' the INSERT, so two inserts for the same order must not run in between.
                    Dim NumLinea As Integer = UltimoNumeroLineaEnvases(CodPedido) + 1
                    Dim sql As String = "SELECT DESCRIPCION,CONTR_P_VERDE,DIVISA"
                    sql = sql & " FROM TB_ENVASES WHERE COD_ENVASE=" & CodEnvase.SQL_EntreComillas("'")
                    Dim f = _DB.DimeValorCampos(sql)
                    If f Is Nothing Then
                        MsgBox("ENVASE " & CodEnvase & " NO ENCONTRADO")
                        Return False
                    End If
                    Dim Descrip As String = f(0).ToString
                    Dim ContrPVerde As Double = _DB.A_Double(f(1))
                    Dim Divisa As String = f(2).ToString
                    ' Amount is per-unit contribution times units delivered. For example, 0.05 for
                    ' 40 units gives 2.0.
                    Dim ImpPVerde As Double = ContrPVerde * UdsEntregadas
                    Dim SaldoProv As Integer
                    Dim Centro As String = ""
                    Dim TipoTercero As String = ""
                    ' TipoTercero and Centro start empty and are passed to DimeTercero together
                    ' with the order code; whatever they hold afterwards becomes the filter for
                    ' the balance query.
                    Dim Tercero As String = _core.Empresa.Docs.AlbV.DimeTercero(CodPedido, TipoTercero, Centro, "", "")
                    ' The provider balance includes this delivery. With 30 units already
                    ' outstanding for the party and 12 delivered now, SALDO_PROV is 42.
                    SaldoProv = DimeSaldoEnvase(CodEnvase, TipoTercero, Tercero, Centro) + UdsEntregadas
                    sql = "INSERT INTO TB_PED_ENVASES () VALUES ()"
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "COD_PEDIDO", CodPedido, True)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "LINEA", NumLinea.ToString, False)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "COD_ENVASE", CodEnvase, True)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "DESCRIPCION", Descrip, True)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "UDS_ENTREGADAS", UdsEntregadas.ToString, False)
                    ' A new row starts with nothing returned, so its SALDO equals the units
                    ' delivered.
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "UDS_DEVUELTAS", "0", False)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "SALDO", UdsEntregadas.ToString, False)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "CONTR_P_VERDE", _DB.SQL.A_Numero(ContrPVerde), False)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "IMP_P_VERDE", _DB.SQL.A_Numero(ImpPVerde), False)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "DIVISA", Divisa, True)
                    sql = _DB.SQL.ColocarCampoINSERT(sql, "SALDO_PROV", SaldoProv.ToString, False)
                    If _DB.EjecutarSql(sql, False) Then
                        Return True
                    Else
                        MsgBox("NO SE PUDO GRABAR EL REGISTRO DE ENVASES")
                        Return False
                    End If
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Public Overrides Function WinPantallaMaestro(Optional ByVal frmPadre As System.Windows.Forms.Form = Nothing, Optional ByVal filtro As String = "") As Form
                Dim f As FrmEnvases
                f = New FrmEnvases(_core)
                f.Tag = "Envases"
                If frmPadre Is Nothing Then
                    f.ShowDialog()
                Else
                    f.Show()
                End If
                Return f
            End Function

            Public Function WinPantallaControlEnvases(codPedido As String, Optional ByVal frmPadre As System.Windows.Forms.Form = Nothing) As Boolean
                Dim f As FrmEnvasesMov
                f = New FrmEnvasesMov(_core, codPedido)
                f.Tag = "ControlEnvases"
                If frmPadre Is Nothing Then
                    f.ShowDialog()
                    f.Dispose()
                Else
                    f.Show()
                End If
                Return True
            End Function

            ''' <summary>
            ''' Rebuilds the container rows of a delivery note from its article lines and returns
            ''' True when the lines were processed. It returns False when no punto verde code is
            ''' found or when an exception occurs.
            ''' </summary>
            Public Function AsignaEnvasesAlbaran(CodVerde As String, CodPedido As String, borrarAntesEnvasesExistentes As Boolean) As Boolean
                Try

                    ' With no code supplied, the code is read from the COD_VERDE field of the
                    ' delivery note's third party. If there is no third party, the code stays
                    ' empty.
                    If CodVerde = "" Then
                        Dim CodTercero As String = _core.Empresa.Docs.AlbV.DimeTercero(CodPedido, "", "", "", "")
                        If CodTercero <> "" Then
                            CodVerde = _core.Empresa.Terceros.ValorCampo_s(CodTercero, "COD_VERDE", False)
                        End If
                    End If

                    ' Deletion happens before the code check, so existing rows are removed even
                    ' when the method then returns False without adding any.
                    If borrarAntesEnvasesExistentes Then
                        _DB.EjecutarSql("DELETE FROM TB_PED_ENVASES WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas("'"), False)
                    End If

                    ' Without a code, the header amount is still recalculated so it matches the
                    ' rows that remain after any deletion.
                    If CodVerde = "" Then
                        Me.PuntoVerde.AlbVCalcular(CodPedido)
                        Return False
                    End If

                    Dim sql As String
                    sql = "SELECT COD_ARTICULO,UD_REAL,KG_REAL FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas("'") & " ORDER BY SIGES_NMLINEA"
                    Dim dt As DataTable = _DB.DataTable(sql, Nothing, "Table", False)
                    If dt IsNot Nothing AndAlso dt.Rows.Count <> 0 Then
                        For Each row As DataRow In dt.Rows
                            Dim codArticulo As String = row(0).ToString
                            Dim udsArtPedidas As Double = _DB.A_Double(row(1))
                            Dim KgReal As Double = _DB.A_Double(row(2))
                            ' Matches rows for the given code or for the code '0000'. The
                            ' descending sort on COD_VERDE decides which of the two is read first
                            ' when both exist.
                            sql = "SELECT COD_ENVASE,PESO_MEDIO,N_UNIDADES FROM TB_P_VERDE_LIN WHERE (COD_VERDE=" & CodVerde.SQL_EntreComillas("'") & " OR COD_VERDE='0000') AND COD_ARTICULO=" & codArticulo.SQL_EntreComillas("'") & " ORDER BY COD_VERDE DESC"
                            Dim valorCampos = _DB.DimeValorCampos(sql)
                            If valorCampos Is Nothing Then
                                ' A missing definition is reported only when the AlbVMsgFaltaPV
                                ' parameter is non-zero; otherwise the article is skipped without
                                ' notice.
                                If _core.ParametroConfiguracion("AlbVMsgFaltaPV").A_Integer <> 0 Then
                                    MsgBox("No se ha definido la contribución al punto verde de los envases del artículo '" & codArticulo & "' en el tipo de punto verde '" & CodVerde & "'")
                                End If
                            Else
                                Dim Codenvase As String = valorCampos(0).ToString
                                Dim PesoMedio As Double = _DB.A_Double(valorCampos(1))
                                Dim UdsEnvase As Integer = _DB.A_Integer(valorCampos(2))
                                Dim NumEnvases As Integer = 0
                                ' Weight takes priority over units. CInt rounds halves to even: 25
                                ' kg at 10 kg per container gives 2.5 and so 2 containers, while
                                ' 35 kg gives 3.5 and so 4. Only when weight or average weight is
                                ' zero does it fall back to units divided by units per container.
                                If KgReal <> 0 And PesoMedio <> 0 Then
                                    NumEnvases = CInt(KgReal / PesoMedio)
                                ElseIf udsArtPedidas <> 0 And UdsEnvase <> 0 Then
                                    NumEnvases = CInt(udsArtPedidas / UdsEnvase)
                                Else
                                    NumEnvases = 0
                                End If
                                If NumEnvases <> 0 Then
                                    ' The result of PonEnvaseEnAlbaran is not checked, so a failed
                                    ' line still lets the loop continue and the method return
                                    ' True.
                                    PonEnvaseEnAlbaran(CodPedido, Codenvase, NumEnvases)
                                End If
                            End If
                        Next
                    End If
                    Me.PuntoVerde.AlbVCalcular(CodPedido)
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Opens the record editor on one container row, identified by order and line, which
            ''' may not exist yet. It then decides from the stored description whether the edit was
            ''' saved. It returns True whenever no exception occurs, including when the row is
            ''' discarded.
            ''' </summary>
            Public Function EditarRegistroEnvase(Pedido As String, Linea As Integer) As Boolean
                Try
                    Dim sql As String
                    Dim editado As Boolean = False
                    sql = "SELECT COD_PEDIDO,LINEA,COD_ENVASE,UDS_ENTREGADAS,UDS_DEVUELTAS,CONTR_P_VERDE,DIVISA,FECHA_DEV FROM TB_PED_ENVASES WHERE COD_PEDIDO=" & Pedido.SQL_EntreComillas("'") & " AND LINEA=" & Linea
                    Dim fer As New FEdRegistro
                    fer.EditarRegistro(_DB, sql, "Registro de control de envases", Nothing)
                    ' Fills blank descriptions from the container catalogue. The WHERE clause has
                    ' no order filter, so this touches blank rows of every order in the table.
                    _DB.EjecutarSql("UPDATE TB_PED_ENVASES SET DESCRIPCION=TB_ENVASES.DESCRIPCION FROM TB_PED_ENVASES,TB_ENVASES WHERE (TB_PED_ENVASES.DESCRIPCION IS NULL OR TB_PED_ENVASES.DESCRIPCION='') AND TB_PED_ENVASES.COD_ENVASE=TB_ENVASES.COD_ENVASE", False)

                    sql = "SELECT DESCRIPCION FROM TB_PED_ENVASES WHERE COD_PEDIDO=" & Pedido.SQL_EntreComillas("'") & " AND LINEA=" & Linea
                    Dim f = _DB.DimeValorCampos(sql)
                    ' A row that is missing, or whose description is still blank after the fill,
                    ' is treated as not saved. Here editado = True means the row is deleted.
                    If f Is Nothing Then
                        editado = True
                    Else
                        If f(0).ToString = "" Then
                            editado = True
                        End If
                    End If
                    If editado Then
                        _DB.EjecutarSql("DELETE FROM TB_PED_ENVASES WHERE COD_PEDIDO=" & Pedido.SQL_EntreComillas("'") & " AND LINEA=" & Linea, False)
                        MsgBox("No se ha grabado el registro")
                    Else
                        ' NULL unit counts are set to 0 before the subtraction, so that SALDO is
                        ' not computed as NULL; these two updates also apply table-wide.
                        _DB.EjecutarSql("UPDATE TB_PED_ENVASES SET UDS_ENTREGADAS=0 WHERE UDS_ENTREGADAS IS NULL", False)
                        _DB.EjecutarSql("UPDATE TB_PED_ENVASES SET UDS_DEVUELTAS=0 WHERE UDS_DEVUELTAS IS NULL", False)
                        ' The balance is then recomputed for this row only. For example, 10
                        ' delivered and 4 returned gives SALDO 6, and with a contribution of 0.05
                        ' IMP_P_VERDE becomes 0.30.
                        _DB.EjecutarSql("UPDATE TB_PED_ENVASES SET SALDO=UDS_ENTREGADAS-UDS_DEVUELTAS WHERE COD_PEDIDO=" & Pedido.SQL_EntreComillas("'") & " AND LINEA=" & Linea, False)
                        _DB.EjecutarSql("UPDATE TB_PED_ENVASES SET IMP_P_VERDE=SALDO*CONTR_P_VERDE WHERE COD_PEDIDO=" & Pedido.SQL_EntreComillas("'") & " AND LINEA=" & Linea, False)
                    End If
                    ' Recalculated after either branch, so the header total also reflects a
                    ' discarded row.
                    _core.Empresa.Envases.PuntoVerde.AlbVCalcular(Pedido)
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


        End Class

        Public Class __PuntoVerde
            Inherits __Maestro
            Private _core As __Core
            Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "PuntoVerde", Crear_DD("TB_P_VERDE", "PV", "", "Cod_Verde", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 4), "Punto verde", 300, __Conexion.BasesDeDatos.Empresa)
                _core = core_
            End Sub

            ''' <summary>
            ''' Sums IMP_P_VERDE over the order's container rows, writes the total to the
            ''' delivery-note header, and returns it. It works through _core.dbE rather than _DB.
            ''' When no value comes back the total stays 0, and an exception returns 0 after
            ''' MostrarError.
            ''' </summary>
            Public Function AlbVCalcular(CodPedido As String) As Double
                Try
                    Dim ImpPVerde As Double
                    Dim sql As String
                    sql = "SELECT SUM(IMP_P_VERDE) FROM TB_PED_ENVASES WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas("'")
                    Dim f = _core.dbE.DimeValorCampos(sql)
                    If f IsNot Nothing Then ImpPVerde = _core.dbE.A_Double(f(0))
                    _core.dbE.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET IMP_P_VERDE=" & _core.dbE.SQL.A_Numero(ImpPVerde) & " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas("'"), False)
                    Return ImpPVerde
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return 0
                End Try
            End Function

            ''' <summary>
            ''' Removes matching TB_P_VERDE_LIN rows before the base delete. The condition text is
            ''' applied unchanged to both tables, so it must use only columns that exist in the
            ''' lines table too.
            ''' </summary>
            Public Overrides Function Borrar_C(condicionUnica As String) As Boolean
                Dim sql = "DELETE FROM TB_P_VERDE_LIN WHERE " & condicionUnica
                _DB.EjecutarSql(sql, False)
                Borrar_C = MyBase.Borrar_C(condicionUnica)
            End Function
            ''' <summary>
            ''' Opens the record editor on the line for one punto verde type and article. It returns
            ''' True whether or not anything was changed.
            ''' </summary>
            Public Function WinPantallaEditarLinea(CodTipo As String, CodArticulo As String) As Boolean
                Try
                    Dim sql As String = "SELECT * FROM TB_P_VERDE_LIN WHERE COD_VERDE=" & _DB.SQL.PonComillas(CodTipo) & " AND COD_ARTICULO=" & _DB.SQL.PonComillas(CodArticulo)
                    Dim fer As New FEdRegistro
                    fer.EditarRegistro(_DB, sql, "", Nothing)
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function
            Public Function BorrarLinea(CodTipo As String, CodArticulo As String) As Boolean
                Try
                    ' The delete runs only after the user answers Yes. A No answer and a failed
                    ' delete both return False, but only the failure shows a message.
                    If MsgBox("¿Está seguro de que desea borrar la línea:" & CodTipo & "-" & CodArticulo, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim SQL As String = "DELETE FROM TB_P_VERDE_LIN WHERE COD_VERDE=" & _DB.SQL.PonComillas(CodTipo) & " AND COD_ARTICULO=" & _DB.SQL.PonComillas(CodArticulo)
                        If _DB.EjecutarSql(SQL, False) Then
                            Return True
                        Else
                            MsgBox("Error borrando")
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function
        End Class

        Public Class __Liquidaciones
            Inherits __Maestro
            Public WithEvents _LiqLin As __LiquidacionLin
            Public WithEvents _LiqTipos As __LiquidacionTipos
            ''' <summary>
            ''' The lines and types masters are created together with this one on the same
            ''' connection, and the two toolbar handlers below open them.
            ''' </summary>
            Public Sub New(ByVal Cnx As __Conexion)
                MyBase.New(Cnx, "Liquidaciones", Crear_DD("LiqCab", "LiqC", "", "CodigoLiq", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "Liquidaciones", 300, __Conexion.BasesDeDatos.Empresa)
                _LiqLin = New __LiquidacionLin(Cnx)
                _LiqTipos = New __LiquidacionTipos(Cnx)
            End Sub

            Public Overrides Function WinPantallaMaestro(Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing, Optional ByVal Filtro As String = "") As Form
                Dim f As NorsaNia.FMaestro = WinForm_Maestro(FormPadre, Filtro, False)
                ' Buttons are added only when the form was just created, so reopening a reused
                ' form does not add them a second time.
                If f.FormularioRecienCreado Then
                    Dim bt As New BarButtonItem
                    bt.Caption = "Líneas"
                    AddHandler bt.ItemClick, AddressOf BBI_Lineas_ItemClick
                    f.Z_BarManager.Bars(0).AddItem(bt)
                    Dim bt1 As New BarButtonItem
                    bt1.Caption = "Tipos"
                    AddHandler bt1.ItemClick, AddressOf BBI_Tipos_ItemClick
                    f.Z_BarManager.Bars(0).AddItem(bt1)
                End If
                f.Mostrar()
                Return f
            End Function

            Private Sub BBI_Lineas_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
                Try
                    Dim cond As String = ""
                    Dim FilaActual As DataRow = Nothing
                    Dim formPadre As Form = Nothing
                    ' Any failure in reading the form is swallowed. The lines window then still
                    ' opens, with no parent and an empty filter, which shows all lines.
                    Try
                        Dim manager As BarManager = sender
                        Dim formMaestro As FMaestro = manager.Form
                        formPadre = formMaestro.MdiParent
                        FilaActual = formMaestro.FilaActual()
                        ' When a row is selected, its condition becomes the filter, so the lines
                        ' window shows only the lines of the selected liquidation.
                        If FilaActual IsNot Nothing Then cond = formMaestro.CondicionFilaActual(False)
                    Catch ex2 As Exception
                    End Try
                    _LiqLin.WinPantallaMaestro(formPadre, cond)
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
            End Sub

            Private Sub BBI_Tipos_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
                Try
                    Dim formPadre As Form = Nothing
                    ' Same swallowed lookup: only the MDI parent is needed, because the types
                    ' window always opens unfiltered.
                    Try
                        Dim manager As BarManager = sender
                        Dim formMaestro As FMaestro = manager.Form
                        formPadre = formMaestro.MdiParent
                    Catch ex2 As Exception
                    End Try
                    _LiqTipos.WinPantallaMaestro(formPadre, "")
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
            End Sub
        End Class

    End Class

End Class
