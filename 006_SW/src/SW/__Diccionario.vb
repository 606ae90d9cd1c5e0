' Shows a data dictionary in a window, with a tree of tables and their columns on the left and a
' read-only text box beside it. Each node keeps its detail text in Tag, and selecting a node
' copies that text into the box. The text comes from the dictionary's own table and field
' descriptions or, when no dictionary is given, from the database's table list and an empty query
' on each table. The instance method passes itself as the dictionary to the shared one.
Imports WF = System.Windows.Forms

Namespace SW
''' <summary>The data dictionary with its window: tables and columns in a tree, details beside.</summary>
Public Class __Diccionario
    Inherits SL.__Diccionario

    Public Function w_Mostrar(Optional padre As WF.Form = Nothing, Optional db As SL.__DB = Nothing) As Boolean
        Return __w_Mostrar(Me, padre, db)
    End Function

    ''' <summary>
    ''' Shows the dictionary (or, without one, the tables and columns the database itself
    ''' reports) as a tree. As an MDI child of padre when it is an MDI container.
    ''' </summary>
    Public Shared Function __w_Mostrar(Optional diccionario As SL.__Diccionario = Nothing, Optional padre As WF.Form = Nothing, Optional db As SL.__DB = Nothing) As Boolean
        Try
            Dim f As New WF.Form With {.Text = "Diccionario de datos", .Size = New Size(700, 500), .StartPosition = WF.FormStartPosition.CenterScreen}
            Dim arbol As New WF.TreeView With {.Dock = WF.DockStyle.Left, .Width = 280}
            Dim detalle As New WF.TextBox With {.Dock = WF.DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = WF.ScrollBars.Vertical}
            ' The fill box is added before the left-docked tree, so the tree takes its 280-point
            ' width first and the box fills the rest.
            f.Controls.Add(detalle)
            f.Controls.Add(arbol)
            If diccionario IsNot Nothing Then
                For Each t In diccionario.Tablas
                    Dim n = arbol.Nodes.Add(t.Nombre)
                    n.Tag = "Tabla: " & t.Nombre & vbCrLf & t.Descripcion
                    For Each c In t.Campos
                        n.Nodes.Add(New WF.TreeNode(c.Campo) With {.Tag = String.Join(vbCrLf, {
                            "Campo: " & c.Campo, "Tipo: " & c.Tipo, "Longitud: " & c.Longitud, "Descripción: " & c.Descripcion,
                            "Observación: " & c.Observacion, "Valor por defecto: " & c.ValorDefecto, "Valores posibles: " & c.ValoresPosibles,
                            "Editor: " & c.TipoEditor, "Admite nulos: " & c.AdmiteNulos, "Clave: " & c.Clave})})
                    Next
                Next
            ElseIf db IsNot Nothing Then
                Dim dt = db.Info.Tablas(True)
                If dt IsNot Nothing Then
                    For Each r As DataRow In dt.Rows
                        Dim nombre = r("TABLE_NAME").ToString
                        Dim n = arbol.Nodes.Add(nombre)
                        n.Tag = "Tabla: " & nombre
                        ' WHERE 1=0 returns no rows but still carries the columns and their types,
                        ' so each table costs a schema read and none of its data.
                        Dim cols = db.DataTable("SELECT * FROM " & nombre & " WHERE 1=0", Nothing, "Table", False)
                        If cols IsNot Nothing Then
                            For Each c As DataColumn In cols.Columns
                                n.Nodes.Add(New WF.TreeNode(c.ColumnName) With {.Tag = "Campo: " & c.ColumnName & vbCrLf & "Tipo: " & c.DataType.Name})
                            Next
                        End If
                    Next
                End If
            End If
            AddHandler arbol.AfterSelect, Sub(s, e) detalle.Text = Convert.ToString(e.Node.Tag)
            ' As an MDI child the window is shown without waiting; otherwise it is modal, and True
            ' comes back only once it is closed.
            If padre IsNot Nothing AndAlso padre.IsMdiContainer Then
                f.MdiParent = padre
                f.Show()
            Else
                f.ShowDialog(padre)
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
            Return False
        End Try
    End Function
End Class
End Namespace
