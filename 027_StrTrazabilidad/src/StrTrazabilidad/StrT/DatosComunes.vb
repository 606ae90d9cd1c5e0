' Provides lookup data read through the shared connection _ST.Core.dbComunes: dictionary upkeep,
' operation types and users. The full operation-type and user tables are loaded into shared
' DataTable fields on first request and reused afterwards, so lookups read the same in-memory rows
' for the rest of the session. A distinct code/description projection of the operation types feeds
' both the combo filler and the selection screen, while field lookups filter the loaded rows
' through a DataView. Errors are shown with SW.Util.MostrarError and turned into an empty or
' default result instead of propagating.
Namespace StrTrazabilidad.StrT

    Public Class DatosComunes

        Public Class Diccionarios

            ''' <summary>
            ''' Opens an editable grid over D_Diccionarios for administrators only.
            ''' Non-administrators get nothing and the function returns its default False.
            ''' </summary>
            Public Shared Function PantallaDefinir() As Boolean
                Try

                    If _ST.Core.Sistema.EsAdministrador Then

                        Dim PermiteCambios As Boolean = True

                        Dim Sel As String = "SELECT * FROM D_Diccionarios ORDER BY Empresa,Orden"

                        Dim Pantalla As New SW.FGrDatos
                        Pantalla.MostrarLista(_ST.Core.dbComunes, Sel, "Diccionarios", , PermiteCambios)

                        ' para actualizar el datatable de diccionarios y la colección de diccionarios
                        MsgBox("Debe reiniciar el programa para actualizar los datos")

                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function


        End Class

        Public Class TiposOperacion
            ''' <summary>
            ''' Field length passed to the combo filler for the operation-type code.
            ''' </summary>
            Const _LongitudCampoTipoOperacion As Integer = 9
            ''' <summary>
            ''' Full operation-type table, filled on the first DimeDataTable() call and reused
            ''' afterwards.
            ''' </summary>
            Public Shared z_DT_TiposOperacion As DataTable
            ''' <summary>
            ''' Purchase (_C) and sale (_V) subsets read by DimeDataTable(EsCompra). This class
            ''' never assigns them.
            ''' </summary>
            Public Shared z_DT_TiposOperacion_C As DataTable
            Public Shared z_DT_TiposOperacion_V As DataTable

            Shared Function DimeDataTable(EsCompra As Boolean) As DataTable
                Try
                    Dim R_S As String

                    ' Purchases select rows with R_S = "S" and sales select rows with R_S = "R".
                    If EsCompra Then
                        DimeDataTable = z_DT_TiposOperacion_C
                        R_S = "S"

                    Else
                        DimeDataTable = z_DT_TiposOperacion_V
                        R_S = "R"
                    End If

                    ' When the chosen field is Nothing, the subset is queried on each call and
                    ' returned without being assigned to the field.
                    If IsNothing(DimeDataTable) Then
                        Dim Orden As String

                        Orden = "SELECT * FROM D_TIPOS_OPERACION"
                        Orden = Orden & " WHERE R_S=" & _ST.Core.dbComunes.SQL.PonComillas(R_S)
                        DimeDataTable = _ST.Core.dbComunes.DataTable(Orden)
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Lazy load: the first call queries every row and later calls return the same table,
            ''' even after the grid screen changes the database.
            ''' </summary>
            Shared Function DimeDataTable() As DataTable
                Try
                    If IsNothing(z_DT_TiposOperacion) Then
                        Dim Orden As String

                        Orden = "SELECT * FROM D_TIPOS_OPERACION"
                        z_DT_TiposOperacion = _ST.Core.dbComunes.DataTable(Orden)
                    End If
                    DimeDataTable = z_DT_TiposOperacion
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return Nothing
                End Try
            End Function


            ''' <summary>
            ''' Sorts by TIPOP and keeps distinct (TIPOP, DESCRIPCION) pairs. Two rows sharing both
            ''' values but differing in other columns become one row.
            ''' </summary>
            Private Shared Function DimeDataTable_CodigoDescripcion(EsCompra As Boolean) As DataTable
                Try
                    Dim DT As DataTable
                    Dim DV As DataView

                    DT = DimeDataTable(EsCompra)
                    DV = New DataView(DT)

                    DV.Sort = "TIPOP"
                    DimeDataTable_CodigoDescripcion = DV.ToTable(True, "TIPOP", "DESCRIPCION")

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return Nothing
                End Try
            End Function


            ''' <summary>
            ''' Returns True only when the combo is filled. Otherwise it falls through to the
            ''' Boolean default False, which also happens after a reported error.
            ''' </summary>
            Shared Function RellenaCombo(ByRef ComboTipoOperacion As ComboBox, EsCompra As Boolean, TipoPorDefecto As String) As Boolean
                Try
                    Dim DT As DataTable

                    DT = DimeDataTable_CodigoDescripcion(EsCompra)

                    If SW.Form.Control.Combo.Rellena(DT, ComboTipoOperacion, _LongitudCampoTipoOperacion, False) Then

                        ' An empty default leaves the combo where the filler placed it.
                        If TipoPorDefecto <> "" Then SW.Form.Control.Combo.Situar(ComboTipoOperacion, TipoPorDefecto)

                        Return True
                    End If


                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try

            End Function

            Shared Function NumeroRegistros() As Integer
                Try
                    Dim DT As DataTable

                    DT = DimeDataTable()
                    ' If DimeDataTable() returned Nothing, this throws, the error is shown, and
                    ' the function returns the Integer default 0.
                    Return DT.Rows.Count

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Same administrator-only grid as for dictionaries, but over D_TIPOS_OPERACION ordered
            ''' by code. It also requires a restart because z_DT_TiposOperacion stays loaded.
            ''' </summary>
            Shared Function PantallaDefinir() As Boolean
                Try

                    If _ST.Core.Sistema.EsAdministrador Then

                        Dim PermiteCambios As Boolean = True

                        Dim Sel As String = "SELECT * FROM D_TIPOS_OPERACION ORDER BY TIPOP"

                        Dim Pantalla As New SW.FGrDatos
                        Pantalla.MostrarLista(_ST.Core.dbComunes, Sel, "Tipos de operación", , PermiteCambios)

                        MsgBox("Debe reiniciar el programa para actualizar los datos")

                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Shows the distinct code/description list for purchases or sales. It returns the
            ''' screen's result, or "" when the list cannot be built or an error occurs.
            ''' </summary>
            Shared Function Seleccionar(EsCompra As Boolean, Optional Multiseleccion As Boolean = False) As String
                Try
                    Dim DT As DataTable

                    DT = DimeDataTable_CodigoDescripcion(EsCompra)
                    If IsNothing(DT) Then Return ""

                    Using DV As New DataView(DT)
                        Seleccionar = SW.__DB.__WPantalla_Seleccion(DV, "Seleccione tipo de operación", , , Multiseleccion, 1)
                    End Using


                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            Shared Function DimeValorCampo(TipoOperacion As String, Campo As String) As String
                Try
                    Dim DT As DataTable

                    ' An empty code or column name returns "" without touching the database.
                    If TipoOperacion = "" Or Campo = "" Then Return ""

                    DT = DimeDataTable()
                    If IsNothing(DT) Then Return ""

                    Using DV As New DataView(DT)
                        ' Filters the full table, not the purchase or sale subset, so a code
                        ' matches whichever R_S it has.
                        DV.RowFilter = "TIPOP=" & _ST.Core.dbComunes.SQL.PonComillas(TipoOperacion)
                        If DV.Count > 0 Then
                            ' The first matching row wins if codes repeat. A DBNull value becomes
                            ' "" through ToString, and a missing column throws and is reported
                            ' with the code and column.
                            DimeValorCampo = DV.Item(0).Item(Campo).ToString
                        Else
                            DimeValorCampo = ""
                        End If
                    End Using

                Catch ex As Exception

                    SW.Util.MostrarError(ex, "Tipo operación:" & TipoOperacion & vbCrLf & "Campo:" & Campo)
                    Return ""
                End Try

            End Function

            ''' <summary>
            ''' Description of an operation type, or "" when the code is empty or not found.
            ''' </summary>
            Shared Function DimeNombre(TipoOperacion As String) As String
                Return DimeValorCampo(TipoOperacion, "DESCRIPCION")
            End Function

        End Class

        Public Class Usuarios
            ''' <summary>
            ''' User table, loaded once by DimeDataTable and reused for later lookups.
            ''' </summary>
            Public Shared z_DT_Usuarios As DataTable


            Shared Function DimeNombre(Usuario As String) As String
                ' Looks up the DESCRIPCION column of the user's row, or returns "" when the user
                ' is empty or not found.
                Return DimeValorCampo(Usuario, "DESCRIPCION")
            End Function

            Shared Function DimeDataTable() As DataTable
                Try
                    If IsNothing(z_DT_Usuarios) Then
                        Dim Orden As String

                        Orden = "SELECT * FROM S_Usuarios"
                        z_DT_Usuarios = _ST.Core.dbComunes.DataTable(Orden)
                    End If
                    DimeDataTable = z_DT_Usuarios
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Works like TiposOperacion.DimeValorCampo, but matches on the Usuario column of
            ''' S_Usuarios. An empty argument, a missing row or an error all yield "".
            ''' </summary>
            Shared Function DimeValorCampo(Usuario As String, Campo As String) As String
                Try
                    Dim DT As DataTable

                    If Usuario = "" Or Campo = "" Then Return ""

                    DT = DimeDataTable()
                    If IsNothing(DT) Then Return ""

                    Using DV As New DataView(DT)
                        ' Only the first matching row is read if the same user appears more than
                        ' once.
                        DV.RowFilter = "Usuario=" & _ST.Core.dbComunes.SQL.PonComillas(Usuario)
                        If DV.Count > 0 Then
                            DimeValorCampo = DV.Item(0).Item(Campo).ToString
                        Else
                            DimeValorCampo = ""
                        End If
                    End Using

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "Usuario:" & Usuario & vbCrLf & "Campo:" & Campo)
                    Return ""
                End Try

            End Function


        End Class

    End Class


End Namespace
