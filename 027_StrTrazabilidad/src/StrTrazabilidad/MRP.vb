' Runs a calculation over the MRP_Cab header table and its MRP_Lin line table. CalcularMRP on
' __MRP checks that the header is still uncalculated and has both Desde and Hasta dates, then
' calls __MrpLin.GeneraLineas. It stamps FechaCalculo and Estado only when that call reports
' lines. GeneraLineas adds one line per article, drawing articles from the configured stock table,
' purchase orders, sales orders and production formulas, then copies minimum stock and hands over
' to __MrpMov.GeneraMovimientos. Deletions cascade from header to lines to movements by passing
' the same condition string down through the Borrar_C overrides.
Imports System.Windows.Forms
Imports SL
Imports SW
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports NorsaNia
Imports CalriRia
Imports StrExtensiones

Namespace StrTrazabilidad
Friend Class __MRP
    Inherits NorsaNia.__Maestro

    Friend WithEvents _MrpLin As __MrpLin
    Friend WithEvents _Formulas As CalriRia.__Core.__Empresa.__Formulas

    Sub New(ByVal Cnx As __Conexion)
        MyBase.New(Cnx, "MRP", Crear_DD("MRP_Cab", "MRP", "Id", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True), "MRP", 300)
        Me.CamposFecha = "Fecha,FechaCalculo"

        _MrpLin = New __MrpLin(Cnx)
        _Formulas = New CalriRia.__Core.__Empresa.__Formulas(_ST.Core)

    End Sub


    ''' <summary>
    ''' Opens the XF_MRP window only if the current profile holds the PEDC_NUEVO permission. It
    ''' returns False when permission is denied and also when an exception is caught, because the
    ''' Catch branch leaves the Boolean result at its default.
    ''' </summary>
    Public Function WinPantallaMRP(Optional ByVal formPadre As Form = Nothing) As Boolean
        Try

            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "PEDC_NUEVO", True) = False Then
                Return False
            End If

            Dim f As New XF_MRP()
            f.Tag = "MRP"
            If formPadre IsNot Nothing Then f.MdiParent = formPadre

            f.Show()

            Return True


        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Gets the master form from WinForm_Maestro, shows it and returns it, whether it was just
    ''' created or already existed.
    ''' </summary>
    Overrides Function WinPantallaMaestro(Optional ByVal FormPadre As Form = Nothing, Optional Filtro As String = "") As Form
        Dim f As FMaestro = WinForm_Maestro(FormPadre, Filtro)
        If f.FormularioRecienCreado Then
        End If

        f.Mostrar()

        Return f

    End Function

    Private Sub BBI_Tipos_ItemClick(sender As Object, e As ItemClickEventArgs)
        Try
            Dim fp As Form = Nothing
            Try
                Dim b As BarManager = CType(sender, BarManager)
                Dim fm As FMaestro = CType(b.Form, FMaestro)
                fp = fm.MdiParent


            Catch ex As Exception
            End Try

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the lines before the header; __MrpLin.Borrar_C in turn deletes movements first. The
    ''' result of the line deletion is ignored, so the return value reflects only the header
    ''' deletion.
    ''' </summary>
    Overloads Function Borrar(ByVal id As Integer) As Boolean
        _MrpLin.Borrar_C("Id=" & CStr(id))
        Return MyBase.Borrar(id)
    End Function

    ''' <summary>
    ''' The same condition text is run against the header, line and movement tables, so it may only
    ''' name columns that exist in all three.
    ''' </summary>
    Overrides Function Borrar_C(ByVal condicion As String) As Boolean
        _MrpLin.Borrar_C(condicion)
        Return MyBase.Borrar_C(condicion)
    End Function


    ''' <summary>
    ''' Every exit path, including the early refusals, goes through Finally. That means the log
    ''' window is always shown modally and the progress bar is hidden again.
    ''' </summary>
    Function CalcularMRP(id As Integer, Optional barraProgreso As BarEditItem = Nothing) As Boolean
        Dim fLog As New FListaMensajes
        Try
            fLog.NuevaLinea(Format(Now, "G") & " Iniciando cálculo de MRP-" & id.ToString())

            If barraProgreso IsNot Nothing Then
                barraProgreso.Visibility = BarItemVisibility.Always
                barraProgreso.Refresh()
            End If

            Dim dr As DataRow = Me.DataRow(id)

            Dim FechaCalculo As String = dr("FechaCalculo").ToString()
            ' Any value in FechaCalculo blocks a second run, so a header is calculated at most
            ' once through this method.
            If FechaCalculo <> "" Then
                MsgBox("El MRP " & id.ToString() & " ya fue calculado el " & Format(dr("FechaCalculo"), "G"))
                Return False
            End If

            Dim desde As String = dr("Desde").ToString()
            Dim hasta As String = dr("Hasta").ToString()

            If desde = "" Or hasta = "" Then
                MsgBox("Debe introducir las fechas DESDE - HASTA para poder calcular")
                Return False
            End If

            ' The raw Desde and Hasta values are converted implicitly to the Date parameters of
            ' GeneraLineas; the text check above only ensures they are not null.
            Dim nLineas As Integer = _MrpLin.GeneraLineas(id, dr("Desde"), dr("Hasta"), barraProgreso, fLog)

            ' The count covers only article lines created from the stock, purchase and sales
            ' queries. If an MRP produces rows only from production formulas, it gets "no lines",
            ' and the header is not stamped.
            If nLineas > 0 Then
                Me.Actualizar(id, {"FechaCalculo", "Estado"}, {Now, "D"})
                Return True
            Else
                MsgBox("No se ha generado ninguna línea")
                Return False
            End If

        Catch ex As Exception
            MostrarError(ex)
            fLog.NuevaLinea(ex.ToString())
            Return False
        Finally
            fLog.ShowDialog()
            fLog.Dispose()
            If barraProgreso IsNot Nothing Then
                barraProgreso.Visibility = BarItemVisibility.Never
                barraProgreso.Refresh()
            End If
        End Try
    End Function


End Class


Friend Class __MrpLin
    Inherits NorsaNia.__Maestro

    Friend WithEvents _MrpMov As __MrpMov

    Sub New(ByVal Cnx As __Conexion)
        ' The key Id,CodArticulo allows one line per article within each MRP; NuevaLinea depends
        ' on this to avoid duplicates.
        MyBase.New(Cnx, "MrpLin", Crear_DD("MRP_Lin", "MrpL", "", "Id,CodArticulo", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True), "Líneas de MRP", 300)
        _MrpMov = New __MrpMov(Cnx)
        Me.OmitirLogCrear = True
    End Sub


    ''' <summary>
    ''' Builds the lines in a fixed order: stock first, then purchase orders, sales orders and
    ''' production formulas, then the minimum-stock update, then movement generation. Because stock
    ''' runs first, an article with stock receives its StockInicial before any order query can
    ''' create its line with zero.
    ''' </summary>
    Function GeneraLineas(ByVal id As Integer,
                          ByVal desde As Date,
                          ByVal hasta As Date,
                          Optional barraProgreso As BarEditItem = Nothing,
                          Optional fLog As FListaMensajes = Nothing) _
                                                    As Integer
        Dim nLineas As Integer = 0

        Dim tabla As String = _ST.Core.ParametroConfiguracion("MRP_StockTabla")

        ' The stock step is skipped entirely when no MRP_StockTabla parameter is configured; the
        ' table and column names all come from configuration.
        If tabla <> "" Then

            'Cargando STOCK... 
            Dim campoCodArt = _ST.Core.ParametroConfiguracion("MRP_StockCampoCodArt")
            Dim campoCant = _ST.Core.ParametroConfiguracion("MRP_StockCampoQTY")
            Dim campoUd = _ST.Core.ParametroConfiguracion("MRP_StockCampoUd")

            ' The article code is aliased to the configured code column name, and quantity and
            ' unit keep their configured names. The second GeneraLineas overload reads column 0
            ' for the code and looks up the quantity and unit by those names.
            Dim sql As String = "SELECT A.COD_ARTICULO " & campoCodArt & ",S." & campoCant & ",S." & campoUd & vbCrLf
            sql &= "FROM ARTICULOS A " & vbCrLf
            sql &= "LEFT JOIN " & tabla & " S ON S." & campoCodArt & "=A.COD_ARTICULO" & vbCrLf
            ' The LEFT JOIN keeps receivable, unblocked articles that have either a stock row or a
            ' nonzero STOCK_MIN, so articles with only a minimum still get a line.
            sql &= "WHERE A.CH_RECEPCION=1 AND (S." & campoCant & " IS NOT NULL OR A.STOCK_MIN<>0)" & vbCrLf
            sql &= "  AND A.FECHA_BLOQUEO IS NULL" & vbCrLf

            nLineas += GeneraLineas(id, desde, sql, True, barraProgreso, fLog)

            If fLog IsNot Nothing Then fLog.NuevaLinea(Format(Now, "G") & " Generadas líneas de STOCK:" & nLineas.ToString())

        End If

        'Añadiendo PEDIDOS DE COMPRA... a la fecha de recepcion
        Dim sql1 As String = "SELECT DISTINCT(L.COD_ARTICULO) FROM TB_ALBC_CAB C" & vbCrLf
        ' Only the distinct article codes are selected; no quantities are read here. These lines
        ' are created with no stock and no movement.
        sql1 &= "JOIN TB_ALBC_LIN L On L.COD_PEDIDO=C.COD_PEDIDO" & vbCrLf
        sql1 &= "JOIN ARTICULOS A On A.COD_ARTICULO=L.COD_ARTICULO" & vbCrLf
        sql1 &= "WHERE C.FECHA_ANULACION IS NULL AND A.CH_RECEPCION=1" & vbCrLf
        sql1 &= "  AND A.FECHA_BLOQUEO IS NULL" & vbCrLf
        ' Limits orders to those whose delivery date falls in the Desde–Hasta range, using the
        ' condition text built by _DB.SQL.CondicionFechas from short-date strings.
        sql1 &= _DB.SQL.CondicionFechas("C.FECHA_ENTREGA", Format(desde, "d"), Format(hasta, "d"))

        Dim nLineas1 = GeneraLineas(id, desde, sql1, False, barraProgreso, fLog)

        If fLog IsNot Nothing Then fLog.NuevaLinea(Format(Now, "G") & " Generadas líneas de PED.COMPRA:" & nLineas1.ToString())

        nLineas += nLineas1

        'Añadiendo PEDIDOS DE VENTA... a la fecha de entrega
        Dim sql2 As String = "Select DISTINCT(L.COD_ARTICULO) FROM TB_PEDIDOS C" & vbCrLf
        sql2 &= "JOIN TB_ELEM_PEDIDO L On L.COD_PEDIDO=C.COD_PEDIDO" & vbCrLf
        sql2 &= "JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO AND A.CH_RECEPCION=1" & vbCrLf
        sql2 &= "WHERE C.FECHA_ANULACION Is NULL" & vbCrLf
        sql2 &= "  AND A.FECHA_BLOQUEO IS NULL" & vbCrLf
        sql2 &= _DB.SQL.CondicionFechas("C.FECHA_ENTREGA", Format(desde, "d"), Format(hasta, "d"))

        Dim nLineas2 = GeneraLineas(id, desde, sql2, False, barraProgreso, fLog)

        If fLog IsNot Nothing Then fLog.NuevaLinea(Format(Now, "G") & " Generadas líneas de PED.VENTA:" & nLineas2.ToString())

        nLineas += nLineas2


        ' Scales each formula line by produced quantity over formula quantity, negating inputs.
        ' For example, with P.Cantidad 200, F.Cantidad 100 and Cantidad_IN 5, Cant_IN is
        ' -200*5/100 = -10; Cantidad_OUT 3 gives Cant_OUT 6. NULLIF makes a zero formula quantity
        ' yield null instead of a division error.
        Dim sql3 As String = "SELECT P.Fecha FechaProd,P.TipoFormula,P.Formula,P.Version,P.Cantidad CantidadP,P.Ud UdP" & vbCrLf
        sql3 &= ",F.Desde,F.Hasta,F.Cantidad CantidadF,F.Ud UdF" & vbCrLf
        sql3 &= ",L.TipoLinea,L.CodArticulo,L.Cantidad_IN,L.Ud_IN,L.Cantidad_OUT,L.Ud_OUT" & vbCrLf
        sql3 &= ",-P.Cantidad*L.Cantidad_IN/NULLIF(F.Cantidad,0) Cant_IN" & vbCrLf
        sql3 &= ",P.Cantidad*L.Cantidad_OUT/NULLIF(F.Cantidad,0) Cant_OUT" & vbCrLf
        sql3 &= "FROM MRP_Produccion P" & vbCrLf
        sql3 &= "JOIN MRP_Formulas F ON F.TipoFormula=P.TipoFormula AND F.Formula=P.Formula AND F.Version=P.Version" & vbCrLf
        sql3 &= "JOIN MRP_FormulasLin L ON L.TipoFormula=F.TipoFormula AND L.Formula=F.Formula AND L.Version=F.Version" & vbCrLf
        sql3 &= "JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodArticulo" & vbCrLf
        ' The always-true 0=0 lets each later condition be appended starting with AND.
        sql3 &= "WHERE 0=0" & vbCrLf
        sql3 &= "  AND A.FECHA_BLOQUEO IS NULL" & vbCrLf

        sql3 &= _DB.SQL.CondicionFechas("P.FECHA", Format(desde, "d"), Format(hasta, "d")) & vbCrLf
        ' Rows are processed by production date and then by formula line order.
        sql3 &= " ORDER BY P.Fecha,L.Orden" & vbCrLf

        Dim tablaProducciones As DataTable = _DB.DataTable(sql3)
        If tablaProducciones Is Nothing OrElse tablaProducciones.Rows.Count = 0 Then
        Else

            If barraProgreso IsNot Nothing Then
                barraProgreso.EditValue = 0
                barraProgreso.Caption = "Producción"
                Dim barraLleno As RepositoryItemProgressBar = barraProgreso.Edit
                barraLleno.PercentView = True
                barraLleno.Maximum = tablaProducciones.Rows.Count
            End If

            Dim nproduccion As Integer = 0

            For Each dr As DataRow In tablaProducciones.Rows
                ' Rows with no valid production date are skipped without a log entry and do not
                ' advance the progress bar.
                If IsDate(dr("FechaProd")) Then

                    nproduccion += 1
                    If barraProgreso IsNot Nothing Then
                        barraProgreso.EditValue = nproduccion
                        barraProgreso.Refresh()
                    End If

                    Dim trazaProduccion As String = dr("TipoFormula").ToString() & "-" & _
                                                    dr("Formula").ToString() & "-" & _
                                                    dr("Version").ToString()

                    Dim OK As Boolean = True

                    Dim fechaProd As Date = dr("FechaProd")
                    ' The formula's validity window is checked only when both of its dates are
                    ' present; a production dated outside that window is logged and skipped.
                    If IsDate(dr("Desde")) AndAlso IsDate(dr("Hasta")) Then
                        Dim desdeF As Date = dr("Desde")
                        Dim HastaF As Date = dr("Hasta")

                        If desdeF > fechaProd OrElse HastaF < fechaProd Then
                            fLog.NuevaLinea("**** La fecha no es válida para la producción " & trazaProduccion)
                            OK = False
                        End If

                    End If


                    Dim UD_Formula As String = dr("UdF").ToString()
                    Dim Ud_Prod As String = dr("UdP").ToString()
                    ' The scaling ratio is meaningful only when the production and the formula use
                    ' the same unit, so a mismatch is logged and the row is skipped.
                    If UD_Formula <> Ud_Prod Then
                        fLog.NuevaLinea("**** La UNIDAD NO ES VALIDA: Ud_formula:" & UD_Formula & " <> Ud_prod:" & Ud_Prod & "    " & trazaProduccion)
                        OK = False
                    End If

                    If OK Then

                        Dim Articulo As String = dr("CodArticulo").ToString()
                        Dim TipoLinea = dr("TipoLinea").ToString()
                        Dim cantidad As Decimal
                        Dim ud As String = ""
                        Dim tipoMov As __MrpMov.tiposMov
                        Select Case TipoLinea
                            Case "IN"
                                cantidad = _DB.A_Decimal(dr("Cant_IN"))
                                ud = dr("Ud_IN").ToString()
                                tipoMov = __MrpMov.tiposMov.Consumo
                            Case "OUT"
                                cantidad = _DB.A_Decimal(dr("Cant_OUT"))
                                ud = dr("Ud_OUT").ToString()
                                tipoMov = __MrpMov.tiposMov.Produccion

                            Case Else
                                fLog.NuevaLinea("Tipo de línea incorrecto:" & TipoLinea & "   " & trazaProduccion)
                        End Select

                        ' NuevaLinea writes movements only of type Stock. For these IN and OUT
                        ' rows it only ensures that the article line exists, and its success is
                        ' not added to nLineas.
                        If Me.NuevaLinea(id, Articulo, cantidad, ud, tipoMov, fechaProd, "", "", trazaProduccion) Then
                        Else
                            fLog.NuevaLinea("*** Error grabando " & trazaProduccion & " - " & Articulo & " - " & tipoMov.ToString())
                        End If

                    End If
                End If
            Next
        End If
        'Actualizando Stock mínimo, si lo hubiera
        Dim sql4 As String = "UPDATE MRP_Lin SET STOCKMIN=A.STOCK_MIN"
        ' Uses an UPDATE with a FROM join so that every line of this MRP whose article exists in
        ' ARTICULOS receives that article's STOCK_MIN.
        sql4 &= " FROM MRP_Lin JOIN ARTICULOS A ON A.COD_ARTICULO=MRP_Lin.CodArticulo"
        sql4 &= " WHERE MRP_Lin.Id=" & id.ToString()
        _DB.EjecutarSql(sql4)

        'Generando Movimientos de MRP
        _MrpMov.GeneraMovimientos(id, barraProgreso, fLog)

        ' The returned count excludes articles added through production rows.
        Return nLineas
    End Function


    ''' <summary>
    ''' Runs the article query and creates one line per row, dated at desde. Only when esStock is
    ''' set are the quantity and unit read, and only then is the row treated as a Stock movement.
    ''' Other sources leave the quantity at 0 and the unit empty.
    ''' </summary>
    Function GeneraLineas(ByVal id As Integer, ByVal desde As Date, ByVal sqlArticulos As String,
                          ByVal esStock As Boolean,
                          Optional ByVal barraProgreso As BarEditItem = Nothing,
                          Optional ByVal fLog As FListaMensajes = Nothing) As Integer

        Dim nLineas As Integer = 0

        Dim tabla As DataTable = _DB.DataTable(sqlArticulos)

        Dim campoCant As String = _ST.Core.ParametroConfiguracion("MRP_StockCampoQTY")
        Dim campoUd As String = _ST.Core.ParametroConfiguracion("MRP_StockCampoUd")

        ' An empty or failed query returns 0 through Exit Function, before the progress bar is
        ' touched.
        If tabla Is Nothing OrElse tabla.Rows.Count = 0 Then Exit Function

        If barraProgreso IsNot Nothing Then
            barraProgreso.EditValue = 0
            ' The caption is cut from the query text using " FROM " and " " as delimiters, so it
            ' follows whatever comes after the first FROM in each query.
            barraProgreso.Caption = sqlArticulos.STR_TextoEntreTexto(" FROM ", " ")
            Dim barraLleno As RepositoryItemProgressBar = barraProgreso.Edit
            barraLleno.PercentView = True
            barraLleno.Maximum = tabla.Rows.Count
        End If

        Dim ncuenta As Integer = 0

        Dim nErrores As Integer = 0

        For Each dr As DataRow In tabla.Rows

            ncuenta += 1
            If barraProgreso IsNot Nothing Then
                barraProgreso.EditValue = ncuenta
                barraProgreso.Refresh()
            End If

            Dim Articulo As String = dr(0).ToString()
            Dim ud As String = ""
            Dim tercero As String = ""
            Dim docDocumento As String = ""
            Dim fecha As Date = desde
            Dim FEBCons As Integer = 0
            Dim cantidad As Decimal
            Dim tipoMov As __MrpMov.tiposMov
            If esStock Then
                cantidad = _DB.A_Decimal(dr(campoCant))
                ud = dr(campoUd).ToString()
                tipoMov = __MrpMov.tiposMov.Stock
            End If

            ' A row counts only when NuevaLinea reports success, and an article line that already
            ' exists also counts as success.
            If NuevaLinea(id, Articulo, cantidad, ud, tipoMov, fecha, docDocumento, tercero) Then
                nLineas += 1
            Else
                nErrores += 1
            End If

        Next

        Return nLineas
    End Function

    ''' <summary>
    ''' Either finds or creates the (id, article) line, then records a stock movement when one
    ''' applies. The result says only whether the line exists; it does not say whether the movement
    ''' was written.
    ''' </summary>
    Private Function NuevaLinea(ByVal id As Integer, ByVal codArt As String, ByVal cantidad As Decimal,
                                ByVal ud As String, ByVal tipoMov As __MrpMov.tiposMov,
                                ByVal fechaMov As Date, ByVal documento As String, ByVal codTercero As String,
                                Optional ByVal observacion As String = "") As Boolean

        Dim lineaOK As Boolean = False

        ' The key string "id,codArt" matches the composite key Id,CodArticulo declared in the
        ' constructor.
        If Me.Existe(CStr(id) & "," & codArt) Then
            lineaOK = True
        Else
            ' StockInicial and the unit are stored only when the line is first created by a Stock
            ' call; lines from order or production queries start at 0 with no unit.
            If tipoMov = __MrpMov.tiposMov.Stock Then
                If NuevoArticulo(id, codArt, cantidad, ud) Then lineaOK = True
            Else
                If NuevoArticulo(id, codArt) Then lineaOK = True
            End If

        End If

        If lineaOK Then
            ' A movement is written only for a Stock call with a nonzero quantity. This also
            ' happens when the line already existed, so repeated stock rows for one article each
            ' add a movement.
            If cantidad <> 0 AndAlso tipoMov = __MrpMov.tiposMov.Stock Then
                If _MrpMov.NuevoMovimiento(id, codArt, tipoMov, cantidad, ud, fechaMov, documento, codTercero,
                                           observacion:=observacion) Then
                End If
            End If
        End If
        Return lineaOK
    End Function

    ''' <summary>
    ''' Inserts the line through Nuevo and treats a Nothing result as failure.
    ''' </summary>
    Private Function NuevoArticulo(ByVal id As Integer, ByVal CodArticulo As String,
                                    Optional ByVal stockInicial As Decimal = 0,
                                    Optional ByVal ud As String = "") As Boolean

        If Nuevo({"Id", "CodArticulo", "StockInicial", "Ud"},
             {id, CodArticulo, stockInicial, ud}) Is Nothing Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deletes the movements matching the condition before the lines, using the same condition text
    ''' for both tables.
    ''' </summary>
    Overrides Function Borrar_C(ByVal condicion As String) As Boolean
        _MrpMov.Borrar_C(condicion)
        Return MyBase.Borrar_C(condicion)
    End Function


End Class
End Namespace
