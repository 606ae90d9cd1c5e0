' Fills the editors from one ZG_FORMULARIO row on load and writes them back through Grabar, which
' TSB_Aceptar calls before closing with OK. Both the update path and the insert path share the
' same field list and value list. When the gadget has a code, its row is updated in place.
' Otherwise a fresh code is checked for uniqueness and placed first as CODIGO before the insert.
' z_StrDb and z_Gadget must be set before the form loads, since Load reads z_Gadget.Codigo at
' once.
Imports SW.Util

Imports StrExtensiones.Extensiones

''' <summary>
''' Edits the ZG_FORMULARIO row of z_Gadget. When the gadget has no code yet
''' (__Gadget.NuevoGadget) Aceptar creates the row and loads the new code into z_Gadget.
''' </summary>
Public Class FPropiedades
    Public z_StrDb As SW.__DB
    Public z_Gadget As __Gadget

    Private Sub FPropiedades_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The combos start at their first entry so that a new gadget, which exits before any
            ' row is read, still gives Grabar a position letter and a border index.
            CoPosicion.SelectedIndex = 0
            CoBorde.SelectedIndex = 0
            If z_Gadget.Codigo = "" Then Exit Sub
            TCodigo.Text = z_Gadget.Codigo
            ' Kept read-only because Grabar finds the row to update by z_Gadget.Codigo, not by
            ' this box.
            TCodigo.ReadOnly = True
            Dim fila As DataRow = z_StrDb.DimeDataRow("SELECT * FROM ZG_FORMULARIO WHERE CODIGO=" & z_StrDb.SQL.PonComillas(z_Gadget.Codigo))
            If fila Is Nothing Then Exit Sub
            TNombre.Text = fila("NOMBRE").ToString
            TTitulo.Text = fila("TITULO").ToString
            TMilisegundos.Text = fila("MILISEGUNDOS").ToString
            ' A stored "M" selects the second entry; any other value, empty included, falls back
            ' to the first.
            CoPosicion.SelectedIndex = If(fila("POSICION").ToString = "M", 1, 0)
            TOrigenX.Text = fila("ORIGEN_X").ToString
            TOrigenY.Text = fila("ORIGEN_Y").ToString
            TAncho.Text = fila("ANCHO").ToString
            TAlto.Text = fila("ALTO").ToString
            LColor.BackColor = __Gadget.DimeColor(z_StrDb.A_Integer(fila("COLOR")))
            TOpacidad.Text = fila("OPACIDAD").ToString
            ' The stored border is clamped into the list's range: with three entries, a stored 7
            ' gives index 2 and -1 gives 0.
            CoBorde.SelectedIndex = Math.Max(0, Math.Min(CoBorde.Items.Count - 1, z_StrDb.A_Integer(fila("BORDE"))))
            ChControlBox.Checked = z_StrDb.A_Boolean(fila("CONTROL_BOX"))
            ChIcono.Checked = z_StrDb.A_Boolean(fila("ICONO"))
            ChMaximizar.Checked = z_StrDb.A_Boolean(fila("MAXIMIZAR"))
            ChMinimizar.Checked = z_StrDb.A_Boolean(fila("MINIMIZAR"))
            ChBarraTareas.Checked = z_StrDb.A_Boolean(fila("BARRA_TAREAS"))
            ChSiempreVisible.Checked = z_StrDb.A_Boolean(fila("SIEMPRE_VISIBLE"))
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Spaces and quotes in a new code become "_", as in __Gadget.Clonar.</summary>
    Private Function Grabar() As Boolean
        Try
            Dim campos() As String = {"NOMBRE", "TITULO", "MILISEGUNDOS", "POSICION", "ORIGEN_X", "ORIGEN_Y", "ANCHO", "ALTO", "COLOR", "OPACIDAD",
                "CONTROL_BOX", "ICONO", "MAXIMIZAR", "MINIMIZAR", "BARRA_TAREAS", "SIEMPRE_VISIBLE", "BORDE"}
            ' Each value pairs with the field at the same index in campos. The position is saved
            ' as the first letter of the chosen entry, which Load compares with "M", and the
            ' colour as its ARGB integer, which Load turns back with __Gadget.DimeColor.
            Dim valores() As Object = {TNombre.Text, TTitulo.Text, TMilisegundos.Text.A_Integer, CoPosicion.Text.Substring(0, 1),
                TOrigenX.Text.A_Integer, TOrigenY.Text.A_Integer, TAncho.Text.A_Integer, TAlto.Text.A_Integer, LColor.BackColor.ToArgb, TOpacidad.Text.A_Double,
                ChControlBox.Checked, ChIcono.Checked, ChMaximizar.Checked, ChMinimizar.Checked, ChBarraTareas.Checked, ChSiempreVisible.Checked, CoBorde.SelectedIndex}
            If z_Gadget.Codigo <> "" Then
                Return z_StrDb.Actualizar("ZG_FORMULARIO", "CODIGO=" & z_StrDb.SQL.PonComillas(z_Gadget.Codigo), campos, valores)
            End If
            ' Trimmed first, then replaced: " my 'code " becomes "my__code".
            Dim codigo As String = TCodigo.Text.Trim.Replace(" ", "_").Replace("'", "_")
            If codigo = "" Then
                MsgBox("Indique el código del gadget")
                Return False
            End If
            If z_StrDb.DimeValorCampos("SELECT CODIGO FROM ZG_FORMULARIO WHERE CODIGO=" & z_StrDb.SQL.PonComillas(codigo)) IsNot Nothing Then
                MsgBox("Ya existe un gadget con el código " & codigo)
                Return False
            End If
            ' A zero result from NuevoRegistro is taken as a failed insert. On success,
            ' CargarGadget loads the new code into z_Gadget, so the caller goes on with the saved
            ' gadget.
            If z_StrDb.NuevoRegistro("ZG_FORMULARIO", {"CODIGO"}.Concat(campos).ToArray, {CObj(codigo)}.Concat(valores).ToArray) = 0 Then Return False
            Return z_Gadget.CargarGadget(codigo)
        Catch ex As Exception
            ' After the message the function reaches its end without a Return, so it yields False
            ' and Aceptar leaves the form open.
            MostrarError(ex)
        End Try
    End Function

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        If Grabar() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LColor_Click(sender As Object, e As EventArgs) Handles LColor.Click
        ' The dialog starts on the current colour; cancelling it leaves LColor unchanged.
        Dim colorDlg As New ColorDialog With {.Color = LColor.BackColor}
        If colorDlg.ShowDialog = Windows.Forms.DialogResult.OK Then LColor.BackColor = colorDlg.Color
    End Sub
End Class
