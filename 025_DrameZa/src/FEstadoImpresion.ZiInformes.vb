' Drives report printing for this status form. ZI_ImprimirInformes takes the first queued report
' in _ColDocs, picks its rendering engine, and then either renders through a DevExpress
' PrintingSystem (PDF export, preview or direct print) or through a System.Drawing PrintDocument
' whose pages come from pd_PrintPage. ZI_AgregarSecciones and ZI_AgregarSeccion fill an array of
' running sections and keep its top index in the shared field _Sec_Niveles. ZI_ImprimirSecciones
' then walks that array from the top index down to 1. The test routine builds a sample DevExpress
' document with wrapped text, bricks, page info, page breaks and an image, and shows it in a
' non-modal preview.
Imports System.Drawing.Printing

Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form

    'FORMULARIO PARA EL CONTROL DE LA IMPRESION

    'DOCS NOMBRADOS
    Private Sub test()
        Dim psys As New DevExpress.XtraPrinting.PrintingSystem
        psys.Begin()
        Dim gr As DevExpress.XtraPrinting.BrickGraphics = psys.Graph

        ' Defines the label's text and string format.
        gr.StringFormat = DevExpress.XtraPrinting.BrickStringFormat.Create(DevExpress.XtraPrinting.TextAlignment.TopJustify, True)

        ' Draws a label with a word-wrapped text string.
        Dim s As String = "Hoooola! Esto es una prueba, parece que funciona y podemos colocar texto en varias líneas sin tener que calcular cuanto ocupa cada una de esas líneas. Sin más ro"
        Dim contentWidth As Integer = 200
        ' Calculates the size and position of a text string.
        Dim sf As New DevExpress.Drawing.DXStringFormat(gr.StringFormat.Value)
        ' MeasureString returns the height the text needs when wrapped to 200 units, and that size
        ' becomes the drawn rectangle, so the box grows downward with the text instead of clipping
        ' it.
        Dim size As SizeF = gr.MeasureString(s, contentWidth, sf)
        gr.DrawString(s, System.Drawing.Color.Black, New System.Drawing.RectangleF(0.0F, 0.0F, size.Width, size.Height), DevExpress.XtraPrinting.BorderSide.All)

        Dim brick As New DevExpress.XtraPrinting.LabelBrick()
        brick.Text = s


        ' Specifies the brick's borders.
        brick.Sides = DevExpress.XtraPrinting.BorderSide.All
        ' Sets the border width.
        brick.BorderWidth = 1
        ' Sets the border style.
        brick.BorderStyle = DevExpress.XtraPrinting.BrickBorderStyle.Center
        ' Sets padding within a brick.
        brick.Padding = 2
        ' Rotates the brick.
        brick.Angle = 0
        ' Specifies the brick's text alignment.
        brick.Style.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopJustify
        ' Specifies the size of a brick.
        Dim sf2 As New DevExpress.Drawing.DXStringFormat(brick.StringFormat.Value)
        ' The text is measured in the width left after horizontal padding: with a padding of 2
        ' that is 200 - 2 - 2 = 196. The next line adds the vertical padding back, so the brick
        ' holds the text plus its padding.
        brick.Size = gr.MeasureString(brick.Text, 200 - brick.Padding.Left - brick.Padding.Right, sf2)
        brick.Size = New SizeF(brick.Size.Width, brick.Size.Height + brick.Padding.Top + brick.Padding.Bottom)

        Dim br As New RectangleF(0, 200, brick.Size.Width, brick.Size.Height)
        gr.DrawBrick(brick, br)

        Dim pageInfoFormat As String = "Página {0} de {1}"

        ' Draws the current page count in the page header.
        Dim PInfo As DevExpress.XtraPrinting.PageInfoBrick = gr.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.NumberOfTotal, pageInfoFormat, Color.Black, New RectangleF(300, 0, 1, 20), DevExpress.XtraPrinting.BorderSide.None)
        ' The brick gets only a 1-unit-wide rectangle at X 300; AutoWidth with Far alignment lets
        ' it widen to fit its "Página n de m" text.
        PInfo.Alignment = DevExpress.XtraPrinting.BrickAlignment.Far
        PInfo.AutoWidth = True
        ' These graph settings are assigned after the page info brick is drawn, so they apply to
        ' bricks drawn from here on.
        gr.Modifier = DevExpress.XtraPrinting.BrickModifier.MarginalHeader
        gr.BackColor = System.Drawing.Color.FromArgb(26, 26, 154)
        gr.BorderColor = System.Drawing.Color.FromArgb(254, 202, 2)


        ' Adds a short text to the report page.
        ' Arguments of the DrawString method specify the following parameters:
        ' (a) text to be drawn; (b) font color; (c) an area used to draw text;
        ' (d) borders of the placed brick.
        Dim s2 As String = "XtraPrinting Library"
        Dim tb As New DevExpress.XtraPrinting.TextBrick
        ' DrawString returns the brick it placed, and that brick replaces the one created on the
        ' previous line; the font and format set below apply to the returned brick.
        tb = gr.DrawString(s2, System.Drawing.Color.FromArgb(67, 145, 252), New System.Drawing.RectangleF(0.0!, 100.0!, 286.0!, 80.0!), DevExpress.XtraPrinting.BorderSide.All)

        ' Specifies the text's appearance.
        tb.Font = New System.Drawing.Font("Arial", 20.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        ' Creates the text's string format. Specifies text alignment.
        Dim sf3 As DevExpress.XtraPrinting.BrickStringFormat = New DevExpress.XtraPrinting.BrickStringFormat(StringAlignment.Center, StringAlignment.Center)
        ' Assigns the string format to the text.
        tb.StringFormat = sf3


        ' Adds a report page break to the ReportPageScope.
        psys.InsertPageBreak(201)

        ' Image.FromFile throws if the file cannot be read, which skips psys.End and the preview.
        Dim im As Image = Image.FromFile("Z:\Documentos\Copia\200803 Mis Doc\Mis imágenes\Logo Empresa.bmp")
        Dim ib As New DevExpress.XtraPrinting.ImageBrick
        ib = gr.DrawImage(im, New System.Drawing.RectangleF(0.0!, 202, im.Width, im.Height))

        ' The page breaks at Y 201 and 503 split the content, so the text drawn at Y 503 starts a
        ' new page.
        psys.InsertPageBreak(503)
        ' The following actions are repeated to continue drawing elements
        ' on the next report page.

        ' Adds a short text to the report page.
        ' Arguments of the DrawString method specify the following parameters:
        ' (a) text to be drawn; (b) font color; (c) an area used to draw text;
        ' (d) borders of the placed brick.
        Dim s22 As String = "3ª página"
        Dim tb2 As New DevExpress.XtraPrinting.TextBrick
        tb = gr.DrawString(s22, System.Drawing.Color.FromArgb(67, 145, 252), New System.Drawing.RectangleF(0.0!, 503.0!, 286.0!, 80.0!), DevExpress.XtraPrinting.BorderSide.All)

        psys.End()
        ' The preview is non-modal and psys is not disposed here, because the open window still
        ' uses it.
        psys.PreviewFormEx.Show()
    End Sub

    Public Function ZI_ImprimirInformes() As Boolean
        Try
            ' The numeric and text variable arrays are reset to 11 empty slots (indices 0 to 10)
            ' at the start of every run.
            ReDim _VarsN(10)
            ReDim _VarsT(10)

            ' With an empty queue nothing is printed, the form stays open, and the function still
            ' returns True.
            If _ColDocs.Count > 0 Then
                EstoyImprimiendo = True
                Cursor.Current = Cursors.WaitCursor
                ' Only the first document (the collection is 1-based) decides the engine and
                ' printer settings; DX_ImprimirInformes later receives the whole collection.
                _InformeActual = _ColDocs.Item(1)
                If _Configuracion.Motor <> "" Then _InformeActual.Motor = _Configuracion.Motor
                ' PDF output forces the DX engine because only that branch can export; the IS
                ' branch rejects PDF requests.
                If _Configuracion.GenerarPdf Then
                    _InformeActual.Motor = "DX"
                End If
                ' A Motor other than "DX" or "IS" matches no Case, so nothing prints, but the form
                ' still closes and True is returned.
                Select Case _InformeActual.Motor
                    Case "DX"
                        Dim psys As New DevExpress.XtraPrinting.PrintingSystem
                        Try
                        PSettings = New Printing.PrinterSettings
                        AplicarConfiguracionImpresora(_InformeActual, psys)
                        psys.ShowMarginsWarning = False
                        psys.Begin()
                        Dim Graf As DevExpress.XtraPrinting.BrickGraphics = psys.Graph
                        ' Page coordinates are in millimetres, and all four margins are set to
                        ' zero below, so drawn positions are measured from the paper edge.
                        Graf.PageUnit = DevExpress.Drawing.DXGraphicsUnit.Millimeter
                        Graf.PageBackColor = Color.Transparent

                        psys.PageSettings.LeftMargin = 0
                        psys.PageSettings.TopMargin = 0
                        psys.PageSettings.RightMargin = 0
                        psys.PageSettings.BottomMargin = 0
                        DX_ImprimirInformes(psys, _ColDocs)
                        psys.End()
                        'tras imprimir todos los informes, gestionar el resultado'
                        If _Configuracion.GenerarPdf Then
                            ' The placeholder "{Preguntar}" asks the user for a file name. If the
                            ' dialog gives nothing, the next line falls back to a temporary PDF
                            ' file.
                            If _Configuracion.ArchivoPdf = "{Preguntar}" Then _Configuracion.ArchivoPdf = SW.Util.FormGuardarArchivo("Archivo PDF a generar", "", "Archivos PDF|*.pdf")
                            If _Configuracion.ArchivoPdf Is Nothing OrElse _Configuracion.ArchivoPdf = "" Then _Configuracion.ArchivoPdf = SL.Sistema.Archivo.DimeArchivoTemporal("pdf", "Document")
                            psys.ExportToPdf(_Configuracion.ArchivoPdf)
                            If _Configuracion.AbrirPdf Then SW.Sistema.EjecutarArchivo(_Configuracion.ArchivoPdf, "", "", ProcessWindowStyle.Normal, "open", 0)
                        ElseIf _Configuracion.VistaPrevia Then
                            If _Configuracion.VistaPreviaNoModal Then
                                psys.PreviewFormEx.Show()
                            Else
                                psys.PreviewFormEx.ShowDialog()
                            End If
                        Else
                            psys.Print()
                        End If
                        Finally
                            ' The printing system is kept alive only for a non-modal preview
                            ' without PDF, since that window outlives this method; every other
                            ' outcome is finished with it here.
                            If Not (_Configuracion.VistaPrevia AndAlso _Configuracion.VistaPreviaNoModal AndAlso Not _Configuracion.GenerarPdf) Then psys.Dispose()
                            psys = Nothing
                        End Try
                    Case "IS"
                        If _Configuracion.GenerarPdf Then
                            MsgBox("No disponible la generación de PDF en informes tipo VS")
                            ' Returning here still runs the outer Finally, so the queued documents
                            ' are discarded.
                            Return False
                        End If
                        EstoyImprimiendo = True
                        _Dib = New SL.Dibujo.__Dibujo
                        Dim pd As New Printing.PrintDocument
                        ' These are reset so the PrintPage handler starts again from document 0
                        ' with the Excel-finished flag cleared.
                        _Doc_Actual = 0
                        _ExcelImpresa = False
                        PSettings = New Printing.PrinterSettings
                        ' Nothing is passed because this engine has no DevExpress printing system
                        ' to configure.
                        AplicarConfiguracionImpresora(_InformeActual, Nothing)
                        pd.PrinterSettings = PSettings
                        If _Configuracion.MostrarEstado Then
                            Me.Show()
                            Me.Refresh()
                        End If
                        AddHandler pd.PrintPage, AddressOf pd_PrintPage

                        If _Configuracion.VistaPrevia Then
                            Me.Visible = False
                            If _Configuracion.EsExcel Then
                                Dim g As Graphics = Me.CreateGraphics()
                                Dim rect As New Rectangle(0, 0, 100, 100)
                                Dim e As New System.Drawing.Printing.PrintPageEventArgs(g, rect, rect, New System.Drawing.Printing.PageSettings)
                                ' For Excel output, the page handler is called once directly, with
                                ' no sender, this form's graphics and a 100x100 rectangle, and no
                                ' preview dialog is shown.
                                pd_PrintPage(Nothing, e)
                                g.Dispose()
                            Else
                                Dim pvd As New PrintPreviewDialog
                                pvd.Document = pd
                                pvd.DesktopLocation = New System.Drawing.Point(0, 0)
                                Dim r As New Rectangle(My.Computer.Screen.WorkingArea.Location, My.Computer.Screen.WorkingArea.Size)
                                ' The bounds are the working area shrunk by 100 on each side,
                                ' though WindowState is then set to Maximized.
                                r.Inflate(-100, -100)
                                pvd.DesktopBounds = r
                                pvd.StartPosition = FormStartPosition.CenterParent
                                pvd.WindowState = FormWindowState.Maximized
                                pvd.ShowDialog()
                                pvd.Dispose()
                                pd.Dispose()
                            End If
                        Else
                            pd.Print()
                        End If
                        _Dib = Nothing
                End Select
                EstoyImprimiendo = False
                Cursor.Current = Cursors.Default
                ' The form closes only after a completed print, preview or export, not when the
                ' queue was empty.
                Me.Close()


            End If
            Return True
        Catch ex As Exception
            ' After the error is shown, the function falls through and returns the default False.
            EstoyImprimiendo = False
            Cursor.Current = Cursors.Default
            SW.Util.MostrarError(ex, "")
        Finally
            If _ColDocs IsNot Nothing Then
                ' Removing items from the last index down to 1 keeps the lower indexes stable
                ' during removal, and this empties _ColDocs after success, failure or an early
                ' return.
                For I = _ColDocs.Count To 1 Step -1
                    _ColDocs.Remove(I)
                Next
            End If
        End Try
    End Function

    ''' <summary>
    ''' Appends one running section and stores the new top index in _Sec_Niveles; slot 0 is never
    ''' filled here. For example, a Nothing array becomes Secc(0 to 1) with the entry in slot 1, and
    ''' an array with UBound 2 gets its entry in slot 3.
    ''' </summary>
    Private Function ZI_AgregarSeccion(ByRef Secc() As _Sec_EnMarcha, Informe As __Informe, TipoSeccion As String, Seccion As Integer, ClaveSeccion As String, Condicion As String) As Boolean
        Try
            If Secc Is Nothing Then
                _Sec_Niveles = 1
                ReDim Secc(_Sec_Niveles)
            Else
                _Sec_Niveles = UBound(Secc) + 1
                ReDim Preserve Secc(_Sec_Niveles)
            End If

            ' Each entry gets its own pair of six-element flag arrays (indices 0 to 5), so
            ' sections never share sub-section state.
            Dim LineaSubSeccionComenzada(5) As Boolean
            Dim LineaSubSeccionTerminada(5) As Boolean

            With Secc(_Sec_Niveles)
                .Informe = Informe.Informe
                ' With Seccion 0, the number is found by matching ClaveSeccion against
                ' ColSecciones. If no key matches, NumeroSeccion keeps its default value, and
                ' Orden stays 0 either way.
                If Seccion = 0 Then
                    'SACAMOS CÓMO CONSTA EL NÚMERO DE LA SECCIÓN
                    For I = 1 To Informe.ColSecciones.Count
                        If Informe.ColSecciones.Item(I).Clave = ClaveSeccion Then
                            .NumeroSeccion = I
                            Exit For
                        End If
                    Next
                Else
                    .NumeroSeccion = Seccion
                End If
                .ClaveSeccion = ClaveSeccion
                .TipoSeccion = TipoSeccion
                .Orden = Seccion
                .Condicion = Condicion
                .Variables = Informe.Variables
                .LineaSubSeccionComenzada = LineaSubSeccionComenzada
                .LineaSubSeccionTerminada = LineaSubSeccionTerminada
                .Comenzada = False
            End With
            Return True
        Catch ex As Exception
            ' On an exception the function returns the default False.
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function ZI_AgregarSecciones(ByRef Secc() As _Sec_EnMarcha, ByRef Informe As __Informe, ByRef TipoSeccion As String, Condicion As String) As Boolean
        Try
            Dim Agregadas As Boolean
            ' A one-slot empty array makes the first appended entry land in slot 1 (UBound 0 plus
            ' 1).
            If Secc Is Nothing Then ReDim Secc(0)

            If Informe Is Nothing Then Return False
            With Informe
                ' Sections are scanned from last to first, so higher-numbered sections occupy
                ' lower slots. For example, if sections 1 and 3 match, Secc(1) holds section 3,
                ' Secc(2) holds section 1 and _Sec_Niveles is 2; the top-down walk in
                ' ZI_ImprimirSecciones then prints section 1 before section 3.
                For II = .ColSecciones.Count To 1 Step -1
                    With .ColSecciones.Item(II)
                        If .Paginas = TipoSeccion Then
                            ZI_AgregarSeccion(Secc, Informe, TipoSeccion, II, .Clave, Condicion)
                            Agregadas = True
                        End If
                    End With
                Next
            End With
            ' Returns False when no section's Paginas equals TipoSeccion, and in that case
            ' _Sec_Niveles is left unchanged.
            Return Agregadas
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    'PARA MOTOR OLD

    Private Function ZI_ImprimirSecciones(Informe As __Informe, ByRef YActual As Double, ByRef HaySaltoPagina As Boolean) As Boolean
        Try
            ' The count is copied once, so the loop bound stays fixed even if printing a section
            ' changes _Sec_Niveles.
            Dim N_Secc As Integer = _Sec_Niveles

            For I = N_Secc To 1 Step -1
                ZI_ImprimirSeccion(Informe, I, YActual, HaySaltoPagina)
                ' A page break stops the walk and returns the default False, which sets it apart
                ' from a completed pass that returns True.
                If HaySaltoPagina Then Exit Function

                ' Excel impreso por completo
                If _Configuracion.EsExcel And _ExcelImpresa Then Return True
            Next


            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

End Class
