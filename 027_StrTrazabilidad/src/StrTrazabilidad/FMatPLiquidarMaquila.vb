' Builds a purchase invoice and a sales invoice for one batch (partida) of one third party,
' switching between company databases to do so. On load, the form reads the default companies,
' series, client, supplier, articles and price from configuration. It totals the batch's records
' in the material table passed to the constructor and seeds one grid row with {UDS} and {KGS}
' placeholders. The generate button validates the form and writes the purchase header and lines in
' the buying company, then the sales header and lines in the selling company. Finally it stores
' the purchase invoice code on the batch in the company that was active at the start. GeneraLineas
' turns the grid rows into invoice lines for whichever side it is asked for.
Imports SL
Imports SW
Imports StrControles
Imports StrExtensiones
Imports System.Data.OleDb
Imports StrTrazabilidad
Namespace StrTrazabilidad
Public Class FMatPLiquidarMaquila

    Dim _TablaMat As String
    ''' <summary>
    ''' The table name is used both for the batch totals on load and for the per-article grouping in
    ''' GeneraLineas, and both concatenate it directly into their queries.
    ''' </summary>
    Sub New(ByVal TablaMat As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        _TablaMat = TablaMat
    End Sub
    ''' <summary>
    ''' The caller must set both fields before the form is shown, because the load handler,
    ''' GeneraLineas and the final batch update all filter on them.
    ''' </summary>
    Public z_Tercero As String
    Public z_Partida As String

    Private Sub FMatPLiquidarMaquila_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' mostrar datos del documento
        Try
            Me.TEmpresaVende.Text = _ST.Core.ParametroConfiguracion("MatPLiqEmpresaV")
            Me.TEmpresaCompra.Text = _ST.Core.ParametroConfiguracion("MatPLiqEmpresaC")

            Dim SerieV As String = _ST.Core.ParametroConfiguracion("MatPMaquilaSerieFraV")
            Dim SerieC As String = _ST.Core.ParametroConfiguracion("MatPMaquilaSerieFraC")
            ' The series boxes keep their designer values unless the configuration supplies a
            ' non-empty one.
            If SerieV <> "" Then Me.TSerieV.Text = SerieV
            If SerieC <> "" Then Me.TSerieC.Text = SerieC

            Me.TCliente.Text = _ST.Core.ParametroConfiguracion("MatPMaquilaCliente")
            Me.TProveedor.Text = _ST.Core.ParametroConfiguracion("MatPMaquilaProveedor")

            ' The date uses the current culture's short format, and the generate button rejects
            ' the text if IsDate cannot parse it.
            Me.TFecha.Text = Format(Now, "d")

            With Me.StrGrLineas
                ' Column order matters, because GeneraLineas reads the cells by index 0 to 4 in
                ' exactly this order.
                .StrGr.Columns.Add("Artículo_compra", "Artículo compra")
                .StrGr.Columns.Add("Artículo_venta", "Artículo venta")
                .StrGr.Columns.Add("Uds", "Uds")
                .StrGr.Columns.Add("Kgs", "Kgs")
                .StrGr.Columns.Add("Precio", "Precio")
            End With

            Dim ArtCompra As String = _ST.Core.ParametroConfiguracion("MatPMaquilaArtCompra")
            Dim ArtVenta As String = _ST.Core.ParametroConfiguracion("MatPMaquilaArtVenta")
            ' The configured price becomes the price of the seeded row, and every line built from
            ' that row uses it, including each per-article line.
            Dim PrecioTan As Double = SL.__DB.__A_Double(_ST.Core.ParametroConfiguracion("MatPMaquilaPrecio"))

            ' dataPartida
            Me.LPartida.Text = z_Partida
            ' The combined text, for example "T01-25" for third party T01 and batch 25, is what
            ' both invoice headers receive as their partida.
            Me.TPartida.Text = z_Tercero & "-" & z_Partida
            ' Units are the count of records and kilos the sum of gross minus tare, so three
            ' records of 120 gross and 20 tare give 3 and 300. If no values come back, the totals
            ' stay blank and the placeholders are later replaced with empty text.
            Dim SQL As String = "SELECT COUNT(ID),SUM(BRUTO-TARA) FROM " & _TablaMat
            SQL = SQL & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Me.z_Tercero)
            SQL = SQL & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Me.z_Partida)
            Dim DiversosDatos = _Sesion.Db.DimeValorCampos(SQL)
            If DiversosDatos Is Nothing = False Then
                Me.TUdsPartida.Text = DiversosDatos(0).ToString
                ' Kilos are shown in the weight format, and GeneraLineas parses them back from
                ' this text.
                Me.TKgsPartida.Text = Format(_Sesion.Db.A_Double(DiversosDatos(1)), _ST.Core.FormatoPeso)
            End If

            ' The seeded row holds placeholders rather than numbers, so the batch totals shown on
            ' the form are substituted when the lines are generated.
            Me.StrGrLineas.StrGr.Rows.Add()
            Me.StrGrLineas.StrGr.Item(0, 0).Value = ArtCompra
            Me.StrGrLineas.StrGr.Item(1, 0).Value = ArtVenta
            Me.StrGrLineas.StrGr.Item(2, 0).Value = "{UDS}"
            Me.StrGrLineas.StrGr.Item(3, 0).Value = "{KGS}"
            Me.StrGrLineas.StrGr.Item(4, 0).Value = PrecioTan
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_GenerarLiquidaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_GenerarLiquidaciones.Click
        ' generar lineas de la liquidacion
        Dim NumContabilidadActual As String = _ST.Core.Sistema.Empresa.Codigo
        Try


            Dim S_Fecha As String = Me.TFecha.Text
            If IsDate(Me.TFecha.Text) = False Then MsgBox("Fecha incorrecta") : Exit Sub
            Dim Fecha As Date = CDate(S_Fecha)
            Dim EmpresaVende As String = Me.TEmpresaVende.Text
            Dim EmpresaCompra As String = Me.TEmpresaCompra.Text
            If EmpresaVende = "" Or EmpresaCompra = "" Then MsgBox("Empresa incorrecta") : Exit Sub
            ' Together with the loop bound in GeneraLineas, which stops before the last grid row,
            ' this check requires at least one row besides the last one.
            If StrGrLineas.StrGr.Rows.Count <= 1 Then MsgBox("No se han definido líneas en la liquidación") : Exit Sub
            Dim ProveedorCompra As String = Me.TProveedor.Text
            If ProveedorCompra = "" Then MsgBox("Proveedor incorrecto") : Exit Sub
            Dim ClienteVenta As String = Me.TCliente.Text
            If ClienteVenta = "" Then MsgBox("Cliente incorrecto") : Exit Sub

            ' The method switches only when the buying company differs from the current one, and a
            ' failed connection ends it before anything is written.
            If _ST.Core.Sistema.Empresa.Codigo <> EmpresaCompra Then
                If _ST.ConectarEmpresa(EmpresaCompra) = False Then Exit Sub
            End If

            ' generar cabeceras
            ' base
            Dim TipoProveedor As String = StrT.Datos.Terceros.DimeTipoTercero(True, ProveedorCompra, "")
            Dim GenerarLineas As Boolean = True

            Dim CompraH_CodFra As String
            Dim CompraH_Serie As String = "F"   ' serie de fra de compra
            ' The header takes the current date and time, while the date typed on the form goes
            ' only to the lines.
            Dim CompraH_Fecha As Date = Now     ' fecha de la fra
            Dim CompraH_Delegacion As String = _ST.Core.Sistema.Empresa.Delegacion
            Dim CompraH_SerieFra As String = Me.TSerieC.Text
            Dim CompraH_Cliente As String = ProveedorCompra
            Dim CompraH_Presentacion As String = ""
            Dim CompraH_TipoDoc As String = ""
            Dim CompraH_BaseImp As Double = 0
            Dim CompraH_BaseEx As Boolean = False
            Dim CompraH_TipoDir As String = "M"
            Dim CompraH_Direccion As String = ""
            Dim CompraH_TipoTransporte As String = ""
            Dim CompraH_Partida As String = Me.TPartida.Text
            Dim CompraH_ImporteVtas As Double = 0
            Dim CompraH_Guias As String = ""
            Dim CompraH_VtaIntracomunitaria As Boolean = False
            Dim CompraH_ModoDespiece As String = ""
            Dim CompraH_Porte As Label = Nothing
            Dim CompraH_ImporteCte As Double = 0
            Dim CompraH_BloquearPrecios As Boolean = False
            Dim CompraH_GeneraSalida As Boolean = False

            ' This call runs in the buying company. If it returns an empty code, all line
            ' generation, the sales invoice and the switch to the selling company are skipped.
            CompraH_CodFra = StrT.Doc.Fra.GrabarCabecera(GenerarLineas, CompraH_Serie, CompraH_Fecha, CompraH_Delegacion, CompraH_SerieFra, CompraH_Cliente, CompraH_Presentacion, TipoProveedor, CompraH_Direccion, CompraH_BaseImp, CompraH_BaseEx, CompraH_TipoDir, CompraH_TipoDoc, CompraH_TipoTransporte, CompraH_Partida, CompraH_ImporteVtas, CompraH_Guias, CompraH_VtaIntracomunitaria, CompraH_ModoDespiece, "", "", CompraH_Porte, CompraH_ImporteCte, CompraH_BloquearPrecios, CompraH_GeneraSalida, "", False)

            ' The values are written back to the form so the sales header below starts from the
            ' same partida and series that the purchase call left in these variables.
            Me.TPartida.Text = CompraH_Partida
            Me.TSerieC.Text = CompraH_SerieFra

            Dim VentaH_CodFra As String = ""

            ' generar lineas
            If CompraH_CodFra <> "" Then
                ' Lines are written before Calcular, so it runs over the complete invoice with the
                ' same purchase or sale flag.
                GeneraLineas(True, Fecha, CompraH_CodFra)
                StrT.Doc.Fra.Calcular(True, CompraH_CodFra, True)
                ' conectar
                If _ST.ConectarEmpresa(EmpresaVende) = False Then Exit Sub

                ' The sales side runs in the selling company after the switch just above. If that
                ' switch fails, the method exits and Finally restores the starting company.
                Dim TipoCliente As String = StrT.Datos.Terceros.DimeTipoTercero(False, ClienteVenta, "")
                Dim GenerarLineas2 As Boolean = False

                Dim VentaH_Serie As String = "F"
                Dim VentaH_Fecha As Date = Now
                Dim VentaH_Delegacion As String = _ST.Core.Sistema.Empresa.Delegacion
                Dim VentaH_SerieFra As String = Me.TSerieV.Text
                Dim VentaH_Cliente As String = ClienteVenta
                Dim VentaH_Presentacion As String = ""
                Dim VentaH_TipoDoc As String = ""
                Dim VentaH_BaseImp As Double = 0
                Dim VentaH_BaseEx As Boolean = False
                Dim VentaH_TipoDir As String = "M"
                Dim VentaH_Direccion As String = ""
                Dim VentaH_TipoTransporte As String = ""
                Dim VentaH_Partida As String = Me.TPartida.Text
                Dim VentaH_ImporteVtas As Double = 0
                Dim VentaH_Guias As String = ""
                Dim VentaH_VtaIntracomunitaria As Boolean = False
                Dim VentaH_ModoDespiece As String = ""
                Dim VentaH_Porte As Label = Nothing
                Dim VentaH_ImporteCte As Double = 0
                Dim VentaH_BloquearPrecios As Boolean = False
                Dim VentaH_GeneraSalida As Boolean = False

                VentaH_CodFra = StrT.Doc.Fra.GrabarCabecera(GenerarLineas2, VentaH_Serie, VentaH_Fecha, VentaH_Delegacion, VentaH_SerieFra, VentaH_Cliente, VentaH_Presentacion, TipoCliente, VentaH_Direccion, VentaH_BaseImp, VentaH_BaseEx, VentaH_TipoDir, VentaH_TipoDoc, VentaH_TipoTransporte, VentaH_Partida, VentaH_ImporteVtas, VentaH_Guias, VentaH_VtaIntracomunitaria, VentaH_ModoDespiece, "", "", VentaH_Porte, VentaH_ImporteCte, VentaH_BloquearPrecios, VentaH_GeneraSalida, "", False)

                Me.TPartida.Text = VentaH_Partida
                Me.TSerieV.Text = VentaH_SerieFra

                ' If the sales header returns no code, no sales lines are written and the summary
                ' shows an empty sales code.
                If VentaH_CodFra <> "" Then
                    GeneraLineas(False, Fecha, VentaH_CodFra)
                    StrT.Doc.Fra.Calcular(False, VentaH_CodFra, True)
                End If

            End If

            ' reconectar
            Dim F_MSg As New FListaMensajes
            ' The summary is shown even when no invoice was created, with empty codes in that
            ' case.
            F_MSg.NuevaLinea("Generada las factura de compra en " & EmpresaCompra & " : " & CompraH_CodFra)
            F_MSg.NuevaLinea("Generada las factura de venta en  " & EmpresaVende & " : " & VentaH_CodFra)
            F_MSg.ShowDialog()

            ' The batch table is updated in the starting company, so the connection is restored
            ' before the update rather than only in Finally.
            If _ST.Core.Sistema.Empresa.Codigo <> NumContabilidadActual Then _ST.ConectarEmpresa(NumContabilidadActual)

            ' dejar situado en la partida en facturación
            Dim SQL_UpdatePartida As String = "UPDATE TB_MAQ_PARTIDAS SET COD_FRA=" & _Sesion.Db.SQL.PonComillas(CompraH_CodFra)
            ' The stored code is the purchase invoice code, which is empty if its header failed.
            ' The filter uses the raw third party and batch, not the combined text shown in
            ' TPartida.
            SQL_UpdatePartida = SQL_UpdatePartida & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Me.z_Tercero)
            SQL_UpdatePartida = SQL_UpdatePartida & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Me.z_Partida)
            Try
                ' A nonzero count closes the form with a message. The form is closed below in
                ' every other case too, and an update error is shown.
                If _Sesion.Db.EjecutarSql(SQL_UpdatePartida, False) <> 0 Then Util.DarMensaje("Partida OK") : Me.Close()
            Catch ex As Exception
                Util.MostrarError(ex, "")

            End Try
            Me.Close()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            ' This runs on every exit, including the early Exit Sub after a failed switch to the
            ' selling company, so the session is switched back whenever it was left in another
            ' company.
            If _ST.Core.Sistema.Empresa.Codigo <> NumContabilidadActual Then _ST.ConectarEmpresa(NumContabilidadActual)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every grid row except the last and writes invoice lines into the purchase or sales
    ''' tables chosen by EsCompra. Any exception is shown and ends the remaining rows.
    ''' </summary>
    Private Function GeneraLineas(ByVal EsCompra As Boolean, ByVal Fecha As Date, ByVal CodFra As String) As Boolean
        Try
            ' tablas

            Dim TIH As String = ""
            Dim TLH As String = ""
            Dim Table_IH As String = ""
            Dim Table_LH As String = ""
            ' This call fills the four table names according to EsCompra, and they are passed on
            ' to every NuevaLinea call.
            StrT.Doc.Fra.DimeTablas(EsCompra, TIH, TLH, Table_IH, Table_LH)

            ' lineas
            Dim H_IndiceLin As Integer = 1
            For i As Integer = 0 To Me.StrGrLineas.StrGr.Rows.Count - 2
                Dim Art_C As String = StrGrLineas.Texto(0, i)
                Dim Art_V As String = StrGrLineas.Texto(1, i)
                Dim Uds As String = StrGrLineas.Texto(2, i)
                ' Placeholders are replaced with the batch totals shown on the form, so "{UDS}"
                ' becomes "3" in the example above. Any other text is kept and parsed as a number
                ' below.
                Uds = Uds.Replace("{UDS}", Me.TUdsPartida.Text)
                Dim Kgs As String = StrGrLineas.Texto(3, i)
                Kgs = Kgs.Replace("{KGS}", Me.TKgsPartida.Text)
                Dim Precio As String = StrGrLineas.Texto(4, i)
                Dim PrecioDBL As Double = Precio.A_Double
                Dim Articulo As String
                ' Each row holds both articles: the purchase invoice uses the first column and the
                ' sales invoice the second. A row whose chosen article is empty adds no line.
                If EsCompra Then
                    Articulo = Art_C
                Else
                    Articulo = Art_V
                End If
                Dim DesArt As String = ""
                If Articulo <> "" Then
                    ' The {ARTICULO} marker expands into one line per article found in the batch's
                    ' records, each with its own record count and net kilos. These lines ignore
                    ' the row's units and kilos but keep its price.
                    If Articulo = "{ARTICULO}" Then
                        Dim SQL As String = "SELECT COD_ARTICULO,COUNT(ID),SUM(BRUTO-TARA) FROM " & _TablaMat
                        SQL = SQL & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Me.z_Tercero)
                        SQL = SQL & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Me.z_Partida)
                        SQL = SQL & " GROUP BY COD_ARTICULO"
                        Dim DT As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
                        ' With no records, the message is shown and the loop goes on to the next
                        ' grid row.
                        If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                            MsgBox("NO HAY REGISTROS DE MATANZA")
                        Else
                            For Each F As DataRow In DT.Rows
                                Dim Art As String = F(0).ToString
                                DesArt = _ST.Core.Empresa.Articulos.DimeNombre(Art)
                                ' The price type is read from the article's TIPO_PRECIO field and
                                ' passed along with the line.
                                Dim TipoPrecio As Integer = SL.__DB.__A_Integer(_ST.Core.Empresa.Articulos.ValorCampo(Art, "TIPO_PRECIO", False))
                                Dim Uds_art As Decimal = _Sesion.Db.A_Decimal(F(1))
                                Dim Kgs_art As Double = _Sesion.Db.A_Double(F(2))
                                StrT.Doc.Fra.NuevaLinea(EsCompra, Fecha, TIH, TLH, CodFra, H_IndiceLin, TipoPrecio, "", Uds_art, Kgs_art, Art, DesArt, "", PrecioDBL, _ST.Core.MonedaEur, 0, 0, 0, 0, "", 0, 0, 0, "", Date.MinValue, Date.MinValue, False, "", "", "", False, "", "", "", "")
                            Next
                        End If
                    Else
                        DesArt = _ST.Core.Empresa.Articulos.DimeNombre(Articulo)
                        Dim TipoPrecio As Integer = SL.__DB.__A_Integer(_ST.Core.Empresa.Articulos.ValorCampo(Articulo, "TIPO_PRECIO", False))
                        Dim Uds_art As Decimal = Uds.A_Decimal
                        Dim Kgs_art As Double = Kgs.A_Double
                        StrT.Doc.Fra.NuevaLinea(EsCompra, Fecha, TIH, TLH, CodFra, H_IndiceLin, TipoPrecio, "", Uds_art, Kgs_art, Articulo, DesArt, "", PrecioDBL, _ST.Core.MonedaEur, 0, 0, 0, 0, "", 0, 0, 0, "", Date.MinValue, Date.MinValue, False, "", "", "", False, "", "", "", "")
                    End If
                End If
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Closes the form without generating anything.
    ''' </summary>
    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
End Class
End Namespace
