' Shows every breakdown as a tree and lets the user maintain breakdowns and their elements.
' RellenaArbol adds one node per TB_DESPIECES row, and RellenaRama recursively adds the parent
' articles and then their elements from TB_DESPIECE_ELEM. Each node's Tag encodes its codes with
' "~" separators, and DimeDatosNode parses them back. Selecting a node fills LV with the elements
' of the chosen parent and stores the breakdown and parent in LDespiece and LPadre. The element
' buttons then read those two labels, so they act on whatever the last selection set.
Imports SW
Imports SL
Imports StrControles
Imports DrameZa
Imports DorraLor
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FDespieces
    ''' <summary>
    ''' When True, closing the form ends the whole application through End in FDespieces_Closed.
    ''' </summary>
    Public FinalizarAlCerrar As Boolean
    Private _Profundidad As Integer

    Private Sub FDespieces_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Users without the ARTICULOS_DESPIECE permission can still browse the tree and list,
            ' but every create, edit and delete control for breakdowns and elements is disabled.
            If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ARTICULOS_DESPIECE", False) Then
                BNuevo.Enabled = False
                BEditar.Enabled = False
                BBorrar.Enabled = False
                BElementoNuevo.Enabled = False
                BElementoEditar.Enabled = False
                BElementoBorrar.Enabled = False
                NuevoDespieceToolStripMenuItem.Enabled = False
                EditarDespieceToolStripMenuItem.Enabled = False
                BorrarDespieceToolStripMenuItem.Enabled = False
            End If
            RellenaArbol()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function RellenaArbol() As Boolean
        Try
            Dim dt As DataTable
            Dim drRow As DataRow
            Dim sSql As String
            ' The nodes are cleared before BeginUpdate, and each top-level node is expanded by
            ' RellenaRama as soon as it is added.
            TV.Nodes.Clear()
            TV.BeginUpdate()
            'Primer nivel nodos
            sSql = "SELECT COD_DESPIECE,DESCRIPCION FROM TB_DESPIECES ORDER BY COD_DESPIECE"
            ' A Nothing result is treated like an empty table and leaves the tree empty.
            dt = _Sesion.Db.DataTable(sSql, Nothing, "Table", False)
            If dt Is Nothing Then
            Else
                For Each drRow In dt.Rows
                    Dim TVN As TreeNode = New TreeNode
                    ' The tag "D~" plus the breakdown code marks a top-level node, and
                    ' DimeDatosNode recognises it by these first two characters.
                    TVN.Tag = "D~" & drRow(0).ToString
                    ' The code is passed through Extensiones.AjustaLongitud with length 10 before
                    ' the description, as is done for every node in the tree.
                    TVN.Text = Extensiones.AjustaLongitud(drRow(0).ToString, 10, False) & " " & drRow(1).ToString
                    TVN.BackColor = Color.Yellow
                    TV.Nodes.Add(TVN)
                    RellenaRama(TVN)
                Next drRow
            End If
            TV.EndUpdate()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            ' EndUpdate is repeated here so a failure does not leave the tree suspended; the
            ' function then returns the default False.
            TV.EndUpdate()
        End Try
    End Function


    ' ------------------------------------------------------------- Rellena rama completa
    Private Function RellenaRama(ByVal TVN As TreeNode) As Boolean
        Try
            Dim sDespiece As String = "", sPadre As String = "", sHijo As String = ""
            Dim sSql As String
            Dim dt As DataTable
            Dim drRow As DataRow

            ' _Profundidad counts how deeply RellenaRama is nested across its recursive calls. A breakdown
            ' where an element contains itself would otherwise recurse forever, so the walk stops
            ' at 100 levels, warns the user once, and each level gives back its count on the way out.
            If _Profundidad < 0 Then _Profundidad = 0
            _Profundidad = _Profundidad + 1
            If _Profundidad > 100 Then
                MsgBox("Los despieces están mal definidos. Un elemento no puede contenerse a si mismo", MsgBoxStyle.OkOnly)
                _Profundidad = _Profundidad - 1
                Return False
            End If

            ' Any existing children are dropped first, so calling this again on a node rebuilds
            ' its branch instead of duplicating it.
            TVN.Nodes.Clear()

            DimeDatosNode(TVN, sDespiece, sPadre, sHijo)
            If Not sDespiece = "" Then
                ' A node with only a breakdown code is a top-level node, so its children are all
                ' distinct parent articles of that breakdown. A node with a parent gets the
                ' elements of that parent.
                If sPadre = "" Then
                    '   Rellena despiece
                    sSql = "SELECT DISTINCT D.COD_ARTICULO,A.NOMBRE FROM TB_DESPIECE_ELEM D,ARTICULOS A" & _
                           " WHERE A.COD_ARTICULO=D.COD_ARTICULO AND D.COD_DESPIECE='" & Replace(sDespiece, "'", "''") & "'" & _
                           " ORDER BY D.COD_ARTICULO"
                    dt = _Sesion.Db.DataTable(sSql, Nothing, "Table", False)
                    If dt Is Nothing Then
                    Else
                        For Each drRow In dt.Rows
                            Dim TVN1 As New TreeNode
                            ' Second-level tag, for example "P~A~D~D01" for parent A in breakdown
                            ' D01.
                            TVN1.Tag = "P~" & drRow(0).ToString & "~D~" & sDespiece
                            TVN1.Text = Extensiones.AjustaLongitud(drRow(0).ToString, 10, False) & " " & drRow(1).ToString
                            TVN.Nodes.Add(TVN1)
                            ' The return value is ignored here, so a failed branch under one
                            ' parent does not stop the remaining parents from being filled.
                            RellenaRama(TVN1)
                        Next drRow
                    End If
                Else
                    '   Rellena rama del padre
                    If sHijo = "" Then
                    Else
                        ' For an element node the element itself becomes the parent, which is how
                        ' each level finds the next one down the breakdown.
                        sPadre = sHijo
                    End If
                    sSql = "SELECT D.COD_ELEMENTO,A.NOMBRE FROM TB_DESPIECE_ELEM D,ARTICULOS A" & _
                       " WHERE A.COD_ARTICULO=D.COD_ELEMENTO AND D.COD_DESPIECE='" & Replace(sDespiece, "'", "''") & "'" & _
                       " AND D.COD_ARTICULO='" & Replace(sPadre, "'", "''") & "'" & _
                       " ORDER BY D.ORDEN,D.COD_ELEMENTO"
                    dt = _Sesion.Db.DataTable(sSql, Nothing, "Table", False)
                    If dt Is Nothing Then
                    Else
                        For Each drRow In dt.Rows
                            Dim TVN1 As New TreeNode
                            ' Element tag, for example "H~X1~P~A~D~D01" for element X1 under
                            ' parent A in breakdown D01. The separator order must match what
                            ' DimeDatosNode expects.
                            TVN1.Tag = "H~" & drRow(0).ToString & "~P~" & sPadre & "~D~" & sDespiece
                            TVN1.Text = Extensiones.AjustaLongitud(drRow(0).ToString, 10, False) & " " & drRow(1).ToString
                            TVN.Nodes.Add(TVN1)
                            ' A False return from a deeper level means the depth limit was hit.
                            ' Each level gives back its own count and returns False, so the whole
                            ' chain unwinds without filling more siblings.
                            If Not RellenaRama(TVN1) Then _Profundidad = _Profundidad - 1 : Return False
                        Next drRow
                    End If
                End If
            End If
            ' Decrement on the normal exit so _Profundidad tracks the current depth, not the total number of
            ' nodes visited.
            _Profundidad = _Profundidad - 1
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            _Profundidad = _Profundidad - 1
        End Try
    End Function

    ''' <summary>
    ''' Fills the three ByRef codes from a node's Tag, and each one is blanked first so unused parts
    ''' come back empty. It returns False for an empty tag, and also, through the Catch and the
    ''' default return value, when the Tag is Nothing or parsing fails.
    ''' </summary>
    Private Function DimeDatosNode(ByVal TVN As TreeNode, ByRef Despiece As String, ByRef Padre As String, ByRef Hijo As String) As Boolean
        Try
            Dim sTag As String
            Despiece = "" : Padre = "" : Hijo = ""
            sTag = TVN.Tag.ToString
            If sTag = "" Then Return False
            If sTag.Substring(0, 2) = "D~" Then
                Despiece = sTag.Substring(2)
            ElseIf sTag.Substring(0, 2) = "P~" Then
                sTag = sTag.Substring(2)
                ' The separators are handled in the order they appear in tags built by
                ' RellenaRama. Whatever sTag holds after the last Datos.VCad call is taken as the
                ' breakdown code.
                Padre = Datos.VCad(sTag, "~D~")
                Despiece = sTag
            ElseIf sTag.Substring(0, 2) = "H~" Then
                sTag = sTag.Substring(2)
                Hijo = Datos.VCad(sTag, "~P~")
                Padre = Datos.VCad(sTag, "~D~")
                Despiece = sTag
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub FDespieces_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Try
            If FinalizarAlCerrar Then End
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MenuCerrarPantalla_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub BLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLista.Click
        Me.RellenaArbol()
    End Sub

    ''' <summary>
    ''' The tree is rebuilt after the new-breakdown screen closes, whatever that screen returns.
    ''' </summary>
    Private Sub BNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo.Click, NuevoDespieceToolStripMenuItem.Click
        Try
            With _ST.Core.Empresa.Despieces
                .WinPantallaNuevo(-1, "", Nothing, Nothing, "")
                RellenaArbol()
            End With
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditar.Click, EditarDespieceToolStripMenuItem.Click
        Try
            Dim sDespiece As String = ""
            If Not TV.SelectedNode Is Nothing Then
                Dim ed As New SW.FEdRegistro
                Dim TVN As TreeNode = TV.SelectedNode, Padre As String = "", Hijo As String = ""
                ' Any node in a breakdown's branch selects that breakdown for editing, because
                ' every tag carries its breakdown code.
                DimeDatosNode(TVN, sDespiece, Padre, Hijo)
                If Not sDespiece = "" Then
                    ' Only an OK result triggers the rebuild, so a cancelled edit keeps the
                    ' current expansion and selection.
                    If _ST.Core.Empresa.Despieces.WinPantallaEditar(sDespiece, "") = DialogResult.OK Then
                        RellenaArbol()
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BBorrar.Click, BorrarDespieceToolStripMenuItem.Click
        Try
            If Not TV.SelectedNode Is Nothing Then
                Dim sDespiece As String = ""
                Dim TVN As TreeNode, Padre As String = "", Hijo As String = ""
                TVN = TV.SelectedNode
                If DimeDatosNode(TVN, sDespiece, Padre, Hijo) Then
                    If Not sDespiece = "" Then
                        ' The tree is rebuilt only when BorrarWin reports success.
                        If _ST.Core.Empresa.Despieces.BorrarWin(sDespiece, True) Then RellenaArbol()
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TV_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV.AfterSelect
        Try
            Dim sDespiece As String = "", sPadre As String = "", sHijo As String = ""
            Dim sSql As String

            ' The list and labels are cleared first, so a failed query or a missing selection
            ' leaves nothing stale for the element buttons to act on.
            LV.Items.Clear() : LDespiece.Text = "" : LPadre.Text = ""
            If TV.SelectedNode Is Nothing Then Exit Sub

            DimeDatosNode(TV.SelectedNode, sDespiece, sPadre, sHijo)

            ' As in RellenaRama, an element node lists its own sub-elements. For a top-level node
            ' the parent stays empty, and the query matches only rows with an empty parent
            ' article.
            If sHijo = "" Then
            Else
                sPadre = sHijo
            End If
            LDespiece.Text = sDespiece : LPadre.Text = sPadre

            sSql = "SELECT D.COD_ELEMENTO,A.NOMBRE,D.ORDEN,D.PORC_TEORICO,D.UDS_SALIDA_T,D.CH_CORTE_PRINCIPAL,D.SUBDESPIECE "
            sSql += " FROM TB_DESPIECE_ELEM D, ARTICULOS A"
            sSql += " WHERE D.COD_DESPIECE='" & Replace(sDespiece, "'", "''") & "' AND D.COD_ARTICULO='" & Replace(sPadre, "'", "''") & "'"
            sSql += " AND A.COD_ARTICULO=D.COD_ELEMENTO"
            sSql += " ORDER BY D.ORDEN,D.COD_ELEMENTO"
            ' The selected columns start with COD_ELEMENTO, and the edit and delete buttons read
            ' that first column as the element code.
            _Sesion.Db.LV_Rellenar(LV, sSql, Nothing, Nothing, True, 0, True, False)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BElementoNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BElementoNuevo.Click
        Try
            Dim D As New SW.FEdRegistro, sDespiece As String, sPadre As String
            ' A new element needs only a breakdown. The parent is pre-filled only when a parent or
            ' element node was selected.
            sDespiece = LDespiece.Text : If sDespiece = "" Then Exit Sub
            Dim sSql As String = "SELECT * FROM TB_DESPIECE_ELEM"
            D.AsignaValorPorDefecto("COD_DESPIECE", sDespiece)
            sPadre = LPadre.Text : If Not sPadre = "" Then D.AsignaValorPorDefecto("COD_ARTICULO", sPadre)
            D.NuevoRegistro(_Sesion.Db, sSql, "Nuevo elemento del despiece " & sDespiece, Nothing)
            ' This check runs after the editor closes, whatever its outcome.
            StrTrazabilidad.StrT.Datos.Articulos.Despieces.ComprobarPadreDistintoHijo()
            ' The arguments are not used by TV_AfterSelect, which reads TV.SelectedNode, so this
            ' just reloads the list for the current selection.
            TV_AfterSelect(Nothing, Nothing)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BElementoEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BElementoEditar.Click
        Try
            Dim D As New SW.FEdRegistro, sDespiece As String, sPadre As String
            sDespiece = LDespiece.Text : sPadre = LPadre.Text
            ' Editing needs a breakdown, a parent and a selected row, and the three codes form the
            ' key of the edited TB_DESPIECE_ELEM row.
            If Not sDespiece = "" And Not sPadre = "" Then
                If LV.SelectedItems.Count > 0 Then
                    Dim sHijo As String = LV.SelectedItems(0).Text
                    Dim sSql As String = "SELECT * FROM TB_DESPIECE_ELEM WHERE COD_DESPIECE='" & Replace(sDespiece, "'", "''") & "'" & _
                            " AND COD_ARTICULO='" & Replace(sPadre, "'", "''") & "' AND COD_ELEMENTO='" & Replace(sHijo, "'", "''") & "'"
                    D.EditarRegistro(_Sesion.Db, sSql, "Editar elemento del despiece " & sDespiece, Nothing)
                    StrTrazabilidad.StrT.Datos.Articulos.Despieces.ComprobarPadreDistintoHijo()
                    TV_AfterSelect(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BElementoBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BElementoBorrar.Click
        Try
            Dim d As New SW.FEdRegistro, sDespiece As String, sPadre As String
            sDespiece = LDespiece.Text : sPadre = LPadre.Text
            If Not sDespiece = "" And Not sPadre = "" Then
                If LV.SelectedItems.Count > 0 Then
                    Dim sHijo As String = LV.SelectedItems(0).Text
                    Dim sSql As String = "DELETE FROM TB_DESPIECE_ELEM WHERE COD_DESPIECE='" & Replace(sDespiece, "'", "''") & "'" & _
                            " AND COD_ARTICULO='" & Replace(sPadre, "'", "''") & "' AND COD_ELEMENTO='" & Replace(sHijo, "'", "''") & "'"
                    ' The row is deleted at once. Only the list is refreshed, so the tree keeps
                    ' showing the removed element until RellenaArbol runs again.
                    _Sesion.Db.EjecutarSql(sSql, False)
                    TV_AfterSelect(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CerrarPantallaDeDespiecesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarPantallaDeDespiecesToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub RehacerListaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RehacerListaToolStripMenuItem.Click
        Me.RellenaArbol()
    End Sub

    Private Sub BCopiarLv_Click(sender As Object, e As EventArgs) Handles BCopiarLv.Click
        ' Copies the current contents of LV through the shared list-view helper.
        SW.Form.Control.LV.Copiar(Me.LV, True, False)
    End Sub

    Private Sub MaestroDespiecesMenuItem_Click(sender As Object, e As EventArgs) Handles MaestroDespiecesMenuItem.Click
        ' Opens the breakdown master screen with this form's ParentForm, and the tree is not
        ' rebuilt afterwards.
        _ST.Core.Empresa.Despieces.WinPantallaMaestro(Me.ParentForm, "")
    End Sub

End Class
End Namespace
