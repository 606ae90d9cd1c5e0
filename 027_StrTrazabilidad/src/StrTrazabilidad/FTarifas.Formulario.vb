' Event handlers for a Windows form that browses price lists and maintains their lines in
' TB_TARIFA_LIN. The form has two tabs: one lists the price lists (filled by RellenaLvTarifas),
' and tab 1 shows the prices (filled by RellenaLista). Handlers that change data first check the
' TARIFAS_EDITAR permission. They turn a grid row index into a WHERE condition through CondiFila.
' Three flags (_EditandoPrecios, _EditandoOperaciones, _EditandoOrdenImpr) track which grid column
' is in edit mode, and they swap the edit button for the save button. FormClosing reads these
' flags to warn before unsaved edits are lost.
Namespace StrTrazabilidad
Partial Public Class FTarifas
    Inherits System.Windows.Forms.Form

    Public WithEvents TTarifa As TextBox
    Public WithEvents OTipo_2 As RadioButton
    Public WithEvents TArticulo As TextBox
    Public WithEvents TFecha As TextBox
    Public WithEvents TContrato As TextBox

    ''' <summary>
    ''' Clears FECHA_BAJA on each selected row. A row whose CondiFila condition is empty is skipped.
    ''' The count shown is the number of rows whose UPDATE affected records, not the total number of
    ''' records changed. For example, with three selected rows, one of them having an empty
    ''' condition, the message reads "2 precios actualizados" when both other updates hit a record.
    ''' </summary>
    Private Sub TSB_PreciosQuitarFechaBaja_Click(sender As Object, e As EventArgs) Handles TSB_PreciosQuitarFechaBaja.Click
        Try
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then
                If DataGr.StrGr.SelectedRows.Count > 0 Then
                    If MsgBox("¿Está seguro de que desea quitar la fecha de baja en las filas seleccionadas?", vbYesNo) = vbYes Then
                        Dim regs As Integer
                        For Each sRow As DataGridViewRow In DataGr.StrGr.SelectedRows
                            Dim cCondi As String = CondiFila(sRow.Index)
                            If cCondi <> "" Then
                                Dim cSql As String = "UPDATE TB_TARIFA_LIN SET FECHA_BAJA=NULL WHERE " & cCondi
                                Dim regsAct As Integer = _Sesion.Db.EjecutarSql(cSql)
                                ' The Integer result is converted to Boolean, so any nonzero
                                ' number of affected records counts the row once.
                                If regsAct Then
                                    regs += 1
                                End If
                            End If
                        Next
                        MsgBox(regs & " precios actualizados")
                    End If
                Else
                    MsgBox("No hay filas seleccionadas")
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Serves both the toolbar button and the menu item. With permission, edit mode turns on only
    ''' when the grid actually has a column at index _ColPrecioEd. Without permission, edit mode is
    ''' turned off and the button is disabled. ColocarColumnaEditar runs in either case so the
    ''' buttons and the column match the flag.
    ''' </summary>
    Private Sub TSB_PreciosEditar_ButtonClick(sender As Object, e As EventArgs) Handles TSB_PreciosEditar.ButtonClick, EditarPreciosMenuItem.Click
        Try
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then
                If DataGr.StrGr.ColumnCount > _ColPrecioEd Then
                    _EditandoPrecios = True
                End If
            Else
                _EditandoPrecios = False
                TSB_PreciosEditar.Enabled = False
            End If
            ColocarColumnaEditar()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Syncs the UI with _EditandoPrecios: the edit button and the save button are never visible
    ''' together, and the price column shows only while editing. It returns True on success. On an
    ''' exception, the error is shown instead.
    ''' </summary>
    Private Function ColocarColumnaEditar() As Boolean
        Try
            TSB_PreciosEditar.Visible = Not _EditandoPrecios
            TSB_GrabarCambios.Visible = _EditandoPrecios
            DataGr.StrGr.Columns(_ColPrecioEd).Visible = _EditandoPrecios

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)

        End Try
    End Function
    ''' <summary>
    ''' Opens the print-order column for editing: the column is made visible, white and writable,
    ''' and the edit button is swapped for save. Without permission, it only disables the price edit
    ''' button.
    ''' </summary>
    Private Sub EditarOrdenImprMenuItem_Click(sender As Object, e As EventArgs) Handles EditarOrdenImprMenuItem.Click
        Try
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then
                DataGr.StrGr.Columns(_ColOrdenImpr).Visible = True
                DataGr.StrGr.Columns(_ColOrdenImpr).DefaultCellStyle.BackColor = Color.White
                DataGr.StrGr.Columns(_ColOrdenImpr).ReadOnly = False
                _EditandoOrdenImpr = True
                TSB_PreciosEditar.Visible = False
                TSB_GrabarCambios.Visible = True
            Else
                TSB_PreciosEditar.Enabled = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the users STR or SYSTEM, compared in upper case, may open the generic record editor.
    ''' The editor receives the single TB_TARIFA_LIN record behind the current cell's row. If there
    ''' is no current cell, or the row yields no condition, the handler stops with a message.
    ''' </summary>
    Private Sub EditarRegistroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarRegistroToolStripMenuItem.Click
        Try
            Select Case _ST.Usuario.ToUpper
                Case "STR", "SYSTEM"
                    If DataGr.StrGr.CurrentCell Is Nothing Then
                        MsgBox("No hay celda actual!!")
                        Exit Sub
                    End If
                    Dim nRow As Integer = DataGr.StrGr.CurrentCell.RowIndex
                    Dim FEd As New SW.FEdRegistro
                    Dim cCondi As String = CondiFila(nRow)
                    If cCondi = "" Then
                        SW.Util.DarMensaje("FILA?")
                        Exit Sub
                    End If
                    Dim cSql As String = "SELECT * FROM TB_TARIFA_LIN WHERE " & cCondi
                    FEd.EditarRegistro(_Sesion.Db, cSql)
                Case Else
                    MsgBox("Sólo el usuario STR puede realizar esta operación")
                    Exit Sub
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' DimeTarifas returns the chosen price list codes joined by semicolons. One "TF" report is
    ''' requested per code, filtered by the current company and that price list. For example, "A;B"
    ''' gives two report calls. An empty result means nothing was chosen.
    ''' </summary>
    Private Sub ImprimirMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirMenuItem.Click
        Try
            Dim Tarifas As String = DimeTarifas(True)
            If Tarifas = "" Then Exit Sub
            Dim aTarifas() As String = Tarifas.Split(";")
            For Each Tarifa As String In aTarifas
                Dim cCondi As String = "T.EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND T.TARIFA=" & _Sesion.Db.SQL.PonComillas(Tarifa)
                _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("TF", cCondi)
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the print-order edit, applied to the operation column and the
    ''' _EditandoOperaciones flag.
    ''' </summary>
    Private Sub EditarOperacionesMenuItem_Click(sender As Object, e As EventArgs) Handles EditarOperacionesMenuItem.Click
        Try
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then
                DataGr.StrGr.Columns(_ColOperacion).Visible = True
                DataGr.StrGr.Columns(_ColOperacion).DefaultCellStyle.BackColor = Color.White
                DataGr.StrGr.Columns(_ColOperacion).ReadOnly = False
                _EditandoOperaciones = True
                TSB_PreciosEditar.Visible = False
                TSB_GrabarCambios.Visible = True
            Else
                TSB_PreciosEditar.Enabled = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the code of the current row in the price list grid, puts it in TTarifa, and switches
    ''' to the prices tab before filling it. Nothing happens when no row is current.
    ''' </summary>
    Private Sub TSB_VerPrecios_Click(sender As Object, e As EventArgs) Handles TSB_VerPrecios.Click
        Try
            Dim cTarifa As String = StrTrazabilidad.StrT.Datos.Grid.Actual(_StrGridTarifas)
            If cTarifa <> "" Then
                TTarifa.Text = cTarifa
                TabC.SelectedIndex = 1
                RellenaLista()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only OTipo_0 is wired, so this runs whenever that option is checked or unchecked. New prices
    ''' are disabled while OTipo_2 is the selected type.
    ''' </summary>
    Private Sub OTipo_0_CheckedChanged(sender As Object, e As EventArgs) Handles OTipo_0.CheckedChanged
        TSB_PreciosNuevo.Enabled = Not OTipo_2.Checked
        RellenaLista()
    End Sub

    Private Sub TDescripcion_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.Return Then
                RellenaLvTarifas()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub ChSoloActivas_CheckedChanged(sender As Object, e As EventArgs)
        RellenaLvTarifas()
    End Sub

    Private Sub ContratosMenuItem_Click(sender As Object, e As EventArgs) Handles ContratosMenuItem.Click
        ' Opens the contracts master window with this form's parent form as owner.
        _Sesion.ContratosTarifa.WinPantallaMaestro(Me.ParentForm)
    End Sub

    Private Sub BContrato_Click(sender As Object, e As EventArgs) Handles BContrato.Click
        ' Contract selection is limited to the price list in TTarifa, and the chosen contract is
        ' written into the TContrato text box.
        _Sesion.ContratosTarifa.WinPantallaSeleccionarContrato(TTarifa.Text, TContrato)
    End Sub

    ''' <summary>
    ''' Asks for the price list, article and date, each defaulting to the form's current fields. FLM
    ''' is handed to DimePrecio, then receives the final price line and is shown modally before
    ''' being disposed.
    ''' </summary>
    Private Sub RastrearPrecioMenuItem_Click(sender As Object, e As EventArgs) Handles RastrearPrecioMenuItem.Click
        Try
            Dim Venta As Boolean
            If MsgBox("Es tarifa de venta?", vbYesNo) = vbYes Then
                Venta = False
            Else
                Venta = True
            End If
            Dim cTarifa As String = InputBox("Tarifa", , TTarifa.Text)
            Dim cArticulo As String = InputBox("Articulo:", , TArticulo.Text)
            Dim cFecha As String = InputBox("Fecha:", , TFecha.Text)
            Dim FLM As New SW.FListaMensajes
            Dim dPrecio As Double = _ST.Core.Empresa.Tarifas.DimePrecio(Venta, cTarifa, cArticulo, , , , cFecha, , , , , FLM)

            FLM.NuevaLinea("Precio final: " & dPrecio.ToString)
            FLM.ShowDialog()
            FLM.Dispose()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the window position stored under "TARIFAS", the same key that FormClosing saves to.
    ''' Concatenating with "" turns a Nothing in z_Tarifa or z_Articulo into an empty string.
    ''' </summary>
    Private Sub FTarifas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SW.Form.Posicion.Recuperar(Me, "TARIFAS")
            TTarifa.Text = z_Tarifa & ""
            TArticulo.Text = z_Articulo & ""
            RellenaLvTarifas()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The first activation shows the prices when the caller named a price list or an article.
    ''' </summary>
    Private Sub FTarifas_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus. The flag limits the automatic fill to
        ' the first activation.
        If _FormularioActivado Then Exit Sub
        _FormularioActivado = True
        If TTarifa.Text <> "" OrElse TArticulo.Text <> "" Then
            TabC.SelectedIndex = 1
            RellenaLista()
        End If
    End Sub

    ''' <summary>
    ''' Any of the three edit flags triggers the question. Answering No cancels the close and skips
    ''' saving the position. Otherwise the position is stored for the next Load.
    ''' </summary>
    Private Sub FTarifas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _EditandoPrecios OrElse _EditandoOperaciones OrElse _EditandoOrdenImpr Then
            If MsgBox("Hay una edición en curso. ¿Cerrar sin grabar?", vbYesNo) <> vbYes Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        SW.Form.Posicion.Guardar(Me, "TARIFAS")
    End Sub

    ''' <summary>
    ''' KeyPreview is on: F5 fills the tab in view again and Escape closes.
    ''' </summary>
    Private Sub FTarifas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                ' Tab index 1 is the prices tab. Any other tab refreshes the price list list.
                If TabC.SelectedIndex = 1 Then RellenaLista() Else RellenaLvTarifas()
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
End Class
End Namespace
