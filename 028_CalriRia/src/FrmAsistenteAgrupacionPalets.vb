''' <summary>
''' Runs a two-step wizard for grouping pallets. The first tab page asks whether the pallets hold
''' cases or blocks, and Next hides that page and reveals the page for the chosen kind, where the
''' user picks grouping into one pallet or into several. Each option is a check box paired with a
''' picture: clicking the picture checks the box, the box's CheckedChanged handler restyles it and
''' invalidates the picture, and the picture's Paint handler draws a red frame while the box is
''' checked. The final Next hands off to an operation reached through _core and closes the form.
''' Previous undoes the first step, and SelectedPageChanged keeps the LInfo caption matched to the
''' visible page.
''' </summary>
Public Class FrmAsistenteAgrupacionPalets

    ''' <summary>
    ''' Pen width in pixels for the red frame that every Paint handler draws around the picture of a
    ''' checked option.
    ''' </summary>
    Dim _borde As Integer = 8

    ''' <summary>
    ''' Set once in the constructor. BSiguiente_Click and WinPantallaOperacionesLector use it to
    ''' launch the follow-on operation or check whether delegates exist.
    ''' </summary>
    Private _core As __Core

    Public Sub New(core_ As __Core)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_
    End Sub

    Private Sub FrmAsistenteAgrupacionPalets_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The checked look borrows BSiguiente's font and the unchecked look borrows LInfo's font, so
    ''' those two controls define the selected and normal styles for every option. Invalidate makes
    ''' PictCarton_Paint run again, which draws or removes the frame.
    ''' </summary>
    Private Sub ChPaletCajas_CheckedChanged(sender As Object, e As EventArgs) Handles ChPaletCajas.CheckedChanged
        Try
            If ChPaletCajas.Checked Then
                ChPaletCajas.Font = BSiguiente.Font
                LInfoCajas.Font = BSiguiente.Font
            Else
                ChPaletCajas.Font = LInfo.Font
                LInfoCajas.Font = LInfo.Font
            End If
            PictCarton.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the cases option, applied to the block option and PictBloques.
    ''' </summary>
    Private Sub ChPaletBloques_CheckedChanged(sender As Object, e As EventArgs) Handles ChPaletBloques.CheckedChanged
        Try
            If ChPaletBloques.Checked Then
                ChPaletBloques.Font = BSiguiente.Font
                LInfoBloques.Font = BSiguiente.Font
            Else
                ChPaletBloques.Font = LInfo.Font
                LInfoBloques.Font = LInfo.Font
            End If
            PictBloques.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Next moves forward one step from the type page, or it performs the handoff from the cases or
    ''' blocks page.
    ''' </summary>
    Private Sub BSiguiente_Click(sender As Object, e As EventArgs) Handles BSiguiente.Click
        Try
            If XtraTabC.SelectedTabPage Is XtraTabPageTipoPalet Then
                ' Any state other than ChPaletCajas checked opens the blocks page, including when
                ' neither type is checked. The target page is shown before the type page is
                ' hidden, so the tab control still has a visible page to land on.
                If ChPaletCajas.Checked Then XtraTabPageCajas.PageVisible = True Else XtraTabPageBloques.PageVisible = True
                XtraTabPageTipoPalet.PageVisible = False
                BAnterior.Visible = True
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageCajas Then
                ' On the cases page, "one" opens the grouping screen on Empresa.Operaciones.
                ' "Several" starts the reader-operations delegate with the initial reading "77".
                ' The form closes after that call even when it returns False. With neither option
                ' checked, the user is prompted and stays on the page.
                If ChAgruparPaletCajasEnUno.Checked Then

                    _core.Empresa.Operaciones.WinPantallaAgruparPalets()

                    Me.Close()
                ElseIf ChAgruparPaletCajasEnVarios.Checked Then
                    Me.WinPantallaOperacionesLector("77")
                    Me.Close()
                Else
                    MsgBox("Seleccione una opción")
                End If
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageBloques Then
                ' On the blocks page, having neither option checked does nothing and shows no
                ' prompt. The "several" path runs only when delegates were generated; otherwise a
                ' message appears and the wizard stays open.
                If ChAgruparPaletBloquesEnUno.Checked Then
                    _core.Empresa.Operaciones.WinPantallaAgruparPalets()
                    Me.Close()
                ElseIf ChAgruparPaletBloquesEnVarios.Checked Then
                    If _core.DelegadosGenerados Then
                        _core.FuncionWinPantallaReagrupaciones.Invoke()
                        Me.Close()
                    Else
                        MsgBox("No se puede iniciar esta operación desde este ejecutable")
                    End If
                End If
            Else
                ' Reached only if the selected page is none of the three known pages.
                SW.Util.DarMensaje("Falta!")
            End If
        Catch ex As Exception
            ' An exception from any handoff is shown here, and the form stays open.
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the delegate's result. It returns False when delegates are not generated or the call
    ''' throws, and it shows a message in both cases, so the caller never needs to report the
    ''' failure again.
    ''' </summary>
    Private Function WinPantallaOperacionesLector(lecturaInicial As String) As Boolean
        Try
            If _core.DelegadosGenerados Then
                Return _core.FuncionWinPantallaOperacionesLector.Invoke(lecturaInicial)
            Else
                MsgBox("No se puede iniciar esta operación desde este ejecutable")
                Return False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Valid only from the second step. The type page is revealed before the current page is
    ''' hidden, so a visible page remains. Check boxes keep their state across the round trip
    ''' because nothing here clears them.
    ''' </summary>
    Private Sub BAnterior_Click(sender As Object, e As EventArgs) Handles BAnterior.Click
        Try
            If XtraTabC.SelectedTabPage Is XtraTabPageCajas OrElse XtraTabC.SelectedTabPage Is XtraTabPageBloques Then
                XtraTabPageTipoPalet.PageVisible = True
                BAnterior.Visible = False
                XtraTabC.SelectedTabPage.PageVisible = False
            Else
                SW.Util.DarMensaje("Falta!")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A picture click only ever checks its box and never unchecks it. The repaint follows through
    ''' the box's CheckedChanged handler.
    ''' </summary>
    Private Sub PictCarton_Click(sender As Object, e As EventArgs) Handles PictCarton.Click
        ChPaletCajas.Checked = True
    End Sub

    Private Sub PictBloques_Click(sender As Object, e As EventArgs) Handles PictBloques.Click
        ChPaletBloques.Checked = True
    End Sub

    ''' <summary>
    ''' The frame is drawn only while the box is checked. After an uncheck, the Invalidate call
    ''' repaints the picture without a frame, which erases the old one.
    ''' </summary>
    Private Sub PictCarton_Paint(sender As Object, e As PaintEventArgs) Handles PictCarton.Paint
        Try
            If ChPaletCajas.Checked Then
                Using pen As New Pen(Brushes.Red, _borde)
                    e.Graphics.DrawRectangle(pen, PictCarton.ClientRectangle)
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictBloques_Paint(sender As Object, e As PaintEventArgs) Handles PictBloques.Paint
        Try
            If ChPaletBloques.Checked Then e.Graphics.DrawRectangle(New Pen(Brushes.Red, _borde), PictBloques.ClientRectangle)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes through Cerrar, the same path that F12 uses.
    ''' </summary>
    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Cerrar()
    End Sub

    Private Sub FrmAsistenteAgrupacionPalets_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' Only F12 is handled; every other key is ignored.
    ''' </summary>
    Private Sub FrmAsistenteAgrupacionPalets_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F12
                    Cerrar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives each known page its own instruction text, and "...." for any other page.
    ''' </summary>
    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        Try
            If XtraTabC.SelectedTabPage Is XtraTabPageTipoPalet Then
                LInfo.Text = "Indique el tipo de palet"
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageCajas Then
                LInfo.Text = "Palets de cajas con ID"
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageBloques Then
                LInfo.Text = "Palets de bloques (o cajas sin etiqueta de ID), con SSCC de palet"
            Else
                LInfo.Text = "...."
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reports a failure to close with the exception text and returns False. Its callers here
    ''' ignore the returned value.
    ''' </summary>
    Private Function Cerrar() As Boolean
        Try
            Me.Close()
            Return True
        Catch ex As Exception
            SW.Util.DarMensaje(ex.ToString)
            Return False
        End Try

    End Function

    Private Sub PictCajasUno_EditValueChanged(sender As Object, e As EventArgs) Handles PictCajasUno.EditValueChanged

    End Sub

    ''' <summary>
    ''' Same click-to-check pattern as the type page, here for the cases "one" option.
    ''' </summary>
    Private Sub PictCajasUno_Click(sender As Object, e As EventArgs) Handles PictCajasUno.Click
        ChAgruparPaletCajasEnUno.Checked = True
    End Sub

    ''' <summary>
    ''' Frames PictCajasUno while the "one" cases option is checked, using the shared _borde width.
    ''' </summary>
    Private Sub PictCajasUno_Paint(sender As Object, e As PaintEventArgs) Handles PictCajasUno.Paint
        Try
            If ChAgruparPaletCajasEnUno.Checked Then e.Graphics.DrawRectangle(New Pen(Brushes.Red, _borde), PictCajasUno.ClientRectangle)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Checks the cases "several" option. Its CheckedChanged handler then invalidates this picture.
    ''' </summary>
    Private Sub PictCajasVarios_Click(sender As Object, e As EventArgs) Handles PictCajasVarios.Click
        ChAgruparPaletCajasEnVarios.Checked = True
    End Sub

    Private Sub PictCajasVarios_Paint(sender As Object, e As PaintEventArgs) Handles PictCajasVarios.Paint
        Try
            If ChAgruparPaletCajasEnVarios.Checked Then e.Graphics.DrawRectangle(New Pen(Brushes.Red, _borde), PictCajasVarios.ClientRectangle)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restyles the cases "one" option and invalidates PictCajasUno, so its Paint handler shows or
    ''' clears the frame.
    ''' </summary>
    Private Sub ChAgruparPaletCajasEnUno_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgruparPaletCajasEnUno.CheckedChanged
        Try
            If ChAgruparPaletCajasEnUno.Checked Then
                ChAgruparPaletCajasEnUno.Font = BSiguiente.Font
                LInfoCajasUno.Font = BSiguiente.Font
            Else
                ChAgruparPaletCajasEnUno.Font = LInfo.Font
                LInfoCajasUno.Font = LInfo.Font
            End If
            PictCajasUno.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same restyle-and-invalidate pattern for the cases "several" option.
    ''' </summary>
    Private Sub ChAgruparPaletCajasEnVarios_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgruparPaletCajasEnVarios.CheckedChanged
        Try
            If ChAgruparPaletCajasEnVarios.Checked Then
                ChAgruparPaletCajasEnVarios.Font = BSiguiente.Font
                LInfoCajasVarios.Font = BSiguiente.Font
            Else
                ChAgruparPaletCajasEnVarios.Font = LInfo.Font
                LInfoCajasVarios.Font = LInfo.Font
            End If
            PictCajasVarios.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the blocks "one" option, which feeds PictBloquesUno_Paint.
    ''' </summary>
    Private Sub ChAgruparPaletBloquesEnUno_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgruparPaletBloquesEnUno.CheckedChanged
        Try
            If ChAgruparPaletBloquesEnUno.Checked Then
                ChAgruparPaletBloquesEnUno.Font = BSiguiente.Font
                LInfoBloquesUno.Font = BSiguiente.Font
            Else
                ChAgruparPaletBloquesEnUno.Font = LInfo.Font
                LInfoBloquesUno.Font = LInfo.Font
            End If
            PictBloquesUno.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the blocks "several" option, which feeds PictBloquesVarios_Paint.
    ''' </summary>
    Private Sub ChAgruparPaletBloquesEnVarios_CheckedChanged(sender As Object, e As EventArgs) Handles ChAgruparPaletBloquesEnVarios.CheckedChanged
        Try
            If ChAgruparPaletBloquesEnVarios.Checked Then
                ChAgruparPaletBloquesEnVarios.Font = BSiguiente.Font
                LInfoBloquesVarios.Font = BSiguiente.Font
            Else
                ChAgruparPaletBloquesEnVarios.Font = LInfo.Font
                LInfoBloquesVarios.Font = LInfo.Font
            End If
            PictBloquesVarios.Invalidate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks the blocks "one" option. Its handler then restyles the option and invalidates this
    ''' picture.
    ''' </summary>
    Private Sub PictBloquesUno_Click(sender As Object, e As EventArgs) Handles PictBloquesUno.Click
        ChAgruparPaletBloquesEnUno.Checked = True
    End Sub
    Private Sub PictBloquesUno_Paint(sender As Object, e As PaintEventArgs) Handles PictBloquesUno.Paint
        Try
            If ChAgruparPaletBloquesEnUno.Checked Then e.Graphics.DrawRectangle(New Pen(Brushes.Red, _borde), PictBloquesUno.ClientRectangle)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks the blocks "several" option, which BSiguiente_Click routes to the regrouping
    ''' delegate.
    ''' </summary>
    Private Sub PictBloquesVarios_Click(sender As Object, e As EventArgs) Handles PictBloquesVarios.Click
        ChAgruparPaletBloquesEnVarios.Checked = True
    End Sub
    ''' <summary>
    ''' Frames PictBloquesVarios only while its check box is checked. This matches the other option
    ''' pictures.
    ''' </summary>
    Private Sub PictBloquesVarios_Paint(sender As Object, e As PaintEventArgs) Handles PictBloquesVarios.Paint
        Try
            If ChAgruparPaletBloquesEnVarios.Checked Then e.Graphics.DrawRectangle(New Pen(Brushes.Red, _borde), PictBloquesVarios.ClientRectangle)
        Catch ex As Exception
        End Try
    End Sub
End Class
