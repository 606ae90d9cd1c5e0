' Wraps a DevExpress FlyoutPanel around a content control and drives it through the panel's Text
' property. Setting Text to a command word raises TextChanged, and the handler then shows or hides
' the popup or presses the accept control. MostrarPanel writes "ShowPopup". Escape and F3 arrive
' either from the panel's own KeyDown or from an application-wide message filter that writes "ESC"
' or "F3" into the panel. While the popup is shown the owner control is disabled, and closing
' enables and focuses it again. Writing the value Text already holds raises no TextChanged, so the
' filter clears Text before writing "F3".
Imports DevExpress.XtraEditors

''' <summary>
''' https://docs.devexpress.com/WindowsForms/17048/common-features/base-controls-and-dialogs/flyouts-and-popups/flyout-panels
''' </summary>
Public Class __Flyout

    Private _fo As DevExpress.Utils.FlyoutPanel
    Private _controlContenedor As Control
    Private _controlAceptar As Control
    Private _controlCerrar As Control
    ''' <summary>
    ''' Becomes the panel's OwnerControl, and the TextChanged handler disables, enables and focuses
    ''' it, so the show and hide paths depend on it being set.
    ''' </summary>
    Private _controlPropietario As Control

    ''' <summary>
    ''' Instancia del panel
    ''' </summary>
    Public ReadOnly Property fo As DevExpress.Utils.FlyoutPanel
        Get
            Return _fo
        End Get
    End Property

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <param name="controlContenedor_">Control que aparecera de contenido del Panel</param>
    ''' <param name="controlPropietario_">Control que muestra/oculta el panel</param>
    ''' <param name="controlCerrar_">Control para cerrar el panel</param>
    ''' <param name="controlAceptar_">Control para aceptar (ejecuta el boton)</param>
    Sub New(controlContenedor_ As Control, controlPropietario_ As Control, Optional controlCerrar_ As Control = Nothing, Optional controlAceptar_ As Control = Nothing)

        _controlContenedor = controlContenedor_
        _controlPropietario = controlPropietario_
        _controlCerrar = controlCerrar_
        _controlAceptar = controlAceptar_

        _fo = New DevExpress.Utils.FlyoutPanel

        ' Each instance registers its own filter holding only this panel, so Escape and F3 reach
        ' it whichever control has focus. The filter is removed when the owner is disposed.
        Dim oKeydownHelper As New __FlyoutPanelKeydownHelper()
        Application.AddMessageFilter(oKeydownHelper)
        oKeydownHelper.Panels.Add(_fo)
        If _controlPropietario IsNot Nothing Then
            AddHandler _controlPropietario.Disposed, Sub(s As Object, e As EventArgs) Application.RemoveMessageFilter(oKeydownHelper)
        End If

        AddHandler _fo.TextChanged, AddressOf FlyoutPanelControl1_TextChanged
        AddHandler _fo.KeyDown, AddressOf FlyoutPanel1_KeyDown
        If _controlCerrar IsNot Nothing Then
            AddHandler _controlCerrar.Click, AddressOf BCerrar_Click
        End If

        _fo.OwnerControl = _controlPropietario
        ' Outer clicks close neither the popup nor the beak form, so closing goes through Escape,
        ' the close control or CerrarFlyout.
        _fo.Options.CloseOnOuterClick = False
        _fo.OptionsBeakPanel.CloseOnOuterClick = False
        _fo.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.Center
        _fo.Options.VertIndent = 60
        _fo.Options.AnimationType = DevExpress.Utils.Win.PopupToolWindowAnimation.None

        ' The panel is the content plus 10 pixels each way, and the content sits at (5,5), which
        ' leaves a 5-pixel margin. A 200x100 content gives a 210x110 panel.
        _fo.Width = _controlContenedor.Width + 10
        _fo.Height = _controlContenedor.Height + 10
        _fo.Controls.Add(_controlContenedor)

        _controlContenedor.Left = 5
        _controlContenedor.Top = 5

    End Sub

    ''' <summary>
    ''' Muestra el flyout
    ''' </summary>
    Public Function MostrarPanel() As Boolean
        Try
            ' Routed through TextChanged, which picks the beak form or the plain popup, and focus
            ' then moves to the content. A second call without a close in between raises no
            ' TextChanged.
            _fo.Text = "ShowPopup"
            _controlContenedor.Focus()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Pulsa el boton de aceptar
    ''' </summary>
    Public Function PulsarAceptar() As Boolean
        Try
            If _controlAceptar IsNot Nothing Then
                ' Only a SimpleButton or a Button is clicked. Any other control type, or none,
                ' returns False.
                If TypeOf _controlAceptar Is SimpleButton Then
                    CType(_controlAceptar, SimpleButton).PerformClick()
                    Return True
                ElseIf TypeOf _controlAceptar Is Button Then
                    CType(_controlAceptar, Button).PerformClick()
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try

    End Function

    Private Sub FlyoutPanel1_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            Select Case e.KeyCode
                ' Escape here takes the same path as the close control, while F3 clicks the accept
                ' control directly without going through Text.
                Case Keys.Escape
                    CerrarFlyout()
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Function CerrarFlyout() As Boolean
        Try
            _fo.Text = "ESC"
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub BCerrar_Click(sender As Object, e As EventArgs)
        CerrarFlyout()
    End Sub


    Private Sub FlyoutPanelControl1_TextChanged(sender As Object, e As EventArgs)

        Try

            Dim fo As DevExpress.Utils.FlyoutPanel = CType(sender, DevExpress.Utils.FlyoutPanel)

            Select Case fo.Text

                Case "ShowPopup"
                    ' The owner is disabled before showing so it takes no clicks while the panel
                    ' is open. Buttons get the beak form anchored to them, and other owners get
                    ' the plain popup.
                    fo.OwnerControl.Enabled = False

                    Dim esBoton As Boolean = False
                    If TypeOf fo.OwnerControl Is SimpleButton Then
                        esBoton = True
                    ElseIf TypeOf fo.OwnerControl Is Button Then
                        esBoton = True
                    End If
                    If esBoton Then
                        fo.ShowBeakForm()
                    Else
                        fo.ShowPopup()
                    End If

                ' Both words hide the panel and give enabled state and focus back to the owner,
                ' even when the panel was already closed.
                Case "HidePopup", "ESC"
                    fo.HidePopup()
                    fo.OwnerControl.Enabled = True
                    fo.OwnerControl.Focus()
                ' The empty value is the reset written by the message filter just before "F3", so
                ' it must do nothing.
                Case ""
                    ' nada
                Case "F3"
                    PulsarAceptar()
                Case Else
                    SW.Util.DarMensaje(fo.Text)
            End Select

            fo = Nothing

        Catch ex As Exception
        End Try


    End Sub

    Public Class __FlyoutPanelKeydownHelper
        Implements IMessageFilter

        Private _panels As List(Of DevExpress.Utils.FlyoutPanel)

        Public Property Panels As List(Of DevExpress.Utils.FlyoutPanel)
            Get
                Return _panels
            End Get
            Private Set(value As List(Of DevExpress.Utils.FlyoutPanel))
                _panels = value
            End Set
        End Property

        Public Sub New()
            Panels = New List(Of DevExpress.Utils.FlyoutPanel)()
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            ' Messages with code &H100 carrying Escape set "ESC" on every registered panel, open
            ' or not, while F3 reaches only panels whose popup is open. Returning False lets each
            ' message go on to its normal target.
            If m.Msg = &H100 AndAlso CInt(m.WParam) = Keys.Escape Then
                For Each panel In Panels
                    panel.Text = "ESC"
                Next panel
            ElseIf m.Msg = &H100 AndAlso CInt(m.WParam) = Keys.F3 Then
                For Each panel In Panels
                    If panel.IsPopupOpen Then
                        ' Clearing first forces a change, so TextChanged fires even if Text still
                        ' holds "F3" from the previous press.
                        panel.Text = ""
                        panel.Text = "F3"
                    End If
                Next panel
            End If
            Return False
        End Function

    End Class


End Class
