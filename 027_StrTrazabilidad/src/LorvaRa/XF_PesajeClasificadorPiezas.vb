' Gives an operator a keypad screen for weighing pieces by part line. Typing a line number of two
' or more digits into TLinea asks the owning FOpPesaje form to select that line of the part,
' copies its article code and name here and triggers its save. The destination buttons and keys F1
' to F7 send a classifier order through the same FOpPesaje. The FOpPesaje passed to the
' constructor holds all selection, saving and sending logic, and this form only routes input to
' it. The last accepted line is remembered so the repeat buttons can replay it.
Imports SW

Namespace LorvaRa
Class XF_PesajeClasificadorPiezas
    ''' <summary>
    ''' Owning weighing form, set once by the constructor; every lookup, save and classifier send
    ''' goes through it.
    ''' </summary>
    Dim _FPesaje As FOpPesaje
    Dim _Parte As String
    ''' <summary>
    ''' Last line number accepted by TLinea_EditValueChanged and replayed by BR_Click; it stays 0
    ''' until a line is accepted, while the repeat buttons are still hidden.
    ''' </summary>
    Dim _UltimaLinea As Integer

    ''' <summary>
    ''' Each digit button appends its digit and returns focus to TLinea so typing continues there;
    ''' the append raises EditValueChanged, which does the lookup.
    ''' </summary>
    Private Sub B9_Click(sender As Object, e As EventArgs) Handles B9.Click
        Try
            TLinea.Text += "9"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B7_Click(sender As Object, e As EventArgs) Handles B7.Click
        Try
            TLinea.Text += "7"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B8_Click(sender As Object, e As EventArgs) Handles B8.Click
        Try
            TLinea.Text += "8"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B4_Click(sender As Object, e As EventArgs) Handles B4.Click
        Try
            TLinea.Text += "4"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B5_Click(sender As Object, e As EventArgs) Handles B5.Click
        Try
            TLinea.Text += "5"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B6_Click(sender As Object, e As EventArgs) Handles B6.Click
        Try
            TLinea.Text += "6"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B1_Click(sender As Object, e As EventArgs) Handles B1.Click
        Try
            TLinea.Text += "1"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B2_Click(sender As Object, e As EventArgs) Handles B2.Click
        Try
            TLinea.Text += "2"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B3_Click(sender As Object, e As EventArgs) Handles B3.Click
        Try
            TLinea.Text += "3"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B0_Click(sender As Object, e As EventArgs) Handles B0.Click
        Try
            TLinea.Text += "0"
            TLinea.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clearing also raises EditValueChanged, which ignores empty text.
    ''' </summary>
    Private Sub BBorrado_Click(sender As Object, e As EventArgs) Handles BBorrado.Click
        Try
            TLinea.Text = ""
            TLinea.Focus()
        Catch
        End Try
    End Sub

    Private Sub BSalir_Click(sender As Object, e As EventArgs) Handles BSalir.Click
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub XF_PesajeClasificadorPiezas_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            TLinea.Focus()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' F1 to F7 do the same as the BDestino buttons and F10 the same as BSalir; any exception
    ''' escaping here is ignored silently.
    ''' </summary>
    Private Sub XF_PesajeClasificadorPiezas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    EnviarDestino(1)
                Case Keys.F2
                    EnviarDestino(2)
                Case Keys.F3
                    EnviarDestino(3)
                Case Keys.F4
                    EnviarDestino(4)
                Case Keys.F5
                    EnviarDestino(5)
                Case Keys.F6
                    EnviarDestino(6)
                Case Keys.F7
                    EnviarDestino(7)
                Case Keys.F10
                    Me.Close()
            End Select
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' No line is selected yet, so the article labels start empty and the repeat buttons hidden;
    ''' the part given to the constructor is shown.
    ''' </summary>
    Private Sub XF_PesajeClasificadorPiezas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            LCodigo.Text = ""
            LNombreArticulo.Text = ""
            BRepetir.Visible = False
            BR.Visible = False
            LParte.Text = _Parte
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist; the fields are only read later by Load
    ''' and the handlers.
    ''' </summary>
    Public Sub New(ByVal Parte As String, FPesaje As FOpPesaje)
        Me.InitializeComponent()
        _Parte = Parte
        _FPesaje = FPesaje
    End Sub
    ''' <summary>
    ''' Rolling message id for classifier sends, advanced by DimeId.
    ''' </summary>
    Dim _ContadorId As Integer

    ''' <summary>
    ''' Returns the next id of the cycle 1 to 100 as text: the first call gives "1", call 100 gives
    ''' "100" and call 101 wraps back to "1".
    ''' </summary>
    Private Function DimeId() As String
        _ContadorId = _ContadorId + 1
        If _ContadorId > 100 Then _ContadorId = 1
        Return _ContadorId.ToString
    End Function

    ''' <summary>
    ''' Clears any partly typed line, then asks FOpPesaje to send to the destination with a fresh
    ''' id, an empty string, False and 0, and returns its answer. If the send throws, the error is
    ''' shown and the function returns False, the Boolean default.
    ''' </summary>
    Private Function EnviarDestino(ByVal Destino As Integer) As Boolean

        Try

            TLinea.Text = ""

            Dim B As Boolean
            B = _FPesaje.DCM_EnviarAlClasificador(Destino, DimeId(), "", False, 0)
            TLinea.Focus()
            Return B

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BDestino1_Click(sender As Object, e As EventArgs) Handles BDestino1.Click
        EnviarDestino(1)

    End Sub
    Private Sub BDestino2_Click(sender As Object, e As EventArgs) Handles BDestino2.Click
        EnviarDestino(2)

    End Sub
    Private Sub BDestino3_Click(sender As Object, e As EventArgs) Handles BDestino3.Click
        EnviarDestino(3)

    End Sub
    Private Sub BDestino4_Click(sender As Object, e As EventArgs) Handles BDestino4.Click
        EnviarDestino(4)

    End Sub
    Private Sub BDestino5_Click(sender As Object, e As EventArgs) Handles BDestino5.Click
        EnviarDestino(5)

    End Sub
    Private Sub BDestino6_Click(sender As Object, e As EventArgs) Handles BDestino6.Click
        EnviarDestino(6)

    End Sub

    Private Sub BDestino7_Click(sender As Object, e As EventArgs) Handles BDestino7.Click
        EnviarDestino(7)

    End Sub

    Private Sub TLinea_EditValueChanged(sender As Object, e As EventArgs) Handles TLinea.EditValueChanged
        Try
            If TLinea.Text <> "" Then
                If TLinea.Text.Length > 1 Then
                    If IsNumeric(TLinea.Text) Then
                        Dim n As Integer
                        n = CInt(TLinea.Text)
                        If n > 0 Then
                            If _FPesaje.SeleccionarLineaParte(n) Then
                                LCodigo.Text = _FPesaje.TCodArticulo.Text
                                LCodigo.Refresh()
                                LNombreArticulo.Text = _FPesaje.LNombreArticulo.Text
                                LNombreArticulo.Refresh()
                                _FPesaje.PulsarGrabar(True)
                                ' Clearing the box raises this event again with empty text, which
                                ' is ignored, and leaves it ready for the next line.
                                TLinea.Text = ""

                                _UltimaLinea = n

                                ' From the first accepted line on, the repeat buttons stay visible
                                ' and name the line, e.g. "&REPETIR LINEA 7", with R as the access
                                ' key.
                                BRepetir.Visible = True
                                BRepetir.Text = "&REPETIR LINEA " & n.ToString
                                BR.Visible = True
                                TLinea.Focus()
                            End If
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the last line padded to two digits, e.g. 7 becomes "07", so it passes the length
    ''' check in TLinea_EditValueChanged and the line is selected and saved again.
    ''' </summary>
    Private Sub BR_Click(sender As Object, e As EventArgs) Handles BRepetir.Click, BR.Click
        TLinea.Text = Format(_UltimaLinea, "00")
    End Sub
End Class
End Namespace
