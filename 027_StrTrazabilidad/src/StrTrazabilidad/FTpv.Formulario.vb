' Partial point-of-sale ticket form that declares its menu and label controls and handles three
' form-level events. Activation refreshes the user label and places focus for entry, closing is
' refused while an unsaved ticket has a customer, and keyboard shortcuts route to button handlers,
' unit adjustment and focus changes. Each handler shows any exception through SW.Util.MostrarError
' instead of letting it escape the event.
Imports System.Drawing.Printing
Imports SW
Imports SwImportadores
Imports DevExpress.XtraGrid.Views.Base
Imports StrGeneradorArchivos
Imports SW.SwVidrio
Imports ZalsaNia
Imports StrLib.Util
Imports StrMenuDesign
Imports CalriRia

Namespace StrTrazabilidad
Partial Public Class FTpv
    Inherits System.Windows.Forms.Form

    Public WithEvents MainMenu1 As MenuStrip
    Public WithEvents MeUsuario As ToolStripMenuItem
    Public WithEvents MeCajas As ToolStripMenuItem
    Public WithEvents MeTicket As ToolStripMenuItem
    Public WithEvents MeTicketNuevo As ToolStripMenuItem
    Public WithEvents MeTicketRepetir As ToolStripMenuItem
    Public WithEvents MeTicketRecuperar As ToolStripMenuItem
    Public WithEvents MeTicketBorrar As ToolStripMenuItem
    Public WithEvents MeBarraTicket As ToolStripSeparator
    Public WithEvents MeAnularUltimoRegistroCaja As ToolStripMenuItem
    Public WithEvents MeAlmacen As ToolStripMenuItem
    Public WithEvents MeOpciones As ToolStripMenuItem
    Public WithEvents MePtGv As ToolStripMenuItem
    Public WithEvents MeOpcionesCambioDeUbicacion As ToolStripMenuItem
    Public WithEvents MeBarra As ToolStripSeparator
    Public WithEvents MeConfigEan As ToolStripMenuItem
    Public WithEvents ToolTip1 As ToolTip
    Public WithEvents LCaja As Label
    Public WithEvents LTicketTpv As Label
    Public WithEvents RaPendiente As RadioButton
    Public WithEvents LFormaPago As Label

    ''' <summary>
    ''' Runs on every activation, so the user label and starting field are reset each time the form
    ''' regains focus: customer code first when empty, otherwise the reference field if it is
    ''' enabled.
    ''' </summary>
    Private Sub FTpv_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            LUsuario.Text = _ST.Usuario
            If TCodigoCliente.Text = "" Then
                TCodigoCliente.Focus()
            Else
                If TReferencia.Enabled Then TReferencia.Focus()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FTpv_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Closing is blocked only when both HayCambios is true and a customer code is entered;
            ' a pending change with an empty customer code still lets the form close.
            If HayCambios And TCodigoCliente.Text <> "" Then
                MsgBox("EL TICKET ACTUAL NO ESTA GRABADO")
                e.Cancel = True
            Else
                ' The line list is emptied only on the path where the close goes ahead, never when
                ' it is cancelled.
                _StrGrLineas.VaciarLista()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FTpv_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    TReferencia.Focus()
                Case Keys.F2
                    _Sesion.PantallaPreguntarUsuario(False)
                Case Keys.F3
                    TCodigoCliente.Focus()
                Case Keys.F5
                    If TUds.Enabled Then TUds.Focus()
                ' Setting Handled and SuppressKeyPress stops the plus or minus character from
                ' being typed into the focused text box after the unit change; focus then returns
                ' to the reference field.
                Case Keys.F6, Keys.Add, Keys.Oemplus
                    BUdMas_Click(Nothing, Nothing)
                    e.Handled = True
                    e.SuppressKeyPress = True
                    TReferencia.Focus()
                Case Keys.F7, Keys.Subtract, Keys.OemMinus
                    BUdMenos_Click(Nothing, Nothing)
                    e.Handled = True
                    e.SuppressKeyPress = True
                    TReferencia.Focus()
                Case Keys.F9
                    ' F9 checks the button's Enabled state so the shortcut cannot finish a ticket
                    ' the button itself would refuse.
                    If BFinalizar.Enabled Then BFinalizar_Click(BFinalizar, New System.EventArgs)
                Case Keys.F11
                    BSalir_Click(BSalir, New System.EventArgs)
                ' These keys are matched but take no action here.
                Case Keys.Separator
                Case Keys.Decimal
                Case Keys.Divide
                Case Keys.F4
                Case Keys.F8
                Case Keys.F10
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
