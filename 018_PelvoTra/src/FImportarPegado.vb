''' <summary>
''' Rows pasted from a spreadsheet (tab separated, the column names first) that the caller's function
''' imports; it tells how many it took and lists why it refused the others.
''' </summary>
Public Class FImportarPegado
    Inherits Form

    Private ReadOnly _importar As Func(Of DataTable, List(Of String), Integer)
    Public ReadOnly TDatos As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .WordWrap = False, .AcceptsTab = True, .AcceptsReturn = True}
    Public ReadOnly LErrores As New ListBox With {.Dock = DockStyle.Bottom, .Height = 120}
    Public ReadOnly LInfo As New ToolStripLabel

    Public Sub New(titulo As String, columnas As String, importar As Func(Of DataTable, List(Of String), Integer))
        _importar = importar
        Text = titulo
        Size = New Size(800, 500)
        Dim barra As New ToolStrip
        barra.Items.AddRange({New ToolStripButton("Importar", Nothing, Sub() Me.Importar()), New ToolStripButton("Cerrar", Nothing, Sub() Close()),
                              New ToolStripSeparator, New ToolStripLabel("Columnas: " & columnas), New ToolStripSeparator, LInfo})
        Controls.Add(TDatos)
        Controls.Add(LErrores)
        Controls.Add(barra)
    End Sub

    ''' <summary>The pasted rows as a table whose columns are named by the first row (upper case).</summary>
    Public Shared Function Tabla(texto As String) As DataTable
        Dim dt As New DataTable
        Dim filas() As String = texto.Replace(vbCrLf, vbLf).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        If filas.Length = 0 Then Return dt
        For Each c As String In filas(0).Split(vbTab)
            dt.Columns.Add(c.Trim.ToUpper)
        Next
        For Each f As String In filas.Skip(1)
            dt.Rows.Add(f.Split(vbTab).Take(dt.Columns.Count).Select(Function(v) v.Trim).ToArray)
        Next
        Return dt
    End Function

    Public Sub Importar()
        Dim errores As New List(Of String)
        Dim n As Integer
        Try
            n = _importar(Tabla(TDatos.Text), errores)
        Catch ex As Exception
            errores.Add(ex.Message)
        End Try
        LErrores.Items.Clear()
        LErrores.Items.AddRange(errores.ToArray)
        LInfo.Text = n & " importados, " & errores.Count & " errores"
    End Sub
End Class
