' Provides the maintenance actions of the article list form: editing, creating, deleting and
' cloning articles, families and product types, bulk field changes over the selected articles,
' read-only or editable listings opened in FGrDatos, and per-reference calls to the warehouse
' references service. Most actions follow one path: read the key of the current row from one of
' three grids (_StrGrid for articles, _StrGridFamilias, _StrGridTipos), hand it to a data object,
' and on success rebuild the view with RellenaLV, RellenaTipos or RellenaArticulos. The flags
' _PermisosNuevo, _PermisosBorrar, _PermisosEditar and _PermisosTotales gate many of the actions
' before any data call is made. Most handlers catch exceptions and pass them to Util.MostrarError,
' so a failure shows a message and leaves the form open.
Imports SW
Imports SW.Util

Namespace StrTrazabilidad
Partial Public Class FArticulosLista
    Inherits System.Windows.Forms.Form


#Region " ==== TIPOS de PRODUCTO ========================================================="
    ''' <summary>
    ''' Opens the edit screen for the product type whose key is current in _StrGridTipos and then
    ''' rebuilds only the types list through RellenaTipos; an empty key means no row is current, and
    ''' nothing happens.
    ''' </summary>
    Private Function EditarTipo() As Boolean 'Debe tener atributo _StrGrid que se crea al cargar
        Try
            Dim WhereRowId As String = StrT.Datos.Grid.Actual(_StrGridTipos)
            If WhereRowId <> "" Then
                ModGlobal._ST.Core.Empresa.ArticulosTipos.WinPantallaEditar(WhereRowId)
                RellenaTipos()
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function
    ''' <summary>
    ''' The button and its menu entry share this handler, so any change to how families are edited
    ''' belongs in EditarFamilia, not here.
    ''' </summary>
    Private Sub BFEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFEditar.Click, EditarFamiliaActualToolStripMenuItem.Click
        Me.EditarFamilia()
    End Sub
    ''' <summary>
    ''' Same pattern for articles: the button and the menu entry both route to EditarArticulo.
    ''' </summary>
    Private Sub BArticulosEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BArticulosEditar.Click, EditarArtículoActualToolStripMenuItem.Click
        Me.EditarArticulo()
    End Sub
    Private Sub BTEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTEditar.Click
        Me.EditarTipo()
    End Sub
    ''' <summary>
    ''' Selecting all the text on entry lets the user type a new search term straight over the
    ''' previous one.
    ''' </summary>
    Private Sub TArticulo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TArticulo.Enter
        Me.TArticulo.SelectAll()
    End Sub
    ''' <summary>
    ''' Pressing Enter in the article box rebuilds the list through RellenaLV; any exception raised
    ''' here is dropped without a message, unlike most other handlers.
    ''' </summary>
    Private Sub TArticulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TArticulo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then Me.RellenaLV()
        Catch ex As Exception : End Try
    End Sub
    Private Sub BArticulosCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BArticulosCopiar.Click, CopiarListaToolStripMenuItem.Click
        _StrGrid.Copiar()
    End Sub
    Private Sub BFamiliasRehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFamiliasRehacerLista.Click
        Me.RellenaLV()
    End Sub
    ''' <summary>
    ''' Every tab change rebuilds the list first; only index 2, the tree tab, also makes
    ''' MenuClasificacion visible, while indexes 0 and 1 leave the menus as they are.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            Me.RellenaLV()

            Select Case Me.TabControl1.SelectedIndex
                Case 0 '. . . ARTICULOS
                Case 1 '. . . FAMILIAS
                Case 2 '. . . ARBOL
                    Me.MenuClasificacion.Visible = True
            End Select

        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
#End Region

#Region " ==== ARTICULOS ================================================================"
    ''' <summary>
    ''' Deletes the article current in _StrGrid after a Yes/No confirmation that quotes its key. It
    ''' returns True only when Articulos.Borrar succeeds; a missing permission, no current row, a No
    ''' answer or a failed delete all leave the default False.
    ''' </summary>
    Private Function BorrarArticulo() As Boolean
        Try
            If _PermisosBorrar = False Then : Msgbox("No tiene permisos") : Exit Function : End If

            Dim WhereRowId As String = StrT.Datos.Grid.Actual(_StrGrid)

            If WhereRowId <> "" Then
                ' The grid row is removed only after the store reports success, so the grid drops
                ' it without a full reload and never loses a row that is still stored.
                If MsgBox("¿Está seguro de que desea borrar el artículo " & WhereRowId & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If ModGlobal._ST.Core.Empresa.Articulos.Borrar(WhereRowId) Then
                        _StrGrid.FilaActual.Delete()
                        Return True
                    Else
                        MsgBox("Error al borrar: " & WhereRowId)
                    End If
                Else
                    'NO
                    Exit Function
                End If
            Else
                'No hay ningún registro seleccionado
                Exit Function
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function
    ''' <summary>
    ''' Creates an article, taking its family from the classification tree TV when the tree has more
    ''' than one root node. Without create permission it returns False silently, and the list is
    ''' rebuilt only when PantallaNuevo reports success.
    ''' </summary>
    Private Function NuevoArticulo() As Boolean
        Try
            If _PermisosNuevo = False Then : Exit Function : End If

            'NO PUEDE HABER NODOSHERMANOS PARA QUE NO CONFUNDA A LA HORA DE VER SI TIENE PRODUCTOS ASTRASFILADOS

            Dim Familia As String = ""

            ' TV.Nodes counts only root nodes; with a single root, Familia stays "" and the
            ' new-article screen opens with no family preset.
            If TV.Nodes.Count > 1 Then

                If TV.SelectedNode Is Nothing Then
                    Msgbox("Seleccione el nodo del arbol de clasificación de artículos donde crearlo") : Return False
                End If

                ' A node with children is refused, so the family passed on always comes from a
                ' leaf; that leaf's Tag value, as text, becomes Familia.
                If TV.SelectedNode.Nodes.Count > 0 Then
                    Msgbox("Debe seleccionar el último nivel del árbol de clasificación de artículos") : Return False
                End If

                Dim f As SW.FEdRegistro
                f = New SW.FEdRegistro

                Familia = TV.SelectedNode.Tag.ToString
            End If

            ' Me.ParentForm is passed as the owner of the new-article screen; a False result
            ' leaves the list as it was.
            If StrT.Datos.Articulos.PantallaNuevo(Me.ParentForm, Familia) Then
                Me.RellenaLV() : Return True
            End If

        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function
    ''' <summary>
    ''' Unlike NuevoArticulo, a missing create permission here is announced with a message rather
    ''' than ignored.
    ''' </summary>
    Private Function NuevaFamilia() As Boolean
        Try
            ' Create permission is required. The list is rebuilt only when the dialog returns
            ' OK.
            If _PermisosNuevo = False Then : Msgbox("No tiene permisos") : Exit Function : End If
            If ModGlobal._ST.Core.Empresa.Familias.WinPantallaNuevo() = DialogResult.OK Then
                Me.RellenaLV() : Return True
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function
    Private Sub BArticulosBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarArticuloMenuItem.Click, BArticulosBorrar.Click
        Me.BorrarArticulo()
    End Sub
#End Region

#Region " ==== FAMILIAS ======================== = "
    ''' <summary>
    ''' The delete permission for families is checked in this handler; BorrarFamilia does not check
    ''' it itself, so any other caller must check it first.
    ''' </summary>
    Private Sub BFBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarFamiliaActualToolStripMenuItem.Click, BFBorrar.Click
        Try
            If _PermisosBorrar = False Then : Msgbox("No tiene permisos") : Exit Sub : End If
            Me.BorrarFamilia()
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
    ''' <summary>
    ''' Deletes the family current in _StrGridFamilias without asking for confirmation, then
    ''' rebuilds the whole list through RellenaLV. A failed delete gives no message and returns
    ''' False.
    ''' </summary>
    Private Function BorrarFamilia() As Boolean
        Try

            Dim WhereRowId As String = StrT.Datos.Grid.Actual(_StrGridFamilias)

            If WhereRowId <> "" Then
                If ModGlobal._ST.Core.Empresa.Familias.Borrar(WhereRowId) Then
                    Me.RellenaLV() : Return True
                End If
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function
#End Region

#Region " ==== TIPOS de PRODUCTO ========================================================="
    ''' <summary>
    ''' Deletes the product type current in _StrGridTipos after the permission check and without
    ''' confirmation. On success the whole list is rebuilt through RellenaLV, not only the types as
    ''' in EditarTipo; on failure "Error borrando" is shown.
    ''' </summary>
    Private Sub BTBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTBorrar.Click
        Try
            If _PermisosBorrar = False Then
                Msgbox("No tiene permisos")
                Return
            End If

            Dim WhereRowId As String = StrT.Datos.Grid.Actual(_StrGridTipos)

            If WhereRowId <> "" Then
                If ModGlobal._ST.Core.Empresa.ArticulosTipos.Borrar(WhereRowId) Then
                    RellenaLV()
                Else
                    Msgbox("Error borrando")
                End If
            End If

        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
#End Region

#Region " ==== FAMILIAS ======================== = "
    Private Sub BFNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevaFamiliaToolStripMenuItem.Click, BFNuevo.Click
        Me.NuevaFamilia()
    End Sub
    Private Sub ListaDeFamiliasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDeFamiliasToolStripMenuItem.Click
        ModGlobal._ST.Core.Empresa.Familias.WinPantallaMaestro(Me.ParentForm)
    End Sub
    ''' <summary>
    ''' The create permission is checked before CrearFamiliaBasadaEnOtra runs, so that method is
    ''' reached only by users who may create families.
    ''' </summary>
    Private Sub CrearUnaFamiliaBasadaEnOtraMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearUnaFamiliaBasadaEnOtraMenu.Click
        Try
            If _PermisosNuevo = False Then
                Msgbox("NO TIENE PERMISOS")
                Return
            End If

            Me.CrearFamiliaBasadaEnOtra()
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
#End Region

#Region " ==== MENU ARBOL DE FAMILIAS ======================= = "

    ''' <summary>
    ''' The six handlers differ only in the field name passed to IncrementarValorFamilia, so each
    ''' string must match the name that method expects, e.g. "PRECIO_COMPRA" for purchase price.
    ''' </summary>
    Private Sub IncrPrecioDeCompraMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncrPrecioDeCompraMenuItem.Click
        Me.IncrementarValorFamilia("PRECIO_COMPRA")
    End Sub
    Private Sub IncrPrecioDeCosteDeReferenciaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncrPrecioDeCosteDeReferenciaMenuItem.Click
        Me.IncrementarValorFamilia("COSTE_ESTANDAR")
    End Sub
    Private Sub IncrStockMaximoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncrStockMaximoMenuItem.Click
        Me.IncrementarValorFamilia("STOCK_MAX")
    End Sub
    Private Sub IncrStockMinimoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncrStockMinimoMenuItem.Click
        Me.IncrementarValorFamilia("STOCK_MIN")
    End Sub
    Private Sub PrecioMínimoDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecioMínimoDeVentaToolStripMenuItem.Click
        Me.IncrementarValorFamilia("PRECIO_MIN_VENTA")
    End Sub
    Private Sub PrecioDeVentaDeReferenciaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecioDeVentaDeReferenciaToolStripMenuItem.Click
        Me.IncrementarValorFamilia("PRECIO_REF")
    End Sub

#End Region

#Region " ==== TIPOS DE PRODUCTOS ====================== "
    ''' <summary>
    ''' No permission flag is read here, and the list is rebuilt whatever the new-type dialog
    ''' returns.
    ''' </summary>
    Private Sub BTNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNuevo.Click
        Try
            ModGlobal._ST.Core.Empresa.ArticulosTipos.WinPantallaNuevo()
            Me.RellenaLV()
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
#End Region

#Region " ==== MENU DE MANTENIMIENTO DE FAMILIAS ======================= = "
    ''' <summary>
    ''' Three entries, including the one for classification codes, all route to NuevoArticulo, so
    ''' they share its permission and tree rules.
    ''' </summary>
    Private Sub BArticulosNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoArticuloMenuItem.Click, BArticulosNuevo.Click, NuevoArticuloClasCodMenuItem.Click
        Me.NuevoArticulo()
    End Sub
#End Region


    Private Sub SubfamiliasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubfamiliasToolStripMenuItem.Click
        ModGlobal._ST.Core.Empresa.Familias.WinPantallaListaSubfamilias(Me.ParentForm)
    End Sub
    ''' <summary>
    ''' An empty _UltimaSql is answered by asking the user to rebuild the list first; otherwise the
    ''' SQL text is shown and, on Yes, copied to the clipboard through Sistema.CopiarTexto.
    ''' </summary>
    Private Sub UltimaSQLEjecutadaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltimaSQLEjecutadaToolStripMenuItem.Click, LSql.Click
        Try
            If _UltimaSql <> "" Then
                If MsgBox(_UltimaSql & vbCrLf & vbCrLf & "¿Copiar al portapapeles?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Sistema.CopiarTexto(_UltimaSql)
                End If
            Else
                Msgbox("Debe rehacer antes la lista")
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
    Private Sub BTiposRehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTiposRehacerLista.Click
        Me.RellenaLV()
    End Sub
    Private Sub BArticulosImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BArticulosImprimir.Click, ImprimirArticulosToolStripMenuItem1.Click
        Try
            ' The report code "AR" and the text built by DimeFiltroArticulos("A", False) go to
            ' StrInformes, which handles choosing and printing the report.
            ModGlobal._ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("AR", DimeFiltroArticulos("A", False))
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
    Private Sub DefiniciónDeDespiecesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefiniciónDeDespiecesToolStripMenuItem.Click
        StrT.Datos.Articulos.Despieces.PantallaDefinir(Me.ParentForm)
    End Sub
    Private Sub DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem.Click
        ModGlobal._ST.Core.Empresa.Cuarteos.WinPantallaMaestro(Me.ParentForm)
    End Sub
    Private Sub ListaArtTodosCamposMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaArtTodosCamposMenu.Click
        ModGlobal._ST.Core.Empresa.Articulos.WinPantallaMaestro(Me.ParentForm)
    End Sub
    Private Sub TasasMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TasasMenuItem.Click
        Try
            ' Lists the articles that define the rates, ordered by code, in an FGrDatos grid.
            Dim Sql As String = "SELECT COD_ARTICULO,NOMBRE,FAMILIA,TIPO_PRECIO,TipoIvaVenta,TIPO_ARTICULO,PORC_TASA,FECHA_ALTA,USUARIO_ALTA "
            Sql &= " FROM ARTICULOS "
            ' LIKE 'TAS%' matches codes that begin with TAS, so TAS01 is listed but XTAS01 is not.
            Sql &= " WHERE COD_ARTICULO LIKE 'TAS%'"
            Sql &= " ORDER BY COD_ARTICULO"

            Dim f As SW.FGrDatos
            f = New SW.FGrDatos
            ' _PermisosTotales and its negation are both passed, so two of the grid options switch
            ' in opposite directions with full permissions.
            f.MostrarLista(ModGlobal._Sesion.Db, Sql, "Artículos que definen las TASAS", True, _PermisosTotales, True, Not _PermisosTotales, True, Me.ParentForm)

        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

    ''' <summary>
    ''' Shows the rows of TB_ART_TIPICOS whose third-party, centre and third-party type all hold
    ''' '~', ordered by article code.
    ''' </summary>
    Private Sub ArtTipicosComunesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtTipicosComunesMenuItem.Click
        Try
            Dim Sql As New System.Text.StringBuilder

            Sql.Append("SELECT * FROM TB_ART_TIPICOS WHERE COD_TERCERO='~' AND COD_CENTRO='~' AND TIPO_TERCERO='~' ORDER BY COD_ARTICULO")

            Dim f As SW.FGrDatos
            f = New SW.FGrDatos
            f.MostrarLista(ModGlobal._Sesion.Db, Sql.ToString, "ARTICULOS TIPICOS COMUNES", True, _PermisosTotales, True, Not _PermisosTotales, False, Me.ParentForm)

            ' Runs after MostrarLista and fills CONCEPTO with the article name from ARTICULOS only
            ' where CONCEPTO is NULL. Rows that already have a concept keep it, and rows whose
            ' article does not exist in ARTICULOS are left NULL by the join.
            ModGlobal._Sesion.Db.EjecutarSql("UPDATE TB_ART_TIPICOS SET CONCEPTO=A.NOMBRE FROM TB_ART_TIPICOS AS T JOIN ARTICULOS AS A ON T.COD_ARTICULO=A.COD_ARTICULO WHERE T.CONCEPTO IS NULL", False)

        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

    ''' <summary>
    ''' Lists every row of TB_ART_TIPICOS, grouped by third-party type, third party and centre, then
    ''' ordered by article code.
    ''' </summary>
    Private Sub ListaArtTipicosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaArtTipicosMenuItem.Click
        Try
            Dim Sql As New System.Text.StringBuilder
            Sql.Append("SELECT * FROM TB_ART_TIPICOS ORDER BY TIPO_TERCERO,COD_TERCERO,COD_CENTRO,COD_ARTICULO")
            Dim f As SW.FGrDatos
            f = New SW.FGrDatos
            f.MostrarLista(ModGlobal._Sesion.Db, Sql.ToString, "ARTICULOS TIPICOS COMUNES", True, _PermisosTotales, True, Not _PermisosTotales, False, Me.ParentForm)

        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub

#Region " ======= CAMBIAR SELECCION ========================================================"

    ''' <summary>
    ''' Passes the current Seleccion and a field name to Articulos.WinActualizarSeleccion. Only a
    ''' positive count of updated rows triggers RellenaArticulos, so a cancelled or zero-row update
    ''' leaves the grid untouched.
    ''' </summary>
    Private Function CambiarSeleccion(ByVal campo As String) As Boolean
        Try
            If ModGlobal._ST.Core.Empresa.Articulos.WinActualizarSeleccion(Seleccion, campo) > 0 Then
                Me.RellenaArticulos()
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Function

    ''' <summary>
    ''' These three entries call CambiarSeleccion with fixed field names: fresh expiry days, frozen
    ''' expiry months and preferred-consumption days.
    ''' </summary>
    Private Sub SelCambiarFechaCadFrescoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelCambiarFechaCadFrescoMenuItem.Click
        Me.CambiarSeleccion("DIAS_CADUCIDAD_FRESCO")
    End Sub
    Private Sub SelCambiarFechaCadCongMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelCambiarFechaCadCongMenuItem.Click
        Me.CambiarSeleccion("MESES_CADUCIDAD_CONG")
    End Sub
    Private Sub SelCambiarConsumoPrefMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelCambiarConsumoPrefMenuItem.Click
        Me.CambiarSeleccion("DIAS_PREF")
    End Sub
    Private Sub SelCambiarValorCampoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelCambiarValorCampoMenuItem.Click
        Try
            ' The text "{Preguntar}" is passed in place of a field name, and the same
            ' positive-count rule as in CambiarSeleccion decides whether the grid is refilled.
            Dim rdos As Integer = ModGlobal._ST.Core.Empresa.Articulos.WinActualizarSeleccion(Seleccion, "{Preguntar}")
            If rdos > 0 Then
                Me.RellenaArticulos()
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
    Private Sub SelBloquearMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelBloquearMenuItem.Click
        Try
            ' Blocking stamps FECHA_BLOQUEO with the current date and time for every article in
            ' Seleccion.
            If ModGlobal._ST.Core.Empresa.Articulos.WinActualizarSeleccion(Seleccion, "FECHA_BLOQUEO", Now) > 0 Then : Me.RellenaArticulos()
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
    Private Sub SelDesbloquearMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelDesbloquearMenuItem.Click
        Try
            ' Unblocking passes the text "NULL" rather than Nothing as the new value of
            ' FECHA_BLOQUEO.
            If ModGlobal._ST.Core.Empresa.Articulos.WinActualizarSeleccion(Seleccion, "FECHA_BLOQUEO", "NULL") > 0 Then : Me.RellenaArticulos()
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
#End Region
    Private Sub CalculoStockMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculoStockMenu.Click
        StrT.Datos.Articulos.PantallaCalculoStock()
    End Sub
    Private Sub AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem.Click
        Try
            ' The help PDF is looked for beside the executable; when it exists, Process.Start
            ' opens it with the program associated with .pdf files, and otherwise the full path
            ' tried is shown.
            Dim ArchivoPdf As String = Application.StartupPath & "\MantenimientoArticulos.pdf"
            If System.IO.File.Exists(ArchivoPdf) Then
                Process.Start(ArchivoPdf)
            Else
                MsgBox("No existe el archivo: " & ArchivoPdf)
            End If
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
    ''' <summary>
    ''' Both menu entries close the form; any exception raised while closing is reported instead of
    ''' propagating.
    ''' </summary>
    Private Sub BArticulosCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CerrarMenuItem.Click, CerrarPantallaToolStripMenuItem.Click
        Try
            Me.Close()
        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
    ''' <summary>
    ''' Copies the current article into a new row under a code typed by the user. Without create
    ''' permission it exits silently; an empty answer, which InputBox also returns on Cancel, stops
    ''' before any check.
    ''' </summary>
    Private Sub ClonarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClonarMenuItem.Click
        Try
            Dim NuevoCodigo As String
            Dim WhereRowId As String

            If _PermisosNuevo = False Then Exit Sub

            WhereRowId = StrT.Datos.Grid.Actual(_StrGrid)
            If WhereRowId <> "" Then
                NuevoCodigo = InputBox("Nuevo código:")
                If (NuevoCodigo <> "") Then
                    ' A non-empty name from DimeNombre is taken to mean the code already exists,
                    ' so the copy is refused with a message.
                    If ModGlobal._ST.Core.Empresa.Articulos.DimeNombre(NuevoCodigo) <> "" Then
                        MsgBox("Ya existe el artículo " & NuevoCodigo)
                    Else
                        ' The source row is chosen by COD_ARTICULO equal to the key quoted by
                        ' PonComillas, and COD_ARTICULO is replaced using a tab-separated field
                        ' and value pair; cloning A100 as A101 passes "COD_ARTICULO" & vbTab &
                        ' "A101", with "IdArticulo" as the last argument.
                        ModGlobal._Sesion.Db.ClonarRegistros("ARTICULOS", "ARTICULOS", "COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(WhereRowId), "COD_ARTICULO" & vbTab & NuevoCodigo, "IdArticulo")
                        Me.RellenaLV()
                    End If
                End If
            End If
        Catch ex As Exception : MostrarError(ex) : End Try
    End Sub

#Region " ======== MECALUX "
    ''' <summary>
    ''' Sends each non-empty key selected in _StrGrid to Referencias.Alta and counts successes and
    ''' failures for the closing message. A Nothing selection skips the loop and reports 0 and 0.
    ''' </summary>
    Private Sub MecaluxAltaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MecaluxAltaMenuItem.Click
        Try
            Dim Seleccion() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
            Dim Errores As Integer = 0
            Dim Ok As Integer = 0
            Dim Procesados As Integer = 0

            If Seleccion IsNot Nothing Then
                For Each Referencia As String In Seleccion
                    If Referencia <> "" Then
                        Procesados += 1
                        If StrT.Datos.Almacen.Mecalux.Referencias.Alta(Referencia) Then : Ok += 1 : Else : Errores += 1
                        End If
                        ' The 1100 ms pause follows each call, so a selection of 10 references
                        ' keeps the form busy for at least 11 seconds.
                        Threading.Thread.Sleep(1100)
                    End If
                Next
            End If

            MsgBox(Ok & " registros actualizados" & vbCrLf & Errores & " fallos")

        Catch ex As Exception : MostrarError(ex) : End Try
    End Sub
    ''' <summary>
    ''' Same loop, counters and 1100 ms pause as the registration handler, but calling
    ''' Referencias.Baja.
    ''' </summary>
    Private Sub MecaluxBajaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MecaluxBajaMenuItem.Click
        Try
            Dim Seleccion() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
            Dim Errores As Integer = 0
            Dim Ok As Integer = 0
            Dim Procesados As Integer = 0

            If Seleccion IsNot Nothing Then
                For Each Referencia As String In Seleccion
                    If Referencia <> "" Then
                        Procesados += 1
                        If StrT.Datos.Almacen.Mecalux.Referencias.Baja(Referencia) Then : Ok += 1 : Else : Errores += 1
                        End If
                        Threading.Thread.Sleep(1100)
                    End If
                Next
            End If

            MsgBox(Ok & " registros actualizados" & vbCrLf & Errores & " fallos")

        Catch ex As Exception : MostrarError(ex) : End Try
    End Sub
    ''' <summary>
    ''' Same loop again, calling Referencias.Actualizar; the closing message uses the same wording
    ''' for all three operations.
    ''' </summary>
    Private Sub MecaluxActualizarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MecaluxActualizarMenuItem.Click
        Try
            Dim Seleccion() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
            Dim Errores As Integer = 0
            Dim Ok As Integer = 0
            Dim Procesados As Integer = 0

            If Seleccion IsNot Nothing Then
                For Each Referencia As String In Seleccion
                    If Referencia <> "" Then
                        Procesados += 1
                        If StrT.Datos.Almacen.Mecalux.Referencias.Actualizar(Referencia) Then
                            Ok += 1
                        Else
                            Errores += 1
                        End If
                        Threading.Thread.Sleep(1100)
                    End If
                Next
            End If

            MsgBox(Ok & " registros actualizados" & vbCrLf & Errores & " fallos")

        Catch ex As Exception : MostrarError(ex) : End Try
    End Sub
#End Region

    ''' <summary>
    ''' Opens TB_EQUIV_ART_PESO in an FGrDatos grid, ordered by ART_INI and then PESO_HASTA; the
    ''' edit permission must be set, otherwise a message is shown and nothing opens.
    ''' </summary>
    Private Sub MeArticEquivPeso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeArticEquivPeso.Click
        Try

            If _PermisosEditar = False Then : Util.DarMensaje("No tiene permisos") : Exit Sub : End If

            Dim Codigo As String = StrT.Datos.Grid.Actual(_StrGrid)
            Dim FiltroArticulo As String = ""
            Dim TituloFiltroArticulo As String = " (TODOS LOS ARTICULOS)"

            ' With a current article, only rows where it appears as ART_INI or ART_FIN are listed;
            ' e.g. code A100 adds WHERE (ART_INI='A100' OR ART_FIN='A100') and changes the title.
            ' With no current row, every row is listed.
            If Codigo <> "" Then
                FiltroArticulo = " WHERE (ART_INI=" & _Sesion.Db.SQL.PonComillas(Codigo) & " OR ART_FIN=" & _Sesion.Db.SQL.PonComillas(Codigo) & ") "
                TituloFiltroArticulo = "   -    ART_INI=" & Codigo
            End If

            Dim Sql As String = "SELECT * FROM TB_EQUIV_ART_PESO " & FiltroArticulo & " ORDER BY ART_INI,PESO_HASTA"

            Dim f As New SW.FGrDatos

            f.MostrarLista(ModGlobal._Sesion.Db, Sql, "ARTICULOS EQUIVALENTES POR PESO " & TituloFiltroArticulo)

        Catch ex As Exception : Util.MostrarError(ex) : End Try
    End Sub
End Class
End Namespace
