' Handles the main form's loading, its connection and the posting of documents entered in its
' fields and line grid. On load it restores menu checks and window bounds from My.Settings, adds
' shared key handlers to the five entry boxes and connects through ConectarTodo, which builds
' _nexusSession once and reuses it afterwards. Procesar turns the checked document type, the
' header labels and the grid rows into parallel arrays for _nexusSession.Procesar, logs the result
' in LvLog and resets the form. Text changes in the entry boxes revalidate fields and restart
' Timer1 through LanzaTimer, and InterpretaNumero normalizes scanned amount text to the system
' decimal separator.
Imports PelvoTra
Imports DorraLor.ClXtraEditors
Imports StrExtensiones

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything runs inside one Try, so any failure goes to SW.Util.MostrarError, and the Finally
    ''' closes the splash whether or not the connection succeeds.
    ''' </summary>
    Private Sub FMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim fSplash As New SplashScreenOCR
        Try
            fSplash.Show()

            Call ComprobarVersion()

            Dim Maximizado As Boolean = False

            TS_Ultimo.Visible = False

            Call CargarCabecerasLvLog()
            Call CargarCabecerasGridLineas()
            LTipoDoc.Text = ""

            Call VaciarDocActual()

            ' Procesar later reads AbrirEnNexusMenuItem, VerAsientoMenuItem and VerCarteraMenuItem
            ' to choose what to open after a successful post.
            AbrirEnNexusMenuItem.Checked = My.Settings.AbrirEnNexusAlGrabar
            VerAsientoMenuItem.Checked = My.Settings.VerAsiento
            VerCarteraMenuItem.Checked = My.Settings.VerCartera

            PedirDescripcionArticuloCeroMenuItem.Checked = My.Settings.PedirDescripcionArticuloCero

            ' These shared handlers are added at run time, while TFecha also has its own
            ' Handles-based KeyDown handler, so both run for that box.
            AddHandler TFecha.KeyDown, AddressOf Casilla_KeyDown
            AddHandler TProveedor.KeyDown, AddressOf Casilla_KeyDown
            AddHandler TReferencia.KeyDown, AddressOf Casilla_KeyDown
            AddHandler TTotal.KeyDown, AddressOf Casilla_KeyDown
            AddHandler TFechaPago.KeyDown, AddressOf Casilla_KeyDown

            AddHandler TFecha.KeyPress, AddressOf Casilla_KeyPress
            AddHandler TProveedor.KeyPress, AddressOf Casilla_KeyPress
            AddHandler TReferencia.KeyPress, AddressOf Casilla_KeyPress
            AddHandler TTotal.KeyPress, AddressOf Casilla_KeyPress
            AddHandler TFechaPago.KeyPress, AddressOf Casilla_KeyPress

            ' A saved width of 0 means no bounds were stored yet, so the designer size and
            ' position are kept.
            If My.Settings.VentanaAncho > 0 Then
                If My.Settings.VentanaMaximizada Then Me.WindowState = FormWindowState.Maximized

                Me.Location = New Point(My.Settings.VentanaPosicionX, My.Settings.VentanaPosicionY)
                Me.Size = New Size(My.Settings.VentanaAncho, My.Settings.VentanaAlto)
            End If

            ' Passing True makes a failed system connection open the configuration screen instead
            ' of only updating the status.
            Call ConectarTodo(My.Settings.Empresa, True)

            TProveedor.Focus()

        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        Finally
            fSplash.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the system connection succeeds and a company name is available. An
    ''' empty Empresa falls back to My.Settings.Empresa, and if that is also empty the status is
    ''' updated and False is returned.
    ''' </summary>
    Private Function ConectarTodo(Optional ByVal Empresa As String = "", Optional ByVal MostrarConfiguracionSiFalla As Boolean = False) As Boolean
        Try
            Dim Servidor As String = My.Settings.Servidor
            Dim BaseDatosSistema As String = My.Settings.BaseDatosSistema
            Dim EmpresaDefecto As String = My.Settings.Empresa
            Dim EsContable As Boolean = My.Settings.EsContable
            Dim Usuario As String = My.Settings.Usuario
            Dim Password As String = My.Settings.Password
            Dim SolicitarPassword As Boolean = My.Settings.SolicitarPassword
            Dim CampoArtDefecto As String = My.Settings.CampoArtDefecto
            Dim PedirDescripcionArticuloCero As Boolean = My.Settings.PedirDescripcionArticuloCero
            Dim ReferenciaProveedor As Boolean = My.Settings.ReferenciaProveedor
            Dim VersionA3 As Integer = My.Settings.VersionA3
            Dim ForzarEjercicio As Boolean = My.Settings.ForzarEjercicio

            If Empresa = "" Then Empresa = EmpresaDefecto

            ' The payment document combo is emptied on every call so that choices from a previous
            ' company do not remain.
            Call DorraLor.ClXtraEditors.ComboBoxEdit.ComboVaciar(CoDocPago)

            ' The session is built only once, so on later calls none of the settings read above
            ' except Empresa are applied to the existing object.
            If _nexusSession Is Nothing Then
                _nexusSession = New __NE(VersionA3, Servidor, BaseDatosSistema, Usuario, Password, SolicitarPassword, Empresa, EsContable, CampoArtDefecto, PedirDescripcionArticuloCero, ReferenciaProveedor, ForzarEjercicio)
            End If

            If _nexusSession.ConectarSistema(False) Then
                If Empresa <> "" Then
                    _nexusSession.ConectarEmpresa(Empresa, False)

                    ' _ActivarTimer is set only here, so LanzaTimer never starts Timer1 unless a
                    ' positive MilisegundosIntro is configured and a company was connected.
                    If My.Settings.MilisegundosIntro > 0 Then
                        Timer1.Interval = My.Settings.MilisegundosIntro
                        _ActivarTimer = True
                    End If

                    Call ColocarEstado()

                    Return True
                Else
                    Call ColocarEstado()

                    Return False

                End If
            Else
                ' In this branch the result is whatever MostrarPantallaConfiguracion returns.
                If MostrarConfiguracionSiFalla Then
                    Return MostrarPantallaConfiguracion()
                Else
                    Call ColocarEstado()

                    Return False
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Clears the company submenu first so that repeated calls do not duplicate entries, then
    ''' leaves it empty when there is no session, no StrNax or no company list.
    ''' </summary>
    Private Function RellenaMenuEmpresas() As Boolean
        Try
            SeleccionarEmpresaMenuItem.DropDownItems.Clear()

            If _nexusSession Is Nothing Then Exit Function
            If _nexusSession.StrNax Is Nothing Then Exit Function


            Dim Empresas() As String
            Dim item As System.Windows.Forms.ToolStripItem

            Empresas = _nexusSession.StrNax.EmpresaLista
            If Empresas Is Nothing Then Exit Function

            ' Each company name gets one item, and all items share EmpresaMenuItem_Click, which
            ' can tell them apart only through the sender.
            For Cont As Int32 = 0 To Empresas.GetUpperBound(0)
                item = Me.SeleccionarEmpresaMenuItem.DropDownItems.Add(Empresas(Cont))
                AddHandler item.Click, AddressOf EmpresaMenuItem_Click
            Next

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub AcercaDeNexusEscanerMenuItem_Click(sender As Object, e As System.EventArgs) Handles AcercaDeNexusEscanerMenuItem.Click
        Try
            Using Splash As New SplashScreenOCR
                Splash.ShowDialog()
            End Using

        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        Call SW.Form.Control.LV.Copiar(LvLog, True, False)
    End Sub

    Private Function BorrarLog() As Boolean
        Try
            If LvLog.Items.Count > 0 Then
                ' It returns True when the log was already empty or the user confirmed.
                If MsgBox("¿Desea borrar los registros del LOG?", MsgBoxStyle.YesNo) = vbYes Then
                    Call LvLog.Items.Clear()
                    Return True
                End If
            Else
                Return True
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
        Call BorrarLog()
    End Sub

    Private Sub BProcesar_Click(sender As Object, e As EventArgs) Handles BProcesar.Click
        Call Procesar()
    End Sub

    ''' <summary>
    ''' Returns False at once while BProcesar is disabled, so calls from places other than the
    ''' button also respect its enabled state.
    ''' </summary>
    Private Function Procesar() As Boolean
        Try
            If BProcesar.Enabled = False Then Return False
            ' Amounts are parsed from the display labels, not from the TTotal input box.
            Dim Total As Double = LTotal.Text.A_Double
            Dim Base As Double = LBase.Text.A_Double
            Dim Iva As Double = VatLabel.Text.A_Double
            Dim TipoIva As String = LTipIva.Text
            Dim TipoENX As String

            ' The first checked menu item wins: ALBARANMenuItem gives AC, FACTURAMenuItem FC and
            ' OfertaMenuItem OC, and with none checked nothing is sent.
            If ALBARANMenuItem.Checked Then
                TipoENX = "AC"
            ElseIf FACTURAMenuItem.Checked Then
                TipoENX = "FC"
            ElseIf OfertaMenuItem.Checked Then
                TipoENX = "OC"
            Else
                Call MsgBox("Marque el tipo de documento")
                Return False
            End If

            Dim NumLineas As Integer

            NumLineas = StrGrLineas.StrGr.RowCount

            Dim CodArt() As String
            Dim CodCuenta() As String
            Dim Unidades() As Double
            Dim Precio() As Double
            Dim Dto1() As Double
            Dim Dto2() As Double
            Dim Dto3() As Double
            Dim Dto4() As Double
            Dim TipIva() As String

            ' ReDim(NumLineas) gives NumLineas+1 elements, so slot 0 stays empty and grid row r
            ' goes to slot r+1, which makes the arrays 1-based.
            ReDim CodArt(NumLineas)
            ReDim CodCuenta(NumLineas)
            ReDim Unidades(NumLineas)
            ReDim Precio(NumLineas)
            ReDim Dto1(NumLineas)
            ReDim Dto2(NumLineas)
            ReDim Dto3(NumLineas)
            ReDim Dto4(NumLineas)
            ReDim TipIva(NumLineas)

            ' The grid's trailing new row is dropped when its import is 0. Example: RowCount 3
            ' with an empty new row gives NumLineas 2, so rows 0 and 1 fill slots 1 and 2 while
            ' the arrays keep four slots.
            If StrGrLineas.StrGr.Rows(NumLineas - 1).IsNewRow Then
                If StrGrLineas.StrGr.ValorD(_ColImporte, NumLineas - 1) = 0 Then
                    NumLineas = NumLineas - 1
                End If
            End If
            If NumLineas = 0 Then
                Call SW.Util.DarMensaje("¿Líneas?")
                Return False
            End If

            ' Null cells become empty strings for the codes and the VAT type, while numeric cells
            ' are read through ValorD.
            For Cont As Integer = 1 To NumLineas
                If StrGrLineas.StrGr.Item(_ColCodigo, Cont - 1).Value Is Nothing Then
                    CodArt(Cont) = ""
                Else
                    CodArt(Cont) = StrGrLineas.StrGr.Item(_ColCodigo, Cont - 1).Value.ToString
                End If
                If StrGrLineas.StrGr.Item(_ColCuenta, Cont - 1).Value Is Nothing Then
                    CodCuenta(Cont) = ""
                Else
                    CodCuenta(Cont) = StrGrLineas.StrGr.Item(_ColCuenta, Cont - 1).Value.ToString
                End If


                Unidades(Cont) = StrGrLineas.StrGr.ValorD(_ColCantidad, Cont - 1)
                Precio(Cont) = StrGrLineas.StrGr.ValorD(_ColPrecio, Cont - 1)
                Dto1(Cont) = StrGrLineas.StrGr.ValorD(_ColDto1, Cont - 1)
                Dto2(Cont) = StrGrLineas.StrGr.ValorD(_ColDto2, Cont - 1)
                Dto3(Cont) = StrGrLineas.StrGr.ValorD(_ColDto3, Cont - 1)
                Dto4(Cont) = StrGrLineas.StrGr.ValorD(_ColDto4, Cont - 1)
                If StrGrLineas.StrGr.Item(_ColTipIva, Cont - 1).Value Is Nothing Then
                    TipIva(Cont) = ""
                Else
                    TipIva(Cont) = StrGrLineas.StrGr.Item(_ColTipIva, Cont - 1).Value.ToString
                End If
            Next Cont

            Dim Enviar As Boolean = False
            ' Only the exact text SI turns sending on, and any other value, including empty,
            ' leaves it off.
            If LEnviar.Text = "SI" Then Enviar = True

            Dim Serie As String = ""

            Dim KeysPersonalizadas_Nombre() As String = Nothing
            Dim KeysPersonalizadas_Valor() As String = Nothing

            ' Custom keys are parallel name/value arrays. Slot 0 holds OBSERVACIONES and slots 1
            ' to 4 hold the generic supplier fields, and both arrays stay Nothing when there are
            ' no observations and the generic panel is hidden.
            If TObservaciones.Text <> "" Then
                ReDim KeysPersonalizadas_Nombre(0)
                ReDim KeysPersonalizadas_Valor(0)

                KeysPersonalizadas_Nombre(0) = "OBSERVACIONES"
                KeysPersonalizadas_Valor(0) = TObservaciones.Text

            End If

            If Me.PanelGenerico.Visible Then
                ' ReDim Preserve to five slots keeps any observation in slot 0. A slot whose box
                ' is empty stays Nothing, including slot 0 when there are no observations.
                ReDim Preserve KeysPersonalizadas_Nombre(5 - 1)
                ReDim Preserve KeysPersonalizadas_Valor(5 - 1)

                If TGenericoCif.Text <> "" Then
                    KeysPersonalizadas_Nombre(1) = "NIFPRO"
                    KeysPersonalizadas_Valor(1) = TGenericoCif.Text
                End If
                If TGenericoNombre.Text <> "" Then
                    ' The generic name is sent under both NOMPRO and RAZON.
                    KeysPersonalizadas_Nombre(2) = "NOMPRO"
                    KeysPersonalizadas_Valor(2) = TGenericoNombre.Text
                    KeysPersonalizadas_Nombre(3) = "RAZON"
                    KeysPersonalizadas_Valor(3) = TGenericoNombre.Text
                End If
                If TGenericoCodPostal.Text <> "" Then
                    KeysPersonalizadas_Nombre(4) = "DTOPRO"
                    KeysPersonalizadas_Valor(4) = TGenericoCodPostal.Text
                End If

            End If


            Dim NumDocumento As Long
            Dim Idnexus As Long
            Dim Doc2 As Integer
            Dim TotalDocumento As Double

            ' NumLineas, not the array length, tells the call how many slots from 1 onward to use.
            ' The log row and the last-document labels are built from NumDocumento, Idnexus,
            ' Serie, Doc2 and TotalDocumento as they stand after this call.
            If _nexusSession.Procesar(TipoENX, LFecha.Text, LReferencia.Text, LProveedor.Text, Total, NumLineas, CodArt, CodCuenta, Unidades, Precio, Dto1, Dto2, Dto3, Dto4, TipIva, CoFormaPago.Text, CoDocPago.Text, CoBanco.Text, LFechaPago.Text, Enviar, KeysPersonalizadas_Nombre, KeysPersonalizadas_Valor, NumDocumento, Idnexus, Serie, Doc2, TotalDocumento, 0) Then
                ' The log columns run in this order: timestamp, company, NumDocumento, Idnexus,
                ' type, reference, date, supplier code, supplier name, base, VAT and total.
                Dim lvItem As New System.Windows.Forms.ListViewItem(Format(Now, "dd/MM/yyyy HH:mm:ss"))
                lvItem.SubItems.Add(_nexusSession.CFG_Empresa)
                lvItem.SubItems.Add(NumDocumento.ToString)
                lvItem.SubItems.Add(Idnexus.ToString)
                lvItem.SubItems.Add(TipoENX)
                lvItem.SubItems.Add(LReferencia.Text)
                lvItem.SubItems.Add(LFecha.Text)
                lvItem.SubItems.Add(LProveedor.Text)
                lvItem.SubItems.Add(LProveedorNombre.Text)
                lvItem.SubItems.Add(LBase.Text)
                lvItem.SubItems.Add(VatLabel.Text)
                lvItem.SubItems.Add(LTotal.Text)
                LvLog.Items.Add(lvItem)


                ' Clearing the input boxes raises their TextChanged handlers, which re-run
                ' validation and LanzaTimer on the now empty text.
                TFecha.Text = ""

                PanelGenerico.Visible = False
                TGenericoCif.Text = ""
                TGenericoNombre.Text = ""
                TGenericoCodPostal.Text = ""

                LEnviar.Text = ""

                TProveedor.Text = ""
                TReferencia.Text = ""
                LBase.Text = ""
                VatLabel.Text = ""
                TTotal.Text = ""
                LTotal.Text = ""
                LTipIva.Text = ""
                LPorcIva.Text = ""

                ' The last-document strip shows what was just posted and becomes visible through
                ' TS_Ultimo below.
                LIdNexus.Text = NumDocumento.ToString
                LNumInterno.Text = Idnexus.ToString
                LSerie.Text = Serie
                LNumero.Text = Doc2.ToString
                LTotalDoc.Text = Format(TotalDocumento, "#,###,##0.00")
                LTipoDoc.Text = TipoENX

                TFechaPago.Text = ""
                TObservaciones.Text = ""
                LCantidad.Text = ""
                LPrecio.Text = ""
                LNomArt.Text = ""

                TS_Ultimo.Visible = True

                StrGrLineas.StrGr.Rows.Clear()

                ' The discount columns are hidden again for the next document, and only the rows
                ' are cleared while the columns stay.
                StrGrLineas.StrGr.Columns(_ColDto4).Visible = False
                StrGrLineas.StrGr.Columns(_ColDto3).Visible = False
                StrGrLineas.StrGr.Columns(_ColDto2).Visible = False
                StrGrLineas.StrGr.Columns(_ColDto1).Visible = False

                TProveedor.Focus()

                ' At most one follow-up view opens, in this priority order.
                If AbrirEnNexusMenuItem.Checked Then
                    AbrirUltimoDocumento()
                ElseIf VerAsientoMenuItem.Checked Then
                    VerAsiento()
                ElseIf VerCarteraMenuItem.Checked Then
                    VerCartera()
                End If

            Else
                Call SW.Util.DarMensaje("Error procesando")
            End If
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try


    End Function

    ''' <summary>
    ''' Shared key handler for the five entry boxes, and its exceptions are discarded so that a key
    ''' press never shows an error.
    ''' </summary>
    Private Sub Casilla_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    CType(sender, System.Windows.Forms.TextBox).Text = ""

                ' Enter moves to the next control when the box is light green or has the default
                ' window colour, and any other colour keeps focus and selects the text for
                ' retyping.
                Case Keys.Enter
                    Dim cas As TextBox = CType(sender, System.Windows.Forms.TextBox)
                    If cas.BackColor = Color.LightGreen Or cas.BackColor = Color.FromKnownColor(KnownColor.Window) Then
                        Call SendKeys.Send(vbTab)
                    Else
                        cas.SelectAll()
                    End If
                ' F12 opens a picker for the box. TProveedor gets a supplier lookup, kept only
                ' when a code comes back, the two date boxes get a calendar, and TReferencia and
                ' TTotal do nothing.
                Case Keys.F12
                    If Not _nexusSession Is Nothing Then
                        Select Case CType(sender, System.Windows.Forms.TextBox).Name
                            Case "TProveedor"
                                Dim val As String = CnxNax.DB_SeleccionarProveedor(_nexusSession.StrDb, TProveedor.Text, False)
                                If val <> "" Then TProveedor.Text = val
                            Case "TFecha"
                                Call SW.Util.MostrarCalendario(TFecha, "")

                            Case "TReferencia"

                            Case "TTotal"

                            Case "TFechaPago"
                                Call SW.Util.MostrarCalendario(TFechaPago, "")
                            Case Else
                                Call MsgBox(CType(sender, System.Windows.Forms.TextBox).Name)

                        End Select
                    End If

            End Select
        Catch
        End Try
    End Sub

    Private Sub TFecha_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TFecha.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, System.Windows.Forms.TextBox), e.KeyCode, "")
    End Sub

    ''' <summary>
    ''' Each change revalidates the date into LFecha, honouring ForzarEjercicio, restarts the timer
    ''' and reapplies the VAT type held in LTipIva.
    ''' </summary>
    Private Sub TFecha_TextChanged(sender As Object, e As EventArgs) Handles TFecha.TextChanged
        Call SW.Form.Control.Text.ValidarFecha(TFecha, LFecha, My.Settings.ForzarEjercicio, False)
        Call LanzaTimer(TFecha)
        Call ColocaTipIva(LTipIva.Text)
    End Sub

    Private Sub TReferencia_TextChanged(sender As Object, e As EventArgs) Handles TReferencia.TextChanged
        Call ComprobarReferencia()
        Call LanzaTimer(TReferencia)

    End Sub

    Private Sub TProveedor_Gotfocus(sender As Object, e As EventArgs) Handles TTotal.GotFocus, TReferencia.GotFocus, TProveedor.GotFocus, TFecha.GotFocus, TFechaPago.GotFocus
        Try
            Call CambiaGramatica()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Runs alongside the GotFocus handler above for the same five boxes, and also selects the
    ''' whole text so that typing replaces it.
    ''' </summary>
    Private Sub TProveedor_Enter(sender As Object, e As EventArgs) Handles TTotal.Enter, TReferencia.Enter, TProveedor.Enter, TFecha.Enter, TFechaPago.Enter
        Try
            Call CambiaGramatica()
            CType(sender, TextBox).SelectAll()

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' TTotal.Enter also runs TProveedor_Enter. This handler acts only when the total is empty and
    ''' BProcesar is disabled, clearing LTotal and showing the two info labels.
    ''' </summary>
    Private Sub TTotal_Enter(sender As Object, e As System.EventArgs) Handles TTotal.Enter
        Try
            If TTotal.Text = "" And BProcesar.Enabled = False Then
                LTotal.Text = ""
                LInfoT1.Visible = True
                LInfoT2.Visible = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled so that the single-line TextBox does not process it
    ''' after Casilla_KeyDown has already acted on the key.
    ''' </summary>
    Private Sub Casilla_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If e.KeyChar = Convert.ToChar(Keys.Enter) Then e.Handled = True
        Catch
        End Try
    End Sub

    Private Sub TProveedor_TextChanged(sender As System.Object, e As System.EventArgs) Handles TProveedor.TextChanged
        Call ComprobarProveedor("")
        Call LanzaTimer(TProveedor)
    End Sub

    ''' <summary>
    ''' Every call stops Timer1, so each edit restarts the countdown, and the timer starts again
    ''' only when the edited box is light green and ConectarTodo has set _ActivarTimer.
    ''' </summary>
    Private Function LanzaTimer(ByRef Casilla As System.Windows.Forms.TextBox) As Boolean
        Try
            Timer1.Stop()

            If Casilla.BackColor = Color.LightGreen Then
                If _ActivarTimer Then Call Timer1.Start()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' ".." and an empty text mean no VAT type, so the percentage is cleared without a lookup;
    ''' otherwise the percentage for the type is queried and shown with a % sign.
    ''' </summary>
    Private Sub LTipIva_TextChanged(sender As Object, e As EventArgs) Handles LTipIva.TextChanged
        Try
            Select Case LTipIva.Text
                Case "..", ""
                    LPorcIva.Text = ""
                    Exit Sub
                Case Else
            End Select
            LPorcIva.Text = _nexusSession.StrNax.DB_IvaDimePorcentaje(_nexusSession.StrDb, LTipIva.Text).ToString & "%"


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Refills the grid from the supplier's most recent purchase invoice, and for ALBARANMenuItem
    ''' it only shows a message and leaves the grid untouched. Returns True with an emptied grid
    ''' when no invoice or no lines are found.
    ''' </summary>
    Private Function PonLineasUltimoDoc() As Boolean
        Try
            If ALBARANMenuItem.Checked Then
                Call MsgBox("No disponible en albaranes")
                Exit Try
            End If

            Call StrGrLineas.StrGr.Rows.Clear()

            Dim IdFactC As Double = 0

            Dim CodProv As String = LProveedor.Text
            Dim Sq As String

            ' ORDER BY FECHA DESC puts the newest invoice first, and Res(0) is its IDFACC. A
            ' missing result or an id of 0 stops here with an empty grid.
            Sq = "SELECT IDFACC FROM CABEFACC WHERE CODPRO=" & _nexusSession.StrDb.SQL.PonComillas(CodProv)
            Sq = Sq & " ORDER BY FECHA DESC"

            Dim Res() As Object = _nexusSession.StrDb.DimeValorCampos(Sq)

            If Not Res Is Nothing Then
                IdFactC = _nexusSession.StrDb.A_Double(Res(0))
                If IdFactC = 0 Then Return True
            Else
                Return True
            End If

            Sq = "SELECT CODART,DESCLIN,UNIDADES,PRECIO,DESC1,DESC2,DESC3,DESC4,TIPIVA FROM LINEFACT WHERE IDFACC=" & _nexusSession.StrDb.SQL.A_Numero(IdFactC)
            Sq = Sq & " ORDER BY NUMLINFAC"

            Dim tbLineas As DataTable
            tbLineas = _nexusSession.StrDb.DataTable(Sq, Nothing, "Table", False)
            If tbLineas Is Nothing OrElse tbLineas.Rows.Count = 0 Then Return True

            Dim Linea As Integer = 0
            Dim Valor As Double

            For Each DrLin As DataRow In tbLineas.Rows
                ' Adds rows until the grid has Linea+2 rows, the current line plus one spare.
                ' Example: Linea 0 on a grid with 1 row adds one row and ends with 2, and the loop
                ' allows at most 1001 additions.
                For Cont As Integer = 0 To 1000
                    If StrGrLineas.StrGr.Rows.Count < Linea + 2 Then
                        StrGrLineas.StrGr.Rows.Add()
                    Else
                        Exit For
                    End If
                Next Cont

                ' Only the article code and PRECIO (column 3) go into the grid. The price is
                ' written only when the cell still reads 0, so a price already filled for that
                ' line is kept.
                StrGrLineas.StrGr.Item(_ColCodigo, Linea).Value = DrLin(0).ToString

                Valor = StrGrLineas.ValorD(_ColPrecio, Linea)
                If Valor = 0 Then
                    StrGrLineas.StrGr.Item(_ColPrecio, Linea).Value = _nexusSession.StrDb.A_Double(DrLin(3))
                End If

                Linea = Linea + 1
            Next

            Return True
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Normalizes scanned amount text in place, and because sNumero is ByRef the caller sees the
    ''' cleaned string. Returns its value, or 0 when the result is not numeric.
    ''' </summary>
    Private Function InterpretaNumero(ByRef sNumero As String) As Double
        Try
            Dim pos1 As Integer
            Dim pos2 As Integer
            Dim Invertir As Boolean = False

            sNumero = sNumero.ToUpper

            ' Common misreads are mapped first: a middle dot becomes a point, a semicolon becomes
            ' a comma, the letter O becomes zero, and spaces are removed.
            sNumero = sNumero.Replace("·", ".")
            sNumero = sNumero.Replace(";", ",")
            sNumero = sNumero.Replace("O", "0")
            sNumero = sNumero.Replace(" ", "")
            ' EUR must become € before the single-letter E replacement, otherwise it would turn
            ' into €UR.
            sNumero = sNumero.Replace("EUR", "€")
            sNumero = sNumero.Replace("E", "€")
            sNumero = sNumero.Replace("C", "€")
            sNumero = SL.Datos.VCad(sNumero, "€")


            pos1 = InStr(sNumero, ".")
            pos2 = InStr(sNumero, ",")


            ' Decides whether point and comma are swapped relative to the system decimal
            ' separator. Example with a comma separator: 1.234,56 has the point first and is kept,
            ' while 12.5 has only a point and becomes 12,5. With a point separator, 1.234,56
            ' becomes 1,234.56.
            If pos1 > 0 And pos2 > 0 Then
                Select Case SL.Sistema.SeparadorDecimal
                    Case ","
                        If pos2 < pos1 Then Invertir = True
                    Case "."
                        If pos1 < pos2 Then Invertir = True
                End Select
            Else
                Select Case SL.Sistema.SeparadorDecimal
                    Case ","
                        If pos2 = 0 And pos1 <> 0 Then Invertir = True
                    Case "."
                        If pos1 = 0 And pos2 <> 0 Then Invertir = True
                End Select
            End If

            ' The placeholder lets the two separators be exchanged without the second replacement
            ' undoing the first.
            If Invertir Then
                sNumero = sNumero.Replace(".", "~~~")
                sNumero = sNumero.Replace(",", ".")
                sNumero = sNumero.Replace("~~~", ",")
            End If

            ' The string is converted to Double on return, using the current culture.
            If IsNumeric(sNumero) Then Return sNumero
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")

        End Try

    End Function

End Class
