' Manages the shared user-administration tables in a tabbed form: users, profiles, accesses,
' workstations and network points, each listed in its own DevExpress grid. The tab index drives
' everything: RellenaLv picks the query and the toolbar buttons to show, and DimeCampoTablaClave
' maps the tab to a table, key columns and key values from the grid's current row. The delete,
' edit, new, password, access-code and remote-desktop handlers all start from that mapping. The
' grid managers are created in Load, filled on every tab change or refresh, and emptied on
' closing.
Imports SW.Util
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Namespace LorvaRa
Public Class FUsuarios


    Private Sub TSB_Cerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CerrarMenuItem.Click, TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_Lista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RehacerListaMenuItem.Click, TSB_Lista.Click
        RellenaLv()
    End Sub

    ''' <summary>
    ''' Refreshes only the grid on the selected tab. The extra buttons are hidden first and then
    ''' re-shown for their own tab: password and access code on tab 0, VNC on tab 3. An index
    ''' outside 0 to 4, or an exception, leaves the default return of False.
    ''' </summary>
    Private Function RellenaLv() As Boolean
        Try
            TSB_Password.Visible = False
            TSB_CodigoAcceso.Visible = False
            TSB_VNC.Visible = False
            Select Case TabC.SelectedIndex
                Case 0
                    TSB_Password.Visible = True
                    TSB_CodigoAcceso.Visible = True
                    ' Only the users tab returns here with the password and access-code buttons
                    ' left visible.
                    Return RellenaUsuarios()
                Case 1
                    Return RellenaPerfiles()
                Case 2
                    Return RellenaAccesos()
                Case 3
                    TSB_VNC.Visible = True
                    Return RellenaPuestos()
                Case 4
                    Return RellenaPuntosRed()
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Grid manager for the users tab, created in FUsuarios_Load; every Rellena*, Copiar, Imprimir
    ''' and closing call depends on Load having set it.
    ''' </summary>
    Private _StrGridUsuarios As DorraLor.XtraGridManager
    ''' <summary>
    ''' Lists users from S_Usuarios, qualified with the shared database name. Usuario is the first
    ''' column because DimeCampoTablaClave reads the key from column 0 of the current row. Both
    ''' branches return True; focus moves to the grid only when filling succeeds, and an exception
    ''' yields False.
    ''' </summary>
    Private Function RellenaUsuarios() As Boolean
        Try
            Dim sql As String = "SELECT Usuario,Perfil,Descripcion,Mostrar FROM " & _ST.DbComunes.Info.Database & "..S_Usuarios ORDER BY Usuario"

            If _StrGridUsuarios.RellenaLista(sql) Then
                Me.GridListaUsuarios.Focus()
                Return True
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private _StrGridPerfiles As DorraLor.XtraGridManager
    ''' <summary>
    ''' Lists profiles with Perfil first, since column 0 of the current row becomes the key for edit
    ''' and delete.
    ''' </summary>
    Private Function RellenaPerfiles() As Boolean
        Try
            Dim sql As String = "SELECT Perfil,Descripcion FROM " & _ST.DbComunes.Info.Database & "..S_Perfiles ORDER BY Perfil"

            If _StrGridPerfiles.RellenaLista(sql) Then
                Me.GridListaPerfiles.Focus()
                Return True
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private _StrGridPuestos As DorraLor.XtraGridManager
    ''' <summary>
    ''' Lists every column of S_Puestos. The first column is read as the Puesto key by
    ''' DimeCampoTablaClave, and DimeEquipo later reads EQUIPO, IP and VncPassword from the same
    ''' table.
    ''' </summary>
    Private Function RellenaPuestos() As Boolean
        Try
            Dim sql As String = "SELECT * FROM " & _ST.DbComunes.Info.Database & "..S_Puestos ORDER BY Puesto"
            If _StrGridPuestos.RellenaLista(sql) Then
                Me.GridListaPuestos.Focus()
                Return True
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private _StrGridPuntosRed As DorraLor.XtraGridManager
    ''' <summary>
    ''' Lists network points. As with the other tabs, column 0 of the current row is taken as the
    ''' Codigo key.
    ''' </summary>
    Private Function RellenaPuntosRed() As Boolean
        Try
            Dim sql As String = "SELECT * FROM " & _ST.DbComunes.Info.Database & "..S_PuntosRed ORDER BY Codigo"
            If _StrGridPuntosRed.RellenaLista(sql) Then
                Me.GridListaPuntosRed.Focus()
                Return True
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private _StrGridAccesos As DorraLor.XtraGridManager
    ''' <summary>
    ''' Lists access rows ordered by user and company. DimeCampoTablaClave takes columns 0 and 1 of
    ''' the current row as the Usuario and Empresa keys, so this is the only tab with a two-part
    ''' key.
    ''' </summary>
    Private Function RellenaAccesos() As Boolean
        Try
            Dim sql As String = "SELECT * FROM " & _ST.DbComunes.Info.Database & "..S_Acceso ORDER BY Usuario,Empresa"
            If _StrGridAccesos.RellenaLista(sql) Then
                Me.GridListaAcceso.Focus()
                Return True
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Deletes the current row of the selected tab after confirmation. Key values have single
    ''' quotes doubled before being placed in the WHERE text. With no current row, the keys stay
    ''' empty and the condition compares against an empty string.
    ''' </summary>
    Private Sub TSB_Borrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Borrar.Click, BorrarToolStripMenuItem.Click
        Try
            Dim Clave1 As String = "", Clave2 As String = "", Tabla As String = ""
            Dim Campo1 As String = "", Campo2 As String = ""

            If DimeCampoTablaClave(Campo1, Campo2, Tabla, Clave1, Clave2) = False Then Exit Sub

            Dim sql As String = "DELETE FROM " & Tabla & " WHERE " & Campo1 & "='" & Clave1.Replace("'", "''") & "'"
            ' Only the accesses tab sets Campo2, adding the Empresa condition. For example, user
            ' ANA and company 01 give WHERE Usuario='ANA' AND Empresa='01'.
            If Campo2 <> "" Then sql += " AND " & Campo2 & "='" & Clave2.Replace("'", "''") & "'"

            ' The prompt joins both keys with no separator, so ANA and 01 show as ANA01.
            If MsgBox("¿DESEA BORRAR EL ELEMENTO: " & Clave1 & Clave2 & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim Res As Integer = _ST.Core.dbComunes.EjecutarSql(sql, False)
                ' Any count other than one (zero, or several) is reported together with the SQL
                ' that ran, instead of the plain OK message.
                If Res = 1 Then
                    DarMensaje("OK")
                Else
                    MsgBox("SE BORRARON " & Res & " REGISTROS" & vbCrLf & sql)
                End If
                RellenaLv()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the selected rows of the active tab's grid, or Nothing when the index is outside 0
    ''' to 4.
    ''' </summary>
    Private Function Seleccion() As DataTable
        Select Case Me.TabC.SelectedIndex
            Case 0
                Return Me._StrGridUsuarios.Seleccion
            Case 1
                Return Me._StrGridPerfiles.Seleccion
            Case 2
                Return Me._StrGridAccesos.Seleccion
            Case 3
                Return Me._StrGridPuestos.Seleccion
            Case 4
                Return Me._StrGridPuntosRed.Seleccion
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the focused row of the active tab's grid. DimeCampoTablaClave reads its keys from
    ''' this row.
    ''' </summary>
    Private Function Actual() As DataRow
        Select Case Me.TabC.SelectedIndex
            Case 0
                Return Me._StrGridUsuarios.FilaActual
            Case 1
                Return Me._StrGridPerfiles.FilaActual
            Case 2
                Return Me._StrGridAccesos.FilaActual
            Case 3
                Return Me._StrGridPuestos.FilaActual
            Case 4
                Return Me._StrGridPuntosRed.FilaActual
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Central mapping from tab index to table name, key column names and key values. Every action
    ''' handler relies on it. The outputs are reset first so stale values from a caller never leak
    ''' through. It returns False only for an index outside 0 to 4 or on an exception. Table names
    ''' here are unqualified, unlike the listing queries.
    ''' </summary>
    Private Function DimeCampoTablaClave(ByRef Campo1 As String, ByRef Campo2 As String, ByRef Tabla As String, ByRef Clave1 As String, ByRef Clave2 As String) As Boolean
        Try
            Campo1 = "" : Campo2 = "" : Clave1 = "" : Clave2 = ""
            Dim f As DataRow = Me.Actual
            Select Case Me.TabC.SelectedIndex
                Case 0
                    Tabla = "S_Usuarios"
                    Campo1 = "Usuario"
                    If f IsNot Nothing Then Clave1 = f(0).ToString
                Case 1
                    Tabla = "S_Perfiles"
                    Campo1 = "Perfil"
                    If f IsNot Nothing Then Clave1 = f(0).ToString
                Case 2
                    Tabla = "S_Acceso"
                    Campo1 = "Usuario"
                    Campo2 = "Empresa"
                    ' A missing current row leaves both keys empty but still returns True, so
                    ' callers go on with empty keys.
                    If f IsNot Nothing Then
                        Clave1 = f(0).ToString
                        Clave2 = f(1).ToString
                    End If
                Case 3
                    Tabla = "S_Puestos"
                    Campo1 = "Puesto"
                    If f IsNot Nothing Then Clave1 = f(0).ToString
                Case 4
                    Tabla = "S_PuntosRed"
                    Campo1 = "Codigo"
                    If f IsNot Nothing Then Clave1 = f(0).ToString
                Case Else
                    Return False
            End Select
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Reads the host and VNC password of the current row for the remote-desktop button. The host
    ''' is EQUIPO, or IP when EQUIPO is null. The password is returned through the ByRef parameter
    ''' and the host as the result. When no row matches, it returns an empty host and leaves pass
    ''' unchanged.
    ''' </summary>
    Private Function DimeEquipo(ByRef pass As String) As String
        Try
            Dim Clave1 As String = "", Clave2 As String = "", Tabla As String = ""
            Dim Campo1 As String = "", Campo2 As String = ""
            If DimeCampoTablaClave(Campo1, Campo2, Tabla, Clave1, Clave2) Then
                ' These columns belong to the workstation table. The VNC button that calls this is
                ' only visible on tab 3.
                Dim Campos1 As String = "COALESCE(EQUIPO,IP),VncPassword"
                Dim sql = "SELECT " & Campos1 & " FROM " & Tabla & " WHERE "
                Dim w As String = Campo1 & "='" & Clave1.Replace("'", "''") & "'"
                If Campo2 <> "" Then w += " AND " & Campo2 & "='" & Clave2.Replace("'", "''") & "'"
                sql += w
                Dim dr = _ST.Core.dbComunes.DimeValorCampos(sql)
                If dr Is Nothing Then Return ""
                pass = dr(1).ToString
                Return dr(0).ToString
            End If
            Return ""
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Opens the editor for the current row. Profiles go to their own edit screen and return early.
    ''' Other tables use the generic record editor with the WHERE condition built from the key.
    ''' </summary>
    Private Sub TSB_Editar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Editar.Click, EditarToolStripMenuItem.Click
        Try
            Dim Clave1 As String = "", Clave2 As String = "", Tabla As String = ""
            Dim Campo1 As String = "", Campo2 As String = ""

            If DimeCampoTablaClave(Campo1, Campo2, Tabla, Clave1, Clave2) Then
                Select Case Tabla
                    Case "S_Perfiles"
                        _ST.Seguridad.Perfil.PantallaEditar(Clave1)
                        RellenaLv()
                        Exit Sub
                End Select

                Dim Campos2 As String = "*"
                ' For users, the column list comes from the shared database helper with Password,
                ' Pin and EmailSmtpPassword passed in, rather than using *.
                If Tabla = "S_Usuarios" Then Campos2 = _ST.Core.dbComunes.Info.DimeCamposTablaSepComas("S_Usuarios", "Password,Pin,EmailSmtpPassword")

                Dim sql As String = "SELECT " & Campos2 & " FROM " & Tabla & " WHERE "
                Dim w As String = Campo1 & "='" & Clave1.Replace("'", "''") & "'"
                If Campo2 <> "" Then w += " AND " & Campo2 & "='" & Clave2.Replace("'", "''") & "'"
                ' The dialog name is the table name without its prefix; for example, S_Puestos
                ' becomes Puestos.
                Dim Nombre = Tabla.Replace("S_", "")
                _Sesion.StrConf.EditarRegistro(Nombre, Nombre, Campos2, Tabla, w)
                RellenaLv()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Creates a record in the active table. Profiles use their own new-profile screen. Other
    ''' tables pass the generic editor a SELECT built on the current row's key.
    ''' </summary>
    Private Sub TSB_Nuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Nuevo.Click, NuevoToolStripMenuItem.Click
        Try
            Dim Clave1 As String = "", Clave2 As String = "", Tabla As String = ""
            Dim Campo1 As String = "", Campo2 As String = ""

            If DimeCampoTablaClave(Campo1, Campo2, Tabla, Clave1, Clave2) Then
                Select Case Tabla
                    Case "S_Perfiles"
                        _ST.Seguridad.Perfil.PantallaNuevo("")
                        RellenaLv()
                        Exit Sub
                End Select

                Dim sql As String = "SELECT * FROM " & Tabla & " WHERE " & Campo1 & "='" & Clave1.Replace("'", "''") & "'"
                If Campo2 <> "" Then sql += " AND " & Campo2 & "='" & Clave2.Replace("'", "''") & "'"
                Dim f As New SW.FEdRegistro
                f.NuevoRegistro(_ST.Core.dbComunes, sql, "Nuevo registro", Nothing)
                RellenaLv()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the active tab's grid through its manager. Both flags are passed as False for every
    ''' tab.
    ''' </summary>
    Private Sub TSB_Copiar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Copiar.Click, CopiarListaMenuItem.Click
        Try
            Select Case Me.TabC.SelectedIndex
                Case 0
                    Me._StrGridUsuarios.Copiar(False, False)
                Case 1
                    Me._StrGridPerfiles.Copiar(False, False)
                Case 2
                    Me._StrGridAccesos.Copiar(False, False)
                Case 3
                    Me._StrGridPuestos.Copiar(False, False)
                Case 4
                    Me._StrGridPuntosRed.Copiar(False, False)
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Every tab change reloads that tab's grid and resets which extra toolbar buttons are visible.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabC.SelectedIndexChanged
        RellenaLv()
    End Sub

    ''' <summary>
    ''' Empties all five grids as the form closes. Exceptions are swallowed so closing goes on,
    ''' including when Load failed before the managers were created.
    ''' </summary>
    Private Sub FUsuarios_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me._StrGridUsuarios.VaciarLista()
            Me._StrGridPerfiles.VaciarLista()
            Me._StrGridAccesos.VaciarLista()
            Me._StrGridPuestos.VaciarLista()
            Me._StrGridPuntosRed.VaciarLista()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each grid manager must exist before RellenaLv runs, because the fill functions call
    ''' RellenaLista on it. Each manager gets its own layout key, such as StrT_Usuarios. Each is
    ''' prepared with the same flags before the first fill of the selected tab.
    ''' </summary>
    Private Sub FUsuarios_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me._StrGridUsuarios = New DorraLor.XtraGridManager(Me.GridListaUsuarios, _ST.Core.dbComunes, "StrT_Usuarios", "", "")
            Me._StrGridPerfiles = New DorraLor.XtraGridManager(Me.GridListaPerfiles, _ST.Core.dbComunes, "StrT_Perfiles", "", "")
            Me._StrGridAccesos = New DorraLor.XtraGridManager(Me.GridListaAcceso, _ST.Core.dbComunes, "StrT_Accesos", "", "")
            Me._StrGridPuestos = New DorraLor.XtraGridManager(Me.GridListaPuestos, _ST.Core.dbComunes, "StrT_Puestos", "", "")
            Me._StrGridPuntosRed = New DorraLor.XtraGridManager(Me.GridListaPuntosRed, _ST.Core.dbComunes, "StrT_PuntosRed", "", "")

            StrTrazabilidad.StrT.Utilidades.Grid.PrepararParaLista(Me._StrGridUsuarios, True, True, True, False)
            StrTrazabilidad.StrT.Utilidades.Grid.PrepararParaLista(Me._StrGridPerfiles, True, True, True, False)
            StrTrazabilidad.StrT.Utilidades.Grid.PrepararParaLista(Me._StrGridAccesos, True, True, True, False)
            StrTrazabilidad.StrT.Utilidades.Grid.PrepararParaLista(Me._StrGridPuestos, True, True, True, False)
            StrTrazabilidad.StrT.Utilidades.Grid.PrepararParaLista(Me._StrGridPuntosRed, True, True, True, False)

            RellenaLv()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the active grid with a title per tab. Unlike the other handlers, this one has no Try
    ''' block, so errors propagate.
    ''' </summary>
    Private Sub TSB_Imprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Imprimir.Click, ImprimirListaMenuItem.Click
        Select Case Me.TabC.SelectedIndex
            Case 0
                Me._StrGridUsuarios.Imprimir(True, "USUARIOS")
            Case 1
                Me._StrGridPerfiles.Imprimir(True, "PERFILES")
            Case 2
                Me._StrGridAccesos.Imprimir(True, "ACCESOS")
            Case 3
                Me._StrGridPuestos.Imprimir(True, "PUESTOS")
            Case 4
                Me._StrGridPuntosRed.Imprimir(True, "PUNTOS DE RED")
        End Select
    End Sub

    ''' <summary>
    ''' Opens the password reset screen for the selected user. hayErr holds True, so the first
    ''' branch runs when the current user's Administrador value is True. Any other user may only
    ''' reset their own password, checked against _ST.Usuario.
    ''' </summary>
    Private Sub TSB_Password_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Password.Click
        Dim hayErr As Boolean = True
        Try
            Dim Clave1 As String = "", Clave2 As String = "", Tabla As String = ""
            Dim Campo1 As String = "", Campo2 As String = ""

            If DimeCampoTablaClave(Campo1, Campo2, Tabla, Clave1, Clave2) Then
                Select Case Tabla
                    ' DimeCampoTablaClave returns the unqualified S_Usuarios, so the second label
                    ' is the one that matches.
                    Case _ST.DbComunes.Info.Database + "..S_Usuarios", "S_Usuarios"
                        If _ST.Identificacion.Usuario.Administrador = hayErr Then

                        Else
                            Select Case Clave1
                                Case _ST.Usuario

                                Case Else
                                    MsgBox("Sólo el usuario 'STR' puede cambiar las claves de otros usuarios")
                                    Exit Sub
                            End Select
                        End If
                        '--------------------------
                        '   CAMBIO CONTRASEÑA
                        '--------------------------
                        _ST.Core.Identificacion.WinPantallaRestaurarPasswordLocal(Clave1, 0)
                End Select
                '--------------------------
                '   FIN CAMBIO CONTRASEÑA
                '--------------------------
                RellenaLv()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the quick-access code of the selected user as the default text of an InputBox, so it
    ''' can be read or copied. STR and SYSTEM are refused before any code is requested.
    ''' </summary>
    Private Sub TSB_CodigoAcceso_Click(sender As Object, e As EventArgs) Handles TSB_CodigoAcceso.Click
        Try
            Dim Clave1 As String = "", Clave2 As String = "", Tabla As String = ""
            Dim Campo1 As String = "", Campo2 As String = ""

            If DimeCampoTablaClave(Campo1, Campo2, Tabla, Clave1, Clave2) Then
                Select Case Tabla
                    Case _ST.DbComunes.Info.Database + "..S_Usuarios", "S_Usuarios"
                        Select Case Clave1
                            Case "STR", "SYSTEM"
                                MsgBox("No se puede obtener el código de acceso rápido para el usuario STR")
                                Exit Sub
                        End Select
                        InputBox("Clave de acceso del usuario " + Clave1, , _ST.Core.CodigoAccesoRapido(Clave1))
                End Select
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the departments master screen owned by this form's parent form.
    ''' </summary>
    Private Sub TSB_Departamentos_Click(sender As Object, e As EventArgs) Handles TSB_Departamentos.Click
        Try
            _ST.Core.Sistema.Departamentos.WinPantallaMaestro(Me.ParentForm, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a remote desktop session to the selected workstation. The host and password read by
    ''' DimeEquipo prefill two prompts the user can edit, and cancelling either prompt stops before
    ''' the session object is created.
    ''' </summary>
    Private Sub TSB_VNC_Click(sender As Object, e As EventArgs) Handles TSB_VNC.Click
        Try
            Dim pass = ""
            Dim host = DimeEquipo(pass)
            If Not StrInputBox("Host:", host, False, False, "", False, False, False, False) Then Exit Sub
            ' This prompt differs from the host prompt by passing True in the sixth and ninth
            ' arguments.
            If Not StrInputBox("Password:", pass, False, False, "", True, False, False, True) Then Exit Sub
            Dim f As New StrVNC.__EscritorioRemoto(host, pass, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
