' Resolves which table or view names the company works with, lazily builds the catalogue objects
' for families, articles, production and formulas, and stops a family from being deleted while
' articles still use it. The nested __Almacen group shares one __Core reference with its children:
' __Mecalux turns a line or pallet id into a generated file, two __Maestro subclasses describe the
' warehouse masters, and __PorSaldos keeps AL_Movim in step with source documents.
' RegistrarMovimientos first clears a document's existing movements through EliminarMovimientos,
' which recalculates balances after each delete. It then rebuilds them from the document's lines,
' keeping only articles flagged StockPorSaldos.
Imports System.Data
Imports System.Windows.Forms
Imports SL
Imports SW
Imports StrExtensiones


Partial Public Class __Core
    Partial Public Class __Empresa

        ''' <summary>
        ''' Default physical names are assigned first, then any row in TB_VIEWS with a non-empty
        ''' view name replaces the matching default. For example, a row pairing TB_CENTROS with a
        ''' view name makes TablaCentros that view, while a row with an empty view keeps TB_CENTROS.
        ''' TB_MAQUILA has no default here, so MatP.TablaMatanza keeps its previous value unless a
        ''' view row exists for it.
        ''' </summary>
        Private Function LeerTablas() As Boolean
            Try
                TablaTerceros = "TB_TERCEROS"
                TablaCentros = "TB_CENTROS"
                Docs.TablaAlbVCab = "TB_PEDIDOS"
                Docs.TablaAlbVLin = "TB_ELEM_PEDIDO"
                Docs.TablaAlbVRes = "TB_ALBV_RES"
                TablaPT = "TB_PRODUCTO_T"

                ' The defaults are set before this check, so callers still have usable names when
                ' this returns False for a missing database.
                If _core.dbE Is Nothing Then Return False

                Dim q As String

                q = "SELECT NOMBRE_TABLA,NOMBRE_VIEW FROM TB_VIEWS"

                Dim tb As DataTable

                tb = _core.dbE.DataTable(q)

                If Not tb Is Nothing Then
                    For Each row As DataRow In tb.Rows
                        Dim Vista As String = row(1).ToString

                        ' Rows with an empty view, or with a table name not listed below, change
                        ' nothing. If TB_VIEWS has two rows for one table, the later row read
                        ' wins.
                        If Vista <> "" Then
                            Select Case row(0).ToString
                                Case "TB_TERCEROS" : TablaTerceros = Vista
                                Case "TB_CENTROS" : TablaCentros = Vista
                                Case "TB_PEDIDOS" : _core.Empresa.Docs.TablaAlbVCab = Vista
                                Case "TB_ELEM_PEDIDO" : _core.Empresa.Docs.TablaAlbVLin = Vista
                                Case "TB_ALBV_RES" : _core.Empresa.Docs.TablaAlbVRes = Vista
                                Case "TB_MAQUILA" : _core.Empresa.MatP.TablaMatanza = Vista
                                Case "TB_PRODUCTO_T" : TablaPT = Vista
                            End Select
                        End If
                    Next
                End If

                Return True
            Catch ex As Exception
                ' Any exception is shown to the user and reported as False, and names assigned
                ' before the failure stay in place.
                Util.MostrarError(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Created on first access and reused afterwards. Because Familia_Borrar handles
        ''' _v_Familias.BorrarAntes, assigning the field here is also what hooks that handler to the
        ''' new instance.
        ''' </summary>
        Public ReadOnly Property Familias As __Familias
            Get
                If _v_Familias Is Nothing Then
                    _v_Familias = New __Familias(_core)
                End If

                Return _v_Familias
            End Get
        End Property

        ''' <summary>
        ''' Runs before a family is deleted. It turns the unique condition into a family code and
        ''' sets Cancelar when ARTICULOS holds any row with that family. An empty code skips the
        ''' check, so the deletion goes ahead. On an exception the error is shown and Cancelar is
        ''' left unchanged.
        ''' </summary>
        Private Sub Familia_Borrar(CondicionUnica As String, ByRef Cancelar As Boolean) Handles _v_Familias.BorrarAntes
            Try
                Dim Codigo As String = _v_Familias.DimeCodigo(CondicionUnica)

                If Codigo <> "" Then
                    Dim Familia As String = _core.dbE.SQL.PonComillas(Codigo)

                    ' The code is quoted through the database helper before being concatenated.
                    ' Any non-empty COD_ARTICULO returned counts as "in use".
                    If _core.dbE.DimeValorCampo("SELECT COD_ARTICULO FROM ARTICULOS WHERE FAMILIA=" & Familia) <> "" Then
                        MsgBox("Existen artículos que tienen la familia" & vbCrLf & CondicionUnica)
                        Cancelar = True
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Same lazy pattern as Familias. Articulos, Produccion and Formulas receive the whole
        ''' core, while the class, type, substitute, escandallo, line, zone and shift masters
        ''' receive only the core's connection.
        ''' </summary>
        Public ReadOnly Property Articulos As __Articulos
            Get
                If _vArticulos Is Nothing Then
                    _vArticulos = New __Articulos(_core)
                End If

                Return _vArticulos
            End Get
        End Property

        Public ReadOnly Property ArticulosClases As __ArticulosClases
            Get
                If _vArticulosClases Is Nothing Then
                    _vArticulosClases = New __ArticulosClases(_core.Conexion)
                End If

                Return _vArticulosClases
            End Get
        End Property

        Public ReadOnly Property ArticulosTipos As __ArticulosTipos
            Get
                If _vArticulosTipos Is Nothing Then
                    _vArticulosTipos = New __ArticulosTipos(_core.Conexion)
                End If

                Return _vArticulosTipos
            End Get
        End Property

        Public ReadOnly Property ArticulosSustitutivos As __ArticulosSustitutivos
            Get
                If _vArticulosSustitutivos Is Nothing Then
                    _vArticulosSustitutivos = New __ArticulosSustitutivos(_core.Conexion)
                End If

                Return _vArticulosSustitutivos
            End Get
        End Property

        Public ReadOnly Property ArticulosTiposEscandallo As __ArticulosTiposEscandallo
            Get
                If _vArticulosTiposEscandallo Is Nothing Then
                    _vArticulosTiposEscandallo = New __ArticulosTiposEscandallo(_core.Conexion)
                End If

                Return _vArticulosTiposEscandallo
            End Get
        End Property

        Public ReadOnly Property Produccion As __Produccion
            Get
                If _Produccion Is Nothing Then
                    _Produccion = New __Produccion(_core)
                End If

                Return _Produccion
            End Get
        End Property

        Public ReadOnly Property ProduccionLineas As __ProduccionLineas
            Get
                If _v_ProduccionLineas Is Nothing Then
                    _v_ProduccionLineas = New __ProduccionLineas(_core.Conexion)
                End If

                Return _v_ProduccionLineas
            End Get
        End Property

        Public ReadOnly Property ProduccionZonas As __ProduccionZonas
            Get
                If _v_ProduccionZonas Is Nothing Then
                    _v_ProduccionZonas = New __ProduccionZonas(_core.Conexion)
                End If

                Return _v_ProduccionZonas
            End Get
        End Property

        Public ReadOnly Property ProduccionTurnos As __ProduccionTurnos
            Get
                If _v_ProduccionTurnos Is Nothing Then
                    _v_ProduccionTurnos = New __ProduccionTurnos(_core.Conexion)
                End If

                Return _v_ProduccionTurnos
            End Get
        End Property

        Public ReadOnly Property Formulas As __Formulas
            Get
                If _Formulas Is Nothing Then
                    _Formulas = New __Formulas(_core)
                End If

                Return _Formulas
            End Get
        End Property

        Partial Public Class __Almacen
            ''' <summary>
            ''' Core reference passed down to Mecalux and PorSaldos. The two masters get only its
            ''' Conexion.
            ''' </summary>
            Dim _core As __Core

            Public Sub New(core_ As __Core)
                _core = core_
            End Sub


            Dim _Mecalux As __Mecalux
            Public ReadOnly Property Mecalux As __Mecalux
                Get
                    If _Mecalux Is Nothing Then
                        _Mecalux = New __Mecalux(_core)
                    End If

                    Return _Mecalux
                End Get
            End Property

            Dim _TiposAlmacen As __TiposAlmacen
            Public ReadOnly Property TiposAlmacen As __TiposAlmacen
                Get
                    If _TiposAlmacen Is Nothing Then
                        _TiposAlmacen = New __TiposAlmacen(_core.Conexion)
                    End If

                    Return _TiposAlmacen
                End Get
            End Property

            Dim _Almacenes As __Almacenes
            Public ReadOnly Property Almacenes As __Almacenes
                Get
                    If _Almacenes Is Nothing Then
                        _Almacenes = New __Almacenes(_core.Conexion)
                    End If

                    Return _Almacenes
                End Get
            End Property


            Dim _porSaldos As __PorSaldos
            Public ReadOnly Property PorSaldos As __PorSaldos
                Get
                    If _porSaldos Is Nothing Then
                        _porSaldos = New __PorSaldos(_core)
                    End If

                    Return _porSaldos
                End Get
            End Property

            Public Class __Mecalux
                Dim _core As __Core

                Public Sub New(core_ As __Core)
                    _core = core_
                End Sub


                ''' <summary>
                ''' Builds a filter on EL.COD_PALET when EsPalet is set, otherwise on EL.ID, with Id
                ''' quoted, and hands it to the file generator with the template. Progress and
                ''' result are written to LInfo. It returns True only when both arguments are
                ''' non-empty and the generator succeeds. In every other case the error text is
                ''' placed on the label and False is returned.
                ''' </summary>
                Public Function Solicitar(Id As String, Plantilla As String, ByRef LInfo As Label, Optional EsPalet As Boolean = False) As Boolean
                    Try
                        Dim Condicion As String

                        If Plantilla <> "" And Id <> "" Then

                            LInfo.Text = "Generando archivo...."
                            ' Refresh repaints the label immediately, so the message is visible
                            ' while the generator runs on the same thread.
                            LInfo.Refresh()

                            If EsPalet Then
                                Condicion = "EL.COD_PALET=" & SQL_EntreComillas(Id)
                            Else
                                Condicion = "EL.ID=" & SQL_EntreComillas(Id)
                            End If

                            If _core.Herramientas.GeneradorArchivos.Ejecutar(Plantilla, Condicion) Then
                                If Not LInfo Is Nothing Then LInfo.Text = "Archivo generado correctamente"
                                Return True
                            End If
                        End If

                        If Not LInfo Is Nothing Then LInfo.Text = "ERROR StrGeneradorArchivos: Plantilla:" & Plantilla & " Condición: EL.ID:" & Id
                        Return False
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Same filter and generator call as Solicitar, but LInfo may be Nothing. In that
                ''' case progress goes through DarMensaje and a failure through MsgBox. When
                ''' Plantilla or Id is empty it returns False without showing anything.
                ''' </summary>
                Public Function RegistrarEntradaPrevista(Id As String, Plantilla As String, ByRef LInfo As Label, Optional EsPalet As Boolean = False) As Boolean
                    Try
                        Dim Condicion As String

                        If Plantilla <> "" And Id <> "" Then

                            If LInfo Is Nothing Then
                                DarMensaje("Generando archivo...")
                            Else
                                LInfo.Text = "Generando archivo...."
                                LInfo.Refresh()
                            End If

                            If EsPalet Then
                                Condicion = "EL.COD_PALET=" & SQL_EntreComillas(Id)
                            Else
                                Condicion = "EL.ID=" & SQL_EntreComillas(Id)
                            End If

                            If _core.Herramientas.GeneradorArchivos.Ejecutar(Plantilla, Condicion) Then
                                If LInfo Is Nothing Then
                                    DarMensaje("Archivo OK")
                                Else
                                    LInfo.Text = "Archivo generado correctamente"
                                End If
                                Return True
                            End If

                            If LInfo Is Nothing Then
                                MsgBox("ERROR StrGeneradorArchivos: Plantilla:" & Plantilla & " Condición: EL.ID:" & Id)
                            Else
                                LInfo.Text = "ERROR StrGeneradorArchivos: Plantilla:" & Plantilla & " Condición: EL.ID:" & Id
                            End If
                        End If


                        Return False
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

            End Class

            ''' <summary>
            ''' Warehouse types and warehouses, masters in AL_TiposAlmacen and AL_Almacenes.
            ''' </summary>
            Public Class __TiposAlmacen : Inherits NorsaNia.__Maestro
                Public Sub New(cnx As NorsaNia.__Conexion)
                    ' Describes the master to __Maestro with the same Crear_DD layout as
                    ' __Almacenes, differing only in table, prefix, key column and titles.
                    MyBase.New(cnx, "TiposAlmacen", Crear_DD("AL_TiposAlmacen", "TAL", "", "Tipo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Tipos de almacén", 300)
                End Sub
            End Class

            Public Class __Almacenes : Inherits NorsaNia.__Maestro
                Public Sub New(cnx As NorsaNia.__Conexion)
                    MyBase.New(cnx, "Almacenes", Crear_DD("AL_Almacenes", "ALM", "", "Almacen", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Almacenes", 300)
                End Sub
            End Class

            Partial Public Class __PorSaldos
                Dim _core As __Core

                ''' <summary>
                ''' Movement types; the name is what AL_Movim.TipoMov stores: purchase and sales
                ''' delivery notes, inventory, adjustment and transfer.
                ''' </summary>
                Public Enum TiposMov
                    ''' <summary>
                    ''' Member names are turned into text with ToString and matched against
                    ''' AL_Movim.TipoMov, so renaming a member stops existing rows from being found.
                    ''' </summary>
                    AC
                    AV
                    [IN]
                    RE
                    TR
                End Enum

                Public Sub New(core_ As __Core)
                    _core = core_
                End Sub

                ''' <summary>
                ''' Rebuilds a document's movements. If any exist, they are deleted first, with
                ''' balances recalculated, and then regenerated from the source lines. RE and TR
                ''' reach Case Else, which shows "No disponible" and returns False, but any earlier
                ''' movements of that type for the document have already been deleted by then.
                ''' </summary>
                Public Function RegistrarMovimientos(tipoMov As TiposMov, documento As String) As Boolean
                    Dim Id As Integer

                    If TieneMovimientos(tipoMov, documento, Id) Then
                        EliminarMovimientos(tipoMov, documento)
                    End If

                    Select Case tipoMov
                        Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC : Return GenerarMovimientos_AC(documento)
                        Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AV : Return GenerarMovimientos_AV(documento)
                        Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.IN : Return GenerarMovimientos_IN(documento)

                        Case Else
                            MsgBox("No disponible")
                            Return False
                    End Select

                End Function

                ''' <summary>
                ''' Returns False when the document has no movements of that type. Otherwise each
                ''' row is deleted on its own by Id, with balances recalculated after every
                ''' successful delete. The result is True even if some deletes fail. There is no Try
                ''' here, so a null Fecha or a database exception reaches the caller.
                ''' </summary>
                Public Function EliminarMovimientos(tipoMov As TiposMov, Documento As String) As Boolean
                    Dim q As String

                    q = "SELECT * FROM AL_Movim"
                    q += " WHERE TipoMov=" & _core.dbE.SQL.PonComillas(tipoMov.ToString)
                    q += " AND Documento=" & _core.dbE.SQL.PonComillas(Documento)

                    Dim tb As DataTable

                    tb = _core.dbE.DataTable(q)

                    If tb Is Nothing OrElse tb.Rows.Count = 0 Then Return False

                    For Each row As DataRow In tb.Rows
                        Dim Id As String

                        Id = row("Id").ToString
                        Dim Almacen As String = row("Almacen").ToString
                        Dim CodArticulo As String = row("CodArticulo").ToString
                        ' Warehouse, article and date are read before the delete, because the
                        ' recalculation below needs them after the row is gone.
                        Dim Fecha As Date = CDate(row("Fecha"))
                        Dim FFecha As Date

                        ' Id comes from the table's own Id column and is concatenated without
                        ' quotes.
                        q = "DELETE FROM AL_Movim WHERE Id=" & Id.ToString
                        If _core.dbE.EjecutarSql(q) Then
                            Dim Fila As DataRow

                            ' After each delete, balances are recomputed from the latest
                            ' remaining movement on or before the deleted date for the same
                            ' warehouse and article. Fecha DESC, Id DESC picks the last one
                            ' entered on that day. If none remains, balances are recomputed
                            ' from the deleted date.
                            q = "SELECT Fecha FROM AL_Movim WHERE Almacen=" & _core.dbE.SQL.PonComillas(Almacen)
                            q += " AND CodArticulo=" & _core.dbE.SQL.PonComillas(CodArticulo)
                            q += " AND Fecha<=" & _core.dbE.SQL.A_Fecha(Fecha)
                            q += " ORDER BY Fecha DESC,Id DESC"

                            Fila = _core.dbE.DimeDataRow(q)

                            ' Example: deleting a movement dated the 10th while others for the
                            ' same warehouse and article remain on the 8th and the 10th gives a
                            ' recalculation from the 10th. If only a movement on the 12th remains,
                            ' the query finds nothing and the deleted date, the 10th, is used.
                            If Not Fila Is Nothing Then
                                FFecha = CDate(Fila("Fecha"))
                                ActualizarSaldos(Almacen, CodArticulo, FFecha)
                            Else
                                ActualizarSaldos(Almacen, CodArticulo, Fecha)
                            End If
                        End If
                    Next

                    Return True
                End Function

                ''' <summary>
                ''' Sales source. The header date column comes from the AlmSaldosVCampoFecha
                ''' parameter, or FECHA_ENTREGA when it is empty. That name is concatenated into the
                ''' SQL as is, so it must be a column of the header table. The header and line
                ''' tables come from _core.Tablas. Columns are aliased Almacen, Fecha, CodArticulo,
                ''' Unidades, Kg and Precio, in SIGES_NMLINEA order, and the table is passed on
                ''' unchanged, even if the query returns Nothing.
                ''' </summary>
                Private Function GenerarMovimientos_AV(codPedido As String) As Boolean
                    Dim q As String
                    Dim CampoFecha As String

                    CampoFecha = _core.ParametroConfiguracion("AlmSaldosVCampoFecha")
                    If CampoFecha = "" Then CampoFecha = "FECHA_ENTREGA"

                    q = "SELECT C.Almacen,C." & CampoFecha & " Fecha,L.COD_ARTICULO CodArticulo"
                    q += ",L.UD_REAL Unidades,L.KG_REAL Kg,L.PRECIO_EUR Precio"
                    q += " FROM " & _core.Tablas.AlbVCab & " C"
                    q += " JOIN " & _core.Tablas.AlbVLin & " L ON L.COD_PEDIDO=C.COD_PEDIDO"
                    q += " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                    q += " WHERE A.StockPorSaldos=1 AND C.COD_PEDIDO=" & _core.dbE.SQL.PonComillas(codPedido)
                    q += " ORDER BY L.SIGES_NMLINEA"

                    Return GenerarMovimientos(TiposMov.AV, codPedido, _core.dbE.DataTable(q))
                End Function


                ''' <summary>
                ''' Purchase source, built like the sales query but on the fixed TB_ALBC_CAB and
                ''' TB_ALBC_LIN tables. The date column comes from AlmSaldosCCampoFecha and lines
                ''' are ordered by NUM_LINEA.
                ''' </summary>
                Private Function GenerarMovimientos_AC(codPedido As String) As Boolean
                    Dim q As String
                    Dim CampoFecha As String

                    CampoFecha = _core.ParametroConfiguracion("AlmSaldosCCampoFecha")
                    If CampoFecha = "" Then CampoFecha = "FECHA_ENTREGA"

                    q = "SELECT C.Almacen,C." & CampoFecha & " Fecha,L.COD_ARTICULO CodArticulo"
                    q += ",L.UD_REAL Unidades,L.KG_REAL Kg,L.PRECIO_EUR Precio"
                    q += " FROM TB_ALBC_CAB C"
                    q += " JOIN TB_ALBC_LIN L ON L.COD_PEDIDO=C.COD_PEDIDO"
                    q += " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                    q += " WHERE A.StockPorSaldos=1 AND C.COD_PEDIDO=" & _core.dbE.SQL.PonComillas(codPedido)
                    q += " ORDER BY L.NUM_LINEA"

                    Return GenerarMovimientos(TiposMov.AC, codPedido, _core.dbE.DataTable(q))
                End Function

                ''' <summary>
                ''' Inventory source. The date is always AL_Inventarios.Fecha. The sixth column is
                ''' Importe rather than the Precio of the two delivery-note queries, and lines are
                ''' ordered by article code instead of line number.
                ''' </summary>
                Private Function GenerarMovimientos_IN(inventario As String) As Boolean
                    Dim q As String

                    q = "SELECT C.Almacen,C.Fecha,L.CodArticulo"
                    q += ",L.Unidades,L.Kg,L.Importe"
                    q += " FROM AL_Inventarios C"
                    q += " JOIN AL_InventariosLin L ON L.Inventario=C.Inventario"
                    q += " JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodARTICULO"
                    q += " WHERE A.StockPorSaldos=1 AND C.Inventario=" & _core.dbE.SQL.PonComillas(inventario)
                    q += " ORDER BY L.CodArticulo"

                    Return GenerarMovimientos(TiposMov.IN, inventario, _core.dbE.DataTable(q))
                End Function

            End Class

        End Class

    End Class
End Class
