''' <summary>
''' A compact companion form that mirrors the operation, order and pallet labels of an FrmOpLector
''' instance, forwards IDs typed into TId to that form's ProcesarId, and lists the text of each of
''' its ListaNuevoElemento events. After each non-empty Enter in TId, the labels are copied again
''' from the parent form.
''' </summary>
Public Class FrmOpLectorMini
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Declared WithEvents so the ListaNuevoElemento handler below is attached once the constructor
    ''' assigns the parent form.
    ''' </summary>
    Private WithEvents _fExp As FrmOpLector

    Public Sub New(ByVal fExp_ As FrmOpLector)
        InitializeComponent()
        _fExp = fExp_
    End Sub

    Private Sub FrmOpLectorMini_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Setting a WithEvents field to Nothing detaches its handlers, so the parent stops raising
        ' events into this disposed form.
        _fExp = Nothing
    End Sub

    Private Sub FrmOpLectorMini_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ColocarTextosInfo()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function ColocarTextosInfo() As Boolean
        Try
            LOperacion.Text = _fExp.LOperacion.Text
            Dim pedidoTexto As String = _fExp.LPedido.Text
            ' An empty order text gives a blank line instead of a dangling " - " separator.
            If pedidoTexto = "" Then
                LInfo.Text = ""
            Else
                LInfo.Text = _fExp.LTipo.Text & " - " & pedidoTexto
            End If
            Dim valorPalet As String = _fExp.LPalet.Text
            If valorPalet = "" Then
                LInfo2.Text = ""
            Else
                LInfo2.Text = _fExp.LLPalet.Text & " - " & valorPalet
            End If
            ' Clearing and focusing TId readies it for the next entry.
            TId.Text = ""
            TId.Focus()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub TId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If TId.Text <> "" Then
                        If _fExp.ProcesarId(TId.Text, False, 0, False, "") Then
                        End If
                        ' Runs whatever ProcesarId returns, so the labels always show the parent's
                        ' state after processing.
                        ColocarTextosInfo()
                    End If
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub _fExp_ListaNuevoElemento(ByVal texto As String) Handles _fExp.ListaNuevoElemento
        Try
            ' Inserting at index 0 keeps the newest entry on top, and selecting it keeps it
            ' highlighted.
            LLog.Items.Insert(0, texto)
            LLog.SelectedIndex = 0
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LLog_DoubleClick(sender As Object, e As EventArgs) Handles LLog.DoubleClick
        Try
            If LLog.SelectedItem IsNot Nothing Then
                MsgBox(LLog.SelectedItem.ToString)
            End If
            ' Focus returns to TId with its text selected, so the next entry replaces it.
            TId.Focus()
            TId.SelectAll()
        Catch ex As Exception

        End Try
    End Sub
End Class
