' Lists the companies that the CnxNax connection reports and lets the user select one through that
' connection. When a system database is supplied, each row also shows a version read from it. On a
' successful accept, the name is kept in the public Empresa field and the dialog closes with OK.
' Ticking the multi-select box switches to a test mode that tries each highlighted company in turn
' and logs the results to a text file in the temp folder.
Imports SW.Form.Control
Imports SL.Sistema.Archivo
Imports SW

Public Class FEmpresaSeleccionar
    Public _Nax As CnxNax
    Private _dbSistema As __DB
    Public Empresa As String

    Public Sub New(nax_ As CnxNax, Optional dbSistema_ As __DB = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _Nax = nax_
        _dbSistema = dbSistema_
    End Sub

    Private Sub FEmpresaSeleccionar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' With no system database there is no version to show, so the second column is removed
            ' to match rows that carry only the name.
            If _dbSistema Is Nothing Then
                LV.Columns.Remove(LV.Columns.Item(1))
            End If
            RellenaListaEmpresas()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Function RellenaListaEmpresas() As Boolean
        Try
            LV.Items.Clear()
            Dim le() As String
            le = CType(_Nax.EmpresaLista(), String())
            If Not le Is Nothing Then
                For Each S As String In le
                    Dim lvi As New ListViewItem
                    lvi.Text = S
                    ' The version subitem is added only when the Load step kept the second column.
                    If _dbSistema IsNot Nothing Then
                        lvi.SubItems.Add(_Nax.DB_Version(_dbSistema, S))
                    End If
                    LV.Items.Add(lvi)
                Next
            End If
            ' The first row is preselected so Accept works without a click. The function returns
            ' True only when at least one company is listed, and otherwise falls through to False.
            If LV.Items.Count > 0 Then
                LV.Items.Item(0).Selected = True
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    Private Sub BConectar_Click(sender As Object, e As EventArgs) Handles BConectar.Click
        RellenaListaEmpresas()
    End Sub

    Private Function EmpresaActual(avisarSiNoHaySeleccion As Boolean) As String
        Return Seleccion(LV, ";", vbLf, 1, avisarSiNoHaySeleccion)
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Try
            Dim s As String

            s = EmpresaActual(True)
            If String.IsNullOrWhiteSpace(s) Then
                Util.DarMensaje("No hay empresa")
            Else
                ' Empresa is set and the dialog closes only when EmpresaSeleccionar returns True;
                ' otherwise the dialog stays open.
                If _Nax.EmpresaSeleccionar(s, LInfo) Then
                    Empresa = s
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FEmpresaSeleccionar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Is = Keys.F5
                    RellenaListaEmpresas()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BComprobarSeleccion_Click(sender As Object, e As EventArgs) Handles BComprobarSeleccion.Click
        Try
            Dim randomFileName As String
            randomFileName = System.IO.Path.GetTempPath + "a3ERP.txt"
            ' The log has a fixed name, so each run deletes the previous log and then appends its
            ' own entries.
            If System.IO.File.Exists(randomFileName) Then System.IO.File.Delete(randomFileName)
            MsgBox("El log se creará en el archivo: " + randomFileName)
            For Each item As ListViewItem In LV.SelectedItems
                Dim s As String
                s = item.Text
                AppendText(randomFileName, Format(Now, "G") + " - Conectando " + s + vbNewLine)
                ' Empresa ends up holding the last company that connected. The dialog still closes
                ' with OK even if every attempt failed.
                If _Nax.EmpresaSeleccionar(s, LInfo) Then
                    Empresa = s
                    AppendText(randomFileName, Format(Now, "G") + " - Conexión OK " + s + vbNewLine)
                Else
                    AppendText(randomFileName, Format(Now, "G") + " - ERROR " + s + vbNewLine)
                End If
            Next
            AppendText(randomFileName, Format(Now, "G") + " - FIN" + vbNewLine)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ChMulti_CheckedChanged(sender As Object, e As EventArgs) Handles ChMulti.CheckedChanged
        ' This switch works one way only: the checkbox hides itself, so multi-select mode cannot
        ' be turned off, and Accept is disabled.
        If ChMulti.Checked Then
            ChMulti.Visible = False
            BComprobarSeleccion.Visible = True
            LV.MultiSelect = True
            BAceptar.Enabled = False
        End If
    End Sub
End Class
