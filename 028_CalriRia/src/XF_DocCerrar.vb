' A dialog that loads document lines from a SQL query into a grid and lets the user choose a total
' close, a partial close or cancel. On Load, RellenaLineas fills the grid; if no row has a value
' above zero in either of its last two columns and partial closing is not forced, the dialog
' closes with OK at once. The caller reads DialogResult, EsCierreParcial and, after a partial
' close, dtLineas. F3, F4 and F11 run the same handlers as the three buttons.
Imports StrExtensiones

Public Class XF_DocCerrar
    Private _core As __Core
    ''' <summary>
    ''' When True, the dialog stays open even if no line has pending quantities.
    ''' </summary>
    Private _forzarCierreParcial As Boolean
    Private _sqlLineas As String
    Private _StrGridLineas As DorraLor.XtraGridManager
    '== Constructor ============================================================================
    Public Sub New(ByVal core_ As __Core, ByVal sqlLineas_ As String,
                   Optional ByVal forzarCierreParcial_ As Boolean = False)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_
        _sqlLineas = sqlLineas_
        _forzarCierreParcial = forzarCierreParcial_
    End Sub

    Public ReadOnly Property EsCierreParcial As Boolean
    ''' <summary>
    ''' Set only by the partial-close button; it stays Nothing after a total close or an automatic
    ''' close.
    ''' </summary>
    Public ReadOnly Property dtLineas As DataTable

    '== Form Load ==============================================================================
    Private Sub XF_DocCerrar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SW.Form.Posicion.Recuperar(Me, "_DocCerrar")

            RellenaLineas()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    '== Privadas ==============================================================================
    Private Function RellenaLineas() As Boolean
        Try
            If _sqlLineas <> "" Then
                ' The manager is created once and reused if the lines are filled again.
                If _StrGridLineas Is Nothing Then
                    ' The grid configuration depends on the table named in the query.
                    ' TB_ELEM_PEDIDO gives "AlbV", TB_ALBC_LIN gives "AlbC", and any other query
                    ' keeps "Evdebex". The first match wins.
                    Dim conf As String = "Evdebex"
                    If InStr(_sqlLineas, "TB_ELEM_PEDIDO") > 0 Then
                        conf = "AlbV"
                    ElseIf InStr(_sqlLineas, "TB_ALBC_LIN") > 0 Then
                        conf = "AlbC"
                    End If

                    _StrGridLineas = New DorraLor.XtraGridManager(GridLineas, _core.dbE, "CierreDoc", conf, "")

                End If
                _StrGridLineas.RellenaLista(_sqlLineas)


                Dim hayPendientes As Boolean = False
                Dim dt As DataTable = _StrGridLineas.DimeDT
                If dt IsNot Nothing Then
                    Dim nCols As Integer = dt.Columns.Count


                    For Each dr As DataRow In dt.Rows
                        ' Relies on the last two columns of the query holding numbers. A row with
                        ' 0 and 3 counts as pending and stops the loop.
                        Dim ent As Double = A_Double_O(dr.Item(nCols - 2))
                        Dim extra As Double = A_Double_O(dr.Item(nCols - 1))
                        If ent > 0 OrElse extra > 0 Then
                            hayPendientes = True
                            Exit For
                        End If
                    Next

                    If Not hayPendientes AndAlso Not _forzarCierreParcial Then
                        _EsCierreParcial = False
                        Me.DialogResult = DialogResult.OK
                        ' Closes with OK and no user choice, so EsCierreParcial is False and
                        ' dtLineas is left empty.
                        Me.Close()

                    End If
                End If

                Return True
            End If
            ' An empty query leaves the grid unfilled, and the dialog waits for a button.
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BCierreParcial_Click(sender As Object, e As EventArgs) Handles BCierreParcial.Click
        Try
            ' The table is taken here, before FormClosing calls VaciarLista on the manager.
            _dtLineas = _StrGridLineas.DimeDT
            _EsCierreParcial = True

            Me.DialogResult = DialogResult.OK
            Me.Close()


        Catch ex As Exception
            SW.Util.MostrarError(ex)

        End Try
    End Sub

    Private Sub BCierreTotal_Click(sender As Object, e As EventArgs) Handles BCierreTotal.Click
        Try
            _EsCierreParcial = False

            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub XF_DocCerrar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' The manager is Nothing if the query was empty or Load failed before creating it.
            If _StrGridLineas IsNot Nothing Then
                _StrGridLineas.VaciarLista()
            End If

            SW.Form.Posicion.Guardar(Me, "_DocCerrar")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub XF_DocCerrar_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' The handlers ignore sender and e, so Nothing is passed.
                    BCierreTotal_Click(Nothing, Nothing)

                Case Keys.F4
                    BCierreParcial_Click(Nothing, Nothing)

                Case Keys.F11
                    BCancelar_Click(Nothing, Nothing)

            End Select
        Catch ex As Exception

        End Try
    End Sub

End Class
