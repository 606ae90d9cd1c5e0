' Lists records from the company's header table that are closed but have no invoice code, are not
' cancelled and are not marked non-invoiceable, so they can be grouped into invoices. RellenaLista
' clears both list boxes and writes the same column header and dash rule into each. It then builds
' one SQL string from the filter controls and the chosen sort order, keeps it in _UltimaSql, runs
' it, and adds each result row to LDISP as a fixed-width text line. LALB receives only the header
' here.
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Friend Class FAlbVAgruparEnFra
    Inherits System.Windows.Forms.Form

    Public WithEvents TNPedido As Global.System.Windows.Forms.TextBox
    Public WithEvents OOrden_4 As Global.System.Windows.Forms.RadioButton
    Public WithEvents CoAbonos As Global.System.Windows.Forms.ComboBox
    Public WithEvents TAgencia As Global.System.Windows.Forms.TextBox
    Public WithEvents TSerieAlb As Global.System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns True once the list is filled, even when no rows match; if any step throws, the error
    ''' is shown and the function returns the Boolean default, False.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try


            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.LDISP.Items.Clear()
            Me.LALB.Items.Clear()
            Dim linea As String = "DEL  EJ ALBARAN     CLIENTE      CENTRO   TIPO NOMBRE CLIENTE       F.ENTREGA  F.CIERRE   Nº PEDIDO                   IMPORTE(EUR)   REG.IVA.   CODIGO         "
            Me.LDISP.Items.Add(linea)
            Me.LALB.Items.Add(linea)
            ' The dash rule is seven characters longer than the header text, so it reaches past
            ' the header's trailing spaces.
            linea = New String("-"c, Len(linea) + 7)
            Me.LDISP.Items.Add(linea)
            Me.LALB.Items.Add(linea)


            Dim sql As String
            ' These base conditions always apply; the join to the third-party table is needed only
            ' so the agency filter below can test T.AGENCIA.
            sql = "SELECT C.COD_PEDIDO,C.SIGES_CDDELEGA,C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO,C.COD_TERCERO,C.COD_CENTRO,C.TIPO_TERCERO," &
                  "C.NOMBRE_TERCERO,C.FECHA_ENTREGA,C.FECHA_CIERRE,C.REF_PED_CLIENTE,C.BASE_EUR,C.IVA_EUR,C.RE_EUR,C.REGIVA" &
                  " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C" &
                  " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON C.COD_TERCERO=T.COD_TERCERO" &
                  " WHERE C.FECHA_CIERRE IS NOT NULL AND C.COD_FACTURA IS NULL"
            sql += " AND C.FECHA_ANULACION IS NULL"
            ' COALESCE makes a null NoFacturable count as 0, so rows with no value set stay in the
            ' list.
            sql += " AND COALESCE(C.NoFacturable,0)=0"

            'ESTADO
            Select Case CoEsPe.SelectedIndex
                ' Index 0, or no selection, adds no order-type condition; "Sin pedidos" keeps rows
                ' whose TIPO_PEDIDO is null as well as any value other than 1.
                Case 0 'Todos
                Case 1 'Sin pedidos
                    sql += " AND (C.TIPO_PEDIDO<>1 OR C.TIPO_PEDIDO IS NULL)"
                Case 2 'Pedidos
                    sql += " AND C.TIPO_PEDIDO=1 "
            End Select


            ' Each filter text box adds its own condition through DimeFiltroSucesivo, with ";"
            ' passed as the separator; every column comes from C except AGENCIA, which is read
            ' from the joined table T.
            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TCliente.Text, False, False, ";")
            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPO_TERCERO", TTipoTercero.Text, False, False, ";")
            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "TIPFAC", TTipoFact.Text, False, False, ";")
            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "DIVISA", TDivisa.Text, False, False, ";")
            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "AGENTE", TAgente.Text, False, False, ";")
            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("T", "AGENCIA", TAgencia.Text, False, False, ";")

            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "REF_PED_CLIENTE", TNPedido.Text, False, False, ";")
            sql += _Sesion.Db.SQL.DimeFiltroSucesivo("C", "SIGES_CDSERIE", TSerieAlb.Text, False, False, ";")


            'ABONO
            Select Case CoAbonos.SelectedIndex
                ' Only indexes 1 and 2 filter by sign, and both use strict comparisons, so a row
                ' with BASE_EUR = 0 appears only when neither is chosen.
                Case 1 'Positivos
                    sql = sql & " AND C.BASE_EUR>0"
                Case 2 'Negativos
                    sql = sql & " AND C.BASE_EUR<0"
            End Select

            Select Case CoRectificativas.SelectedIndex
                ' Index 0 keeps only non-rectifying rows, with null counted as 0; index 1 keeps
                ' only rectifying ones; index 2, or no selection, adds nothing.
                Case 0
                    sql = sql & " AND (C.CH_RECTIFICATIVO IS NULL OR C.CH_RECTIFICATIVO=0) "
                Case 1
                    sql = sql & " AND  C.CH_RECTIFICATIVO=1 "
                Case 2
            End Select

            Dim Neto As Double
            If Me.TFechaEntrega.Text <> "" Then
                ' The delivery date is an inclusive upper bound; an invalid date shows a message,
                ' and the query still runs without this condition.
                If IsDate(TFechaEntrega.Text) Then
                    sql = sql & " AND C.FECHA_ENTREGA<=" & _Sesion.Db.SQL.A_Fecha(DateValue(TFechaEntrega.Text), False) & " "
                Else
                    MsgBox("Fecha entrega incorrecta")
                End If
            End If
            sql = sql & _Sesion.Db.SQL.CondicionFechas("C.FE_CONFORMACION", TFechaConf_0.Text, TFechaConf_1.Text, True, False)
            sql = sql & " AND C.EMPRESA='" & _ST.Core.Sistema.Empresa.Codigo & "' "

            If ChConformados.Checked Then sql = sql & " AND C.CH_CONFORMADO=1 "
            ' If no sort option is checked, no ORDER BY is added and the database decides the row
            ' order.
            If OOrden_0.Checked Then
                sql = sql & " ORDER BY C.SIGES_CDDELEGA,C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO"
            ElseIf OOrden_1.Checked Then 'Cliente+Centro
                sql = sql & " ORDER BY C.COD_TERCERO,C.COD_CENTRO,C.SIGES_CDDELEGA,C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO"
            ElseIf OOrden_2.Checked Then 'Fecha Entrega
                sql = sql & " ORDER BY C.FECHA_ENTREGA,C.COD_TERCERO,C.COD_CENTRO,C.SIGES_CDDELEGA,C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO"
            ElseIf OOrden_3.Checked Then  'Fecha Cierre
                sql = sql & " ORDER BY C.FECHA_CIERRE,C.COD_TERCERO,C.COD_CENTRO,C.SIGES_CDDELEGA,C.SIGES_CDEJERCI,C.SIGES_CDSERIE,C.SIGES_CDNUMERO"
            ElseIf OOrden_4.Checked Then
                sql = sql & " ORDER BY C.COD_TERCERO,C.REF_PED_CLIENTE,C.COD_CENTRO"
            End If


            ' The exact SQL is stored before it runs, so it is kept even if the query then fails.
            _UltimaSql = sql

            Dim T As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            If Not (T Is Nothing OrElse T.Rows.Count = 0) Then


                Dim cont As Integer = 0
                Dim Cliente As String
                For Each row As DataRow In T.Rows
                    cont += 1

                    ' Columns are read by their position in the SELECT: index 1 is SIGES_CDDELEGA,
                    ' and so on. The widths match the header, and COD_PEDIDO, at index 0, goes
                    ' last under CODIGO.
                    linea = row.Item(1).ToString.STR_PonEspacios(5, False, False)
                    linea = linea & row.Item(2).ToString.STR_PonEspacios(3, False, False)
                    linea = linea & row.Item(3).ToString.STR_PonEspacios(3, False, False)
                    linea = linea & row.Item(4).ToString.STR_PonEspacios(8, True, False) & " "
                    linea = linea & row.Item(5).ToString.STR_PonEspacios(13, False, False)
                    linea = linea & row.Item(6).ToString.STR_PonEspacios(9, False, False)
                    linea = linea & (" " & row.Item(7).ToString).STR_PonEspacios(5, False, False) 'Tipo Tercero

                    Cliente = row.Item(8).ToString
                    ' A name of 20 or more characters is cut to 19 plus a space, for example 25
                    ' characters become 20, so it never runs into the date column.
                    If Len(Cliente) >= 20 Then Cliente = Cliente.Substring(0, 19) & " "
                    linea = linea & Cliente.STR_PonEspacios(20, False, False) '.Nombre

                    Dim dia As String = ""
                    ' Non-date values leave the column blank; "d" gives the short date of the
                    ' current culture.
                    If IsDate(row.Item(9)) Then dia = Format(row.Item(9), "d")
                    linea = linea & dia.STR_PonEspacios(11, False, False)

                    dia = ""
                    If IsDate(row.Item(10)) Then dia = Format(row.Item(10), "d")
                    linea = linea & dia.STR_PonEspacios(11, False, False)

                    linea = linea & row.Item("REF_PED_CLIENTE").ToString.STR_PonEspacios(20, False, False) 'Nº Pedido

                    ' The amount shown is base plus VAT plus RE, for example 100 + 21 + 5.2 =
                    ' 126.2, formatted with Gl_FormatoEur.
                    Neto = _Sesion.Db.A_Double(row.Item(12)) + _Sesion.Db.A_Double(row.Item(13)) + _Sesion.Db.A_Double(row.Item(14))
                    linea = linea & Format(Neto, Gl_FormatoEur).STR_PonEspacios(20, True, False) & "   "

                    linea = linea & row.Item("REGIVA").ToString.STR_PonEspacios(12, False, False)

                    linea = linea & row.Item(0).ToString.STR_PonEspacios(20, True, False)

                    ' Data lines go only to LDISP.
                    Me.LDISP.Items.Add(linea)

                Next
            End If

            Windows.Forms.Cursor.Current = Cursors.Default
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function


End Class
End Namespace
