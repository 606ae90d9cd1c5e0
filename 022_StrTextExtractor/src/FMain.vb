''' <summary>
''' The extractor's main window: the documents screen (FrmProceso) inside it, and buttons for the
''' templates master and the configuration.
''' </summary>
Public Class FMain

    ''' <summary>
    ''' Received in the constructor and passed on to every FrmProceso created, so all windows work
    ''' on the same extractor.
    ''' </summary>
    Private ReadOnly _te As __TextExtractor
    Private _proceso As FrmProceso

    Public Sub New(te_ As __TextExtractor)
        InitializeComponent()
        _te = te_
    End Sub

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        MostrarProceso()
    End Sub

    Private Sub MostrarProceso()
        Try
            ' The existing documents window is reused. A new MDI child is made only when none
            ' exists yet or the user closed and disposed the previous one.
            If _proceso Is Nothing OrElse _proceso.IsDisposed Then
                _proceso = New FrmProceso(_te) With {.MdiParent = Me}
            End If
            _proceso.Show()
            _proceso.Activate()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BProceso_Click(sender As Object, e As EventArgs) Handles BProceso.Click
        MostrarProceso()
    End Sub

    Private Sub BPlantillas_Click(sender As Object, e As EventArgs) Handles BPlantillas.Click
        Try
            _te.Plantillas.WinPantallaMaestro(Me)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BConfiguracion_Click(sender As Object, e As EventArgs) Handles BConfiguracion.Click
        _te.WinPantallaConfiguracion()
    End Sub
End Class
