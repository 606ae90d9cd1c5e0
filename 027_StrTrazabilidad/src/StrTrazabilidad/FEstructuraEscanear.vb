' Records goods received against a purchase order by reading one or more supplier barcodes,
' cutting each into traceability fields according to a configured structure, and saving a received
' element once every code of the structure has been read. Load finds the order's supplier and
' fills the structure combo. Picking a structure reads how many codes it needs. Each Enter in TId
' sends the scan to InterpretarCodigo, which counts it, keeps the raw text and fills labels. When
' the count reaches the total, GrabarRegistro prompts for missing data, saves the element, links
' the raw barcodes to it and adds the goods to the order line. z_CodPedidoCompra must be set
' before the form loads, and the label texts carry the parsed data between these steps.
Imports CalriRia
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FEstructuraEscanear
    ''' <summary>
    ''' Purchase order code, read in Load to find the supplier and passed to every order and element
    ''' call in GrabarRegistro.
    ''' </summary>
    Public z_CodPedidoCompra As String

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub CoEstructura_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEstructura.SelectedIndexChanged
        Try

            ' TId is enabled only when Load found the order, so no structure total is read for an
            ' unknown document.
            If TId.Enabled And CoEstructura.Text <> "" Then
                _Estructura = CoEstructura.Text
                ' The value kept in _Estructura is the key later used to fetch the field layout of
                ' each code in InterpretarCodigo and is saved with the barcode link.
                _Estructura = SL.Datos.VCad(_Estructura)
                Dim SQL As String = "SELECT N_CODIGOS FROM TB_ESTR_CODIGO" &
                                     " WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(_Estructura)
                ' N_CODIGOS becomes the total that InterpretarCodigo compares its counter against;
                ' when nothing comes back, the previous total stays shown and focus does not move.
                Dim CamposValor() As Object = _Sesion.Db.DimeValorCampos(SQL)
                If Not CamposValor Is Nothing Then
                    LNumeroCodigosTotal.Text = CamposValor(0).ToString
                    TId.Focus()
                    TId.SelectAll()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FEstructuraEscanear_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim SQL As String
        Dim CodTercero As String
        Try
            ' An order with no third party disables both the combo and the scan box, which blocks
            ' every other path in the form.
            CodTercero = StrT.Doc.AlbC.DimeValorCampo(z_CodPedidoCompra, "COD_TERCERO")
            If CodTercero <> "" Then
                LProveedor.Text = CodTercero
                ' Offers the structures tied to this supplier plus generic ones with no supplier,
                ' sorted by name.
                SQL = "SELECT * FROM TB_ESTR_CODIGO" &
                      " WHERE (COD_PROVEEDOR=" & _Sesion.Db.SQL.PonComillas(CodTercero) &
                      " OR COD_PROVEEDOR IS NULL)" &
                      " ORDER BY ESTRUCTURA"
                _Sesion.Db.Combo_Rellenar(SQL, CoEstructura, 12, True)
                TId.Enabled = True
            Else
                LInfo.Text = "DOCUMENTO NO ENCONTRADO"
                CoEstructura.Enabled = False
                TId.Enabled = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a date fragment cut from a barcode into slash-separated text, for example "240315"
    ''' with "YYMMDD" gives "15/03/24" and "15032024" with "DDMMYYYY" gives "15/03/2024"; a fragment
    ''' of the wrong length or an unknown non-date value falls through to an empty result.
    ''' </summary>
    Private Function DimeFechaCodigo(Valor As String,
                                     Formato As String) As String
        Dim FechaTexto As String
        Try
            If Valor = "" Then
                DimeFechaCodigo = ""
                Exit Function
            End If
            Select Case Formato
                ' With no format, the fragment is kept as is only if it already reads as a date.
                Case ""
                    If IsDate(Valor) Then
                        DimeFechaCodigo = Valor
                        Exit Function
                    End If
                Case "YYMMDD", "yyMMdd"
                    If Len(Valor) = 6 Then
                        FechaTexto = Mid(Valor, 5, 2) & "/" & Mid(Valor, 3, 2) & "/" & Mid(Valor, 1, 2)
                        DimeFechaCodigo = FechaTexto
                        Exit Function
                    End If
                Case "DDMMYY", "ddMMyy"
                    If Len(Valor) = 6 Then
                        FechaTexto = Mid(Valor, 1, 2) & "/" & Mid(Valor, 3, 2) & "/" & Mid(Valor, 5, 2)
                        DimeFechaCodigo = FechaTexto
                        Exit Function
                    End If
                Case "MMDDYY", "MMddyy"
                    If Len(Valor) = 6 Then
                        FechaTexto = Mid(Valor, 3, 2) & "/" & Mid(Valor, 1, 2) & "/" & Mid(Valor, 5, 2)
                        DimeFechaCodigo = FechaTexto
                        Exit Function
                    End If
                Case "YYYYMMDD", "yyyyMMdd"
                    If Len(Valor) = 8 Then
                        FechaTexto = Mid(Valor, 7, 2) & "/" & Mid(Valor, 5, 2) & "/" & Mid(Valor, 1, 4)
                        DimeFechaCodigo = FechaTexto
                        Exit Function
                    End If
                Case "DDMMYYYY", "ddMMyyyy"
                    If Len(Valor) = 8 Then
                        FechaTexto = Mid(Valor, 1, 2) & "/" & Mid(Valor, 3, 2) & "/" & Mid(Valor, 5, 4)
                        DimeFechaCodigo = FechaTexto
                        Exit Function
                    End If
                Case "MMDDYYYY", "MMddyyyy"
                    If Len(Valor) = 8 Then
                        FechaTexto = Mid(Valor, 3, 2) & "/" & Mid(Valor, 1, 2) & "/" & Mid(Valor, 5, 4)
                        DimeFechaCodigo = FechaTexto
                        Exit Function
                    End If
                ' Any other format string is used as an output pattern, applied to the fragment
                ' after it is parsed as a date.
                Case Else
                    If IsDate(Valor) Then
                        DimeFechaCodigo = Format(CDate(Valor), Formato)
                        Exit Function
                    End If
            End Select
            DimeFechaCodigo = ""
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            DimeFechaCodigo = ""
        End Try
    End Function

    ''' <summary>
    ''' State shared between the handlers for the item being scanned: the chosen structure and the
    ''' raw text of the first three codes; GrabarRegistro clears the barcodes after each save, and a
    ''' fourth or later code is parsed but not kept.
    ''' </summary>
    Dim _Estructura As String
    Dim _Barras1 As String
    Dim _Barras2 As String
    Dim _Barras3 As String

    Private Function InterpretarCodigo(ByRef CodigoBarras As String) As Boolean

        Try
            ' The label text itself is the counter of codes read for the current item, and its new
            ' value picks which layout rows apply below.
            LNumeroCodigo.Text = Format(Extensiones.A_Integer(LNumeroCodigo.Text) + 1)

            Select Case LNumeroCodigo.Text
                Case "1"
                    _Barras1 = CodigoBarras
                Case "2"
                    _Barras2 = CodigoBarras
                Case "3"
                    _Barras3 = CodigoBarras
            End Select

            Dim SQL As String
            SQL = "SELECT CARACTER_INI,CARACTER_FIN,CAMPO,EQUIVALENCIA,FORMATO,COEFICIENTE "
            SQL += " FROM TB_ESTR_CODIGO_LIN "
            SQL += " WHERE ESTRUCTURA=" & _Sesion.Db.SQL.PonComillas(_Estructura)
            ' N_CODIGO selects the rows for this code's position in the structure; ordering by
            ' LINEA means a later row for the same field overwrites an earlier one.
            SQL += " AND N_CODIGO=" & LNumeroCodigo.Text
            SQL += " ORDER BY LINEA"

            Dim DT As DataTable = _Sesion.Db.DataTable(SQL)
            If DT Is Nothing Then
            Else
                If DT.Rows.Count = 0 Then
                Else
                    Dim ItemValor As String
                    Dim opDataRow As DataRow
                    Dim Coeficiente As Double

                    Dim C0 As Integer
                    Dim C1 As Integer
                    Dim Campo As String
                    Dim Equivalencia As String
                    Dim Formato As String

                    For Each opDataRow In DT.Rows
                        C0 = _Sesion.Db.A_Integer(opDataRow.Item(0))
                        C1 = _Sesion.Db.A_Integer(opDataRow.Item(1))
                        Campo = opDataRow.Item(2).ToString
                        Equivalencia = opDataRow.Item(3).ToString
                        Formato = opDataRow.Item(4).ToString
                        Coeficiente = _Sesion.Db.A_Double(opDataRow.Item(5))
                        ItemValor = ""
                        ' Positions are 1-based and inclusive: C0=3, C1=8 takes six characters, 3
                        ' through 8. A code shorter than C1 or a row with C1 not greater than C0
                        ' gives no value, so that row is skipped.
                        If Len(CodigoBarras) >= C1 And C0 > 0 And C1 > 0 And C1 > C0 Then ItemValor = Mid(CodigoBarras, C0, (C1 - C0 + 1))
                        If ItemValor <> "" Then
                            ' Each field name maps to one label; most values first go through
                            ' DimeEquivalencia with the row's equivalence name, while dates go
                            ' through DimeFechaCodigo with the row's format.
                            Select Case Campo
                                Case "ARTICULO"
                                    LCodArticulo.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case "FECHA_PROD"
                                    LFechaProd.Text = DimeFechaCodigo(ItemValor, Formato)
                                Case "FECHA_MAT"
                                    LFechaMatanza.Text = DimeFechaCodigo(ItemValor, Formato)
                                Case "NUM_MAT"
                                    LOrdenMatanza.Text = ItemValor
                                Case "NRS_MAT"
                                    LNRSMatadero.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case "PAIS_ORI"
                                    LPaisOri.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case "PAIS_CRI"
                                    LPaisCri.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case "PAIS_MAT"
                                    LPaisMat.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case "PAIS_DES"
                                    LPaisDes.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case "NRS_DES"
                                    LNrsDespiece.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case "FECHA_CAD"
                                    LFechaCad.Text = DimeFechaCodigo(ItemValor, Formato)
                                Case "FECHA_PREF"
                                    LFechaPref.Text = DimeFechaCodigo(ItemValor, Formato)
                                Case "NETO"
                                    ' Weight is divided by the coefficient unless it is zero, for
                                    ' example "012500" with coefficient 1000 gives 12.5, shown as
                                    ' "12.50" with format "0.00".
                                    Dim Peso As Double = Extensiones.A_Double(ItemValor)
                                    If Coeficiente <> 0 Then Peso = Peso / Coeficiente
                                    If Formato <> "" Then
                                        LPesoNeto.Text = Format(Peso, Formato)
                                    Else
                                        LPesoNeto.Text = Peso.ToString
                                    End If
                                Case "BULTOS"
                                    LBultos.Text = ItemValor
                                Case "LOTE"
                                    LLote.Text = StrT.Datos.Equivalencias.DimeEquivalencia(Equivalencia, ItemValor)
                                Case Else
                                    MsgBox("CAMPO INCORRECTO " & Campo)

                            End Select
                        End If
                    Next
                End If
            End If
            ' The item is saved only when the counter equals the structure's total, so a two-code
            ' structure saves on the second scan.
            If Extensiones.A_Integer(LNumeroCodigo.Text) = Extensiones.A_Integer(LNumeroCodigosTotal.Text) Then
                GrabarRegistro()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        Finally
            ' Runs after success or error, emptying the scan box and refocusing it for the next
            ' code; errors while doing so are swallowed.
            Try
                TId.Text = ""
                TId.Focus()
                TId.SelectAll()
            Catch ex As Exception
            End Try

        End Try

    End Function

    ''' <summary>
    ''' Saves the item built from the labels, asking the user for anything required that is missing,
    ''' then resets the per-item counter and data in Finally whether or not the save worked.
    ''' </summary>
    Private Function GrabarRegistro() As Boolean
        Dim ErrorAl As String
        Dim CodArticulo As String
        Dim Nombreart As String
        Dim PesoNeto As Double
        Dim Porcentaje As Double
        Dim PRecio As Double
        Dim Divisa As String
        Dim Albaran As String
        Dim Fcad As Date
        Dim FPref As Date
        Try
            CodArticulo = LCodArticulo.Text
            Nombreart = ""
            ' Repeats until the article code has a name; an empty answer from the prompt simply
            ' asks again.
            While Nombreart = ""
                Nombreart = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                If Nombreart = "" Then
                    CodArticulo = InputBox("Cod. artículo:")
                End If
            End While

            Albaran = ""
            Divisa = ""
            Dim ValorAux As String = ""
            ErrorAl = ""
            ' Albaran, Porcentaje and PRecio are not assigned anywhere else in this method before
            ' they are passed to the element and order line calls below.
            StrT.Doc.AlbC.DimePrecioDivisa(z_CodPedidoCompra, CodArticulo, False, Divisa, PRecio, Porcentaje, PesoNeto, Albaran, ValorAux, ErrorAl, False)

            ' One package is assumed when no barcode gave a count.
            If LBultos.Text = "" Then
                LBultos.Text = "1"
            End If
            ' When a label is not a date, the Date variable keeps its default value, and that
            ' default is what gets formatted into the element below.
            If IsDate(LFechaCad.Text) Then Fcad = DateValue(LFechaCad.Text)
            If IsDate(LFechaPref.Text) Then FPref = DateValue(LFechaPref.Text)

            ' Production date and a non-zero net weight are mandatory, so these loops keep
            ' prompting until valid input is given.
            While Not IsDate(LFechaProd.Text)
                LFechaProd.Text = InputBox("Fecha producción:")
            End While
            While Extensiones.A_Double(LPesoNeto.Text) = 0
                LPesoNeto.Text = InputBox("PESO NETO")
            End While
            Dim Ele As New Elemento()
            Dim Peso As Decimal = Extensiones.A_Decimal(LPesoNeto.Text)
            Dim Bultos As Integer = Extensiones.A_Integer(LBultos.Text)
            ' Builds the logistics data as a reception of this article with the net weight and
            ' package count.
            Dim Logi As CalriRia.__Logistica = CalriRia.__Logistica.__NuevaLogistica(_ST.Core, CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen.Recepcion,
                                                                           CodArticulo, 0, Peso, Bultos)

            ' The lot label is passed in two positions here and again in the traceability call.
            Ele.AsignarDatosBasicos(Logi, "", "Recepcion", "Almacen", _ST.Core.Fecha, _ST.Core.Fecha, z_CodPedidoCompra, "", LLote.Text,
                                    "", "", 0, 0, "", LLote.Text, "", "",
                                    False)
            Ele.AsignarDatosCompra(_ST.Core.Fecha, Albaran, z_CodPedidoCompra,
                                   0, Porcentaje, "", "")
            Ele.AsignarDatosTrazabilidad_(LPaisOri.Text, LPaisCri.Text, LPaisMat.Text, LNRSMatadero.Text, "", "", LLote.Text, LLote.Text,
                                          LFechaMatanza.Text, Extensiones.A_Integer(LOrdenMatanza.Text), "", "",
                                          "", "", "")
            Ele.FechaDespiece = LFechaProd.Text
            ' Format "d" writes the short date pattern of the current culture.
            Ele.FechaCaducidad = Format(Fcad, "d")
            Ele.FechaPreferente = Format(FPref, "d")

            ' An empty id means the element was not saved, so neither the barcode link nor the
            ' order line is written.
            Dim IdElemento As String = Ele.GrabarNuevo("", "ELEM_RECEPCION")
            If IdElemento <> "" Then
                LCont.Text = Format(Extensiones.A_Integer(LCont.Text) + 1)
                Dim SQL As String
                ' Builds tab-separated name and value pairs, one pair per column of the link row.
                SQL = "ID" & vbTab & _Sesion.Db.SQL.PonComillas(IdElemento)
                SQL = SQL & vbTab & "ESTRUCTURA" & vbTab & _Sesion.Db.SQL.PonComillas(_Estructura)
                SQL = SQL & vbTab & "BARRAS_PROV1" & vbTab & _Sesion.Db.SQL.PonComillas(_Barras1)
                SQL = SQL & vbTab & "BARRAS_PROV2" & vbTab & _Sesion.Db.SQL.PonComillas(_Barras2)
                SQL = SQL & vbTab & "BARRAS_PROV3" & vbTab & _Sesion.Db.SQL.PonComillas(_Barras3)
                ErrorAl = ""
                ' A failed link row only shows a message; the order line is still updated below.
                If _Sesion.Db.NuevoRegistro("TB_PES_COD_PROVE", SQL, False, ErrorAl) Then
                    SW.Util.DarMensaje("OK")
                Else
                    MsgBox("Error grabando registro")
                End If
                Dim UdsTotales As Double = 0
                Dim TotalImporte As Double = 0
                Dim BultosTotales As Double = 0
                ' Looks up the order line for this article, which IncrementarLinea then increases
                ' by the scanned weight and packages.
                Dim Linea As Integer = StrT.Doc.AlbC.DimeLinea(z_CodPedidoCompra, CodArticulo, UdsTotales, TotalImporte, BultosTotales, False, "")
                Dim BultosLinea As Decimal = New Decimal(Extensiones.A_Integer(LBultos.Text))
                Dim LineaAux As Integer = 0
                If Not StrT.Doc.AlbC.IncrementarLinea(z_CodPedidoCompra, Linea, CodArticulo, Extensiones.A_Double(LPesoNeto.Text),
                                                      Nombreart, BultosLinea, IdElemento,
                                                      LineaAux, PRecio, False, "") Then MsgBox("No se completo el pedido de compra. Avise al encargado")

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        Finally
            ' Clearing the counter starts the next scan again at code 1; article, dates, countries
            ' and lot labels are not cleared, so they carry into the next item unless a new code
            ' overwrites them.
            _Barras1 = ""
            _Barras2 = ""
            _Barras3 = ""
            LNumeroCodigo.Text = ""
            LPesoNeto.Text = ""
            LBultos.Text = ""

        End Try
    End Function

    ''' <summary>
    ''' Lets the user type the article by hand; GrabarRegistro still checks it and re-prompts if it
    ''' has no name.
    ''' </summary>
    Private Sub LCodArticulo_Click(sender As Object, e As EventArgs) Handles LCodArticulo.Click
        LCodArticulo.Text = InputBox("Cod artículo:")

    End Sub

    ''' <summary>
    ''' A typed value that is not a date is caught by the prompt loop in GrabarRegistro.
    ''' </summary>
    Private Sub LFechaProd_Click(sender As Object, e As EventArgs) Handles LFechaProd.Click
        LFechaProd.Text = InputBox("FECHA:")
    End Sub

    Private Sub LLote_Click(sender As Object, e As EventArgs) Handles LLote.Click
        LLote.Text = InputBox("LOTE:")
    End Sub

    Private Sub LNrsDespiece_Click(sender As Object, e As EventArgs) Handles LNrsDespiece.Click
        LNrsDespiece.Text = InputBox("NRS DESPIECE:")
    End Sub

    Private Sub LNRSMatadero_Click(sender As Object, e As EventArgs) Handles LNRSMatadero.Click
        LNRSMatadero.Text = InputBox("NRS MATADERO:")
    End Sub

    Private Sub LPaisCri_Click(sender As Object, e As EventArgs) Handles LPaisCri.Click
        LPaisCri.Text = InputBox("PAIS CRIANZA:")
    End Sub

    Private Sub LPaisDes_Click(sender As Object, e As EventArgs) Handles LPaisDes.Click
        LPaisDes.Text = InputBox("PAIS DESPIECE:")
    End Sub

    Private Sub LPaisMat_Click(sender As Object, e As EventArgs) Handles LPaisMat.Click
        LPaisMat.Text = InputBox("PAIS MATANZA:")
    End Sub

    Private Sub LPaisOri_Click(sender As Object, e As EventArgs) Handles LPaisOri.Click
        LPaisOri.Text = InputBox("PAIS ORIGEN:")
    End Sub

    Private Sub TId_Enter(sender As Object, e As EventArgs) Handles TId.Enter
        TId.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter with text sends the scan; the extra parentheses pass a copy, so the ByRef parameter
    ''' cannot change the box's text, and any error is discarded.
    ''' </summary>
    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    If TId.Text = "" Then
                    Else
                        InterpretarCodigo((TId.Text))
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TId_TextChanged(sender As Object, e As EventArgs) Handles TId.TextChanged

    End Sub

End Class
End Namespace
