' Edits the properties of one barcode object stored as a row of ZI_OBJETOS, with a live
' BarCodeControl1 preview. The row is identified by the report condition from _informe together
' with _seccion and _objeto. On load, the combos are filled, RellenarPropiedades copies the row's
' columns into the controls, and the saved window position is restored. The change handlers keep
' the preview in step with the controls. Accept (button or F3) runs GrabarDatos, which writes
' every control back with a single UPDATE, and the form closes with OK only if that update
' succeeds.
Imports DevExpress.XtraPrinting.BarCode
Imports SW
Imports StrExtensiones

Public Class XF_CodigoBarras
    ''' <summary>
    ''' Report that supplies the database connection, the SQL helpers and the WHERE condition that
    ''' selects this report's rows.
    ''' </summary>
    Private _informe As __Informe
    ''' <summary>
    ''' Together with _objeto, these two values form the rest of the key of the edited row, and both
    ''' are appended as plain numbers in the SELECT and the UPDATE.
    ''' </summary>
    Private _seccion As Integer
    Private _objeto As Integer

    Sub New(ByVal informe_ As __Informe, ByVal seccion_ As Integer, ByVal objeto_ As Integer)
        InitializeComponent()
        _informe = informe_
        _seccion = seccion_
        _objeto = objeto_
    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        PulsarCancelar()
    End Sub

    ''' <summary>
    ''' The function returns False implicitly when an exception is shown, though the click handler
    ''' ignores the result.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function


    Private Sub BBI_Aceptar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        PulsarAceptar()
    End Sub

    ''' <summary>
    ''' If GrabarDatos returns False, DialogResult is not set and the form stays open so the user
    ''' can correct the values.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            If GrabarDatos() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The sample text only feeds the preview and is never written to the database; the stored
    ''' value comes from TValor.
    ''' </summary>
    Private Sub TValorEjemplo_EditValueChanged(sender As Object, e As EventArgs) Handles TValorEjemplo.EditValueChanged
        Try
            BarCodeControl1.Text = TValorEjemplo.Text
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The combos are filled before RellenarPropiedades, so the stored texts are assigned to lists
    ''' that already contain their entries.
    ''' </summary>
    Private Sub XF_CodigoBarras_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SW.Form.__Eventos.__KeyPress_CorrigeComa(TModulo)
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoVariable, {"N1", "+N1", "N2", "+N2"}, True)
            __CodigoBarras.__RellenaCombo(CoFormato)
            RellenarPropiedades()
            SW.Form.Posicion.Recuperar(Me, "_CB")
            ' The option is shown only when the section has a subsection, but GrabarDatos saves
            ' its checked state whether it is visible or not.
            ChImprDespSubseccion.Visible = _informe.HaySubseccion(_seccion)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The position is saved under the same "_CB" key that Load reads, so the next barcode dialog
    ''' opens where this one closed.
    ''' </summary>
    Private Sub XF_CodigoBarras_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            SW.Form.Posicion.Guardar(Me, "_CB")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub XF_CodigoBarras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Each control maps to one column of the same row that RellenarPropiedades reads. Two pairs
    ''' are easy to miss: ChCheckSum maps to AJUSTAR and ChVerTexto maps to MULTILINEA. The function
    ''' returns True only when EjecutarSql reports success; on an exception or a failed statement it
    ''' returns False.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Try
            Dim s As String
            Dim sSql As String
            '
            s = ""
            '
            sSql = "UPDATE ZI_OBJETOS SET "
            If ChAlineacionCentro.Checked Then
                s = "C"
            ElseIf ChAlineacionDerecha.Checked Then
                s = "D"
            Else
                s = "I"
            End If
            sSql &= "ALINEACION=" & _informe.db.SQL.PonComillas(s)
            sSql &= ",LONG_CM=" & _informe.db.SQL.A_Numero(TRatio.Text.A_Double)
            s = TValor.Text
            sSql &= ",VALOR=" & _informe.db.SQL.PonComillas(s)
            sSql &= ",FORMATO=" & _informe.db.SQL.PonComillas(CoFormato.Text)
            ' The module entry is stored multiplied by 1000 and rounded by CInt. For example, 0.25
            ' is stored as 250, and RellenarPropiedades divides by 1000 and shows "0.25".
            sSql &= ",GROSOR=" & _informe.db.SQL.A_Numero(CInt(TModulo.Text.A_Double * 1000))   'Es en micras
            sSql &= ",X1=" & _informe.db.SQL.A_Numero(TX1.Text.A_Double)
            sSql &= ",Y1=" & _informe.db.SQL.A_Numero(TY1.Text.A_Double)
            sSql &= ",X2=" & _informe.db.SQL.A_Numero(TX2.Text.A_Double)
            sSql &= ",Y2=" & _informe.db.SQL.A_Numero(TY2.Text.A_Double)
            sSql &= ",INC_Y_PANTALLA=" & _informe.db.SQL.A_Numero(TIncrementoY.Text.A_Double)
            ' The colours are taken from the button backgrounds, which BColorBarras_Click sets.
            ' This means the stored background is the colour picked, even when the preview shows
            ' white instead.
            sSql &= ",COLOR=" & _informe.db.SQL.A_Numero(BColorBarras.Appearance.BackColor.ToArgb)
            sSql &= ",COLOR_NEG=" & _informe.db.SQL.A_Numero(BColorFondo.Appearance.BackColor.ToArgb)
            ' Math.Abs stores 1 even if A_Integer returns -1 for True, as CInt(True) does in VB.
            ' False is stored as 0.
            sSql &= ",OMITIR_CERO=" & Format(Math.Abs(_informe.db.A_Integer(ChOmitirCero.Checked)))
            sSql &= ",DESP_SUBSECCION=" & Format(Math.Abs(_informe.db.A_Integer(ChImprDespSubseccion.Checked)))
            sSql &= ",COND_IMPR=" & _informe.db.SQL.PonComillas(TCondicionImpresion.Text)
            sSql &= ",AJUSTAR=" & Format(Math.Abs(_informe.db.A_Integer(ChCheckSum.Checked)))
            sSql &= ",COPIA=" & _informe.db.SQL.PonComillas(TCopia.Text)
            sSql &= ",MULTILINEA=" & Format(Math.Abs(_informe.db.A_Integer(ChVerTexto.Checked)))
            sSql &= ",SOLO_PRIMERA_LINEA=" & Format(Math.Abs(_informe.db.A_Integer(ChSoloPrimeraLinea.Checked)))
            ' The checkbox is visible only while ChSoloPrimeraLinea is checked, so in every other
            ' case the column is saved as 0 whatever the hidden box holds.
            Dim primeraLineaDeLaPagina As Boolean = False
            If ChPrimeraLineaDeLaPagina.Visible Then primeraLineaDeLaPagina = ChPrimeraLineaDeLaPagina.Checked
            sSql &= ",PRIMERA_LINEA_DE_LA_PAGINA=" & Format(Math.Abs(_informe.db.A_Integer(primeraLineaDeLaPagina)))
            sSql &= ",SOLO_ULTIMA_LINEA=" & Format(Math.Abs(_informe.db.A_Integer(ChSoloUltimaLinea.Checked)))
            ' This inner Try means a failure here only leaves GIRO out of the statement, and the
            ' rest of the update still runs.
            Try
                Dim giro As Integer
                If ChGiroCero.Checked Then
                    giro = 0
                ElseIf ChGiro90.Checked Then
                    giro = 90
                ElseIf ChGiro180.Checked Then
                    giro = 180
                ElseIf ChGiro270.Checked Then
                    giro = 270
                Else
                    giro = 0
                End If
                sSql &= ",GIRO=" & _informe.db.SQL.A_Numero(giro)
            Catch ex As Exception
            End Try
            sSql &= ",VARIABLE=" & _informe.db.SQL.PonComillas(CoVariable.Text)
            ' ORDEN is appended as an unquoted integer taken from TOrden.
            sSql &= ",ORDEN=" & TOrden.Text.A_Integer
            sSql &= " WHERE " & _informe.DimeCondicionInforme
            sSql &= " AND SECCION=" & _seccion
            sSql &= " AND OBJETO=" & _objeto
            '
            If _informe.db.EjecutarSql(sSql) Then Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' One handler serves both colour buttons and uses the sender to tell them apart. Cancelling
    ''' the dialog leaves the colours unchanged.
    ''' </summary>
    Private Sub BColorBarras_Click(sender As Object, e As EventArgs) Handles BColorBarras.Click, BColorFondo.Click
        Try
            Dim DiaColor As New ColorDialog
            If DiaColor.ShowDialog = DialogResult.OK Then
                Dim boton As DevExpress.XtraEditors.SimpleButton = DirectCast(sender, DevExpress.XtraEditors.SimpleButton)
                boton.Appearance.BackColor = DiaColor.Color

                If boton Is BColorBarras Then
                    BarCodeControl1.ForeColor = DiaColor.Color
                ElseIf boton Is BColorFondo Then
                    ' With a black background the preview draws on white. The button still keeps
                    ' black, so black is what gets saved.
                    If DiaColor.Color = Color.Black Then
                        BarCodeControl1.BackColor = Color.White
                    Else
                        BarCodeControl1.BackColor = DiaColor.Color
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The columns are read by position, so the order of the SELECT list must match the indexes
    ''' used below. If the query returns Nothing, the controls keep their designer values and the
    ''' function still returns True.
    ''' </summary>
    Private Function RellenarPropiedades() As Boolean
        Try
            Dim sSql As String
            Dim oValores() As Object
            Dim valor As Object
            Dim tipo As String
            Dim pOmitirCero As Boolean
            '
            sSql = "SELECT VALOR,ALINEACION,LONG_CM,ESTILO,FORMATO,GROSOR,COLOR,COLOR_NEG,OMITIR_CERO,TIPO,X1,Y1,X2,Y2,DESP_SUBSECCION"
            sSql &= ",COND_IMPR,AJUSTAR,COPIA,MULTILINEA,SOLO_PRIMERA_LINEA,SOLO_ULTIMA_LINEA,GIRO,VARIABLE,ORDEN,INC_Y_PANTALLA,NO_INCREMENTA_Y"
            sSql &= ",PRIMERA_LINEA_DE_LA_PAGINA"
            sSql &= " FROM ZI_OBJETOS WHERE " & _informe.DimeCondicionInforme & " AND SECCION=" & _seccion & " AND OBJETO=" & _objeto
            '
            oValores = _informe.db.DimeValorCampos(sSql)
            If Not oValores Is Nothing Then
                valor = oValores(0).ToString      'Valor, que se puede haber modificado o no, dependiendo del origen de datos
                TValor.Text = valor
                Select Case oValores(1).ToString
                    Case "C"
                        ChAlineacionCentro.Checked = True
                    Case "D"
                        ChAlineacionDerecha.Checked = True
                    Case Else
                        ChAlineacionIzquierda.Checked = True
                End Select
                TRatio.Text = oValores(2).ToString
                CoFormato.Text = oValores(4).ToString
                ' This reverses the multiplication by 1000 in GrabarDatos. For example, a stored
                ' 500 is shown as "0.5" with the "0.###" format.
                Dim pAuxiliar As Double = A_Integer_O(oValores(5)) / 1000            'Lo guardamos en micras
                TModulo.Text = Format(pAuxiliar, "0.###")
                '
                Dim pColor As Color = __Objeto.DimeColor(_informe.db.A_Integer(oValores(6)))
                BColorBarras.Appearance.BackColor = pColor
                BarCodeControl1.ForeColor = pColor
                pColor = __Objeto.DimeColor(_informe.db.A_Integer(oValores(7)))
                BColorFondo.Appearance.BackColor = pColor
                ' The colour is compared with FromArgb rather than Color.Black because .NET Color
                ' equality also compares the known-colour name, so a black built from an integer
                ' would not equal Color.Black.
                If pColor = Color.FromArgb(255, 0, 0, 0) Then pColor = Color.White
                BarCodeControl1.BackColor = pColor
                pOmitirCero = CBool(_informe.db.A_Integer(oValores(8)))
                ChOmitirCero.Checked = pOmitirCero
                tipo = oValores(9).ToString
                ' Only objects of type "B" are accepted; any other type shows a message and closes
                ' the form.
                Select Case tipo
                    Case "B" 'OK

                    Case Else
                        MsgBox("Tipo incorrecto")
                        Me.Close()
                End Select
                TX1.Text = oValores(10).ToString
                TY1.Text = oValores(11).ToString
                TX2.Text = oValores(12).ToString
                TY2.Text = oValores(13).ToString
                ChImprDespSubseccion.Checked = _informe.db.A_Integer(oValores(14))
                TCondicionImpresion.Text = oValores(15).ToString
                ChCheckSum.Checked = _informe.db.A_Integer(oValores(16))
                TCopia.Text = oValores(17).ToString
                ' 18 es multilinea 
                ChVerTexto.Checked = _informe.db.A_Integer(oValores(18))
                '
                ChSoloPrimeraLinea.Checked = _informe.db.A_Integer(oValores(19))
                ChSoloUltimaLinea.Checked = _informe.db.A_Integer(oValores(20))
                ' Only 90, 180 and 270 select a rotated button. Any other stored value, including
                ' 0 and null, selects no rotation, which matches what GrabarDatos writes when no
                ' rotation button is checked.
                Select Case A_Integer_O(oValores(21))
                    Case 90 : ChGiro90.Checked = True
                    Case 180 : ChGiro180.Checked = True
                    Case 270 : ChGiro270.Checked = True
                    Case Else : ChGiroCero.Checked = True
                End Select
                CoVariable.Text = oValores(22).ToString
                TOrden.Text = oValores(23).ToString
                Dim incremento As Double = _informe.db.A_Double(oValores(24))
                ' A zero increment is shown as an empty box rather than "0".
                If incremento = 0 Then
                    TIncrementoY.Text = ""
                Else
                    TIncrementoY.Text = Format(incremento)
                End If
                ' This is index 26, PRIMERA_LINEA_DE_LA_PAGINA, the last column in the SELECT.
                ChPrimeraLineaDeLaPagina.Checked = _informe.db.A_Boolean(oValores(26))
            End If
            '
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BBI_Variables_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Variables.ItemClick
        _informe.InfoVariables()
    End Sub


    ''' <summary>
    ''' The rotation buttons map to DevExpress orientations: 90 turns right, 180 turns upside down
    ''' and 270 turns left.
    ''' </summary>
    Private Sub ChGiro_CheckedChanged(sender As Object, e As EventArgs) Handles ChGiroCero.CheckedChanged, ChGiro270.CheckedChanged, ChGiro180.CheckedChanged, ChGiro90.CheckedChanged
        Try
            Dim chk As DevExpress.XtraEditors.CheckButton = DirectCast(sender, DevExpress.XtraEditors.CheckButton)
            If chk Is ChGiroCero Then
                BarCodeControl1.Orientation = BarCodeOrientation.Normal
            ElseIf chk Is ChGiro90 Then
                BarCodeControl1.Orientation = BarCodeOrientation.RotateRight
            ElseIf chk Is ChGiro180 Then
                BarCodeControl1.Orientation = BarCodeOrientation.UpsideDown
            ElseIf chk Is ChGiro270 Then
                BarCodeControl1.Orientation = BarCodeOrientation.RotateLeft
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The preview is resized whenever any of the four corner coordinates changes, including when
    ''' RellenarPropiedades fills them.
    ''' </summary>
    Private Sub TX1_EditValueChanged(sender As Object, e As EventArgs) Handles TY2.EditValueChanged, TX2.EditValueChanged, TY1.EditValueChanged, TX1.EditValueChanged
        Dimensionar()
    End Sub


    ''' <summary>
    ''' The coordinates are in centimetres. For example, X1=2 and X2=7 give 5 cm, which becomes 50
    ''' mm and is then converted to pixels for the control's width; the height is worked out the
    ''' same way from the Y values.
    ''' </summary>
    Private Function Dimensionar() As Boolean
        Try
            Dim anchoCM As Double = TX2.Text.A_Double - TX1.Text.A_Double
            Dim altoCM As Double = TY2.Text.A_Double - TY1.Text.A_Double
            Dim mmAncho As Double = anchoCM * 10    'Centímetros a milímetros
            Dim mmAlto As Double = altoCM * 10      'Centímetros a milímetros
            Dim pxAncho As Single = DevExpress.XtraPrinting.GraphicsUnitConverter.Convert(CSng(mmAncho), Drawing.GraphicsUnit.Millimeter, Drawing.GraphicsUnit.Pixel)
            Dim pxAlto As Single = DevExpress.XtraPrinting.GraphicsUnitConverter.Convert(CSng(mmAlto), Drawing.GraphicsUnit.Millimeter, Drawing.GraphicsUnit.Pixel)
            BarCodeControl1.Width = CInt(pxAncho)
            BarCodeControl1.Height = CInt(pxAlto)
            BarCodeControl1.Invalidate()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The symbology is rebuilt whenever the format, the checksum option or the ratio changes. The
    ''' ratio box is shown only for formats that have a wide/narrow ratio, and for other formats the
    ''' ratio passed stays at 0.
    ''' </summary>
    Private Sub CoFormato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoFormato.SelectedIndexChanged, ChCheckSum.CheckedChanged, TRatio.TextChanged
        Dim ratio As Single
        Try
            If __CodigoBarras.__TieneWideNarrowRatio(CoFormato.Text) Then
                TRatio.Visible = True
                LRatio.Visible = True
                ratio = CSng(TRatio.Text.A_Double)
            Else
                TRatio.Visible = False
                LRatio.Visible = False
            End If
            BarCodeControl1.Symbology = __CodigoBarras.__Generador(CoFormato.Text, ChCheckSum.Checked, ratio)
            BarCodeControl1.Invalidate()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TModulo_EditValueChanged(sender As Object, e As EventArgs) Handles TModulo.EditValueChanged
        Try
            Dim pixels As Double = TModulo.Text.A_Double
            ' Zero, negative or unreadable entries make the preview use a module of 2. Only the
            ' preview uses this fallback; GrabarDatos still saves the entered value.
            If pixels <= 0 Then pixels = 2
            BarCodeControl1.Module = pixels
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ChVerTexto_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerTexto.CheckedChanged
        BarCodeControl1.ShowText = ChVerTexto.Checked
    End Sub

    Private Sub ChAlineacionIzquierda_CheckedChanged(sender As Object, e As EventArgs) Handles ChAlineacionIzquierda.CheckedChanged, ChAlineacionCentro.CheckedChanged, ChAlineacionDerecha.CheckedChanged
        Try
            If ChAlineacionCentro.Checked Then
                BarCodeControl1.HorizontalAlignment = DevExpress.Utils.HorzAlignment.Center
            ElseIf ChAlineacionDerecha.Checked Then
                BarCodeControl1.HorizontalAlignment = DevExpress.Utils.HorzAlignment.Far
            Else
                BarCodeControl1.HorizontalAlignment = DevExpress.Utils.HorzAlignment.Near
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChSoloPrimeraLinea_CheckedChanged(sender As Object, e As EventArgs) Handles ChSoloPrimeraLinea.CheckedChanged
        ' The "first line of the page" option only applies together with "first line only", which
        ' is why GrabarDatos saves it only while it is visible.
        ChPrimeraLineaDeLaPagina.Visible = ChSoloPrimeraLinea.Checked
    End Sub
End Class
