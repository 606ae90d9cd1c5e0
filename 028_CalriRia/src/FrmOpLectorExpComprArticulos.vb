' Dialog that reads scanned IDs from the TId box, resolves each to an article code and lists the
' scan in LV while keeping a per-article count in LVRES. Enter in TId runs InterpretarLectura. F3,
' Escape or the two buttons set the dialog result, which closes the form as OK or Cancel. Both
' list views persist across scans for as long as the form is open.
Imports SW
Imports StrExtensiones

Public Class FrmOpLectorExpComprArticulos
    Private _core As __Core
    ''' <summary>
    ''' The stored core supplies the configuration parameter, the company tables and the database
    ''' used for every lookup.
    ''' </summary>
    Public Sub New(ByVal core_ As __Core)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_
    End Sub
#Region "CONTROLES FORMULARIO"
    ''' <summary>
    ''' Selecting the text lets the next scan overwrite the previous content instead of appending to
    ''' it.
    ''' </summary>
    Private Sub FrmOpLectorExpComprArticulos_Enter(sender As Object, e As System.EventArgs) Handles MyBase.Enter
        Me.TId.SelectAll()
    End Sub
    Private Sub FrmOpLectorExpComprArticulos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Exceptions here are swallowed, so a failing key action gives no message.
            Select Case e.KeyCode
                Case Keys.F1 : Me.TId.Focus() : Me.TId.SelectAll()
                Case Keys.F3 : PulsarAceptar()
                Case Keys.Escape : PulsarCancelar()
            End Select
        Catch ex As Exception
            'No hay que mostrar ningún error
        End Try
    End Sub
    Private Sub FrmOpLectorExpComprArticulos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.TId.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "FUNCIONES TOOLBAR"
    Private Function PulsarAceptar() As Boolean
        Try
            ' On a modal form, setting DialogResult closes it with that result.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
#End Region
    Private Function InterpretarLectura(ByVal Id As String) As Boolean
        Try
            ' A 20-character ID starting with "00" loses those two characters, leaving 18. When
            ' the parameter is nonzero, five more are dropped and the remaining 13 are resolved
            ' again. That value is no longer 20 long, so the recursion stops after one level. When
            ' the parameter is zero, the 18-character value is looked up as it is.
            If Id.Length = 20 Then  'aceptamos 0018429830879806579 (el primer cero es sólo por regularidad) y volvemos a llamar a ver si se identifica como pt (que será este caso)
                If Id.Substring(0, 2) = "00" Then
                    Id = Id.Substring(2)
                    If _core.ParametroConfiguracion("AlbVExpCajasSSCCEnId").A_Integer <> 0 Then
                        Id = Id.Substring(5)
                        Return InterpretarLectura(Id)
                    End If
                End If
            End If
            Dim it As New ListViewItem
            it.Text = Id
            Dim Art As String = ""
            Dim sql As String
            ' The PT table is tried first, and ELEM_RECEPCION only when it returns nothing. If
            ' neither finds the ID, Art stays empty and the scan is still listed.
            sql = "SELECT COD_ARTICULO FROM " & _core.Empresa.TablaPT & " WHERE ID=" & _core.dbE.SQL.PonComillas(Id)
            Dim F As Object() = _core.dbE.DimeValorCampos(sql)
            If F Is Nothing Then
                sql = "SELECT COD_ARTICULO FROM ELEM_RECEPCION WHERE ID=" & _core.dbE.SQL.PonComillas(Id)
                Dim dr As Object() = _core.dbE.DimeValorCampos(sql)
                If dr IsNot Nothing Then
                    Art = dr(0).ToString
                End If
            Else
                Art = F(0).ToString
            End If
            it.SubItems.Add(Art)
            Dim nombreArt As String = ""
            Dim Encontrado As Boolean = False
            ' LVRES rows hold code, name and count, matched by code through a linear search. For
            ' example, a second scan of an article turns its count "1" into "2". Unresolved scans
            ' share one row with an empty code.
            For i As Integer = 0 To LVRES.Items.Count - 1
                If LVRES.Items.Item(i).Text = Art Then
                    Encontrado = True
                    nombreArt = LVRES.Items.Item(i).SubItems(1).Text
                    LVRES.Items.Item(i).SubItems(2).Text = (LVRES.Items.Item(i).SubItems(2).Text.A_Integer + 1).ToString
                    Exit For
                End If
            Next
            If Not Encontrado Then
                ' The name lookup is skipped for an empty code, so that row's name stays blank.
                If Art <> "" Then nombreArt = _core.Empresa.Articulos.DimeNombre(Art)
                Dim itm As New ListViewItem
                itm.Text = Art
                itm.SubItems.Add(nombreArt)
                itm.SubItems.Add("1")
                LVRES.Items.Add(itm)
            End If
            ' nombreArt is only known after the summary step, so the name column is filled here.
            it.SubItems.Add(nombreArt)
            ' Each LV row holds the scanned ID, the article code and the name.
            LV.Items.Add(it)
            ' The box is cleared only on success. After an exception the text stays, so it can be
            ' rescanned or corrected.
            Me.TId.Text = ""
            Me.TId.Focus()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    '--------------------------------------------------------------------------------
    Private Sub TId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' The Boolean result is ignored. Failures are reported inside
                    ' InterpretarLectura.
                    InterpretarLectura(TId.Text)
            End Select
        Catch ex As Exception
            'No hay que mostrar ningún error
        End Try
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub TId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TId.TextChanged

    End Sub
    '--------------------------------------------------------------------------------
    Private Sub BCancelar_Click(sender As Object, e As System.EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub BAceptar_Click(sender As Object, e As System.EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub
    '--------------------------------------------------------------------------------
End Class
