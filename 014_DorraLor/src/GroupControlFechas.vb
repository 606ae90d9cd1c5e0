''' <summary>
''' Date range filter of the lists: a group with the dates from and to, on the date field that
''' MostrarCampoFecha names. Either end may be left empty.
''' </summary>
Public Class GroupControlFechas

    Private _campoFecha As String = "Fecha"

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property FechaDesde As String
        Get
            Return TDesde.Text
        End Get
        Set(value As String)
            TDesde.Text = value
        End Set
    End Property

    Public Property FechaHasta As String
        Get
            Return THasta.Text
        End Get
        Set(value As String)
            THasta.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the date field the range applies to, and shows its name (underscores as spaces) as
    ''' the group's title.
    ''' </summary>
    Public Sub MostrarCampoFecha(campo As String)
        _campoFecha = campo
        Text = campo.Replace("_", " ")
    End Sub

    ''' <summary>
    ''' SQL condition of the range on the field, prefixed by the table alias: from the first
    ''' moment of FechaDesde to the last of FechaHasta. An end that is not a date adds nothing.
    ''' With conAND the condition starts with " AND ".
    ''' </summary>
    Public Function CondicionSqlFechas(tipoConexion As SL.__DB.TiposConexion, Optional aliasTabla As String = "", Optional conAND As Boolean = True) As String
        Dim campo As String = If(aliasTabla <> "", aliasTabla & ".", "") & _campoFecha
        Dim partes As New List(Of String)
        If IsDate(FechaDesde) Then partes.Add(campo & ">=" & SL.__DB.__SQL.__A_Fecha(CDate(FechaDesde).Date, False, tipoConexion))
        If IsDate(FechaHasta) Then partes.Add(campo & "<" & SL.__DB.__SQL.__A_Fecha(CDate(FechaHasta).Date.AddDays(1), False, tipoConexion))
        If partes.Count = 0 Then Return ""
        Return If(conAND, " AND ", "") & String.Join(" AND ", partes)
    End Function

End Class
