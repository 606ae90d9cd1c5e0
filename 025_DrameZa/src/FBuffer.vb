''' <summary>
''' The print buffer: the reports that programs queue in ZI_BUFFER (FECHA, USUARIO, INFORME,
''' CONDICION) print here one after another, and each row goes once printed. The condition was
''' stored with its quotes as double quotes, and gets them back.
''' </summary>
Public Class FBuffer
    Inherits System.Windows.Forms.Form

    Private ReadOnly _db As SW.__DB
    Friend WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Friend WithEvents ChAutomatico As New CheckBox With {.Text = "Imprimir según llegan", .AutoSize = True}
    Friend WithEvents BImprimir As New Button With {.Text = "Imprimir", .AutoSize = True}
    Friend WithEvents BCerrar As New Button With {.Text = "Cerrar", .DialogResult = DialogResult.Cancel}
    ''' <summary>
    ''' This timer makes the form check ZI_BUFFER every 3000 ms.
    ''' </summary>
    Friend WithEvents Reloj As New Timer With {.Interval = 3000}
    ''' <summary>
    ''' This flag makes a tick or click that arrives during a run return 0. It stops a second pass
    ''' from starting over the same rows.
    ''' </summary>
    Private _Imprimiendo As Boolean

    Public Sub New(ByVal db As SW.__DB, ByVal Iniciar As Boolean)
        _db = db
        Dim Botones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
        Botones.Controls.AddRange({BCerrar, BImprimir, ChAutomatico})
        Controls.Add(Grid)
        Controls.Add(Botones)
        CancelButton = BCerrar
        ClientSize = New Size(640, 360)
        StartPosition = FormStartPosition.CenterScreen
        Text = "Buffer de impresión"
        ' When Iniciar is True, automatic printing is checked from the start, so the first tick
        ' already prints.
        ChAutomatico.Checked = Iniciar
    End Sub

    Private Sub FBuffer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Leer()
        ' The timer starts only after the first read, so the grid is filled before any tick can
        ' print.
        Reloj.Start()
    End Sub

    Private Function Leer() As DataTable
        ' ORDER BY FECHA sets the print order. OBSERVACION is only shown and is never used when
        ' printing.
        Dim Dt As DataTable = _db.DataTable("SELECT FECHA,USUARIO,INFORME,CONDICION,OBSERVACION FROM ZI_BUFFER ORDER BY FECHA", Nothing, "Table", False)
        Grid.DataSource = Dt
        Return Dt
    End Function

    ''' <summary>Prints every queued report in date order; returns how many printed.</summary>
    Public Function ImprimirPendientes() As Integer
        If _Imprimiendo Then Return 0
        _Imprimiendo = True
        Dim Impresos As Integer
        Try
            Dim Dt As DataTable = Leer()
            ' A Nothing table means the read failed, so nothing is printed and nothing is deleted.
            If Dt Is Nothing Then Return 0
            For Each R As DataRow In Dt.Rows
                ' Each row gets its own ControlImpresion, so a report is never printed together
                ' with the previous one.
                Dim Control As New ControlImpresion(_db)
                ' Because of AndAlso, ImprimeDocumentos runs only when NuevoDocumento accepted the
                ' report and condition.
                If Control.NuevoDocumento(R("INFORME").ToString, R("CONDICION").ToString.Replace("""", "'")) AndAlso
                   Control.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion) Then Impresos += 1
                ' The row is deleted whether or not it printed, so a failing report is not retried
                ' on every tick.
                Borrar(R("FECHA"), R("USUARIO"))
            Next
            Leer()
        Catch ex As Exception
            ' An exception ends the pass. Rows already handled are deleted, and the rest stay
            ' queued for the next pass.
            SW.Util.MostrarError(ex)
        Finally
            ' The flag is cleared here, in Finally, so both an error and the early Return still
            ' allow later passes.
            _Imprimiendo = False
        End Try
        Return Impresos
    End Function

    Private Sub Borrar(ByVal Fecha As Object, ByVal Usuario As Object)
        Using Cmd As Common.DbCommand = _db.Conexion.CreateCommand
            ' Both values are passed as parameters instead of being written into the SQL text.
            Cmd.CommandText = "DELETE FROM ZI_BUFFER WHERE FECHA=@FECHA AND USUARIO=@USUARIO"
            ' Every row with this FECHA and USUARIO is deleted, so entries that share both values
            ' leave together.
            For Each P In {New KeyValuePair(Of String, Object)("@FECHA", Fecha), New KeyValuePair(Of String, Object)("@USUARIO", Usuario)}
                Dim Parametro As Common.DbParameter = Cmd.CreateParameter
                Parametro.ParameterName = P.Key
                Parametro.Value = P.Value
                Cmd.Parameters.Add(Parametro)
            Next
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        ImprimirPendientes()
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        If ChAutomatico.Checked Then ImprimirPendientes()
    End Sub

    Private Sub FBuffer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The timer is stopped so that no tick reaches the buffer after the form has closed.
        Reloj.Stop()
    End Sub
End Class
