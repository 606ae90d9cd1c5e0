' Generates delivery notes or invoices from stored settlement definitions. RehacerLista fills the
' grid manager that Load creates with the third parties found by each chosen settlement type's
' query. GenerarLiquidaciones then reads the rows that the manager's Seleccion returns and, for
' each one, writes a document header, one line per article row that each definition line's query
' returns, an optional marking update and a closing call. Every SQL template read from a
' settlement passes through ReemplazaFiltros, which fills its {{...}} placeholders from the
' current row and from the date and filter editors. Progress and errors are appended to TLog.
Imports DevExpress.XtraEditors.Controls
Imports CalriRia.__Core.__Empresa
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FGenerarLiquidaciones
    ''' <summary>
    ''' Created in Load and then used by RehacerLista, GenerarLiquidaciones and select-all. If one
    ''' of these runs before Load, the call on Nothing throws and the caller's Catch handles it.
    ''' </summary>
    Private _GridTerceros As DorraLor.XtraGridManager

    ''' <summary>
    ''' F3 runs generation and F5 rebuilds the third-party list. Other keys are ignored, and any
    ''' exception raised here is caught without a message.
    ''' </summary>
    Private Sub FGenerarLiquidaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3 : GenerarLiquidaciones()
                Case Keys.F5 : RehacerLista()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FGenerarLiquidaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(TFecha)

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(TDesde)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(THasta)

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(TTipoLiquidacion)

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(TTipoTercero)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(TTercero)

            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TDesde)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(THasta)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TFecha)

            ' Binds the grid to the session database with the "LiqTerceros" list and the "Defecto"
            ' layout.
            _GridTerceros = New DorraLor.XtraGridManager(GrTerceros, ModGlobal._Sesion.Db, "LiqTerceros", "Defecto", "")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BBI_GenerarLiquidaciones_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_GenerarLiquidaciones.ItemClick
        GenerarLiquidaciones()
    End Sub
    ''' <summary>
    ''' Returns False on every path, success included, and both callers ignore the value. An
    ''' exception stops the run where it happens: documents and lines already written remain, and
    ''' the full error text is appended to TLog.
    ''' </summary>
    Private Function GenerarLiquidaciones() As Boolean

        Try
            ' The date in TFecha is used for both date arguments of the headers and for the AlbV
            ' and Fra lines. Text that does not parse as a date stops the run before anything is
            ' written.
            Dim s As String = TFecha.Text
            Dim Fecha As Date
            If IsDate(s) Then
                Fecha = CDate(s)
            Else
                MsgBox("Indique la fecha de documento")
                Return False
            End If


            Dim ListaTerceros As DataTable = _GridTerceros.Seleccion()

            If ListaTerceros Is Nothing OrElse ListaTerceros.Rows.Count = 0 Then
                MsgBox("Seleccione los terceros cuyas liquidaciones desea generar")

            Else
                ' Columns are read by position: 0 settlement code, 1 type, 2 third-party type, 3
                ' third party, 4 centre. Each type's SqlTerceros query must therefore return them
                ' in that order.
                For Each drTercero As DataRow In ListaTerceros.Rows
                    Dim CodigoLiq As String = drTercero.Item(0).ToString
                    Dim TipoLiq As String = drTercero.Item(1).ToString
                    Dim CodTipoTercero As String = drTercero.Item(2).ToString
                    Dim CodTercero As String = drTercero.Item(3).ToString
                    Dim CodCentro As String = drTercero.Item(4).ToString

                    ' TipoDoc and EsCompra come from the settlement type, while Serie comes from
                    ' the settlement itself.
                    Dim TipoDoc As String = _ST.Core.Empresa.Liquidaciones._LiqTipos.ValorCampo(TipoLiq, "TipoDoc", False).ToString
                    Dim Serie As String = _ST.Core.Empresa.Liquidaciones.ValorCampo_s(CodigoLiq, "Serie", False).ToString()

                    Dim EsCompra As Boolean = SL.__DB.__A_Boolean(_ST.Core.Empresa.Liquidaciones._LiqTipos.ValorCampo(TipoLiq, "EsCompra", False))

                    Dim NumDoc As String = ""

                    ' Definition lines are read in Orden order. The code is escaped so that a
                    ' quote inside it cannot close the SQL literal.
                    Dim drLineas As DataTable = _ST.Core.Empresa.Liquidaciones._LiqLin.DT(False, "*", "CodigoLiq='" & EscaparSql(CodigoLiq) & "'", "Orden")
                    If drLineas Is Nothing OrElse drLineas.Rows.Count = 0 Then
                        TLog.Text &= vbCrLf & " *** ERROR *** LA LIQUIDACION " & CodigoLiq.ToString & " NO TIENE LINEAS"

                    Else
                        ' CABECERA
                        Select Case TipoDoc.ToUpper

                            ' TipoDoc is compared after ToUpper, so "albarán" matches "ALBARÁN". A
                            ' TipoDoc outside these cases leaves NumDoc empty, so that settlement
                            ' writes no document, no lines and no log entry. Each branch rewrites
                            ' TipoDoc to AlbC, AlbV or Fra, which are the keys the line and
                            ' closing blocks below switch on.
                            Case "ALB", "ALBARAN", "ALBARÁN", "A"

                                If EsCompra Then
                                    NumDoc = StrT.Doc.AlbC.GrabarCabecera(Fecha, Fecha, CodTipoTercero, CodTercero, CodCentro, "", "", "", "", "", "", "", "", "", "", "", "", _ST.Core.Empresa.Moneda, False, "", "", Serie, "", "", "", "", False, "", "", False, "", "", "", 0, "", "")
                                    TipoDoc = "AlbC"

                                Else
                                    NumDoc = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", CodTercero, CodCentro, Fecha, Fecha, CodTipoTercero, _ST.Core.Empresa.Moneda, "", 0, False, "", "", "", "", False, "", 0, "", False, "", "", "", "", "", "", "", "", "", "", False, "", "", "", "", "", Serie, "", False, "", False)
                                    TipoDoc = "AlbV"

                                End If


                            ' EsCompra is passed straight through, so one branch serves both
                            ' purchase and sales invoices.
                            Case "FRA", "FACTURA", "F"
                                ' acepto tipo o serie
                                NumDoc = StrTrazabilidad.StrT.Doc.Fra.GrabarCabecera(EsCompra, "F", Fecha, _ST.Core.Sistema.Empresa.Delegacion, Serie, CodTercero, CodCentro, CodTipoTercero, "", 0, False, "M", "", "", "", 0, "", False, "", "", "", Nothing, 0, False, False, "", False)
                                TipoDoc = "Fra"
                        End Select

                        ' If the header call returns an empty number, the lines, the marking
                        ' update and the closing are all skipped.
                        If NumDoc <> "" Then

                            ' One counter serves every definition line of the settlement, so AlbC
                            ' and Fra lines are numbered consecutively across all of them.
                            Dim NumLin As Integer = 0

                            TLog.Text &= vbCrLf & "·Grabado " & TipoDoc & " " & NumDoc

                            For Each drLinea As DataRow In drLineas.Rows
                                Dim SqlArticulo As String = drLinea.Item("SqlArticuloUdKg").ToString
                                Dim SqlArticuloT As String = drLinea.Item("SqlArticulo").ToString
                                Dim SqlTarifaUd As String = drLinea.Item("SqlUdTarifa").ToString
                                Dim SqlTarifaKg As String = drLinea.Item("SqlKgTarifa").ToString
                                Dim DescArticulo As String = drLinea.Item("Descripcion").ToString

                                ' Only these three templates get the third-party filters.
                                ' SqlArticulo only receives {{CodArticulo}} later.
                                SqlArticulo = ReemplazaFiltros(SqlArticulo, CodigoLiq, TipoLiq, CodTipoTercero, CodTercero, CodCentro)
                                SqlTarifaUd = ReemplazaFiltros(SqlTarifaUd, CodigoLiq, TipoLiq, CodTipoTercero, CodTercero, CodCentro)
                                SqlTarifaKg = ReemplazaFiltros(SqlTarifaKg, CodigoLiq, TipoLiq, CodTipoTercero, CodTercero, CodCentro)

                                Dim ConceptoLin As String = drLinea.Item("Concepto").ToString
                                Dim Precio As String = drLinea.Item("Precio").ToString
                                Dim TipoPrecio As Integer = _Sesion.Db.A_Integer(drLinea.Item("TipoPrecio"))
                                Dim SQLMarca As String = drLinea.Item("SqlMarcaLiquidados").ToString

                                ' recorro todos los artículos que puede haber para el tercero
                                Dim DtArticulo As DataTable = _Sesion.Db.DataTable(SqlArticulo, Nothing, "Table", False)
                                If DtArticulo IsNot Nothing AndAlso DtArticulo.Rows.Count > 0 Then

                                    ' Each article row supplies the code in column 0, units in
                                    ' column 1 and kg in column 2.
                                    For Each drArticuloLin As DataRow In DtArticulo.Rows
                                        Dim UnidadesLin As Decimal = _Sesion.Db.A_Decimal(drArticuloLin.Item(1))
                                        Dim KgLin As Double = _Sesion.Db.A_Double(drArticuloLin.Item(2))


                                        Dim CodArticuloLin As String = drArticuloLin.Item(0).ToString
                                        Dim SqlArticuloCodLin As String = SqlArticuloT
                                        ' The article's code goes into the lookup template. When
                                        ' the lookup returns a non-empty value, that value
                                        ' replaces the code for the name, tariff and line;
                                        ' otherwise the original code is kept.
                                        SqlArticuloCodLin = SqlArticuloCodLin.Replace("{{CodArticulo}}", EscaparSql(CodArticuloLin))
                                        ' para que me reemplace el coddem del artículo hace falta que lo encuentre

                                        If SqlArticuloCodLin <> "" Then
                                            Dim ArticuloNuevo As String = _Sesion.Db.DimeValorCampo(SqlArticuloCodLin)
                                            If ArticuloNuevo <> "" Then CodArticuloLin = ArticuloNuevo
                                        End If

                                        Dim NombreArticuloLin As String = _ST.Core.Empresa.Articulos.DimeNombre(CodArticuloLin)

                                        ' The concept text uses the possibly substituted code and
                                        ' its name. The remaining ##...## fields are then filled
                                        ' from the article row.
                                        Dim ConceptoReemp As String = ConceptoLin
                                        ConceptoReemp = ConceptoReemp.Replace("{{CodArticulo}}", CodArticuloLin)
                                        ConceptoReemp = ConceptoReemp.Replace("{{NombreArticulo}}", NombreArticuloLin)

                                        Call SL.Datos.ReemplazarCamposEntreTexto(ConceptoReemp, drArticuloLin, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        ' The counter is incremented for every article row, before
                                        ' the units and kg check. Rows with both values at zero
                                        ' still use up a number and are included in the total
                                        ' logged at the end.
                                        NumLin += 1

                                        Dim PrecioLin As String = Precio
                                        ' Calculo las tarifas
                                        While InStr(PrecioLin, "{{Tarifa") > 0
                                            Dim PrecioAnterior As String = PrecioLin
                                            ' By default the quantities are the article row's
                                            ' units and kg. A tariff query that is set and returns
                                            ' a row replaces them with its first column. Math.Max
                                            ' limits negative values to zero before they reach
                                            ' DimePrecio.
                                            Dim UnidadesTarifa As Double = Convert.ToDouble(UnidadesLin)
                                            If SqlTarifaUd <> "" Then
                                                Dim DrTarifaUd As DataRow = _Sesion.Db.DimeDataRow(SqlTarifaUd)
                                                If DrTarifaUd IsNot Nothing Then UnidadesTarifa = SL.__DB.__A_Double(DrTarifaUd.Item(0))
                                            End If
                                            Dim KgTarifa As Double = KgLin
                                            If SqlTarifaKg <> "" Then
                                                Dim DrTarifaKg As DataRow = _Sesion.Db.DimeDataRow(SqlTarifaKg)
                                                If DrTarifaKg IsNot Nothing Then KgTarifa = SL.__DB.__A_Double(DrTarifaKg.Item(0))
                                            End If

                                            If InStr(PrecioLin, "{{Tarifa}}") > 0 Then
                                                Dim TipoTarifa As String = StrTrazabilidad.StrT.Datos.Terceros.DimeTarifa(EsCompra, CodTercero, CodCentro, CodTipoTercero, False, False)
                                                PrecioLin = PrecioLin.Replace("{{Tarifa}}", _ST.Core.Empresa.Tarifas.DimePrecio(EsCompra, TipoTarifa, CodArticuloLin, Math.Max(UnidadesTarifa, 0), Math.Max(KgTarifa, 0), "", "", False, "", "", False, Nothing, 0).ToString)
                                            End If
                                            ' Each pass replaces only the first tariff code found,
                                            ' in all its copies. A different code is left for the
                                            ' next pass.
                                            If InStr(PrecioLin, "{{Tarifa:") > 0 Then
                                                ' tarifa con código
                                                Dim TipoTarifa As String = STR_TextoEntreTexto(PrecioLin, "{{Tarifa:", "}}", 0)
                                                PrecioLin = PrecioLin.Replace("{{Tarifa:" & TipoTarifa & "}}", _ST.Core.Empresa.Tarifas.DimePrecio(EsCompra, TipoTarifa, CodArticuloLin, Math.Max(UnidadesTarifa, 0), Math.Max(KgTarifa, 0), "", "", False, "", "", False, Nothing, 0).ToString)
                                            End If
                                            If PrecioLin = PrecioAnterior Then Exit While
                                        End While
                                        ' The remaining ## fields are filled from the article row.
                                        ' Dots are then changed to SL.Sistema.SeparadorDecimal
                                        ' before A_Double converts the text. For example, "0.35"
                                        ' becomes "0,35" when that separator is a comma.
                                        Call SL.Datos.ReemplazarCamposEntreTexto(PrecioLin, drArticuloLin, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        PrecioLin = PrecioLin.Replace(".", SL.Sistema.SeparadorDecimal)
                                        Dim PrecioNum As Double = PrecioLin.A_Double

                                        ' si hay unidades o kg
                                        If UnidadesLin <> 0 Or KgLin <> 0 Then

                                            Select Case TipoDoc

                                                ' The sales delivery note is recalculated with
                                                ' Calcula after each line. AlbC and Fra lines take
                                                ' NumLin explicitly, and Fra lines also take the
                                                ' definition line's TipoPrecio.
                                                Case "AlbV" : _ST.Core.Empresa.Docs.AlbV.GrabarLinea(NumDoc, Fecha, CodArticuloLin, CodTercero, CodCentro, CodTipoTercero, "", UnidadesLin, KgLin, PrecioNum, UnidadesLin, KgLin, UnidadesLin, KgLin, "", DescArticulo, ConceptoReemp, False, 0, "", "") : _ST.Core.Empresa.Docs.AlbV.Calcula(NumDoc, False, True)

                                                Case "AlbC" : _ST.Core.Empresa.Docs.AlbC.Lineas.Nuevo(NumDoc, NumLin, CodArticuloLin, ConceptoReemp, "", 0, 0, UnidadesLin, KgLin, "", PrecioNum, 0, Nothing, Nothing)

                                                Case "Fra" : StrTrazabilidad.StrT.Doc.Fra.NuevaLinea(EsCompra, Fecha, "", "", NumDoc, NumLin, TipoPrecio, CodCentro, UnidadesLin, KgLin, CodArticuloLin, ConceptoReemp, "", PrecioNum, _ST.Core.Empresa.Moneda, 0, 0, 0, 0, "", 0, 0, 0, "", Date.MinValue, Date.MinValue, False, "", "", "", False, "", "", "", "")

                                            End Select
                                        End If
                                    Next
                                    ' marcados
                                    If SQLMarca <> "" Then
                                        ' The marking query runs once per definition line, after
                                        ' that line's articles, and only if the article query
                                        ' returned rows. {{Doc}} receives the new document number,
                                        ' and the affected row count is appended to the log.
                                        SQLMarca = ReemplazaFiltros(SQLMarca, CodigoLiq, TipoLiq, CodTipoTercero, CodTercero, CodCentro)
                                        SQLMarca = SQLMarca.Replace("{{Doc}}", EscaparSql(NumDoc))
                                        Dim numreg As Integer = _Sesion.Db.EjecutarSql(SQLMarca, False)
                                        TLog.Text &= " (" & numreg.ToString & " reg.marcados)"
                                    End If

                                End If

                            Next

                            ' mando confirmación
                            Select Case TipoDoc
                                ' AlbV and AlbC are closed once all their lines are written. Fra
                                ' gets no closing call.
                                Case "AlbV" : _ST.Core.Empresa.Docs.AlbV.Cerrar(NumDoc, Date.MinValue, False, "", 0, False, False)
                                Case "AlbC" : StrTrazabilidad.StrT.Doc.AlbC.Cerrar(NumDoc, False, True, False, "", "", 0, False)
                                Case "Fra"
                            End Select
                            TLog.Text &= " (" & NumLin.ToString & " líneas generadas)"

                        End If
                    End If


                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            TLog.Text &= vbCrLf & ex.ToString
        End Try

        Return False
    End Function

    Private Sub BBI_DefinirLiquidaciones_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_DefinirLiquidaciones.ItemClick
        ' Opens the settlement maintenance screen under this form's parent.
        _ST.Core.Empresa.Liquidaciones.WinPantallaMaestro(Me.ParentForm, "")
    End Sub

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles single quotes, so "O'Brien" becomes "O''Brien", and Nothing becomes "". Only quotes
    ''' are changed, so templates must place these values inside '...' literals.
    ''' </summary>
    Private Function EscaparSql(Valor As String) As String
        If Valor Is Nothing Then Return ""
        Return Valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Plain placeholders are replaced first, with escaped values. For example, "Cod='{{Tercero}}'"
    ''' with third party T01 becomes "Cod='T01'". The filter placeholders are expanded afterwards.
    ''' </summary>
    Private Function ReemplazaFiltros(SSQL As String, LiqCab As String, TipoLiq As String, TipoTercero As String, CodTercero As String, CodCentro As String) As String

        SSQL = SSQL.Replace("{{LiqCab}}", EscaparSql(LiqCab))
        SSQL = SSQL.Replace("{{TipoLiq}}", EscaparSql(TipoLiq))
        SSQL = SSQL.Replace("{{Tercero}}", EscaparSql(CodTercero))
        SSQL = SSQL.Replace("{{Centro}}", EscaparSql(CodCentro))
        SSQL = SSQL.Replace("{{TipoTercero}}", EscaparSql(TipoTercero))

        ' {{FiltroFechas:field}} becomes CondicionFechas over the text in TDesde and THasta. The
        ' same date range therefore applies both when building the list and when generating.
        While InStr(SSQL, "{{FiltroFechas:") > 0
            Dim Campo As String = STR_TextoEntreTexto(SSQL, "{{FiltroFechas:", "}}", 0)

            Dim Filtro2 As String = _Sesion.Db.SQL.CondicionFechas(Campo, TDesde.Text, THasta.Text, True, False)
            SSQL = SSQL.Replace("{{FiltroFechas:" & Campo & "}}", Filtro2)
        End While

        ' terceros
        While InStr(SSQL, "{{FiltroTercero:") > 0
            Dim Filtro As String = ""

            Dim Campo As String = STR_TextoEntreTexto(SSQL, "{{FiltroTercero:", "}}", 0)
            Dim Campo2 As String = Campo
            If InStr(Campo2, ".") > 0 Then Filtro = SL.Datos.VCad(Campo2, ".")

            Dim Filtro2 As String = _Sesion.Db.SQL.DimeFiltroSucesivo(Filtro, Campo2, CodTercero, False, False, ";")
            SSQL = SSQL.Replace("{{FiltroTercero:" & Campo & "}}", Filtro2)

        End While

        ' Tipo de Tercero
        While InStr(SSQL, "{{FiltroTipoTercero:") > 0
            Dim Filtro As String = ""

            Dim Campo As String = STR_TextoEntreTexto(SSQL, "{{FiltroTipoTercero:", "}}", 0)
            Dim Campo2 As String = Campo
            If InStr(Campo2, ".") > 0 Then Filtro = SL.Datos.VCad(Campo2, ".")

            Dim Filtro2 As String = _Sesion.Db.SQL.DimeFiltroSucesivo(Filtro, Campo2, TipoTercero, False, False, ";")
            SSQL = SSQL.Replace("{{FiltroTipoTercero:" & Campo & "}}", Filtro2)

        End While
        ' Centro
        While InStr(SSQL, "{{FiltroCentro:") > 0
            Dim Filtro As String = ""

            Dim Campo As String = STR_TextoEntreTexto(SSQL, "{{FiltroCentro:", "}}", 0)
            Dim Campo2 As String = Campo
            If InStr(Campo2, ".") > 0 Then Filtro = SL.Datos.VCad(Campo2, ".")

            Dim Filtro2 As String = _Sesion.Db.SQL.DimeFiltroSucesivo(Filtro, Campo2, CodCentro, False, False, ";")
            SSQL = SSQL.Replace("{{FiltroCentro:" & Campo & "}}", Filtro2)

        End While

        Return SSQL
    End Function

    ''' <summary>
    ''' The grid is cleared first. TTipoLiquidacion text is split on ";" and each code is trimmed,
    ''' so "L1; L2" gives "L1" and "L2". Blank codes and settlements without a TipoLiq are skipped.
    ''' </summary>
    Private Function RehacerLista() As Boolean

        Try
            _GridTerceros.VaciarLista()
            Dim CodLiqs As String = TTipoLiquidacion.Text

            If CodLiqs.Trim <> "" Then

                Dim SSQL As String = ""

                Dim Liqs() As String = CodLiqs.Split(";"c)
                For Each CodLiq As String In Liqs
                    CodLiq = CodLiq.Trim
                    If CodLiq <> "" Then
                        Dim TipoLiq As String = _ST.Core.Empresa.Liquidaciones.ValorCampo(CodLiq, "TipoLiq", False).ToString
                        If TipoLiq = "" Then Continue For

                        ' Each type's SqlTerceros query is filtered with TTipoTercero and
                        ' TTercero, then joined with " UNION ". The joined queries must return
                        ' matching columns, and UNION drops duplicate rows.
                        Dim SSQLLin As String = _ST.Core.Empresa.Liquidaciones._LiqTipos.ValorCampo(TipoLiq, "SqlTerceros", False).ToString

                        SSQLLin = ReemplazaFiltros(SSQLLin, CodLiq, TipoLiq, TTipoTercero.Text, TTercero.Text, "")
                        If SSQL <> "" Then SSQL &= " UNION "
                        SSQL &= SSQLLin
                    End If
                Next

                ' The grid is refilled only if at least one query was collected; otherwise it
                ' stays empty.
                If SSQL <> "" Then _GridTerceros.RellenaLista(SSQL)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    Private Sub TTipoLiquidacion_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TTipoLiquidacion.ButtonClick
        Try
            ' The dialog writes the chosen codes into the editor, and RehacerLista later reads
            ' that text.
            _ST.Core.Empresa.Liquidaciones.WinPantallaSeleccionar(TTipoLiquidacion, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TTipoTercero_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TTipoTercero.ButtonClick
        Try
            _ST.Core.Empresa.TiposTercero.WinPantallaSeleccionar(TTipoTercero, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TTercero_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TTercero.ButtonClick
        Try
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionar(TTercero, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BBI_Lista_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Lista.ItemClick
        RehacerLista()
    End Sub

    Private Sub BBI_SeleccionarTodo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_SeleccionarTodo.ItemClick
        Try
            _GridTerceros.GridV.SelectAll()
        Catch ex As Exception

        End Try
    End Sub


End Class
End Namespace
