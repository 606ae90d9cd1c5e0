Imports System.Globalization
Imports System.Reflection
Imports WF = System.Windows.Forms

Namespace SW.Form
    ''' <summary>Helpers for the controls of a window.</summary>
    Partial Public Class Control

        Public Enum PropiedadColor
            Fondo
            Texto
        End Enum

        ''' <summary>
        ''' Sets a property of the control from text (or any value), converting it to the
        ''' property's type: "Text", "Checked"="True", "BackColor"="Red", "Width"="120"...
        ''' False when the control has no such property or the value does not convert.
        ''' </summary>
        Public Shared Function PropiedadAsignar(ctrl As Object, propiedad As String, valor As Object) As Boolean
            Try
                If ctrl Is Nothing OrElse String.IsNullOrEmpty(propiedad) Then Return False
                Dim p = ctrl.GetType.GetProperty(propiedad, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                If p Is Nothing OrElse Not p.CanWrite Then Return False
                p.SetValue(ctrl, Convertir(valor, p.PropertyType), Nothing)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Friend Shared Function Convertir(valor As Object, tipo As Type) As Object
            If valor Is Nothing OrElse valor Is DBNull.Value Then Return Nothing
            If tipo.IsInstanceOfType(valor) Then Return valor
            Dim s As String = Convert.ToString(valor, CultureInfo.InvariantCulture)
            If tipo Is GetType(Color) Then
                If s.StartsWith("#") Then Return ColorTranslator.FromHtml(s)
                Dim n As Integer
                If Integer.TryParse(s, n) Then Return Color.FromArgb(n)
                Return Color.FromName(s)
            End If
            If tipo.IsEnum Then Return [Enum].Parse(tipo, s, True)
            If tipo Is GetType(Boolean) Then Return StrExtensiones.A_Boolean(s)
            If tipo Is GetType(Object) Then Return valor
            Dim conv = ComponentModel.TypeDescriptor.GetConverter(tipo)
            If conv IsNot Nothing AndAlso conv.CanConvertFrom(GetType(String)) Then
                Try
                    Return conv.ConvertFromInvariantString(s)
                Catch ex As Exception
                    Return conv.ConvertFromString(s)
                End Try
            End If
            Return Convert.ChangeType(valor, tipo, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Changes to colorNuevo the back (or fore) colour of the control and, with recursivo, of
        ''' the controls inside it that had colorActual.
        ''' </summary>
        Public Shared Sub CambiarColor(ctrl As WF.Control, colorActual As Color, colorNuevo As Color,
                                       Optional propiedad As PropiedadColor = PropiedadColor.Fondo, Optional recursivo As Boolean = True)
            If ctrl Is Nothing Then Return
            If propiedad = PropiedadColor.Fondo Then
                ctrl.BackColor = colorNuevo
            Else
                ctrl.ForeColor = colorNuevo
            End If
            If Not recursivo Then Return
            For Each c As WF.Control In ctrl.Controls
                Dim actual = If(propiedad = PropiedadColor.Fondo, c.BackColor, c.ForeColor)
                If actual.ToArgb = colorActual.ToArgb Then CambiarColor(c, colorActual, colorNuevo, propiedad, True)
            Next
        End Sub

        ''' <summary>Screen point of the control's corner plus the offset given.</summary>
        Public Shared Function Posicion(ctrl As WF.Control, Optional desplazamiento As Object = Nothing) As Point
            Dim p As Point = If(TypeOf desplazamiento Is Point, CType(desplazamiento, Point), Point.Empty)
            Return ctrl.PointToScreen(p)
        End Function

#Region "Listas"
        Public Class List
            ''' <summary>Adds each line to the list box (Nothing adds none) and shows the last one.</summary>
            Public Shared Function AgregarLineas(lista As WF.ListBox, lineas As IEnumerable(Of String)) As Boolean
                If lista Is Nothing Then Return False
                If lineas Is Nothing Then Return True
                lista.BeginUpdate()
                For Each l In lineas
                    lista.Items.Add(If(l, ""))
                Next
                lista.EndUpdate()
                If lista.Items.Count > 0 Then lista.TopIndex = lista.Items.Count - 1
                Return True
            End Function

            ''' <summary>Copies every line of the list to the clipboard; returns the number of lines.</summary>
            Public Shared Function CopiaListado(lista As WF.ListBox) As Integer
                If lista Is Nothing OrElse lista.Items.Count = 0 Then Return 0
                Dim t = String.Join(vbCrLf, lista.Items.Cast(Of Object).Select(Function(o) Convert.ToString(o)))
                Sistema.CopiarTexto(t)
                Return lista.Items.Count
            End Function
        End Class

        Public Class TV
            ''' <summary>Checking a node checks or unchecks all its children.</summary>
            Public Shared Sub EventoAfterCheck(arbol As WF.TreeView)
                RemoveHandler arbol.AfterCheck, AddressOf AfterCheck
                AddHandler arbol.AfterCheck, AddressOf AfterCheck
            End Sub

            Private Shared Sub AfterCheck(sender As Object, e As WF.TreeViewEventArgs)
                If e.Action = WF.TreeViewAction.Unknown Then Return
                Marcar(e.Node, e.Node.Checked)
            End Sub

            Private Shared Sub Marcar(n As WF.TreeNode, v As Boolean)
                For Each h As WF.TreeNode In n.Nodes
                    h.Checked = v
                    Marcar(h, v)
                Next
            End Sub
        End Class
#End Region

#Region "Menus"
        Public Class __Menu
            ''' <summary>
            ''' Shows the items of a menu (a menu item, context menu or strip) as a pop-up on the
            ''' control at x, y; -1, -1 means just below the control.
            ''' </summary>
            Public Shared Function __PopUp(ctrl As WF.Control, menu As Object, Optional x As Integer = -1, Optional y As Integer = -1) As Boolean
                Try
                    If ctrl Is Nothing OrElse menu Is Nothing Then Return False
                    If x = -1 AndAlso y = -1 Then x = 0 : y = ctrl.Height
                    Dim p As New Point(x, y)
                    If TypeOf menu Is WF.ToolStripDropDownItem Then
                        CType(menu, WF.ToolStripDropDownItem).DropDown.Show(ctrl, p)
                    ElseIf TypeOf menu Is WF.ToolStripDropDown Then
                        CType(menu, WF.ToolStripDropDown).Show(ctrl, p)
                    ElseIf TypeOf menu Is WF.ContextMenu Then
                        CType(menu, WF.ContextMenu).Show(ctrl, p)
                    ElseIf TypeOf menu Is WF.MenuItem Then
                        Dim cm As New WF.ContextMenu
                        cm.MergeMenu(CType(menu, WF.MenuItem))
                        cm.Show(ctrl, p)
                    Else
                        Return False
                    End If
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try
            End Function
        End Class
#End Region

#Region "Texto y fechas"
        Public Class Text
            ''' <summary>Up and Down keys step the date in the box one day (with Shift one month).</summary>
            Public Shared Sub EventoUsarFlechaParaFecha(ctrl As WF.Control)
                If ctrl Is Nothing Then Return
                RemoveHandler ctrl.KeyDown, AddressOf FlechaFecha_KeyDown
                AddHandler ctrl.KeyDown, AddressOf FlechaFecha_KeyDown
            End Sub

            Private Shared Sub FlechaFecha_KeyDown(sender As Object, e As WF.KeyEventArgs)
                If e.KeyCode = WF.Keys.Up OrElse e.KeyCode = WF.Keys.Down Then
                    UsarFlechasParaFecha(CType(sender, WF.Control), If(e.Shift, e.KeyData, e.KeyCode), "")
                    e.Handled = True
                End If
            End Sub

            ''' <summary>
            ''' Up adds a day and Down takes one away (with Shift, a month) to the date in the box;
            ''' an empty or wrong box starts from today. formato "" gives the short date.
            ''' </summary>
            Public Shared Function UsarFlechasParaFecha(ctrl As WF.Control, tecla As WF.Keys, Optional formato As String = "") As Boolean
                Dim k = tecla And WF.Keys.KeyCode
                If k <> WF.Keys.Up AndAlso k <> WF.Keys.Down Then Return False
                Dim paso As Integer = If(k = WF.Keys.Up, 1, -1)
                Dim f As Date = If(IsDate(ctrl.Text), CDate(ctrl.Text), Today)
                If Not IsDate(ctrl.Text) Then
                    paso = 0
                ElseIf (tecla And WF.Keys.Shift) = WF.Keys.Shift Then
                    f = f.AddMonths(paso) : paso = 0
                End If
                f = f.AddDays(paso)
                ctrl.Text = If(formato = "", f.ToString("d"), f.ToString(formato))
                If TypeOf ctrl Is WF.TextBoxBase Then CType(ctrl, WF.TextBoxBase).SelectAll()
                Return True
            End Function

            ''' <summary>
            ''' Reads the box as a date, completing what is missing from today ("5" is day 5 of
            ''' this month, "5/3" day 5 of March; with forzarEjercicio the year is always this
            ''' one). The date goes to the label and the box turns green, or salmon when it is no date;
            ''' with permitirVacio an empty box is valid.
            ''' </summary>
            Public Shared Function ValidarFecha(caja As WF.Control, etiqueta As WF.Control, Optional forzarEjercicio As Boolean = False, Optional permitirVacio As Boolean = False) As Boolean
                Dim t = caja.Text.Trim
                Dim f As Date
                Dim ok As Boolean = CompletarFecha(t, forzarEjercicio, f)
                If t = "" AndAlso permitirVacio Then
                    caja.BackColor = Color.FromKnownColor(KnownColor.Window)
                    If etiqueta IsNot Nothing Then etiqueta.Text = ""
                    Return True
                End If
                caja.BackColor = If(ok, Color.LightGreen, Color.LightSalmon)
                If etiqueta IsNot Nothing Then etiqueta.Text = If(ok, f.ToString("d"), "")
                Return ok
            End Function

            Friend Shared Function CompletarFecha(t As String, forzarEjercicio As Boolean, ByRef f As Date) As Boolean
                If t = "" Then Return False
                Dim partes = t.Split({"/"c, "-"c, "."c}, StringSplitOptions.RemoveEmptyEntries)
                If partes.Length = 1 AndAlso partes(0).Length >= 4 AndAlso IsNumeric(partes(0)) AndAlso Not IsDate(t) Then
                    Dim d = partes(0)
                    partes = If(d.Length >= 6, {d.Substring(0, 2), d.Substring(2, 2), d.Substring(4)}, {d.Substring(0, 2), d.Substring(2, 2)})
                End If
                If partes.Length = 0 OrElse partes.Length > 3 OrElse Not partes.All(Function(p) IsNumeric(p)) Then
                    If IsDate(t) Then f = CDate(t) : Return True
                    Return False
                End If
                Try
                    Dim dia = CInt(partes(0))
                    Dim mes = If(partes.Length > 1, CInt(partes(1)), Today.Month)
                    Dim anio = If(partes.Length > 2, CInt(partes(2)), Today.Year)
                    If anio < 100 Then anio += 2000
                    If forzarEjercicio Then anio = Today.Year
                    f = New Date(anio, mes, dia)
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>Gives a masked box the date mask dd/mm/yyyy (with hora, also hh:mm).</summary>
            Public Shared Sub ColocarMascaraFecha(caja As WF.MaskedTextBox, Optional conHora As Boolean = False)
                caja.Mask = If(conHora, "00/00/0000 90:00", "00/00/0000")
                caja.ValidatingType = GetType(Date)
            End Sub
        End Class
#End Region

#Region "Combos"
        ''' <summary>
        ''' Combos whose items start with a code followed by a space and a description; works on
        ''' Windows Forms combos, tool-strip combos and editors with Properties.Items.
        ''' </summary>
        Public Class Combo
            ''' <summary>The combo when it is bound to a table keeping the code as value (ValueMember), as a master fills it; Nothing for any other.</summary>
            Private Shared Function Enlazado(combo As Object) As WF.ComboBox
                Dim w = TryCast(combo, WF.ComboBox)
                Return If(w IsNot Nothing AndAlso TypeOf w.DataSource Is DataTable AndAlso w.ValueMember <> "", w, Nothing)
            End Function

            Private Shared Function Elementos(combo As Object) As IList
                If TypeOf combo Is WF.ComboBox Then Return CType(combo, WF.ComboBox).Items
                If TypeOf combo Is WF.ToolStripComboBox Then Return CType(combo, WF.ToolStripComboBox).Items
                Return CType(combo.Properties.Items, IList)
            End Function

            ''' <summary>The code of the chosen item (the value of a combo bound to a list with its code as value, as a master fills it; else its text up to the first space, without the colon of a listing's "Code: Name"), or porDefecto when none.</summary>
            Public Shared Function CodigoSeleccionado(combo As Object, Optional porDefecto As String = "") As String
                If combo Is Nothing Then Return porDefecto
                Dim w = Enlazado(combo)
                If w IsNot Nothing Then Return If(Convert.ToString(w.SelectedValue) = "", porDefecto, Convert.ToString(w.SelectedValue))
                Dim t As String = Convert.ToString(combo.Text)
                If String.IsNullOrWhiteSpace(t) Then Return porDefecto
                Return SL.Datos.VCad(t.Trim, " ").TrimEnd(":"c)
            End Function

            ''' <summary>
            ''' Chooses the item whose text or code equals codigo (case ignored). False, with the
            ''' choice unchanged, when none does.
            ''' </summary>
            Public Shared Function Situar(combo As Object, codigo As String) As Boolean
                If combo Is Nothing Then Return False
                Dim c = If(codigo, "").Trim
                Dim l = Elementos(combo)
                Dim w = Enlazado(combo)
                For i As Integer = 0 To l.Count - 1
                    Dim t = If(w Is Nothing, Convert.ToString(l(i)), w.GetItemText(l(i))).Trim
                    If w IsNot Nothing AndAlso String.Equals(Convert.ToString(CType(l(i), DataRowView)(w.ValueMember)), c, StringComparison.OrdinalIgnoreCase) Then t = c
                    If String.Equals(t, c, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(SL.Datos.VCad(t, " "), c, StringComparison.OrdinalIgnoreCase) Then
                        combo.SelectedIndex = i
                        Return True
                    End If
                Next
                Return False
            End Function

            ''' <summary>
            ''' Fills the combo with the rows of the table: the first column padded to anchoCodigo,
            ''' a space, then the second column. With lineaEnBlanco an empty first item is added.
            ''' </summary>
            Public Shared Function Rellena(dt As DataTable, combo As Object, Optional anchoCodigo As Integer = 0, Optional lineaEnBlanco As Boolean = True) As Boolean
                If dt Is Nothing OrElse combo Is Nothing Then Return False
                Dim l = Elementos(combo)
                l.Clear()
                If lineaEnBlanco Then l.Add("")
                For Each r As DataRow In dt.Rows
                    Dim cod = SL.Datos.A_Texto(r(0))
                    Dim t = If(anchoCodigo > 0, cod.PadRight(anchoCodigo), cod)
                    If dt.Columns.Count > 1 Then t &= " " & SL.Datos.A_Texto(r(1))
                    l.Add(t)
                Next
                Return True
            End Function
        End Class
#End Region

    End Class
End Namespace
