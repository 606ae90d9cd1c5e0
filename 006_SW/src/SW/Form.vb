Imports System.IO
Imports System.Reflection
Imports WF = System.Windows.Forms

Namespace SW.Form
' Window helpers (a namespace, so that files importing SW and System.Windows.Forms still
' read Form as the window type): keyboard events of the edit forms, control helpers, the
' saved position of each window, the MDI children and printing a window.
#Region "Eventos"
    ''' <summary>
    ''' Keyboard behaviour of the edit forms. The shared members work on one control or key
    ''' event; an instance joins the handlers to every control of a container.
    ''' </summary>
    Public Class __Eventos
        ''' <summary>True while a form fills its controls, so change handlers can skip that work.</summary>
        Public Property Rellenando As Boolean

        ''' <summary>Where Enter_ColocaTextoCampo shows the Tag (the field) of the control entered.</summary>
        Public Property EtiquetaTag As Object

        ''' <summary>Every box (also a DevExpress editor, a search lookup's choice) inside the container turns its text red when the user changes it (not while Rellenando).</summary>
        Public Sub ColocarRojoAlCambiar(contenedor As WF.Control, Optional recursivo As Boolean = True)
            For Each c As WF.Control In contenedor.Controls
                If TypeOf c Is WF.TextBoxBase OrElse TypeOf c Is WF.ComboBox OrElse TypeOf c Is DevExpress.XtraEditors.TextEdit Then
                    RemoveHandler c.TextChanged, AddressOf Rojo_TextChanged
                    AddHandler c.TextChanged, AddressOf Rojo_TextChanged
                ElseIf TypeOf c Is WF.CheckBox Then
                    RemoveHandler CType(c, WF.CheckBox).CheckedChanged, AddressOf Rojo_TextChanged
                    AddHandler CType(c, WF.CheckBox).CheckedChanged, AddressOf Rojo_TextChanged
                End If
                If recursivo AndAlso c.Controls.Count > 0 Then ColocarRojoAlCambiar(c, True)
            Next
        End Sub

        Private Sub Rojo_TextChanged(sender As Object, e As EventArgs)
            If Not Rellenando Then CType(sender, WF.Control).ForeColor = Color.Red
        End Sub

        ''' <summary>Entering a control inside the container shows its Tag in EtiquetaTag.</summary>
        Public Sub Enter_ColocaTextoCampo(contenedor As WF.Control)
            For Each c As WF.Control In contenedor.Controls
                If c.Tag IsNot Nothing Then
                    RemoveHandler c.Enter, AddressOf ColocaTextoCampo_Enter
                    AddHandler c.Enter, AddressOf ColocaTextoCampo_Enter
                End If
                If c.Controls.Count > 0 Then Enter_ColocaTextoCampo(c)
            Next
        End Sub

        Private Sub ColocaTextoCampo_Enter(sender As Object, e As EventArgs)
            If EtiquetaTag IsNot Nothing Then EtiquetaTag.Text = Convert.ToString(CType(sender, WF.Control).Tag)
        End Sub

        ''' <summary>
        ''' F12 in a text box named "T..." clicks the button "B..." of the same form (TFecha opens
        ''' BFecha's calendar). Given a form or container, every such text box inside it gets it.
        ''' </summary>
        Public Shared Sub ColocarEventosSeleccionarF12(ctrl As WF.Control)
            If ctrl Is Nothing Then Return
            If Not TypeOf ctrl Is WF.Form AndAlso BotonDe(ctrl) IsNot Nothing Then
                Enganchar(ctrl)
            Else
                For Each c As WF.Control In ctrl.Controls
                    ColocarEventosSeleccionarF12(c)
                Next
            End If
        End Sub

        Private Shared Sub Enganchar(c As WF.Control)
            RemoveHandler c.KeyDown, AddressOf SeleccionarF12_KeyDown
            AddHandler c.KeyDown, AddressOf SeleccionarF12_KeyDown
        End Sub

        Private Shared Function BotonDe(c As WF.Control) As WF.Control
            If c.Name.Length < 2 OrElse Not c.Name.StartsWith("T") Then Return Nothing
            Dim f As WF.Control = c.FindForm
            If f Is Nothing Then f = c.Parent
            If f Is Nothing Then Return Nothing
            Dim r = f.Controls.Find("B" & c.Name.Substring(1), True)
            If r.Length = 0 Then Return Nothing
            Return r(0)
        End Function

        Private Shared Sub SeleccionarF12_KeyDown(sender As Object, e As WF.KeyEventArgs)
            If e.KeyCode <> WF.Keys.F12 Then Return
            Dim b = BotonDe(CType(sender, WF.Control))
            If b Is Nothing OrElse Not b.Enabled Then Return
            e.Handled = True
            If TypeOf b Is WF.IButtonControl Then
                CType(b, WF.IButtonControl).PerformClick()
            Else
                Dim m = GetType(WF.Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic)
                m.Invoke(b, New Object() {EventArgs.Empty})
            End If
        End Sub

        ''' <summary>Every text box inside the container selects all its text when entered.</summary>
        Public Sub Enter_SelectAll(contenedor As WF.Control)
            For Each c As WF.Control In contenedor.Controls
                If TypeOf c Is WF.TextBoxBase Then
                    RemoveHandler c.Enter, AddressOf SelectAll_Enter
                    AddHandler c.Enter, AddressOf SelectAll_Enter
                End If
                If c.Controls.Count > 0 Then Enter_SelectAll(c)
            Next
        End Sub

        Private Sub SelectAll_Enter(sender As Object, e As EventArgs)
            Dim t = CType(sender, WF.TextBoxBase)
            t.BeginInvoke(New Action(AddressOf t.SelectAll))
        End Sub

        ''' <summary>Enter moves to the next control in every text box, check box and combo inside the container.</summary>
        Public Sub KeyDown_TabConEnter(contenedor As WF.Control)
            For Each c As WF.Control In contenedor.Controls
                If TypeOf c Is WF.TextBox AndAlso CType(c, WF.TextBox).Multiline Then
                ElseIf TypeOf c Is WF.TextBoxBase OrElse TypeOf c Is WF.ComboBox OrElse TypeOf c Is WF.CheckBox OrElse TypeOf c Is WF.DateTimePicker Then
                    RemoveHandler c.KeyDown, AddressOf TabConEnter_KeyDown
                    AddHandler c.KeyDown, AddressOf TabConEnter_KeyDown
                End If
                If c.Controls.Count > 0 Then KeyDown_TabConEnter(c)
            Next
        End Sub

        Private Sub TabConEnter_KeyDown(sender As Object, e As WF.KeyEventArgs)
            If e.KeyCode <> WF.Keys.Enter Then Return
            Dim c = CType(sender, WF.Control)
            Dim f As WF.Control = c.FindForm
            If f Is Nothing Then f = c.Parent
            f.SelectNextControl(c, Not e.Shift, True, True, True)
            e.Handled = True
            e.SuppressKeyPress = True
        End Sub

        ''' <summary>Enter in the control that raised e acts as Tab.</summary>
        Public Shared Sub KeyDown_TabConEnter(e As WF.KeyEventArgs)
            If e.KeyCode = WF.Keys.Enter Then
                e.Handled = True
                e.SuppressKeyPress = True
                WF.SendKeys.Send(If(e.Shift, "+{TAB}", "{TAB}"))
            End If
        End Sub

        Public Shared Sub Delegado_TabConEnter_KeyPress(sender As Object, e As WF.KeyPressEventArgs)
            If e.KeyChar = ControlChars.Cr Then
                e.Handled = True
                Dim c = TryCast(sender, WF.Control)
                Dim f As WF.Control = If(c Is Nothing, Nothing, If(CType(c.FindForm, WF.Control), c.Parent))
                If f IsNot Nothing Then f.SelectNextControl(c, True, True, True, True)
            End If
        End Sub

        ''' <summary>A typed "." or "," becomes the decimal separator of the system.</summary>
        Public Shared Sub KeyPress_CorrigeComa(e As WF.KeyPressEventArgs)
            If e.KeyChar = "."c OrElse e.KeyChar = ","c Then
                e.KeyChar = SL.Sistema.SeparadorDecimal()(0)
            End If
        End Sub

        Public Shared Sub Delegado_CorrigeComa_KeyPress(sender As Object, e As WF.KeyPressEventArgs)
            KeyPress_CorrigeComa(e)
        End Sub

        Public Sub KeyPress_CorrigeComa(contenedor As WF.Control)
            __KeyPress_CorrigeComa(contenedor, True)
        End Sub

        ''' <summary>The control (and with recursivo the text boxes inside it) correct the decimal separator as typed.</summary>
        Public Shared Sub __KeyPress_CorrigeComa(ctrl As WF.Control, Optional recursivo As Boolean = False)
            If ctrl Is Nothing Then Return
            If recursivo AndAlso ctrl.Controls.Count > 0 Then
                For Each c As WF.Control In ctrl.Controls
                    If TypeOf c Is WF.TextBoxBase OrElse c.Controls.Count > 0 Then __KeyPress_CorrigeComa(c, True)
                Next
                If Not TypeOf ctrl Is WF.TextBoxBase Then Return
            End If
            RemoveHandler ctrl.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
            AddHandler ctrl.KeyPress, AddressOf Delegado_CorrigeComa_KeyPress
        End Sub
    End Class

''' <summary>Functions on a whole window, called as SW.Form.X.</summary>
Public Module Ventana
    Public Sub ColocarEventosSeleccionarF12(ctrl As WF.Control)
        __Eventos.ColocarEventosSeleccionarF12(ctrl)
    End Sub

    ''' <summary>Handle of the innermost control of this program under the screen point (0 when none).</summary>
    Public Function WindowFromPoint(punto As Point) As Integer
        For Each f As WF.Form In WF.Application.OpenForms
            If Not f.Visible OrElse Not f.Bounds.Contains(punto) Then Continue For
            Dim c As WF.Control = f
            Do
                Dim h = c.GetChildAtPoint(c.PointToClient(punto), WF.GetChildAtPointSkip.Invisible)
                If h Is Nothing Then Exit Do
                c = h
            Loop
            Return c.Handle.ToInt32
        Next
        Return 0
    End Function

    ''' <summary>Text of the control (of this program) with that handle; "" when there is none.</summary>
    Public Function TextoVentana(handle As Integer) As String
        Dim c = WF.Control.FromHandle(New IntPtr(handle))
        Return If(c Is Nothing, "", c.Text)
    End Function
End Module
#End Region

#Region "Posicion"
    ''' <summary>
    ''' Saves and restores a window's place, size and state, plus chosen control properties, in
    ''' a file per window (name and sufijo) in the user's data folder.
    ''' </summary>
    Public Class Posicion
        Friend Shared Function Archivo(f As WF.Form, sufijo As String) As String
            Dim carpeta = Path.Combine(SL.Sistema.Carpeta.datosUsuario(), "Posiciones")
            If Not Directory.Exists(carpeta) Then Directory.CreateDirectory(carpeta)
            Dim nombre = f.GetType.FullName & If(sufijo, "")
            For Each c In Path.GetInvalidFileNameChars
                nombre = nombre.Replace(c, "_"c)
            Next
            Return Path.Combine(carpeta, nombre & ".txt")
        End Function

        ''' <summary>
        ''' Writes the window's bounds (with incluirTamano also its size and state) and, for each
        ''' control, the value given for its property (the three arrays go in parallel).
        ''' </summary>
        Public Shared Function Guardar(f As WF.Form, Optional sufijo As String = "", Optional incluirTamano As Boolean = True,
                                       Optional controles As WF.Control() = Nothing, Optional propiedades As String() = Nothing,
                                       Optional valores As Object() = Nothing) As Boolean
            Try
                Dim l As New List(Of String)
                Dim b = If(f.WindowState = WF.FormWindowState.Normal, f.Bounds, f.RestoreBounds)
                l.Add("Left=" & b.Left)
                l.Add("Top=" & b.Top)
                If incluirTamano Then
                    l.Add("Width=" & b.Width)
                    l.Add("Height=" & b.Height)
                    l.Add("WindowState=" & CInt(If(f.WindowState = WF.FormWindowState.Minimized, WF.FormWindowState.Normal, f.WindowState)))
                End If
                If controles IsNot Nothing AndAlso propiedades IsNot Nothing AndAlso valores IsNot Nothing Then
                    For i As Integer = 0 To Math.Min(controles.Length, Math.Min(propiedades.Length, valores.Length)) - 1
                        If controles(i) Is Nothing Then Continue For
                        l.Add("C" & i & "." & controles(i).Name & "." & propiedades(i) & "=" & Convert.ToString(valores(i), Globalization.CultureInfo.InvariantCulture))
                    Next
                End If
                File.WriteAllLines(Archivo(f, sufijo), l)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Restores what Guardar wrote; a place off every screen is ignored. False when nothing
        ''' was saved for this window.
        ''' </summary>
        Public Shared Function Recuperar(f As WF.Form, Optional sufijo As String = "", Optional incluirTamano As Boolean = True) As Boolean
            Try
                Dim a = Archivo(f, sufijo)
                If Not File.Exists(a) Then Return False
                Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each linea In File.ReadAllLines(a)
                    Dim p = linea.IndexOf("="c)
                    If p > 0 Then v(linea.Substring(0, p)) = linea.Substring(p + 1)
                Next
                Dim b = f.Bounds
                If v.ContainsKey("Left") Then b.X = CInt(v("Left"))
                If v.ContainsKey("Top") Then b.Y = CInt(v("Top"))
                If incluirTamano AndAlso v.ContainsKey("Width") Then b.Width = CInt(v("Width")) : b.Height = CInt(v("Height"))
                If WF.Screen.AllScreens.Any(Function(s) s.WorkingArea.IntersectsWith(b)) Then
                    f.StartPosition = WF.FormStartPosition.Manual
                    f.Bounds = b
                End If
                If incluirTamano AndAlso v.ContainsKey("WindowState") Then f.WindowState = CType(CInt(v("WindowState")), WF.FormWindowState)
                For Each k In v.Keys
                    If Not k.StartsWith("C") OrElse k.Split("."c).Length < 3 Then Continue For
                    Dim partes = k.Split("."c)
                    Dim r = f.Controls.Find(partes(1), True)
                    If r.Length > 0 Then Control.PropiedadAsignar(r(0), partes(2), v(k))
                Next
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>The window restores its position when loaded and saves it when closing.</summary>
        Public Shared Sub generarEventosMantenerPosicion(f As WF.Form, Optional sufijo As String = "")
            AddHandler f.Load, Sub(s, e) Recuperar(f, sufijo, True)
            AddHandler f.FormClosing, Sub(s, e) Guardar(f, sufijo, True)
        End Sub
    End Class
#End Region

#Region "MDI"
    ''' <summary>MDI children found by their Tag.</summary>
    Public Class MDI
        ''' <summary>
        ''' True when padre already has a child whose Tag is clave (with activar it is brought to
        ''' the front, restored when minimised). False when there is none or no parent.
        ''' </summary>
        Public Shared Function EstaCargado(padre As WF.Form, clave As String, Optional activar As Boolean = True) As Boolean
            If padre Is Nothing Then Return False
            For Each h As WF.Form In padre.MdiChildren
                If h.Tag IsNot Nothing AndAlso String.Equals(h.Tag.ToString, clave, StringComparison.OrdinalIgnoreCase) Then
                    If activar Then
                        If h.WindowState = WF.FormWindowState.Minimized Then h.WindowState = WF.FormWindowState.Normal
                        h.Activate()
                    End If
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>A Tag no child of padre has: prefijo, then prefijo2, prefijo3...</summary>
        Public Shared Function DimeNuevoTag(padre As WF.Form, prefijo As String) As String
            Dim n As Integer = 1
            Dim t As String = prefijo
            While EstaCargado(padre, t, False)
                n += 1
                t = prefijo & n
            End While
            Return t
        End Function
    End Class
#End Region

#Region "Menu del sistema e impresion"
Partial Public Module Ventana
    ''' <summary>
    ''' Adds "Restablecer posición" to the window's context menu: it forgets the saved place and
    ''' centres the window.
    ''' </summary>
    Public Sub AmpliarSystemMenu(f As WF.Form)
        If f.ContextMenuStrip Is Nothing Then f.ContextMenuStrip = New WF.ContextMenuStrip
        If f.ContextMenuStrip.Items.ContainsKey("SW_RestablecerPosicion") Then Return
        Dim it = New WF.ToolStripMenuItem("Restablecer posición")
        it.Name = "SW_RestablecerPosicion"
        AddHandler it.Click, Sub(s, e)
                                 Try
                                     Dim a = Posicion.Archivo(f, "")
                                     If File.Exists(a) Then File.Delete(a)
                                 Catch ex As Exception
                                 End Try
                                 f.WindowState = WF.FormWindowState.Normal
                                 Dim area = WF.Screen.FromControl(f).WorkingArea
                                 f.Location = New Point(area.Left + (area.Width - f.Width) \ 2, area.Top + (area.Height - f.Height) \ 2)
                             End Sub
        f.ContextMenuStrip.Items.Add(it)
    End Sub

    ''' <summary>Prints an image of the window on the default printer (asking first with preguntar).</summary>
    Public Function Imprimir(f As WF.Form, Optional preguntar As Boolean = True) As Boolean
        Try
            Dim bmp As New Bitmap(f.Width, f.Height)
            f.DrawToBitmap(bmp, New Rectangle(0, 0, f.Width, f.Height))
            Dim doc As New Drawing.Printing.PrintDocument
            doc.DocumentName = f.Text
            AddHandler doc.PrintPage, Sub(s, e)
                                          Dim r = e.MarginBounds
                                          Dim k = Math.Min(r.Width / bmp.Width, r.Height / bmp.Height)
                                          If k > 1 Then k = 1
                                          e.Graphics.DrawImage(bmp, r.Left, r.Top, CSng(bmp.Width * k), CSng(bmp.Height * k))
                                      End Sub
            If preguntar Then
                Using d As New WF.PrintDialog
                    d.Document = doc
                    If d.ShowDialog <> WF.DialogResult.OK Then Return False
                End Using
            End If
            doc.Print()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
            Return False
        End Try
    End Function
End Module

    ''' <summary>
    ''' One more entry of a window's menu. The window shell of this system has no system menu,
    ''' so the entry goes to the window's context menu and raises Click when chosen.
    ''' </summary>
    Public Class __CustomSystemMenu
        Public Enum acciones
            ninguna
            cerrar
            minimizar
        End Enum

        Public Event Click()
        Private ReadOnly _accion As acciones

        Public Sub New(handle As Integer, texto As String, id As Integer, Optional accion As acciones = acciones.ninguna, Optional separadorAntes As Boolean = False)
            _accion = accion
            Dim f = TryCast(WF.Control.FromHandle(New IntPtr(handle)), WF.Form)
            If f Is Nothing Then Return
            If f.ContextMenuStrip Is Nothing Then f.ContextMenuStrip = New WF.ContextMenuStrip
            If separadorAntes AndAlso f.ContextMenuStrip.Items.Count > 0 Then f.ContextMenuStrip.Items.Add(New WF.ToolStripSeparator)
            Dim it = New WF.ToolStripMenuItem(texto)
            it.Tag = id
            AddHandler it.Click, Sub(s, e)
                                     RaiseEvent Click()
                                     If _accion = acciones.cerrar Then f.Close()
                                     If _accion = acciones.minimizar Then f.WindowState = WF.FormWindowState.Minimized
                                 End Sub
            f.ContextMenuStrip.Items.Add(it)
        End Sub
    End Class

#End Region

End Namespace
