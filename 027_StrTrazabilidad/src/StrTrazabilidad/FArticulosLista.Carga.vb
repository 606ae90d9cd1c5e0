' Backs the article list window: it loads settings and permissions, fills the family, type and
' article grids, manages pending article tasks, and runs bulk family and EAN-13 operations. Load
' builds the three grid managers and the filter combos. The first Activated marks the form loaded
' and calls RellenaLV, which fills the grids only once _FormularioCargado is set. Every activation
' also re-checks pending tasks, at most once per five minutes unless forced. On closing, missing
' EAN-13 codes may be generated before the grids are emptied and the window position is saved.
#Region " IMPORTS "

Imports System.Data.SqlClient
Imports System.Math
Imports SW.Datos.StrGrid
Imports SW.Datos.StrGrid.StrGrid

Imports DorraLor.XtraGridManager
Imports StrExtensiones

Imports CalriRia.__Core
Imports CalriRia.__Core.__Empresa
Imports CalriRia.__Core.__Empresa.__Articulo

Imports StrTrazabilidad.StrEnum
Imports StrTrazabilidad.StrT.Datos.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports StrTrazabilidad.StrT.Utilidades

#End Region


Namespace StrTrazabilidad
Partial Public Class FArticulosLista
    Inherits System.Windows.Forms.Form

#Region " COMPONENTES DEL DISEÑADOR "

#End Region


    ''' <summary>
    ''' On the first activation only, it selects the first tab and focuses the article box before
    ''' the lists are filled. The pending-task check runs on every activation and relies on its own
    ''' five-minute throttle.
    ''' </summary>
    Private Sub FArticulosLista_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If Not _FormularioCargado Then
                TabControl1.SelectedIndex = 0
                TArticulo.Focus()
                _FormularioCargado = True
                ' As FMain's child the window is activated before it loads, and the load's filters
                ' fill the lists; shown without a parent (INICIAR:ARTICULOS) it has loaded already.
                If _StrGrid IsNot Nothing Then RellenaLV()
            End If
            Me.ComprobarTareasPendientes()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Closing runs in a fixed order. Missing EANs are generated first, then the three grid
    ''' managers are emptied, then the position and the family checkbox state are saved. End then
    ''' stops the whole application when FinalizarAlCerrar is set.
    ''' </summary>
    Private Sub FArticulosLista_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim GenerarEan13 = Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("ArticEan13Generar")) <> 0
            If GenerarEan13 Then
                ' Any single article with a NULL COD_EAN returns a non-empty code and triggers
                ' generation. The generator still shows its permission message and prefix prompt,
                ' even though it is called with Nothing sender and args.
                Dim ArticuloSinEan = _Sesion.Db.DimeValorCampo("SELECT COD_ARTICULO FROM ARTICULOS WHERE COD_EAN IS NULL")
                If ArticuloSinEan <> "" Then
                    Me.GenerarCodigosEAN13MenuItem_Click(Nothing, Nothing)
                End If
            End If
            _StrGrid.VaciarLista()
            _StrGridFamilias.VaciarLista()
            _StrGridTipos.VaciarLista()
            SW.Form.Posicion.Guardar(Me, , , {ChVerFamilias}, {"Checked"}, {ChVerFamilias.Checked})
            If FinalizarAlCerrar Then End
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Runs the manual-activation article tasks, then counts what is still pending for the article
    ''' master and shows the count on BTareasPtes. The button is hidden when nothing is pending. No
    ''' path assigns the function's result, so it always returns False.
    ''' </summary>
    Private Function ComprobarTareasPendientes(Optional forzar As Boolean = False) As Boolean
        Try
            'Si ya se ha comprobado hace menos de 5 minutos, no lo volvemos a hacer.
            Dim minutosDesdeUltimaComprobacionTareas = Abs(DateDiff(DateInterval.Minute, Now, _fechaComprobacionTareasPtes))
            If Not forzar Then
                If minutosDesdeUltimaComprobacionTareas <= 5 Then
                    Exit Function
                End If
            End If
            ' The timestamp is set before the tasks run, so a task failure caught below still
            ' counts as a check for the next five minutes.
            _fechaComprobacionTareasPtes = Now

            _ST.Core.Empresa.Articulos.Tareas.EjecutarTareas(NorsaNia.__Tarea.Activaciones.Manual, True)
            Dim nRegCambios = _ST.Core.Empresa.Articulos.Tareas.NumeroTareasPendientes(NorsaNia.__Tarea.Activaciones.Manual, False, _ST.Core.Empresa.Articulos.NombreMaestro)

            If nRegCambios > 0 Then
                BTareasPtes.Text = nRegCambios.ToString & " tareas pendientes"
                BTareasPtes.Visible = True
            Else
                BTareasPtes.Text = "No hay tareas pendientes"
                BTareasPtes.Visible = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The grid managers are created here, so RellenaLV must not run before Load. Activated guards
    ''' against this by testing _StrGrid.
    ''' </summary>
    Private Sub FArticulosLista_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFamilia)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipo)

            _UsarDiaConsumoPref = Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("UsarDiaConsumoPref")) <> 0
            Dim CodExportArtic As String = _ST.Core.ParametroConfiguracion("CodExportArtic")

            ' These three profile permissions drive which new, edit and delete buttons and menu
            ' items are enabled below.
            _PermisosNuevo = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ARTICULOS_NUEVO")
            _PermisosEditar = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ARTICULOS_EDITAR")
            _PermisosBorrar = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ARTICULOS_BORRAR")

            StrT.Utilidades.Filtros.RellenaCombo(CoFiltroArticulos, StrT.Utilidades.Filtros.Tablas.Articulos)
            Dim ListadoArticulos = New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados,
                                                                                Me.CoLista,
                                                                                CalriRia.__Core.__Herramientas.__Listados.Tipos.Arti,
                                                                                Me.InformesMenuItem,
                                                                                AddressOf CorrigeSqlListado
                                                                               )
            _StrGridTipos = New DorraLor.XtraGridManager(GridTipos, _Sesion.Db, "TiposLista")
            _StrGridFamilias = New DorraLor.XtraGridManager(GridFamilias, _Sesion.Db, "FamiliasLista")
            _StrGrid = New DorraLor.XtraGridManager(GridArticulos, _Sesion.Db, "ArticulosLista")

            Me.BArticulosNuevo.Enabled = _PermisosNuevo
            Me.NuevoArticuloMenuItem.Enabled = _PermisosNuevo
            Me.NuevaFamiliaToolStripMenuItem.Enabled = _PermisosNuevo
            Me.BFNuevo.Enabled = _PermisosNuevo
            Me.BTNuevo.Enabled = _PermisosNuevo
            Me.CrearUnaFamiliaBasadaEnOtraMenu.Enabled = _PermisosNuevo
            Me.ClasifNuevoMenuItem.Enabled = _PermisosNuevo

            Me.BArticulosEditar.Enabled = _PermisosEditar
            Me.EditarArtículoActualToolStripMenuItem.Enabled = _PermisosEditar
            Me.BTEditar.Enabled = _PermisosEditar
            Me.ClasifEditarMenuItem.Enabled = _PermisosEditar

            Me.BArticulosBorrar.Enabled = _PermisosBorrar
            Me.BorrarArticuloMenuItem.Enabled = _PermisosBorrar
            Me.BorrarFamiliaActualToolStripMenuItem.Enabled = _PermisosBorrar
            Me.BFBorrar.Enabled = _PermisosBorrar
            Me.BTBorrar.Enabled = _PermisosBorrar
            Me.ClasifBorrarMenuItem.Enabled = _PermisosBorrar

            ' Full permissions require all three flags. Only this combined flag unlocks EAN-13
            ' generation.
            If (_PermisosNuevo And _PermisosEditar And _PermisosBorrar) Then
                _PermisosTotales = True
            Else
                _PermisosTotales = False
            End If

            Me.SelCambiarConsumoPrefMenuItem.Visible = _UsarDiaConsumoPref

            Me.CoBloqueo.Items.Add("Si")
            Me.CoBloqueo.Items.Add("No")
            Me.CoBloqueo.Items.Add("Todos")
            Me.CoBloqueo.SelectedIndex = 1 'por defecto todos los no bloqueados

            ' When the CodExportArtic parameter is set, a transfer runs on every load, before the
            ' type combo and tree are built.
            If CodExportArtic <> "" Then
                Dim FT As New FTraspasos
                FT.EjecutarTraspaso(CodExportArtic)
            End If

            Me.CoTipo.Items.Add("Todos")
            Me.CoTipo.Items.Add("Recepción")
            Me.CoTipo.Items.Add("Piezas")
            Me.CoTipo.Items.Add("M.P.Eti.Continuo")
            Me.CoTipo.Items.Add("Eti.Continuo")
            Me.CoTipo.Items.Add("Cajas")
            Me.CoTipo.Items.Add("Depósito")
            Me.CoTipo.Items.Add("Matanza")
            Me.CoTipo.Items.Add("Porcionado")
            Me.CoTipo.Items.Add("Mecalux")
            Me.CoTipo.SelectedIndex = 0

            ' The root node's Tag is an empty string. The "~" child gives the root something to
            ' expand before it is expanded.
            TV.Nodes.Add("Clasificación por códigos")
            TV.Nodes(0).Tag = ""
            TV.Nodes(0).Nodes.Add("~")
            TV.Nodes(0).Expand()

            SW.Form.Posicion.Recuperar(Me)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Multiplies the numeric column Campo by (1 + percent/100) for every article of the selected
    ''' family where that column is not NULL. For example, "10" gives factor 1.1 and "-5" gives
    ''' 0.95. A zero percent is reported as cancelled. Nothing happens when no family is selected.
    ''' The result is never assigned, so the function returns False.
    ''' </summary>
    Private Function IncrementarValorFamilia(Campo As String) As Boolean
        Try
            Dim Familia = StrTrazabilidad.StrT.Datos.Grid.Actual(_StrGridFamilias)
            If Familia <> "" Then
                Const msg As String = "Incremento en %"
                Dim sIncremento As String = ""
                If SW.Util.StrInputBox(msg, sIncremento, True) Then
                    Dim PIncr = Extensiones.A_Double(sIncremento)
                    Dim FIncr = 1 + PIncr / 100

                    Dim sql As String = "UPDATE ARTICULOS SET " & Campo & "=" & Campo & "*"
                    Select Case PIncr
                        Case 0
                            SW.Util.DarMensaje("Cancelado")
                            Exit Function
                        Case Else
                            ' The factor is formatted by the database helper, so the decimal
                            ' separator suits SQL rather than the user's locale.
                            sql &= _Sesion.Db.SQL.A_Numero(FIncr)
                            sql &= " WHERE FAMILIA='" & Replace(Familia, "'", "''") & "' AND " & Campo & " IS NOT NULL"
                    End Select
                    MsgBox(_Sesion.Db.EjecutarSql(sql) & " REGISTROS AFECTADOS")
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Copies a family to a new code with Familias.Clonar, then copies every article whose code
    ''' starts with the old family code and belongs to it. The new articles get the new prefix in
    ''' place of the old one. It returns True only when at least one article was inserted.
    ''' </summary>
    Private Function CrearFamiliaBasadaEnOtra() As Boolean
        Try
            Dim CodigoAntiguo = ""
            ' The grid's current family is used only on the first tab. Otherwise, or when nothing
            ' is selected, the user picks one from the selection window.
            If Me.TabControl1.SelectedIndex = 0 Then
                CodigoAntiguo = StrTrazabilidad.StrT.Datos.Grid.Actual(_StrGridFamilias)
            End If
            If CodigoAntiguo = "" Then
                CodigoAntiguo = _ST.Core.Empresa.Familias.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
            End If
            If CodigoAntiguo <> "" Then
                If MsgBox("¿Desea crear otra familia basada en: '" & CodigoAntiguo & "'", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim CodigoNuevo = Trim(InputBox("Código de la nueva familia:"))
                    If CodigoNuevo = "" Then Exit Function
                    If _ST.Core.Empresa.Familias.Existe(CodigoNuevo) Then
                        MsgBox("La familia " & CodigoNuevo & " ya existía. Operación cancelada.")
                        Return False
                    End If
                    Cursor.Current = Cursors.WaitCursor
                    Dim NReg As Integer
                    ' If Clonar returns Nothing, no articles are copied, NReg stays 0, and the
                    ' function falls through to False.
                    If _ST.Core.Empresa.Familias.Clonar(CodigoAntiguo, CodigoNuevo) IsNot Nothing Then
                        Dim Campos = _Sesion.Db.Info.DimeCamposTablaSepComas("ARTICULOS", "COD_ARTICULO,FAMILIA")
                        Dim Where = "COD_ARTICULO LIKE '" & Replace(CodigoAntiguo, "'", "''") & "%' AND FAMILIA='" & Replace(CodigoAntiguo, "'", "''") & "'"
                        ' The prefix is swapped by keeping the right-hand characters. For example,
                        ' old "AB" and article "AB001" give RIGHT("AB001", 5-2) = "001", so the
                        ' new code is "CD001" for family "CD". The INSERT has no column list, so
                        ' the table must have COD_ARTICULO and FAMILIA as its first two columns,
                        ' followed by the columns in Campos in table order.
                        Dim sqlInsert = "INSERT INTO ARTICULOS SELECT '" & Replace(CodigoNuevo, "'", "''") & "' " & _Sesion.Db.SQL.concat &
                            " RIGHT(COD_ARTICULO,LEN(COD_ARTICULO)-" & CodigoAntiguo.Length & ") AS COD_ARTICULO,'" & Replace(CodigoNuevo, "'", "''") & "' AS FAMILIA," &
                            Campos & " FROM ARTICULOS WHERE " & Where
                        NReg = _Sesion.Db.EjecutarSql(sqlInsert)
                    Else
                        MsgBox("Error clonando la familia")
                    End If
                    Me.Cursor = Cursors.Default
                    If NReg > 0 Then
                        MsgBox(NReg & " ARTICULOS GENERADOS")
                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Numbers every article without an EAN consecutively after the highest existing EAN that has
    ''' the same prefix. Each code is the prefix plus a zero-padded counter to 12 digits, followed
    ''' by a check digit.
    ''' </summary>
    Private Sub GenerarCodigosEAN13MenuItem_Click(sender As Object, e As EventArgs) Handles GenerarCodigosEAN13MenuItem.Click
        Try
            If Not _PermisosTotales Then MsgBox("NO TIENE PERMISOS") : Exit Sub
            Dim PfxEan = _ST.Core.ParametroConfiguracion("ArticEan13Prefijo")
            If SW.Util.StrInputBox("Este proceso generará todos los EAN13 de los artículos que no lo tengan." & vbNewLine & "Introduzca el prefijo de códigos EAN:" & vbNewLine & "(Parámetro: ArticEan13Prefijo)", PfxEan) Then
                If PfxEan = "" Then Exit Sub
                ' For example, the 5-digit prefix "84123" leaves 7 digits for the counter. A
                ' prefix longer than 12 characters makes the count negative, and the String
                ' constructor then throws, which the Catch below reports.
                Dim NCerosDespues As Integer = 12 - PfxEan.Length
                Dim CerosDespues As New String("0"c, NCerosDespues)

                Dim UltimoEan As Integer
                ' The highest EAN is taken by descending text order. Because every code with the
                ' prefix has the same 13-character length, this matches numeric order.
                Dim x = _Sesion.Db.DimeValorCampo("SELECT COD_EAN FROM ARTICULOS WHERE COD_EAN LIKE '" & Replace(PfxEan, "'", "''") & "%' ORDER BY COD_EAN DESC")
                If x <> "" Then
                    If Len(x) = 13 Then
                        x = x.Substring(PfxEan.Length) 'SI LA x ES "1234560012345" DEJAMOS "0012345"
                        x = x.Substring(0, x.Length - 1) 'QUITAMOS EL ULTIMO NUMERO QUE ES EL DIGITO VERIFICADOR. RESTANDO "001234"
                        UltimoEan = Extensiones.A_Integer(x)
                    Else
                        MsgBox("EL ULTIMO EAN GENERADO ES INCORRECTO: " & x)
                        Exit Sub
                    End If
                Else
                    UltimoEan = 0
                End If

                Dim sql = "SELECT COD_ARTICULO FROM ARTICULOS WHERE COD_EAN IS NULL"
                Dim tabla = _Sesion.Db.DataTable(sql)
                If tabla Is Nothing Then Exit Sub
                For Each dr As DataRow In tabla.Rows
                    Dim sEan As String
                    UltimoEan += 1
                    ' Continuing the example, a last counter of 41 becomes 42 and gives "84123" &
                    ' "0000042". The check digit is then appended to make 13 characters.
                    sEan = PfxEan & Format(UltimoEan, CerosDespues)
                    sEan &= SL.Datos.__CodigosBarras.__DigitoEan(sEan)
                    ' Each article is updated with its own statement, with no transaction. An
                    ' exception midway leaves the earlier articles with their new EANs.
                    _Sesion.Db.EjecutarSql("UPDATE ARTICULOS SET COD_EAN='" & Replace(sEan, "'", "''") & "' WHERE COD_ARTICULO='" & Replace(dr.Item(0).ToString, "'", "''") & "'")
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing until the first activation sets _FormularioCargado. Tab 0 refreshes families
    ''' and tab 1 refreshes types. The article grid is refreshed in every case, including other
    ''' tabs.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            If _FormularioCargado Then
                Select Case Me.TabControl1.SelectedIndex
                    Case 0
                        RellenaFamilias()
                    Case 1
                        RellenaTipos()
                End Select
                RellenaArticulos()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Function

End Class
End Namespace
