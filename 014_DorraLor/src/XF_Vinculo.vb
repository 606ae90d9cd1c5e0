' Shows, creates and edits one link (a folder or a file path, or a web address) held by a
' __Vinculos object, and lets the user step through the object's list of documents. The
' constructor picks the first record to show, and Rellenar or Vaciar then copies a record, or an
' empty form, into the controls. Edit events call HayCambios, which enables the save buttons, and
' PuedoMoverme uses that state to ask about unsaved changes before any navigation. Grabar sends
' the fields back through GuardarNuevoVinculo or Actualizar. Paths under RutaDocs are shown
' shortened, and DimeRuta rebuilds the full path from the editor's Tag or text.
Imports StrExtensiones

''' <summary>
''' imports DorraLor.__Vinculos
''' Dim v as new __Vinculos(atributos)
''' Dim f as new XF_Vinculo(v,0)
''' dim res=f.Showdialog()
''' f.Dispose()
''' </summary>
''' <remarks></remarks>
Public Class XF_Vinculo
    ''' <summary>
    ''' Every method reads it without a null check, so the form only works when the constructor
    ''' received an object; if it is Nothing, Load closes the form.
    ''' </summary>
    Private _vinculo As __Vinculos
    ''' <summary>
    ''' Passed both when the form loads and when it closes, so the two position calls use the same
    ''' suffix.
    ''' </summary>
    Private _SufijoFormulario As String = "_Vinculos"
    Public Sub New(ByVal vinculo_ As __Vinculos, ByVal id As Integer)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TAnulacion)
        ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TCaducidad)
        ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(Me.TAnulacion)
        ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(Me.TCaducidad)
        _vinculo = vinculo_
        ' When no object is given, the controls are left as the designer set them, and Load then
        ' shows the message and closes.
        If _vinculo Is Nothing Then
            Exit Sub
        End If
        ' An id of 0 opens a blank form for a new link, a negative id shows the first row of
        ' DtListaDocumentos (or a blank form when the list is empty), and a positive id shows that
        ' record.
        If id = 0 Then
            Vaciar()
        ElseIf id < 0 Then
            Dim dt As DataTable = _vinculo.DtListaDocumentos()
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Vaciar()
            Else
                'aquí hay que ver el documento
                Rellenar(CInt(dt.Rows(0).Item("ID")))
            End If
        Else
            'aquí hay que ver el documento
            Rellenar(id)
        End If
    End Sub
    Private Sub XF_Vinculo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SW.Form.Posicion.Recuperar(Me, _SufijoFormulario, True)
            If _vinculo Is Nothing Then
                MsgBox("Vínculo mal definido")
                Me.Close()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <returns>false si el registro no existe o es incorrecto, true si todo ok</returns>
    ''' <remarks>Actualiza todos los elementos del formulario con los datos del vínculo</remarks>
    Private Function Rellenar(ByVal id As Integer) As Boolean
        ' When the user cancels the unsaved-changes prompt, the current record stays on screen and
        ' the function returns the default False.
        If PuedoMoverme() = False Then
            Exit Function
        End If
        If id = 0 Then
            Return Vaciar()
        End If
        Dim dfila As DataRow = _vinculo.Datarow(id)
        If dfila Is Nothing Then
            MsgBox("No se ha encontrado el vínculo de ID:" & id)
            Vaciar()
            Return False
        End If
        Dim tipo, ruta, nombre, documento, numero As String
        tipo = dfila.Item("Tipo").ToString
        ruta = dfila.Item("Ruta").ToString
        nombre = dfila.Item("Nombre").ToString
        documento = dfila.Item("DOCUMENTO").ToString
        numero = dfila.Item("NUMERO").ToString


        ' The match ignores case, so "carpeta" and "CARPETA" select the folder option (index 0);
        ' every other type, including an empty one, selects the file option (index 1).
        Select Case tipo.ToUpper
            Case "Carpeta".ToUpper
                RaTipoVinculo.SelectedIndex = 0
            Case Else
                RaTipoVinculo.SelectedIndex = 1
        End Select

        TRuta.Enabled = True
        ' Tag must be set before Text is assigned below, because that assignment fires
        ' TRuta_EditValueChanged, which calls DimeRuta and reads Tag while the editor is disabled.
        TRuta.Tag = Nothing
        If _vinculo.RutaDocs <> "" Then
            ' Example: with RutaDocs "D:\Docs" and ruta "D:\Docs\a.pdf", the editor shows
            ' "...\a.pdf" and is locked, while Tag keeps the full path for DimeRuta.
            If InStr(ruta, _vinculo.RutaDocs) <> 0 Then
                TRuta.Tag = ruta
                ruta = ruta.Replace(_vinculo.RutaDocs, "...")
                TRuta.Enabled = False
            End If
        End If
        TRuta.Text = ruta
        TNombre.Text = nombre


        LDocumento.Text = documento
        LNumero.Text = numero
        LId.Text = id.ToString
        If IsDate(dfila.Item("FechaCaducidad")) Then
            TCaducidad.Text = Format(dfila.Item("FechaCaducidad"), "d")
        Else
            TCaducidad.Text = ""
        End If
        If IsDate(dfila.Item("FechaAnulacion")) Then
            TAnulacion.Text = Format(dfila.Item("FechaAnulacion"), "d")
        Else
            TAnulacion.Text = ""
        End If
        ' Filling the controls above fired their change events, which enabled these buttons, so
        ' they are disabled again here to mark the freshly loaded record as unchanged. The type
        ' cannot be changed for a saved record.
        BBI_Aceptar.Enabled = False
        BBI_Grabar.Enabled = False
        RaTipoVinculo.Enabled = False
        Return True
    End Function
    ''' <summary>
    ''' Returns the typed text while the editor is enabled. A locked editor returns its Tag, and
    ''' without a Tag the "..." prefix is expanded back with RutaDocs.
    ''' </summary>
    Private Function DimeRuta() As String
        If TRuta.Enabled = True Then Return TRuta.Text
        If TRuta.Tag IsNot Nothing Then Return TRuta.Tag.ToString
        Dim ruta As String = TRuta.Text
        If InStr(ruta, "...") <> 0 Then
            If _vinculo.RutaDocs <> "" Then
                ruta = ruta.Replace("...", _vinculo.RutaDocs)
            End If
        End If
        Return ruta
    End Function
    ''' <summary>
    ''' Resets the form for a new link. Document and number come from the __Vinculos object, and the
    ''' cleared LId makes Grabar insert rather than update.
    ''' </summary>
    Public Function Vaciar() As Boolean
        RaTipoVinculo.Enabled = True
        RaTipoVinculo.SelectedIndex = 1
        LOrden.Text = ""
        TRuta.Tag = Nothing
        TRuta.Text = ""
        TRuta.Enabled = True
        TNombre.Text = ""
        TCaducidad.Text = ""
        TAnulacion.Text = ""
        LId.Text = ""
        LDocumento.Text = _vinculo.Documento
        LNumero.Text = _vinculo.Numero
        ' Clearing the editors fires their change events, so the save buttons are switched off
        ' after them.
        BBI_Aceptar.Enabled = False
        BBI_Grabar.Enabled = False
        Return True
    End Function
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Public Function PuedoMoverme() As Boolean
        Try
            ' Pending changes exist only while BBI_Grabar is enabled. With an empty path there is
            ' nothing that could be saved, so moving on is allowed without asking.
            If BBI_Grabar.Enabled Then
                If TRuta.Text = "" Then
                    Return True
                End If
                ' Yes saves and allows the move only if the save succeeds; No drops the changes;
                ' Cancel or closing the box keeps the user on the current record.
                Select Case MsgBox("¿Grabo los cambios en el vínculo?", MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Yes
                        Return Grabar()
                    Case MsgBoxResult.No
                        Return True
                    Case Else
                        Return False
                End Select
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    Private Function DimeFechaCaducidad() As DateTime
        If IsDate(TCaducidad.Text) Then Return CDate(TCaducidad.Text)
        ' A blank or unparsable date becomes the literal's date, year 1 at midnight, which is what
        ' gets passed on to the save calls.
        Return #12:00:00 AM#
    End Function
    Private Function DimeFechaAnulacion() As DateTime
        If IsDate(TAnulacion.Text) Then Return CDate(TAnulacion.Text)
        Return #12:00:00 AM#
    End Function
    Private Function Grabar() As Boolean

        Try
            ' An empty path shows a message and returns the default False, so neither
            ' PulsarAceptar nor PuedoMoverme moves on.
            If TRuta.Text = "" Then
                MsgBox("RUTA INCORRECTA")
                Exit Function
            End If
            Dim nombre As String = TNombre.Text
            Dim tipo As __Vinculos.TiposVinculos
            If RaTipoVinculo.SelectedIndex = 0 Then
                tipo = __Vinculos.TiposVinculos.Carpeta
            Else
                tipo = __Vinculos.TiposVinculos.Archivo
            End If
            ' A blank LId converts to 0 and means the record has not been saved yet; any other
            ' value updates that record.
            Dim id As Integer = LId.Text.A_Integer
            If id = 0 Then
                ' New links are saved without a cancellation date; only Actualizar receives
                ' DimeFechaAnulacion.
                id = _vinculo.GuardarNuevoVinculo(nombre, DimeRuta(), tipo, DimeFechaCaducidad)
                If id <> 0 Then
                    'Grabado
                    BBI_Aceptar.Enabled = False
                    BBI_Grabar.Enabled = False
                    Rellenar(id)
                    Return True
                Else
                    MsgBox("Error grabando el registro")
                End If
            Else
                If _vinculo.Actualizar(id, nombre, DimeRuta(), tipo, DimeFechaCaducidad, DimeFechaAnulacion) Then
                    'Actualizado
                    BBI_Aceptar.Enabled = False
                    BBI_Grabar.Enabled = False
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try

    End Function
    Private Function PulsarAceptar() As Boolean
        Try

            ' The dialog closes with OK only after a successful save; otherwise it stays open with
            ' the edits kept.
            If Grabar() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BBI_Aceptar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        PulsarAceptar()
    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        PulsarCancelar()
    End Sub

    Private Sub XF_Vinculo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' Graba y sale
                    If BBI_Aceptar.Enabled = True Then
                        ' Se esta grabando aqui y comprueba si esta grabado es para evitar un bug de la grid, que lo graba dos veces
                        PulsarAceptar()
                    Else
                        SW.Util.DarMensaje("Sin cambios")
                        PulsarCancelar()
                    End If
                Case Keys.Escape
                    PulsarCancelar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TRuta_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TRuta.ButtonClick
        Try
            ' The picker follows the selected type: a folder browser for index 0, a file dialog
            ' for any other index. Cancelling either leaves the path unchanged.
            If RaTipoVinculo.SelectedIndex = 0 Then
                Using ff As New System.Windows.Forms.FolderBrowserDialog
                    If ff.ShowDialog = Windows.Forms.DialogResult.OK Then
                        TRuta.Text = ff.SelectedPath
                    End If
                End Using
            Else
                Dim archivo As String = SW.Util.FormAbrirArchivo("Archivo:", "*.*", "*.*|*.*", False)
                If archivo <> "" Then
                    TRuta.Text = archivo
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#Region "Control de forms"
    Private Sub XF_Vinculo_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Errors while storing the position are ignored so that they never block the form from
            ' closing.
            SW.Form.Posicion.Guardar(Me, _SufijoFormulario, True, Nothing, Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Called by every edit handler. Its enabled buttons are the only flag PuedoMoverme and the F3
    ''' key use to detect unsaved changes.
    ''' </summary>
    Private Sub HayCambios()
        BBI_Aceptar.Enabled = True
        BBI_Grabar.Enabled = True
    End Sub

    Private Sub TRuta_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TRuta.EditValueChanged
        Try
            ChVistaPrevia.Visible = False
            HayCambios()
            ' The path is read before the panel is cleared, and the preview is rebuilt from
            ' scratch on every change.
            Dim ruta As String = DimeRuta()
            VaciarControles()
            BAbrir.Enabled = False
            If ruta = "" Then Exit Sub

            If RaTipoVinculo.SelectedIndex = 1 Then
                ' Web addresses are found by "://" and are not checked for existence. Without the
                ' preview option, an underlined label is shown instead, and clicking it opens the
                ' address through BAbrir_Click.
                If InStr(ruta, "://") > 0 Then 'Es una ruta de la web
                    BAbrir.Enabled = True
                    ChVistaPrevia.Visible = True
                    If ChVistaPrevia.Checked Then
                        SW.Util.MostrarArchivo(PanelDoc, ruta, 0)
                    Else 'si no se ha chequeado la vista previa, se muestra un enlace
                        PanelDoc.Controls.Clear()
                        Dim L As New DevExpress.XtraEditors.LabelControl
                        L.Text = ruta
                        L.Top = 30
                        L.Left = 30
                        L.Font = New Font(L.Font, FontStyle.Underline)
                        AddHandler L.Click, AddressOf BAbrir_Click
                        PanelDoc.Controls.Add(L)
                    End If
                ElseIf System.IO.File.Exists(ruta) Then
                    BAbrir.Enabled = True
                    Dim C As Control = SW.Util.MostrarArchivo(PanelDoc, ruta, 0)
                    If C IsNot Nothing Then
                        If TypeOf (C) Is SW.StrPdfViewer Then
                            Dim PdfV As SW.StrPdfViewer = CType(C, SW.StrPdfViewer)
                            AddHandler PdfV.DocumentoFirmado, AddressOf PdfV_DocumentoFirmado
                        End If
                    End If
                End If
            Else
                ' For folders, nothing is previewed, and the open button is enabled only when the
                ' directory exists.
                BAbrir.Enabled = System.IO.Directory.Exists(ruta)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub PdfV_DocumentoFirmado(pdfOrigen As String, pdfFirmado As String, f As SW.__PDF.DefinicionFirmas)
        Try
            ' Tag is set before Text so that, if the editor is locked, the change handler's
            ' DimeRuta returns the signed file and not the old path. Grabar then stores it right
            ' away; errors are ignored.
            TRuta.Tag = pdfFirmado
            TRuta.Text = pdfFirmado
            Grabar()
        Catch ex As Exception

        End Try
    End Sub
    Private Function VaciarControles() As Boolean
        Try
            If PanelDoc.Controls.Count > 0 Then
                ' The loop runs backwards because disposing a control removes it from
                ' PanelDoc.Controls, which would skip items in a forward loop.
                For i As Integer = PanelDoc.Controls.Count - 1 To 0 Step -1
                    PanelDoc.Controls(i).Dispose()
                Next
                PanelDoc.Controls.Clear()
                ' The drop hint label is added only when the panel had content, so a panel that
                ' was already empty stays empty. An exception returns the default False.
                Dim D As New DevExpress.XtraEditors.LabelControl
                D.Text = "Arrastre aquí los documentos a vincular"
                PanelDoc.Controls.Add(D)
                D.Top = 30
                D.Left = 30
            End If
            Return True
        Catch ex As Exception
        End Try
    End Function
#End Region

    Private Sub BAbrir_Click(sender As Object, e As EventArgs) Handles BAbrir.Click
        Try

            Dim ruta As String = DimeRuta()
            ' Opening follows the selected type: index 0 needs an existing directory, and any
            ' other index accepts a web address or an existing file. Anything else only shows a
            ' message.
            If RaTipoVinculo.SelectedIndex = 0 Then
                If System.IO.Directory.Exists(ruta) Then
                    SW.Sistema.EjecutarArchivo(ruta, "", "", ProcessWindowStyle.Normal, "open", 0)
                Else
                    SW.Util.DarMensaje("No existe la carpeta " & ruta)
                End If
            Else
                If InStr(ruta, "://") > 0 Then 'Es una ruta de la web
                    SW.Sistema.EjecutarArchivo(ruta, "", "", ProcessWindowStyle.Normal, "open", 0)
                ElseIf System.IO.File.Exists(ruta) Then
                    SW.Sistema.EjecutarArchivo(ruta, "", "", ProcessWindowStyle.Normal, "open", 0)
                Else
                    SW.Util.DarMensaje("No existe " & ruta)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub PanelDoc_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles PanelDoc.DragEnter
        Try
            ' Only file drops get the Copy effect; any other data keeps the default effect, so the
            ' drop is refused.
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PanelDoc_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles PanelDoc.DragDrop
        Try
            Dim data As Object
            data = e.Data.GetData(DataFormats.FileDrop)
            If Not (data Is Nothing) Then
                Dim items As String() = DirectCast(data, String())
                ' Each non-empty dropped path is saved at once as a new file link with no name and
                ' the default date. The form then shows the last one saved, after the usual
                ' unsaved-changes check in Rellenar.
                For Each s As String In items
                    If s = "" Then Continue For
                    Dim id As Integer = _vinculo.GuardarNuevoVinculo("", s, __Vinculos.TiposVinculos.Archivo, #12:00:00 AM#)
                    If id > 0 Then
                        Rellenar(id)
                    Else
                        MsgBox("Hubo errores guardando el vínculo")
                    End If
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TNombre_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TNombre.EditValueChanged
        ' Mirrors the name into LNombre as it is typed and marks the form as changed.
        LNombre.Text = TNombre.Text
        HayCambios()
    End Sub

    Private Sub RaTipoVinculo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RaTipoVinculo.SelectedIndexChanged
        HayCambios()
    End Sub

    Private Sub LId_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LId.TextChanged
        Try
            ' New is offered only while a saved record is shown, since a blank LId already means a
            ' new link.
            If LId.Text = "" Then
                BBI_Nuevo.Enabled = False
            Else
                BBI_Nuevo.Enabled = True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_Nuevo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Nuevo.ItemClick
        ' Pending changes are resolved first; cancelling the prompt keeps the current record.
        If PuedoMoverme() = False Then Exit Sub
        Vaciar()
    End Sub

    Private Sub BBI_Grabar_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Grabar.ItemClick
        Grabar()
    End Sub
    ''' <param name="tipo_PASU">Viene a ser igual que SetPosition de las grids, P=(P)rimero, A=Anterior,
    '''         S=Siguiente y U=Ultimo</param>
    Public Function MostrarVinculo(omitirMensajes As Boolean, Optional ByVal tipo_PASU As String = "P") As Boolean
        Try
            If PuedoMoverme() = False Then Exit Function
            Dim dt As DataTable = _vinculo.DtListaDocumentos()
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                If omitirMensajes = False Then SW.Util.DarMensaje("No hay vínculos")
                Vaciar()
            Else
                Dim num_registros As Integer = dt.Rows.Count
                Dim id As Integer = LId.Text.A_Integer
                Dim posicion_ As Integer
                ' With no record shown, the position starts at 1. Otherwise it is the 1-based row
                ' of the current ID, and if the ID appears more than once the last match wins.
                If id = 0 Then
                    posicion_ = 1
                Else
                    For i As Integer = 0 To num_registros - 1
                        If CInt(dt.Rows(i).Item("ID")) = id Then
                            posicion_ = i + 1
                        End If
                    Next
                End If
                ' Example with 5 rows and the current record in row index 2: the position is 3, so
                ' "S" moves to 4, LOrden shows "4/5" and row index 3 is loaded. Any code other
                ' than A, S or U goes to the first row.
                Select Case tipo_PASU
                    Case "A"
                        posicion_ = posicion_ - 1
                    Case "S"
                        posicion_ = posicion_ + 1
                    Case "U"
                        posicion_ = num_registros
                    Case Else
                        posicion_ = 1
                End Select
                ' Clamping keeps the first and last rows in place: "A" on row 1 gives 0, which
                ' becomes 1. An ID that was not found leaves the position at 0, so "S" lands on
                ' row 1.
                If posicion_ < 1 Then
                    posicion_ = 1
                End If
                If posicion_ > num_registros Then
                    posicion_ = num_registros
                End If
                LOrden.Text = posicion_.ToString & "/" & num_registros.ToString
                Dim drr As DataRow = dt.Rows(posicion_ - 1)
                If drr IsNot Nothing Then
                    Dim id_nuevo As Integer = CInt(drr.Item("Id"))
                    ' The result is that of Rellenar. Other paths, including an empty list, return
                    ' the default False.
                    Return Rellenar(id_nuevo)
                Else
                    Vaciar()
                End If

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BPdfIni_Click(sender As Object, e As EventArgs) Handles BPdfIni.Click
        MostrarVinculo(False, "P")
    End Sub

    Private Sub BPdfMenos_Click(sender As Object, e As EventArgs) Handles BPdfMenos.Click
        MostrarVinculo(False, "A")
    End Sub

    Private Sub BPdfMas_Click(sender As Object, e As EventArgs) Handles BPdfMas.Click
        MostrarVinculo(False, "S")
    End Sub

    Private Sub BPdfFin_Click(sender As Object, e As EventArgs) Handles BPdfFin.Click
        MostrarVinculo(False, "U")
    End Sub

    Private Sub TCaducidad_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TCaducidad.EditValueChanged
        Try
            HayCambios()
            ' The date turns red only when it parses and is earlier than now. Blank, invalid and
            ' future dates take the cancellation editor's colour.
            If TCaducidad.Text = "" OrElse IsDate(TCaducidad.Text) = False OrElse Not CDate(TCaducidad.Text) < Now() Then
                TCaducidad.ForeColor = TAnulacion.ForeColor
            Else
                TCaducidad.ForeColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LAnulacion_Click(sender As Object, e As EventArgs) Handles LAnulacion.Click

    End Sub

    Private Sub TAnulacion_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TAnulacion.EditValueChanged
        Try
            ' The cancellation editor and its label are shown only while the text is a valid date;
            ' clearing it hides both.
            If IsDate(TAnulacion.Text) Then
                TAnulacion.Visible = True
                LAnulacion.Visible = True
            Else
                TAnulacion.Visible = False
                LAnulacion.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChVerMas_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChVerMas.CheckedChanged
        ' PanelTop2 is shown only while the check box is ticked.
        Me.PanelTop2.Visible = ChVerMas.Checked
    End Sub

    Private Sub LNumero_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LNumero.TextChanged
        ' The number is repeated as the tooltip of the document label, and it is updated whenever
        ' the number changes.
        LDocumento.ToolTip = LNumero.Text
    End Sub
End Class
