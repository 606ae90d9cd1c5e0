' Groups shared helpers over the MV_ master tables of the MatV area: classification types with
' their colour and age rows, states, inspection states, breeds, incidents, sexes and batch
' selection. Most helpers follow one pattern. Each checks a gate first, either the user name being
' SYSTEM or STR or a named permission. It then builds a SQL string from its arguments and hands it
' to the session database or to a generic grid, record or selection form. Exceptions are caught
' and shown through Util.MostrarError, so callers usually get an empty or False result instead of
' an exception.
Imports SL
Imports SW
Imports NorsaNia
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class MatV
        Partial Public Class Clasificacion
            Partial Public Class Tipos

                ''' <summary>
                ''' Deletes the MV_TiposClasifColor row keyed by the pair Tipo and Codigo. A failed
                ''' user check, a No answer, a failed statement or an exception all end with False;
                ''' only a successful EjecutarSql returns True.
                ''' </summary>
                Public Shared Function BorrarColor(ByVal Tipo As String, ByVal Codigo As String) As Boolean
                    Try
                        If _ST.Usuario <> "SYSTEM" AndAlso _ST.Usuario <> "STR" Then
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                            Exit Function
                        End If
                        ' The prompt shows the key as Tipo.Codigo, so Tipo A with Codigo 01
                        ' appears as 'A.01'. Any answer other than Yes exits with the default
                        ' False.
                        If MsgBox("¿Está seguro de que desea borrar la clasificación de color '" & Tipo & "." & Codigo & "'?", vbYesNo) <> vbYes Then Exit Function
                        ' Both key values pass through PonComillas before being placed in the
                        ' WHERE clause, and the delete is limited to that one Tipo and Codigo
                        ' pair.
                        Dim sSql As String = "DELETE FROM MV_TiposClasifColor WHERE TIPO=" & _Sesion.Db.SQL.PonComillas(Tipo) &
                        " AND Codigo=" & _Sesion.Db.SQL.PonComillas(Codigo)
                        If _Sesion.Db.EjecutarSql(sSql) Then
                            Return True
                        Else
                            MsgBox("Error borrando")
                        End If
                    Catch ex As Exception
                        ' After the error is shown, control falls through to the final Return
                        ' False.
                        Util.MostrarError(ex)
                    End Try
                    Return False
                End Function

                ''' <summary>
                ''' Same flow as BorrarColor, applied to MV_TiposClasifEdad: user gate, Yes/No
                ''' confirmation, delete keyed by Tipo and Codigo, and True only when the statement
                ''' succeeds.
                ''' </summary>
                Public Shared Function BorrarEdad(ByVal Tipo As String, ByVal Codigo As String) As Boolean
                    Try
                        If _ST.Usuario <> "SYSTEM" AndAlso _ST.Usuario <> "STR" Then
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                            Exit Function
                        End If
                        If MsgBox("¿Está seguro de que desea borrar la clasificación de edad '" & Tipo & "." & Codigo & "'?", vbYesNo) <> vbYes Then Exit Function
                        Dim sSql As String = "DELETE FROM MV_TiposClasifEdad WHERE TIPO=" & _Sesion.Db.SQL.PonComillas(Tipo) &
                        " AND Codigo=" & _Sesion.Db.SQL.PonComillas(Codigo)
                        If _Sesion.Db.EjecutarSql(sSql) Then
                            Return True
                        Else
                            MsgBox("Error borrando")
                        End If
                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                    Return False
                End Function

                ''' <summary>
                ''' Delegates to the shared selection helper over MV_TiposClasificacion, listing
                ''' Tipo and Nombre with Tipo given as the key column. Condicion is forwarded
                ''' unchanged as an extra filter, and Multiseleccion allows several picks.
                ''' </summary>
                Public Shared Function Seleccionar(ByVal CasillaTexto As TextBox, Optional ByVal Multiseleccion As Boolean = False, Optional ByVal Condicion As String = "") As String
                    Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "Tipo,Nombre", "MV_TiposClasificacion", "", Condicion, "Tipo", "Seleccione tipo de clasificación", Multiseleccion)
                End Function

                ''' <summary>
                ''' Without the Matanza_V_Admin permission the function exits with False before any
                ''' form opens. Otherwise, the SELECT over the whole table goes to the record form,
                ''' and its result is returned unchanged.
                ''' </summary>
                Public Shared Function PantallaNuevo() As Boolean
                    Try
                        If _ST.Core.Permisos.TienePermisos("Matanza_V_Admin") = False Then Exit Function
                        Dim sSql As String = "SELECT * FROM MV_TiposClasificacion"
                        Dim Rg As New FEdRegistro
                        Return Rg.NuevoRegistro(_Sesion.Db, sSql, "Nuevo tipo de clasificación")
                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                End Function

                Public Shared Function PantallaEditar(ByVal Tipo As String) As Boolean
                    Try
                        If _ST.Core.Permisos.TienePermisos("Matanza_V_Admin") = False Then Exit Function
                        ' An empty Tipo returns False before any query, so the form is only opened
                        ' for a concrete key.
                        If Tipo = "" Then Return False
                        Dim sSql As String = "SELECT * FROM MV_TiposClasificacion WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(Tipo)
                        Dim Rg As New FEdRegistro
                        Return Rg.EditarRegistro(_Sesion.Db, sSql, "Editar tipo de clasificación")
                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Deletes a classification type by Tipo alone, with the same SYSTEM/STR gate and
                ''' Yes/No confirmation as the colour and age deletes. It returns True only when the
                ''' statement succeeds.
                ''' </summary>
                Public Shared Function Borrar(ByVal Tipo As String) As Boolean
                    Try
                        If _ST.Usuario <> "SYSTEM" AndAlso _ST.Usuario <> "STR" Then
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                            Exit Function
                        End If
                        If MsgBox("¿Está seguro de que desea borrar el tipo de clasificación '" & Tipo & "'?", vbYesNo) <> vbYes Then Exit Function
                        Dim sSql As String = "DELETE FROM MV_TiposClasificacion WHERE TIPO=" & _Sesion.Db.SQL.PonComillas(Tipo)
                        If _Sesion.Db.EjecutarSql(sSql) Then
                            Return True
                        Else
                            MsgBox("Error borrando tipo")
                        End If
                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                    Return False
                End Function

            End Class
        End Class

#Region "CTES DE MATANZA"

        ''' <summary>
        ''' Helpers for MV_Estados: a grid editor limited to the SYSTEM and STR users, a combo
        ''' filler, and a lookup that returns a state's name and display colour.
        ''' </summary>
        Public Class Estado
            Public Shared Function PantallaDefinir(ByVal Padre As System.Windows.Forms.Form) As Boolean
                Try
                    If _ST.Usuario <> "SYSTEM" AndAlso _ST.Usuario <> "STR" Then
                        MsgBox("Sólo el usuario STR puede acceder a esta opción")
                        Exit Function
                    End If
                    Dim sSql As String = "SELECT * FROM MV_Estados ORDER BY Estado"
                    Dim Fg As New FGrDatos
                    ' The whole MV_Estados table, sorted by Estado, is shown in the generic grid
                    ' with Padre as the parent form. The Boolean arguments are positional settings
                    ' of MostrarLista.
                    Fg.MostrarLista(_Sesion.Db, sSql, "Definición de estados", False, True, True, False, False, Padre)
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            Public Shared Function RellenaCombo(ByVal Combo As ComboBox) As Boolean
                Try
                    Dim sSql As String = "SELECT Estado,Nombre FROM MV_Estados"
                    ' Rows are ordered by Orden first, so the display order follows that column,
                    ' and Estado breaks ties between equal Orden values.
                    sSql &= " ORDER BY Orden,Estado"
                    _Sesion.Db.Combo_Rellenar(sSql, Combo, 10, True)
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Reads Nombre and ColorPantallaCrotal for one state in a single query. The colour
            ''' comes back through the ByRef argument. An empty column gives the system Control
            ''' colour; any other value is resolved by name through ColorPorNombre. When no row
            ''' matches, the function returns an empty string and leaves the colour argument
            ''' unchanged.
            ''' </summary>
            Public Shared Function DimeNombre(ByVal estado As String, Optional ByRef colorPantallaCrotal As Color = Nothing) As String
                Try
                    Dim sSql As String = "SELECT Nombre,ColorPantallaCrotal FROM MV_Estados"
                    sSql &= " WHERE Estado=" & estado.SQL_EntreComillas()
                    Dim Dat() As Object = _Sesion.Db.DimeValorCampos(sSql)
                    If Dat Is Nothing Then Return ""
                    ' Dat(1) is the second selected column, ColorPantallaCrotal; Dat(0), returned
                    ' below, is Nombre.
                    Dim color As String = Dat(1).ToString()
                    If color = "" Then
                        colorPantallaCrotal = Drawing.Color.FromKnownColor(KnownColor.Control)
                    Else
                        colorPantallaCrotal = Dibujo.Colores.ColorPorNombre(color)
                    End If
                    Return Dat(0).ToString()
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

        End Class

        Class EstadoVet

            ''' <summary>
            ''' Opens MV_EstadoVet, sorted by Estado, in the generic grid with Padre as the parent
            ''' form. Only the SYSTEM and STR users get past the check.
            ''' </summary>
            Public Shared Function PantallaDefinir(ByVal Padre As System.Windows.Forms.Form) As Boolean
                Try
                    If _ST.Usuario <> "SYSTEM" AndAlso _ST.Usuario <> "STR" Then
                        MsgBox("Sólo el usuario STR puede acceder a esta opción")
                        Exit Function
                    End If
                    Dim sSql As String = "SELECT * FROM MV_EstadoVet ORDER BY Estado"
                    Dim Fg As New FGrDatos
                    Fg.MostrarLista(_Sesion.Db, sSql, "Definición de estados de inspección", False, True, True, False, False, Padre)
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Fills the combo from MV_EstadoVet, ordered by Orden and then Estado, and preselects
            ''' the first item. It returns True only when at least one item was loaded; an empty
            ''' table or an exception leaves the result False.
            ''' </summary>
            Public Shared Function RellenaCombo(ByVal Combo As ComboBox) As Boolean
                Try
                    Dim sSql As String = "SELECT Estado,Nombre FROM MV_EstadoVet"
                    sSql &= " ORDER BY Orden,Estado"
                    _Sesion.Db.Combo_Rellenar(sSql, Combo, 3, False)
                    If Combo.Items.Count > 0 Then
                        Combo.SelectedIndex = 0
                        Return True
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
        End Class


        Class Razas
            Public Shared Function PantallaDefinir(ByVal Padre As System.Windows.Forms.Form) As Boolean
                Try
                    ' Breed maintenance is handed entirely to WinPantallaMaestro once the
                    ' Matanza_V_Admin check passes.
                    If _ST.Core.Permisos.TienePermisos("Matanza_V_Admin") = False Then Exit Function
                    _ST.Core.Empresa.MatV.Razas.WinPantallaMaestro(Padre)
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
        End Class

        Class Incidencias
            ''' <summary>
            ''' The three columns are added only when the ListView has none, so repeated calls keep
            ''' its layout. The items are cleared on every call. An Id of 0 leaves the list empty
            ''' and still returns True; otherwise the MV_Incidencias rows matching both Id and Linea
            ''' are loaded.
            ''' </summary>
            Public Shared Function RellenaLvInc(ByVal LvInc As ListView, ByVal Id As Integer, ByVal Linea As Integer) As Boolean
                Try
                    'Montamos propiedades columnas de ListView
                    If LvInc.Columns.Count = 0 Then
                        LvInc.Columns.Add("Incidencia", 80, HorizontalAlignment.Left)
                        LvInc.Columns.Add("Descripción", 150, HorizontalAlignment.Left)
                        LvInc.Columns.Add("NetoDecomisado", 80, HorizontalAlignment.Right)
                    End If

                    'Cargamos con datos
                    LvInc.Items.Clear()
                    If Id <> 0 Then
                        Dim sSql As String = "SELECT Incidencia,Descripcion,NetoDecomisado"
                        sSql &= " FROM MV_Incidencias"
                        sSql &= " WHERE Id=" & Id.ToString
                        sSql &= " AND Linea=" & Linea.ToString
                        ' Dim Pr(0) declares a one-element array, because VB arrays take the upper
                        ' bound. The single entry flags column index 2, NetoDecomisado, for
                        ' summing.
                        Dim Pr(0) As SW.Form.Control.LV.PropiedadesColumnas
                        Pr(0).Columna = 2
                        Pr(0).Sumar = True
                        _Sesion.Db.LV_Rellenar(LvInc, sSql, , Pr)
                    End If

                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Runs the same Id and Linea query as RellenaLvInc, but shows it in the grid form
            ''' titled Decomisos. Editable is forwarded to MostrarLista, and the function returns
            ''' True once the call completes without an exception.
            ''' </summary>
            Public Shared Function Mostrar(ByVal Id As Integer, ByVal Linea As Integer, Optional Editable As Boolean = False) As Boolean
                Try
                    Dim sSql As String = "SELECT Incidencia,Descripcion,NetoDecomisado"
                    sSql &= " FROM MV_Incidencias"
                    sSql &= " WHERE Id=" & Id.ToString
                    sSql &= " AND Linea=" & Linea.ToString
                    Dim Fg As New FGrDatos
                    Fg.MostrarLista(_Sesion.Db, sSql, "Decomisos", False, Editable)
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Builds the WHERE condition for incident rows of one line. For example, Id 15, Linea
            ''' 2 and Incidencia X give Id=15 AND Linea=2 AND Incidencia= followed by X as passed
            ''' through PonComillas. BorrarIncidencia uses it for its delete.
            ''' </summary>
            Public Shared Function DimeCondicion(ByVal Id As Integer, ByVal Linea As Integer, ByVal Incidencia As String) As String
                Try
                    Dim sCnd As String = "Id=" & Id.ToString
                    sCnd &= " AND Linea=" & Linea.ToString
                    sCnd &= " AND Incidencia=" & _Sesion.Db.SQL.PonComillas(Incidencia)
                    Return sCnd
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function


            ''' <summary>
            ''' Looks up an incident code in MV_IncidenciasEvdebex. An empty code returns an empty
            ''' string without a query or message. An unknown code shows a message and returns an
            ''' empty string. On success, OBSERVACION is written to RespObservacion and DESCRIPCION
            ''' is returned.
            ''' </summary>
            Public Shared Function DimeDescripcion(ByVal Incidencia As String, Optional ByRef RespObservacion As String = "") As String
                Try
                    If Incidencia = "" Then Return ""
                    Dim sSql As String = "SELECT DESCRIPCION,OBSERVACION"
                    sSql &= " FROM MV_IncidenciasEvdebex"
                    sSql &= " WHERE Incidencia=" & _Sesion.Db.SQL.PonComillas(Incidencia)
                    Dim Datos() As Object = _Sesion.Db.DimeValorCampos(sSql)
                    If Datos Is Nothing Then
                        MsgBox("Incidencia no encontrada")
                        Return ""
                    End If
                    RespObservacion = Datos(1).ToString()
                    Return Datos(0).ToString()
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Limits the picker to incidents whose Proceso matches the text of the given process
            ''' or is NULL. Unlike most helpers here it has no Try, so an exception from the
            ''' selection helper reaches the caller.
            ''' </summary>
            Public Shared Function Seleccionar(ByVal CasillaTexto As TextBox, ByVal Proceso As Doc.MatV.Procesos, Optional ByVal Multiseleccion As Boolean = False, Optional ByVal Condicion As String = "") As String
                Dim sCnd As String = "(Proceso=" & _Sesion.Db.SQL.PonComillas(Proceso.ToString) & " OR Proceso IS NULL)"
                ' A caller condition is joined in front of the process clause with AND. For
                ' example, a Condicion of Grupo=1 becomes Grupo=1 AND (Proceso=... OR Proceso IS
                ' NULL); an empty Condicion becomes the process clause alone.
                If Condicion <> "" Then
                    Condicion &= " AND " & sCnd
                Else
                    Condicion = sCnd
                End If
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "Incidencia,Descripcion", "MV_IncidenciasEvdebex", "", Condicion, "Incidencia", "Seleccione incidencia", Multiseleccion)
            End Function

            Public Shared Function PantallaDefinir(ByVal Padre As System.Windows.Forms.Form) As Boolean
                Try
                    If _ST.Usuario <> "SYSTEM" AndAlso _ST.Usuario <> "STR" Then
                        MsgBox("Sólo el usuario STR puede acceder a esta opción")
                        Exit Function
                    End If
                    ' The incident catalogue MV_IncidenciasEvdebex is edited here, while per-line
                    ' incident rows live in MV_Incidencias.
                    Dim sSql As String = "SELECT * FROM MV_IncidenciasEvdebex ORDER BY Incidencia"
                    Dim Fg As New FGrDatos
                    Fg.MostrarLista(_Sesion.Db, sSql, "Definición de incidencias", False, True, True, False, False, Padre)
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Requires Acceso_Matanza_Vacuno. The form is built for the given process and receives
            ''' the Id and Linea through its z_ fields before being shown modally. True means the
            ''' dialog closed with OK; any other result, a refused permission or an exception gives
            ''' False.
            ''' </summary>
            Public Shared Function PantallaNuevaIncidencia(ByVal Proceso As Doc.MatV.Procesos, ByVal Id As Integer, ByVal Linea As Integer) As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos("Acceso_Matanza_Vacuno") = False Then Exit Function
                    Dim Fic As New FMatVIncidencias(Proceso)
                    Fic.z_Id = Id
                    Fic.z_Linea = Linea
                    If Fic.ShowDialog() = Windows.Forms.DialogResult.OK Then Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function


            ''' <summary>
            ''' Same as PantallaNuevaIncidencia, except that the incident code is also passed in
            ''' z_Incidencia before the dialog opens.
            ''' </summary>
            Public Shared Function PantallaEditarIncidencia(ByVal Proceso As Doc.MatV.Procesos, ByVal Id As Integer, ByVal Linea As Integer, ByVal Incidencia As String) As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos("Acceso_Matanza_Vacuno") = False Then Exit Function
                    Dim Fic As New FMatVIncidencias(Proceso)
                    Fic.z_Id = Id
                    Fic.z_Linea = Linea
                    Fic.z_Incidencia = Incidencia
                    If Fic.ShowDialog() = Windows.Forms.DialogResult.OK Then Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' After the permission check and a Yes answer, deletes the MV_Incidencias rows
            ''' matching the Id, Linea and Incidencia condition from DimeCondicion. A failed
            ''' statement shows a message and returns False.
            ''' </summary>
            Public Shared Function BorrarIncidencia(ByVal Id As Integer, ByVal Linea As Integer, ByVal Incidencia As String) As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos("Acceso_Matanza_Vacuno") = False Then Exit Function
                    If MsgBox("¿Está seguro de que desea eliminar la incidencia?", vbYesNo) <> vbYes Then Exit Function
                    Dim sSql As String = "DELETE FROM MV_Incidencias"
                    sSql &= " WHERE " & DimeCondicion(Id, Linea, Incidencia)
                    If _Sesion.Db.EjecutarSql(sSql) Then Return True
                    MsgBox("Error borrando incidencia")
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Resolves the incident code first; when none is given, it asks through Seleccionar
            ''' with no text box, and an empty pick exits. It then reads the code's description and
            ''' stored observations before prompting for the observations.
            ''' </summary>
            Public Function Registrar(ByVal Proceso As Doc.MatV.Procesos, Optional ByVal Incidencia As String = "") As Boolean
                Try
                    If Incidencia = "" Then Incidencia = Seleccionar(Nothing, Proceso)
                    If Incidencia = "" Then Exit Function

                    Dim Observaciones As String = ""
                    Dim Descripcion As String = DimeDescripcion(Incidencia, Observaciones)
                    ' Observaciones is passed in holding the stored OBSERVACION text. A False
                    ' result from StrInputBox counts as cancelling, which shows a message and
                    ' exits.
                    If Util.StrInputBox("Observaciones a la incidencia:", Observaciones) = False Then
                        MsgBox("Registro de incidencia cancelado")
                        Exit Function
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

        End Class

        Class Sexos
            ''' <summary>
            ''' Returns the DESCRIPCION of a sex code. An unknown code or a failed query gives an
            ''' empty string.
            ''' </summary>
            Public Shared Function DimeNombre(ByVal Sexo As String) As String
                Try
                    Dim sSql As String = "SELECT DESCRIPCION FROM MV_Sexos"
                    sSql &= " WHERE Sexo=" & _Sesion.Db.SQL.PonComillas(Sexo)
                    Dim Datos() As Object = _Sesion.Db.DimeValorCampos(sSql)
                    If Datos Is Nothing Then Return ""
                    Return Datos(0).ToString
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Accepts any Control rather than a TextBox, unlike the other Seleccionar helpers in
            ''' this file. It lists Sexo and Descripcion from MV_Sexos.
            ''' </summary>
            Public Shared Function Seleccionar(ByVal CasillaTexto As Control, Optional ByVal Multiseleccion As Boolean = False, Optional ByVal Condicion As String = "") As String
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "Sexo,Descripcion", "MV_Sexos", "", Condicion, "Sexo", "Seleccione sexo", Multiseleccion)
            End Function

            Public Shared Function PantallaDefinir(ByVal Padre As System.Windows.Forms.Form) As Boolean
                Try
                    If _ST.Usuario <> "SYSTEM" AndAlso _ST.Usuario <> "STR" Then
                        MsgBox("Sólo el usuario STR puede acceder a esta opción")
                        Exit Function
                    End If
                    Dim sSql As String = "SELECT * FROM MV_Sexos ORDER BY Sexo"
                    Dim Fg As New FGrDatos
                    Fg.MostrarLista(_Sesion.Db, sSql, "Definición de sexos", False, True, True, False, False, Padre)
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

        End Class
        Partial Public Class Partidas
            ''' <summary>
            ''' Devuelve el número Id de una partida seleccionada por el usuario
            ''' </summary>
            ''' <remarks>Devuelve 0 si no se ha seleccionado una partida válida</remarks>
            Public Shared Function SeleccionarPartidaEnSacrificio(Optional Estado As String = "E", Optional Filtro As String = "") As Integer
                ' Lists batches joined with their third party and lets the user pick one. The
                ' chosen Id is returned, or 0 when nothing valid is picked.
                Try
                    Dim sSql As String = "SELECT P.Id,P.Serie,P.Numero,P.Fecha,P.CodTercero,T.Nombre,P.Explotacion,P.N_Animales"
                    sSql &= " FROM MV_Partidas P"
                    ' The third-party table name comes from TablaTerceros at run time. The plain
                    ' JOIN is an inner join, so batches whose CodTercero has no matching third
                    ' party are not listed.
                    sSql &= " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=P.CodTercero"
                    Dim sCnd As String = Filtro
                    ' Filtro starts the condition and DimeFiltroSucesivo adds an ESTADO filter
                    ' built from Estado, which defaults to E. An empty Estado leaves Filtro alone,
                    ' and an empty condition means no WHERE clause.
                    If Estado <> "" Then sCnd &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "ESTADO", Estado)
                    If sCnd <> "" Then sSql &= " WHERE " & sCnd
                    sSql &= " ORDER BY Id"
                    Dim Dt As DataTable = _Sesion.Db.DataTable(sSql)
                    ' A Nothing table or one with no rows shows a message and exits with the
                    ' Integer default 0.
                    If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                        MsgBox("En este momento no hay partidas en sacrificio")
                        Exit Function
                    End If
                    Dim Sel As String = SW.__DB.__WPantalla_Seleccion(Dt, "Seleccione partida")
                    ' The picker returns text, and only a numeric answer is converted to the Id.
                    ' Cancelling, any non-numeric result or an exception ends with 0.
                    If IsNumeric(Sel) Then
                        Return CInt(Sel)
                    Else
                        Return 0
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

        End Class
#End Region
    End Class
End Class
End Namespace
