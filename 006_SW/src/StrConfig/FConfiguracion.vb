Namespace StrConfig
''' <summary>
''' The settings window of a __Config: every key of its .ini file in a grid, editable;
''' Aceptar writes the keys shown (rows removed in the grid are removed from the file).
''' </summary>
Public Partial Class FConfiguracion
    Private ReadOnly _config As __Config

    Public Sub New(config As __Config)
        InitializeComponent()
        _config = config
        Me.Text = "Configuración - " & config.App & If(config.Env = "", "", " (" & config.Env & ")")
        LArchivo.Text = config.Archivo
        For Each kv In config.Claves
            GClaves.Rows.Add(kv.Key, kv.Value)
        Next
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        GClaves.EndEdit()
        Dim valores As New List(Of KeyValuePair(Of String, String))
        For Each fila As DataGridViewRow In GClaves.Rows
            If fila.IsNewRow Then Continue For
            Dim clave = CStr(If(fila.Cells(0).Value, "")).Trim
            If clave = "" Then Continue For
            valores.Add(New KeyValuePair(Of String, String)(clave, CStr(If(fila.Cells(1).Value, ""))))
        Next
        If Not _config.GrabarClaves(valores) Then
            MessageBox.Show(Me, "No se pudo grabar " & _config.Archivo, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
End Namespace
