' Helpers for production elements kept in ELEM_RECEPCION and the PT table. They undo or perform
' splits, clone rows between tables, check blocked pallets and boxes, read net weight and article
' code, delete PT rows, total a box or pallet, assign an element to a pallet and open the edit
' form. Most methods build SQL text and run it through _Sesion.Db. Problems are reported with
' message boxes or MostrarError rather than thrown, so a failure usually reaches the caller as
' False, 0 or an empty string. Several methods delegate to _ST.Core.Empresa.ProduccionElementos
' and read switches from _ST.Core.ParametroConfiguracion.
Imports System.Windows.Forms
Imports CalriRia.Mensajes

Imports StrExtensiones
Imports SW
Imports SW.Form


Namespace StrTrazabilidad
Partial Class Elemento

    ''' <summary>
    ''' Undoes a split: the child ID's net, tare and bundles are added back to the ID it came from,
    ''' then the child is deleted. Every early exit leaves the Boolean at its default False.
    ''' Example: child net 10, tare 1, bundles 2 gives the parent PESO_BRUTO +11, the four
    ''' origin/destination quantity and net fields +10 each, and NUM_BULTOS +2.
    ''' </summary>
    Public Shared Function SH_DividirDeshacer(ByVal Id As String) As Boolean
        Try
            Dim UnId As New Elemento
            If UnId.CargarDatos(Id, "") Then
                Dim IdInicial As String: IdInicial = UnId.IdInicial
                ' An empty IdInicial means the element was not produced by a split, so there is no
                ' parent to give the quantities back to.
                If IdInicial = "" Then
                    MsgBox("El ID " & Id & " no es una división de otro")
                    Exit Function
                End If
                Dim Neto As Double: Neto = UnId.Logistica.PesoNeto
                Dim Tara As Double: Tara = UnId.Logistica.Tara
                Dim Bultos As Integer: Bultos = UnId.Logistica.NumBultos

                Dim Sql As String
                Sql = "UPDATE ELEM_RECEPCION SET"
                ' Gross weight is restored as tare plus net, while the quantity and net fields
                ' receive only the net.
                Sql &= " PESO_BRUTO=PESO_BRUTO+(" & _Sesion.Db.SQL.A_Numero(Tara + Neto) & ")"
                Sql &= ",CantidadOrigen=CantidadOrigen+(" & _Sesion.Db.SQL.A_Numero(Neto) & ")"
                Sql &= ",CantidadDestino=CantidadDestino+(" & _Sesion.Db.SQL.A_Numero(Neto) & ")"
                Sql &= ",NetoOrigen=NetoOrigen+(" & _Sesion.Db.SQL.A_Numero(Neto) & ")"
                Sql &= ",NetoDestino=NetoDestino+(" & _Sesion.Db.SQL.A_Numero(Neto) & ")"
                Sql &= ",NUM_BULTOS=NUM_BULTOS+(" & _Sesion.Db.SQL.A_Numero(Bultos) & ")"
                Sql &= " WHERE ID=" & IdInicial.SQL_EntreComillas("'")
                ' The child is deleted only when the parent update touched at least one row, so a
                ' missing parent leaves the child in place.
                If _Sesion.Db.EjecutarSql(Sql, False) > 0 Then
                    'Borrar el ID que quitaba a la otra cantidad
                    _ST.Core.Empresa.ProduccionElementos.BorrarElemento(Id, False, "", False, False, False, False, "")
                    Return True
                Else
                    MsgBox("Error al deshacer la división")
                End If
            Else
                MsgBox("ERROR cargando datos del ID: " & Id)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Splits the loaded element by delegating to ProduccionElementos.Dividir with the new
    ''' logistics and the optional article codes. Returns that string, or an empty string when no ID
    ''' is loaded or an exception occurs.
    ''' </summary>
    Public Function Dividir(ByVal nuevaLogistica As CalriRia.__Logistica,
                            Optional ByVal ArtOrigen As String = "",
                            Optional ByVal ArtDestino As String = "") As String
        Try
            If _Id = "" Then Return ""
            Return _ST.Core.Empresa.ProduccionElementos.Dividir(_Id, nuevaLogistica, ArtOrigen, ArtDestino, False)

        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

#Region "Producción/Elementos"
    ''' <summary>
    ''' True only when Clonar reports exactly one copied row, so zero or several rows matching the
    ''' ID both give False.
    ''' </summary>
    Public Shared Function ClonarId(ByVal Id As String, ByVal TablaOrigen As String, ByVal TablaDestino As String,
                                    Optional ByVal BorrarOrigen As Boolean = False) As Boolean
        Try
            If Clonar("ID=" & _Sesion.Db.SQL.PonComillas(Id), TablaOrigen, TablaDestino, BorrarOrigen) = 1 Then
                ClonarId = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Selects every row of TablaOrigen matching the raw WHERE condition and copies each one into
    ''' TablaDestino through CopiarRegistro, with "ID" as the key field, optionally deleting the
    ''' source. Returns the number of successful copies, or 0 for an empty condition, no rows or an
    ''' exception. Refusing an empty condition keeps the SELECT from taking the whole table.
    ''' </summary>
    Public Shared Function Clonar(ByVal Condicion As String, ByVal TablaOrigen As String, ByVal TablaDestino As String,
                                  Optional ByVal BorrarOrigen As Boolean = False) As Integer
        Try
            If Condicion = "" Then
                MsgBox("Es necesario definir una condicion para clonar registros")
                Exit Function
            End If
            Dim SQL As String
            SQL = "SELECT * FROM " & TablaOrigen & " WHERE " & Condicion
            Dim Tabla As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)

            If Tabla Is Nothing Then Exit Function
            If Tabla.Rows.Count = 0 Then Exit Function

            Dim RegistrosOk As Integer
            Dim RegistrosFallo As Integer
            For Each Registro As DataRow In Tabla.Rows
                If _Sesion.Db.CopiarRegistro(_Sesion.Db, TablaOrigen, TablaDestino, Registro, BorrarOrigen, True, "ID", "") Then
                    RegistrosOk += 1
                Else
                    RegistrosFallo += 1
                End If
            Next
            ' Failed rows do not stop the loop; they are counted and reported once, and rows
            ' already copied stay copied.
            If RegistrosFallo > 0 Then
                MsgBox("Hubo " & RegistrosFallo & " fallos clonando registros")
            End If
            Return RegistrosOk

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' The code is matched against both COD_PALET and CODCAJA, so a pallet code or a box code
    ''' works. The first row with a date in FechaBloqueo returns True, optionally after showing that
    ''' row's user and date. Exceptions end with False.
    ''' </summary>
    Public Shared Function SH_PaletEstaBloqueado(ByVal CodPalet As String, Optional PantallaBloquear As Boolean = True, Optional ByVal Tabla As String = "") As Boolean
        'Comprueba si un palet tiene cajas bloqueadas
        Dim Campos, Sql As String
        Try
            If Tabla = "" Then Tabla = "ELEM_RECEPCION"

            Campos = "FechaBloqueo,UsuBloqueo"
            Sql = "SELECT " & Campos & " FROM " & Tabla & " WHERE COD_PALET='" & Replace(CodPalet, "'", "''") & "' OR CODCAJA='" & Replace(CodPalet, "'", "''") & "'"
            Dim T As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            If T IsNot Nothing Then
                For Each Fila As DataRow In T.Rows
                    ' Unblocked rows hold no date in FechaBloqueo, so IsDate fails and the loop
                    ' moves on.
                    If (IsDate(Fila(0))) Then
                        If PantallaBloquear Then
                            _ST.Core.Utilidades.W_Ko("El palet/caja " & CodPalet & " tiene elementos bloqueados" & vbCrLf & "·Usuario:" & Fila(1).ToString & vbCrLf & "·Fecha de bloqueo: " & Format(Fila(0), "G"), 0, False)
                        End If
                        Return True
                    End If
                Next
            End If
            Return False
        Catch ex As Exception
            MostrarError(ex, "ComprPaletBloqueado: Palet:" & CodPalet & " tabla:" & Tabla)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Without a selector the net is computed as gross minus tare. "O" and "D" read the stored
    ''' origin or destination net instead. An empty Id returns 0 without a query.
    ''' </summary>
    Public Shared Function SH_DimePesoNeto(ByVal Id As String, Optional ByVal OrigenDestino_OD As String = "") As Double
        Try
            'Esta funcion no la puedo poner en __ProduccionElementos porque
            'tiene que funcionar incluso teniendo la config.SIN_TRAZABILIDAD=1
            '----------------------------------------------
            If Id = "" Then Return 0

            Dim Campo As String
            Campo = "PESO_BRUTO-TARA AS NETO"
            Select Case OrigenDestino_OD
                Case "O" : Campo = "NetoOrigen"
                Case "D" : Campo = "NetoDestino"
            End Select
            ' A four-character Id is taken as a short code and converted to the full ID before
            ' querying.
            If Id.Length = 4 Then Id = DimeIdDadoCodCorto(Id, False, 0, True)
            Dim Sql As String
            Sql = "SELECT " & Campo & " FROM ELEM_RECEPCION WHERE ID='" & Replace(Id, "'", "''") & "'"
            Sql = _Sesion.Db.DimeValorCampo(Sql)
            Return Sql.A_Double
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Existe fills CodArticulo by reference. The result is empty when the element is not found or
    ''' an exception occurs.
    ''' </summary>
    Public Shared Function SH_DimeCodArticulo(ByVal Id As String, Optional ByVal Tabla As String = "") As String
        Try
            Dim CodArticulo As String = ""
            If _ST.Core.Empresa.ProduccionElementos.Existe(Id, Tabla, CodArticulo, "", False, True) Then
                Return CodArticulo
            Else
                Return ""
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' When PT_TablaBorrado is configured, the row is first moved to that archive table and stamped
    ''' with the deletion date, user and workstation. Then incidences of type 'P' are removed, and
    ''' finally the row is deleted from the PT table.
    ''' </summary>
    Public Shared Function PT_Borrar(ByVal Id As String) As Boolean
        Try
            'Tabla de borrados y tabla destino
            Dim TablaBorrado As String = _ST.Core.ParametroConfiguracion("PT_TablaBorrado")

            'Mover a la tabla de borrados
            If TablaBorrado <> "" Then
                If _Sesion.Db.MoverDocumentoDeTablas(Id, "ID", _ST.Core.Empresa.TablaPT, "", "", "", TablaBorrado, "", "", "", Nothing) Then
                    'Cargar datos del borrado
                    _Sesion.Db.EjecutarSql("UPDATE " & TablaBorrado & " SET FECHA_BORRADO=" & (_Sesion.Db.SQL.A_Fecha(Now, False)) &
                            ",USUARIO_BORRADO='" & Replace(_ST.Usuario, "'", "''") & "',PUESTO_BORRADO='" & Replace(_ST.Core.Puesto, "'", "''") & "' WHERE ID='" & Replace(Id, "'", "''") & "'", False)
                End If
            End If
            ' Incidences are deleted whether or not the PT row still exists.
            _Sesion.Db.EjecutarSql("DELETE FROM TB_INCIDEN WHERE ID='" & Replace(Id, "'", "''") & "' AND TIPO='P'", False)
            ' The affected-row count is used as the condition, so zero rows shows the message and
            ' returns False.
            If _Sesion.Db.EjecutarSql("DELETE FROM " & _ST.Core.Empresa.TablaPT & " WHERE ID='" & Replace(Id, "'", "''") & "'", False) Then
                Return True
            Else
                DarMensaje("No encontré " & Id)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Opens the editor for this instance's _Id with the default table.
    ''' </summary>
    Public Function PantallaEditar() As Boolean
        Try
            Return PantallaEditar(_Id, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Counts rows and sums bundles and net (gross minus tare) for one box (CODCAJA) or pallet
    ''' (COD_PALET). The outputs are zeroed first, so callers see zeros on every failure path. An
    ''' empty code returns True with zeros. No result row or an exception returns False.
    ''' </summary>
    Public Shared Function DimeTotalesAgrupacion(ByVal Codigo As String, ByVal EsCaja As Boolean,
                                                 ByRef RespRegistros As Integer, ByRef RespUd As Double, ByRef RespKg As Double) As Boolean
        Try
            RespRegistros = 0
            RespUd = 0
            RespKg = 0
            If Codigo = "" Then Return True

            Dim Sql As String
            Sql = "SELECT COUNT(ID),SUM(Num_bultos),SUM(PESO_BRUTO-TARA)"
            Sql &= " FROM ELEM_RECEPCION"
            Sql &= " WHERE"
            If EsCaja Then
                Sql &= " CODCAJA=" & _Sesion.Db.SQL.PonComillas(Codigo)
            Else
                Sql &= " COD_PALET=" & _Sesion.Db.SQL.PonComillas(Codigo)
            End If
            Dim Valores() As Object
            Valores = _Sesion.Db.DimeValorCampos(Sql)
            If Valores IsNot Nothing Then
                RespRegistros = _Sesion.Db.A_Integer(Valores(0))
                RespUd = _Sesion.Db.A_Double(Valores(1))
                RespKg = _Sesion.Db.A_Double(Valores(2))
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Writes COD_PALET for one ID, plus CodArticuloPalet and the row/column position when given.
    ''' An empty Palet clears the assignment and skips the already-assigned check. On success, the
    ''' element's article code and net weight are read back into the ByRef outputs.
    ''' </summary>
    Public Shared Function AsignarAPalet(ByVal Palet As String, ByVal Id As String,
                                         Optional ByVal Tabla As String = "ELEM_RECEPCION",
                                         Optional ByRef RespCodArticulo As String = "",
                                         Optional ByRef RespPesoNeto As Decimal = 0,
                                         Optional ByVal NoComprobarSiEstaAsignado As Boolean = False,
                                         Optional ByVal CodArticuloPalet As String = "",
                                         Optional ByVal PaletFila As Integer = 0, Optional ByVal PaletColumna As String = "") As Boolean
        Dim Sql, SqlPalet As String
        Try
            If Palet = "" Then
            Else
                If Not NoComprobarSiEstaAsignado Then
                    Dim ComprobarSiEstaAsignado As Boolean = CBool(_ST.Core.ParametroConfiguracion("ComprPaletAsignado").A_Integer)
                    If ComprobarSiEstaAsignado Then
                        ' Only a different, non-empty pallet blocks the assignment; an ID already
                        ' on this same pallet passes the check.
                        Dim CodPalet As String = SH_DimeValorCampo(Id, "COD_PALET")
                        If CodPalet <> "" And CodPalet <> Palet Then
                            _ST.Core.Utilidades.W_Ko("El ID " & Id & " ya está asignado a otro palet: " & CodPalet, 0, False)
                            Exit Function
                        End If
                    End If
                End If

            End If

            'Caso normal
            '-----------
            Sql = "UPDATE " & Tabla & " SET COD_PALET=" & _Sesion.Db.SQL.PonComillas(Palet)
            If Tabla.ToUpper <> "TB_PRODUCTO_T" Then
                'En PT no hay campo CodArticulo
                If CodArticuloPalet = "" Then
                    'Poner CodArticuloPalet
                    If _ST.Core.ParametroConfiguracion("PL_AsignaCodArticAgr").A_Boolean Then
                        ' With PL_AsignaCodArticAgr on and no code passed in, the value is looked
                        ' up as the CodArticuloPalet field of the element's article. Otherwise the
                        ' empty code is written.
                        Dim CodArticulo As String = _ST.Core.Empresa.ProduccionElementos.DimeCodArticulo(Id, Tabla)
                        CodArticuloPalet = _ST.Core.Empresa.Articulos.ValorCampo_s(CodArticulo, "CodArticuloPalet", False)
                    End If
                End If
                Sql &= ",CodArticuloPalet=" & _Sesion.Db.SQL.PonComillas(CodArticuloPalet)
            End If
            ' A zero row or empty column leaves that position field unchanged.
            If PaletFila <> 0 Then
                Sql &= ",PALET_FILA=" & PaletFila.ToString
            End If
            If PaletColumna <> "" Then
                Sql &= ",PALET_COL=" & _Sesion.Db.SQL.PonComillas(PaletColumna)
            End If
            If Palet = "" Then
                SqlPalet = "''"
            Else
                SqlPalet = _Sesion.Db.SQL.PonComillas(Palet)
            End If
            Sql &= " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
            ' Without a column, rows already on this pallet are excluded. Example: ID on P1,
            ' assigned to P1, no column, gives 0 rows and falls to the retry or the "YA ESTABA/NO
            ' ENCONTRADO" message. With a column, the update runs so the position can change on
            ' the same pallet.
            If PaletColumna = "" Then
                Sql &= " AND COALESCE(COD_PALET,'')<>" & SqlPalet
            End If
            If _Sesion.Db.EjecutarSql(Sql, False) Then
                'Comprobar con ejsql es mejor pq si ya estaba asignado resulta que es que si esta
                Sql = "SELECT COD_ARTICULO,PESO_BRUTO-TARA FROM " & Tabla & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                Dim Valores() As Object
                Valores = _Sesion.Db.DimeValorCampos(Sql)
                If Valores IsNot Nothing Then
                    RespCodArticulo = Valores(0).ToString
                    RespPesoNeto = _Sesion.Db.A_Decimal(Valores(1))
                End If
                Return True
            Else
                ' The retry passes only pallet, ID and table, so row, column, article-pallet code,
                ' the skip-check flag and the ByRef outputs are not carried over.
                If Tabla <> _ST.Core.Empresa.TablaPT Then
                    'Es que estaba en PT, intento en TablaPT
                    Return AsignarAPalet(Palet, Id, _ST.Core.Empresa.TablaPT)
                Else
                    DarMensaje("YA ESTABA/NO ENCONTRADO:" & Id)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Edits the ID selected in the list view. Returns True even when nothing is selected, because
    ''' the inner result is ignored.
    ''' </summary>
    Public Shared Function PantallaEditar(ByVal LV As ListView, Optional ByVal Tabla As String = "") As Boolean
        Try
            PantallaEditar(SW.Form.Control.LV.SeleccionId(LV, True), Tabla)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Shows FElemento modally with the ID and table, and disposes it on close. An empty ID returns
    ''' False without opening the form.
    ''' </summary>
    Public Shared Function PantallaEditar(ByVal Id As String, Optional ByVal Tabla As String = "") As Boolean
        'NO LO CARGO AQUÍ PQ LO PUEDE HACER HOLDING REWORK
        Try
            If Id = "" Then Exit Function
            Using UnElemento As New FElemento
                UnElemento.Id = Id
                UnElemento.z_Tabla = Tabla
                UnElemento.ShowDialog()
            End Using
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#End Region

    Partial Public Class PT

    End Class
End Class
End Namespace
