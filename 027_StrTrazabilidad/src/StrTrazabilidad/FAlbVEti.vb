' Drives a labelling screen for sales delivery notes, where the user enters an order code, picks
' an article and a lot, and prints product labels. Load wires the form's input helpers, builds a
' product labelling panel and preselects the configured label format. Function keys and label
' clicks lead to the same private helpers as the buttons. Printing reads the order, article, lot
' and count fields at that moment, builds a test logistics record from them and passes it to an
' Elemento to print.
Imports StrExtensiones

Namespace StrTrazabilidad
''' <summary>
''' Asistente de etiquetado para albaranes de venta
''' </summary>
Public Class FAlbVEti

    Private _CodigoEtiqueta As String
    Private _FormatoEtiqueta As String

    ''' <summary>
    ''' Created in Load and given the form itself as target for its enter and key-press handling.
    ''' </summary>
    Private _Eventos As SW.Form.__Eventos

    ''' <summary>
    ''' Built in Load around the label combo, its caption, the preview button, the labeller combo
    ''' and LKJ, fixed to product labels; no other method here reads it.
    ''' </summary>
    Private _panelEtiquetado As CalriRia.__Core.__Utilidades.__Etiquetado.__PanelEtiquetado

    ''' <summary>
    ''' KeyPreview is set on the form, so these function keys arrive here even while a text box has
    ''' focus. Any exception from a key action is shown to the user.
    ''' </summary>
    Private Sub FAlbVEti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Try
            Select Case e.KeyCode

                Case Keys.F1 'Código de pedido
                    Dim CodigoPedido As String = ""

                    ' The code comes back through the ByRef argument; only a non-empty one is
                    ' written to TCodPedido, which then fires TCodPedido_TextChanged.
                    If _ST.Core.Empresa.Docs.AlbV.PreguntarCodPedido(CodigoPedido, "") Then

                        'Pasar a la cesta de la etiqueta
                        If CodigoPedido <> "" Then
                            TCodPedido.Text = CodigoPedido

                        End If
                    End If

                Case Keys.F2

                    SeleccionarArticulo()

                Case Keys.F3

                    BuscarLote()

                Case Keys.F4

                    TNumEti.Focus()
                    TNumEti.SelectAll()

                Case Keys.F5

                    SacarEtiquetas()

                Case Keys.F11

                    Me.Close()

            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing until an order code is entered; otherwise TCodArticulo is handed over together
    ''' with that code so the chosen article can be placed in it.
    ''' </summary>
    Private Function SeleccionarArticulo() As Boolean
        Try

            If TCodPedido.Text <> "" Then
                StrTrazabilidad.StrT.Doc.AlbV.SeleccionarArticuloDelAlbaran(TCodArticulo, TCodPedido.Text, False)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub FAlbVEti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            _Eventos = New SW.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
            _Eventos.KeyPress_CorrigeComa(Me, False)

            _panelEtiquetado = New CalriRia.__Core.__Utilidades.__Etiquetado.__PanelEtiquetado(_ST.Core, CoEtiqueta, LEtiqueta, BVerEtiqueta, CoEtiquetadora, LKJ, CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Producto)

            Dim strEtiProd As String
            ' The parameter value is a label code; when it is empty the combo keeps its current
            ' selection.
            strEtiProd = _ST.Core.ParametroConfiguracion("EtiAlbVCodFormato")
            If strEtiProd <> "" Then
                SW.Form.Control.Combo.Situar(CoEtiqueta, strEtiProd)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub TCodPedido_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCodPedido.TextChanged
        Try

            Dim strCodAlbV As String = TCodPedido.Text

            ' Runs on every change of the text, so each keystroke with a non-empty value repeats
            ' the call; clearing the box skips it.
            If strCodAlbV <> "" Then

                StrTrazabilidad.StrT.Doc.AlbV.Expediciones.KjCompletarAlbaran(strCodAlbV, True)

            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEtiPrep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEtiPrep.Click
        SacarEtiquetas()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        SeleccionarArticulo()
    End Sub

    ''' <summary>
    ''' Reads the label selected in CoEtiqueta and the current text boxes each time, so editing a
    ''' field before F5 or the button changes what is printed.
    ''' </summary>
    Private Function SacarEtiquetas() As Boolean
        Try

            Dim strFormatoEtiqueta As String = _FormatoEtiqueta

            'Lista de etiquetas
            Dim strCoEtLog As String = SW.Form.Control.Combo.CodigoSeleccionado(CoEtiqueta, "")

            Dim l As New Elemento


            'Creamos la logistica de prueba
            Dim logprueba As CalriRia.__Logistica = CalriRia.__Logistica.__NuevaLogistica_PZ(_ST.Core, Me.TCodArticulo.Text, 0, 0)

            ' The lot text is passed in two positions and the order code as the document
            ' reference, with today's date from the core for both dates.
            l.AsignarDatosBasicos(logprueba, "", _
                                  "Transformacion", _
                                  "Expedicion", _
                                  _ST.Core.Fecha, _
                                  _ST.Core.Fecha, _
                                  "", _
                                  TCodPedido.Text, _
                                  Me.TLote.Text, _
                                  "", "", _
                                  0, _
                                  0, _
                                  "", _
                                  Me.TLote.Text, _
                                  "", _
                                  "", _
                                  False)

            ' The number of labels is the TNumEti text converted by the A_Integer extension
            ' imported at the top.
            l.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Producto, strCoEtLog, "", _
                            Me.TNumEti.Text.A_Integer, "", Nothing, 0, False)

            ' Reached only if nothing above threw; otherwise the error is shown and the function
            ' ends without Return, yielding False.
            SW.Util.DarMensaje("OK")


            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        BuscarLote()
    End Sub

    ''' <summary>
    ''' Only moves focus to the lot box and selects its text; unlike the other helpers, an exception
    ''' here is swallowed without any message.
    ''' </summary>
    Private Function BuscarLote() As Boolean
        Try
            Me.TLote.Focus()
            Me.TLote.SelectAll()

        Catch
        End Try
    End Function

End Class
End Namespace
