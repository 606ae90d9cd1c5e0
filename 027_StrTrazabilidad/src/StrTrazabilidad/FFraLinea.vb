' Windows form that adds lines to an existing purchase or sale invoice, one article at a time. The
' caller fills the public fields before showing it: invoice code, date, next line number, VAT
' regime, tariff and third party. Load picks the header and line tables and reads whether the
' regime carries VAT and surcharge. Lines are either keyed in on tab 1, where leaving the article
' code loads the name, VAT rates and ledger account, or scanned as 13-digit codes on tab 0, which
' fill the same controls and save at once. Both paths end in GrabarLinea, which writes the line
' and advances NumLinea, and then Vaciar clears the inputs.
Imports StrControles
Imports SL.Datos.Articulos
Imports SL.Sistema
Imports StrExtensiones.Extensiones
Imports CalriRia
Imports SW.Form

Namespace StrTrazabilidad
Friend Class FFraLinea
    ''' <summary>
    ''' Chooses the purchase or sale tables in Load and is passed to the tariff, VAT-type and
    ''' ledger-account lookups, so each one reads the purchase or sale side.
    ''' </summary>
    Public EsCompra As Boolean
    Public CodFactura As String
    Public z_FechaFra As String
    ''' <summary>
    ''' Line number the next saved line receives; GrabarLinea adds one after each successful write,
    ''' so consecutive saves in one session get consecutive numbers.
    ''' </summary>
    Public NumLinea As Integer
    Public DelTercero As String
    Public Divisa As String
    Public Cotizacion As Double
    ''' <summary>
    ''' Format string applied to quantity times price in CalcImporte.
    ''' </summary>
    Public FMTMoneda As String
    Public EditarLinea As Boolean
    Public _CodTercero As String
    Public _TipoTercero As String
    Public _EsAbono As Boolean
    ''' <summary>
    ''' VAT regime code; Load rejects an empty value, and TCodArt_Leave combines it with the
    ''' article's VAT type and the invoice date to get the rates.
    ''' </summary>
    Public z_RegIva As String
    Public PorcIrpf As Double
    ''' <summary>
    ''' Tariff used by TPrecio_Enter to propose a price; it is also shown in the price tooltip.
    ''' </summary>
    Public Tarifa As String

    Private TablaCab As String
    Private TablaLin As String
    Private Cargado As Boolean
    Private CodIva As String
    ''' <summary>
    ''' Filled lazily on the first article lookup from the third-party type, then reused for every
    ''' later ledger-account lookup.
    ''' </summary>
    Private _PrefijoTipoTercero As String
    ''' <summary>
    ''' Set in Load from the VAT regime; when False, the matching rate label is forced to 0, so the
    ''' saved line carries no tax of that kind.
    ''' </summary>
    Private _LlevaIva As Boolean
    Private _LlevaRec As Boolean
    ''' <summary>
    ''' Returning to the form on the manual-entry tab puts the cursor back on an empty article code;
    ''' errors are ignored.
    ''' </summary>
    Private Sub FFraLinea_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            If TabC.SelectedIndex = 1 Then
                If TCodArt.Text = "" Then TCodArt.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FFraLinea_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            LDivisa.Text = Divisa

            ' Starts on the manual-entry tab; tab 0 is the barcode tab and is disabled below for
            ' purchases, so purchase lines can only be keyed in.
            TabC.SelectedIndex = 1

            If EsCompra Then
                TabC.TabPages(0).Enabled = False
                TablaCab = TablaFraCCab
                TablaLin = TablaFraCLin
            Else
                TablaCab = TablaFraVCab
                TablaLin = TablaFraVLin
            End If

            If Not IsDate(z_FechaFra) Then
                MsgBox("Fecha de factura incorrecta")
                Close()
            End If

            If z_RegIva = "" Then
                MsgBox("Regimen de iva incorrecto")
                Close()
            End If
            ' LlevaIva returns whether the regime carries VAT and sets _LlevaRec through its
            ' second argument; bold labels show which taxes apply.
            _LlevaIva = _ST.Core.Sistema.TiposOperacion.LlevaIva(z_RegIva, _LlevaRec)

            If _LlevaIva Then
                LIva.Font = New Font(LIva.Font, FontStyle.Bold)
            Else
                LIva.Font = New Font(LIva.Font, FontStyle.Regular)
            End If

            If _LlevaRec Then
                LRec.Font = New Font(LRec.Font, FontStyle.Bold)
            Else
                LRec.Font = New Font(LRec.Font, FontStyle.Regular)
            End If
            ToolTip1.SetToolTip(TPrecio, "Tarifa:" & Tarifa)

            ' Initial state of the filter that BArticulos uses to limit the picker to articles
            ' linked to this third party.
            ChSoloSusArticulos.Checked = _ST.Core.Empresa.Terceros.SoloSusArticulos(_CodTercero)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
    Private Sub BArticulos_Click(sender As Object, e As EventArgs) Handles BArticulos.Click
        Try
            Dim CodArti As String = ""
            ' The third-party picker joins articles with their third-party codes (alias AT) and
            ' prefers the third-party name over the base name; the other picker lists the whole
            ' article table.
            If ChSoloSusArticulos.Checked Then
                StrT.Datos.Articulos.SeleccionarArtTercero(TCodArt, _CodTercero, False, "", CodArti, False, "AT.COD_ARTICULO,AT.COD_ART_TERCERO,COALESCE(AT.NOMBRE,A.NOMBRE),AT.EAN", "AT.COD_ARTICULO,AT.NOMBRE,A.NOMBRE", "AT.COD_ARTICULO")
            Else
                StrT.Datos.Articulos.Seleccionar(TCodArt, False, "", CodArti, False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
            End If

            ' CodArti is non-empty only when an article was chosen; the Leave handler is then run
            ' by hand so the name, VAT and account load before focus moves to the quantity.
            If CodArti <> "" Then
                TNombreArt.Text = CodArti
                TCodArt_Leave(TCodArt, New System.EventArgs)
                TUd1.Focus()
            Else
                TCodArt.Focus()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Close()
    End Sub

    ''' <summary>
    ''' Clears the inputs only after a successful save, so a failed save keeps the typed data for
    ''' correction.
    ''' </summary>
    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        Try
            Dim Ok As Boolean = GrabarLinea()
            Sonido(Ok)
            If Ok Then Vaciar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Gives audible feedback: two beeps on success, four on failure; errors from Beep are ignored.
    ''' </summary>
    Private Function Sonido(ByRef Ok As Boolean) As Boolean
        On Error Resume Next

        Dim Cont As Short
        If Ok Then
            Beep()
            Beep()
        Else
            For Cont = 1 To 4
                Beep()
            Next
        End If

        Return True
    End Function

    Private Sub FFraLinea_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            ' F1 and F2 switch between the barcode tab and the manual tab. F10 saves only from the
            ' manual tab, because the barcode tab saves on its own. F11 closes, and the other
            ' function keys do nothing.
            Select Case e.KeyCode
                Case Keys.F1
                    TabC.SelectedIndex = 0
                    TId.Focus()
                Case Keys.F2
                    TabC.SelectedIndex = 1
                    TCodArt.Focus()
                Case Keys.F3
                Case Keys.F4
                Case Keys.F5
                Case Keys.F6
                Case Keys.F7
                Case Keys.F8
                Case Keys.F9
                Case Keys.F10
                    If TabC.SelectedIndex = 1 Then
                        BGrabar_Click(BGrabar, New System.EventArgs)
                    End If
                Case Keys.F11
                    BCerrar_Click(BCerrar, New System.EventArgs)
                Case Keys.F12
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Changes to either quantity, the unit option or the price all recompute the amount preview
    ''' through CalcImporte.
    ''' </summary>
    Private Sub TUd1_TextChanged(sender As Object, e As EventArgs) Handles TUd1.TextChanged
        CalcImporte()
    End Sub
    Private Sub TUd1_Enter(sender As Object, e As EventArgs) Handles TUd1.Enter
        TUd1.SelectAll()
    End Sub
    Private Sub TUd2_Enter(sender As Object, e As EventArgs) Handles TUd2.Enter
        TUd2.SelectAll()
    End Sub
    Private Sub TNombreArt_Enter(sender As Object, e As EventArgs) Handles TNombreArt.Enter
        TNombreArt.SelectAll()
    End Sub
    Private Sub TId_Enter(sender As Object, e As EventArgs) Handles TId.Enter
        TId.SelectAll()
    End Sub
    Private Sub TPrecio_Enter(sender As Object, e As EventArgs) Handles TPrecio.Enter
        Try
            If TPrecio.Text = "" Then
                ' A price is proposed only when the box is empty, so a typed price is never
                ' overwritten; the lookup uses the invoice-based calculation date and both
                ' quantities, and a zero result leaves the box empty.
                Dim Fec As String = _ST.Core.Empresa.Tarifas.DimeFechaCalculo(EsCompra, z_FechaFra, "")
                Dim Precio As Double = _ST.Core.Empresa.Tarifas.DimePrecio(EsCompra, Tarifa, TCodArt.Text, TUd1.Text.A_Double, TUd2.Text.A_Double, "", Fec, False, "", "", False, Nothing, 0)
                If Precio <> 0 Then
                    TPrecio.Text = Precio
                End If

            End If
            TPrecio.SelectAll()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TObserva_Enter(sender As Object, e As EventArgs) Handles TObserva.Enter
        TObserva.SelectAll()
    End Sub

    Private Sub TUd1_KeyDown(sender As Object, e As KeyEventArgs) Handles TUd1.KeyDown
        Try
            If e.KeyCode = Keys.Return Then
                TUd2.Focus()
                e.Handled = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TUd1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TUd1.KeyPress
        ' KeyPress_CorrigeComa is applied to every numeric box: both quantities and the price.
        __Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TUd2_KeyDown(sender As Object, e As KeyEventArgs) Handles TUd2.KeyDown
        If e.KeyCode = Keys.Return Then
            TPrecio.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TUd2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TUd2.KeyPress
        __Eventos.KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' Clears the per-line inputs but not the unit option or the VAT and surcharge labels, which
    ''' the next article lookup resets; returns False only when an exception is caught.
    ''' </summary>
    Private Function Vaciar() As Boolean
        Try
            TId.Text = ""
            TCodArt.Text = ""
            TNombreArt.Text = ""
            TUd1.Text = ""
            TUd2.Text = ""
            TPrecio.Text = ""
            LTipIva.Text = ""
            TObserva.Text = ""
            If TabC.SelectedIndex = 1 Then
                TCodArt.Focus()
            ElseIf TabC.SelectedIndex = 0 Then
                TId.Focus()
            End If

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Returns True only when NuevaLinea reports success; an invalid date, a failed write or a
    ''' caught exception all give False (the Boolean default), and NumLinea advances only on
    ''' success.
    ''' </summary>
    Private Function GrabarLinea() As Boolean
        Try
            If Not IsDate(z_FechaFra) Then
                MsgBox("Fecha de factura incorrecta")
                Return False
            End If

            Dim Tip As String = LTipIva.Text
            Dim UniDeT As Integer
            ' The unit option is mapped in reverse: OUd_0 (amount from TUd1) sends 1 and OUd_1
            ' (amount from TUd2) sends 0; if neither is checked, 0 is sent.
            If OUd_0.Checked Then UniDeT = 1 Else If OUd_1.Checked Then UniDeT = 0

            Dim Ud1 As Decimal = TUd1.Text.A_Decimal
            Dim Ud2 As Double = TUd2.Text.A_Double
            Dim NombreArt As String = TNombreArt.Text
            Dim Obser As String = TObserva.Text
            Dim Precio As Double = TPrecio.Text.A_Double
            ' The VAT and surcharge rates come from the labels filled by TCodArt_Leave, which are
            ' already zero when the regime carries no such tax; the VAT type comes from LTipIva
            ' and the account from LCuentaContable.
            If StrT.Doc.Fra.NuevaLinea(EsCompra, z_FechaFra, TablaCab, TablaLin, CodFactura, NumLinea, UniDeT, DelTercero, Ud1, Ud2, TCodArt.Text, NombreArt, Obser, Precio, Divisa, 0, 0, 0, 0, Tip, LIva.Text.A_Double, LRec.Text.A_Double, PorcIrpf, "", Date.MinValue, Date.MinValue, True, "", "", LCuentaContable.Text, False, "", "", "", "") Then
                SW.Util.DarMensaje("Grabado")
                NumLinea = NumLinea + 1
                Return True
            Else
                MsgBox("ERROR GRABANDO LINEA")
                Return False
            End If



        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Resolves the typed code against the article master; an unknown code leaves the name empty
    ''' and skips the rates and account, while a blocked article is rejected.
    ''' </summary>
    Private Sub TCodArt_Leave(sender As Object, e As EventArgs) Handles TCodArt.Leave
        Try
            LTipIva.Text = ""
            Dim IvaTemp As String
            Dim EAN As String = ""
            Dim Diametro As Integer
            Dim CodFabrica As String = ""
            Dim FBloqueo As Date
            Dim Comision As Double = 0
            Dim PVP As Double = 0
            Dim UDVenta As String = ""
            Dim Factor As String = ""
            Dim IdiomaDescL As String = ""
            Dim IdiomaDescD As String = ""

            Dim NomArti As String = _ST.Core.Empresa.Articulos.DimeNombreArti(TCodArt.Text, _CodTercero, DelTercero, Diametro, EAN, CodFabrica, "", Comision, FBloqueo, PVP, UDVenta, Factor, IdiomaDescL, IdiomaDescD)
            IvaTemp = _ST.Core.Empresa.Articulos.DimeTipoIva(EsCompra, TCodArt.Text)

            ' A block date counts only when its year is after 1900, so an unset date (year 1)
            ' passes; the code is cleared so that callers such as TId_KeyDown can detect the
            ' rejection.
            If FBloqueo.Year > 1900 Then
                MsgBox("El articulo " & TCodArt.Text & " está bloqueado")
                TCodArt.Text = ""
                Exit Sub
            End If

            TNombreArt.Text = NomArti
            ' Articles with Diametro 0 take their amount from the second quantity (OUd_1), all
            ' others from the first (OUd_0); the change also triggers CalcImporte.
            If Diametro = 0 Then
                OUd_1.Checked = True
            Else
                OUd_0.Checked = True
            End If

            If NomArti <> "" Then
                Dim ImpRecargo As Double
                Dim ImpIva As Double
                ' DimeTipos returns the VAT and surcharge rates for the article's VAT type under
                ' this regime at the invoice date.
                _ST.Core.Sistema.TiposOperacion.DimeTipos(z_FechaFra, z_RegIva, IvaTemp, ImpIva, ImpRecargo)
                LTipIva.Text = IvaTemp
                If _LlevaIva Then
                    LIva.Text = ImpIva
                Else
                    LIva.Text = "0"
                End If

                If _LlevaRec Then
                    LRec.Text = ImpRecargo
                Else
                    LRec.Text = "0"
                End If

                If TabC.SelectedIndex = 1 Then
                    TUd1.Focus()
                End If
                LCuentaContable.Text = ""
                Dim CCompras As String = ""
                Dim CVentas As String = ""
                Dim CPorte As String = ""
                Dim CCuotaRet As String = ""
                Dim IvaComp As String = ""
                Dim IvaVenta As String = ""
                Dim Retencion As String = ""
                'si no me han llamado al datos de la cuenta contable, lo hago ahora
                If _PrefijoTipoTercero = "" Then
                    _ST.Core.Empresa.TiposTercero.DimeCuentasProveedor(_TipoTercero, CCompras, CVentas, CPorte, CCuotaRet, IvaComp, IvaVenta, Retencion, _PrefijoTipoTercero)
                End If

                ' The account depends on the article, purchase or sale, credit note or not, and
                ' the third-party prefix.
                LCuentaContable.Text = StrT.Datos.Articulos.DimeCuentaContable(TCodArt.Text, EsCompra, _EsAbono, _PrefijoTipoTercero)


            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub _OUd_0_CheckedChanged(sender As Object, e As EventArgs) Handles OUd_0.CheckedChanged, OUd_1.CheckedChanged
        CalcImporte()
    End Sub
    ''' <summary>
    ''' Amount preview is the chosen quantity times the price; for example OUd_1 with TUd2 1.5 and
    ''' price 4 gives 6, formatted with FMTMoneda. A caught exception returns False and leaves the
    ''' label unchanged.
    ''' </summary>
    Private Function CalcImporte() As Boolean
        Try
            Dim Ud As Double
            If OUd_0.Checked Then
                Ud = TUd1.Text.A_Double
            ElseIf OUd_1.Checked Then
                Ud = TUd2.Text.A_Double
            End If
            Dim Precio As Double = TPrecio.Text.A_Double

            LImporte.Text = Format(Ud * Precio, FMTMoneda)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TCodArt_Enter(sender As Object, e As EventArgs) Handles TCodArt.Enter
        TCodArt.SelectAll()
    End Sub

    Private Sub TNombreArt_KeyDown(sender As Object, e As KeyEventArgs) Handles TNombreArt.KeyDown
        __Eventos.KeyDown_TabConEnter(e)
    End Sub

    Private Sub TCodArt_KeyDown(sender As Object, e As KeyEventArgs) Handles TCodArt.KeyDown
        __Eventos.KeyDown_TabConEnter(e)

    End Sub

    Private Sub TObserva_KeyDown(sender As Object, e As KeyEventArgs) Handles TObserva.KeyDown
        __Eventos.KeyDown_TabConEnter(e)
    End Sub
    Private Sub TPrecio_KeyDown(sender As Object, e As KeyEventArgs) Handles TPrecio.KeyDown
        __Eventos.KeyDown_TabConEnter(e)
    End Sub
    Private Sub TPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TPrecio.KeyPress
        __Eventos.KeyPress_CorrigeComa(e)
    End Sub
    Private Sub TUd2_TextChanged(sender As Object, e As EventArgs) Handles TUd2.TextChanged
        CalcImporte()
    End Sub

    Private Sub TPrecio_TextChanged(sender As Object, e As EventArgs) Handles TPrecio.TextChanged
        CalcImporte()
    End Sub

    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try
            ' Only Return acts; an empty box just moves focus to the next control.
            If e.KeyCode <> Keys.Return Then Exit Sub

            Dim Tx As String = TId.Text

            If Tx = "" Then
                __Eventos.KeyDown_TabConEnter(e)
                Exit Sub
            End If

            ' Accepts only 13-character codes whose last character matches the EAN check digit
            ' computed from the first 12.
            If Len(Tx) <> 13 Then
                SW.Util.DarMensaje("MAL LEIDO")
                Sonido(False)
                Exit Sub
            End If
            Dim Rev As String = SL.Datos.__CodigosBarras.__DigitoEan(Tx.Substring(0, 12), 0)
            If Tx.Substring(12) <> Rev Then
                SW.Util.DarMensaje("MAL LEIDO")
                Sonido(False)
                Exit Sub
            End If
            Dim CodArt As String
            Dim PtasD As Double
            ' Prefix 25 marks a weight code and 26 a price code; both carry the article code in
            ' characters 3 to 7 and a five-digit value in characters 8 to 12 (Mid is 1-based). For
            ' example, 25, 12345, 00150 plus the check digit gives article 12345 and weight
            ' 150/100 = 1.5 in TUd2.
            Select Case Tx.Substring(0, 2)
                Case "25"
                    Dim Peso As Double
                    CodArt = Mid(Tx, 3, 5)
                    TCodArt.Text = CodArt
                    TCodArt_Leave(TCodArt, New System.EventArgs)
                    ' Stops when the article lookup rejected the code, since a blocked article
                    ' clears TCodArt.
                    If TCodArt.Text = "" Then Exit Sub
                    Peso = Mid(Tx, 8, 5).A_Double / 100
                    TUd2.Text = Peso
                    OUd_1.Checked = True
                    TObserva.Text = "ID POR PESO"
                Case "26"
                    CodArt = Mid(Tx, 3, 5)
                    TCodArt.Text = CodArt
                    TCodArt_Leave(TCodArt, New System.EventArgs)
                    If TCodArt.Text = "" Then Exit Sub
                    ' The value is used as the price without scaling, and the quantity is fixed at
                    ' 1.
                    PtasD = Mid(Tx, 8, 5).A_Double
                    TUd1.Text = "1"
                    OUd_0.Checked = True
                    TObserva.Text = "ID POR PRECIO"
                Case Else
                    MsgBox("CODIGO NO RECONOCIDO")
                    Exit Sub
            End Select

            ' A price from the code overrides the box; otherwise the box's price is kept, and the
            ' user is prompted until a non-zero price is given.
            If Not PtasD = 0 Then
                TPrecio.Text = PtasD
            Else
                PtasD = TPrecio.Text.A_Double
            End If
            Do While PtasD = 0
                PtasD = InputBox("Precio del artículo '" & CodArt & "':")
                TPrecio.Text = PtasD
            Loop
            ' Repaints so the filled line is visible before saving; after a successful save, a
            ' short pause and the success beeps come before clearing.
            Refresh()
            If GrabarLinea() Then
                Refresh()
                SL.Sistema.Pausa(200)
                Sonido(True)
                Vaciar()
            End If
            Refresh()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            ' The own-articles filter applies only to the manual picker, so it is hidden on the
            ' barcode tab.
            If TabC.SelectedIndex = 0 Then
                ChSoloSusArticulos.Visible = False
            Else
                ChSoloSusArticulos.Visible = True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TCodArt_TextChanged(sender As Object, e As EventArgs) Handles TCodArt.TextChanged

    End Sub
End Class
End Namespace
