' Filters, lists and totals the rows of the current slaughter table shown in the form's grid, and
' marks selected rows as maquila or not. DimeFiltro turns the filter text boxes and option buttons
' into a WHERE condition without its keyword. RellenaLV takes its SQL either from SqlDefecto or
' from a stored listing whose placeholders CorrigeSqlListado fills in, then loads it into _StrGrid
' and calls RellenaTotales. RellenaLV must run first, because it picks _TablaMat and rebuilds
' _StrGrid when the type changes, and the other handlers use both. _UltimoFiltro is shared state:
' each SqlDefecto call, including the one inside RellenaTotales, overwrites it.
Imports System.Windows.Forms

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports SW.Util
Imports SW.Form.Control
Imports StrTrazabilidad
Imports CalriRia
Imports StrExtensiones



Namespace StrTrazabilidad
Partial Public Class FMatanzaPorcino
    Inherits System.Windows.Forms.Form

    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox


    Public WithEvents LInfo As Label
    Public WithEvents TPedidoVenta As TextBox
    Public WithEvents TCodArticulo As TextBox
    Public WithEvents TCentro As TextBox
    Public WithEvents LNSO As Label
    Public WithEvents LImporte As Label
    Public WithEvents LKGs As Label
    Public WithEvents LUds As Label
    Public WithEvents TFechaTransfFin As TextBox
    Public WithEvents TFechaTransfIni As TextBox
    Public WithEvents LGenericosPeso As Label
    Public WithEvents LGenericosNumero As Label
    Public WithEvents TTipoMat As TextBox

#Region "Libreria"
    ''' <summary>
    ''' Takes the article code from the "CodArtDecomiso" configuration parameter. When that is
    ''' empty, it keeps prompting, and the loop only ends once the typed code has a non-empty
    ''' article name. RespNombreArticulo is only filled when the code was typed, not when it came
    ''' from configuration. Returns "" after showing an error.
    ''' </summary>
    Private Function DimeArticuloDecomiso(Optional ByRef RespNombreArticulo As String = "") As String
        Try

            Dim Art As String
            Art = _ST.Core.ParametroConfiguracion("CodArtDecomiso")

            While Art = ""
                If SW.Util.StrInputBox("Código del artículo de decomisos:", Art, False, False, "", False, False, False, False, True) Then
                    RespNombreArticulo = _ST.Core.Empresa.Articulos.DimeNombre(Art)
                    If RespNombreArticulo = "" Then
                        MsgBox("Artículo incorrecto")
                        Art = ""
                    End If
                End If
            End While

            Return Art


        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Reads the third party's retention percentage first. Only when that row exists does it look
    ''' up the article's VAT type and the third party's VAT regime, and DimeTipos turns them into
    ''' the rate for Fecha plus the surcharge. With no row it returns 0 and leaves the ByRef outputs
    ''' as passed. After an error the function ends with the Double default of 0.
    ''' </summary>
    Private Function DimeIVA(Fecha As Date, CodTercero As String, CodArticulo As String, Optional ByRef PorcRetencion As Double = 0, Optional ByRef TipIva As String = "", Optional ByRef RegIva As String = "", Optional ByRef PorcRecargo As Double = 0) As Double
        Try
            Dim W As Cursor
            W = Cursor.Current

            Dim PIva As Double = 0

            Cursor.Current = Cursors.WaitCursor
            Dim ssql As String
            ssql = "SELECT PORC_RETENCION "


            ssql = ssql & " FROM " & _ST.Core.Empresa.TablaTerceros
            ' Single quotes are doubled so a code such as AB'C stays inside the SQL literal.
            ssql = ssql & " WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "'"

            Dim DatosTercero() As Object
            DatosTercero = _Sesion.Db.DimeValorCampos(ssql)

            If Not DatosTercero Is Nothing Then
                PorcRetencion = _Sesion.Db.A_Double(DatosTercero(0))
                TipIva = _ST.Core.Empresa.Articulos.DimeTipoIva(True, CodArticulo)
                RegIva = _ST.Core.Empresa.Terceros.DimeRegIva(True, CodTercero)
                _ST.Core.Sistema.TiposOperacion.DimeTipos(Fecha, RegIva, TipIva, PIva, PorcRecargo)
            End If

            Return PIva
        Catch ex As Exception
            SW.Util.MostrarError(ex)

        End Try
    End Function
#End Region

#Region "Filtro"
    ''' <summary>
    ''' Offers the distinct partidas of the one third party typed, limited to the form's date range.
    ''' An empty choice leaves TPartida as it was.
    ''' </summary>
    Private Sub BPartida_Click(sender As Object, e As EventArgs) Handles BPartida.Click

        Try
            If TCodTercero.Text <> "" Then
                Dim ssql As String
                ssql = "SELECT DISTINCT PARTIDA FROM " & _TablaMat & " WHERE COD_TERCERO='" & Replace(TCodTercero.Text, "'", "''") & "'"
                ssql = ssql & _Sesion.Db.SQL.CondicionFechas("FECHA", _TFecha_0.Text, _TFecha_1.Text)
                Dim DatoSel As String
                DatoSel = _Sesion.Db.WPantalla_SeleccionarUnDato(ssql, "Seleccione partida", "")
                If DatoSel <> "" Then TPartida.Text = DatoSel
            Else
                MsgBox("Escriba antes el código del tercero")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BPartida_Enter(sender As Object, e As EventArgs) Handles BPartida.Enter
        Try
            TPartida.SelectAll()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A ";" in TCodTercero means several third parties, since DimeFiltro splits that field on ";".
    ''' A partida only makes sense for a single third party, so it is cleared.
    ''' </summary>
    Private Sub BPartida_Leave(sender As Object, e As EventArgs) Handles BPartida.Leave
        Dim I As Integer
        Try
            I = InStr(TCodTercero.Text, ";")
            If I <> 0 Then
                If TPartida.Text <> "" Then
                    MsgBox("La opción de seleccionar partida sólo se puede usar cuando hay un solo tercero.")
                    TPartida.Text = ""
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The marking routines locate rows by an "ID" key column. The first grid column must therefore
    ''' be the id, compared case-insensitively and then renamed to exactly "ID". Returns Nothing
    ''' when nothing is selected or the first column is something else.
    ''' </summary>
    Private Function Seleccion() As DataTable
        Try
            Dim DtSel As DataTable = _StrGrid.Seleccion

            If Not DtSel Is Nothing Then
                Dim NombreCol As String
                NombreCol = DtSel.Columns(0).ColumnName.ToUpper

                If NombreCol <> "ID" Then
                    MsgBox("La primera columna debería ser el ID")
                    Return Nothing
                Else
                    DtSel.Columns(0).ColumnName = "ID"
                    Return DtSel
                End If
            End If


            Return DtSel
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes "0" to CH_ES_MAQUILA for each selected ID in _TablaMat and reports progress in LInfo.
    ''' It runs only when PuedoCambiarSeleccion allows it.
    ''' </summary>
    Private Sub MeMaquilaDesmarcar_Click(sender As Object, e As EventArgs) Handles MeMaquilaDesmarcar.Click
        If PuedoCambiarSeleccion() Then
            StrT.Datos.CambiarSeleccion(Seleccion, _TablaMat, "CH_ES_MAQUILA", "Desmarcar como maquila", True, "0", "", "ID", LInfo)
        End If
    End Sub

    ''' <summary>
    ''' Same as unmarking, but writes "1".
    ''' </summary>
    Private Sub MeMaquilaMarcar_Click(sender As Object, e As EventArgs) Handles MeMaquilaMarcar.Click
        If PuedoCambiarSeleccion() Then
            StrT.Datos.CambiarSeleccion(Seleccion, _TablaMat, "CH_ES_MAQUILA", "Marcar como maquila", True, "1", "", "ID", LInfo)
        End If
    End Sub

    ''' <summary>
    ''' Fills TCentro from TB_MAQ_PARTIDAS for the current third party and partida, only when
    ''' DimeTerceroPartidaActual succeeds. COD_CENTRO is placed as the first column, and an empty
    ''' result leaves the box unchanged.
    ''' </summary>
    Private Sub TCentro_DoubleClick(sender As Object, e As EventArgs) Handles TCentro.DoubleClick
        Try
            Dim ElxKey As String = ""
            Dim Partida As String = ""
            Dim CodTercero As String = ""

            If DimeTerceroPartidaActual(CodTercero, Partida, ElxKey) Then
                Dim CodCentro As String = _Sesion.Db.DimeValorCampo("SELECT COD_CENTRO,* FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' AND PARTIDA='" & Replace(Partida, "'", "''") & "'")
                If CodCentro <> "" Then TCentro.Text = CodCentro
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region

#Region "Listview"

    ''' <summary>
    ''' Builds the condition against the table alias TablaM, one piece per non-empty field, each
    ''' piece joined by a leading AND. The final trim and strip of the first "AND " let the result
    ''' follow WHERE directly. Returns "" when no field is filled or on error.
    ''' </summary>
    Private Function DimeFiltro(ByVal TablaM As String) As String
        Try
            Dim ssql As String = ""

            If TCodTercero.Text <> "" Then
                ' This first piece is assigned, not appended, so ssql starts with it.
                ssql = _Sesion.Db.SQL.DimeFiltroSucesivo(TablaM, "COD_TERCERO", TCodTercero.Text, False, False, ";")
            End If
            If TPartida.Text <> "" Then ssql = ssql & "AND " & TablaM & ".PARTIDA='" & Replace(TPartida.Text, "'", "''") & "' "

            ssql = ssql & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaM, "COD_ARTICULO", Trim(TCodArticulo.Text), False, False, ";")

            ssql = ssql & _Sesion.Db.SQL.CondicionFechas(TablaM & ".FECHA", TFecha_0.Text, TFecha_1.Text)
            ssql = ssql & _Sesion.Db.SQL.CondicionFechas(TablaM & ".FECHA_TRANSF", TFechaTransfIni.Text, TFechaTransfFin.Text)


            ' The transformation type compares the day of FECHA_TRANSF against FECHA. For example,
            ' FECHA the 10th and FECHA_TRANSF the 10th gives 0, matching index 0, while the 11th
            ' gives 1, matching index 1. Index 2, or no selection, adds nothing.
            Select Case CoTransformacionTipo.SelectedIndex
                Case 0 'MATANZA

                    ssql = ssql & " AND DATEDIFF(day," & TablaM & ".FECHA," & TablaM & ".FECHA_TRANSF)<=0"
                Case 1 'DESPIECE
                    ssql = ssql & " AND DATEDIFF(day," & TablaM & ".FECHA," & TablaM & ".FECHA_TRANSF)>=1"
                Case 2 'Sin filtro por propio

            End Select


            ' The first option keeps only maquila rows. The second keeps the rest, counting NULL
            ' as not maquila. With neither checked, no condition is added.
            If _OMaq_0.Checked Then
                ssql = ssql & "AND " & TablaM & ".CH_ES_MAQUILA=1 "
            ElseIf _OMaq_1.Checked Then
                ssql = ssql & "AND (" & TablaM & ".CH_ES_MAQUILA=0 OR " & TablaM & ".CH_ES_MAQUILA IS NULL) "
            End If

            ssql = ssql & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaM, "COD_PEDIDO", TPedidoVenta.Text, False, False, ";")

            ' These options keep rows with or without a linked purchase id. Any other choice adds
            ' no condition.
            If _OVer_1.Checked Then
                ssql = ssql & "AND " & TablaM & ".ID_COMPRA IS NOT NULL "
            ElseIf _OVer_2.Checked Then
                ssql = ssql & "AND " & TablaM & ".ID_COMPRA IS NULL "
            End If

            ' Both weight bounds apply to net weight, BRUTO minus TARA, and are inclusive. For
            ' example, 80 and 120 keep a row with BRUTO 130 and TARA 20. A bound of zero or less
            ' only warns, and the condition is still added.
            If _TPeso_0.Text <> "" Then
                If _TPeso_0.Text.A_Double <= 0 Then MsgBox("OJO, PESO INCORRECTO")
                ssql = ssql & " AND (" & TablaM & ".BRUTO-" & TablaM & ".TARA)>=" & _Sesion.Db.SQL.A_Numero(_TPeso_0.Text) & " "
            End If

            If _TPeso_1.Text <> "" Then
                If _TPeso_1.Text.A_Double <= 0 Then MsgBox("OJO, PESO INCORRECTO")
                ssql = ssql & " AND (" & TablaM & ".BRUTO-" & TablaM & ".TARA)<=" & _Sesion.Db.SQL.A_Numero(_TPeso_1.Text) & " "
            End If


            ssql = ssql.Trim

            ' For example, " AND M.PARTIDA='7' AND X" becomes "M.PARTIDA='7' AND X" after the trim
            ' and strip.
            If ssql <> "" Then If ssql.Substring(0, 4).ToUpper = "AND " Then ssql = ssql.Substring(4)

            Return ssql
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Shows the text formatted with the "dddd" day pattern as a tooltip, only when it parses as a
    ''' date. Any error is ignored.
    ''' </summary>
    Private Sub TFecha_0_Leave(sender As Object, e As EventArgs) Handles TFecha_0.Leave
        Try
            If IsDate(TFecha_0.Text) Then ToolTip1.SetToolTip(TFecha_0, Format(TFecha_0.Text, "dddd"))
        Catch
        End Try
    End Sub
    Private Sub TFecha_1_Leave(sender As Object, e As EventArgs) Handles TFecha_1.Leave
        Try
            If IsDate(TFecha_1.Text) Then ToolTip1.SetToolTip(TFecha_1, Format(TFecha_1.Text, "dddd"))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when a required type is missing or an error occurs. A grid load failure only
    ''' shows its error: totals and the row count still run, and the result is True.
    ''' </summary>
    Public Function RellenaLV() As Boolean
        Dim SSQL As String
        Try
            Dim AntType As String = _TipoMat
            _TipoMat = TTipoMat.Text

            ' When TTipoMat is enabled, the type picks the table through its "Tabla" field,
            ' falling back to the default table. The grid manager, whose saved layout is keyed
            ' "StrT_Mat_" plus the type, is only rebuilt when the type changed since the last
            ' fill.
            If TTipoMat.Enabled Then
                If _TipoMat = "" Then
                    MsgBox("Seleccione el tipo de matanza")
                    Return False
                Else
                    If _TipoMat = AntType Then
                        'NADA
                    Else
                        _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_Mat_" & _TipoMat)

                    End If
                    _TablaMat = _Sesion.Matanza.Tipos.ValorCampo_s(_TipoMat, "Tabla")
                    If _TablaMat = "" Then _TablaMat = _ST.Core.Empresa.MatP.TablaMatanza
                End If

            Else
                _TablaMat = _ST.Core.Empresa.MatP.TablaMatanza
            End If

            Cursor.Current = Cursors.WaitCursor


            Vaciar()

            LInfo.Text = "Filtrando.."

            LInfo.Refresh()

            Dim CodLista As String = CoLista.CodigoSeleccionado

            Dim Formato_DS As String = ""
            ' With no listing chosen, the default query is used, and SqlDefecto also sets
            ' _UltimoFiltro.
            If CodLista = "" Then
                SSQL = SqlDefecto()
            Else
                SSQL = _ST.Core.Herramientas.Listados.DimeInstruccionSql(CodLista, Formato_DS)
                ' The listing takes the filter of the current fields, as SqlDefecto does.
                _UltimoFiltro = DimeFiltro("M")
                Call CorrigeSqlListado(SSQL, Formato_DS)
            End If


            ' The exact SQL sent to the grid is kept in _UltimaSql.
            _UltimaSql = SSQL

            LInfo.Text = "Rellenando.."
            LInfo.Refresh()
            _StrGrid.CodigoLista = CodLista

            If _StrGrid.RellenaLista(SSQL) = False Then
                If Not _StrGrid.ErrorEx Is Nothing Then
                    MsgBox(_StrGrid.ErrorEx.ToString)
                End If
            End If

            RellenaTotales()


            ' Shows how many rows the grid view holds after loading.
            LNRegistros.Text = Format(_StrGrid.GridV.RowCount.ToString)


            LInfo.Text = ""

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Replaces the placeholders in a stored listing's SQL. {M} becomes _TablaMat and {Filtro} the
    ''' bare filter. {WFiltro} and {AFiltro} become " WHERE filter" or " AND filter", or vanish when
    ''' the filter is empty. For example, "FROM {M} M{WFiltro}" with filter "M.PARTIDA='7'" becomes
    ''' "FROM &lt;table&gt; M WHERE M.PARTIDA='7'". It then applies Formatos_DS to the grid and
    ''' returns False on error.
    ''' </summary>
    Public Function CorrigeSqlListado(ByRef SSQL As String, Formatos_DS As String) As Boolean
        Try
            SSQL = SSQL.Replace("{M}", _TablaMat)
            ' _UltimoFiltro holds the filter built by the most recent SqlDefecto call or RellenaLV,
            ' not one built here.
            SSQL = SSQL.Replace("{Filtro}", _UltimoFiltro)
            If _UltimoFiltro = "" Then
                SSQL = SSQL.Replace("{WFiltro}", "")
                SSQL = SSQL.Replace("{AFiltro}", "")
            Else
                SSQL = SSQL.Replace("{WFiltro}", " WHERE " & _UltimoFiltro)

                SSQL = SSQL.Replace("{AFiltro}", " AND " & _UltimoFiltro)
            End If
            _StrGrid.PonFormato(Formatos_DS)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Private Sub EncabezamientosLV()
        Try
        Catch ex As Exception
            SW.Util.MostrarError(ex)

        End Try
    End Sub


    ''' <summary>
    ''' RellenaTotales reads this SELECT by position: 9 is Peso, 10 PrecioKg, 11 PrecioUd and 15
    ''' PesoNeto (NETO_MODIF). Adding or moving columns before index 15 changes the totals. The LEFT
    ''' JOINs keep rows whose third party or article is missing.
    ''' </summary>
    Private Function SqlDefecto() As String


        Dim ssql As String

        ssql = "SELECT M.ID Id,M.COD_TERCERO CodTercero,T.NOMBRE Nombre,M.PARTIDA Partida"
        ssql = ssql & ",M.COD_ARTICULO CodArticulo,A.NOMBRE NombreArtículo,M.FECHA Fecha"
        ssql = ssql & ",M.N_ANIMAL N_Animal,M.TARA Tara,M.BRUTO-M.TARA Peso"
        ssql = ssql & ",M.PRECIO_KG PrecioKg,M.PRECIO_UD PrecioUd"
        ssql = ssql & ",M.DESTINO Destino,M.ID_COMPRA IdCompra,M.COD_LIQ CodLiq,M.NETO_MODIF PesoNeto,M.NETO_VENTA NetoVenta,M.FECHA_TRANSF FechaTransformación"
        ssql = ssql & ",M.TipoMat,M.Guia,M.Explotacion"

        ssql = ssql & " FROM " & _TablaMat & " M LEFT JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=M.COD_TERCERO"
        ssql = ssql & " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=M.COD_ARTICULO"

        ' The query is built against alias "M" and also stored in _UltimoFiltro for stored
        ' listings.
        _UltimoFiltro = DimeFiltro("M")

        If _UltimoFiltro <> "" Then
            ssql = ssql & " WHERE " & _UltimoFiltro
        End If

        Return ssql

    End Function

    ''' <summary>
    ''' Always totals the default query with the current filter, whichever listing fills the grid.
    ''' It also overwrites _UltimoFiltro through SqlDefecto. With no rows, every total shows zero.
    ''' </summary>
    Public Function RellenaTotales() As Boolean

        Try
            Dim ssql As String = SqlDefecto()

            Dim DTotales As DataTable = _Sesion.Db.DataTable(ssql, , , False)

            Dim NU As Integer
            Dim Peso As Double
            Dim KGs As Double
            Dim Importe As Double
            Dim PrecioKg As Double
            Dim PrecioUd As Double
            Dim Neto As Double
            Dim KGsMas As Double
            Dim ImporteMas As Double

            If DTotales Is Nothing OrElse DTotales.Rows.Count = 0 Then
            Else
                For Each DR As DataRow In DTotales.Rows
                    Peso = _Sesion.Db.A_Double(DR(9))
                    PrecioKg = _Sesion.Db.A_Double(DR(10))
                    PrecioUd = _Sesion.Db.A_Double(DR(11))
                    ' Net weight is rounded to the weight format before use, so the totals add
                    ' rounded values.
                    Neto = CDbl(Format(_Sesion.Db.A_Double(DR(15)), _ST.Core.FormatoPeso))
                    ' Each row's amount is the unit price plus price per kg times rounded net,
                    ' rounded to the euro format. For example, 5 + 2 × 85.5 = 176.
                    ImporteMas = Format(PrecioUd + PrecioKg * Neto, Gl_FormatoEur).A_Double
                    KGsMas = KGsMas + Neto
                    ' LKGs adds gross minus tare, while LNSO adds the rounded net weight.
                    KGs = KGs + Peso
                    NU = NU + 1
                    Importe = Importe + ImporteMas
                Next
            End If

            LUds.Text = NU
            LKGs.Text = Format(KGs, _ST.Core.FormatoPeso)
            LNSO.Text = Format(KGsMas, _ST.Core.FormatoPeso)
            LImporte.Text = Format(Importe, Gl_FormatoEur)

            LGenericosNumero.Text = ""
            LGenericosPeso.Text = ""
            ' Generic totals are only computed when a transformation date bound is given. They
            ' filter TB_MATANZA_GENERICOS by that range, not by the slaughter dates.
            If TFechaTransfIni.Text <> "" Or TFechaTransfFin.Text <> "" Then

                LInfo.Text = "Genericos..."
                ssql = "SELECT SUM(NUMERO),SUM(NUMERO*PESO_UD) FROM TB_MATANZA_GENERICOS"
                ssql = ssql & " WHERE FECHA IS NOT NULL "
                ssql = ssql & _Sesion.Db.SQL.CondicionFechas("FECHA", TFechaTransfIni.Text, TFechaTransfFin.Text)


                Dim DatosArt() As Object
                DatosArt = _Sesion.Db.DimeValorCampos(ssql)
                If DatosArt Is Nothing Then
                Else
                    ' When no row matches, SUM returns NULL, so this shows an empty count.
                    LGenericosNumero.Text = DatosArt(0).ToString
                    LGenericosPeso.Text = Format(_Sesion.Db.A_Double(DatosArt(1)), _ST.Core.FormatoPeso)
                End If
            End If
            LInfo.Text = ""


            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

    Private Sub BRellenar_Click(sender As Object, e As EventArgs) Handles BRellenar.Click
        RellenaLV()

    End Sub
#End Region

#Region "Menu impresora"
    ''' <summary>
    ''' The printer settings object is created on first use and kept, so choices made in the dialog
    ''' last for the life of the form.
    ''' </summary>
    Private Sub MeConfiguracionImpresora_Click(sender As Object, e As EventArgs) Handles MeConfiguracionImpresora.Click
        Try


            If _PS Is Nothing Then _PS = New Printing.PrinterSettings

            SW.Impresora.Mostrar(_PS)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region


End Class
End Namespace
