' Edits one database row as a grid with one line per column (name and text). On load, the row
' matching the condition is read, or a new row is prepared from the starting values. Key columns
' are read-only for existing rows only. On OK, only changed fields are written through Actualizar,
' or every field through NuevoRegistro for a new row, and then Guardado runs. Subclasses supply
' the table, condition, keys and starting values, and FrmSeccion overrides Guardado.
Imports StrExtensiones

''' <summary>
''' Edits one row of a table, a field a line (FInformeProp, FrmSeccion and XF_Grafico are its
''' screens). Without a row for the condition, a new one is written with the given starting values.
''' OK is returned once the row is saved.
''' </summary>
Public Class FEdicionFila
    Protected ReadOnly _db As SW.__DB
    Private ReadOnly _tabla As String
    Private _condicion As String
    Private ReadOnly _nuevos As IDictionary(Of String, Object)
    Private ReadOnly _claves As String()
    Private _fila As DataRow
    Private _esNuevo As Boolean

    Public Sub New(ByVal db As SW.__DB, ByVal titulo As String, ByVal tabla As String, ByVal condicion As String,
                   Optional ByVal nuevos As IDictionary(Of String, Object) = Nothing, Optional ByVal claves As String = "")
        InitializeComponent()
        Text = titulo
        _db = db
        _tabla = tabla
        _condicion = condicion
        ' A Nothing dictionary becomes an empty one, so a new row then starts with no values set.
        _nuevos = If(nuevos, New Dictionary(Of String, Object))
        ' Keys are upper-cased and split on commas without trimming, so "INFORME, SECCION" would
        ' not protect SECCION. An empty string protects no column.
        _claves = claves.ToUpper.Split(","c)
    End Sub

    Public ReadOnly Property EsNuevo As Boolean
        Get
            Return _esNuevo
        End Get
    End Property

    Private Sub FEdicionFila_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' An empty condition becomes 1=0, which returns no rows and so always starts a new
            ' row. The condition is added to the SQL text exactly as given.
            Dim Dt As DataTable = _db.DataTable("SELECT * FROM " & _tabla & " WHERE " & If(_condicion = "", "1=0", _condicion), Nothing, "Table", False)
            If Dt Is Nothing Then Throw New InvalidOperationException("No se puede leer " & _tabla)
            ' When several rows match, the first one is shown. Saving uses the same condition, so
            ' all matching rows are updated.
            _esNuevo = Dt.Rows.Count = 0
            If _esNuevo Then
                _fila = Dt.NewRow
                For Each Par In _nuevos
                    ' Starting values for columns that are not in the table are ignored, and
                    ' Nothing is stored as DBNull.
                    If Dt.Columns.Contains(Par.Key) Then _fila(Par.Key) = If(Par.Value, DBNull.Value)
                Next
            Else
                _fila = Dt.Rows(0)
            End If
            For Each Col As DataColumn In Dt.Columns
                Dim I As Integer = Grid.Rows.Add(Col.ColumnName, If(IsDBNull(_fila(Col)), "", _fila(Col).ToString))
                ' On a new row the key columns stay editable, so the key can still be typed in.
                Grid.Rows(I).ReadOnly = Not _esNuevo AndAlso _claves.Contains(Col.ColumnName.ToUpper)
                ' The Tag keeps the DataColumn, so saving can convert each text to that column's
                ' type.
                Grid.Rows(I).Tag = Col
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            ' On a load error the dialog result becomes Cancel, which tells the caller nothing was
            ' edited.
            DialogResult = DialogResult.Cancel
        End Try
    End Sub

    ''' <summary>The text of a field as a value of its column; "" is NULL.</summary>
    Private Shared Function Valor(ByVal Col As DataColumn, ByVal Texto As String) As Object
        ' Blank text, including spaces only, is saved as NULL, so a string field cannot be set to
        ' spaces.
        If Texto Is Nothing OrElse Texto.Trim = "" Then Return DBNull.Value
        Select Case Type.GetTypeCode(Col.DataType)
            ' Only "1", "TRUE" or "VERDADERO" (in any case) give True. Any other text gives False.
            Case TypeCode.Boolean : Return Texto.Trim = "1" OrElse Texto.Trim.ToUpper = "TRUE" OrElse Texto.Trim.ToUpper = "VERDADERO"
            Case TypeCode.String : Return Texto
            Case TypeCode.DateTime : Return CDate(Texto)
            ' CLng rounds halves to the even number, so a value of 2.5 is stored as 2 and 3.5 as
            ' 4.
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64 : Return CLng(Texto.A_Double)
            Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : Return Texto.A_Double
        End Select
        ' Column types not listed above keep the raw text.
        Return Texto
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            ' EndEdit commits the cell still being edited, so the user's last change is counted.
            Grid.EndEdit()
            Dim Campos As New List(Of String), Valores As New List(Of Object)
            For Each R As DataGridViewRow In Grid.Rows
                Dim Col As DataColumn = CType(R.Tag, DataColumn)
                Dim Texto As String = If(R.Cells(1).Value, "").ToString
                Dim Antes As String = If(IsDBNull(_fila(Col)), "", _fila(Col).ToString)
                ' Texts are compared with what was loaded, so untouched fields of an existing row
                ' are not written. A new row writes every field, with blanks saved as NULL.
                If _esNuevo OrElse Texto <> Antes Then
                    Campos.Add(Col.ColumnName)
                    Valores.Add(Valor(Col, Texto))
                End If
            Next
            Dim Correcto As Boolean
            If _esNuevo Then
                ' NuevoRegistro counts as successful whenever it returns something other than 0.
                Correcto = _db.NuevoRegistro(_tabla, Campos.ToArray, Valores.ToArray) <> 0
            Else
                Correcto = _db.Actualizar(_tabla, _condicion, Campos.ToArray, Valores.ToArray)
            End If
            If Not Correcto Then
                MsgBox("No se pudo grabar el registro")
                ' On failure the dialog stays open with the user's edits, so the save can be tried
                ' again.
                Return
            End If
            ' Guardado runs before Close, so subclasses can refresh data while the form is still
            ' open.
            Guardado()
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Runs once the row is saved.</summary>
    Protected Overridable Sub Guardado()
    End Sub
End Class

''' <summary>Properties of a report: its row of ZI_INFORMES.</summary>
Public Class FInformeProp
    Inherits FEdicionFila

    Public Sub New(ByVal Informe As __Informe)
        ' INFORME is the key, so it cannot be edited on an existing report.
        MyBase.New(Informe.db, "Propiedades del informe " & Informe.Informe, "ZI_INFORMES", Informe.DimeCondicionInforme, Nothing, "INFORME")
    End Sub
End Class

''' <summary>
''' Properties of a section (its row of ZI_SECCIONES); section 0 makes a new one, numbered after
''' the last, and the report reads its sections again.
''' </summary>
Public Class FrmSeccion
    Inherits FEdicionFila

    Private ReadOnly _Informe As __Informe

    Public Sub New(ByVal Informe As __Informe, ByVal Seccion As Integer)
        ' Section 0 queries SECCION=0. It therefore loads as a new row, with the values from
        ' Nuevos, only when no such row exists.
        MyBase.New(Informe.db, "Sección " & If(Seccion = 0, "nueva", Seccion.ToString), "ZI_SECCIONES",
                   Informe.DimeCondicionInforme & " AND SECCION=" & Seccion, Nuevos(Informe, Seccion), "INFORME,SECCION")
        _Informe = Informe
    End Sub

    Private Shared Function Nuevos(ByVal Informe As __Informe, ByVal Seccion As Integer) As Dictionary(Of String, Object)
        ' A new section takes the highest existing number plus one. For example, sections 1, 2 and
        ' 5 give 6.
        If Seccion = 0 Then Seccion = Informe.db.DimeValorCampo("SELECT MAX(SECCION) FROM ZI_SECCIONES WHERE " & Informe.DimeCondicionInforme).A_Integer + 1
        ' The new section's order equals its number. It prints in the body (N) with a line step of
        ' 0.5.
        Return New Dictionary(Of String, Object) From {{"INFORME", Informe.Informe}, {"SECCION", Seccion}, {"NOMBRE", "Sección " & Seccion},
            {"ORDEN_SECCION", Seccion}, {"PAGINAS", "N"}, {"LINEAS", 0}, {"SALTO_LINEA", 0.5}}
    End Function

    Protected Overrides Sub Guardado()
        ' The report reads its sections again so the designer shows what was just saved.
        _Informe.LeerDatosSecciones(False)
    End Sub
End Class

''' <summary>Properties of a chart object: its row of ZI_OBJETOS (VALOR holds the query of the series).</summary>
Public Class XF_Grafico
    Inherits FEdicionFila

    Public Sub New(ByVal Informe As __Informe, ByVal Seccion As Integer, ByVal Objeto As Integer)
        ' INFORME, SECCION and OBJETO identify the object, so they stay read-only when it already
        ' exists.
        MyBase.New(Informe.db, "Gráfico " & Objeto, "ZI_OBJETOS", Informe.DimeCondicionInforme & " AND SECCION=" & Seccion & " AND OBJETO=" & Objeto,
                   Nothing, "INFORME,SECCION,OBJETO")
    End Sub
End Class
