Imports System.ComponentModel

''' <summary>
''' Lookup field of the edit screens: a title, a box with the code and a searchable list of the
''' rows that CargarFuncionesSeleccion loads. The box holds the value (Text, ValorCodigo,
''' EditValue); the list shows the row whose code is in the box, and picking a row in the list
''' writes its code into the box. The code column is campoCodigo, or campoId when there is none.
''' </summary>
Public Class StrSearchLookupEdit

    Public Event EditValueChanged As EventHandler

    Private _dt As DataTable
    Private _titulo As String = ""
    Private _anchoTitulo As Integer
    Private _sincronizando As Boolean

    Public Property campoId As String
    Public Property campoCodigo As String
    Public Property campoNombre As String
    Public Property db As SW.__DB
    Public Property instruccionSql As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Public ReadOnly Property ButtonEdit As DevExpress.XtraEditors.ButtonEdit
        Get
            Return TCodigo
        End Get
    End Property

    Public ReadOnly Property SearchLookupEdit As DevExpress.XtraEditors.SearchLookUpEdit
        Get
            Return SLNombre
        End Get
    End Property

    ''' <summary>
    ''' The rows of the list. Setting Nothing empties it.
    ''' </summary>
    Public Property dt As DataTable
        Get
            Return _dt
        End Get
        Set(value As DataTable)
            _dt = value
            SLNombre.Properties.DataSource = value
            SincronizarLista()
        End Set
    End Property

    Public Property Titulo As String
        Get
            Return _titulo
        End Get
        Set(value As String)
            _titulo = If(value, "")
            ColocarTitulo()
        End Set
    End Property

    ''' <summary>
    ''' Width of the title; 0 fits it to its text.
    ''' </summary>
    Public Property AnchoTitulo As Integer
        Get
            Return _anchoTitulo
        End Get
        Set(value As Integer)
            _anchoTitulo = value
            ColocarTitulo()
        End Set
    End Property

    Private Sub ColocarTitulo()
        LTitulo.Text = _titulo
        LTitulo.Visible = (_titulo <> "")
        LTitulo.Width = If(_anchoTitulo > 0, _anchoTitulo, TextRenderer.MeasureText(_titulo, LTitulo.Font).Width + 6)
    End Sub

    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return TCodigo.Text
        End Get
        Set(value As String)
            TCodigo.Text = If(value, "")
        End Set
    End Property

    Public Property ValorCodigo As String
        Get
            Return TCodigo.Text
        End Get
        Set(value As String)
            TCodigo.Text = If(value, "")
        End Set
    End Property

    Public Property EditValue As Object
        Get
            Return TCodigo.Text
        End Get
        Set(value As Object)
            TCodigo.Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' The campoId value of the row whose code is in the box, 0 when there is none. Setting it
    ''' puts the code of the row with that id into the box.
    ''' </summary>
    Public Property ValorId As Integer
        Get
            Dim r = FilaActual()
            If r Is Nothing OrElse String.IsNullOrEmpty(campoId) Then Return 0
            Return CInt(Val(r(campoId).ToString))
        End Get
        Set(value As Integer)
            If String.IsNullOrEmpty(campoId) OrElse _dt Is Nothing OrElse Not _dt.Columns.Contains(campoId) Then Exit Property
            For Each r As DataRow In _dt.Rows
                If r(campoId).ToString = value.ToString Then
                    TCodigo.Text = r(ColumnaCodigo).ToString
                    Exit Property
                End If
            Next
            TCodigo.Text = ""
        End Set
    End Property

    Public ReadOnly Property ValorNombre As String
        Get
            Dim r = FilaActual()
            If r Is Nothing OrElse String.IsNullOrEmpty(campoNombre) Then Return ""
            Return r(campoNombre).ToString
        End Get
    End Property

    Private ReadOnly Property ColumnaCodigo As String
        Get
            Return If(String.IsNullOrEmpty(campoCodigo), campoId, campoCodigo)
        End Get
    End Property

    ''' <summary>
    ''' The row whose code equals the box, ignoring case and surrounding spaces.
    ''' </summary>
    Private Function FilaActual() As DataRow
        If _dt Is Nothing OrElse String.IsNullOrEmpty(ColumnaCodigo) OrElse Not _dt.Columns.Contains(ColumnaCodigo) Then Return Nothing
        Dim codigo = TCodigo.Text.Trim.ToUpper
        If codigo = "" Then Return Nothing
        For Each r As DataRow In _dt.Rows
            If r(ColumnaCodigo).ToString.Trim.ToUpper = codigo Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Loads the list with the rows of sql. valorActual "##MantenerValor##" keeps the code in the
    ''' box, and valorDefecto fills it when it is empty; noEditable lets the value be picked from
    ''' the list only. anchoCodigo sets the width of the code box (-1 keeps it) and mostrarCodigo
    ''' shows it. Returns False when the query gives no table.
    ''' </summary>
    Public Function CargarFuncionesSeleccion(campoId_ As String, campoCodigo_ As String, campoNombre_ As String, db_ As SW.__DB, sql As String,
                                             Optional valorDefecto As String = "", Optional noEditable As Boolean = False,
                                             Optional valorActual As String = "##MantenerValor##", Optional anchoCodigo As Integer = -1,
                                             Optional mostrarCodigo As Boolean = True) As Boolean
        Try
            campoId = campoId_
            campoCodigo = campoCodigo_
            campoNombre = campoNombre_
            db = db_
            instruccionSql = sql

            Dim tabla As DataTable = db_.DataTable(sql, Nothing, "Table", False)
            If tabla Is Nothing Then Return False

            Dim codigo As String = ColumnaCodigo
            Dim nombre As String = campoNombre
            ClXtraEditors.SearchLookupEdit.Rellenar(SLNombre, tabla, "", noEditable, codigo, nombre)
            ' Rellenar gives back the table's own spelling of the column names.
            If String.IsNullOrEmpty(campoCodigo) Then campoId = codigo Else campoCodigo = codigo
            campoNombre = nombre
            dt = tabla

            TCodigo.Properties.ReadOnly = noEditable
            If anchoCodigo >= 0 Then TCodigo.Width = anchoCodigo
            TCodigo.Visible = mostrarCodigo

            If valorActual <> "##MantenerValor##" Then TCodigo.Text = valorActual
            If TCodigo.Text = "" AndAlso valorDefecto <> "" Then TCodigo.Text = valorDefecto
            SincronizarLista()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Empties the list, and the value too when vaciarValor is True.
    ''' </summary>
    Public Function Vaciar(Optional vaciarValor As Boolean = True) As Boolean
        dt = Nothing
        If vaciarValor Then TCodigo.Text = ""
        Return True
    End Function

    Private Sub SincronizarLista()
        If _sincronizando Then Exit Sub
        _sincronizando = True
        Try
            Dim r = FilaActual()
            SLNombre.EditValue = If(r Is Nothing, Nothing, r(ColumnaCodigo))
        Catch ex As Exception
        Finally
            _sincronizando = False
        End Try
    End Sub

    Private Sub TCodigo_TextChanged(sender As Object, e As EventArgs) Handles TCodigo.TextChanged
        SincronizarLista()
        OnTextChanged(e)
        RaiseEvent EditValueChanged(Me, e)
    End Sub

    ' The box takes the colour of its code, so a code marked as changed (red) marks the box.
    Private Sub TCodigo_ForeColorChanged(sender As Object, e As EventArgs) Handles TCodigo.ForeColorChanged
        ForeColor = TCodigo.ForeColor
    End Sub

    Private Sub SLNombre_EditValueChanged(sender As Object, e As EventArgs) Handles SLNombre.EditValueChanged
        If _sincronizando Then Exit Sub
        Dim v = SLNombre.EditValue
        TCodigo.Text = If(v Is Nothing OrElse IsDBNull(v), "", v.ToString)
    End Sub

    Private Sub TCodigo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TCodigo.ButtonClick
        SLNombre.ShowPopup()
    End Sub

End Class
