' Builds and prints a grouping label for a box or a pallet, and holds the box-type and pallet-type
' master tables that the grouping code relies on. SacarEtiquetaAgrupacion picks a label template
' and reads the container's production rows grouped by article, dates and lots, first from the
' finished-product table and otherwise from the elements table. It fills numbered per-group
' placeholders from each row and container-wide placeholders from running totals and agreed
' values, then sends the text to the printer. The type classes read tares and turn a scanned
' container id or a robot box number into a type code. They do this by matching against a LIKE
' pattern or robot number stored on each type.
Imports StrLib
Imports DorraLor
Imports NorsaNia
Imports StrConfig
Imports StrExtensiones
Imports SW
Imports System.Windows.Forms
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports StrControles

Partial Public Class __Core
    Partial Public Class __Empresa


        Partial Public Class __ProduccionAgrupaciones


            ''' <summary>
            ''' Grouping kind; SinDefinir is the first member, so it is the value an uninitialised
            ''' variable of this enum holds.
            ''' </summary>
            Public Enum TipoAgrupaciones
                SinDefinir
                Caja
                Palet
            End Enum

            ''' <summary>
            ''' Returns False for an empty container code or any exception, and True without
            ''' printing when the chosen template has no format text. Otherwise it returns whatever
            ''' ImprimeEtiqueta reports. The resolved label code comes back to the caller through
            ''' codEtiqueta.
            ''' </summary>
            Public Function SacarEtiquetaAgrupacion(codPalet As String, Optional codPedidoVenta As String = "", Optional usarDatosProcesados As Boolean = False, Optional ByVal ean128FechaCad As String = "", Optional ByRef codEtiqueta As String = "", Optional ByVal esCaja As Boolean = False, Optional ByVal codArticuloAgrupacion As String = "", Optional ByVal etiquetadora As Integer = 0) As Boolean
                Try
                    Dim nombreFormato As String = ""
                    Dim grupArea As String = ""
                    Dim grupEnvas As String = ""
                    Dim grupLote2 As String = ""
                    Dim grupLote As String = ""
                    Dim fechaProd As String = ""
                    Dim FechaCad As String = ""
                    Dim grupFcad As String = ""
                    Dim diasCad As Integer

                    If codPalet = "" Then
                        DarMensaje("palet??")
                        Return False
                    End If
                    Dim txtGR As String

                    Dim origenDeDatos As String = ""
                    Dim cadparam As String

                    Dim tipoEtiq As __Core.__Utilidades.__Etiquetado.TiposEtiqueta

                    ' Label code resolution order: the default for the box or pallet grouping
                    ' type, then the EtiquetaPalet configuration parameter (also for boxes), then
                    ' the literal -Predeterminada-.
                    If codEtiqueta = "" Then
                        If esCaja Then
                            codEtiqueta = _core.Utilidades.Etiquetado.EtiquetaPorDefecto(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja, Nothing)
                        Else
                            codEtiqueta = _core.Utilidades.Etiquetado.EtiquetaPorDefecto(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_palet, Nothing)
                        End If
                        If codEtiqueta = "" Then
                            codEtiqueta = _core.ParametroConfiguracion("EtiquetaPalet")
                            If codEtiqueta = "" Then codEtiqueta = "-Predeterminada-"
                        End If
                    End If

                    If esCaja Then
                        tipoEtiq = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja
                    Else
                        tipoEtiq = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_palet
                    End If

                    ' The code relies on this call putting the template text into nombreFormato,
                    ' which becomes txtRE and has its placeholders replaced in place.
                    _core.Utilidades.Etiquetado.SeleccionaEtiqueta(tipoEtiq, codEtiqueta, nombreFormato)
                    If nombreFormato = "" Then MsgBox("Formato de etiqueta en blanco")

                    If esCaja Then
                        cadparam = " WHERE COD_CAJA=" & codPalet.SQL_EntreComillas("'")
                    Else
                        cadparam = " WHERE COD_PALET=" & codPalet.SQL_EntreComillas("'")
                    End If

                    ' A blank template shows a message above and then ends here reporting success,
                    ' so the caller cannot tell that nothing was printed.
                    If nombreFormato = "" Then Return True

                    origenDeDatos = _core.Empresa.TablaPT
                    ' First source: finished-product rows grouped per article, date, lots and
                    ' expiry. Both N_PES and N_UDS count rows here, so per-group units and labels
                    ' are equal for this table.
                    txtGR = "SELECT COD_ARTICULO,FECHA_SH,LOTE,SUM(PESO_BRUTO) AS P_BRUTO,SUM(TARA) AS P_TARA,COUNT(ID) AS N_PES,LOTE2,FECHA_CAD,COUNT(ID) AS N_UDS "

                    txtGR += " FROM " & origenDeDatos
                    txtGR += cadparam
                    txtGR += " GROUP BY COD_ARTICULO,FECHA_SH,LOTE,LOTE2,FECHA_CAD "
                    txtGR += " ORDER BY COD_ARTICULO"
                    Dim dtGR As DataTable = _core.dbE.DataTable(txtGR, Nothing, "Table", False)

                    ' Fallback to the elements table when the finished-product query gives
                    ' nothing. Here the production date is cut to the day through style 112 and
                    ' N_UDS sums NUM_BULTOS. For boxes the filter switches to the CODCAJA column,
                    ' and pallets keep the COD_PALET filter.
                    If dtGR Is Nothing OrElse dtGR.Rows.Count = 0 Then
                        txtGR = "SELECT COD_ARTICULO,cast(convert(char(8),FECHA_PROD,112) as datetime) FECHA_PROD,LOTE,SUM(PESO_BRUTO) AS P_BRUTO,SUM(TARA) AS P_TARA,COUNT(ID) AS N_PES,LOTE2,FECHA_CAD,SUM(NUM_BULTOS) N_UDS "

                        origenDeDatos = _core.Empresa.TablaElementos(False)
                        txtGR += " FROM " & origenDeDatos
                        If esCaja Then cadparam = " WHERE CODCAJA=" & codPalet.SQL_EntreComillas("'")

                        txtGR += cadparam
                        txtGR += " GROUP BY COD_ARTICULO,cast(convert(char(8),FECHA_PROD,112) as datetime),LOTE,LOTE2,FECHA_CAD "
                        txtGR += " ORDER BY COD_ARTICULO"
                        dtGR = _core.dbE.DataTable(txtGR, Nothing, "Table", False)
                    End If

                    ' nRegGrupo is the 1-based row number and becomes the two-digit placeholder
                    ' suffix, so the third grouped row fills placeholders ending in 03.
                    Dim codGrupo As Integer
                    Dim nRegGrupo As Integer
                    Dim txtRE As String = nombreFormato
                    Dim numEtiq As Integer

                    Dim totalBruto As Double = 0
                    Dim totalTara As Double = 0
                    Dim TotalUds As Double = 0
                    Dim totalBultos As Double = 0

                    Dim codTipoEtiqueta As __Core.__Utilidades.__Etiquetado.TiposEtiqueta
                    If Not (dtGR Is Nothing OrElse dtGR.Rows.Count = 0) Then
                        Dim dr As DataRow
                        Dim pesoBruto As Double, pesoTara As Double
                        Dim numBultos As Integer
                        Dim campos() As String
                        Dim i As Integer
                        Dim Lote2 As String
                        Dim codArticuloAux As String, codFacturacion As String
                        Dim nombreArticulo As String
                        Dim lote As String
                        Dim t1 As String

                        For Each dr In dtGR.Rows
                            diasCad = 0

                            nRegGrupo += 1
                            ' Only indexes 2 to 9 are used, holding the article's language texts
                            ' IDIOMA_2 to IDIOMA_9 and keyed by the same number in the
                            ' placeholder.
                            ReDim campos(9)
                            For i = 2 To 9
                                campos(i) = ""
                            Next


                            codArticuloAux = dr.Item(0).ToString()
                            codFacturacion = _core.Empresa.Articulos.DimeCodArticuloFacturacion(codArticuloAux)
                            nombreArticulo = _core.Empresa.Articulos.DimeNombre(codFacturacion)

                            ' A row without a valid production date uses the application's current
                            ' date, so fechaProd is always a formatted short date.
                            If IsDate(dr.Item(1)) Then
                                fechaProd = Format(dr.Item(1), "d")
                            Else
                                fechaProd = Format(_core.Fecha, "d")
                            End If

                            ' A numeric lot is padded to four digits, e.g. 37 becomes 0037, and
                            ' this padded form is compared for the group lot and printed.
                            lote = Format(dr.Item(2), "0000")

                            ' Weights are rounded by formatting with the weight format and parsing
                            ' back, so the totals add rounded values.
                            pesoBruto = Format(_core.dbE.A_Double(dr.Item(3)), _core.FormatoPeso).A_Double
                            pesoTara = Format(_core.dbE.A_Double(dr.Item(4)), _core.FormatoPeso).A_Double
                            numBultos = _core.dbE.A_Integer(dr.Item(5))
                            Lote2 = dr.Item(6).ToString()
                            ' FechaCad is not reset per row, so a row with no valid expiry keeps
                            ' the previous row's expiry for its placeholder and for the group
                            ' comparison.
                            If IsDate(dr.Item(7)) Then
                                FechaCad = Format(dr.Item(7), "d")
                            End If
                            ' Column 8 (N_UDS) feeds GRUP_BULTOS while column 5 (N_PES) feeds
                            ' GRUP_UDS and the units total TotalUds.
                            numEtiq = _core.dbE.A_Integer(dr.Item(8))

                            totalTara += pesoTara
                            totalBruto += pesoBruto
                            TotalUds += numBultos
                            totalBultos += numEtiq

                            Dim idioma As String = ""
                            ' Element 0 is FAMILIA and elements 1 to 8 map to campos 2 to 9, i.e.
                            ' IDIOMA_n lands in campos(n).
                            Dim maestroIdio As Object() = _core.Empresa.Articulos.ValorCampos(codFacturacion, "FAMILIA,IDIOMA_2,IDIOMA_3,IDIOMA_4,IDIOMA_5,IDIOMA_6,IDIOMA_7,IDIOMA_8,IDIOMA_9", False)
                            If Not maestroIdio Is Nothing Then
                                idioma = maestroIdio(0).ToString()
                                For i = 2 To 9
                                    campos(i) = maestroIdio(i - 1).ToString()
                                Next
                            End If

                            ' The first value becomes the group value. A later row with a
                            ' different value turns expiry, lot, lot 2, article and name into "--".
                            If grupFcad = "" Then grupFcad = FechaCad
                            If grupFcad <> FechaCad Then grupFcad = "--"

                            ' Same rule as expiry, and an empty group value is simply replaced. So
                            ' a blank lot in the first row does not mark the group as mixed, while
                            ' a blank lot after a real one gives "--".
                            If grupLote = "" Then grupLote = lote
                            If grupLote <> lote Then grupLote = "--"

                            If grupLote2 = "" Then grupLote2 = Lote2
                            If grupLote2 <> Lote2 Then grupLote2 = "--"

                            If grupArea = "" Then grupArea = codFacturacion
                            If grupArea <> codFacturacion Then grupArea = "--"

                            If grupEnvas = "" Then grupEnvas = nombreArticulo
                            If grupEnvas <> nombreArticulo Then grupEnvas = "--"

                            ' Day difference from the OLE Automation dates of the EAN-128 expiry
                            ' and this row's production date, e.g. expiry ten days after
                            ' production gives 10. CDate parses fechaProd with the current
                            ' culture.
                            If IsDate(ean128FechaCad) Then diasCad = CInt(CDate(ean128FechaCad).ToOADate() - CDate(fechaProd).ToOADate())

                            codGrupo = nRegGrupo

                            t1 = "{GRUP_COD" & Format(codGrupo, "00") & "}"

                            ' String.Replace swaps every occurrence, so one group value may appear
                            ' several times in the template.
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, codFacturacion)

                            t1 = "{GRUP_NOMBRE" & Format(codGrupo, "00") & "}"
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, nombreArticulo)

                            t1 = "{GRUP_UDS" & Format(codGrupo, "00") & "}"
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, Format(numBultos))

                            t1 = "{GRUP_BULTOS" & Format(codGrupo, "00") & "}"
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, Format(numEtiq))

                            t1 = "{GRUP_LOTE" & Format(codGrupo, "00") & "}"
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, lote)

                            t1 = "{GRUP_LOTE2" & Format(codGrupo, "00") & "}"
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, Lote2)

                            t1 = "{GRUP_FCAD" & Format(codGrupo, "00") & "}"
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, FechaCad)

                            ' The prefix check avoids the inner loop when no language placeholder
                            ' exists. The full name joins the language number and the group, e.g.
                            ' language 3 of group 2 is {GRUP_IDIO302}.
                            t1 = "{GRUP_IDIO"
                            If InStr(txtRE, t1) > 0 Then
                                For i = 2 To 9
                                    t1 = "{GRUP_IDIO" & i & Format(codGrupo, "00") & "}"
                                    txtRE = txtRE.Replace(t1, campos(i))
                                Next
                            End If

                            t1 = "{GRUP_NETO" & Format(codGrupo, "00") & "}"
                            ' Per-group net is gross minus tare of that row, printed with the
                            ' weight format.
                            If InStr(txtRE, t1) > 0 Then txtRE = txtRE.Replace(t1, Format(pesoBruto - pesoTara, _core.FormatoPeso))

                        Next

                    End If

                    ' An explicit grouping article overrides the computed one even when the rows
                    ' were mixed, and the package name is then read from that article.
                    If Not codArticuloAgrupacion = "" Then grupArea = codArticuloAgrupacion
                    If Not grupArea = "" And Not grupArea = "--" Then grupEnvas = _core.Empresa.Articulos.DimeNombre(grupArea)

                    If IsDate(grupFcad) And IsDate(fechaProd) Then diasCad = CInt(CDate(grupFcad).ToOADate() - CDate(fechaProd).ToOADate())
                    ' A mixed expiry "--" or any other non-date is printed as empty rather than as
                    ' "--".
                    If Not IsDate(grupFcad) Then grupFcad = ""

                    Dim ContET As Integer
                    Dim t_sql As String
                    Dim dr_t As Object()
                    ContET = 0
                    ' The label counter is read only for the finished-product table, from a row of
                    ' this container whose Cont_ET is positive. Otherwise 0 is passed to the
                    ' printer.
                    If InStr(txtRE, "{CONT_ET}") > 0 And origenDeDatos = _core.Empresa.TablaPT Then
                        t_sql = "SELECT Cont_ET FROM " & _core.Empresa.TablaPT & cadparam & " AND Cont_ET>0"
                        dr_t = _core.dbE.DimeValorCampos(t_sql)
                        If Not dr_t Is Nothing Then
                            ContET = _core.dbE.A_Integer(dr_t(0))
                        End If
                    End If

                    Dim PaisOri As String = ""
                    Dim PaisCri As String = ""
                    Dim PaisMat As String = ""
                    Dim PaisDes As String = ""

                    ' Countries are queried only when the template mentions one. The slaughter
                    ' country column is PAIS_MATANZA in the finished-product table and
                    ' PAIS_SACRIFICIO in the elements table, and values come from a row of the
                    ' container.
                    If InStr(txtRE, "PAIS_ORI") > 0 Or InStr(txtRE, "PAIS_CRI") > 0 Or InStr(txtRE, "PAIS_MAT") > 0 Or InStr(txtRE, "PAIS_DES") > 0 Then
                        Dim sql As String = ""
                        Dim dr As Object()
                        Select Case origenDeDatos
                            Case _core.Empresa.TablaPT
                                sql = "SELECT PAIS_ORIGEN,PAIS_CRIANZA,PAIS_MATANZA,PAIS_DESPIECE"
                            Case Else
                                sql = "SELECT PAIS_ORIGEN,PAIS_CRIANZA,PAIS_SACRIFICIO,PAIS_DESPIECE"
                        End Select
                        sql += " FROM " & origenDeDatos
                        If esCaja Then
                            If origenDeDatos = _core.Empresa.TablaPT Then
                                sql += " WHERE COD_CAJA=" & codPalet.SQL_EntreComillas("'")
                            Else
                                sql += " WHERE CODcaja=" & codPalet.SQL_EntreComillas("'")
                            End If
                        Else
                            sql += " WHERE COD_PALET=" & codPalet.SQL_EntreComillas("'")
                        End If

                        dr = _core.dbE.DimeValorCampos(sql)
                        If Not dr Is Nothing Then
                            PaisOri = dr(0).ToString()
                            PaisCri = dr(1).ToString()
                            PaisMat = dr(2).ToString()
                            PaisDes = dr(3).ToString()
                        End If

                    End If

                    ' Article variables are always filled for pallets, but for boxes only when the
                    ' EtiCajaComoPalet parameter is non-zero.
                    If esCaja = False Or _core.ParametroConfiguracion("EtiCajaComoPalet").A_Integer <> 0 Then
                        txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(txtRE, grupArea)
                    End If
                    ' Net weight for the whole container is the total gross minus the total tare
                    ' over all grouped rows.
                    Dim pesoNeto As Double = totalBruto - totalTara
                    txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablesPeso(txtRE, pesoNeto, TotalUds.ToString(), pesoNeto, totalTara, TotalUds, pesoNeto, totalTara, pesoNeto, totalTara)

                    txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablePais(txtRE, "", "PAIS_ORI", PaisOri)
                    txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablePais(txtRE, "", "PAIS_CRI", PaisCri)
                    txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablePais(txtRE, "", "PAIS_MAT", PaisMat)
                    txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablePais(txtRE, "", "PAIS_DES", PaisDes)

                    ' Mixed lots print as "--" and an empty result leaves the placeholder blank.
                    txtRE = txtRE.Replace("{LOTE2}", grupLote2)
                    txtRE = txtRE.Replace("{Lote2Origen}", grupLote2)
                    txtRE = txtRE.Replace("{LOTE}", grupLote)
                    txtRE = txtRE.Replace("{LoteOrigen}", grupLote)
                    ' The container code fills both the SSCC and ID placeholders.
                    txtRE = txtRE.Replace("{SSCC}", codPalet)
                    txtRE = txtRE.Replace("{ID}", codPalet)
                    txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(txtRE, "FECHA", fechaProd)
                    If Not grupArea = "" And Not grupArea = "--" Then 'hemos recalculado grupArea, si no lo hemos recalculado no quitamos valores  {EN_ANTO} o {EN_DENOMINACION}
                        txtRE = _core.Utilidades.Etiquetado.ReemplazarVariablesExpedicion(txtRE, grupArea, codPedidoVenta, "", "")
                    End If

                    ' Clears group placeholders 00 to 99 that no row filled, so a template with
                    ' more group slots than rows prints blanks. Suffixes above 99 are left in the
                    ' text.
                    For ig As Integer = 0 To 99
                        txtRE = txtRE.Replace("{GRUP_COD" & Format(ig, "00") & "}", "")
                        txtRE = txtRE.Replace("{GRUP_NOMBRE" & Format(ig, "00") & "}", "")
                        txtRE = txtRE.Replace("{GRUP_UDS" & Format(ig, "00") & "}", "")
                        txtRE = txtRE.Replace("{GRUP_BULTOS" & Format(ig, "00") & "}", "")
                        txtRE = txtRE.Replace("{GRUP_LOTE" & Format(ig, "00") & "}", "")
                        txtRE = txtRE.Replace("{GRUP_LOTE2" & Format(ig, "00") & "}", "")
                        txtRE = txtRE.Replace("{GRUP_NETO" & Format(ig, "00") & "}", "")
                        txtRE = txtRE.Replace("{GRUP_FCAD" & Format(ig, "00") & "}", "")

                        For i As Integer = 2 To 9
                            txtRE = txtRE.Replace("{GRUP_IDIO" & i & Format(ig, "00") & "}", "")
                        Next
                    Next


                    ' The container column name depends on the table the rows came from; boxes use
                    ' COD_CAJA in finished product and CodCaja in elements.
                    Dim nombrecampo = "COD_PALET"
                    If esCaja Then nombrecampo = If(origenDeDatos = _core.Empresa.TablaPT, "COD_CAJA", "CodCaja")

                    Dim tfp As String
                    ' The container's ID from that table lets per-element placeholders be filled
                    ' from a single element; nothing is replaced when no ID is found.
                    txtGR = "SELECT ID FROM " & origenDeDatos & " WHERE " & nombrecampo & "=" & _core.dbE.SQL.PonComillas(codPalet)
                    tfp = _core.dbE.DimeValorCampo(txtGR)
                    If tfp <> "" Then
                        txtRE = _core.Empresa.ProduccionElementos.ReemplazarValoresEtiqueta(tfp, txtRE, True, "")
                    End If

                    If esCaja Then
                        codTipoEtiqueta = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja
                    Else
                        codTipoEtiqueta = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_palet
                    End If
                    Return _core.Utilidades.Etiquetado.ImprimeEtiqueta(codTipoEtiqueta, txtRE, ContET, Nothing, etiquetadora)

                Catch ex As Exception
                    ' Any failure while querying or building the text is shown to the user and
                    ' reported as False, and nothing is printed.
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class

        ''' <summary>
        ''' Master for box types over TB_TIPOS_CAJA, listed by the ORDEN column, with tares, an
        ''' id-matching pattern and robot numbers per type.
        ''' </summary>
        Public Class __ProduccionTiposCaja
            Inherits __Maestro

            Sub New(ByVal cnxE As __Conexion)
                MyBase.New(cnxE, "TiposCaja", _
                    __Maestro.Crear_DD("TB_TIPOS_CAJA", "TCAJ", "", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0),
                    "Tipos de cajas", 12, __Conexion.BasesDeDatos.Empresa)
                Me.CampoOrden = "ORDEN"

            End Sub

            ''' <summary>
            ''' An unknown type returns 0 and leaves the lid tare and strap count arguments as the
            ''' caller passed them.
            ''' </summary>
            Public Function TaraCaja(ByVal tipoCaja As String, Optional ByRef taraTapa As Decimal = 0, Optional ByRef numeroFlejes As Integer = 0) As Decimal
                TaraCaja = 0
                Dim dr As Object() = Me.ValorCampos(tipoCaja, "Tara,TaraTapa,Flejes", False)
                If dr Is Nothing Then Exit Function
                taraTapa = _DB.A_Decimal(dr(1))
                numeroFlejes = _DB.A_Integer(dr(2))
                TaraCaja = _DB.A_Decimal(dr(0))
            End Function

            Function DimeTipoCajaDadoIdContainer(ByVal idCaja As String) As String
                Dim t As String
                ' The LIKE is reversed: the scanned id is the value and each type's PlantillaId is
                ' the pattern, e.g. a pattern CX% matches ids starting with CX. Sorting by Orden
                ' makes the lowest-ordered match come first.
                t = "SELECT Codigo FROM " & Tabla & " WHERE " & idCaja.SQL_EntreComillas("'") & " LIKE PlantillaId ORDER BY Orden"
                Return _DB.DimeValorCampo(t)
            End Function
            Function DimeDataRowDadoIdContainer(ByVal idCaja As String) As DataRow
                Dim t As String
                t = "SELECT * FROM " & Tabla & " WHERE " & idCaja.SQL_EntreComillas("'") & " LIKE PlantillaId ORDER BY Orden"
                Return _DB.DimeDataRow(t)
            End Function

            ''' <summary>
            ''' se usa desde el robot
            ''' </summary>
            ''' <param name="codBarrasCaja"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Function DimeNumCajaRobot(ByVal codBarrasCaja As String) As Integer
                ' Wrapper over the barcode overload of DimeTipoCaja that keeps only the robot box
                ' number, giving 0 when no type matches.
                Dim numCajaRobot As Integer = 0
                DimeTipoCaja(codBarrasCaja, numCajaRobot:=numCajaRobot)
                Return numCajaRobot
            End Function

            ''' <summary>
            ''' Dada una etiqueta de caja comp euesto[codigotipocaja + idcaja , devuelve el codigo de caja
            ''' </summary>
            ''' <param name="codBarrasCaja"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Function DimeTipoCaja(ByVal codBarrasCaja As String, Optional ByRef nombre As String = "", Optional ByRef numCajaRobot As Integer = 0) As String
                ' Blank input returns an empty code and clears both output arguments without
                ' querying.
                If String.IsNullOrWhiteSpace(codBarrasCaja) Then
                    numCajaRobot = 0
                    nombre = ""
                    Return ""
                End If

                ' Unlike DimeTipoCajaDadoIdContainer, this skips annulled types and types without
                ' a pattern, and also returns name and robot number.
                Dim sql As String = "SELECT CODIGO,NOMBRE,NumCajaRobot FROM " & Me.Tabla & " WHERE PlantillaId IS NOT NULL
                                            AND " & codBarrasCaja.SQL_EntreComillas("'") & " LIKE PlantillaId
                                            AND FechaAnulacion IS NULL
                                            ORDER BY Orden"
                Dim dr As DataRow = _DB.DimeDataRow(sql)
                If dr Is Nothing Then
                    nombre = ""
                    numCajaRobot = 0
                    Return ""
                Else
                    nombre = dr(1).ToString
                    numCajaRobot = _DB.A_Integer(dr(2))
                    Return dr(0).ToString
                End If
            End Function

            ''' <summary>
            ''' Dado el numero de caja del robot, devuelve el codigo de caja
            ''' </summary>
            ''' <param name="NumCajaRobot"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Function DimeTipoCaja(ByVal NumCajaRobot As Integer, Optional ByVal CajaDefectoSiHayVarias As String = "", Optional ByRef numCajasTorre As Integer = 0) As String
                ' A robot number of 0, no match or an error returns the default code. A single
                ' match returns that code. Among several, it returns the one equal to the default
                ' ignoring case, or else the last one in descending order, i.e. the lowest Orden.
                Try
                    numCajasTorre = 0
                    If NumCajaRobot = 0 Then
                        Return CajaDefectoSiHayVarias

                    End If
                    Dim tx As String

                    tx = "SELECT " & Me.CampoCodigo(False) & ",NumCajasTorre FROM " & Me.Tabla & " WHERE NumCajaRobot=" & NumCajaRobot.ToString()
                    tx += " ORDER BY " & Me.CampoOrden & " DESC," & Me.CampoCodigo(False) & " DESC"

                    Dim dt As DataTable = _DB.DataTable(tx, Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        Return CajaDefectoSiHayVarias
                    ElseIf dt.Rows.Count = 1 Then
                        numCajasTorre = _DB.A_Integer(dt.Rows(0).Item(1))
                        Return dt.Rows(0).Item(0).ToString
                    Else
                        Dim res As String = ""
                        ' numCajasTorre is overwritten on each row, so it ends holding the value
                        ' of the row actually returned.
                        For Each dr As DataRow In dt.Rows
                            res = dr.Item(0).ToString()
                            numCajasTorre = _DB.A_Integer(dr.Item(1))
                            If res.ToUpper = CajaDefectoSiHayVarias.ToUpper Then Return res
                        Next
                        Return res
                    End If

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return CajaDefectoSiHayVarias
                End Try

            End Function

        End Class

        ''' <summary>
        ''' Master for pallet types over TB_TIPOS_PALET, ordered by Orden, holding tare, an
        ''' editable-tare flag and an id-matching pattern.
        ''' </summary>
        Public Class __ProduccionTiposPalet
            Inherits __Maestro

            Sub New(ByVal cnxE As __Conexion)
                MyBase.New(cnxE, "TiposPalet", _
                    __Maestro.Crear_DD("TB_TIPOS_PALET", "TPL", "", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0),
                    "Tipos de palets", 12, __Conexion.BasesDeDatos.Empresa)
                Me.CampoOrden = "Orden"
            End Sub

            ''' <summary>
            ''' Reads the tare and whether it is editable. Only when both the flag and preguntar are
            ''' set does it prompt with the stored tare prefilled and use the entered value,
            ''' converted with CDec.
            ''' </summary>
            Public Function TaraPalet(ByVal tipoPalet As String, Optional ByRef taraEditable As Boolean = False, Optional ByVal preguntar As Boolean = False) As Decimal
                taraEditable = Me.ValorCampo_s(tipoPalet, "TaraEditable", False).A_Boolean
                Dim Tara As Decimal = Me.ValorCampo_s(tipoPalet, "Tara", False).A_Decimal
                If taraEditable AndAlso preguntar Then
                    Dim cad As String = Tara.ToString()
                    If StrInputBox("TARA PALET (" & tipoPalet & ")", cad, True, False, "", False, False, True, False) Then Tara = CDec(cad)
                End If
                Return Tara
            End Function
            Function DimeTipoPaletDadoIdContainer(ByVal idPalet As String) As String
                Dim t As String
                ' Same reversed LIKE as for boxes: each pallet type's PlantillaId is the pattern
                ' tested against the scanned id, lowest Orden first.
                t = "SELECT Codigo FROM " & Tabla & " WHERE " & idPalet.SQL_EntreComillas("'") & " LIKE PlantillaId ORDER BY Orden"
                Return _DB.DimeValorCampo(t)
            End Function
            Function DimeDataRowDadoIdContainer(ByVal idPalet As String) As DataRow
                Dim t As String
                ' Returns the whole pallet type row for the first pattern match, by Orden, rather
                ' than just its code.
                t = "SELECT * FROM " & Tabla & " WHERE " & idPalet.SQL_EntreComillas("'") & " LIKE PlantillaId ORDER BY Orden"
                Return _DB.DimeDataRow(t)
            End Function
        End Class

    End Class

End Class
