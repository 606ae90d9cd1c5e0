' Builds and runs the stock summary queries behind the form's MP and PT grids, and lets the user
' overwrite prices on stored stock rows. DimeSqlLista assembles an aggregated SELECT from the
' option checkboxes, the optional cut-off date and an origin filter. It also records, in the
' shared _ColPeso, _ColCantidad, _ColImpCompra and _ColImpVenta fields, the indices used to mark
' total and format columns. RellenaLV calls it once for the MP grid and once or twice for the PT
' grid, keeping each command in _UltimaSqlMP and _UltimaSqlPT. The price actions take the article
' code from the first column of the selected grid row, offer the latest positive stored price as
' the default and run an UPDATE limited to that article.
Imports DorraLor
Imports SW
Imports SW.Util
Imports SW.Form.Control.LV
Imports StrExtensiones
Imports CalriRia

Namespace StrTrazabilidad
Partial Public Class FAlmacen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns are appended in a fixed order: code, name, net weight, units and record count, then
    ''' each checked grouping option, then quantity and unit, pallet/box/unit totals and the two
    ''' price/amount pairs. Each grouping option adds its expression to the GROUP BY list
    ''' (Sp_NoComunes) and moves the three _Col indices and NNumColumnas on by one. All options
    ''' except TipoRegistro and the third party also go into the ORDER BY list (Sp_NoGrupo). EsPT
    ''' switches from the MP table to the company PT table and uses weight as the quantity.
    ''' </summary>
    Private Function DimeSqlLista(EsPT As Boolean, Tipo_RTG As String, ByRef PropColumnas As PropiedadesColumnas(), Optional OmitirOrder As Boolean = False) As String
        Try
            Dim s As String = ""
            Dim Sp_NoComunes As String = ""
            Dim Sp_NoGrupo As String = ""
            Dim Campo As String
            Dim ReferenciaFecha As String 'Código para poner las fechas
            Dim NNumColumnas As Integer 'Total columnas
            '25/09/2010 Pondremos el total de columnas sobre la marcha para evitar tocar aquí cada vez que les damos por meter una nueva columna
            _ColPeso = 2
            ' With no option checked, _ColCantidad stays 5, _ColImpCompra ends at 8 and
            ' _ColImpVenta at 10 after the fixed +2 steps below, all inside an 11-entry
            ' PropColumnas.
            _ColCantidad = 5 '15/11/11 (C:4+1)
            _ColImpCompra = 6
            _ColImpVenta = 8 '17/12/11: (C:7+1)
            Sp_NoComunes = ""
            Sp_NoGrupo = ""

            s = "SELECT E.COD_ARTICULO AS Codigo,A.NOMBRE AS Nombre"
            s = s & ",SUM(E.PESO_BRUTO-E.TARA) AS PesoNeto"
            ' Units come from N_ELEM for PT rows and from NUM_BULTOS for MP rows.
            If EsPT Then
                s = s & ",SUM(E.N_ELEM) AS Uds" 'ES PT
            Else
                s = s & ",SUM(E.NUM_BULTOS) AS Uds"
            End If
            s = s & ",COUNT(E.ID) AS Registros"
            ' Counts only the five fixed leading columns; the trailing fixed columns are added
            ' further down in steps of two.
            NNumColumnas = 5 '-1 Base 0


            ' TipoRegistro gets no alias and, like the third-party column below, joins the GROUP
            ' BY but not the ORDER BY.
            If ChTipoRegistro.Checked Then
                Campo = ",E.TipoRegistro"
                s = s & Campo
                Sp_NoComunes = Sp_NoComunes & Campo
                _ColCantidad += 1
                _ColImpCompra += 1
                _ColImpVenta += 1
                NNumColumnas += 1
            End If

            ' The trimmed text is written back to the box, so the appended time is visible to the
            ' user. A bare day with no ':' or space becomes that day at 23:59:59, so the cut-off
            ' covers the whole day. Text that is not a date leaves the query without the movement
            ' join.
            TFechaCalculo.Text = TFechaCalculo.Text.Trim
            If IsDate(TFechaCalculo.Text) Then
                If InStr(TFechaCalculo.Text, ":") = 0 And InStr(TFechaCalculo.Text, " ") = 0 Then TFechaCalculo.Text &= " 23:59:59"
            End If

            If ChUbica.Checked Then
                ' For MP with a cut-off date, the location comes from the movement join built
                ' below and falls back to the current COD_UBICACION when the element has no later
                ' movement. PT always uses the current location.
                If IsDate(TFechaCalculo.Text) And Not EsPT Then
                    Campo = ",COALESCE(M.Ubica,E.COD_UBICACION)"
                Else
                    Campo = ",E.COD_UBICACION"
                End If

                s = s & Campo & " AS Ubicacion"
                ' Same pattern for each grouping option: the unaliased expression goes to the
                ' GROUP BY and ORDER BY lists, and every index after it shifts by one.
                Sp_NoComunes = Sp_NoComunes & Campo
                Sp_NoGrupo = Sp_NoGrupo & Campo
                _ColCantidad += 1
                _ColImpCompra += 1
                _ColImpVenta += 1
                NNumColumnas += 1
            End If

            If ChMarcas.Checked Then
                Campo = ",E.MARCA"
                s = s & Campo & " AS Marca"
                Sp_NoComunes = Sp_NoComunes & Campo
                Sp_NoGrupo = Sp_NoGrupo & Campo
                _ColCantidad += 1
                _ColImpCompra += 1
                _ColImpVenta += 1
                NNumColumnas += 1
            End If

            If ChPalet.Checked Then
                Campo = ",E.COD_PALET"
                s = s & Campo & " AS Palet"
                Sp_NoComunes = Sp_NoComunes & Campo
                Sp_NoGrupo = Sp_NoGrupo & Campo
                _ColCantidad += 1
                _ColImpCompra += 1
                _ColImpVenta += 1
                NNumColumnas += 1
            End If

            If ChTipoCaja.Checked Then
                Campo = ",E.TipoCaja"
                s = s & Campo & " AS TipoCaja"
                Sp_NoComunes = Sp_NoComunes & Campo
                Sp_NoGrupo = Sp_NoGrupo & Campo
                _ColCantidad += 1
                _ColImpCompra += 1
                _ColImpVenta += 1
                NNumColumnas += 1
            End If

            If ChFechaProduccion.Checked Then
                Dim CampoF As String = ""
                ' Style 103 renders the chosen date as dd/mm/yyyy text, so rows group by calendar
                ' day. Index 0 picks the production date (FECHA for PT, FECHA_PROD for MP), 1
                ' picks FECHA_CAD and 2 picks FECHA_PREF.
                If CoFecha.SelectedIndex = 0 Then
                    If EsPT Then
                        Campo = ",CONVERT(VARCHAR(10),E.FECHA,103)"
                        ' The PT aliases omit AS; T-SQL accepts a bare alias after the expression,
                        ' so both branches yield the same column name.
                        CampoF = "FechaProd"
                    Else
                        Campo = ",CONVERT(VARCHAR(10),E.FECHA_PROD,103)"
                        CampoF = " AS FechaProd"
                    End If
                ElseIf CoFecha.SelectedIndex = 1 Then
                    If EsPT Then
                        Campo = ",CONVERT(VARCHAR(10),E.FECHA_CAD,103)"
                        CampoF = "FechaCad"
                    Else
                        Campo = ",CONVERT(VARCHAR(10),E.FECHA_CAD,103)"
                        CampoF = " AS FechaCad"
                    End If
                ElseIf CoFecha.SelectedIndex = 2 Then
                    If EsPT Then
                        Campo = ",CONVERT(VARCHAR(10),E.FECHA_PREF,103)"
                        CampoF = "FechaPref"
                    Else
                        Campo = ",CONVERT(VARCHAR(10),E.FECHA_PREF,103)"
                        CampoF = " AS FechaPref"
                    End If
                End If
                s = s & Campo & CampoF
                Sp_NoComunes = Sp_NoComunes & Campo
                Sp_NoGrupo = Sp_NoGrupo & Campo
                _ColCantidad += 1
                _ColImpCompra += 1
                _ColImpVenta += 1
                NNumColumnas += 1
            End If

            If ChTercero.Checked Then
                ' PT groups by the sale customer; MP groups by supplier only under the R filter,
                ' and by customer otherwise.
                If EsPT Then
                    Campo = ",E.COD_VENTA"
                    s = s & Campo & " AS Cliente"
                Else
                    If Tipo_RTG = "R" Then
                        Campo = ",E.PROVEEDOR"
                        s = s & Campo & " AS Proveedor"
                    Else
                        Campo = ",E.cod_CLIENTE"
                        s = s & Campo & " AS Cliente"
                    End If
                End If

                Sp_NoComunes = Sp_NoComunes & Campo
                _ColCantidad += 1
                _ColImpCompra += 1
                _ColImpVenta += 1
                NNumColumnas += 1

            End If

            ' PT quantity is net weight with a constant 'KG' unit. MP uses CantidadDestino with
            ' its own E.Ud, which is why the MP GROUP BY also carries E.Ud.
            If EsPT Then
                s = s & ",SUM(E.PESO_BRUTO-E.TARA) AS Cantidad,'KG' AS Ud"
            Else
                s = s & ",SUM(E.CantidadDestino) AS Cantidad,E.Ud"
            End If

            s = s & ",SUM(E.NumPalets) AS Palets,SUM(E.NumCajas) AS Cajas,SUM(E.NumUnidades) AS Unidades"
            _ColImpCompra += 2
            _ColImpVenta += 2

            NNumColumnas += 2

            If EsPT Then
                ' The average price is weighted by quantity. NULLIF turns zero prices into NULL,
                ' so those rows add nothing to the numerator while their quantity still counts in
                ' the divisor: 10 kg at 2 plus 10 kg at 0 gives 20/20 = 1. NULLIF on the divisor
                ' yields NULL instead of a division error when the total quantity is 0.
                s = s & ",SUM((E.PESO_BRUTO-E.TARA)*NULLIF(E.PRECIO_ALMACEN,0))/NULLIF(SUM(E.PESO_BRUTO-E.TARA),0) AS PrecioC,SUM((E.PESO_BRUTO-E.TARA)*NULLIF(E.PRECIO_ALMACEN,0)) AS [Imp.Compra]"
            Else
                s = s & ",SUM(E.CantidadDestino*NULLIF(E.PRECIO_COMPRA,0))/NULLIF(SUM(E.CantidadDestino),0) AS PrecioC,SUM(E.CantidadDestino*NULLIF(E.PRECIO_COMPRA,0)) AS [Imp.Compra]"
            End If
            NNumColumnas += 2

            If EsPT Then
                s = s & ",SUM((E.PESO_BRUTO-E.TARA)*NULLIF(E.PrecioVenta,0))/NULLIF(SUM(E.PESO_BRUTO-E.TARA),0) AS PrecioV,SUM((E.PESO_BRUTO-E.TARA)*NULLIF(E.PrecioVenta,0)) AS [Imp.Venta]"
            Else
                s = s & ",SUM(E.CantidadDestino*NULLIF(E.PrecioVenta,0))/NULLIF(SUM(E.CantidadDestino),0) AS PrecioV,SUM(E.CantidadDestino*NULLIF(E.PrecioVenta,0)) AS [Imp.Venta]"
            End If
            NNumColumnas += 2

            If EsPT Then
                ' PT reads the company PT table through DimeFiltroPT with alias E; MP reads
                ' DimeTabla() through DimeFiltroMP.
                s = s & " FROM " & _ST.Core.Empresa.TablaPT & " E WITH(NOLOCK) JOIN ARTICULOS A WITH(NOLOCK) ON A.COD_ARTICULO=E.COD_ARTICULO "
                s = s & "WHERE " & DimeFiltroPT(True, "E")
            Else
                s = s & " FROM " & DimeTabla() & " E WITH(NOLOCK) JOIN ARTICULOS A WITH(NOLOCK) ON A.COD_ARTICULO=E.COD_ARTICULO "
                If IsDate(TFechaCalculo.Text) Then
                    ReferenciaFecha = _Sesion.Db.SQL.A_Fecha(CDate(TFechaCalculo.Text), False)
                    ' For each element, the inner query finds its first movement strictly after
                    ' the cut-off. The Origen of that movement is taken as the location the
                    ' element held at the cut-off. The LEFT JOIN keeps elements with no later
                    ' movement, leaving their M columns NULL.
                    s = s & " LEFT OUTER JOIN ("
                    s = s & "SELECT K.Elemento,K.Origen Ubica,K.Fecha FROM TB_ALMACEN_MOV K JOIN "
                    s = s & "(SELECT Elemento,Min(Fecha) Fecha FROM TB_ALMACEN_MOV WHERE Fecha>" & ReferenciaFecha
                    s = s & " GROUP BY Elemento) PROV ON K.ELEMENTO=PROV.ELEMENTO AND K.FECHA=PROV.FECHA"
                    s = s & ") M ON E.ID=M.Elemento "
                End If

                s = s & "WHERE " & DimeFiltroMP(False)

                '21/02/2011 Filtramos más por datos conocidos
                Select Case Tipo_RTG
                    ' R keeps reception and slaughter rows, T keeps transformation and regrouping
                    ' rows, and G keeps regrouping only. An empty Tipo_RTG adds no Origen filter.
                    Case "R"
                        s = s & " AND (E.Origen=" & _Sesion.Db.SQL.PonComillas("Recepcion") & " OR E.Origen=" & _Sesion.Db.SQL.PonComillas("Matanza") & ")"
                    Case "T"
                        s = s & " AND (E.Origen=" & _Sesion.Db.SQL.PonComillas("Transformacion") & " OR E.Origen=" & _Sesion.Db.SQL.PonComillas("Reagrupacion") & ")"
                    Case "G"
                        s = s & " AND E.Origen=" & _Sesion.Db.SQL.PonComillas("Reagrupacion")
                End Select

            End If

            ' Every non-aggregated output column must appear here: the fixed code and name, the MP
            ' unit, and each optional column collected in Sp_NoComunes.
            s = s & " GROUP BY E.COD_ARTICULO,A.NOMBRE"
            If EsPT Then
            Else
                s = s & ",E.Ud"
            End If

            s = s & Sp_NoComunes
            ' ORDER BY is left out when this SELECT is the first half of a UNION, because SQL
            ' Server accepts ORDER BY only at the end of the combined statement.
            If Not OmitirOrder Then
                s = s & " ORDER BY E.COD_ARTICULO" & Sp_NoGrupo
            End If

            ' PropColumnas is rebuilt on each call, with one entry per counted column. The weight,
            ' units (index 3), quantity and amount entries are marked for totals, and the entry
            ' just before each amount gets the currency format.
            ReDim PropColumnas(NNumColumnas - 1)
            For i As Integer = 0 To NNumColumnas - 1
                PropColumnas(i).Columna = i
            Next

            PropColumnas(_ColPeso).Sumar = True
            PropColumnas(_ColPeso).Formato = _ST.Core.FormatoPeso

            PropColumnas(3).Sumar = True

            PropColumnas(_ColCantidad).Formato = _ST.Core.FormatoPeso
            PropColumnas(_ColCantidad).Sumar = True

            If _ColImpCompra > 0 Then
                PropColumnas(_ColImpCompra).Sumar = True
                PropColumnas(_ColImpCompra - 1).Formato = _ST.Core.Empresa.FormatoMoneda
                PropColumnas(_ColImpCompra).Formato = _ST.Core.Empresa.FormatoMoneda
            End If
            If _ColImpVenta > 0 Then
                PropColumnas(_ColImpVenta).Sumar = True
                PropColumnas(_ColImpVenta - 1).Formato = _ST.Core.Empresa.FormatoMoneda
                PropColumnas(_ColImpVenta).Formato = _ST.Core.Empresa.FormatoMoneda
            End If

            Return s
        Catch ex As Exception
            ' On any error the message is shown and an empty command is returned to the caller.
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Refreshes both grids and returns True when no exception occurs; otherwise it shows the error
    ''' and returns the default False. The shared _Col fields end up describing the last query
    ''' built.
    ''' </summary>
    Public Function RellenaLV() As Boolean
        Try
            Dim cmd As String
            Dim PropColumnas As PropiedadesColumnas()

            ' Grid managers are created on first use under the names AlmacenMP and AlmacenPT, then
            ' reused on later refreshes.
            If _Grid_MP Is Nothing Then _Grid_MP = New XtraGridManager(GridMP, _Sesion.Db, "AlmacenMP", "", "")
            If _Grid_PT Is Nothing Then _Grid_PT = New XtraGridManager(GridPT, _Sesion.Db, "AlmacenPT", "", "")

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            LPesoNeto.Text = ""
            LImporteCoste.Text = ""
            LImporteVenta.Text = ""

            PropColumnas = Nothing

            TSL_Info.Text = "Filtrando.1.."

            ' With the old-tables option visible and checked, MP lists every origin. Otherwise tab
            ' index 3 also lists every origin, and any other tab restricts the list to reception
            ' and slaughter rows.
            If ChTablasAntiguas.Visible And ChTablasAntiguas.Checked Then
                'Listas de MP
                cmd = DimeSqlLista(False, "", PropColumnas)
            Else
                Select Case TSC_Tipo.SelectedIndex
                    Case 3 'Recepción
                        cmd = DimeSqlLista(False, "", PropColumnas)
                    Case Else
                        cmd = DimeSqlLista(False, "R", PropColumnas)
                End Select
            End If
            ' The command is stored even when the panel is collapsed and the grid is not filled.
            _UltimaSqlMP = cmd

            If Not SplitC.Panel1Collapsed Then
                If _Grid_MP.RellenaLista(_Grid_MP.TipoLista, CodigoLista(), cmd, "") Then
                    If _ColImpCompra > 0 Then
                    End If
                    If _ColImpVenta > 0 Then
                    End If
                End If
            End If

            TSL_Info.Text = "Filtrando.PT.."
            If ChTablasAntiguas.Visible And ChTablasAntiguas.Checked Then
                'Listas de PT
                cmd = DimeSqlLista(True, "", PropColumnas)
            Else
                'En la nueva versión el PT_Produccion se mostrará junto con el otro PT
                cmd = DimeSqlLista(False, "T", PropColumnas, ChUnion.Checked)

                ' With ChUnion checked, transformation and regrouping rows from the MP table are
                ' combined with the PT table in one result, which is why the first SELECT was
                ' built without ORDER BY. UNION merges aggregated rows that are identical in both
                ' halves, and the column names come from the first SELECT.
                If ChUnion.Checked Then
                    cmd &= " UNION " & DimeSqlLista(True, "", PropColumnas)
                End If

            End If
            _UltimaSqlPT = cmd

            If Not SplitC.Panel2Collapsed Then
                If _Grid_PT.RellenaLista(_Grid_PT.TipoLista, CodigoLista(), cmd, "") Then
                End If
            End If


            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            ' Runs after success or failure, so the status text and cursor are always restored.
            TSL_Info.Text = ""
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Function

    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles RehacerListaToolStripMenuItem.Click, TSB_RehacerLista.Click
        ' Shared by the toolbar button and the menu item; the Boolean result is not checked.
        RellenaLV()
    End Sub

    Private Sub ChFechaProduccion_CheckedChanged(sender As Object, e As EventArgs) Handles ChFechaProduccion.CheckedChanged
        ' DimeSqlLista reads the date-kind combo only when the date column is requested, so the
        ' combo is shown only then.
        CoFecha.Visible = ChFechaProduccion.Checked
    End Sub

    Private Sub ComprobarCantidadesMenuItem_Click(sender As Object, e As EventArgs) Handles ComprobarCantidadesMenuItem.Click
        Try
            Dim s As String
            Dim reg As Integer

            ' Realigns Cantidad with each article's pricing type within the current MP filter:
            ' TIPO_PRECIO 0 takes the net weight and TIPO_PRECIO 1 takes the bundle count. Each
            ' UPDATE touches only rows whose Cantidad differs, and the row count returned by
            ' EjecutarSql is shown after each step.
            s = "UPDATE ELEM_RECEPCION SET Cantidad=E.PESO_BRUTO-E.TARA "
            s = s & " FROM ELEM_RECEPCION E,ARTICULOS A WHERE A.COD_ARTICULO=E.COD_ARTICULO AND E.Cantidad<>E.PESO_BRUTO-E.TARA AND A.TIPO_PRECIO=0 AND " & DimeFiltroMP(False)
            reg = _Sesion.Db.EjecutarSql(s, False)
            MsgBox("Se han corregido " & reg & " registros (por peso)")


            s = "UPDATE ELEM_RECEPCION SET Cantidad=E.NUM_BULTOS "
            s = s & " FROM ELEM_RECEPCION E,ARTICULOS A WHERE A.COD_ARTICULO=E.COD_ARTICULO AND E.Cantidad<>E.NUM_BULTOS AND A.TIPO_PRECIO=1 AND " & DimeFiltroMP(False)
            reg = _Sesion.Db.EjecutarSql(s, False)
            MsgBox("Se han corregido " & reg & " registros (por ud)")

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_MP_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_MP_Copiar.Click
        ' Does nothing until RellenaLV has created the grid manager.
        If _Grid_MP IsNot Nothing Then _Grid_MP.Copiar(False, False)
    End Sub

    Private Sub TSB_PT_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_PT_Copiar.Click
        If _Grid_PT IsNot Nothing Then _Grid_PT.Copiar(False, False)
    End Sub

    ''' <summary>
    ''' Tipo 1 and 2 read purchase and sale prices from the MP table; 3 and 4 read warehouse and
    ''' sale prices from the PT table. Only positive prices are considered, and ORDER BY FECHA DESC
    ''' puts the newest first. An empty code or any other Tipo leaves the function with the default
    ''' 0.
    ''' </summary>
    Private Function DimeUltimoPrecio(CodArt As String, Tipo As Integer) As Double
        Try
            If CodArt = "" Then Exit Function
            Dim s As String = ""
            Select Case Tipo
                Case 1 'MP Compra
                    s = "SELECT PRECIO_COMPRA FROM " & DimeTabla() & " WITH(NOLOCK) WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArt) & " AND PRECIO_COMPRA>0 ORDER BY FECHA DESC"
                Case 2 'MP Venta
                    s = "SELECT PrecioVenta FROM " & DimeTabla() & " WITH(NOLOCK) WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArt) & " AND PrecioVenta>0 ORDER BY FECHA DESC"
                Case 3 'PT Compra
                    s = "SELECT PRECIO_ALMACEN FROM " & _ST.Core.Empresa.TablaPT & " WITH(NOLOCK) WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArt) & " AND PRECIO_ALMACEN>0 ORDER BY FECHA DESC"
                Case 4 'PT Venta
                    s = "SELECT PrecioVenta FROM " & _ST.Core.Empresa.TablaPT & " WITH(NOLOCK) WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArt) & "  AND PrecioVenta>0 ORDER BY FECHA DESC"
            End Select

            If s <> "" Then
                ' The first field of the returned values is taken as the price; no result gives 0.
                Dim m() As Object = _Sesion.Db.DimeValorCampos(s)
                If m Is Nothing Then
                    Return 0
                Else
                    Return _Sesion.Db.A_Double(m(0))
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Prompts for a new price, with the latest positive one as the default, and writes it to
    ''' ELEM_RECEPCION rows of that article whose FECHA_ENTRADA is NULL. The rows are limited to
    ''' Origen Recepcion when EsMp and to Transformacion otherwise. Returns True only when the
    ''' UPDATE ran; an empty code, a cancelled prompt or a refused zero price return False.
    ''' </summary>
    Private Function CambiarPrecioElemAlmacen(CodArt As String, EsCompra As Boolean, EsMp As Boolean) As Boolean
        Try
            If CodArt = "" Then
                MsgBox("Seleccione la línea cuyos precios desea cambiar.")
            Else
                Dim PrecioDouble As Double
                Dim PrecioS As String
                Dim Where As String
                Dim Mensaje As String
                Dim Campo As String
                Dim OnlyCero As Boolean

                If EsCompra Then
                    Campo = "PRECIO_COMPRA"
                    PrecioS = Format(DimeUltimoPrecio(CodArt, 1), "")
                    PrecioS = InputBox("Precio de COMPRA del artículo '" & CodArt & "':", "", PrecioS)
                Else
                    Campo = "PrecioVenta"
                    PrecioS = Format(DimeUltimoPrecio(CodArt, 2), "")
                    PrecioS = InputBox("Precio mínimo de VENTA del artículo '" & CodArt & "':", "", PrecioS)
                End If

                ' InputBox returns an empty string when cancelled, so empty input aborts without
                ' touching any data.
                If PrecioS <> "" Then
                    PrecioDouble = PrecioS.A_Double
                    ' A zero price is written only after explicit confirmation.
                    If PrecioDouble = 0 Then
                        If MsgBox("¿Asigno un precio igual a cero?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            DarMensaje("Cancelado")
                            Exit Function
                        End If
                    End If

                    Where = "UPDATE ELEM_RECEPCION SET " & Campo & "=" & _Sesion.Db.SQL.A_Numero(PrecioDouble)
                    Where = Where & " WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArt) & " AND FECHA_ENTRADA IS NULL"

                    If EsMp Then
                        Where = Where & " AND Origen='Recepcion'"
                    Else
                        Where = Where & " AND Origen='Transformacion'"
                    End If

                    '10/05/2016 Si estamos cambiando el precio de compra de MP, no se puede cambiar nada que no sea a cero
                    If EsMp And EsCompra Then
                        ' For MP purchase prices the zero-only restriction is forced, so purchase
                        ' prices already set are not overwritten from here. Sale prices and non-MP
                        ' purchase prices let the user choose.
                        MsgBox("Sólo se asignará a los que no tienen precio de compra.")
                        OnlyCero = True
                    Else
                        Mensaje = "¿Cambio únicamente los que tengan precio=0? (Pulsar NO para cambiar todos, incluso los que tienen otro asignado)"
                        If MsgBox(Mensaje, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then OnlyCero = True
                    End If

                    ' NULL is treated as no price, the same as 0.
                    If OnlyCero Then
                        Where = Where & " AND (" & Campo & "=0 OR " & Campo & " IS NULL)"
                    End If

                    Dim nRegs As Integer = _Sesion.Db.EjecutarSql(Where, False)
                    MsgBox(nRegs & " registros afectados")
                    Return True
                Else
                    DarMensaje("Cancelado")
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function AsignarPrecioMP(EsCompra As Boolean) As Boolean
        Try
            If _Grid_MP IsNot Nothing Then
                ' Column 0 of the grid row is the article code, the first column of the list
                ' query.
                Dim tr As DataRow = _Grid_MP.FilaActual()
                If tr Is Nothing Then Exit Function
                Dim CodArt As String = tr(0).ToString

                CambiarPrecioElemAlmacen(CodArt, EsCompra, True)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function AsignarPrecioPT(EsCompra As Boolean) As Boolean
        Try
            If _Grid_PT IsNot Nothing Then
                Dim tr As DataRow = _Grid_PT.FilaActual()
                If tr Is Nothing Then Exit Function
                Dim CodArt As String = tr(0).ToString
                ' The PT price target follows the same old-tables switch used to build the PT
                ' list: either the PT table or the ELEM_RECEPCION transformation rows.
                If ChTablasAntiguas.Visible And ChTablasAntiguas.Checked Then
                    Call CambiarPrecioPT(CodArt, EsCompra)
                Else
                    CambiarPrecioElemAlmacen(CodArt, EsCompra, False)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Same prompt flow as CambiarPrecioElemAlmacen, applied to the company PT table and restricted
    ''' to rows with no FECHA_VENTA and to the current PT filter. Here the forced zero-only case is
    ''' the sale price, while a cost change asks the user.
    ''' </summary>
    Private Function CambiarPrecioPT(CodArt As String, EsCompra As Boolean) As Boolean
        Try
            If CodArt = "" Then Exit Function
            Dim PrecioDouble As Double
            Dim Mensaje As String
            Dim Campo As String
            Dim Where As String
            Dim PrecioS As String
            Dim OnlyCero As Boolean

            If EsCompra = True Then
                Campo = "PRECIO_ALMACEN"
                PrecioS = Format(DimeUltimoPrecio(CodArt, 3), "")
                PrecioS = InputBox("Precio de COSTE del artículo '" & CodArt & "':", "", PrecioS)
            Else
                Campo = "PrecioVenta"
                PrecioS = Format(DimeUltimoPrecio(CodArt, 4), "")
                PrecioS = InputBox("Precio mínimo de VENTA del artículo '" & CodArt & "':", "", PrecioS)
            End If

            If PrecioS <> "" Then
                PrecioDouble = PrecioS.A_Double
                If PrecioDouble = 0 Then
                    If MsgBox("¿Asigno un precio igual a cero?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        DarMensaje("Cancelado")
                        Exit Function
                    End If
                End If

                Where = "UPDATE " & _ST.Core.Empresa.TablaPT & " SET " & Campo & "=" & _Sesion.Db.SQL.A_Numero(PrecioDouble)
                Where = Where & " WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArt) & " AND FECHA_VENTA IS NULL"
                If EsCompra = False Then
                    MsgBox("Sólo se asignará a los que no tienen precio de compra.")
                    OnlyCero = True
                Else
                    Mensaje = "¿Cambio únicamente los que tengan precio=0? (Pulsar NO para cambiar todos, incluso los que tienen otro asignado)"
                    If MsgBox(Mensaje, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then OnlyCero = True
                End If

                If OnlyCero Then
                    Where = Where & " AND (" & Campo & "=0 OR " & Campo & " IS NULL)"
                End If

                ' DimeFiltroPT is called with an empty alias because this UPDATE names the table
                ' without one; a blank filter adds nothing.
                Dim NFiltro As String = DimeFiltroPT(False, "")
                If NFiltro.Trim <> "" Then Where = Where & " AND " & NFiltro

                Dim nRegs As Integer = _Sesion.Db.EjecutarSql(Where, False)
                MsgBox(nRegs & " registros afectados")
            Else
                DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub AsignarPrecioDeCOMPRAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarPrecioDeCOMPRAToolStripMenuItem.Click
        ' These menu actions work on the MP grid; True selects the purchase price and False the
        ' minimum sale price.
        Call AsignarPrecioMP(True)
    End Sub

    Private Sub AsignarPrecioMínimoDeVENTAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarPrecioMínimoDeVENTAToolStripMenuItem.Click
        Call AsignarPrecioMP(False)
    End Sub

    Private Sub EditarLosPreciosDeLaFichaDeArtículosMenuItem_Click(sender As Object, e As EventArgs) Handles EditarLosPreciosDeLaFichaDeArtículosMenuItem.Click
        Try
            Dim Sql As String

            ' Shows the article master prices ordered by code, regardless of the grid filters.
            Sql = "SELECT COD_ARTICULO,NOMBRE,PRECIO_COMPRA,PRECIO_COSTE_TRANSF,PRECIO_MIN_VENTA"
            Sql = Sql & " FROM ARTICULOS "
            Sql = Sql & " ORDER BY COD_ARTICULO"
            Dim F As New FGrDatos
            F.MostrarLista(_Sesion.Db, Sql, "Lista de artículos con precios de valoración", False, True, False, False, False, Nothing)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
