''' <summary>
''' Search-as-you-type on a master in a combo: after a pause in typing the combo lists the records
''' whose code or name contain the text ("Codigo: Nombre"), a label shows how many, and the chosen
''' record's code and name go to their labels.
''' </summary>
Public Class __BusquedaMaestro

    Private ReadOnly _maestro As __Maestro
    Private WithEvents _combo As DevExpress.XtraEditors.ComboBoxEdit
    Private ReadOnly _lCodigo As Control
    Private ReadOnly _lNombre As Control
    Private ReadOnly _lNumero As Control
    ''' <summary>
    ''' Each keystroke restarts this timer, so Buscar runs only once the interval passes with no
    ''' further typing.
    ''' </summary>
    Private WithEvents _timer As New Timer
    ''' <summary>
    ''' True while Buscar refills the items, so any EditValueChanged raised by the refill is ignored
    ''' instead of restarting the search.
    ''' </summary>
    Private _rellenando As Boolean

    Public Sub New(maestro_ As __Maestro, combo_ As DevExpress.XtraEditors.ComboBoxEdit, lCodigo_ As Control, lNombre_ As Control, lNumero_ As Control, Optional milisegundos As Integer = 300)
        _maestro = maestro_
        _combo = combo_
        _lCodigo = lCodigo_
        _lNombre = lNombre_
        _lNumero = lNumero_
        ' A Windows Forms timer rejects an interval below 1, so 0 or a negative value becomes 1
        ' ms.
        _timer.Interval = Math.Max(1, milisegundos)
    End Sub

    Public ReadOnly Property Codigo As String
        Get
            Return If(_lCodigo Is Nothing, "", _lCodigo.Text)
        End Get
    End Property

    Private Sub _combo_EditValueChanged(sender As Object, e As EventArgs) Handles _combo.EditValueChanged
        If _rellenando Then Return
        Dim t As String = If(_combo.EditValue, "").ToString
        ' Items read "Codigo: Nombre", so text holding ": " is taken as a chosen item; "C01: Acme"
        ' fills the labels at once. Any other text counts as typing and waits for the timer.
        If t.Contains(": ") Then
            Elegir(t)
        Else
            _timer.Stop()
            _timer.Start()
        End If
    End Sub

    Private Sub Elegir(texto As String)
        Dim cod As String = __Listados.__CodigoDeTexto(texto)
        If _lCodigo IsNot Nothing Then _lCodigo.Text = cod
        ' The name is looked up from the master by code, not taken from the item's text.
        If _lNombre IsNot Nothing Then _lNombre.Text = _maestro.DimeNombre(cod)
    End Sub

    Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
        _timer.Stop()
        Buscar(If(_combo.EditValue, "").ToString)
    End Sub

    ''' <summary>Lists the records that contain the text. Returns how many there are.</summary>
    Public Function Buscar(texto As String) As Integer
        Dim campos As New List(Of String)(_maestro.CamposCodigo)
        If _maestro.CampoNombre <> "" Then campos.Add(_maestro.CampoNombre)
        ' Each code field and the name field are matched with LIKE against the same @p0, which is
        ' passed as "%texto%". Cancelled records are left out when the master has a cancellation
        ' date field.
        Dim sql As String = "SELECT " & _maestro.CampoCodigo & If(_maestro.CampoNombre <> "", "," & _maestro.CampoNombre, "") & " FROM " & _maestro.Tabla &
                            " WHERE (" & String.Join(" OR ", campos.Select(Function(c) c & " LIKE @p0")) & ")"
        If _maestro.CampoFechaAnulacion <> "" Then sql &= " AND " & _maestro.CampoFechaAnulacion & " IS NULL"
        Dim dt As DataTable = __Consulta.Tabla(_maestro.Database, sql & " ORDER BY " & _maestro.CampoCodigo, "%" & texto & "%")
        _rellenando = True
        _combo.Properties.Items.Clear()
        Dim n As Integer = 0
        If dt IsNot Nothing Then
            n = dt.Rows.Count
            For Each r As DataRow In dt.Rows
                ' When the master has no name field, the query returns only the code, so the item
                ' is the code alone.
                _combo.Properties.Items.Add(r(0).ToString & If(dt.Columns.Count > 1, ": " & r(dt.Columns.Count - 1).ToString, ""))
            Next
        End If
        _rellenando = False
        If _lNumero IsNot Nothing Then _lNumero.Text = n.ToString
        ' A single hit is chosen without the user picking it.
        If n = 1 Then Elegir(_combo.Properties.Items(0).ToString)
        Return n
    End Function

End Class
