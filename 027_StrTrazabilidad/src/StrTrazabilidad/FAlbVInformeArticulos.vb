' Shows sales delivery-note lines summed per article, narrowed by a free SQL condition, and rolls
' them up through the article classification tree. RellenaLista runs the grouped query into the
' list view and works out a unit price per row. It then adds a header row and a "Totales" root to
' the tree. RellenaArbol loads classification children from TbArtClasificacion, and PonDatosRama
' appends each branch's totals by summing matching list-view rows. The tree therefore depends on
' the list view being filled first, and expanding a node reloads its children.
Imports SW
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FAlbVInformeArticulos
    ''' <summary>
    ''' Inserted verbatim after " AND " in the query, so it may refer to aliases C (header table)
    ''' and L (line table); when empty, nothing is loaded.
    ''' </summary>
    Public Filtro As String
    ''' <summary>
    ''' When set, closing this form ends the whole application through End rather than just closing
    ''' the window.
    ''' </summary>
    Public FinalizarAlCerrar As Boolean
    Private Sub FAlbVInformeArticulos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If FinalizarAlCerrar Then End
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FAlbVInformeArticulos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Without a filter the form opens empty and keeps its normal size.
            If Filtro <> "" Then
                RellenaLista()
                Me.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Both controls are cleared first, so each call rebuilds the list and tree from scratch.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try
            TV.Nodes.Clear()
            LV.Items.Clear()
            If Filtro = "" Then
                MsgBox("No se ha indicado ningún filtro")
                Exit Function
            End If

            'rellenamos el list-view con los artículos filtrados para saber las cantidades

            Dim SQL As String, Columnas As Form.Control.LV.PropiedadesColumnas()

            SQL = "SELECT L.COD_ARTICULO,L.CONCEPTO,SUM(L.UD_REAL) AS UD,SUM(L.KG_REAL) AS KG,0 AS PRECIO,SUM(L.BASE_EUR) AS IMPORTE"
            SQL &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L"
            SQL &= " WHERE L.COD_PEDIDO=C.COD_PEDIDO "

            If Filtro <> "" Then
                SQL &= " AND " & Filtro
            End If
            ' Lines with zero real kg are dropped individually, but a group's summed Kg can still
            ' be zero if its lines cancel out.
            SQL &= " AND L.KG_REAL<>0"
            SQL &= " GROUP BY L.COD_ARTICULO,L.CONCEPTO"
            SQL &= " ORDER BY L.COD_ARTICULO"

            ' Indexes 3 and 5 match the KG and IMPORTE positions in the SELECT list, giving them
            ' weight and euro formats.
            ReDim Columnas(1)
            Columnas(0).Columna = 3
            Columnas(0).Formato = _ST.Core.FormatoPeso
            Columnas(1).Columna = 5
            Columnas(1).Formato = Gl_FormatoEur
            _Sesion.Db.LV_Rellenar(LV, SQL, Nothing, Columnas, True, 0, True, False)
            ' PRECIO comes back from the query as 0 and is replaced by a weighted price, e.g. 120
            ' € over 40 kg gives 3.
            For Each LVI As ListViewItem In LV.Items
                Dim Importe As Double = LVI.SubItems(5).Text.A_Double
                Dim Kg As Double = LVI.SubItems(3).Text.A_Double
                If Kg = 0 Then
                    LVI.SubItems(4).Text = ""
                Else
                    LVI.SubItems(4).Text = Format(Importe / Kg, Gl_FormatoEur)
                End If
            Next

            'rellenamos el árbol con las clasificaciones de los artículos encontrados
            Dim N As TreeNode

            ' Header row only: it has no Tag and carries no totals; padding widths match those
            ' used by PonDatosRama.
            N = TV.Nodes.Add("Clasificación de artículos".STR_PonEspacios(42, False, False) &
                             "Ud".STR_PonEspacios(12, True, False) & "Kg".STR_PonEspacios(14, True, False) & "Precio".STR_PonEspacios(14, True, False) & "Importe".STR_PonEspacios(16, True, False))
            ' Empty Tag makes RellenaArbol load classifications with no parent, and makes
            ' PonDatosRama match every list row for the grand total.
            N = TV.Nodes.Add("Totales".STR_PonEspacios(42, False, False))
            N.Tag = ""
            RellenaArbol("", N, False)

            PonDatosRama(N)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub CerrarMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click
        Me.Close()
    End Sub

    Private Sub RellenaListaMenuItem_Click(sender As Object, e As EventArgs) Handles RellenaListaMenuItem.Click
        RellenaLista()
    End Sub

    Private Sub FiltroSqlMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroSqlMenuItem.Click
        Try
            Dim Txt As String = Filtro
            ' The filter is replaced and the data reloaded only when the input box returns True.
            If Util.StrInputBox("Filtro actual:", Txt, False, False, "", False, True, False, False) Then
                Filtro = Txt
                RellenaLista()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub CopiarListadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarListadoToolStripMenuItem.Click
        Form.Control.LV.Copiar(LV, True, False)
    End Sub


    ''' <summary>
    ''' With RellenarNietos False each child gets a placeholder; with True each child's own children
    ''' are loaded, and those get placeholders in turn.
    ''' </summary>
    Private Function RellenaArbol(ByVal Padre As String, ByVal Nodo As TreeNode, Optional RellenarNietos As Boolean = False) As Boolean
        Try
            Dim SQL As String, Tabla As DataTable

            Nodo.Nodes.Clear()
            SQL = "SELECT Codigo,Descripcion FROM TbArtClasificacion "
            If Padre = "" Then
                SQL &= " WHERE Padre IS NULL"
            Else
                SQL &= " WHERE Padre=" & _Sesion.Db.Sql.PonComillas(Padre)
            End If
            SQL &= " ORDER BY Codigo"
            Tabla = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
            ' With no child rows the node stays empty after the Clear above, so it loses its
            ' expand glyph.
            If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then Exit Function

            Dim Txt As String
            For Each Hijo As DataRow In Tabla.Rows
                Txt = Hijo(0).ToString.STR_PonEspacios(8, False, False)

                ' Width shrinks by 3 per tree level to offset indentation: 31 under a level-0
                ' node, 28 under a level-1 node.
                Txt &= Hijo(1).ToString.STR_PonEspacios(31 - (Nodo.Level * 3), False, True)
                Dim Nieto As TreeNode = Nodo.Nodes.Add(Txt)
                Nieto.Tag = Hijo(0).ToString
                If RellenarNietos Then
                    RellenaArbol(Hijo(0).ToString, Nieto, False)
                Else
                    ' The "~" child only makes the node expandable; TV_AfterExpand clears it and
                    ' loads the real children.
                    Nieto.Nodes.Add("~")
                End If
                PonDatosRama(Nieto)
            Next

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns True after appending totals; returns False without changes when the node or its Tag
    ''' is missing.
    ''' </summary>
    Private Function PonDatosRama(ByVal Nodo As TreeNode) As Boolean
        Try
            If Nodo Is Nothing OrElse Nodo.Tag Is Nothing Then GoTo Fin

            Dim Cod As String = Nodo.Tag.ToString & "*"

            Dim Ud As Double, Kg As Double, Importe As Double
            For Each LVI As ListViewItem In LV.Items
                ' Rows are matched by article-code prefix, so a classification code totals every
                ' article whose code starts with it.
                If LVI.SubItems(0).Text Like Cod & "*" Then
                    Ud += LVI.SubItems(2).Text.A_Double
                    Kg += LVI.SubItems(3).Text.A_Double
                    Importe += LVI.SubItems(5).Text.A_Double
                End If
            Next

            Nodo.Text &= Format(Ud, "").STR_PonEspacios(12, True, False)
            Nodo.Text &= Format(Kg, _ST.Core.FormatoPeso).STR_PonEspacios(14, True, False)


            ' Fourteen spaces keep the Importe column aligned when no price can be computed.
            If Kg = 0 Then
                Nodo.Text &= Space(14)
            Else
                Dim Precio As Double = Importe / Kg
                Nodo.Text &= Format(Precio, Gl_FormatoEur).STR_PonEspacios(14, True, False)
            End If
            Nodo.Text &= Format(Importe, Gl_FormatoEur).STR_PonEspacios(16, True, False)
            PonDatosRama = True
            Exit Function
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
Fin:
        Exit Function
    End Function

    Private Sub TV_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TV.AfterExpand
        Try
            ' Every expansion requeries the database, so totals reflect the list view as it
            ' currently stands.
            RellenaArbol(e.Node.Tag.ToString, e.Node, True)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TV_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV.AfterSelect
    End Sub

End Class
End Namespace
