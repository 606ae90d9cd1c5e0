' Adds event handlers to the delivery-note list form: reassigning the concept on selected orders,
' and a set of sales reports built as SQL over the delivery-note header (alias C), line (alias L)
' and optional third-party (alias T) tables. Every report starts from the same user filter
' returned by DimeFiltro("C", "L"). The third-party table is joined only when CoFiltroTerceros
' holds text. The finished query or DataSet goes to XtraGridManager.MostrarGrid_Listado or
' SW.FGrDatos for display. Failures inside the handlers are caught and shown through MostrarError,
' so a failed report does not leave the form.
Imports CalriRia.StrT.Utilidades
Imports SW.Util

Imports SL
Imports CalriRia

Imports DorraLor
Imports SL.FechaHora
Imports SL.Cadena
Imports NorsaNia.FMaestro

Imports StrTrazabilidad.StrT.Datos

Namespace StrTrazabilidad
Partial Public Class FAlbVLista

    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

    ''' <summary>
    ''' Text box that receives the modification-reason code chosen in BModificados_Click; WithEvents
    ''' lets other handlers react to its changes.
    ''' </summary>
    Public WithEvents TModificados As System.Windows.Forms.TextBox

#End Region

#Region "CONTROL"

    ''' <summary>
    ''' Walks the selected grid rows and calls StrT.Doc.AlbV.AsignarConceptoLineas on each one, then
    ''' shows a summary of messages and the number of orders that succeeded.
    ''' </summary>
    Private Sub ReasignarConceptoMenuItem_Click(sender As Object, e As EventArgs) Handles ReasignarConceptoMenuItem.Click

        ' Permite re-asignar el concepto a los pedidos seleccionados //
        Try

            ' Starts False and becomes True the first time the user accepts a closed order. From
            ' then on no more orders are checked, and True is passed on to AsignarConceptoLineas
            ' for every later row.
            Dim cerrados As Boolean = False

            ' Gathers one line per skipped or reported order plus the final count, and shows them
            ' together after the loop.
            Dim LM As New SW.FListaMensajes
            ' Counts the orders reassigned and also drives the progress bar. A row that is skipped
            ' or fails does not move the bar.
            Dim n As Integer

            PB.Maximum = _StrGrid.GridV.SelectedRowsCount
            PB.Visible = True

            ' Grid.Seleccion returns the keys of the selected rows; empty keys are skipped.
            For Each rw In StrT.Datos.Grid.Seleccion(_StrGrid)
                If rw = "" Then Continue For
                PB.Value = n

                Dim Ok As Boolean = True

                ' si no se ha preguntado 
                If cerrados = False Then

                    Dim fecha As Date
                    Dim cerrado As Boolean
                    Dim modificado As Boolean
                    Dim quien As String = ""
                    Dim Orden As String = ""
                    Dim cOrden As String = ""
                    Dim VE As String = ""

                    ' EstaCerrado fills its ByRef arguments with the order's closing data, but
                    ' only its Boolean result is used here.
                    If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(rw, fecha, cerrado, modificado, quien, Orden, cOrden, VE) Then
                        ' If the user answers No, only this order is skipped. The question is
                        ' asked again for the next closed order, because cerrados stays False.
                        If MsgBox("El pedido esta cerrado.¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' en este caso no preguntamos más
                            cerrados = True
                        Else
                            LM.NuevaLinea("El pedido " & rw & " ya estaba cerrado")
                            Ok = False
                        End If

                    End If
                End If

                If Ok Then
                    ' AsignarConceptoLineas receives the message list so it can add its own lines,
                    ' and only a True result counts toward the total.
                    If StrT.Doc.AlbV.AsignarConceptoLineas(rw, LM, cerrados) Then n += 1
                End If

            Next

            LM.NuevaLinea("")
            LM.NuevaLinea(n & " pedidos re-asignados")
            LM.ShowDialog()

        Catch ex As Exception
            MostrarError(ex, "")

        Finally
            ' Hides the progress bar whether the loop ends normally or with an error.
            PB.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Changing the chosen list clears the grid's stored formats before RellenaLV refills it.
    ''' </summary>
    Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoLista.SelectedIndexChanged

        Try
            _StrGrid.Formatos = Nothing

            RellenaLV()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick

        EditarActual(False)

    End Sub

#End Region

    ''' <summary>
    ''' Shows the last SQL text in a read-only input box, and only when EsAdministrador returns
    ''' True. Any exception here is discarded without a message.
    ''' </summary>
    Private Sub ÚltimaSQLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÚltimaSQLToolStripMenuItem.Click

        Try
            If _ST.Core.Sistema.EsAdministrador(False, "") Then
                StrInputBox("ULTIMA SQL", _UltimaSql, False, False, "", False, True, False, False)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BCuadro_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Each of the four cuadro menu items passes the line column to add up. This one uses KG_REAL,
    ''' kilograms served.
    ''' </summary>
    Private Sub CuadroKgServidosMenuItem_Click(sender As Object, e As EventArgs) Handles CuadroKgServidosMenuItem.Click
        Call ListadoCuadroCentros("KG_REAL")
    End Sub
    ''' <summary>
    ''' Builds a pivot with one row per article and one column per centre, holding the sum of the
    ''' given line column, plus a final Total column. UdsLAMedir is ByRef, so an empty argument is
    ''' changed to KG_REAL in the caller's variable as well. It returns False when validation fails,
    ''' and also when an exception is caught, since the function then ends without a Return.
    ''' </summary>
    Private Function ListadoCuadroCentros(Optional ByRef UdsLAMedir As String = "") As Boolean
        Try

            Dim sClientes As String
            sClientes = Me.TCliente.Text

            ' The article-name lookup below needs a single client code, so an empty filter or a
            ' list separated by ";" is refused.
            If sClientes = "" Or InStr(sClientes, ";") > 0 Then
                MsgBox("Debe seleccionar un solo cliente en los filtros")
                Return False
            End If

            Dim DsFiltro As String
            DsFiltro = DimeFiltro("C", "L")

            Dim dsLista As New DataSet("Cuadro")
            Dim DtLista As New DataTable("Table")
            dsLista.Tables.Add(DtLista)

            ' The first query only collects the distinct centres that match the filter, so that
            ' the pivot columns exist before any values are placed.
            Dim Sql As String = "SELECT DISTINCT C.COD_CENTRO FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C"
            If Me.CoFiltroTerceros.Text <> "" Then
                Sql = Sql & " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            End If
            Sql = Sql & " WHERE C.COD_PEDIDO IS NOT NULL AND " & DsFiltro & " ORDER BY C.COD_CENTRO"

            Dim DtCentros As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            If DtCentros Is Nothing OrElse DtCentros.Rows.Count = 0 Then
                MsgBox("NO HAY CENTROS!!!")
                Return False
            End If

            ' The fixed columns take indexes 0 to 2, the centres start at index 3, and Total is
            ' always the last column.
            DtLista.Columns.Add("Código", GetType(System.String))
            DtLista.Columns.Add("Referencia", GetType(System.String))
            DtLista.Columns.Add("Nombre artículo", GetType(System.String))

            Dim rw As DataRow
            Dim sCodigoCentro As String

            For Each rw In DtCentros.Rows
                sCodigoCentro = rw(0).ToString
                ' A null or empty centre becomes the column "--", and the same substitution is
                ' applied to the line rows so that they land in that column.
                If sCodigoCentro = "" Then sCodigoCentro = "--"
                ' Example: centres A and B give columns 3=A and 4=B, and Total becomes column 5.
                DtLista.Columns.Add(sCodigoCentro, GetType(System.Double))
            Next

            DtLista.Columns.Add("Total", GetType(System.Double))

            If UdsLAMedir = "" Then
                UdsLAMedir = "KG_REAL"
            End If

            ' Sums the chosen column per article and centre. Ordering by article first keeps all
            ' the centres of one article next to each other, which the row-building loop below
            ' depends on.
            Sql = "SELECT L.COD_ARTICULO,C.COD_CENTRO,SUM(L." & UdsLAMedir & ") FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L "
            If Me.CoFiltroTerceros.Text <> "" Then
                Sql = Sql & "," & _ST.Core.Empresa.TablaTerceros & " T"
            End If
            Sql = Sql & " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND " & DsFiltro
            If Me.CoFiltroTerceros.Text <> "" Then
                Sql = Sql & " AND T.COD_TERCERO=C.COD_TERCERO"
            End If
            Sql = Sql & " GROUP BY L.COD_ARTICULO,C.COD_CENTRO "
            Sql = Sql & " ORDER BY L.COD_ARTICULO,C.COD_CENTRO"

            Dim DtLineas As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            ' With no matching lines the grid is still shown, with its columns but without rows.
            If DtLineas Is Nothing OrElse DtLineas.Rows.Count = 0 Then
            Else

                Dim rc As DataRow

                ' Set once the first pivot row exists, so the total of the previous article is
                ' written only when there is a previous row.
                Dim PrimeraVez As Boolean = False
                Dim CodigoAnter As String = ""

                Dim rw2 As DataRow = Nothing

                Dim codigo As String
                Dim Centro As String
                Dim total As Double
                Dim totalcentro As Double

                For Each rc In DtLineas.Rows

                    codigo = rc(0).ToString
                    Centro = rc(1).ToString
                    If Centro = "" Then Centro = "--"

                    ' When the article changes, the running total is stored in the Total column of
                    ' the previous row. A new row is then started and the total is reset.
                    If codigo <> CodigoAnter Then

                        If PrimeraVez Then
                            ' guardo el total en la anterior si la hubiera
                            rw2(DtLista.Columns.Count - 1) = total
                        End If

                        rw2 = DtLista.Rows.Add()
                        PrimeraVez = True

                        CodigoAnter = codigo
                        total = 0.0
                        rw2(0) = codigo

                        Dim Ref As String = ""
                        Dim RefC As String = ""
                        ' The names are looked up with the client filter and the centre of the
                        ' first line found for this article. Ref fills column 1 and RefC fills
                        ' column 2.
                        _ST.Core.Empresa.Articulos.DimeNombreArti(codigo, sClientes, Centro, 0, "", "", "", 0, Date.MinValue, 0, "", "", Ref, RefC)
                        rw2(1) = Ref
                        rw2(2) = RefC

                    End If

                    totalcentro = _Sesion.Db.A_Double(rc(2))

                    ' este a que columna va 

                    For ixd = 3 To DtLista.Columns.Count - 2
                        If Centro.ToUpper = DtLista.Columns(ixd).ColumnName.ToUpper Then
                            rw2(ixd) = totalcentro
                            Exit For
                        End If
                    Next

                    total += totalcentro

                Next

                ' el último total 
                If PrimeraVez Then
                    ' After the loop the last article's total is still pending, so it is written
                    ' here.
                    rw2(DtLista.Columns.Count - 1) = total
                End If

            End If

            Dim sUsr As String = ""

            ' Maps the measured column to the title suffix. Any other value leaves the suffix
            ' empty.
            Select Case UCase(UdsLAMedir)
                Case "KG_REAL"
                    sUsr = "KG SERVIDOS"
                Case "PESO"
                    sUsr = "KG PEDIDOS"
                Case "UDS"
                    sUsr = "UDS PEDIDAS"
                Case "UD_REAL"
                    sUsr = "UDS SERVIDAS"
            End Select

            Dim Titulo As String = "CUADRO DE VENTAS POR CENTROS:   " & sUsr
            ' UdsLAMedir is passed on as well, which gives each measure its own entry under the
            ' same layout key.
            XtraGridManager.MostrarGrid_Listado(Titulo, dsLista, "", "", "StrT_AlbV_CuadroCentros", UdsLAMedir, False, Nothing)

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub CuadroUdServidasMenuItem_Click(sender As Object, e As EventArgs) Handles CuadroUdServidasMenuItem.Click
        Call ListadoCuadroCentros("UD_REAL")
    End Sub

    Private Sub CuadroKgPedidosMenuItem_Click(sender As Object, e As EventArgs) Handles CuadroKgPedidosMenuItem.Click
        Call ListadoCuadroCentros("PESO")
    End Sub

    Private Sub CuadroUdPedidasMenuItem_Click(sender As Object, e As EventArgs) Handles CuadroUdPedidasMenuItem.Click
        Call ListadoCuadroCentros("UDS")
    End Sub

    Private Sub BModificados_Click(sender As Object, e As EventArgs) Handles BModificados.Click
        Try
            ' Lets the user pick a modification reason from TB_ALB_MODIFICACION into TModificados.
            Dim Sql As String = "SELECT CODIGO,DESCRIPCION FROM TB_ALB_MODIFICACION ORDER BY CODIGO"
            _ST.Core.Utilidades.Seleccionar(Me.TModificados, Sql, "Seleccion motivo", True, Nothing, "")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CliAgrupadasTipoCliImporteKgMenuItem1_Click(sender As Object, e As EventArgs) Handles CliAgrupadasTipoCliImporteKgMenuItem1.Click
        ListaPorTiposClientes(1)
    End Sub

    ''' <summary>
    ''' Lists orders per client and delivery date, with their count, net amount, kilograms, and
    ''' average amount and weight per order.
    ''' </summary>
    Private Sub CliAgrupadasPorFechaDeEntregaYClienteMenuItem_Click(sender As Object, e As EventArgs) Handles CliAgrupadasPorFechaDeEntregaYClienteMenuItem.Click
        Try
            Dim NClientes As Integer = DimeNumeroClientes("")

            Dim Sql As String = "SELECT C.COD_TERCERO AS CODIGO,C.NOMBRE_TERCERO AS NOMBRE,C.FECHA_ENTREGA,COUNT(C.COD_PEDIDO) AS N_PEDIDOS,SUM(C.BASE" & sDiv & ") AS IMP_NETO,"
            ' NULLIF turns a zero order count into NULL, so the averages come out NULL instead of
            ' causing a division by zero.
            Sql = Sql & "SUM(C.TOTAL_KGS) AS KG,SUM(C.BASE" & sDiv & ")/NULLIF(COUNT(C.COD_PEDIDO),0) AS VENTA_MEDIA,SUM(C.TOTAL_KGS)/NULLIF(COUNT(C.COD_PEDIDO),0) AS PESO_MEDIO "
            Sql = Sql & "FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C"
            If Me.CoFiltroTerceros.Text <> "" Then
                Sql = Sql & " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            End If

            Dim DsFiltro As String
            DsFiltro = DimeFiltro("C", "L")

            ' The WHERE clause is added only when the filter is not empty.
            If DsFiltro <> "" Then
                Sql = Sql & " WHERE " & DsFiltro
            End If
            Sql = Sql & " GROUP BY C.COD_TERCERO,C.NOMBRE_TERCERO,C.FECHA_ENTREGA"
            Sql = Sql & " ORDER BY C.COD_TERCERO,C.FECHA_ENTREGA"

            Dim F As New SW.FGrDatos
            ' P(4) gives five column settings, indexes 0 to 4. Columns 3 to 7 are N_PEDIDOS,
            ' IMP_NETO, KG, VENTA_MEDIA and PESO_MEDIO. Only the count, amount and kilograms get a
            ' total, since adding up averages would not give a meaningful figure.
            Dim P(4) As SW.Form.Control.LV.PropiedadesColumnas

            P(0).Columna = 3 : P(0).Formato = "#,###,##0" : P(0).Sumar = True
            P(1).Columna = 4 : P(1).Formato = FormatoM : P(1).Sumar = True
            P(2).Columna = 5 : P(2).Formato = _ST.Core.FormatoPeso : P(2).Sumar = True
            P(3).Columna = 6 : P(3).Formato = FormatoM
            P(4).Columna = 7 : P(4).Formato = _ST.Core.FormatoPeso
            F.PropColumnas = P
            F.MostrarLista(_Sesion.Db, Sql, "Ventas por clientes y fecha de entrega", True, False, True, True, True, Nothing)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CliPorCodigoDeCadenaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CliPorCodigoDeCadenaToolStripMenuItem.Click
        ' Groups the client sales by the chain code of the third party.
        Call ListaPorClientesKgAgrupadoTercero("T.COD_CADENA", "")
    End Sub

    Private Sub CliPorCodigoDeCanalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CliPorCodigoDeCanalToolStripMenuItem.Click
        Try
            Dim sDigitos As String = "0"
            ' Asks how many leading characters of the channel code to group by. With 0 the whole
            ' code is used; for example, 2 groups by LEFT(T.COD_CANAL,2). Text that is not a
            ' number makes CInt throw, which ends in MostrarError.
            If StrInputBox("Nº de digitos para agrupar", sDigitos, True, False, "", False, False, False, False) Then

                Dim Agrupacion As String

                Dim Digitos As Integer = CInt(sDigitos)
                If Digitos = 0 Then
                    Agrupacion = "T.COD_CANAL"
                Else
                    Agrupacion = "LEFT(T.COD_CANAL," & Digitos & ")"
                End If
                Call ListaPorClientesKgAgrupadoTercero(Agrupacion, "")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VentasPorTIPOSDECLIENTESToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VentasPorTiposDeClientesMenuItem.Click
        ' Groups by the client type stored on the header, with the label "Tipo".
        Call ListaPorClientesKgAgrupadoTercero("C.TIPO_TERCERO", "Tipo")
    End Sub

    Private Sub InformesCualquierCampoMenuItem_Click(sender As Object, e As EventArgs) Handles InformesCualquierCampoMenuItem.Click
        Try
            Dim sCampo As String = "T.campo"

            Dim sTexto As String = "Campo por el que agrupar:"
            sTexto &= vbCrLf & "-------------------------"
            sTexto &= vbCrLf & "·Campo del cliente (Tabla Terceros): T.Campo"
            sTexto &= vbCrLf & "·Campo del albarán (Tabla Cabecera): C.Campo"

            If SW.Util.StrInputBox(sTexto, sCampo, False, False, "", False, False, False, False) Then
                sCampo = sCampo.Trim
                ' Accepts only a T or C alias, a dot and word characters, for example
                ' "t.cod_zona". This keeps the user's text to a single column reference before it
                ' is put into the grouping query.
                If Not System.Text.RegularExpressions.Regex.IsMatch(sCampo, "^[TtCc]\.\w+$") Then
                    MsgBox("El campo debe indicarse como T.Campo o C.Campo")
                    Exit Sub
                End If
                ListaPorClientesKgAgrupadoTercero(sCampo, "")
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lists, per client, centre and client type, the number of different articles served.
    ''' </summary>
    Private Sub InformesClientesReferenciasCadaCentroMenuItem_Click(sender As Object, e As EventArgs) Handles InformesClientesReferenciasCadaCentroMenuItem.Click
        Try
            Dim sql As String

            sql = "SELECT C.COD_TERCERO AS Cliente,C.NOMBRE_TERCERO AS Nombre"
            sql &= ",C.COD_CENTRO Centro,C.NOMBRE_CENTRO Nombre_centro,C.TIPO_TERCERO Tipo"
            ' This count is only a placeholder for the column. The loop below replaces it with the
            ' number of distinct articles.
            sql &= ",COUNT(L.COD_ARTICULO) AS N_Referencias"
            sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " AS C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L "
            If Me.CoFiltroTerceros.Text <> "" Then
                sql = sql & "," & _ST.Core.Empresa.TablaTerceros & " T "
            End If

            ' The join and filter text is kept in sFiltro so that each per-row query below repeats
            ' exactly the same conditions.
            Dim sFiltro As String = " WHERE C.COD_PEDIDO=L.COD_PEDIDO"
            If Me.CoFiltroTerceros.Text <> "" Then
                sFiltro &= " AND C.COD_TERCERO=T.COD_TERCERO"
            End If

            Dim sDsFiltro As String
            sDsFiltro = DimeFiltro("C", "L")
            If sDsFiltro <> "" Then
                sFiltro &= " AND " & sDsFiltro
            End If

            sql = sql & sFiltro
            sql = sql & " GROUP BY C.COD_TERCERO,C.NOMBRE_TERCERO,C.COD_CENTRO,C.NOMBRE_CENTRO,C.TIPO_TERCERO"
            sql = sql & " ORDER BY C.TIPO_TERCERO,C.COD_TERCERO,C.COD_CENTRO"

            Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            If dt Is Nothing Then
                MsgBox("Error creando DataTable")
                Exit Sub
            End If

            Dim rw As DataRow

            Dim Cliente As String
            Dim Centro As String
            Dim Tipo As String
            Dim nItems As Integer

            ' Runs one extra query per result row, so the time taken grows with the number of
            ' client and centre pairs.
            For Each rw In dt.Rows

                Cliente = rw(0).ToString
                Centro = rw(2).ToString
                Tipo = rw(4).ToString

                sql = "SELECT DISTINCT L.COD_ARTICULO FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L "
                If Me.CoFiltroTerceros.Text <> "" Then
                    sql = sql & "," & _ST.Core.Empresa.TablaTerceros & " T "
                End If
                sql &= sFiltro
                sql = sql & " AND C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Cliente)
                ' A null centre reads as "" through ToString, so it is matched with IS NULL
                ' instead of an equality test.
                If Centro = "" Then
                    sql = sql & " AND C.COD_CENTRO IS NULL"
                Else
                    sql = sql & " AND C.COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(Centro)
                End If
                sql = sql & " AND C.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tipo)

                nItems = 0

                Dim dtI As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                If dtI Is Nothing OrElse dtI.Rows.Count = 0 Then
                Else
                    nItems = dtI.Rows.Count
                End If

                ' Column 5 is N_Referencias. Writing into it replaces the line count with the
                ' distinct-article count, for example 10 lines of 3 articles show 3.
                rw(5) = nItems

            Next


            ' The grid receives the DataSet that owns dt, with the counts already rewritten.
            XtraGridManager.MostrarGrid_Listado("Nº de referencias por centros", dt.DataSet, "", "", "StrT_AlbV_NumRefCentro", "", False, Nothing)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' One row per delivery note, ordered by fiscal year, series and number.
    ''' </summary>
    Private Sub InformeListaDeAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles InformeListaDeAlbaranesMenuItem.Click

        Try
            Dim sql As String

            sql = "SELECT C.SIGES_CDSERIE Serie, C.SIGES_CDNUMERO AS Numero,C.COD_TERCERO AS Código,C.NOMBRE_TERCERO AS Nombre,C.FECHA_ENTREGA AS F_Entrega,C.FECHA_CIERRE AS F_Cierre,C.TOTAL_UDS AS Uds,TOTAL_KGS AS Kgs,C.BASE" & sDiv & " "

            sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C"
            If Me.CoFiltroTerceros.Text <> "" Then
                sql = sql & " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            End If

            Dim sf As String = DimeFiltro("C", "L")
            ' The condition on COD_PEDIDO is always present, so the user filter is joined with
            ' AND.
            sql &= " WHERE C.COD_PEDIDO IS NOT NULL"
            If sf <> "" Then sql &= " AND " & sf

            sql = sql & " ORDER BY C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO"

            XtraGridManager.MostrarGrid_Listado("Lista de albaranes",
                                                sql, "", _Sesion.Db, "", "StrT_AlbV_InformeListaCab", "ListaAlbV", False, Nothing)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' One row per delivery-note line. The inner join drops any header that has no lines.
    ''' </summary>
    Private Sub InformePorLineasMenuItem_Click(sender As Object, e As EventArgs) Handles InformePorLineasMenuItem.Click

        Try

            Dim sql As String

            sql = "SELECT SIGES_CDEJERCI Ejercicio,SIGES_CDSERIE Serie,SIGES_CDNUMERO Número,SIGES_NMLINEA AS Línea"
            sql &= ",C.COD_TERCERO AS Cliente,L.COD_ARTICULO AS Código,L.Concepto"
            sql = sql & ",L.UD_REAL AS Ud,L.KG_REAL AS Kg,L.Precio" & sDiv & ",L.Base" & sDiv & " "

            sql = sql & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C JOIN " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO"
            If Me.CoFiltroTerceros.Text <> "" Then
                sql = sql & " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
            End If

            Dim sf As String = DimeFiltro("C", "L")

            ' This query has no fixed condition, so WHERE is added only for a filter that is not
            ' empty.
            If sf <> "" Then
                sql = sql & " WHERE " & sf
            End If

            sql = sql & " ORDER BY SIGES_CDEJERCI,SIGES_CDSERIE,SIGES_CDNUMERO,L.COD_PEDIDO,SIGES_NMLINEA"

            XtraGridManager.MostrarGrid_Listado("Lista de líneas de albaranes",
                                                sql, "", _Sesion.Db, "", "StrT_AlbV_InformeListaLin", "ListaAlbV", False, Nothing)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub


#Region "ENVASES"

    ''' <summary>
    ''' The per-note menu passes False to InformeEnvases and the per-client menu passes True.
    ''' </summary>
    Private Sub EnvasesPorALBARANMenuItem_Click(sender As Object, e As EventArgs) Handles EnvasesPorALBARANMenuItem.Click
        InformeEnvases(False)
    End Sub

    Private Sub EnvasesPorCLIENTESMenuItem_Click(sender As Object, e As EventArgs) Handles EnvasesPorCLIENTESMenuItem.Click
        InformeEnvases(True)
    End Sub
#End Region


End Class

End Namespace
