''' <summary>
''' Fills a TreeList from a DataTable whose rows name their parent: the key column and the parent
''' column give the tree, and the leading key columns are hidden.
''' </summary>
Public Class __XtraTree

    Public ReadOnly Property z_TreeList As DevExpress.XtraTreeList.TreeList
    Public Property TipoLista As String
    Public Property CodigoLista As String

    Public Sub New(treeList_ As DevExpress.XtraTreeList.TreeList, tipoLista_ As String, codigoLista_ As String)
        z_TreeList = treeList_
        TipoLista = tipoLista_
        CodigoLista = codigoLista_
    End Sub

    ''' <summary>
    ''' Shows dt as a tree: campoClave identifies each row and campoPadre names the row it hangs
    ''' from (a parent that is not in the table makes a root). The first columnasOcultas columns
    ''' are hidden, and expandir opens every node.
    ''' </summary>
    Public Function RellenaLista(dt As DataTable, columnasOcultas As Integer, campoClave As String, campoPadre As String, expandir As Boolean) As Boolean
        Try
            With z_TreeList
                .DataSource = Nothing
                .Columns.Clear()
                .KeyFieldName = campoClave
                .ParentFieldName = campoPadre
                .DataSource = dt
                If dt IsNot Nothing Then
                    For i As Integer = 0 To Math.Min(columnasOcultas, dt.Columns.Count) - 1
                        Dim c = .Columns(dt.Columns(i).ColumnName)
                        If c IsNot Nothing Then c.Visible = False
                    Next
                End If
                .RefreshDataSource()
                If expandir Then .ExpandAll()
            End With
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Function VaciarLista() As Boolean
        z_TreeList.DataSource = Nothing
        Return True
    End Function

End Class
