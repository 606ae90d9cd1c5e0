' Partial piece of the main report-designer form that wires the database connection, opening and
' closing of reports, printing and mouse editing of objects on the design surface PP1. Opening a
' report loads a __Informe into Infor and enables report controls, and closing clears Infor and
' disables them again. Mouse handlers share state through fields: MouseDown picks the object and
' sets Accion plus start points, MouseMove then drags, rubber-bands or, when Accion is empty,
' hover-inspects. Pixel positions are turned into report units by DimeCoordenadasReales, and
' DimeObjetoActual uses those units to find the object under the cursor in the current section.
Imports SW

Imports StrExtensiones

Partial Public Class FMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Mirrors a Boolean onto a DevExpress check box, but a box already in the Indeterminate state
    ''' keeps it, so a tri-state "mixed" display survives. The text colour is reset whichever branch
    ''' runs.
    ''' </summary>
    Private Function MostrarControlCheck(ByVal c As DevExpress.XtraEditors.CheckEdit, ByVal marcado As Boolean) As Boolean
        Try
            If c.CheckState <> CheckState.Indeterminate Then
                If marcado Then
                    c.CheckState = CheckState.Checked
                Else
                    c.CheckState = CheckState.Unchecked
                End If
            End If

            c.ForeColor = Color.FromKnownColor(KnownColor.ActiveCaptionText)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shows a value in a control, or blanks and greys it when condicionDesactivar is True; the
    ''' dark blue foreground is applied in both cases.
    ''' </summary>
    Private Function MostrarControl(ByVal c As Control, ByVal valorText As String, ByVal condicionDesactivar As Boolean) As Boolean

        If condicionDesactivar Then
            c.Text = ""
            c.BackColor = Color.LightGray
        Else
            c.Text = valorText
            c.BackColor = Color.White
        End If
        c.ForeColor = Color.FromKnownColor(KnownColor.DarkBlue)

    End Function

    ''' <summary>
    ''' Returns True once the application settings are saved; if Save throws, the error is shown and
    ''' the Function returns its default False.
    ''' </summary>
    Private Function GuardarSettings() As Boolean
        Try
            My.Settings.Save()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Disables the system menus first, then re-enables them only when IniciarBaseDatos succeeds
    ''' with the configured base. An empty Gl_Configuracion leaves them disabled without a message.
    ''' It returns True unless an exception is raised, so a failed start is reported only through
    ''' the message box.
    ''' </summary>
    Private Function ConectarBaseDeDatos() As Boolean
        Try
            Dim Existe As Boolean = False
            PermitirIniciarSistema(Existe)
            If Gl_Configuracion <> "" Then
                If IniciarBaseDatos(_db, Gl_Configuracion, _recursos) Then
                    Existe = True
                    PermitirIniciarSistema(Existe)
                Else
                    Util.DarMensaje("Error iniciando:  " & Gl_Configuracion)
                End If
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Switches every report-creation, import/export and structure menu item or button on or off
    ''' together; the ByRef argument is only read here.
    ''' </summary>
    Private Sub PermitirIniciarSistema(ByRef Permitir As Boolean)
        'Iniciar
        MeInformeNuevo.Enabled = Permitir
        MeInformeAbrir.Enabled = Permitir
        MeInformeCerrar.Enabled = Permitir
        MeImportar.Enabled = Permitir
        Me.ExportarXmlMenuItem.Enabled = Permitir
        Me.ImportarXMLMenuItem.Enabled = Permitir
        Me.MeImprimirBuffer.Enabled = Permitir
        Me.MeEdEstilos.Enabled = Permitir
        BInformeNuevo.Enabled = Permitir
        BInformeAbrir.Enabled = Permitir
        Me.ComprobarEstructuraMenuItem.Enabled = Permitir


    End Sub

    Private Sub MeInformeSalir_Click(sender As System.Object, e As System.EventArgs) Handles MeInformeSalir.Click
        Try
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Preview path: the same handler serves the toolbar button and the menu item, both calling
    ''' ImprimirInforme with preview on and Excel off.
    ''' </summary>
    Private Sub BInformeVistaPrevia_Click(sender As System.Object, e As System.EventArgs) Handles BInformeVistaPrevia.Click, MeInformeVista.Click


        Try
            ImprimirInforme(True, False)

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a ConfiguracionImpresion from the arguments, loads the open report into a
    ''' ControlImpresion bound to _db, and returns whatever ImprimeDocumentos returns. Requires
    ''' Infor to be set, since Infor.Informe names the document.
    ''' </summary>
    Private Function ImprimirInforme(ByVal VistaPrevia As Boolean, ByVal EsExcel As Boolean, Optional archivoPDF As String = "", Optional enviarPorEmail As Boolean = False) As Boolean
        Try
            Dim impresion As New ControlImpresion.ConfiguracionImpresion
            impresion.VistaPrevia = VistaPrevia
            impresion.EsExcel = EsExcel
            impresion.MostrarEstado = True
            impresion.ArchivoPdf = archivoPDF

            ' PDF generation is switched on only by a non-empty file path; without one,
            ' enviarPorEmail is ignored because EnviarMailPdf is never set.
            If archivoPDF <> "" Then
                impresion.GenerarPdf = True
                impresion.EnviarMailPdf = enviarPorEmail
            End If

            Dim CI As New ControlImpresion(_db)
            ' The default base and the report base both point at the single configured base.
            CI.BaseDatosDefecto = Gl_Configuracion
            CI.BaseDatosInformes = Gl_Configuracion
            ' The user types a print condition each time; InputBox yields an empty string when
            ' cancelled, so printing still goes ahead with no condition.
            Dim Condicion As String = InputBox("Condición")
            CI.NuevoDocumento(Infor.Informe, Condicion, Nothing)

            Return CI.ImprimeDocumentos(impresion)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub BInformeImprimir_Click(sender As System.Object, e As System.EventArgs) Handles BInformeImprimir.Click, MeImprimir.Click

        Try
            ImprimirInforme(False, False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Starts a mouse interaction on the design surface: it records which object is under the
    ''' pointer and sets Accion, which the MouseMove handler then reads.
    ''' </summary>
    Private Sub PP1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PP1.MouseDown

        Dim coordX As Single, coordy As Single, indice As Integer

        Try

            ' A single selected object is deselected on every click, whereas a multiple selection
            ' is kept so it can be extended or dragged.
            If _haySeleccion AndAlso NumeroObjetosSeleccionados() = 1 Then
                AnularSeleccion()
            End If


            _UltimoObjeto = 0
            _IndiceUltimoObjeto = 0

            'Buscar objeto
            Dim RespX As Single = e.X
            Dim RespY As Single = e.Y
            Dim ObjetoEncontrado As Integer
            Dim RespTipo As String = ""
            ' Besides the object number, DimeObjetoActual returns by reference the type text, the
            ' point in report units (coordX, coordy) and the object's index in the section
            ' collection.
            ObjetoEncontrado = DimeObjetoActual(RespX, RespY, RespTipo, coordX, coordy, indice)
            _UltimoObjeto = ObjetoEncontrado
            _IndiceUltimoObjeto = indice

            ' Shift-click adds the object under the pointer to the selection and redraws; on empty
            ' space it starts a rubber-band selection instead. Exit Sub keeps the button handling
            ' below from also running.
            If ShiftPresionado Then
                If indice > 0 Then
                    ' Sections are keyed as "S" plus their number, so section 3 is looked up as
                    ' "S3".
                    Infor.ColSecciones.Item("S" & _SeccionActual).ColObjetos.Item(indice).Seleccionado = True
                    DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, True)
                Else
                    Accion = "SELECCIONAR"
                    X3st = e.X
                    Y3st = e.Y
                    X3 = coordX
                    Y3 = coordy
                End If
                Exit Sub
            End If

            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left, MouseButtons.Left
                    ' Over an object the drag moves it; on empty space a selection rectangle
                    ' begins. X3st/Y3st keep the start in pixels and X3/Y3 keep it in report
                    ' units.
                    If ObjetoEncontrado > 0 Then
                        Accion = "MOVER"
                        X3st = e.X
                        Y3st = e.Y
                        X3 = coordX
                        Y3 = coordy
                    Else
                        'Mover seleccion multiple
                        Accion = "SELECCIONAR"
                        X3st = e.X
                        Y3st = e.Y
                        X3 = coordX
                        Y3 = coordy
                    End If
                Case Windows.Forms.MouseButtons.Right, MouseButtons.Right

                    ' The object context menu opens only when the right click hits an object.
                    If ObjetoEncontrado > 0 Then
                        SW.Form.Control.__Menu.__PopUp(Me.PP1, Me.MeObjSeleccion, e.X, e.Y)
                    End If
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Drives the current mouse action: in "MOVER" it recomputes the dragged object's position, in
    ''' "SELECCIONAR" it repaints the rubber band, and with no action it hover-inspects the object
    ''' under the cursor.
    ''' </summary>
    Private Sub PP1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PP1.MouseMove

        Dim xcoord As Double
        Dim ycoord As Double
        Dim ycoord1 As Double
        Dim xcoord1 As Double
        Dim indice As Integer
        Dim objeto As Integer

        Dim lX As Single
        Dim lY As Single

        Try
            ' The latest pixel position is stored on every move, whatever the action, for use
            ' outside this handler.
            X4st = e.X
            Y4st = e.Y

            Dim cX As Double, cY As Double
            Select Case Accion

                Case "MOVER"

                    ' The pixel offset from the mouse-down point is rounded to one decimal by
                    ' formatting it as text and reading it back as a Double through A_Double.
                    cX = Format(e.X - X3st, "0.0").A_Double
                    cY = Format(e.Y - Y3st, "0.0").A_Double
                    ' DimeCoordenadasReales adds the scroll position and subtracts X_Ini/Y_Ini, so
                    ' the next two lines take that back out, leaving only the drag distance in
                    ' report units. Example: a 96-pixel drag at 96 dpi is 2.54 cm, and with Coef_X
                    ' = 2 this gives lX = 1.27.
                    DimeCoordenadasReales(cX, cY, lX, lY)
                    lX -= (HS1.Value - Infor.X_Ini) / Infor.Coef_X
                    lY -= (VS1.Value - Infor.Y_Ini) / Infor.Coef_Y

                    With Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto)

                        ' EstoySobrePunto comes from the hover pass: empty moves both endpoints,
                        ' "X1" moves only the first point and "X2" only the second. IncYpantalla
                        ' is added to Y so positions match the on-screen offset.
                        Select Case EstoySobrePunto
                            Case ""
                                DibujarLinea = True
                                ycoord1 = .Y1 + lY + .IncYpantalla
                                xcoord1 = .X1 + lX
                                xcoord = .X2 + lX
                                ycoord = .Y2 + lY + .IncYpantalla
                            Case "X1"
                                ycoord1 = .Y1 + lY + .IncYpantalla
                                xcoord1 = .X1 + lX
                                xcoord = .X2
                                ycoord = .Y2 + .IncYpantalla

                            Case "X2"
                                ycoord1 = .Y1 + .IncYpantalla
                                xcoord1 = .X1
                                xcoord = .X2 + lX
                                ycoord = .Y2 + lY + .IncYpantalla
                        End Select

                        _ob.Seccion = _SeccionActual
                        _ob.Indice = _IndiceUltimoObjeto

                        ' The moved coordinates are taken back to the scaled form by undoing the
                        ' division, coordinate times Coef plus the start offset, before they are
                        ' stored in _ob.
                        _ob.X1 = xcoord1 * Infor.Coef_X + Infor.X_Ini
                        _ob.Y1 = ycoord1 * Infor.Coef_Y + Infor.Y_Ini
                        _ob.X2 = xcoord * Infor.Coef_X + Infor.X_Ini
                        _ob.Y2 = ycoord * Infor.Coef_Y + Infor.Y_Ini

                        _ob.Tipo = .Tipo
                        _ob.Giro = .Giro
                        _ob.Orden = .Orden
                        ' _ob is flagged for drawing and PP1 is invalidated, so the moved object
                        ' is shown in the next repaint of the surface.
                        _ob.DibujarObjeto = True

                    End With
                    PP1.Invalidate()
                Case "SELECCIONAR"
                    DibujarRectangulo = True
                    PP1.Invalidate()
                Case ""

                    Dim cadTipo As String = ""
                    ' An endpoint counts as hit when the cursor is within 0.1 report units of it
                    ' on both axes.
                    Dim dis As Double = 0.1
                    ' Here lX and lY receive the cursor position in report units rather than a
                    ' drag offset.
                    objeto = DimeObjetoActual(e.X, e.Y, cadTipo, lX, lY, indice)
                    If objeto > 0 Then

                        _IndiceUltimoObjeto = indice
                        _UltimoObjeto = objeto

                        StatusObjeto.Text = Format("Objeto:" & cadTipo & "-" & objeto, "")

                        ' Over any part of the object the cursor becomes the move cursor; over an
                        ' endpoint it changes to the diagonal resize cursor.
                        PP1.Cursor = Cursors.SizeAll
                        ' The detailed tooltip and coordinate readout can be turned off through
                        ' the DesactivarInfoControlesMenuItem check.
                        If Not DesactivarInfoControlesMenuItem.Checked Then
                            Dim Info As String
                            With Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto)
                                Dim Cad As String
                                Cad = "X1=" & Format(.X1, "0.0") & "  Y1=" & Format(.Y1, "0.0") & " -  X2=" & Format(.X2, "0.0") & "  Y2=" & Format(.Y2, "0.0")
                                StatusCoordenadasObjeto.Text = Cad


                                ' Endpoint hit-testing starts by clearing the flag, so leaving an
                                ' endpoint reverts a later drag to a whole-object move.
                                EstoySobrePunto = ""
                                If Math.Abs(.X1 - lX) < dis Then
                                    If Math.Abs(.Y1 + .IncYpantalla - lY) < dis Then
                                        PP1.Cursor = Cursors.SizeNWSE
                                        EstoySobrePunto = "X1"
                                        ToolTip1.SetToolTip(Me.PP1, "X=" & Format(.X1, "0.0") & "    Y=" & Format(.Y1, "0.0"))
                                        ' Returning here skips the long tooltip, the
                                        ' selection-properties refresh and the ruler repaint
                                        ' below; the tooltip then shows only that point's
                                        ' coordinates.
                                        Exit Sub
                                    End If
                                End If

                                If Math.Abs(.X2 - lX) < dis Then
                                    If Math.Abs(.Y2 + .IncYpantalla - lY) < dis Then
                                        EstoySobrePunto = "X2"
                                        ToolTip1.SetToolTip(Me.PP1, "X=" & Format(.X2, "0.0") & "    Y=" & Format(.Y2, "0.0"))
                                        PP1.Cursor = Cursors.SizeNWSE
                                        Exit Sub
                                    End If
                                End If

                                ' The tooltip always lists type, coordinates and print order, and
                                ' adds each further property only when it is set, non-empty or
                                ' non-zero.
                                Info = cadTipo & vbCrLf & Cad & vbCrLf & "Orden: " & .Orden
                                If .Cond_Impr = "" Then
                                Else
                                    Info = Info & vbCrLf & "Condición: " & .Cond_Impr
                                End If

                                If .Valor <> "" Then
                                    Info = Info & vbCrLf & "Valor: " & .Valor
                                End If

                                If .Formato <> "" Then
                                    Info = Info & vbCrLf & "Formato: " & .Formato
                                End If
                                If .Estilo <> "" Then
                                    Info = Info & vbCrLf & "Estilo: " & .Estilo
                                End If

                                If .IncYpantalla <> 0 Then
                                    Info = Info & vbCrLf & "Incr. Y (pantalla): " & .IncYpantalla
                                End If


                                ' The length in cm is shown only for adjusted objects, and the
                                ' multi-line note with its Y-increment detail only when the object
                                ' is also multi-line.
                                If .Ajustar = True Then
                                    Info = Info & vbCrLf & "Ajustar "
                                    Info = Info & "(L=" & .Long_cm & "cm)"

                                    If .MultiLinea = True Then
                                        Info = Info & " - Es multilínea - "
                                        If .NoIncrementaY Then
                                            Info = Info & "(No incrementa Y)"
                                        Else
                                            Info = Info & "(Sí incrementa Y)"
                                        End If
                                    End If

                                End If

                                If .Desp_SubSeccion Then
                                    Info = Info & vbCrLf & "Imprimir después de la subsección"
                                End If

                                If .SoloPrimeraLinea Then
                                    Info = Info & vbCrLf & "Sólo en la primera línea "
                                    If .PrimeraLineaDeLaPagina Then
                                        Info = Info & "(de cada página)"
                                    End If
                                End If


                                If .Giro <> 0 Then
                                    Info = Info & vbCrLf & "Giro: " & .Giro.ToString & "º"
                                End If

                                If .Variable <> "" Then
                                    Info = Info & vbCrLf & "Variable: " & .Variable
                                End If
                                If .Copia <> "" Then
                                    Info = Info & vbCrLf & "Copia: " & .Copia
                                End If

                            End With
                            ToolTip1.SetToolTip(Me.PP1, Info)
                        End If
                    Else

                        ' With nothing under the cursor, the last-object fields, status texts,
                        ' endpoint flag, cursor and tooltip are all reset.
                        _IndiceUltimoObjeto = 0
                        _UltimoObjeto = 0
                        StatusObjeto.Text = ""
                        StatusCoordenadasObjeto.Text = ""

                        EstoySobrePunto = ""
                        PP1.Cursor = Cursors.Default
                        ToolTip1.SetToolTip(Me.PP1, "")

                    End If

                    ' The properties panel follows the hovered object only while there is no
                    ' explicit selection.
                    If _haySeleccion = False Then
                        RellenaPropiedadesSeleccion()
                    End If

            End Select

            'Y por encima de todo pintamos las coordenadas
            PictX.Invalidate()
            ' The X and Y rulers are repainted even when no action is in progress.
            PictY.Invalidate()

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Returns the number of the object under a pixel point in the current section, or 0 when no
    ''' section is open (_SeccionActual = 0) or an exception occurs. The optional ByRef arguments
    ''' pass back the type text, the point in report units and the object's index.
    ''' </summary>
    Private Function DimeObjetoActual(ByVal X As Single, ByVal Y As Single, Optional ByRef RespTipo As String = "", Optional ByRef RespX As Single = 0, Optional ByRef RespY As Single = 0, Optional ByRef Indice As Integer = 0) As Integer
        Try
            If _SeccionActual > 0 Then
                DimeCoordenadasReales(X, Y, RespX, RespY)

                ' The pointer position in report units is echoed in the status bar as it moves.
                If DpiX <> 0 Then StatusX.Text = Format(RespX, "0.0")
                If DpiY Then StatusY.Text = Format(RespY, "0.0")

                Return Infor.ColSecciones("S" & _SeccionActual).ColObjetos.DimeObjeto(RespX, RespY, RespTipo, Indice)
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Converts a pixel position to report units: pixels divided by dpi give inches, times 25.4 /
    ''' 10 gives centimetres, then the scrollbar value is added, X_Ini subtracted and the result
    ''' divided by Coef. Example: X = 96 at 96 dpi, HS1.Value = 0, X_Ini = 0, Coef_X = 1 gives 2.54.
    ''' </summary>
    Private Function DimeCoordenadasReales(ByVal X As Single, ByVal Y As Single, Optional ByRef RespX As Single = 0, Optional ByRef RespY As Single = 0) As Boolean
        Try

            ' With no report loaded, the outputs keep their incoming values but the function still
            ' returns True.
            If Infor IsNot Nothing Then
                RespX = (X / DpiX * 25.4 / 10 + HS1.Value - Infor.X_Ini) / Infor.Coef_X
                RespY = (Y / DpiY * 25.4 / 10 + VS1.Value - Infor.Y_Ini) / Infor.Coef_Y
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Private Sub MeAcercaDe_Click(sender As System.Object, e As System.EventArgs) Handles MeAcercaDe.Click
        Try
            Dim F As New FAcerca
            F.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only an OK result with a different base changes anything: the new base is saved to the file
    ''' and then connected. OK with the same base shows "Cancelado"; any other result does nothing.
    ''' </summary>
    Private Sub MeInformeConfig_Click(sender As System.Object, e As System.EventArgs) Handles MeInformeConfig.Click
        Try
            Dim f As New FConfiguracion
            Dim Resp As System.Windows.Forms.DialogResult
            Resp = f.ShowDialog()

            If Resp = Windows.Forms.DialogResult.OK Then
                If Gl_Configuracion <> f._BaseDeDatos Then
                    Gl_Configuracion = f._BaseDeDatos
                    GrabarConfiguracion()
                    ConectarBaseDeDatos()
                Else
                    Util.DarMensaje("Cancelado")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the base history as key=value lines in a .cfg file next to the executable.
    ''' BASE_REPORTS and BASE1 both receive the current base, while BASE2 to BASE5 take Base1 to
    ''' Base4, one slot along.
    ''' </summary>
    Private Function GrabarConfiguracion() As Boolean
        Try
            Dim strFile As String
            Dim s As String
            strFile = My.Application.Info.DirectoryPath & "\DorreRo.cfg"

            s = "BASE_REPORTS=" & Gl_Configuracion
            s = s & vbCrLf & "BASE1=" & Gl_Configuracion
            s = s & vbCrLf & "BASE2=" & Base1
            s = s & vbCrLf & "BASE3=" & Base2
            s = s & vbCrLf & "BASE4=" & Base3
            s = s & vbCrLf & "BASE5=" & Base4

            ' File.Delete does not fail when the file is missing, and WriteAllText then recreates
            ' it with the new contents.
            System.IO.File.Delete(strFile)
            System.IO.File.WriteAllText(strFile, s)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Opens the tables or styles dialog for the current report and, after it closes, reloads only
    ''' the part of Infor matching Tipo, either tables or styles.
    ''' </summary>
    Private Function MostrarListaDatos(ByRef Tipo As FTablas.Acciones) As Boolean
        Try
            Dim f As New FTablas(Infor, Tipo)

            f.ShowDialog()
            Select Case Tipo
                Case FTablas.Acciones.Tablas
                    Infor.LeerDatosTablas()
                Case FTablas.Acciones.EstilosGenerales, FTablas.Acciones.EstilosInforme
                    Infor.LeerDatosEstilos()
            End Select
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' The main window is minimized and hidden while MostrarBuffer runs and is brought back to its
    ''' previous window state after it returns.
    ''' </summary>
    Private Sub MeImprimirBuffer_Click(sender As System.Object, e As System.EventArgs) Handles MeImprimirBuffer.Click
        Try
            Dim Estado As System.Windows.Forms.FormWindowState = WindowState
            WindowState = System.Windows.Forms.FormWindowState.Minimized
            Me.Visible = False

            MostrarBuffer(_db, False)
            WindowState = Estado
            Me.Visible = True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeInformeAbrir_Click(sender As System.Object, e As System.EventArgs) Handles MeInformeAbrir.Click, BInformeAbrir.Click
        Try
            Dim Informe As String = ""
            Dim Nombre As String = ""
            ' The field Infor is passed by reference, so InformeAbrir replaces the form's report
            ' in place.
            If InformeAbrir(Infor, Informe, Nombre) Then

            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a report into Infor: any open report is closed first, a code is asked for if none is
    ''' given, its name is read from ZI_INFORMES and a new __Informe is built. Returns True on
    ''' success, and False when closing fails, the user cancels or an exception occurs.
    ''' </summary>
    Private Function InformeAbrir(ByRef Infor As __Informe, Optional ByRef Informe As String = "", Optional ByRef Nombre As String = "") As Boolean
        Try
            Dim c As String = ""
            Dim SQL As String
            Dim Datos As Object()
            If Infor IsNot Nothing Then
                ' Opening stops without touching the current report if it cannot be closed.
                If Not InformeCerrar() Then
                    MsgBox("No pude cerrar el informe " & Infor.Informe)
                    Return False
                End If
            End If

            If Informe = "" Then
                Dim f As New FSeleccionaInforme(_db, FSeleccionaInforme.Acciones.Abrir, "", False, "")
                f.ShowDialog()

                ' An empty Formato after the selector closes means the user chose nothing; the
                ' Function then leaves with its default False.
                Informe = f.Configuracion.Formato
                If Informe = "" Then
                    Util.DarMensaje("Cancelado")
                    f.Dispose()
                    Exit Function
                End If
                f.Dispose()
            End If
            _SeccionActual = 0
            ' The code is quoted by PonComillas before being added to the SQL; only the first two
            ' returned columns are read here.
            SQL = "SELECT NOMBRE,CONEXION,CONDICION FROM ZI_INFORMES WHERE INFORME=" & _db.SQL.PonComillas(Informe)
            Datos = _db.DimeValorCampos(SQL)
            ' When no row matches, Nombre stays empty, so the title shows no report name.
            If (Datos IsNot Nothing) Then
                Nombre = Datos(0).ToString
                c = Datos(1).ToString
            End If

            Infor = New __Informe(_db, Informe, "", Nothing, False)
            ' Any section of this report with a null or empty name gets "-", with
            ' DimeCondicionInforme limiting the update to this report's rows.
            _db.EjecutarSql("UPDATE ZI_SECCIONES SET NOMBRE='-' WHERE (NOMBRE IS NULL OR NOMBRE='') AND " & Infor.DimeCondicionInforme(""), False)

            If Infor.ColSecciones.Count > 0 Then
                ' The section collection is read from index 1, so its first section is shown in
                ' the section box.
                Me.TSeccion.Text = Infor.ColSecciones(1).Seccion
            End If

            StatusInforme.Text = Infor.Informe
            Me.Text = "STR Informes - " & Nombre
            PermitirDatosInforme(True)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' The section is closed while Infor is still set, and only then is the report reference
    ''' cleared and the report controls disabled. Callers such as InformeAbrir treat a False result
    ''' as "cannot close".
    ''' </summary>
    Private Function InformeCerrar() As Boolean
        Try
            SeccionCerrar()
            _SeccionActual = 0
            Infor = Nothing
            StatusInforme.Text = ""
            StatusSeccion.Text = ""
            StatusNombreSeccion.Text = ""
            PermitirDatosInforme(False)
            Me.Text = "STR Informes"

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function SeccionCerrar() As Boolean
        Try
            ' Clears the selection and section box, disables object tools, refreshes the
            ' properties panel and redraws with section 0, the value DimeObjetoActual reads as no
            ' open section.
            AnularSeleccion()
            Me.TSeccion.Text = ""
            StatusSeccion.Text = ""
            StatusNombreSeccion.Text = ""
            PermitirDatosSeccion(False)
            RellenaPropiedadesSeleccion()
            DibujarInforme(0, False, False)
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Turns the object-creation buttons and section commands on or off as one group. BSeccionAbrir
    ''' also belongs to the report group, so closing a section disables it even though a report is
    ''' still open.
    ''' </summary>
    Private Function PermitirDatosSeccion(ByVal Permitir As Boolean) As Boolean
        Try
            Me.BObjLinea.Enabled = Permitir
            Me.BObjMarco.Enabled = Permitir
            Me.BObjImagen.Enabled = Permitir
            Me.BObjTexto.Enabled = Permitir
            Me.BObjCampo.Enabled = Permitir
            Me.BObjSql.Enabled = Permitir
            Me.BObjFecha.Enabled = Permitir
            Me.BObjPagina.Enabled = Permitir
            Me.BObjSaltoPagina.Enabled = Permitir
            Me.BObjVariables.Enabled = Permitir
            Me.BObjCodBarras.Enabled = Permitir
            Me.BObjGrafico.Enabled = Permitir

            Me.MeSeccActual.Enabled = Permitir
            Me.BSeccionAbrir.Enabled = Permitir
            Me.BSeccionPropiedades.Enabled = Permitir
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shows or hides the design surface and enables or disables all report-level menus and
    ''' buttons; hiding PP1 also stops the mouse handlers from receiving input.
    ''' </summary>
    Private Sub PermitirDatosInforme(ByRef Permitir As Boolean)

        Try
            Me.PP1.Visible = Permitir
            Me.MeInformeProp.Enabled = Permitir
            Me.MeInformeVista.Enabled = Permitir
            Me.GenerarPDFMenuItem.Enabled = Permitir
            Me.EnviarPorEmailMenuItem.Enabled = Permitir
            Me.MeImprimir.Enabled = Permitir
            Me.MeBorrarInforme.Enabled = Permitir

            Me.MeDatos.Enabled = Permitir
            Me.MeEdEstilosInf.Enabled = Permitir
            Me.MeSecciones.Enabled = Permitir
            Me.MeExportar.Enabled = Permitir


            Me.MeCambiarCodigo.Enabled = Permitir
            Me.MeClonar.Enabled = Permitir

            Me.MeEdicion.Enabled = Permitir

            Me.BCopiar.Enabled = Permitir
            Me.BPegar.Enabled = Permitir
            Me.BInformeVistaPrevia.Enabled = Permitir
            Me.BInformeImprimir.Enabled = Permitir
            Me.BInformeExcel.Enabled = Permitir
            Me.BInformeTablas.Enabled = Permitir
            Me.BInformePropiedades.Enabled = Permitir
            Me.BSeccionNueva.Enabled = Permitir
            Me.BSeccionAbrir.Enabled = Permitir
            Me.BSeccionFlechaIzq.Enabled = Permitir
            Me.BSeccionFlechaDer.Enabled = Permitir
            Me.BInformeVariables.Enabled = Permitir

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

End Class
