' Clones the sales document whose code is passed to the constructor onto a date the user picks. On
' load it checks the code and customer and shows them, and it locks order generation on when
' EstaCerrado returns False. Accepting, from the toolbar button or F3, passes the checkbox options
' to ClonarAlbV. On success it closes the source when no order is generated, optionally opens and
' prints the new document, and ends the dialog with OK.
Imports CalriRia.__Core
Imports SW
Imports CalriRia.__Core.__Empresa.__Docs
Imports StrLib
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FAlbVClonar
    ''' <summary>
    ''' Code of the source document; an empty value makes Load cancel the dialog.
    ''' </summary>
    Private _CodPedido As String
    ''' <summary>
    ''' Starts as the constructor argument; Load can switch it to True but never back to False.
    ''' </summary>
    Private _GenerarPedido As Boolean

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Call Cancelar()
    End Sub

    Private Function Cancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' F3 runs the same accept path as the toolbar button; exceptions raised here are ignored.
    ''' </summary>
    Private Sub FAlbVClonar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode

                Case Keys.F3

                    Call Aceptar()

            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FAlbVClonar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha)
            Call SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha)

            If _CodPedido = "" Then
                MsgBox("No se ha indicado el pedido")
                Call Cancelar()

            Else

                LCodPedido.Text = _CodPedido

                Dim NomTercero As String = ""
                ' DimeTercero returns the customer code and fills NomTercero through its fourth
                ' argument; an empty name is treated as an incorrect customer.
                LCodTercero.Text = _ST.Core.Empresa.Docs.AlbV.DimeTercero(_CodPedido, , , NomTercero)
                LNombreTercero.Text = NomTercero

                If NomTercero = "" Then
                    MsgBox("Cliente incorrecto")
                    Call Cancelar()
                End If

                Dim Anulado As Boolean
                Dim Cerrado As Boolean
                If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(_CodPedido, , Cerrado, Anulado) = False Then
                    _GenerarPedido = True
                End If

                ' When an order must be generated, the checkbox is forced on and disabled so the
                ' user cannot clear it, and price updating is preselected.
                If _GenerarPedido Then
                    ChGenerarPedido.Checked = True
                    ChGenerarPedido.Enabled = False
                    ChActualizarPrecios.Checked = True
                End If

                ' The default date is _ST.Core.Fecha in the short date format "d".
                TFecha.Text = Format(_ST.Core.Fecha, "d")

            End If

        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")

        End Try

    End Sub
    Public Sub New(ByVal CodPedido_ As String, ByVal GenerarPedido As Boolean)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        _CodPedido = CodPedido_
        _GenerarPedido = GenerarPedido
    End Sub

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        Call Aceptar()
    End Sub
    Private Function Aceptar() As Boolean
        Try
            Dim Generar As Boolean
            Dim CambiarSigno As Boolean
            ' The sign change only counts while its checkbox is visible, which per the
            ' CheckedChanged handler means order generation is unchecked.
            If ChCambiarSigno.Visible And ChCambiarSigno.Checked Then CambiarSigno = True Else CambiarSigno = False
            ' The sixth argument is the negation of ChActualizarPrecios, so a checked box passes
            ' False. An empty result leaves the dialog open and the function returns False.
            Dim CodAlbV As String = _ST.Core.Empresa.Docs.AlbV.ClonarAlbV(_CodPedido, TFecha.Text, , , , ChActualizarPrecios.Checked = False, , CambiarSigno, ChGenerarPedido.Checked)

            If CodAlbV <> "" Then

                If ChGenerarPedido.Checked Then
                    Generar = True
                Else
                    ' The source is closed only when the clone is not generated as an order.
                    Call _ST.Core.Empresa.Docs.AlbV.Cerrar(_CodPedido)
                    Generar = False
                End If

                If ChAbrir.Checked Then
                    Call _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(CodAlbV)
                End If


                ' The printed document follows Generar: an order when one was generated, otherwise
                ' a delivery note.
                If ChImprimir.Checked Then
                    If Generar Then
                        Call _ST.Core.Empresa.Docs.AlbV.ImprimirPedido(CodAlbV)
                    Else
                        Call _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaran(CodAlbV)
                    End If
                End If

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return True

            End If
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")

        End Try
    End Function

    Private Sub BFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha.Click
        Call SW.Util.MostrarCalendario(TFecha)
    End Sub

    ''' <summary>
    ''' Hides the sign change option while an order is being generated.
    ''' </summary>
    Private Sub ChGenerarPedido_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChGenerarPedido.CheckedChanged
        If ChGenerarPedido.Checked Then
            ChCambiarSigno.Visible = False
        Else
            ChCambiarSigno.Visible = True
        End If
    End Sub
End Class
End Namespace
