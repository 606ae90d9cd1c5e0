' Edits one row of S_Perfiles, which holds a profile's description, observation and one access
' column for each named tree node. On load, RellenaPerfil reads the row for _Perfil into the text
' boxes and sets the check of each node whose Name matches an access column. On accept,
' GrabarDatos first creates the profile if _Perfil is empty. It then writes everything back in a
' single UPDATE built by SqlNodos. The _HayCambios flag links the two paths: edit events set it,
' loading clears it, and saving is skipped while it is False.
Namespace StrTrazabilidad
Friend Class FPerfil

    ''' <summary>
    ''' Code of the profile being edited; it must be set before the form loads. An empty string
    ''' means a new profile that is created when saving.
    ''' </summary>
    Public _Perfil As String
    ''' <summary>
    ''' True once the user has changed text or checks after loading; GrabarDatos writes nothing
    ''' while it is False.
    ''' </summary>
    Private _HayCambios As Boolean


    Private Sub FPerfil_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            SW.Form.Control.TV.EventoAfterCheck(TV) ' Controla la propagación del evento check
            RellenaPerfil()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Function RellenaPerfil() As Boolean
        Try
            If _Perfil <> "" Then

                Dim Sql As String = "SELECT * FROM S_Perfiles WHERE Perfil=" & _ST.Core.dbComunes.SQL.PonComillas(_Perfil)
                Dim Tabla As DataTable = _ST.Core.dbComunes.DataTable(Sql)

                If Not Tabla Is Nothing AndAlso Tabla.Rows.Count > 0 Then
                    Dim FilaDatos As DataRow = Tabla.Rows(0)
                    ' Any column other than the three fixed ones is read as an access flag. Its
                    ' value goes through A_Boolean and is applied to the node of the same name,
                    ' compared case-insensitively, searched under every root node.
                    For Each Col As DataColumn In Tabla.Columns
                        Select Case Col.ColumnName.ToUpper
                            Case "PERFIL" : LPerfil.Text = FilaDatos(Col).ToString
                            Case "DESCRIPCION" : TPerfil.Text = FilaDatos(Col).ToString
                            Case "OBSERVACION" : TObservacion.Text = FilaDatos(Col).ToString
                            Case Else
                                ' Si llego aquí es un acceso del perfil
                                For Each Nodo As TreeNode In TV.Nodes
                                    Call MarcarNodos(Nodo, Col.ColumnName, _ST.Core.dbComunes.A_Boolean(FilaDatos(Col.ColumnName)))
                                Next
                        End Select
                    Next
                End If
            End If

            'Expandir los nodos con hijos que no tengan todos el mismo valor
            For Each Padre As TreeNode In TV.Nodes
                ' A root expands only when its direct children disagree. For example, with
                ' children checked True, True, False, the third differs from ValorCompara (True),
                ' so SeExpande is set. Roots with no children or a single child never expand, and
                ' deeper levels are not compared.
                Dim n As Integer = 0
                Dim ValorCompara As Boolean = False
                Dim SeExpande As Boolean = False
                For Each Nodo As TreeNode In Padre.Nodes
                    n += 1
                    Dim Valor As Boolean = Nodo.Checked
                    If n > 1 Then
                        If Valor <> ValorCompara Then
                            SeExpande = True
                            Exit For
                        Else
                            ValorCompara = Valor
                        End If
                    Else
                        ValorCompara = Valor
                    End If
                Next
                If SeExpande Then
                    Padre.Expand()
                End If
            Next

            ' Si no tiene depósito, lo eliminamos del árbol
            If Not _ST.Modulos.EstaActivado("Deposito") Then TV.Nodes("_Deposito").Remove()

            ' Filling the text boxes and checks above raises TextChanged and AfterCheck, which set
            ' the flag. Clearing it here means that opening and accepting without edits writes
            ' nothing.
            _HayCambios = False

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Depth-first search by name. A match among the direct children returns at once. Results of
    ''' the recursive calls are ignored, so the loop goes on to the siblings after a deeper match.
    ''' </summary>
    Private Function MarcarNodos(ByRef Padre As TreeNode, ByVal Columna As String, ByVal Valor As Boolean) As Boolean
        Try
            If Padre.Name.ToUpper = Columna.ToUpper Then
                Padre.Checked = Valor
                Return True
            Else
                For Each Nodo As TreeNode In Padre.Nodes
                    If Nodo.Name.ToUpper = Columna.ToUpper Then
                        Nodo.Checked = Valor
                        Return True
                    Else
                        Call MarcarNodos(Nodo, Columna, Valor)
                    End If
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub TV_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterCheck
        _HayCambios = True
    End Sub

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        Try
            ' The form closes only when the save reports success. On False it stays open with the
            ' user's edits intact.
            If GrabarDatos() Then Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TPerfil_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPerfil.TextChanged
        _HayCambios = True
    End Sub

    Private Sub TObservacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TObservacion.TextChanged
        _HayCambios = True
    End Sub

    ''' <summary>
    ''' Returns True when there is nothing to save or when the UPDATE affected at least one row.
    ''' Every other path returns False or the default.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Try
            If _HayCambios Then
                'Creamos o grabamos
                If _Perfil = "" Then
                    'Crear uno nuevo
                    Dim NuevoPerfil As String = InputBox("Código del perfil:")
                    ' InputBox returns an empty string when cancelled, so this leaves with the
                    ' default False and the form stays open.
                    If NuevoPerfil = "" Then Exit Function

                    If _ST.Core.Sistema.Perfiles.Existe(NuevoPerfil) Then
                        'Ya existe el perfil
                        MsgBox("El perfil '" & NuevoPerfil & "' ya existe")
                        Return False
                    End If

                    Dim Columnas() As String = {"Perfil", "Descripcion"}
                    Dim Valores() As Object = {NuevoPerfil, TPerfil.Text}
                    ' Only the code and the description are inserted here. The observation and the
                    ' access flags reach the new row through the UPDATE below, which now finds it
                    ' by _Perfil.
                    Dim CodigoNuevo = _ST.Core.Sistema.Perfiles.Nuevo(Columnas, Valores)
                    If CodigoNuevo Is Nothing Then 'Hubo un error
                        MsgBox("Error grabando")
                        Return False
                    End If
                    ' From now on _Perfil is set, so a second save from this same form updates
                    ' instead of creating again.
                    _Perfil = NuevoPerfil
                    LPerfil.Text = NuevoPerfil
                End If

                'Grabar
                Dim Sql As String = "UPDATE S_Perfiles SET Descripcion=" & _ST.Core.dbComunes.SQL.PonComillas(TPerfil.Text)
                Dim Observacion As String = TObservacion.Text
                Sql &= ",Observacion=" & _ST.Core.dbComunes.SQL.PonComillas(Observacion)
                ' Each root adds a ",Column=0|1" fragment for itself and for every descendant, so
                ' the SET list grows in tree order.
                For Each Nodo As TreeNode In TV.Nodes
                    Sql &= SqlNodos(Nodo)
                Next
                Sql &= " WHERE Perfil=" & _ST.Core.dbComunes.SQL.PonComillas(_Perfil)
                If _ST.Core.dbComunes.EjecutarSql(Sql) <> 0 Then
                    'La descripcion no puede estar vacía porque romperia el theme
                    Sql = "UPDATE S_Perfiles SET Descripcion='--' WHERE Descripcion IS NULL OR Descripcion=''"
                    ' This correction runs over the whole table, not only the profile just saved.
                    _ST.Core.dbComunes.EjecutarSql(Sql)
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Walks the tree in preorder and emits one assignment per node. A checked node "Ventas" gives
    ''' CInt(True) = -1, and Abs turns that into ",Ventas=1"; unchecked gives ",Ventas=0". Names are
    ''' placed unquoted, so they must be valid column names of S_Perfiles.
    ''' </summary>
    Private Function SqlNodos(ByRef Padre As TreeNode) As String
        Try
            Dim Sql As String = ""
            Dim Columna As String = Padre.Name
            If Columna.Substring(0, 1) <> "_" Then ' Los nodos que empiezan por "_" solo agrupan
                Sql &= "," & Columna & "=" & Math.Abs(CInt(Padre.Checked))
            End If
            For Each Nodo As TreeNode In Padre.Nodes
                Sql &= SqlNodos(Nodo)
            Next
            Return Sql
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    Private Sub BExpandirTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BExpandirTodo.Click
        TV.ExpandAll()
    End Sub

    Private Sub BContraerTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BContraerTodo.Click
        TV.CollapseAll()
    End Sub

    Private Sub BMarcarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMarcarTodo.Click
        Try
            For Each Nodo As TreeNode In TV.Nodes
                MarcarTodo(Nodo, True)
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the check on the node and on every descendant. Each assignment raises AfterCheck, so
    ''' using this marks the form as changed.
    ''' </summary>
    Private Function MarcarTodo(ByVal Padre As TreeNode, ByVal Valor As Boolean) As Boolean
        Try
            Padre.Checked = Valor
            For Each Nodo As TreeNode In Padre.Nodes
                MarcarTodo(Nodo, Valor)
            Next
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' Unchecks the whole tree, so a following save writes 0 to every access column still present
    ''' in it.
    ''' </summary>
    Private Sub BDesmarcarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDesmarcarTodo.Click
        Try
            For Each Nodo As TreeNode In TV.Nodes
                MarcarTodo(Nodo, False)
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TV_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect

    End Sub
End Class
End Namespace
