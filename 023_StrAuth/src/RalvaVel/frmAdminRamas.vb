' Edits which menu branches a role of the current application may use, shown as a check tree. On
' load the role lookup is filled, the tree is built with one top node per tree from Arboles and
' its branches nested under them by IdRamaPadre, and the checks are set for the selected role;
' choosing another role sets the checks again. Saving walks the same node hierarchy and adds or
' deletes RamasRol rows so the stored links match the checked branch nodes. All data access goes
' through the shared Auth object.
Imports StrAuth
Imports SW
Imports StrExtensiones

Namespace Global.RalvaVel
Public Class frmAdminRamas

    Private _Auth As __Auth
    Public ReadOnly Property Auth As __Auth
        Get
            ' Created on first use only when the form was built without one; the constructor
            ' normally supplies it.
            If _Auth Is Nothing Then
                _Auth = New __Auth()
            End If
            Return _Auth
        End Get
    End Property

    ''' <summary>
    ''' Runs once per type, before the first instance, so skins are registered before
    ''' InitializeComponent builds any control.
    ''' </summary>
    Shared Sub New()
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Public Sub New(Auth_ As __Auth)
        _Auth = Auth_
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub frmAdminRamas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'rellena los roles
            RellenarRoles()
            'carga los menús en el treeview superior
            RellenarMenusTreeList(TreeListRamas)
            'marca las ramas que tiene asociadas para este rol
            Dim seleccionado As DataRowView = DirectCast(LUE_Roles.GetSelectedDataRow(), DataRowView)
            ' GetSelectedDataRow gives Nothing when no role is selected, and then no checks are
            ' set.
            If Not seleccionado Is Nothing Then
                MarcarPermisosRolArboles(seleccionado("IdRol").ToString.A_Integer)
            End If
        Catch ex As Exception
            MostrarError(ex)

        End Try
    End Sub

    Private Sub Bt_Guardar_Click(sender As Object, e As EventArgs) Handles Bt_Guardar.Click
        Try

            Dim seleccionado As DataRowView = DirectCast(LUE_Roles.GetSelectedDataRow(), DataRowView)
            ' Without a selected role there is no IdRol to save under, so nothing is written.
            If seleccionado Is Nothing Then
                MessageBox.Show("Seleccione un rol para guardar sus permisos")
                Exit Sub
            End If
            GuardarPermisosRolArboles(seleccionado("IdRol").ToString().A_Integer)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub LUE_Roles_EditValueChanged(sender As Object, e As EventArgs) Handles LUE_Roles.EditValueChanged
        Try
            'marca las ramas que tiene asociadas para este rol
            Dim seleccionado As DataRowView = DirectCast(LUE_Roles.GetSelectedDataRow(), DataRowView)
            If seleccionado Is Nothing = False Then
                MarcarPermisosRolArboles(seleccionado("IdRol").ToString.A_Integer)
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub RellenarRoles()
        Try

            ' The filter begins with a token that Roles.DataTable handles, followed by the
            ' application condition; for IdAplicacion 5 it reads "{OmitirAnulados}" then "AND
            ' IdAplicacion = 5".
            Dim filtro As String = "{OmitirAnulados}" & vbNewLine
            'solo de mí Aplicación
            filtro &= "AND IdAplicacion = " & Auth.IdAplicacion
            Dim dt As DataTable = Auth.Roles.DataTable("IdRol,Rol,Nombre",
                 filtro, "{CampoCodigo}", False, False)
            'para poder me he cargado la magia del binding
            Me.LUE_Roles.Properties.DataSource = dt
            ' KeyMember is IdRol, so the DataRowView returned by GetSelectedDataRow carries the
            ' IdRol column that the load, save and change handlers read.
            Me.LUE_Roles.Properties.KeyMember = "IdRol"
            Me.LUE_Roles.Properties.DisplayMember = "Rol"
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub RellenarMenusTreeList(tree As DevExpress.XtraTreeList.TreeList)
        Try

            'el arbol de menús
            Dim filtro As String = "{OmitirAnulados}" & vbNewLine
            'solo de mí Aplicación
            filtro &= "AND IdAplicacion = " & _Auth.IdAplicacion
            Dim dt As DataTable = Auth.Arboles.DataTable("*",
                 filtro, "Orden", False, False)
            ' The three columns are added in the same order as the value arrays passed to
            ' AppendNode: check flag, name, identifier.
            tree.ClearNodes()
            tree.BeginUpdate()
            'columnas
            Dim nodeCheckColumn = tree.Columns.Add()
            Dim editCheck = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
            nodeCheckColumn.Caption = "Check"
            nodeCheckColumn.VisibleIndex = 0
            nodeCheckColumn.ColumnEdit = editCheck
            Dim DescripcionColumn = tree.Columns.Add()
            DescripcionColumn.Caption = "Descripción Rama"
            DescripcionColumn.VisibleIndex = 1
            DescripcionColumn.OptionsColumn.ReadOnly = True
            Dim IdColumn = tree.Columns.Add()
            IdColumn.Caption = "Id"
            IdColumn.VisibleIndex = 2
            IdColumn.OptionsColumn.ReadOnly = True
            ' Hidden, but it holds IdArbol for top nodes and IdRama for branch nodes, and the
            ' marking and saving code reads it from each node.
            IdColumn.Visible = False

            tree.EndUpdate()

            'obtiene ramas para todos los árboles
            Dim sqlR As String = ""
            sqlR &= "SELECT RA.IdRama, RA.IdArbol, RA.IdRamaPadre, RA.IdFormulario, RA.Nombre, RA.Orden" & vbNewLine
            ' MAX(1) yields 1 when any role of the current profile is linked to the branch through
            ' S_RamasRol, and NULL otherwise.
            sqlR &= "     ,(SELECT MAX(1) FROM S_RolesPerfil RP" & vbNewLine
            sqlR &= "       JOIN S_RamasRol RR ON RR.IdRol = RP.IdRol And RR.IdRama = RA.IdRama " & vbNewLine
            sqlR &= "       WHERE RP.IdPerfilAplicacion = " & _Auth.IdPerfilAplicacion & ") AS PermisoRama " & vbNewLine
            sqlR &= "FROM S_Ramas RA " & vbNewLine
            sqlR &= "WHERE RA.FechaAnulacion IS NULL "
            Dim dtRamas As DataTable = Auth.Ramas.CalculaDT(sqlR)

            ' Batches all node appends between Begin and End so the tree is refreshed once instead
            ' of per node.
            tree.BeginUnboundLoad()
            ' Stays Nothing, so every tree node is appended at root level.
            Dim nodeR As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
            For Each R As DataRow In dt.Rows
                'si quiero usar el tipo
                Dim nodeC As DevExpress.XtraTreeList.Nodes.TreeListNode =
                 tree.AppendNode(New Object() {False, R("Nombre").ToString, R("IdArbol").ToString.A_Integer}, nodeR)
                'las ramas
                ProcesarRamasArbolTreeList(tree, R("IdArbol").ToString.A_Integer, nodeC, dtRamas)

            Next
            tree.EndUnboundLoad()

            ' Turning off AutoWidth lets BestFitColumns size each column to its content rather
            ' than stretching to the control.
            tree.OptionsView.AutoWidth = False
            tree.BestFitColumns()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub ProcesarRamasArbolTreeList(tree As DevExpress.XtraTreeList.TreeList, IdArbol As Integer, padre As DevExpress.XtraTreeList.Nodes.TreeListNode, dt As DataTable, Optional IdRamaPadre As Integer = 0)
        Try
            'buscamos las ramas de nivel 1 o las que cuelgan del idRamaPadre
            Dim filtro As String = "IdArbol = " & IdArbol
            Dim orden As String = "Orden"
            ' IdRamaPadre 0 (the default) selects first-level branches. For IdArbol 3 the filter
            ' is "IdArbol = 3 AND (IdRamaPadre = 0 OR IdRamaPadre IS NULL)", and for parent 12 it
            ' is "IdArbol = 3 AND IdRamaPadre = 12".
            If IdRamaPadre > 0 Then
                filtro &= " AND IdRamaPadre = " & IdRamaPadre
            Else
                filtro &= " AND (IdRamaPadre = 0 OR IdRamaPadre IS NULL)"
            End If
            Dim drs() As DataRow = dt.Select(filtro, orden)
            For Each R As DataRow In drs
                'el usuario tiene permiso para ver esta rama
                If Me._Auth.EsAdministrador OrElse R("PermisoRama").ToString().A_Integer() = 1 Then
                    Dim nodeR As DevExpress.XtraTreeList.Nodes.TreeListNode =
                       tree.AppendNode(New Object() {False, R("Nombre").ToString, R("IdRama").ToString.A_Integer}, padre)
                    'si tiene subramas
                    ProcesarRamasArbolTreeList(tree, R("IdArbol").ToString.A_Integer, nodeR, dt, R("IdRama").ToString.A_Integer)
                End If
            Next

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub MarcarPermisosRolArboles(idRol As Integer)
        Try
            If Auth.Roles.Existe(idRol) = False Then
                MessageBox.Show("No existe el rol " & idRol)
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Top nodes (trees) are always shown checked; only branch nodes below them reflect the
            ' RamasRol rows of the role.
            For Each node As DevExpress.XtraTreeList.Nodes.TreeListNode In TreeListRamas.Nodes
                node("Check") = True
                MarcarPermisosRolRamas(idRol, node)
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MostrarError(ex)
        End Try
    End Sub

    Private Sub MarcarPermisosRolRamas(idRol As Integer, parent As DevExpress.XtraTreeList.Nodes.TreeListNode)
        Try
            For Each node As DevExpress.XtraTreeList.Nodes.TreeListNode In parent.Nodes
                Dim filtro As String = ""
                filtro &= "IdRol=" & idRol
                filtro &= " AND IdRama=" & node("Id").ToString()
                ' Any count above zero marks the branch as linked, even if several rows exist for
                ' the same role and branch.
                Dim i As Integer = Auth.RamasRol.NumeroRegistros(filtro)
                If i = 0 Then
                    node("Check") = False
                Else
                    node("Check") = True
                End If
                ' Recursion visits every level regardless of the parent's check state.
                MarcarPermisosRolRamas(idRol, node)
            Next
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub GuardarPermisosRolArboles(idRol As Integer)
        Try
            If Auth.Roles.Existe(idRol) = False Then
                MessageBox.Show("No existe el rol " & idRol)
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Only the descendants of each top node are saved; the top nodes' own check state is
            ' never written.
            For Each node As DevExpress.XtraTreeList.Nodes.TreeListNode In TreeListRamas.Nodes
                GuardarPermisosRolRamas(idRol, node)
            Next
            Me.Cursor = Cursors.Default
            DarMensaje("Ramas guardadas para ese ROL")
        Catch ex As Exception
            ' GuardarPermisosRolRamas rethrows, so a failure at any depth lands here; the cursor
            ' is restored and the success message is skipped, while rows already written stay
            ' written.
            Me.Cursor = Cursors.Default
            MostrarError(ex)
        End Try
    End Sub

    Private Sub GuardarPermisosRolRamas(idRol As Integer, parent As DevExpress.XtraTreeList.Nodes.TreeListNode)
        ' An exception stops the remaining siblings at this level and is passed up, so callers
        ' at higher levels stop as well.
        Try
            For Each node As DevExpress.XtraTreeList.Nodes.TreeListNode In parent.Nodes
                Dim idRama As Integer = node("Id").ToString().A_Integer()
                Dim filtro As String = ""
                filtro &= "IdRol=" & idRol
                filtro &= " AND IdRama=" & idRama
                Dim i As Integer = Auth.RamasRol.NumeroRegistros(filtro)
                ' Four cases: no row and checked inserts one row; row exists and unchecked deletes
                ' every row matching the filter; the other two leave the data unchanged. For role
                ' 4 and branch 12 the filter is "IdRol=4 AND IdRama=12".
                If i = 0 Then
                    If node("Check").ToString().A_Boolean() Then
                        ' da de alta la rama rol
                        Call Auth.RamasRol.Nuevo(New String() {"IdRol", "IdRama", "Observacion"},
                            New Object() {idRol, node("Id").ToString().A_Integer, "Generado desde frmAdminRamas"})
                        Dim idFormulario As Integer = Auth.Ramas.ValorCampo(idRama, "IdFormulario").ToString().A_Integer()

                    End If
                Else
                    If Not node("Check").ToString().A_Boolean() Then
                        ' las borra
                        Call Auth.RamasRol.Borrar_C(filtro)
                    End If
                End If
                ' Children are saved from their own check state even when this node is unchecked.
                GuardarPermisosRolRamas(idRol, node)
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub


End Class
End Namespace
