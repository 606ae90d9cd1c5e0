' Gives the MatV classification module its screen launchers and the lookups behind them. It has
' permission-gated openers for the operator and admin forms, fill routines for the age and
' internal-classification combos, and queries that turn an animal's age or weight into an age band
' or a price. Every query runs on the shared Sesion.Db connection and is built by string
' concatenation, with text values wrapped by PonComillas. Errors are caught, shown through
' SW.Util.MostrarError and swallowed, so callers see only the default result: False, an empty
' string or 0. The admin editors and deletions are independent of one another and need no call
' order.
Imports StrExtensiones
Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class MatV

#Region "Clasificación"

        Partial Public Class Clasificacion

            ''' <summary>
            ''' Opens the admin definition form when the user holds Matanza_V_Admin. With no parent
            ''' it runs as a maximized modal dialog. With a parent it becomes a maximized MDI child,
            ''' but only when SW.Form.MDI.EstaCargado reports nothing under this tag. Returns True
            ''' whenever permission was granted, even if no new window appeared. Without permission,
            ''' or on an exception, the function falls through and returns the Boolean default,
            ''' False.
            ''' </summary>
            Public Shared Function PantallaDefinicion(ByRef VentanaPadre As Windows.Forms.Form) As Boolean
                Try
                    If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                        If VentanaPadre Is Nothing Then
                            Dim FCliente As New FMatVClasificacionEvdebex
                            FCliente.WindowState = FormWindowState.Maximized
                            FCliente.ShowDialog()
                        Else
                            ' The same string is both the lookup key given to EstaCargado and the
                            ' Tag stored on the new form, so the two must stay identical for the
                            ' check to find a form opened earlier.
                            Dim Tag As String = "MatVClasificacionEvdebex"

                            If Not SW.Form.MDI.EstaCargado(VentanaPadre, Tag, True) Then
                                Dim Pant As New FMatVClasificacionEvdebex
                                Pant.WindowState = FormWindowState.Maximized
                                Pant.Tag = Tag
                                Pant.MdiParent = VentanaPadre
                                Pant.Show()
                            End If
                        End If

                        Return True
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Operator counterpart of PantallaDefinicion, with the same modal-or-MDI logic and
            ''' return values. It is gated by Matanza_V_Op_Clasificacion, opens FMatVClasificacion
            ''' under its own tag, and the parent may be omitted to get the modal dialog.
            ''' </summary>
            Public Shared Function PantallaClasificacion(Optional ByRef VentanaPadre As Windows.Forms.Form = Nothing) As Boolean
                Try
                    If ST.Core.Permisos.TienePermisos("Matanza_V_Op_Clasificacion", True) Then
                        If VentanaPadre Is Nothing Then
                            Dim FCliente As New FMatVClasificacion
                            FCliente.WindowState = FormWindowState.Maximized
                            FCliente.ShowDialog()
                        Else
                            Dim Tag As String = "MatVClasificacion"

                            If Not SW.Form.MDI.EstaCargado(VentanaPadre, Tag, True) Then
                                Dim Pant As New FMatVClasificacion
                                Pant.WindowState = FormWindowState.Maximized
                                Pant.Tag = Tag
                                Pant.MdiParent = VentanaPadre
                                Pant.Show()
                            End If
                        End If

                        Return True
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Lookups over MV_ClasifEdad, whose rows are age bands of a classification type
            ''' addressed by Tipo and Linea, optionally limited to a country and a sex.
            ''' </summary>
            Public Class Edad

                Public Shared Function RellenarCombo(CoEdad As System.Windows.Forms.ComboBox, TipoClasificacion As String, pais As String) As Boolean
                    Try
                        Dim ODB As SL.__DB = Sesion.Db

                        Dim SQL As String = "SELECT cast(Linea as VARCHAR)+'-'+Codigo FROM MV_ClasifEdad WHERE Tipo=" & ODB.SQL.PonComillas(TipoClasificacion)

                        ' An empty pais applies no country filter, so bands of every country are
                        ' listed. A given country keeps its own bands plus the generic ones that
                        ' have no country.
                        If pais <> "" Then SQL &= " AND (Pais IS NULL OR Pais=" & ODB.SQL.PonComillas(pais) & ")"

                        ' Within one line, Pais DESC places a country-specific row ahead of the
                        ' generic row whose Pais is NULL, since NULL sorts lowest as SQL Server
                        ' does.
                        SQL &= " ORDER BY Linea,Pais DESC"

                        Return Sesion.Db.Combo_Rellenar(SQL, CoEdad, 15, True)

                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Shortcut for the band's Nombre column, with the same empty-string results as
                ''' DimeValorCampo.
                ''' </summary>
                Public Shared Function DimeNombre(Tipo As String, Linea As Integer) As String
                    Return DimeValorCampo(Tipo, Linea, "Nombre")
                End Function

                ''' <summary>
                ''' Returns one column of the band addressed by Tipo and Linea, as text. Campo is
                ''' inserted into the SELECT unquoted, so it must be a real column name of
                ''' MV_ClasifEdad. Yields an empty string when no row matches, when the value is
                ''' NULL (DBNull converts to an empty string) or after an error.
                ''' </summary>
                Public Shared Function DimeValorCampo(Tipo As String, Linea As Integer, Campo As String) As String
                    Try
                        Dim ODB As SL.__DB = Sesion.Db

                        Dim SQL As String = "SELECT " & Campo & " FROM MV_ClasifEdad"
                        SQL &= " WHERE Tipo=" & ODB.SQL.PonComillas(Tipo)
                        SQL &= " AND Linea=" & Linea.ToString

                        Dim V() As Object = ODB.DimeValorCampos(SQL)
                        If V Is Nothing Then
                            Return ""
                        Else
                            Return V(0).ToString
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return ""
                    End Try
                End Function

                ''' <summary>
                ''' Finds the age band an animal falls into, returns its Linea and hands back the
                ''' band's Codigo. Rows with NULL Pais or Sexo act as wildcards. The band chosen is
                ''' the one with the lowest upper limit that still reaches the age. For example,
                ''' with limits of 12, 24 and 48 months and EdadMeses 18, both 24 and 48 qualify and
                ''' ORDER BY picks 24. Returns 0 (Nothing for Integer) when no band reaches the age
                ''' or an error occurs.
                ''' </summary>
                Public Shared Function DimeLinea(Tipo As String, Sexo As String, Pais As String, EdadMeses As Double, EdadDias As Integer, Optional ByRef Codigo As String = "") As Integer
                    Try
                        Dim ODB As SL.__DB = Sesion.Db
                        ' Cleared first so a failed lookup never leaves the caller's previous code
                        ' in place.
                        Codigo = ""

                        Dim SQL As String = "SELECT TOP 1 Linea,Codigo FROM MV_ClasifEdad "
                        SQL &= " WHERE Tipo=" & ODB.SQL.PonComillas(Tipo)
                        SQL &= " AND (Pais IS NULL OR Pais=" & ODB.SQL.PonComillas(Pais) & ")"
                        SQL &= " AND (Sexo IS NULL OR Sexo=" & ODB.SQL.PonComillas(Sexo) & ")"
                        ' A nonzero MatVClasifEdadMeses setting compares months (EdadMeses);
                        ' otherwise days (EdadDias) are used. The choice is made here, so callers
                        ' need to pass both ages.
                        If ST.Core.ParametroConfiguracion("MatVClasifEdadMeses").A_Integer Then
                            SQL &= " AND MesesHasta>=" & ODB.SQL.A_Numero(EdadMeses)
                            SQL &= " ORDER BY MesesHasta"
                        Else
                            SQL &= " AND DiasHasta>=" & ODB.SQL.A_Numero(EdadDias)
                            SQL &= " ORDER BY DiasHasta"
                        End If

                        ' V holds Linea at index 0 and Codigo at index 1, in SELECT order.
                        Dim V() As Object = ODB.DimeValorCampos(SQL)
                        If V IsNot Nothing Then
                            Codigo = V(1).ToString
                            Return ODB.A_Integer(V(0))
                        Else
                            Return Nothing
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return Nothing
                    End Try
                End Function

            End Class

            Partial Public Class Tipos

                ''' <summary>
                ''' Fills the combo with the internal classification codes of a type, in the table's
                ''' Orden sequence with Codigo breaking ties. Returns the Combo_Rellenar result, or
                ''' False after an error.
                ''' </summary>
                Public Shared Function RellenaComboClasificacionInterna(Combo As System.Windows.Forms.ComboBox, Tipo As String) As Boolean
                    Try
                        Dim ODB As SL.__DB = Sesion.Db

                        Dim SQL As String = "SELECT CODIGO FROM MV_ClasificacionInterna"
                        SQL &= " WHERE Tipo=" & ODB.SQL.PonComillas(Tipo)
                        SQL &= " ORDER BY Orden,Codigo"

                        Return Sesion.Db.Combo_Rellenar(SQL, Combo, 15, True)

                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Opens a data grid over the MV_Precios rows of one classification type, for
                ''' admins only. Tipo is trimmed first, so a value made only of spaces is rejected
                ''' like an empty one, with a message and a False result. Returns True once
                ''' MostrarLista has been called.
                ''' </summary>
                Public Shared Function PantallaEditarPrecios(Tipo As String) As Boolean
                    Try
                        If Not ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then Exit Function

                        Tipo = Tipo.Trim

                        If Tipo = "" Then
                            MsgBox("No se ha indicado el tipo de clasificación")
                            Exit Function
                        End If

                        Dim ODB As SL.__DB = Sesion.Db

                        ' Rows are sorted the way DimePrecio reads them: per classification and
                        ' Especial flag, by ascending PesoHasta.
                        Dim SQL As String = "SELECT * FROM MV_Precios WHERE Tipo=" & ODB.SQL.PonComillas(Tipo)
                        SQL &= " ORDER BY Tipo,Clasificacion,Especial,PesoHasta"

                        Dim Form As New SW.FGrDatos
                        Form.MostrarLista(Sesion.Db, SQL, "Definición de precios", False, False, False, False, False, Nothing)
                        Return True

                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Looks up the price for a classification and weight. Every + and - sign is
                ''' removed from the classification, so 'U+', 'U-' and 'U' share one price row.
                ''' Among rows matching the type, classification and Especial flag, the lowest
                ''' PesoHasta not below Peso wins. For example, with bands ending at 250, 300 and
                ''' 350 and Peso 280, the 300 band is used. The internal code and its name come back
                ''' through the ByRef arguments. With no matching row, or after an error, the result
                ''' is 0 and both ByRef arguments keep what the caller passed in.
                ''' </summary>
                Public Shared Function DimePrecio(Tipo As String, Clasificacion As String, Especial As Boolean, Peso As Double, Optional ByRef RespClasifInterna As String = "", Optional ByRef RespNombre As String = "") As Double
                    Try
                        Dim ODB As SL.__DB = Sesion.Db

                        'Quitar el + y -
                        Clasificacion = Clasificacion.Replace("+", "")
                        Clasificacion = Clasificacion.Replace("-", "")

                        Dim SQL As String = "SELECT TOP 1 P.Precio,P.ClasifInterna,C.Nombre"
                        SQL &= " FROM MV_Precios P"
                        ' The LEFT JOIN keeps the price even when its ClasifInterna has no row in
                        ' MV_ClasificacionInterna. The name then comes back NULL and becomes an
                        ' empty string.
                        SQL &= " LEFT JOIN MV_ClasificacionInterna C"
                        SQL &= " ON P.Tipo=C.Tipo AND P.ClasifInterna=C.Codigo"
                        SQL &= " WHERE P.Tipo=" & ODB.SQL.PonComillas(Tipo)
                        SQL &= " AND Clasificacion=" & ODB.SQL.PonComillas(Clasificacion)

                        ' CInt(True) is -1 in Visual Basic, so Math.Abs turns True into the
                        ' literal 1 and False into 0 for the Especial column.
                        SQL &= " AND Especial=" & Math.Abs(CInt(Especial)).ToString
                        SQL &= " AND PesoHasta>=" & ODB.SQL.A_Numero(Peso)
                        SQL &= " ORDER BY P.PesoHasta"

                        ' V holds Precio, ClasifInterna and Nombre at indexes 0, 1 and 2.
                        Dim V() As Object = ODB.DimeValorCampos(SQL)
                        If V Is Nothing Then Exit Function

                        RespClasifInterna = V(1).ToString
                        RespNombre = V(2).ToString

                        Return ODB.A_Double(V(0))

                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Opens an empty record editor on MV_Clasificacion for admins and returns the
                ''' NuevoRegistro result. Without permission, or after an error, it returns False.
                ''' </summary>
                Public Shared Function PantallaNuevaClasificacion(Tipo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            Dim SQL As String = "SELECT * FROM MV_Clasificacion"
                            Dim Form As New SW.FEdRegistro
                            Return Form.NuevoRegistro(Sesion.Db, SQL, "Nueva clasificación", Nothing)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same permission gate and results as PantallaNuevaClasificacion, with the new
                ''' record going to MV_ClasificacionInterna.
                ''' </summary>
                Public Shared Function PantallaNuevaClasificacionInterna(Tipo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            Dim SQL As String = "SELECT * FROM MV_ClasificacionInterna"
                            Dim Form As New SW.FEdRegistro
                            Return Form.NuevoRegistro(Sesion.Db, SQL, "Nueva clasificación interna", Nothing)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same pattern as the other new-record screens, adding a row to MV_ClasifGrasa.
                ''' </summary>
                Public Shared Function PantallaNuevoGrasa(Tipo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            Dim SQL As String = "SELECT * FROM MV_ClasifGrasa"
                            Dim Form As New SW.FEdRegistro
                            Return Form.NuevoRegistro(Sesion.Db, SQL, "Nueva clasificación grasa", Nothing)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same pattern as the other new-record screens, adding a row to MV_ClasifColor.
                ''' </summary>
                Public Shared Function PantallaNuevoColor(Tipo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            Dim SQL As String = "SELECT * FROM MV_ClasifColor"
                            Dim Form As New SW.FEdRegistro
                            Return Form.NuevoRegistro(Sesion.Db, SQL, "Nueva clasificación color", Nothing)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same pattern as the other new-record screens, adding an age band to
                ''' MV_ClasifEdad.
                ''' </summary>
                Public Shared Function PantallaNuevoEdad(Tipo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            Dim SQL As String = "SELECT * FROM MV_ClasifEdad"
                            Dim Form As New SW.FEdRegistro
                            Return Form.NuevoRegistro(Sesion.Db, SQL, "Nueva clasificación de edad", Nothing)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Opens the editor on the single MV_Clasificacion row keyed by Tipo and Codigo,
                ''' for admins, and returns the EditarRegistro result. An empty Tipo returns Nothing
                ''' before any query is built, which for Boolean is False.
                ''' </summary>
                Public Shared Function PantallaEditarClasificacion(Tipo As String, Codigo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            If Tipo = "" Then
                                Return Nothing
                            End If
                            Dim SQL As String = "SELECT * FROM MV_Clasificacion WHERE Tipo=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Codigo=" & Sesion.Db.SQL.PonComillas(Codigo)
                            Dim Form As New SW.FEdRegistro
                            Return Form.EditarRegistro(Sesion.Db, SQL, "Editar clasificación", Nothing)

                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same guard and return rules as PantallaEditarClasificacion, applied to the
                ''' MV_ClasificacionInterna row keyed by Tipo and Codigo.
                ''' </summary>
                Public Shared Function PantallaEditarClasificacionInterna(Tipo As String, Codigo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            If Tipo = "" Then
                                Return Nothing
                            End If

                            Dim SQL As String = "SELECT * FROM MV_ClasificacionInterna WHERE Tipo=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Codigo=" & Sesion.Db.SQL.PonComillas(Codigo)
                            Dim Form As New SW.FEdRegistro
                            Return Form.EditarRegistro(Sesion.Db, SQL, "Editar clasificación interna", Nothing)

                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same guard and return rules as PantallaEditarClasificacion, applied to the
                ''' MV_ClasifGrasa row keyed by Tipo and Codigo.
                ''' </summary>
                Public Shared Function PantallaEditarGrasa(Tipo As String, Codigo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            If Tipo = "" Then
                                Return Nothing
                            End If
                            Dim SQL As String = "SELECT * FROM MV_ClasifGrasa WHERE Tipo=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Codigo=" & Sesion.Db.SQL.PonComillas(Codigo)
                            Dim Form As New SW.FEdRegistro
                            Return Form.EditarRegistro(Sesion.Db, SQL, "Editar clasificación de grasas", Nothing)

                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same guard and return rules as PantallaEditarClasificacion, applied to the
                ''' MV_ClasifColor row keyed by Tipo and Codigo.
                ''' </summary>
                Public Shared Function PantallaEditarColor(Tipo As String, Codigo As String) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            If Tipo = "" Then
                                Return Nothing
                            End If
                            Dim SQL As String = "SELECT * FROM MV_ClasifColor WHERE Tipo=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Codigo=" & Sesion.Db.SQL.PonComillas(Codigo)
                            Dim Form As New SW.FEdRegistro
                            Return Form.EditarRegistro(Sesion.Db, SQL, "Editar clasificación de color", Nothing)

                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Age bands are keyed by Tipo and Linea rather than by a code, matching
                ''' DimeValorCampo. Otherwise the guard and return rules are those of the other
                ''' editors.
                ''' </summary>
                Public Shared Function PantallaEditarEdad(Tipo As String, Linea As Integer) As Boolean
                    Try
                        If ST.Core.Permisos.TienePermisos("Matanza_V_Admin", True) Then
                            If Tipo = "" Then
                                Return Nothing
                            End If
                            Dim SQL As String = "SELECT * FROM MV_ClasifEdad WHERE Tipo=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Linea=" & Linea.ToString
                            Dim Form As New SW.FEdRegistro
                            Return Form.EditarRegistro(Sesion.Db, SQL, "Editar clasificación de edad", Nothing)

                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Deletes one MV_Clasificacion row after two gates. The current user must be
                ''' SYSTEM or STR, though the message names only STR. The user must also answer Yes
                ''' to a confirmation showing 'Tipo.Codigo'. Returns True only when EjecutarSql
                ''' reports success; a refused user, a No answer, a failed statement or an exception
                ''' all give False.
                ''' </summary>
                Public Shared Function BorrarClasificacion(Tipo As String, Codigo As String) As Boolean
                    Try
                        Dim Usuario As String = ST.Usuario
                        If Usuario <> "SYSTEM" AndAlso Usuario <> "STR" Then
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                            Exit Function
                        End If

                        If MsgBox("¿Está seguro de que desea borrar la clasificación '" & Tipo & "." & Codigo & "'?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function

                        Dim SQL As String = "DELETE FROM MV_Clasificacion WHERE TIPO=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Codigo=" & Sesion.Db.SQL.PonComillas(Codigo)
                        If Sesion.Db.EjecutarSql(SQL, False) Then
                            Return True
                        Else
                            MsgBox("Error borrando")
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same user gate, confirmation and results as BorrarClasificacion, deleting the
                ''' keyed row from MV_ClasificacionInterna.
                ''' </summary>
                Public Shared Function BorrarClasificacionInterna(Tipo As String, Codigo As String) As Boolean
                    Try
                        Dim Usuario As String = ST.Usuario
                        If Usuario <> "SYSTEM" AndAlso Usuario <> "STR" Then
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                            Exit Function
                        End If

                        If MsgBox("¿Está seguro de que desea borrar la clasificación interna '" & Tipo & "." & Codigo & "'?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function

                        Dim SQL As String = "DELETE FROM MV_ClasificacionInterna WHERE TIPO=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Codigo=" & Sesion.Db.SQL.PonComillas(Codigo)
                        If Sesion.Db.EjecutarSql(SQL, False) Then
                            Return True
                        Else
                            MsgBox("Error borrando")
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Same user gate, confirmation and results as BorrarClasificacion, deleting the
                ''' keyed row from MV_ClasifGrasa.
                ''' </summary>
                Public Shared Function BorrarGrasa(Tipo As String, Codigo As String) As Boolean
                    Try
                        Dim Usuario As String = ST.Usuario
                        If Usuario <> "SYSTEM" AndAlso Usuario <> "STR" Then
                            MsgBox("Sólo el usuario STR puede realizar esta opción")
                            Exit Function
                        End If

                        If MsgBox("¿Está seguro de que desea borrar la clasificación de grasa '" & Tipo & "." & Codigo & "'?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function

                        Dim SQL As String = "DELETE FROM MV_ClasifGrasa WHERE TIPO=" & Sesion.Db.SQL.PonComillas(Tipo) & " AND Codigo=" & Sesion.Db.SQL.PonComillas(Codigo)
                        If Sesion.Db.EjecutarSql(SQL, False) Then
                            Return True
                        Else
                            MsgBox("Error borrando")
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

            End Class

        End Class

#End Region

    End Class


End Class
End Namespace
