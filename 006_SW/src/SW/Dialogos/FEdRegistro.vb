' Builds an edit form for one table row from a SELECT. Descomponer splits the query into table and
' WHERE condition. Abrir then loads the row, or only the columns for a new record, creates a text
' box or check box per column and shows the form modally. Aceptar calls Grabar, which turns the
' boxes back into typed values through ValorDe. It writes them through the database object's
' NuevoRegistro or Actualizar, or, when EditarFila set a key column, through a parameterised
' UPDATE run by Comando. Defaults and the key must be set before the form is opened, because Abrir
' reads them while building the boxes.
Imports System.Text.RegularExpressions
Imports WF = System.Windows.Forms

Namespace SW
''' <summary>
''' Edits one record of a query "SELECT ... FROM table [WHERE ...]" as a list of labelled
''' boxes, one per column: EditarRegistro changes the row the query returns, NuevoRegistro
''' inserts a new row (with the defaults set by AsignaValorPorDefecto). Aceptar writes the
''' changes through the database object.
''' </summary>
Public Class FEdRegistro
    Inherits WF.Form

    Private ReadOnly _panel As New WF.TableLayoutPanel With {.Dock = WF.DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
    Private WithEvents BAceptar As New WF.Button With {.Text = "Aceptar"}
    Private ReadOnly BCancelar As New WF.Button With {.Text = "Cancelar", .DialogResult = WF.DialogResult.Cancel}
    ''' <summary>
    ''' Both dictionaries compare keys case-insensitively, so defaults and boxes match column names
    ''' whatever case the caller or the database uses.
    ''' </summary>
    Private ReadOnly _defectos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _cajas As New Dictionary(Of String, WF.Control)(StringComparer.OrdinalIgnoreCase)
    Private _db As SL.__DB
    Private _tabla As String
    Private _condicion As String
    Private _esNuevo As Boolean
    Private _columnas As DataColumnCollection
    Private _original As DataRow
    ''' <summary>
    ''' When non-empty, the row is read and updated by this column and _claveValor through
    ''' parameters instead of through _condicion.
    ''' </summary>
    Private _claveCampo As String = ""
    Private _claveValor As Object

    Public Sub New()
        _panel.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Absolute, 160))
        _panel.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 100))
        Dim botones As New WF.FlowLayoutPanel With {.Dock = WF.DockStyle.Bottom, .Height = 36, .FlowDirection = WF.FlowDirection.RightToLeft}
        botones.Controls.AddRange({BCancelar, BAceptar})
        Controls.Add(_panel)
        Controls.Add(botones)
        AcceptButton = BAceptar
        CancelButton = BCancelar
        StartPosition = WF.FormStartPosition.CenterScreen
        ClientSize = New Size(520, 420)
    End Sub

    ''' <summary>The value a new record starts with in that column.</summary>
    Public Sub AsignaValorPorDefecto(campo As String, valor As String)
        ' A later call for the same column replaces the earlier value.
        _defectos(campo) = valor
    End Sub

    Public Function EditarRegistro(db As SL.__DB, sql As String, Optional titulo As String = "", Optional padre As WF.Form = Nothing) As Boolean
        Return Abrir(db, sql, titulo, False, padre)
    End Function

    Public Function NuevoRegistro(db As SL.__DB, sql As String, Optional titulo As String = "", Optional padre As WF.Form = Nothing) As Boolean
        Return Abrir(db, sql, titulo, True, padre)
    End Function

    ''' <summary>Edits the row of tabla whose column claveCampo holds claveValor.</summary>
    Public Function EditarFila(db As SL.__DB, tabla As String, claveCampo As String, claveValor As Object, Optional titulo As String = "", Optional padre As WF.Form = Nothing) As Boolean
        _claveCampo = claveCampo
        _claveValor = claveValor
        ' Abrir appends the WHERE clause on the key to this query.
        Return Abrir(db, "SELECT * FROM " & tabla, titulo, False, padre)
    End Function

    ''' <summary>Runs a statement whose values are the parameters @p0, @p1... given in order; returns the rows affected.</summary>
    Friend Shared Function EjecutarConParametros(db As SL.__DB, sql As String, ParamArray valores As Object()) As Integer
        Return CInt(Comando(db, sql, valores, False))
    End Function

    Private Shared Function Comando(db As SL.__DB, sql As String, valores As Object(), leer As Boolean) As Object
        Using cmd = db.Conexion.CreateCommand
            cmd.CommandText = sql
            ' Parameters are named by position, so the i-th value becomes @p followed by i, and a
            ' Nothing value is sent as DBNull.
            For i As Integer = 0 To valores.Length - 1
                Dim p = cmd.CreateParameter
                p.ParameterName = "@p" & i
                p.Value = If(valores(i), DBNull.Value)
                cmd.Parameters.Add(p)
            Next
            ' A statement returns its affected row count, boxed. A query is loaded fully into a
            ' DataTable before the command is disposed.
            If Not leer Then Return cmd.ExecuteNonQuery
            Dim dt As New DataTable
            Using r = cmd.ExecuteReader
                dt.Load(r)
            End Using
            Return dt
        End Using
    End Function

    ''' <summary>Table and condition of "SELECT ... FROM table [alias] [WHERE condition] [ORDER BY ...]".</summary>
    Friend Shared Function Descomponer(sql As String, ByRef tabla As String, ByRef condicion As String) As Boolean
        ' Group 1 is the first token after FROM without spaces, commas or parentheses. A following
        ' word other than WHERE, ORDER or GROUP is taken as an alias and ignored. Group 2 lazily
        ' takes the text after WHERE up to an ORDER BY or GROUP BY clause or the end. Example:
        ' SELECT * FROM Clientes c WHERE Id=5 ORDER BY Nombre gives tabla Clientes and condicion
        ' Id=5.
        Dim m = Regex.Match(sql, "\bFROM\s+([^\s,()]+)(?:\s+(?!WHERE\b|ORDER\b|GROUP\b)\w+)?(?:\s+WHERE\s+(.*?))?(?:\s+ORDER\s+BY\s+.*|\s+GROUP\s+BY\s+.*)?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not m.Success Then Return False
        tabla = m.Groups(1).Value
        ' Without a WHERE clause group 2 is empty, so condicion becomes an empty string.
        condicion = m.Groups(2).Value.Trim
        Return True
    End Function

    Private Function Abrir(db As SL.__DB, sql As String, titulo As String, esNuevo As Boolean, padre As WF.Form) As Boolean
        Try
            _db = db
            _esNuevo = esNuevo
            ' A query the pattern does not match raises an error, which the Catch below shows
            ' before returning False.
            If Not Descomponer(sql, _tabla, _condicion) Then Throw New ArgumentException("Consulta no editable: " & sql)
            Dim dt As DataTable
            ' With a key column set, the row is read through a parameter bound to _claveValor;
            ' otherwise the query runs as given and its first row is edited.
            If _claveCampo <> "" Then
                dt = CType(Comando(db, sql & " WHERE " & _claveCampo & "=@p0", {_claveValor}, True), DataTable)
            Else
                dt = db.DataTable(sql)
            End If
            If dt Is Nothing Then Return False
            If Not esNuevo Then
                If dt.Rows.Count = 0 Then
                    Util.DarMensaje("Registro no encontrado")
                    Return False
                End If
                _original = dt.Rows(0)
            End If
            ' The columns are kept for Grabar; for a new record the query's rows serve only to
            ' supply this structure.
            _columnas = dt.Columns
            Me.Text = If(titulo <> "", titulo, If(esNuevo, "Nuevo registro", "Editar registro") & " - " & _tabla)
            For Each c As DataColumn In dt.Columns
                _panel.Controls.Add(New WF.Label With {.Text = c.ColumnName, .AutoSize = True, .Anchor = WF.AnchorStyles.Left})
                Dim caja As WF.Control
                If c.DataType Is GetType(Boolean) Then
                    caja = New WF.CheckBox
                Else
                    caja = New WF.TextBox With {.Dock = WF.DockStyle.Fill}
                End If
                Dim v As Object = Nothing
                If esNuevo Then
                    ' A new record starts with the configured defaults only; a column without one
                    ' keeps v as Nothing and starts empty.
                    If _defectos.ContainsKey(c.ColumnName) Then v = _defectos(c.ColumnName)
                Else
                    v = _original(c)
                End If
                If TypeOf caja Is WF.CheckBox Then
                    CType(caja, WF.CheckBox).Checked = StrExtensiones.A_Boolean_O(v)
                Else
                    caja.Text = Form.Control.LV.FormatearValor(v, "")
                    ' Auto-increment and read-only columns are shown but cannot be typed into.
                    If c.AutoIncrement OrElse c.ReadOnly Then CType(caja, WF.TextBox).ReadOnly = True
                End If
                _cajas(c.ColumnName) = caja
                _panel.Controls.Add(caja)
            Next
            ' True only when Aceptar has saved and closed the form; Cancelar or an error give
            ' False.
            Return ShowDialog(padre) = WF.DialogResult.OK
        Catch ex As Exception
            Util.MostrarError(ex, sql)
            Return False
        End Try
    End Function

    ''' <summary>The value of a box in the column's type: Nothing for an empty box.</summary>
    Private Function ValorDe(c As DataColumn) As Object
        Dim caja = _cajas(c.ColumnName)
        If TypeOf caja Is WF.CheckBox Then Return CType(caja, WF.CheckBox).Checked
        Dim t = caja.Text
        ' An empty box becomes Nothing, which Grabar skips on insert and compares against DBNull
        ' on update.
        If t = "" Then Return Nothing
        ' Numeric text goes through StrExtensiones.A_Decimal and then Convert.ChangeType to the
        ' column's type, so 12 typed for an Int32 column becomes the Integer 12.
        If SL.Datos.__Tipos.__EsNumerico(c.DataType) Then Return Convert.ChangeType(StrExtensiones.A_Decimal(t), c.DataType)
        If c.DataType Is GetType(Date) Then Return CDate(t)
        Return t
    End Function

    ''' <summary>Writes the record: an INSERT of the filled columns, or an UPDATE of the changed ones.</summary>
    Public Function Grabar() As Boolean
        Dim campos As New List(Of String), valores As New List(Of Object)
        For Each c As DataColumn In _columnas
            ' Auto-increment columns are never written.
            If c.AutoIncrement Then Continue For
            Dim v = ValorDe(c)
            If _esNuevo Then
                If v Is Nothing Then Continue For
            Else
                Dim antes = _original(c)
                ' Unchanged columns are skipped: either both are empty, or both are present with
                ' the same text form, so 5 and "5" count as equal. A box emptied by the user is
                ' written as a change.
                If (v Is Nothing AndAlso antes Is DBNull.Value) OrElse (v IsNot Nothing AndAlso antes IsNot DBNull.Value AndAlso Object.Equals(Convert.ToString(v), Convert.ToString(antes))) Then Continue For
            End If
            campos.Add(c.ColumnName)
            valores.Add(v)
        Next
        ' Nothing to write counts as success.
        If campos.Count = 0 Then Return True
        If _claveCampo <> "" Then
            ' SET parameters are numbered from 0 in column order, and the key takes the next
            ' number. Two changed columns A and B give A=@p0,B=@p1 and WHERE key=@p2.
            Dim sets = campos.Select(Function(c, i) c & "=@p" & i).ToList
            valores.Add(_claveValor)
            Return EjecutarConParametros(_db, "UPDATE " & _tabla & " SET " & String.Join(",", sets) & " WHERE " & _claveCampo & "=@p" & campos.Count, valores.ToArray) > 0
        End If
        ' Without a key or a WHERE condition the update cannot name its row, so it stops with this
        ' error.
        If Not _esNuevo AndAlso _condicion = "" Then Throw New InvalidOperationException("La consulta no identifica el registro: falta la condición WHERE")
        If _esNuevo Then Return _db.NuevoRegistro(_tabla, campos.ToArray, valores.ToArray) <> 0
        Return _db.Actualizar(_tabla, _condicion, campos.ToArray, valores.ToArray)
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            ' Errors from Grabar are shown and the form stays open, so the values can be
            ' corrected.
            If Grabar() Then DialogResult = WF.DialogResult.OK
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
