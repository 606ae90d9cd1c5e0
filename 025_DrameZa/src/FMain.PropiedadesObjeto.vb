' Edits the properties of the objects selected in the current report section and writes them to
' the ZI_OBJETOS table. It also holds the main form's constructors and some menu commands:
' structure check, view creation, PDF export and email. Each editor marks itself as changed by
' turning its ForeColor violet. Saving builds an UPDATE SET list from only the violet controls and
' applies it to each selected object. It then reloads the section's objects, restores their
' selection and redraws. The alignment radio buttons and the LAlineacion label mirror each other,
' and the two colour swatches supply the COLOR and COLOR_NEG columns.
Imports StrExtensiones.Extensiones
Imports SW.Util
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms


    Private Function GuardarPropiedadesSeleccion() As Boolean
        Try
            Dim asql As String
            Dim afectados As Integer


            ' While control information is disabled, DesactivarInfoControlesMenuItem_Click
            ' collapses the property panel, so saving is refused and the function returns False.
            If DesactivarInfoControlesMenuItem.Checked Then
                MsgBox("Esta opción no está disponible si desactiva la información de controles")
                Return False
            End If

            ' asql collects ",COLUMN=value" fragments. The violet ForeColor is the only changed
            ' flag, so untouched fields are left out of the UPDATE and each object keeps its own
            ' value for them.
            asql = ""

            ' ORDEN is written as a plain integer string; the other numeric fields go through
            ' _db.SQL.A_Numero so the number is formatted for the database.
            If TOrden.ForeColor = Color.Violet Then asql = asql + ",ORDEN=" + TOrden.Text.A_Integer.ToString
            If TX1.ForeColor = Color.Violet Then asql = asql + ",X1=" + _db.SQL.A_Numero(TX1.Text.A_Double)
            If TY1.ForeColor = Color.Violet Then asql = asql + ",Y1=" + _db.SQL.A_Numero(TY1.Text.A_Double)
            If TX2.ForeColor = Color.Violet Then asql = asql + ",X2=" + _db.SQL.A_Numero(TX2.Text.A_Double)
            If TY2.ForeColor = Color.Violet Then asql = asql + ",Y2=" + _db.SQL.A_Numero(TY2.Text.A_Double)
            If TIncrementoY.ForeColor = Color.Violet Then asql = asql + ",INC_Y_PANTALLA=" + _db.SQL.A_Numero(TIncrementoY.Text.A_Double)
            If TYmax.ForeColor = Color.Violet Then asql = asql + ",Y_MAX=" + _db.SQL.A_Numero(TYmax.Text.A_Double)
            If TLongitud.ForeColor = Color.Violet Then asql = asql + ",LONG_CM=" + _db.SQL.A_Numero(TLongitud.Text.A_Double)
            If TGiro.ForeColor = Color.Violet Then asql = asql + ",GIRO=" + _db.SQL.A_Numero(TGiro.Text.A_Double)
            ' In VB, CInt(True) is -1, so Math.Abs turns a checked box into 1 and an unchecked one
            ' into 0; the same pattern is used for every flag column.
            If ChAjustar.ForeColor = Color.Violet Then asql = asql + ",AJUSTAR=" + Math.Abs(CInt(ChAjustar.Checked)).ToString
            If ChMultilinea.ForeColor = Color.Violet Then asql = asql + ",MULTILINEA=" + Math.Abs(CInt(ChMultilinea.Checked)).ToString
            If ChNoIncrementarY.ForeColor = Color.Violet Then asql = asql + ",NO_INCREMENTA_Y=" + Math.Abs(CInt(ChNoIncrementarY.Checked)).ToString
            ' Text values are wrapped in single quotes by SQL_EntreComillas. ALINEACION stores the
            ' letter kept in LAlineacion by the radio buttons.
            If LAlineacion.ForeColor = Color.Violet Then asql = asql + ",ALINEACION=" + LAlineacion.Text.SQL_EntreComillas("'")
            ' The value comes from the swatch's back colour as an ARGB integer, but the changed
            ' flag is on the LColor label. COLOR_NEG follows the same pattern with _LColor_1 and
            ' LRelleno.
            If LColor.ForeColor = Color.Violet Then asql = asql + ",COLOR=" + _db.SQL.A_Numero(_LColor_0.BackColor.ToArgb)
            If LRelleno.ForeColor = Color.Violet Then asql = asql + ",COLOR_NEG=" + _db.SQL.A_Numero(_LColor_1.BackColor.ToArgb)
            If TGrosor.ForeColor = Color.Violet Then asql = asql + ",GROSOR=" + _db.SQL.A_Numero(TGrosor.Text.A_Integer)
            If TEstilo.ForeColor = Color.Violet Then asql = asql + ",ESTILO=" + TEstilo.Text.SQL_EntreComillas("'")
            If TCondicion.ForeColor = Color.Violet Then asql = asql + ",COND_IMPR=" + TCondicion.Text.SQL_EntreComillas("'")
            If TCopia.ForeColor = Color.Violet Then asql = asql + ",COPIA=" + TCopia.Text.SQL_EntreComillas("'")
            If ChOmitirCero.ForeColor = Color.Violet Then asql = asql + ",OMITIR_CERO=" + Math.Abs(CInt(ChOmitirCero.Checked)).ToString
            If ChDespuesSubseccion.ForeColor = Color.Violet Then asql = asql + ",DESP_SUBSECCION=" + Math.Abs(CInt(ChDespuesSubseccion.Checked)).ToString
            If ChPrimeraLinea.ForeColor = Color.Violet Then asql = asql + ",SOLO_PRIMERA_LINEA=" + Math.Abs(CInt(ChPrimeraLinea.Checked)).ToString
            If ChPrimeraTrasSaltoLinea.ForeColor = Color.Violet Then asql = asql + ",PRIMERA_LINEA_DE_LA_PAGINA=" + Math.Abs(CInt(ChPrimeraTrasSaltoLinea.Checked)).ToString
            If ChUltimaLinea.ForeColor = Color.Violet Then asql = asql + ",SOLO_ULTIMA_LINEA=" + Math.Abs(CInt(ChUltimaLinea.Checked)).ToString
            If TValor.ForeColor = Color.Violet Then asql = asql + ",VALOR=" + TValor.Text.SQL_EntreComillas("'")
            If TFormato.ForeColor = Color.Violet Then asql = asql + ",FORMATO=" + TFormato.Text.SQL_EntreComillas("'")
            If TVariable.ForeColor = Color.Violet Then asql = asql + ",VARIABLE=" + TVariable.Text.SQL_EntreComillas("'")

            If asql <> "" Then
                ' Drops the leading comma, for example ",X1=5,Y1=3" becomes "X1=5,Y1=3".
                asql = asql.Substring(1)

                ' With no selection nothing is written and no message is shown, even though
                ' changes were collected.
                If _haySeleccion Then
                    ' Sections are keyed "S" plus the section number, for example "S3". Marcas is
                    ' sized NumObj+1 so that indices 1..NumObj match the 1-based collection.
                    Dim NumObj As Integer = Infor.ColSecciones("S" + _SeccionActual.ToString).ColObjetos.Count
                    Dim Marcas(NumObj) As Boolean
                    Dim a As Integer
                    Dim Obj As __Objeto
                    For a = 1 To NumObj
                        Obj = Infor.ColSecciones("S" + _SeccionActual.ToString).ColObjetos.Item(a)
                        If Obj.Seleccionado Then
                            Marcas(a) = True
                            ' One UPDATE per selected object, limited to this report, section and
                            ' object number. afectados counts the statements that reported a
                            ' nonzero result, not the total number of rows.
                            If _db.EjecutarSql("UPDATE ZI_OBJETOS SET " + asql + " WHERE " + Infor.DimeCondicionInforme("") + " AND SECCION=" + _SeccionActual.ToString + " AND OBJETO=" + Obj.Objeto.ToString, False) <> 0 Then afectados = afectados + 1
                        End If
                        Obj = Nothing
                    Next
                    DarMensaje(afectados.ToString + " OBJETOS AFECTADOS")

                    ' para actualizar
                    Infor.LeerDatosObjetos(False, _SeccionActual, Nothing)
                    ' The selection flag is kept on so that it matches the marks restored just
                    ' below.
                    _haySeleccion = True

                    ' The reload replaces the object items, so the selection is reapplied by
                    ' position from Marcas. This relies on the reloaded section having the same
                    ' objects in the same order.
                    For a = 1 To NumObj
                        Obj = Infor.ColSecciones("S" + _SeccionActual.ToString).ColObjetos.Item(a)
                        Obj.Seleccionado = Marcas(a)
                        Obj = Nothing
                    Next

                    ' Redraws the section named in TSeccion and refills the property panel from
                    ' the restored selection.
                    DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, True)
                    RellenaPropiedadesSeleccion()
                End If
            Else
                DarMensaje("No hay cambios!")
            End If

        Catch ex As Exception
            ' Any failure is reported through MostrarError, and the function then returns its
            ' default value, False.
            MostrarError(ex, "")
        End Try
    End Function


    Private Sub BPropiedadesGuardar_Click(sender As Object, e As EventArgs) Handles BPropiedadesGuardar.Click
        GuardarPropiedadesSeleccion()
    End Sub


    Private Sub ChVerOrden_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerOrden.CheckedChanged
        DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, True)
    End Sub


    ''' <summary>
    ''' Shared by every property editor. Whichever control raised the event turns violet and the
    ''' Save button appears. LAlineacion.TextChanged is included so that a radio-button change also
    ''' flags alignment.
    ''' </summary>
    Private Sub TOrden_EditValueChanged(sender As Object, e As EventArgs) Handles TY1.EditValueChanged, TX1.EditValueChanged, TY2.EditValueChanged, TX2.EditValueChanged, TIncrementoY.EditValueChanged, TLongitud.EditValueChanged, TGiro.EditValueChanged, ChAjustar.CheckStateChanged, ChNoIncrementarY.CheckStateChanged, ChMultilinea.CheckStateChanged, TOrden.EditValueChanged, LAlineacion.TextChanged, TEstilo.EditValueChanged, TGrosor.EditValueChanged, TCopia.EditValueChanged, TCondicion.EditValueChanged, ChDespuesSubseccion.CheckStateChanged, ChPrimeraLinea.CheckStateChanged, ChPrimeraTrasSaltoLinea.CheckStateChanged, ChUltimaLinea.CheckStateChanged, TVariable.EditValueChanged, TFormato.EditValueChanged, TValor.EditValueChanged, ChOmitirCero.CheckStateChanged, TYmax.EditValueChanged
        Try
            CType(sender, Control).ForeColor = Color.Violet
            BPropiedadesGuardar.Visible = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub RaAlineacion_CheckedChanged(sender As Object, e As EventArgs) Handles RaAlineacionJustificada.CheckedChanged, RaAlineacionDerecha.CheckedChanged, RaAlineacionCentrada.CheckedChanged, RaAlineacionIzquierda.CheckedChanged
        Try
            If RaAlineacionCentrada.Checked Then
                LAlineacion.Text = "C"
            ElseIf RaAlineacionDerecha.Checked Then
                LAlineacion.Text = "D"
            ElseIf RaAlineacionIzquierda.Checked Then
                LAlineacion.Text = "I"
            ElseIf RaAlineacionJustificada.Checked Then
                LAlineacion.Text = "J"
            Else
                LAlineacion.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub



    ''' <summary>
    ''' Creates a new object of type "B" through CrearObjeto.
    ''' </summary>
    Private Sub BObjCodBarras_Click(sender As Object, e As EventArgs) Handles BObjCodBarras.Click
        CrearObjeto("B", "")
    End Sub

    ''' <summary>
    ''' Reverse sync from the letter to the radio buttons, for example when the panel is filled from
    ''' an object. The Not-Checked guards skip assignments that would not change anything. Any other
    ''' text, including empty, clears all four buttons.
    ''' </summary>
    Private Sub LAlineacion_TextChanged(sender As Object, e As EventArgs) Handles LAlineacion.TextChanged
        Try
            Select Case LAlineacion.Text
                Case "C"
                    If Not RaAlineacionCentrada.Checked Then RaAlineacionCentrada.Checked = True
                Case "D"
                    If Not RaAlineacionDerecha.Checked Then RaAlineacionDerecha.Checked = True
                Case "I"
                    If Not RaAlineacionIzquierda.Checked Then RaAlineacionIzquierda.Checked = True
                Case "J"
                    If Not RaAlineacionJustificada.Checked Then RaAlineacionJustificada.Checked = True
                Case Else
                    RaAlineacionCentrada.Checked = False
                    RaAlineacionDerecha.Checked = False
                    RaAlineacionIzquierda.Checked = False
                    RaAlineacionJustificada.Checked = False
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both swatches: the clicked label gets the chosen colour. That raises its
    ''' BackColorChanged handler, which flags LColor or LRelleno. Cancelling the dialog leaves the
    ''' colour unchanged.
    ''' </summary>
    Private Sub LColor_0_Click(sender As Object, e As EventArgs) Handles LColor_1.Click, LColor_0.Click
        Try
            Using dlg As System.Windows.Forms.ColorDialog = New System.Windows.Forms.ColorDialog()
                If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Dim la As System.Windows.Forms.Label = sender
                    la.BackColor = dlg.Color
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The parameterless constructor leaves _db and _InformeInicial unset.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Runs ControlImpresion.ComprobarEstructura, which writes its findings into the dialog's list
    ''' between a start line and a result line, then shows the list as a modal dialog.
    ''' </summary>
    Private Sub ComprobarEstructuraMenuItem_Click(sender As Object, e As EventArgs) Handles ComprobarEstructuraMenuItem.Click
        Try
            Using errores As New SW.FListaMensajes

            errores.NuevaLinea("Inciando comprobacion")
            If ControlImpresion.ComprobarEstructura(_db, errores.Lista) Then
                errores.NuevaLinea("Comprobacion correcta")
            Else
                errores.NuevaLinea("** Hubo errores **")
            End If

            errores.ShowDialog()
            End Using

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Stores the database connection and the report name passed in by the caller.
    ''' </summary>
    Public Sub New(ByVal db_ As SW.__DB, ByVal InformeInicial_ As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _db = db_
        _InformeInicial = InformeInicial_

    End Sub



    Private Sub GrAlineacion_Paint(sender As Object, e As PaintEventArgs) Handles GrAlineacion.Paint

    End Sub

    Private Sub PP1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Only collapses the panel when the item is checked; unchecking it does not expand the panel
    ''' again here.
    ''' </summary>
    Private Sub DesactivarInfoControlesMenuItem_Click(sender As Object, e As EventArgs) Handles DesactivarInfoControlesMenuItem.Click
        Try
            If DesactivarInfoControlesMenuItem.Checked Then
                SplitC.Collapsed = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Needs an open connection, a Yes to the confirmation and the administrator key before
    ''' ControlImpresion.CrearVistasInformes runs. Answering No shows "Cancelado".
    ''' </summary>
    Private Sub CrearVistaAOtraBaseDeDatosMenuItem_Click(sender As Object, e As EventArgs) Handles CrearVistaAOtraBaseDeDatosMenuItem.Click
        Try
            If _db Is Nothing Then
                MsgBox("No hay conexión actual")
                Exit Sub
            End If

            Dim Pregunta As String = "¿Está seguro de que desea realizar esta tarea?"
            ' The prompt names the current database, taken from _db.Info.Database, so the user can
            ' see which reports would be lost.
            Pregunta = Pregunta + vbNewLine + " - Se perderán los informes existentes en la base de datos actual " + _db.Info.Database
            If MsgBox(Pregunta, MsgBoxStyle.YesNo) = vbYes Then
                Dim clave As String = "kaka"
                If StrInputBox("Clave del administrador SYSTEM:", clave, False, False, "", False, False, False, True) Then
                    ' The key is the ClaveAdministrador setting of the program's .config, compared
                    ' in upper case. On a mismatch nothing happens and no message is shown.
                    If clave.ToUpper = SL.Sistema.Archivo.Configuracion.LeerParametro("ClaveAdministrador").ToUpper Then
                        Dim ci As New ControlImpresion(_db)
                        Dim resultado As String = ""
                        ci.CrearVistasInformes(resultado)
                    End If
                End If
            Else
                DarMensaje("Cancelado")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling the save dialog returns an empty name and nothing happens. Otherwise
    ''' ImprimirInforme writes the PDF; the last argument False means no email.
    ''' </summary>
    Private Sub GenerarPDFMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarPDFMenuItem.Click
        Try
            Dim NombreArchivo As String
            NombreArchivo = FormGuardarArchivo("Guardar archivo", "", "Archivo PDF|*.pdf")
            If NombreArchivo <> "" Then
                If ImprimirInforme(False, False, NombreArchivo, False) Then
                    DarMensaje("OK: " + NombreArchivo)
                Else
                    MsgBox("Error generando el archivo: " + NombreArchivo)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Identical to the PDF export except for the last argument, True, passed to ImprimirInforme.
    ''' </summary>
    Private Sub EnviarPorEmailMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarPorEmailMenuItem.Click
        Try
            Dim NombreArchivo As String
            NombreArchivo = FormGuardarArchivo("Guardar archivo", "", "Archivo PDF|*.pdf")
            If NombreArchivo <> "" Then
                If ImprimirInforme(False, False, NombreArchivo, True) Then
                    DarMensaje("OK: " + NombreArchivo)
                Else
                    MsgBox("Error generando el archivo: " + NombreArchivo)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub PP1_DoubleClick(sender As Object, e As EventArgs)
    End Sub

    Private Sub PP1_Disposed(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Flags the COLOR field through the LColor label, since the swatch itself is not what the save
    ''' routine checks.
    ''' </summary>
    Private Sub LColor_0_BackColorChanged(sender As Object, e As EventArgs) Handles LColor_0.BackColorChanged
        Try
            LColor.ForeColor = Color.Violet
            BPropiedadesGuardar.Visible = True
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Flags COLOR_NEG through LRelleno when the second swatch changes.
    ''' </summary>
    Private Sub LColor_1_BackColorChanged(sender As Object, e As EventArgs) Handles LColor_1.BackColorChanged
        Try
            LRelleno.ForeColor = Color.Violet
            BPropiedadesGuardar.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggles a group panel between collapsed and expanded. The first double-click stores the
    ''' height in Tag and shrinks the panel to 21 pixels, for example 150 becomes 21 with Tag set to
    ''' 150. The next double-click restores 150. A panel at 21 pixels with no numeric Tag stays as
    ''' it is.
    ''' </summary>
    Private Sub GroupControl_DoubleClick(sender As Object, e As EventArgs) Handles GrPosicion.DoubleClick, GrAlineacion.DoubleClick, GrTipoObjeto.DoubleClick, GrFormato.DoubleClick, GrCondiciones.DoubleClick, GrOtrosDatos.DoubleClick
        Try
            Dim gr As DevExpress.XtraEditors.GroupControl
            gr = sender
            If gr.Height = 21 Then
                If IsNumeric(gr.Tag) Then gr.Height = gr.Tag
            Else
                gr.Tag = gr.Height
                gr.Height = 21
            End If

            gr = Nothing
        Catch ex As Exception
        End Try
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the designer's component container before the base form cleans up.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
