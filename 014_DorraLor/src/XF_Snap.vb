''' <summary>
''' Document window of the lists and edit screens: the template z_RutaSnap with the parameters
''' and the data sources handed to it. The document engine is not part of the suite, so the
''' window shows the template path and lists the parameters it would merge.
''' </summary>
Public Class XF_Snap

    Public z_Tipo As String
    Public z_IdiomaParametros As String
    Public z_RutaSnap As String

    Private ReadOnly _db As SW.__DB
    Private ReadOnly _parametros As New DataTable("Parametros")
    Private ReadOnly _origenes As New DataSet("Origenes")

    Public Sub New(db_ As SW.__DB)
        InitializeComponent()
        _db = db_
        _parametros.Columns.Add("Nombre", GetType(String))
        _parametros.Columns.Add("Tipo", GetType(String))
        _parametros.Columns.Add("Valor", GetType(String))
    End Sub

    ''' <summary>
    ''' Adds the parameter nombre, or replaces its value when it exists.
    ''' </summary>
    Public Function GenerarParametro(nombre As String, tipo As Type, valor As Object) As Boolean
        Dim texto As String = If(valor Is Nothing OrElse IsDBNull(valor), "", valor.ToString)
        For Each r As DataRow In _parametros.Rows
            If r("Nombre").ToString = nombre Then
                r("Tipo") = tipo.Name
                r("Valor") = texto
                Return True
            End If
        Next
        _parametros.Rows.Add(nombre, tipo.Name, texto)
        Return True
    End Function

    ''' <summary>
    ''' One parameter per column of the row, named prefijo plus the column name. No row adds none.
    ''' </summary>
    Public Function GenerarParametros(prefijo As String, dr As DataRow) As Boolean
        If dr Is Nothing Then Return False
        For Each c As DataColumn In dr.Table.Columns
            GenerarParametro(prefijo & c.ColumnName, c.DataType, dr(c))
        Next
        Return True
    End Function

    ''' <summary>
    ''' Hands a table to the document under the name nombre.
    ''' </summary>
    Public Function GenerarDataSource(nombre As String, dt As DataTable) As Boolean
        Dim copia = dt.Copy()
        copia.TableName = nombre
        If _origenes.Tables.Contains(nombre) Then _origenes.Tables.Remove(nombre)
        _origenes.Tables.Add(copia)
        Return True
    End Function

    Private Sub XF_Snap_Load(sender As Object, e As EventArgs) Handles Me.Load
        LPlantilla.Text = z_RutaSnap & If(IO.File.Exists(z_RutaSnap), "", " (no existe)")
        GridParametros.DataSource = _parametros
    End Sub

End Class
