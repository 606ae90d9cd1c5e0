' Watches a configured folder for CSV sample files and turns each newly written data line into
' on-screen counters and, depending on the settings, saved elements and printed labels. F3 or the
' two checkboxes start and stop a FileSystemWatcher. Its Changed and Created events call
' LeerArchivo, which reads only the lines not yet processed and hands each one to ProcesarLinea.
' ProcesarLinea maps the columns by the header names and calls IncrementarLinea, which calls
' CerrarLote whenever the batch value changes, before the new line is counted. Counters live in
' label texts that are read back as numbers, and Static locals keep the file position, the last
' batch and id, and the current grouping SSCC between calls.
Imports StrTrazabilidad.ModGlobal

Namespace StrTrazabilidad
Public Class FOpFoss

    ''' <summary>
    ''' True while the watcher is running; it picks the F3 action and stops Cerrar from closing the
    ''' form.
    ''' </summary>
    Private _Iniciado As Boolean

    ''' <summary>
    ''' F3 toggles start and stop, and F12 closes only when stopped. Exceptions here are swallowed.
    ''' </summary>
    Private Sub FOpFoss_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F3
                    If _Iniciado Then
                        Detener()
                    Else
                        Iniciar()
                    End If
                Case Windows.Forms.Keys.F12
                    Cerrar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the saved configuration into the controls. A Foss_ElementoAccion value outside 0–2
    ''' leaves the designer's selection in RaElemento. Ends by zeroing every counter.
    ''' </summary>
    Private Sub FOpFoss_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TRutaCsv.Text = _ST.Core.ParametroConfiguracion("Foss_RutaCsv")
            TAlarma.Text = _ST.Core.ParametroConfiguracion("Foss_Alarma")
            Select Case StrExtensiones.Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("Foss_ElementoAccion"))
                Case 0
                    RaElemento.SelectedIndex = 0
                Case 1
                    RaElemento.SelectedIndex = 1
                Case 2
                    RaElemento.SelectedIndex = 2
            End Select
            TElementoEti.Text = _ST.Core.ParametroConfiguracion("Foss_ElementoEti")
            ChLoteEtiPalet.Checked = StrExtensiones.Extensiones.A_Boolean(_ST.Core.ParametroConfiguracion("Foss_LoteEtiPalet"))
            ChLoteEtiPieza.Checked = StrExtensiones.Extensiones.A_Boolean(_ST.Core.ParametroConfiguracion("Foss_LoteEtiPieza"))
            ChLoteEtiPt.Checked = StrExtensiones.Extensiones.A_Boolean(_ST.Core.ParametroConfiguracion("Foss_LoteEtiPt"))
            TLoteEti.Text = _ST.Core.ParametroConfiguracion("Foss_LoteEti")

            ResetearContadores()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets nest: total calls lote, which calls elemento, so each wider reset also clears the
    ''' narrower fields.
    ''' </summary>
    Private Function ResetearContadores() As Boolean
        Try
            ResetearContadoresLote()
            LNRegTotal.Text = "0"
            LPesoTotal.Text = Format(0, _ST.Core.FormatoPeso)
            LNLotes.Text = "0"

            LNObjetosExtranos.Text = "0"
            LNObjetosExtranos.ForeColor = Color.GreenYellow
            ' Left empty rather than "0", so IncrementarLinea starts counting clean lines only
            ' after the first foreign object sets it to "0".
            LUltimoObjetoExtrano.Text = ""
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function ResetearContadoresLote() As Boolean
        Try
            ResetearContadoresElemento()
            LNRegLote.Text = "0"
            LPesoLote.Text = Format(0, _ST.Core.FormatoPeso)
            LLote.Text = ""
            LSSCC.Text = ""
            LGrasaLote.Text = ""
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function ResetearContadoresElemento() As Boolean
        Try
            LUltimoRegistro.Text = ""
            LPesoUltimo.Text = ""
            LFechaUltimo.Text = ""
            LGrasaUltimo.Text = ""
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function Cerrar() As Boolean
        Try
            ' While running, nothing happens and the function returns its default False.
            If Not _Iniciado Then
                Me.Close()
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Cerrar()
    End Sub

    Private Sub ChIniciar_CheckedChanged(sender As Object, e As EventArgs) Handles ChIniciar.CheckedChanged
        If ChIniciar.Checked Then
            Iniciar()
        Else
            Detener()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the two checkboxes as opposites, hides the close button and the configuration tab
    ''' while running, and always brings the Foss tab to the front.
    ''' </summary>
    Private Function Ver(Iniciado As Boolean) As Boolean
        ChIniciar.Checked = Iniciado
        ChDetener.Checked = Not Iniciado
        BCerrar.Visible = Not Iniciado
        If Iniciado Then
            ChIniciar.Text = "-- Iniciado --"
            ChDetener.Text = "F3 - &Detener"
        Else
            ChIniciar.Text = "F3 - &Iniciar"
            ChDetener.Text = "-- Detenido --"
        End If
        XtraTabC.SelectedTabPage = XtraTabPageFoss
        XtraTabPageConfiguracion.PageVisible = Not Iniciado
    End Function

    Private Function Iniciar() As Boolean
        Try
            ' The running look is shown before the path is checked, so an empty path falls back
            ' through Detener and the form ends up stopped.
            Ver(True)
            _Iniciado = True
            BackColor = Color.LightGreen
            Refresh()

            If TRutaCsv.Text = "" Then
                Detener()
                Return False
            End If

            ' Only *.csv files directly in this folder are watched, for new names and for writes.
            FileSystemWatcher1.Path = TRutaCsv.Text
            FileSystemWatcher1.NotifyFilter = IO.NotifyFilters.FileName Or IO.NotifyFilters.LastWrite
            FileSystemWatcher1.Filter = "*.csv"
            FileSystemWatcher1.EnableRaisingEvents = True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function Detener() As Boolean
        Try
            Ver(False)
            BackColor = Color.Red
            Refresh()

            ' Events are turned off before the flag is cleared. LeerArchivo keeps its file
            ' position, so lines written while stopped are read at the next event for the same
            ' file.
            FileSystemWatcher1.EnableRaisingEvents = False

            _Iniciado = False

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Mirrors ChIniciar, so either checkbox can start or stop.
    ''' </summary>
    Private Sub ChDetener_CheckedChanged(sender As Object, e As EventArgs) Handles ChDetener.CheckedChanged
        If ChDetener.Checked Then
            Detener()
        Else
            Iniciar()
        End If
    End Sub

    ''' <summary>
    ''' Saves one element from a sample or a closed batch: it builds logistics from the configured
    ''' article and weight, fills in the batch, SSCC, brand, fat and sample id, saves it, and then
    ''' prints a label if a template is set. EsPieza picks piece or product handling, and EsLote
    ''' picks the batch or the element label template.
    ''' </summary>
    Private Function GrabarProducto(EsPieza As Boolean, EsLote As Boolean, Fecha As DateTime, Lote As String,
                                    Grasa As Decimal, Peso As Decimal, Ud As Integer,
                                    IdFoss As String, SSCC As String) As Boolean
        Try
            Dim Producto As New Elemento
            Dim ArticuloFoss As String = _ST.Core.ParametroConfiguracion("Foss_Articulo")
            Dim NumFoss = 1
            If IsNumeric(Lote) Then NumFoss = Lote

            Dim Log As CalriRia.__Logistica
            ' Logistics are created from the Foss_Articulo parameter with the given weight; Ud is
            ' not passed on.
            Log = CalriRia.__Logistica.__NuevaLogistica_PZ(_ST.Core, ArticuloFoss,
                                                                0, Peso)

            ' rev18102021, problema logistica
            Producto.AsignarDatosBasicos(Log, "F", "Transformacion", "Almacen", Fecha, Fecha, "FOSS", "FOSS", Lote, "",
                                         "", 0, 0, "", Lote, "", "", False)


            Producto.Palet = SSCC
            Producto.Marca = _ST.Core.ParametroConfiguracion("Foss_Marca")
            Producto.Grasa = Grasa
            ' A sample id that A_Integer cannot read ends up as whatever that helper returns for
            ' bad text.
            Producto.Cont_ET = StrExtensiones.Extensiones.A_Integer(IdFoss)
            Dim Puesto = ""
            ' Only pieces get the workstation Puesto; it is used both to save and, below, in the
            ' BorrarElemento call.
            If EsPieza Then Puesto = _ST.Core.Puesto
            Dim Referencia = Producto.GrabarNuevo(Puesto, "ELEM_RECEPCION")

            Dim Etiqueta = ""
            If EsLote Then
                Etiqueta = TLoteEti.Text
            Else
                Etiqueta = TElementoEti.Text
            End If

            ' An empty template skips printing but still keeps the saved element.
            If Etiqueta <> "" Then
                If EsPieza Then
                    _ST.Core.Empresa.ProduccionElementos.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Pieza, Referencia, Etiqueta, "", Nothing)
                Else
                    _ST.Core.Empresa.ProduccionElementos.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Producto, Referencia, Etiqueta, "", Nothing)
                End If

            End If

            If EsPieza Then
                ' For pieces this runs after the label, with the same Puesto used to save the
                ' element.
                _ST.Core.Empresa.ProduccionElementos.BorrarElemento(Puesto, False, "", False, False, False, True, "")
            End If

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Closes a batch according to the first checked option, in the order palet, finished product,
    ''' piece. The reset runs after the save because GrabarProducto reads the batch fat, weight and
    ''' count from the labels. It then adds one to the batch count even when Lote is empty.
    ''' </summary>
    Private Function CerrarLote(Lote As String) As Boolean
        ' Persists across calls, so the grouping label printed when a batch closes is for the SSCC
        ' fetched at the previous close.
        Static m_SSCCAgrupacion_NUE As String
        If ChLoteEtiPalet.Checked Then
            ' + Etiqueta de AGRUPACION
            If Lote <> "" Then
                If m_SSCCAgrupacion_NUE <> "" Then
                    ' The batch label template TLoteEti is also used as the grouping label
                    ' template.
                    _ST.Core.Empresa.ProduccionAgrupaciones.SacarEtiquetaAgrupacion(m_SSCCAgrupacion_NUE, "", False, "", TLoteEti.Text, False, "", 0)
                End If
            End If
            m_SSCCAgrupacion_NUE = _ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False, "")
            ' ResetearContadoresLote, which runs next, clears LSSCC again; only the Static
            ' variable keeps this SSCC.
            LSSCC.Text = m_SSCCAgrupacion_NUE
        ElseIf ChLoteEtiPt.Checked Then
            ' + Etiqueta de Producto Terminado
            If Lote <> "" Then GrabarProducto(False, True, Now, Lote, CDec(StrExtensiones.Extensiones.A_Double(LGrasaLote.Text)), StrExtensiones.Extensiones.A_Decimal(LPesoLote.Text), StrExtensiones.Extensiones.A_Integer(LNRegLote.Text), "", "")
        ElseIf ChLoteEtiPieza.Checked Then
            ' + Una etiqueta de PIEZA por cada linea de Lote
            If Lote <> "" Then GrabarProducto(True, True, Now, Lote, CDec(StrExtensiones.Extensiones.A_Double(LGrasaLote.Text)), StrExtensiones.Extensiones.A_Decimal(LPesoLote.Text), StrExtensiones.Extensiones.A_Integer(LNRegLote.Text), "", "")
        End If

        ' Preparar para el nuevo lote
        ResetearContadoresLote()

        ' Incrementar por lote
        LNLotes.Text = Format(CInt(LNLotes.Text) + 1, "")
    End Function

    ''' <summary>
    ''' Shows one sample line, updates the batch and total counters, handles a foreign object (OE)
    ''' and, depending on RaElemento, saves an element per line. The Static locals keep the last
    ''' batch and id across lines and files.
    ''' </summary>
    Private Function IncrementarLinea(Fecha As DateTime, Id As String, Lote As String, Grasa As Decimal, Peso As Decimal,
                                      OE As Boolean,
                                      GrasaLote As Double, PesoLote As Double) As Boolean
        Static m_LoteActual As String
        Static m_Id As Integer
        Try
            ' On the first call m_LoteActual is Nothing, which VB compares as "". So the first
            ' non-empty lote closes an empty lote; under the palet option that fetches the first
            ' SSCC without printing a label, and no product record is saved for it.
            If Lote <> m_LoteActual Then
                ' The previous batch is closed with its own name before the new line's values are
                ' shown.
                CerrarLote(m_LoteActual) ' 04072023
            ElseIf CInt(Id) <= m_Id Then
                Return True
            End If

            ' A non-numeric Id throws here or in the comparison above; the handler shows the error
            ' and the line is not counted.
            m_Id = Id
            m_LoteActual = Lote

            LFechaUltimo.Text = Format(Fecha, "G")
            LUltimoRegistro.Text = Id
            LLote.Text = Lote
            LGrasaUltimo.Text = Format(Grasa, "0.00")
            LPesoUltimo.Text = Format(Peso, _ST.Core.FormatoPeso)

            ' A foreign object gives three beeps, runs the configured alarm file if any, turns the
            ' counter red and adds one to it.
            If OE Then
                LUltimoRegistro.ForeColor = Color.Red
                Beep()
                Beep()
                Beep()
                If TAlarma.Text <> "" Then
                    SW.Sistema.EjecutarArchivo(TAlarma.Text, "", "", ProcessWindowStyle.Normal, "open", 0)
                End If
                LNObjetosExtranos.ForeColor = Color.Red
                LNObjetosExtranos.Text = Format(CInt(LNObjetosExtranos.Text) + 1, "")
                ' Restarts the count of clean lines since the last foreign object. Example: an OE
                ' line sets "0", and two clean lines after it raise it to "2".
                LUltimoObjetoExtrano.Text = "0"
            Else
                LUltimoRegistro.ForeColor = Color.LightGreen
            End If
            ' Batch averages come ready-made from the file; they are not computed here.
            LGrasaLote.Text = Format(GrasaLote, "0.00")
            LPesoLote.Text = Format(PesoLote, _ST.Core.FormatoPeso)

            ' The running total is parsed back from its own formatted text, so FormatoPeso must
            ' give text that CDbl can read.
            LPesoTotal.Text = Format(CDbl(LPesoTotal.Text) + CDbl(Peso), _ST.Core.FormatoPeso)
            LNRegLote.Text = Format(CInt(LNRegLote.Text) + 1, "")
            LNRegTotal.Text = Format(CInt(LNRegTotal.Text) + 1, "")

            If Not OE AndAlso IsNumeric(LUltimoObjetoExtrano.Text) Then
                LUltimoObjetoExtrano.Text = Format(CInt(LUltimoObjetoExtrano.Text) + 1, "")
            End If

            ' Index 0 saves a product per line and index 1 a piece per line. Index 2 saves nothing
            ' per line and leaves recording to CerrarLote.
            If RaElemento.SelectedIndex = 0 Then
                GrabarProducto(False, False, Fecha, Lote, Grasa, Peso, 1, Id, LSSCC.Text)

            ElseIf RaElemento.SelectedIndex = 1 Then
                GrabarProducto(True, False, Fecha, Lote, Grasa, Peso, 1, Id, LSSCC.Text)

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Parses one data line. It builds a date from the leading text, takes values by header name,
    ''' converts decimals to the configured separator, raises the OE event if needed, and passes
    ''' everything to IncrementarLinea.
    ''' </summary>
    Private Function ProcesarLinea(Campos As String(), Texto As String) As Boolean
        If Texto = "" Then Exit Function
        Dim FechaTxt As String = SL.Datos.VCad(Texto, "-").Trim
        Dim Fecha As DateTime
        Dim DiaTxt As String = SL.Datos.VCad(FechaTxt, "")
        DiaTxt = SL.Datos.VCad(FechaTxt, "")
        Dim AnoTxt As String = SL.Datos.VCad(FechaTxt, "")
        Dim HoraTxt As String = SL.Datos.VCad(FechaTxt, "")
        Dim MinutoTxt As String = SL.Datos.VCad(FechaTxt, "")
        ' Pieces are joined in the order AnoTxt/DiaTxt/MinutoTxt HoraTxt, and IsDate then judges
        ' the result under the current culture.
        Dim FechaTxtOk = (AnoTxt) & "/" & DiaTxt & "/" & (MinutoTxt) & " " & HoraTxt
        If IsDate(FechaTxtOk) Then

            Fecha = FechaTxtOk

            Dim Cols() As String = Texto.Split(",")
            Dim Lote = ""
            Dim IdFoss = ""
            Dim GrasaTxt = ""
            Dim PesoTxt = ""
            Dim OETxt = ""
            Dim GrasaLoteTxt = ""
            Dim PesoLoteTxt = ""
            ' Header names are matched trimmed and case-insensitively, and each gives the column
            ' position in this line. Unknown headers are ignored, and missing ones leave "". A
            ' line with fewer columns than the header throws, and LeerArchivo's handler reports
            ' it.
            For n As Integer = 0 To Campos.GetUpperBound(0)
                Select Case Campos(n).Trim.ToUpper
                    Case "BATCH_ID" : Lote = Cols(n).Trim
                    Case "SAMPLE_ID" : IdFoss = Cols(n).Trim
                    ' The file uses '.', so "12.5" becomes "12,5" when the configured separator is
                    ' a comma, letting the locale-based conversions below read it.
                    Case "SAMPLE_FAT" : GrasaTxt = Cols(n).Trim.Replace(".", _ST.Core.SeparadorDecimal)
                    Case "SAMPLE_WEIGHT" : PesoTxt = Cols(n).Trim.Replace(".", _ST.Core.SeparadorDecimal)
                    Case "SAMPLE_FO" : OETxt = Cols(n).Trim.Replace(".", _ST.Core.SeparadorDecimal)
                    Case "AVERAGE_FAT" : GrasaLoteTxt = Cols(n).Trim.Replace(".", _ST.Core.SeparadorDecimal)
                    Case "AVERAGE_WEIGHT" : PesoLoteTxt = Cols(n).Trim.Replace(".", _ST.Core.SeparadorDecimal)
                End Select
            Next

            Dim Grasa As Decimal = 0
            ' Non-numeric fat becomes 0, while the weight and averages depend on the
            ' StrExtensiones converters.
            If IsNumeric(GrasaTxt) Then Grasa = GrasaTxt
            Dim Peso As Decimal = StrExtensiones.Extensiones.A_Decimal(PesoTxt)

            Dim OE As Boolean = StrExtensiones.Extensiones.A_Boolean(OETxt)

            Dim GrasaLote As Double = StrExtensiones.Extensiones.A_Double(GrasaLoteTxt)
            Dim PesoLote As Double = StrExtensiones.Extensiones.A_Double(PesoLoteTxt)

            If OE Then
                ' The configured OE event runs before the line is counted and before the alarm in
                ' IncrementarLinea.
                If _ST.Eventos.ExistenEventos("Foss", "OE") Then _ST.Eventos.EjecutarEvento("Foss", "OE", Nothing)
            End If

            IncrementarLinea(Fecha, IdFoss, Lote, Grasa, Peso, OE,
                             GrasaLote, PesoLote)


            SL.Sistema.Pausa(10)
            Me.Refresh()
        Else
            ' The line is not counted, but LeerArchivo still moves past it, so it is not retried.
            MsgBox("Fecha incorrecta: " & FechaTxtOk)
        End If

    End Function

    ''' <summary>
    ''' Reads a CSV and processes only the lines after the last position read in the same file. The
    ''' Static locals hold the re-entry flag, the header columns, the file name and the line
    ''' position between watcher events.
    ''' </summary>
    Private Function LeerArchivo(NombreArchivo As String) As Boolean
        Static _Leyendo As Boolean
        Static m_CampSplit As String()
        Static m_NombreArchivo As String
        Static m_NumeroLineas As Integer
        Try
            ' The watcher can raise several events for one write. A call that arrives while
            ' reading returns at once, and the lines it would add are picked up by a later event.
            If _Leyendo Then Return True
            _Leyendo = True
            If NombreArchivo = m_NombreArchivo Then
                ' Si es el mismo archivo continuamos en la última línea
            Else
                ' A different file starts from its first line, so its header is read again.
                ' Returning to an earlier file also starts over.
                m_NumeroLineas = 0
            End If
            m_NombreArchivo = NombreArchivo

            Dim Terminado As Boolean = False

            '######################################################################################################################
            If IO.File.Exists(NombreArchivo) Then
                ' The whole file is read each time, and the stored position skips what was already
                ' handled.
                Dim DatosArchivo As String = IO.File.ReadAllText(NombreArchivo)
                DatosArchivo = DatosArchivo.Replace(vbCrLf, vbLf)
                Dim Lineas() As String = DatosArchivo.Split(vbLf)
                ' The last split piece is never processed: after a trailing newline it is empty,
                ' and otherwise it is a line still being written. Example: "h\na\nb" gives three
                ' pieces, and only 0 and 1 are read now; "b" waits until its newline arrives.
                For n As Integer = m_NumeroLineas To Lineas.GetUpperBound(0) - 1
                    Dim LineaTexto As String = Lineas(n)
                    If LineaTexto.Trim <> "" Then
                        ' Only the file's first line is taken as the header. Its columns stay in
                        ' m_CampSplit for later calls that resume past it.
                        If n = 0 Then
                            ' Primera linea de titulo
                            SL.Datos.VCad(LineaTexto, "-")
                            m_CampSplit = LineaTexto.Split(",")
                            ' Continuar
                        Else
                            ' Añadir la línea.
                            ProcesarLinea(m_CampSplit, LineaTexto)
                        End If
                    End If
                    ' The position advances for blank and rejected lines too.
                    m_NumeroLineas = n + 1
                Next

            End If
            '######################################################################################################################
            _Leyendo = False
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            ' Clearing the flag on error keeps later events from being ignored forever.
            _Leyendo = False
        End Try
    End Function

    ''' <summary>
    ''' Writes and new files both go to the same reader; file name and position decide what is new.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(sender As Object, e As IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed
        LeerArchivo(e.FullPath)
    End Sub

    Private Sub FileSystemWatcher1_Created(sender As Object, e As IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        LeerArchivo(e.FullPath)
    End Sub

    Private Sub RaElemento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RaElemento.SelectedIndexChanged
        Try
            ' Index 0 offers the palet option, and indexes 1 and 2 offer the finished-product
            ' option; the piece option's visibility is not changed here.
            Select Case RaElemento.SelectedIndex
                Case 0
                    ChLoteEtiPalet.Visible = True
                    ChLoteEtiPt.Visible = False
                Case 1
                    ChLoteEtiPalet.Visible = False
                    ChLoteEtiPt.Visible = True
                Case 2
                    ChLoteEtiPalet.Visible = False
                    ChLoteEtiPt.Visible = True
            End Select
        Catch
        End Try
    End Sub

    Private Sub LNRegTotal_DoubleClick(sender As Object, e As EventArgs) Handles LNRegTotal.DoubleClick
        PreguntaResetear()
    End Sub

    Private Sub LGrasaLote_TextChanged(sender As Object, e As EventArgs) Handles LGrasaLote.TextChanged
        Try
            If IsNumeric(LGrasaLote.Text.Trim) Then
                ' Lean is shown as 100 minus fat; for example, 12.50 fat gives 87.50.
                LMagroLote.Text = Format(100 - StrExtensiones.Extensiones.A_Double(LGrasaLote.Text), "0.00")
            Else
                LMagroLote.Text = ""
            End If
        Catch
        End Try
    End Sub

    Private Sub LGrasaUltimo_TextChanged(sender As Object, e As EventArgs) Handles LGrasaUltimo.TextChanged
        Try
            If IsNumeric(LGrasaUltimo.Text.Trim) Then
                LMagroUltimo.Text = Format(100 - StrExtensiones.Extensiones.A_Double(LGrasaUltimo.Text), "0.00")
            Else
                LMagroUltimo.Text = ""
            End If
        Catch
        End Try
    End Sub

    Private Sub LLote_Click(sender As Object, e As EventArgs) Handles LLote.Click
        Try
            ' A manual batch name is what BCerrarLote closes. IncrementarLinea keeps comparing
            ' against its own last batch, not this label.
            Dim NewLote = InputBox("Lote:", , LLote.Text)
            If NewLote <> "" Then
                LLote.Text = NewLote
            End If
        Catch
        End Try
    End Sub

    Private Sub LGrasaLote_Click(sender As Object, e As EventArgs) Handles LGrasaLote.Click
        Try
            Dim NewGrasa = InputBox("Grasa:", , LGrasaLote.Text)
            If NewGrasa <> "" Then
                If IsNumeric(NewGrasa) Then
                    ' A manual fat value replaces the file average that CerrarLote passes on when
                    ' the batch closes.
                    LGrasaLote.Text = Format(CDbl(NewGrasa), "0.00")
                End If
            End If
        Catch
        End Try
    End Sub

    Private Function PreguntaResetear() As Boolean
        Try
            If MsgBox("¿Desea resetear los contadores?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Only the label counters reset; the last batch, id and SSCC kept in Static locals
                ' stay as they are.
                ResetearContadores()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BIniciarContador_Click(sender As Object, e As EventArgs) Handles BIniciarContador.Click
        PreguntaResetear()
    End Sub

    Private Sub BCerrarLote_Click(sender As Object, e As EventArgs) Handles BCerrarLote.Click
        ' Closes the batch shown on screen with the current option, whether or not the watcher is
        ' running.
        CerrarLote(LLote.Text)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Reads a fixed file through the same routine. Because its name differs from the watched
        ' file's, the reading position restarts at its first line.
        LeerArchivo("Z:\Documentos\Foss.txt")
    End Sub
End Class
End Namespace
