' A parameterized query fills a read-only grid, with the button bar on top and a row count below.
' Rellenar is the single refresh path: OnLoad, the Actualizar button, Enter in any filter box, and
' each successful add, edit or delete all call it. Rellenar first calls Preparar, so a derived
' window rebuilds Sql and Valores, usually through Consulta, from its filters' current text. Db
' falls back to the session's database at load, after any value set beforehand.
Namespace StrTrazabilidad
    ''' <summary>
    ''' The plain list window that the program's simple list windows derive from: the
    ''' rows of a query (values as parameters), refreshed on demand. With Tabla set,
    ''' its rows can be added, edited and deleted (the first column identifies a row); Nuevo
    ''' replaces the new-row step when given. A derived window builds its query in Preparar, from
    ''' the values its caller set before showing it.
    ''' </summary>
    Public Class FListaDatos
        Inherits Form
        Protected Sql As String
        Protected Valores() As Object
        ''' <summary>
        ''' Left Nothing until OnLoad, unless set earlier. A Preparar override can still replace it,
        ''' since Rellenar calls Preparar after OnLoad has set it.
        ''' </summary>
        Protected Db As SL.__DB
        Public Property Tabla As String = ""
        ''' <summary>
        ''' Returns True when something was added, which triggers the reload. It also shows the
        ''' Nuevo button without Tabla.
        ''' </summary>
        Friend Nuevo As Func(Of Boolean)
        ''' <summary>
        ''' The grid is never edited in place; changes go through SW.FEdRegistro or Nuevo.
        ''' </summary>
        Protected ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                                                          .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
        Protected ReadOnly Barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        Protected ReadOnly LInfo As New Label With {.Dock = DockStyle.Bottom, .Height = 20}
        Private ReadOnly BNuevo As New Button With {.Text = "Nuevo", .AutoSize = True}
        Private ReadOnly BEditar As New Button With {.Text = "Editar", .AutoSize = True}
        Private ReadOnly BBorrar As New Button With {.Text = "Borrar", .AutoSize = True}

        ''' <summary>
        ''' Used by windows that set Text themselves and build the query in Preparar.
        ''' </summary>
        Public Sub New()
            Me.New("", "")
        End Sub

        Public Sub New(titulo As String, sql As String, ParamArray valores() As Object)
            Text = titulo
            Me.Sql = sql
            Me.Valores = valores
            Size = New Size(900, 600)
            Dim bActualizar As New Button With {.Text = "Actualizar", .AutoSize = True}
            Dim bImprimir As New Button With {.Text = "Imprimir", .AutoSize = True}
            Dim bCerrar As New Button With {.Text = "Cerrar", .AutoSize = True}
            AddHandler bActualizar.Click, Sub() Rellenar()
            AddHandler bImprimir.Click, Sub() Imprimir()
            AddHandler BNuevo.Click, Sub() NuevaFila()
            AddHandler BEditar.Click, Sub() EditarFila()
            AddHandler Grid.CellDoubleClick, Sub() EditarFila()
            AddHandler BBorrar.Click, Sub() BorrarFila()
            AddHandler bCerrar.Click, Sub() Close()
            ' Grid is added first so it fills the space left after Barra docks at the top and
            ' LInfo at the bottom.
            Barra.Controls.AddRange({bActualizar, BNuevo, BEditar, BBorrar, bImprimir, bCerrar})
            Controls.Add(Grid)
            Controls.Add(LInfo)
            Controls.Add(Barra)
        End Sub

        ''' <summary>A filter box in the bar: Enter refreshes the list.</summary>
        Protected Function NuevoFiltro(etiqueta As String, Optional ancho As Integer = 100) As TextBox
            Dim t As New TextBox With {.Width = ancho}
            AddHandler t.KeyDown, Sub(s, e)
                                      ' SuppressKeyPress keeps the Enter key from reaching the box
                                      ' itself.
                                      If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : Rellenar()
                                  End Sub
            Barra.Controls.Add(New Label With {.Text = etiqueta, .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
            Barra.Controls.Add(t)
            Return t
        End Function

        ''' <summary>Builds Sql and Valores from what the caller set; the base keeps the ones given.</summary>
        Protected Overridable Sub Preparar()
        End Sub

        ''' <summary>Sql from a base query, its conditions with a value (an empty value drops the condition; ? stands for the value) and an order (or GROUP BY ... ORDER BY ...).</summary>
        Protected Sub Consulta(sqlBase As String, orden As String, ParamArray condiciones() As (Condicion As String, Valor As Object))
            ' With ("EQUIVALENCIA=?", "E1") and orden "EQUIVALENCIA,CODIGO_INI", Sql becomes base
            ' & " WHERE EQUIVALENCIA=@p0 ORDER BY EQUIVALENCIA,CODIGO_INI" and Valores is {"E1"}.
            ' Numbers follow only the kept conditions, so if the first condition is dropped, the
            ' second becomes @p0.
            Dim w As New List(Of String), v As New List(Of Object)
            For Each c In condiciones
                ' A number such as 0 prints as "0", so it is kept as a condition.
                If c.Valor Is Nothing OrElse c.Valor.ToString = "" Then Continue For
                w.Add(c.Condicion.Replace("?", "@p" & v.Count))
                v.Add(c.Valor)
            Next
            Sql = sqlBase
            ' A base that already has " WHERE " gets its new conditions joined with AND.
            If w.Count > 0 Then Sql &= If(sqlBase.Contains(" WHERE "), " AND ", " WHERE ") & String.Join(" AND ", w)
            ' A GROUP BY order is appended as given, after a single space.
            If orden <> "" Then Sql &= If(orden.StartsWith("GROUP BY"), " ", " ORDER BY ") & orden
            Valores = v.ToArray
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            If Db Is Nothing Then Db = _Sesion.Db
            ' Edit and delete need Tabla; new needs Tabla or Nuevo.
            BNuevo.Visible = Nuevo IsNot Nothing OrElse Tabla <> ""
            BEditar.Visible = Tabla <> ""
            BBorrar.Visible = Tabla <> ""
            Rellenar()
        End Sub

        Public Overridable Sub Rellenar()
            Try
                If Db Is Nothing Then Return
                Preparar()
                ' With no query the grid keeps what it showed.
                If String.IsNullOrEmpty(Sql) Then Return
                Dim dt = ConsultaDT(Db, Sql, If(Valores, New Object() {}))
                Grid.DataSource = dt
                LInfo.Text = dt.Rows.Count & " filas"
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>The row under the cursor, or Nothing.</summary>
        Public ReadOnly Property FilaActual As DataRow
            Get
                Dim v = TryCast(Grid.CurrentRow?.DataBoundItem, DataRowView)
                Return v?.Row
            End Get
        End Property

        ''' <summary>Prints the list: the title, then the columns and each row, tab separated, one a line.</summary>
        Public Sub Imprimir()
            ' The DataSource is a DataTable only once Rellenar has succeeded, so before that
            ' nothing prints.
            Dim dt = TryCast(Grid.DataSource, DataTable)
            If dt Is Nothing Then Return
            Dim lineas As New List(Of String) From {Text, "", String.Join(vbTab, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))}
            For Each r As DataRow In dt.Rows
                lineas.Add(String.Join(vbTab, r.ItemArray.Select(Function(v) Convert.ToString(v))))
            Next
            ' i lives outside the handler, so each page resumes where the previous one stopped.
            ' With 150 lines and room for 60 per page, the pages hold 60, 60 and 30.
            Dim i = 0
            Using doc As New Drawing.Printing.PrintDocument With {.DocumentName = Text}, f As New Font("Courier New", 8)
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim y = e.MarginBounds.Top
                                              Do While i < lineas.Count AndAlso y + f.Height < e.MarginBounds.Bottom
                                                  e.Graphics.DrawString(lineas(i), f, Brushes.Black, e.MarginBounds.Left, y)
                                                  y += f.Height
                                                  i += 1
                                              Loop
                                              e.HasMorePages = i < lineas.Count
                                          End Sub
                Using d As New PrintDialog With {.Document = doc}
                    ' Printing starts only when the dialog is accepted.
                    If d.ShowDialog(Me) = DialogResult.OK Then doc.Print()
                End Using
            End Using
        End Sub

        Private Sub NuevaFila()
            ' A given Nuevo takes precedence over the generic new-record form for Tabla.
            If Nuevo IsNot Nothing Then
                If Nuevo() Then Rellenar()
            ElseIf Tabla <> "" AndAlso New SW.FEdRegistro().NuevoRegistro(Db, "SELECT * FROM " & Tabla, Text, Me) Then
                Rellenar()
            End If
        End Sub

        Private Sub EditarFila()
            Dim r = FilaActual
            If Tabla = "" OrElse r Is Nothing Then Return
            ' The first column's name and value identify the row to edit.
            If New SW.FEdRegistro().EditarFila(Db, Tabla, r.Table.Columns(0).ColumnName, r(0), Text, Me) Then Rellenar()
        End Sub

        Private Sub BorrarFila()
            Dim r = FilaActual
            If Tabla = "" OrElse r Is Nothing Then Return
            If MsgBox("¿Borrar " & r(0).ToString & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return
            ' The row is deleted by its first column's value, bound as @p0.
            EjecutarParam(Db, "DELETE FROM " & Tabla & " WHERE " & r.Table.Columns(0).ColumnName & "=@p0", r(0))
            Rellenar()
        End Sub
    End Class
End Namespace
