''' <summary>
''' The window of a gadget (__Gadget.Pantalla), built by __Gadget from ZG_FORMULARIO and
''' ZG_CONTROL. While TSB_Iniciar is on, TM recalculates its values every MILISEGUNDOS. While it
''' is off the gadget is in edition: a control is moved by dragging its middle and resized by
''' dragging its edges, and CM adds, edits or deletes controls.
''' </summary>
Public Class Formulario
    Public z_Gd As __Gadget
    Private _accion As String = ""
    Private _inicio As Point
    Private _origenMenu As Control

    Private Sub TM_Tick(sender As Object, e As EventArgs) Handles TM.Tick
        Calcular()
    End Sub

    Private Sub Calcular()
        If z_Gd Is Nothing Then Exit Sub
        z_Gd.Calcular(Me)
        TSL_Estado.Text = Now.ToLongTimeString
    End Sub

    ''' <summary>
    ''' On: calculates at once and then on every tick. Off: the controls are built again from
    ''' their definition, so the texts show their SQL for edition.
    ''' </summary>
    Private Sub TSB_Iniciar_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_Iniciar.CheckedChanged
        TM.Enabled = TSB_Iniciar.Checked
        If TSB_Iniciar.Checked Then
            Calcular()
        ElseIf z_Gd IsNot Nothing Then
            z_Gd.ActualizarControles()
            TSL_Estado.Text = "Edición"
        End If
    End Sub

    Private Sub TSB_Propiedades_Click(sender As Object, e As EventArgs) Handles TSB_Propiedades.Click
        If z_Gd.PantallaPropiedades() AndAlso z_Gd.AplicarPropiedadesFormulario() Then z_Gd.ActualizarControles()
    End Sub

    Private Sub TSB_Controles_Click(sender As Object, e As EventArgs) Handles TSB_Controles.Click
        z_Gd.ListaControles()
    End Sub

    ''' <summary>Every control that __Gadget places gets the mouse edition and the menu.</summary>
    Private Sub Formulario_ControlAdded(sender As Object, e As ControlEventArgs) Handles Me.ControlAdded
        If e.Control Is TS OrElse e.Control Is SS Then Exit Sub
        AddHandler e.Control.MouseDown, AddressOf Control_MouseDown
        AddHandler e.Control.MouseMove, AddressOf Control_MouseMove
        AddHandler e.Control.MouseUp, AddressOf Control_MouseUp
        AddHandler e.Control.ControlAdded, AddressOf Formulario_ControlAdded
        e.Control.ContextMenu = Nothing   ' a TextBox under Mono keeps its own edit menu otherwise
        e.Control.ContextMenuStrip = CM
    End Sub

    ''' <summary>
    ''' The part of the control under the mouse, as __Gadget.MoverControl names it: U, M or D for
    ''' the height (edge bands of 5 pixels), then L, M or R for the width. MM is the middle.
    ''' </summary>
    Private Shared Function Zona(tamaño As Size, p As Point) As String
        Const borde As Integer = 5
        Dim v As String = If(p.Y < borde, "U", If(p.Y >= tamaño.Height - borde, "D", "M"))
        Dim h As String = If(p.X < borde, "L", If(p.X >= tamaño.Width - borde, "R", "M"))
        Return v & h
    End Function

    Private Sub Control_MouseMove(sender As Object, e As MouseEventArgs)
        Dim c As Control = CType(sender, Control)
        If TSB_Iniciar.Checked Then c.Cursor = Cursors.Default : Exit Sub
        Select Case Zona(c.Size, e.Location)
            Case "MM" : c.Cursor = Cursors.SizeAll
            Case "ML", "MR" : c.Cursor = Cursors.SizeWE
            Case "UM", "DM" : c.Cursor = Cursors.SizeNS
            Case "UL", "DR" : c.Cursor = Cursors.SizeNWSE
            Case Else : c.Cursor = Cursors.SizeNESW
        End Select
    End Sub

    Private Sub Control_MouseDown(sender As Object, e As MouseEventArgs)
        _accion = ""
        If TSB_Iniciar.Checked OrElse e.Button <> MouseButtons.Left Then Exit Sub
        Dim c As Control = CType(sender, Control)
        _accion = Zona(c.Size, e.Location)
        _inicio = MousePosition
    End Sub

    Private Sub Control_MouseUp(sender As Object, e As MouseEventArgs)
        If _accion = "" Then Exit Sub
        Dim accion As String = _accion
        _accion = ""
        Dim c As Control = CType(sender, Control)
        If z_Gd.MoverControl(CInt(c.Name), accion, MousePosition.X - _inicio.X, MousePosition.Y - _inicio.Y) Then z_Gd.ActualizarControles()
    End Sub

    ''' <summary>No menu while the gadget runs. Propiedades and Borrar need a control under the mouse.</summary>
    Private Sub CM_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CM.Opening
        If TSB_Iniciar.Checked OrElse z_Gd Is Nothing Then e.Cancel = True : Exit Sub
        _origenMenu = CM.SourceControl
        If _origenMenu Is Me Then _origenMenu = Nothing
        CMI_Propiedades.Enabled = _origenMenu IsNot Nothing
        CMI_Borrar.Enabled = _origenMenu IsNot Nothing
    End Sub

    ''' <summary>The new control hangs from the panel or frame clicked, else from the gadget.</summary>
    Private Sub CMI_Tipo_Click(sender As Object, e As EventArgs) Handles CMI_Panel.Click, CMI_Marco.Click, CMI_Etiqueta.Click, CMI_Texto.Click
        Dim padre As Integer = 0
        If TypeOf _origenMenu Is Panel OrElse TypeOf _origenMenu Is GroupBox Then padre = CInt(_origenMenu.Name)
        If z_Gd.NuevoControl(CType(sender, ToolStripMenuItem).Text, padre) Then z_Gd.ActualizarControles()
    End Sub

    Private Sub CMI_Propiedades_Click(sender As Object, e As EventArgs) Handles CMI_Propiedades.Click
        If _origenMenu Is Nothing Then Exit Sub
        z_Gd.PantallaPropiedadesControl(_origenMenu.Name)
        z_Gd.ActualizarControles()
    End Sub

    Private Sub CMI_Borrar_Click(sender As Object, e As EventArgs) Handles CMI_Borrar.Click
        If _origenMenu Is Nothing Then Exit Sub
        If MsgBox("¿Borrar el control " & _origenMenu.Name & " y los que contiene?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If z_Gd.BorrarControl(CInt(_origenMenu.Name)) Then z_Gd.ActualizarControles()
    End Sub
End Class
