' Maintains contracts: it checks whether a contract may produce documents, creates orders or
' delivery notes from the contract's lines, prices articles, and recalculates the contract's
' totals. It also adds the contract-specific buttons to the contract master window. GenerarPedido,
' GenerarAlbaran and GenerarFactura all lead into GenerarDoc. GenerarDoc validates through
' PuedoGenerar before and after the user enters a delivery date, loads the header and lines
' through _DimeDatosDoc, and writes the header and lines through AlbC or AlbV depending on
' EsCompra. For delivery notes it then closes the document and refreshes the contract with
' Calcular. State shared across calls is the _core reference and the toolbar button fields that
' WinPantallaMaestro fills once for each newly created form.
Imports DevExpress.Utils.Zoom
Imports NorsaNia
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports SW.Util
Imports SW.Sistema
Imports StrExtensiones.Extensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Contratos
            Inherits __Maestro


#Region "CORE: Métodos estándar "

            ''' <summary>
            ''' Reference to the core object; every call into sibling modules (contract lines, Docs,
            ''' Tarifas, Centros, Terceros, TiposContrato, Utilidades, Identificacion) goes through
            ''' it.
            ''' </summary>
            Private _core As __Core

#End Region
#Region "Efectuar pedidos/albaranes"

            ''' <summary>
            ''' Decides whether the contract may produce a document of kind documento_PAF ("P"
            ''' order, "A" delivery note) and returns the header row through drCab. A bad id, a
            ''' missing row, a cancellation date or an Estado other than "A" always throw, whatever
            ''' darMensajeError says. Only the second Estado check and the document-type check show
            ''' a message and return False instead when darMensajeError is True.
            ''' </summary>
            Private Function PuedoGenerar(ByVal idContrato As Integer, ByVal documento_PAF As String, Optional ByRef drCab As DataRow = Nothing, Optional ByVal sFecha As String = "", Optional darMensajeError As Boolean = False) As Boolean
                If idContrato <= 0 Then
                    Throw New Exception("ID contrato incorrecto: " & idContrato)
                End If
                drCab = DataRow(idContrato)
                If drCab Is Nothing Then
                    Throw New Exception("Contrato no encontrado: " & idContrato)
                End If
                If IsDate(drCab("FechaAnulacion")) Then
                    Throw New Exception("El contrato está anulado. No puede generar documentos")
                End If
                If (drCab("Estado").ToString = "A") Then ' Activo
                Else
                    Throw New Exception("El contrato no está en estado ACTIVO")
                End If
                ' The validity-period check runs only when a date is passed. GenerarDoc's first
                ' call passes "" and skips it; the second call passes the date the user entered.
                If IsDate(sFecha) Then
                    Dim df, f1, f2 As Date
                    df = CDate(sFecha)
                    ' An empty VigenteDesde leaves f1 at the Date default (the earliest date), and
                    ' an empty VigenteHasta leaves f2 at Date.MaxValue, so a missing bound never
                    ' rejects a date.
                    f1 = Nothing : f2 = Nothing
                    If IsDate(drCab("VigenteDesde")) Then f1 = drCab("VigenteDesde")
                    f2 = Date.MaxValue
                    If IsDate(drCab("VigenteHasta")) Then f2 = drCab("VigenteHasta")
                    If df < f1 OrElse df > f2 Then
                        Throw New Exception("No se puede generar un documento fuera del periodo de vigencia del contrato. Desde:" & Format(f1, "d") & "  hasta:" & Format(f2, "d"))
                    End If
                End If
                Dim estado As String
                ' Reads Estado again through ValorCampo_s rather than from drCab. This is the
                ' check that honours darMensajeError.
                estado = ValorCampo_s(idContrato, "Estado")
                If estado = "A" Then ' Activo
                Else
                    Dim msg As String = "No se pueden generar documentos en contratos no activos (campo ESTADO)"
                    If darMensajeError Then
                        MsgBox(msg)
                        Return False
                    Else
                        Throw New Exception(msg)
                    End If
                End If
                Dim doc As String
                doc = drCab("DocumentoGenerar").ToString.ToUpper
                ' An empty DocumentoGenerar returns False with no message, so callers just see the
                ' generation stop.
                If doc = "" Then
                    'No puede efectuar pedidos. 
                    Return False
                Else
                    If doc = "TODOS" OrElse doc.Substring(0, 1) = documento_PAF OrElse (doc.Substring(0, 1) = "F" And documento_PAF = "A") Then
                        'Todos puede generar pedidos y albaranes
                        'Todos = Albaranes + Facturas
                        Return True
                    Else
                        If darMensajeError Then MsgBox("El contrato " & idContrato & " debe generar documentos del tipo " & doc)
                        Return False
                    End If
                End If
            End Function
            ''' <summary>
            ''' Deletes the contract lines with the same condition before the header, so no lines
            ''' are left pointing to a removed contract.
            ''' </summary>
            Public Overrides Function Borrar_C(ByVal condicionUnica As String) As Boolean
                LineasContrato.Borrar_C(condicionUnica)
                Return MyBase.Borrar_C(condicionUnica)
            End Function

            ''' <summary>
            ''' Overload by id: fetches the header row and delegates. A missing row reaches the
            ''' other overload as Nothing and is reported there.
            ''' </summary>
            Private Function _DimeDatosDoc(ByVal idContrato As Integer, ByRef tipoTercero As String, ByRef tercero As String, ByRef centro As String, ByRef dtLin As DataTable) As Boolean
                Dim drCab As DataRow
                drCab = DataRow(idContrato)
                Return _DimeDatosDoc(drCab, tipoTercero, tercero, centro, dtLin)
            End Function
            ''' <summary>
            ''' Fills the third-party type, third party, centre and the contract's non-cancelled
            ''' lines ordered by Orden, Linea. It shows a message and returns False when the header
            ''' is missing, the third party or its type is empty, or there are no lines, so callers
            ''' only need to test the result.
            ''' </summary>
            Private Function _DimeDatosDoc(ByVal drCab As DataRow, ByRef tipoTercero As String, ByRef tercero As String, ByRef centro As String, ByRef dtLin As DataTable) As Boolean
                If drCab Is Nothing Then
                    MsgBox("No encontrado el registro de cabecera del contrato")
                    Return False
                End If
                tipoTercero = (drCab("TipoTercero").ToString)
                tercero = (drCab("CodTercero").ToString)
                centro = (drCab("CodCentro").ToString)
                If tercero = "" OrElse tipoTercero = "" Then
                    MsgBox("El tercero del contrato " & drCab("idContrato").ToString & " está mal definido")
                    Return False
                End If
                dtLin = _core.Empresa.Contratos.LineasContrato.DT(True, "*", "IdContrato=" & drCab("idContrato").ToString & " AND FechaAnulacion IS NULL", "Orden,Linea")
                If dtLin Is Nothing OrElse dtLin.Rows.Count = 0 Then
                    MsgBox("EL CONTRATO NO TIENE LÍNEAS")
                    Return False
                End If
                Return True
            End Function
            ''' <summary>
            ''' Creates an order: GenerarDoc with esAlbaran False, which uses document letter "P".
            ''' </summary>
            Public Overloads Function GenerarPedido(ByVal idContrato As Integer) As String
                Return GenerarDoc(idContrato, False)
            End Function
            ''' <summary>
            ''' Precio del artículo indicado con sus descuentos sin IVA
            ''' </summary>
            Public Function DimePrecio(ByVal idContrato As Integer, ByVal codArticulo As String, Optional ByRef moneda As String = "", Optional ByRef precioBruto As Decimal = 0, Optional ByRef pDto1 As Decimal = 0, Optional ByRef pDto2 As Decimal = 0, Optional ByRef pDto3 As Decimal = 0, Optional ByRef oriPrecio As String = "", Optional ByRef tarifa As String = "") As Decimal
                ' Joins contract lines to their header on IdContrato and filters by contract and
                ' article code. The code is quoted with SQL_EntreComillas, and the first matching
                ' row is used.
                Dim sSql As String
                Dim dr As DataRow
                sSql = "SELECT OriPrecio,PrecioMon,Moneda,pDto1,pDto2,pDto3,Tarifa FROM " & LineasContrato.Tabla & " " & LineasContrato.AliasTabla(False) & " JOIN " & Tabla & " " &
                AliasTabla(False) & " ON " & AliasTabla(True) & "IdContrato=" & LineasContrato.AliasTabla(True) &
                "IdContrato WHERE " & AliasTabla(True) & "IdContrato=" & idContrato.ToString & " AND CodArticulo=" & SQL_EntreComillas(codArticulo)
                dr = _DB.DimeDataRow(sSql)
                ' With no matching line, every ByRef output is reset so the caller never sees
                ' values left over from an earlier call, and the price is 0.
                If dr Is Nothing Then
                    oriPrecio = "" : tarifa = "" : moneda = "" : precioBruto = 0 : pDto1 = 0 : pDto2 = 0 : pDto3 = 0
                    Return 0
                End If
                ' dr(0) is OriPrecio, the first column in the SELECT list.
                oriPrecio = dr(0).ToString() : moneda = dr("Moneda").ToString
                tarifa = dr("Tarifa").ToString
                precioBruto = _DB.A_Decimal(dr("PrecioMon"))
                pDto1 = _DB.A_Decimal(dr("pDto1")) : pDto2 = _DB.A_Decimal(dr("pDto2")) : pDto3 = _DB.A_Decimal(dr("pDto3"))
                ' The net price comes from applying the three discount percentages to PrecioMon
                ' through Utilidades.DimePrecioNeto. The gross price and the discounts are also
                ' returned through the ByRef arguments.
                Return _core.Utilidades.DimePrecioNeto(precioBruto, pDto1, pDto2, pDto3)
            End Function
            ''' <summary>
            ''' Genera el pedido o el albarán para el contrato indicado.
            ''' </summary>
            Private Function GenerarDoc(ByVal idContrato As Integer, ByVal esAlbaran As Boolean) As String
                Dim _PREGUNTARPORCANTIDADES As Boolean = False 'Todo ha de ser por el total
                Dim terceroEsCliente As Boolean
                Dim drCab As DataRow = Nothing, documento_PAF As String
                If esAlbaran Then
                    documento_PAF = "A"
                Else
                    documento_PAF = "P"
                End If
                ' EsCompra decides which document family is used everywhere below: AlbC and the
                ' TARIFA_PRO tariff when True, AlbV and TARIFA when False.
                terceroEsCliente = EsCompra(idContrato)
                ' First check, without a date, so the user is not asked for a delivery date on a
                ' contract that cannot generate documents at all.
                If PuedoGenerar(idContrato, documento_PAF, drCab, "", True) Then
                    Dim sFecha As String
                    sFecha = Format(Now, "d")
                    ' Defaults to today's date in short format. Cancelling the prompt stops the
                    ' process and returns an empty string, as every failure path here does.
                    If StrInputBox("Fecha de entrega", sFecha) Then
                        'OK
                    Else
                        DarMensaje("Proceso cancelado") : Return ""
                    End If
                    ' The entered text is converted to a date here. Text that is not a date makes
                    ' this conversion throw before the second check runs.
                    Dim fechaEntrega As Date = sFecha
                    ' Second check, now with the entered date, so the date must fall inside
                    ' VigenteDesde..VigenteHasta.
                    If PuedoGenerar(idContrato, documento_PAF, drCab, sFecha, True) Then
                        Dim tipoTercero As String, tercero As String, centro As String, dtLin As DataTable
                        tipoTercero = "" : tercero = "" : centro = "" : dtLin = Nothing
                        If _DimeDatosDoc(drCab, tipoTercero, tercero, centro, dtLin) Then
                            Dim refTercero As String
                            refTercero = ""
                            ' A third-party delivery-note number is asked for only for delivery
                            ' notes on the EsCompra side. In every other case the literal text
                            ' "NULL" is stored.
                            If esAlbaran AndAlso terceroEsCliente Then
                                If StrInputBox("Nº de albarán:", refTercero) Then
                                    'OK. Permanece
                                Else
                                    DarMensaje("Proceso cancelado") : Return ""
                                End If
                            Else
                                refTercero = "NULL"
                            End If
                            Dim moneda As String, tarifa As String
                            moneda = drCab("Moneda").ToString
                            tarifa = drCab("Tarifa").ToString
                            ' Tariff lookup order: the contract's Tarifa, then the centre's
                            ' TARIFA, then the third party's TARIFA_PRO or TARIFA depending on
                            ' EsCompra. The first non-empty value wins.
                            If tarifa = "" Then
                                tarifa = _core.Empresa.Centros.DimeDatoCentro_s(tipoTercero, tercero, centro, "TARIFA")
                                If tarifa = "" Then
                                    If terceroEsCliente Then
                                        tarifa = _core.Empresa.Terceros.ValorCampo_s(tercero, "TARIFA_PRO")
                                    Else
                                        tarifa = _core.Empresa.Terceros.ValorCampo_s(tercero, "TARIFA")
                                    End If
                                End If
                            End If
                            Dim perAlb() As String, valAlb() As Object, oDoc As Object
                            ' Both branches pass the tariff, the contract id and the reference.
                            ' Only the field that receives the reference differs: REF_TERCERO for
                            ' AlbC, REF_PED_CLIENTE for AlbV.
                            If terceroEsCliente Then
                                perAlb = {"Tarifa", "IdContrato", "REF_TERCERO"}
                                valAlb = {tarifa, idContrato, refTercero}
                            Else
                                perAlb = {"Tarifa", "IdContrato", "REF_PED_CLIENTE"}
                                valAlb = {tarifa, idContrato, refTercero}
                            End If

                            If terceroEsCliente Then
                                ' CV_NuevoAlbC / CV_NuevoAlbV must succeed before Nuevo creates
                                ' the header. If either refuses, nothing is created and an empty
                                ' string is returned.
                                If _core.Empresa.Docs.AlbC.CV_NuevoAlbC(perAlb, valAlb, fechaEntrega, tipoTercero, tercero, centro, "", "", "", "", "", moneda) Then
                                    oDoc = _core.Empresa.Docs.AlbC.Nuevo(perAlb, valAlb)
                                Else
                                    Return ""
                                End If
                            Else
                                If _core.Empresa.Docs.AlbV.CV_NuevoAlbV(perAlb, valAlb, fechaEntrega, tipoTercero, tercero, centro, "{}", "", "", "", "", moneda) Then
                                    oDoc = _core.Empresa.Docs.AlbV.Nuevo(perAlb, valAlb)
                                Else
                                    Return ""
                                End If
                            End If

                            If oDoc Is Nothing Then
                                Return ""
                            End If
                            Dim npm As String
                            ' The new document's number as text. It identifies the document for
                            ' every line insert and for the final close and calculation.
                            npm = oDoc.ToString
                            ' Line numbers start at 1 and advance only when a line is actually
                            ' written, so skipped lines leave no gaps.
                            Dim numLin As Integer = 1
                            For Each dr As DataRow In dtLin.Rows
                                Dim idArticulo As String, concepto As String, descripcion As String, precio As Decimal, pDto1 As Decimal, pDto2 As Decimal, pDto3 As Decimal, cantidad As Decimal, tipoPrecio As Integer, oriPrecio As String, udPrecio As String
                                idArticulo = dr("CodArticulo").ToString
                                concepto = dr("Concepto").ToString
                                descripcion = dr("Descripcion").ToString
                                precio = _DB.A_Decimal(dr("PrecioMon"))
                                pDto1 = _DB.A_Decimal(dr("pDto1"))
                                pDto2 = _DB.A_Decimal(dr("pDto2"))
                                pDto3 = _DB.A_Decimal(dr("pDto3"))
                                cantidad = _DB.A_Decimal(dr("CantidadDoc"))
                                tipoPrecio = _DB.A_Integer(dr("TipoPrecio"))
                                oriPrecio = dr("OriPrecio").ToString
                                udPrecio = dr("UdPrecio").ToString
                                Dim oCampo() As String, oValor() As Object
                                oCampo = {"P_DESC1", "P_DESC2", "P_DESC3"}
                                oValor = {pDto1, pDto2, pDto3}
                                If esAlbaran And _PREGUNTARPORCANTIDADES Then
                                    'Preguntar por la cantidad a servir/=0
                                    Dim scantidad As String, sPregunta As String
                                    scantidad = Format(cantidad, "")
                                    sPregunta = "Cantidad (en " & udPrecio & ") del artículo:" & idArticulo & " - " & concepto & vbCrLf & descripcion
                                    Do
                                        If StrInputBox(sPregunta, scantidad, True) Then
                                            cantidad = CDec(scantidad)
                                            Exit Do
                                        Else
                                            MsgBox("Por favor, indique una cantidad. Cero para no añadir este artículo.")
                                        End If
                                    Loop
                                End If
                                ' A contract line with quantity 0 makes the user enter one.
                                ' Cancelling the prompt just repeats the request, so the loop ends
                                ' only once a value is entered, and 0 is allowed.
                                If cantidad = 0 Then
                                    Dim sPregunta As String
                                    sPregunta = "Cantidad (en " & udPrecio & ") del artículo:" & idArticulo & " - " & concepto & vbCrLf & descripcion
                                    Do
                                        Dim sCant As String = ""
                                        If StrInputBox(sPregunta, sCant, True) Then
                                            cantidad = CDec(sCant)
                                            Exit Do
                                        Else
                                            MsgBox("Por favor, indique una cantidad. Cero para no añadir este artículo.")
                                        End If
                                    Loop
                                End If
                                'Mirar si es un servicio con tarificación mixta
                                Dim cantidad1 As Double, cantidad2 As Double, cantidad3 As Double, cantidad4 As Double
                                cantidad1 = 0 : cantidad2 = 0 : cantidad3 = 0 : cantidad4 = 0
                                ' The quantity goes into one of four slots. TipoPrecio 0 uses slot
                                ' 4 for delivery notes and slot 2 for orders; any other TipoPrecio
                                ' uses slot 3 and slot 1. For example, an order line of 5 units
                                ' with TipoPrecio 0 is sent as cantidad2 = 5 and the other three
                                ' slots as 0.
                                If tipoPrecio = 0 Then ' Precio único
                                    If esAlbaran Then
                                        cantidad4 = cantidad
                                    Else
                                        cantidad2 = cantidad
                                    End If
                                Else
                                    If esAlbaran Then
                                        cantidad3 = cantidad
                                    Else
                                        cantidad1 = cantidad
                                    End If
                                End If
                                ' Delivery-note lines with quantity 0 are left out; order lines
                                ' are always written, even with 0.
                                If Not esAlbaran OrElse cantidad <> 0 Then

                                    ' For OriPrecio "T" the contract price is replaced by the
                                    ' tariff price for the entry date, using the same pair of
                                    ' slots picked above. A 0 from the tariff keeps the contract
                                    ' price and only warns the user.
                                    If oriPrecio = "T" Then 'Precio a definir por tarifa
                                        Dim cantOfe As Double = 0, cantPed As Double = 0
                                        If esAlbaran Then
                                            cantOfe = cantidad3 : cantPed = cantidad4
                                        Else
                                            cantOfe = cantidad1 : cantPed = cantidad2
                                        End If
                                        Dim precioTarifa As Double = _core.Empresa.Tarifas.DimePrecio(terceroEsCliente, tarifa, idArticulo, cantOfe, cantPed, moneda, sFecha)
                                        If precioTarifa <> 0 Then
                                            precio = CDec(precioTarifa)
                                        Else
                                            MsgBox("No hay precio en la tarifa " & tarifa & " para el artículo: " & idArticulo & " " & concepto)
                                        End If
                                    End If
                                    ' EsCompra lines go through AlbC.Lineas.Nuevo with the
                                    ' discounts as extra fields. The other side goes through
                                    ' AlbV.GrabarLineaPedido, which receives no discount values.
                                    If terceroEsCliente Then
                                        _core.Empresa.Docs.AlbC.Lineas.Nuevo(npm, numLin, idArticulo, concepto, descripcion, CDbl(cantidad1), CDbl(cantidad2), CDbl(cantidad3), CDbl(cantidad4), udPrecio, CDbl(precio), 0, oCampo, oValor)
                                    Else
                                        _core.Empresa.Docs.AlbV.GrabarLineaPedido(npm, fechaEntrega, idArticulo, tercero, centro, tipoTercero, CDbl(cantidad1), CDbl(cantidad2), CDbl(precio), "", cantidad3, cantidad4, 0, 0, "", descripcion, concepto, False, numLin)
                                    End If
                                    numLin = numLin + 1
                                End If
                            Next
                            ' Only delivery notes are closed and recalculated. Afterwards Calcular
                            ' refreshes the contract's delivery-note count and percentage, which
                            ' depend on closed documents.
                            If esAlbaran Then
                                If terceroEsCliente Then
                                    _core.Empresa.Docs.AlbC.Cerrar(npm)
                                    _core.Empresa.Docs.AlbC.Calcular(npm)
                                Else
                                    _core.Empresa.Docs.AlbV.Cerrar(npm)
                                    _core.Empresa.Docs.AlbV.Calcula(npm)
                                End If
                                Calcular(idContrato)
                            End If
                            Return npm
                        Else
                            Return ""
                        End If
                    Else
                        Return ""
                    End If
                Else
                    Return ""
                End If
            End Function
            ''' <summary>
            ''' Recomputes the contract's summary fields: the number and euro total of its
            ''' non-cancelled lines, plus the number and euro base of closed TB_ALBC_CAB documents
            ''' linked to it.
            ''' </summary>
            Public Function Calcular(ByVal idContrato As Integer) As Boolean
                Dim sSql As String, val() As Object
                If idContrato <= 0 Then Return False
                sSql = "SELECT COUNT(Linea),SUM(ImporteEur) FROM ContratosLin"
                sSql = sSql & " WHERE IdContrato=" & idContrato & " AND FechaAnulacion IS NULL"
                val = _DB.DimeValorCampos(sSql)
                ' Failing to read the line totals aborts without updating. Failing to read the
                ' delivery-note totals only leaves them at 0.
                If val Is Nothing Then Return False
                Dim numLineas As Integer, importeTotal As Double
                numLineas = _DB.A_Integer(val(0)) : importeTotal = _DB.A_Double(val(1))
                Dim numAlb As Integer = 0, importeAlb As Double = 0
                sSql = "SELECT COUNT(COD_PEDIDO),SUM(BASE_EUR) FROM TB_ALBC_CAB WHERE IdContrato=" & idContrato.ToString & " AND FECHA_CIERRE IS NOT NULL"
                val = _DB.DimeValorCampos(sSql)
                If Not val Is Nothing Then
                    numAlb = _DB.A_Integer(val(0))
                    importeAlb = _DB.A_Double(val(1))
                End If
                Dim porce As Double = 0
                ' Percentage delivered = delivery-note base / contract total × 100, capped at
                ' 99999. For example, 250 over a total of 1000 gives 25. A zero total leaves 0 and
                ' avoids dividing by zero.
                If importeTotal <> 0 Then
                    porce = (importeAlb / importeTotal) * 100
                    If porce > 99999 Then porce = 99999
                End If
                sSql = "UPDATE " & Tabla & " SET NumLineas=" & _DB.A_Integer(numLineas)
                sSql = sSql & ",ImporteEur=" & _DB.SQL.A_Numero(importeTotal)
                sSql = sSql & ",NumAlbaranes=" & numAlb.ToString
                sSql = sSql & ",ImporteAlb=" & _DB.SQL.A_Numero(importeAlb)
                sSql = sSql & ",Porcentaje=" & _DB.SQL.A_Numero(porce)
                sSql = sSql & " WHERE IdContrato=" & idContrato
                ' The result is True only when the UPDATE statement succeeds.
                If _DB.EjecutarSql(sSql) Then
                    Return True
                Else
                    Return False
                End If
            End Function
            ''' <summary>
            ''' Genera el albarán para el contrato indicado.
            ''' </summary>
            ''' <returns>Devuelve el albarán, cadena vacía si algo sale mal</returns>
            Public Function GenerarAlbaran(ByVal idContrato As Integer) As String
                ' Creates a delivery note: GenerarDoc with esAlbaran True, which uses document
                ' letter "A" and prompts for a third-party number on the EsCompra side.
                Return GenerarDoc(idContrato, True)
            End Function
            Public Function GenerarFactura(ByVal idContrato As Integer) As String
                Dim doc As String
                doc = DocumentoAGenerar(idContrato)
                If doc = "Factura" OrElse doc = "Todos" Then
                    'Lo genera
                    Dim albaran As String
                    ' The invoice path works by generating a delivery note. All the checks and
                    ' prompts of GenerarDoc apply.
                    albaran = GenerarAlbaran(idContrato)
                    If albaran = "" Then
                        'Algo ha salido mal
                        Return ""
                    Else
                        ' On confirmation, opens the new document in StrTrazabilidad.exe from the
                        ' application folder. The editor command is ALBC for EsCompra contracts
                        ' and ALBV otherwise, and the current user code is passed along.
                        If MsgBox("Se ha generado el albarán " & albaran & vbCrLf & "¿Desea abrirlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            If EsCompra(idContrato) Then
                                Dim sRuta As String
                                sRuta = My.Application.Info.DirectoryPath & "\StrTrazabilidad.exe"
                                EjecutarArchivo(sRuta, "USUARIO:" & _core.Identificacion.Usuario.Codigo & " INICIAR:ALBC:EDITAR:" & albaran)
                            Else
                                Dim sRuta As String
                                sRuta = My.Application.Info.DirectoryPath & "\StrTrazabilidad.exe"
                                EjecutarArchivo(sRuta, "USUARIO:" & _core.Identificacion.Usuario.Codigo & " INICIAR:ALBV:EDITAR:" & albaran)
                            End If
                        End If
                        ' This path returns an empty string after the delivery note is created,
                        ' just as the failure paths do.
                        Return ""
                    End If
                Else
                    MsgBox("El contrato no genera documentos del tipo factura. DocumentoGenerar:" & doc)
                    Return ""
                End If
            End Function
            ''' <summary>
            ''' Opens the contract form for a new record. Only on OK are the new id and contract
            ''' code copied back to the caller through the ByRef arguments.
            ''' </summary>
            Public Overrides Function WinPantallaNuevo(Optional ByRef idContrato As Integer = -1, Optional ByRef codigoNuevo As String = "",
                                                       Optional ByVal tabs() As String = Nothing, Optional ByVal camposTab() As String = Nothing, Optional ByVal filtro As String = "") As DialogResult
                Dim f As New frmContrato(_core, idContrato, filtro)
                Dim result As DialogResult
                result = f.ShowDialog
                If result = DialogResult.OK Then
                    idContrato = f.IdContrato
                    codigoNuevo = f.Contrato
                End If
                Return result
            End Function

            ''' <summary>
            ''' Opens the contract form for the given id and returns the dialog result unchanged.
            ''' </summary>
            Public Overrides Function WinPantallaEditar(ByRef idContrato As Integer, Optional ByVal filtro As String = "") As DialogResult
                Dim f As New frmContrato(_core, idContrato)
                Return f.ShowDialog
            End Function


            ''' <summary>
            ''' References to the per-record toolbar buttons, kept in fields so they live beyond the
            ''' WinPantallaMaestro call that creates them.
            ''' </summary>
            Private _BI_ActualGenerarPedido As BarButtonItem
            Private _BI_ActualGenerarAlbaran, _BI_ActualGenerarFactura As BarBaseButtonItem
            Private _BI_ActualRenovar As BarButtonItem
            Private _BI_ActualCalcular As BarButtonItem
            Public Overrides Function WinPantallaMaestro(Optional ByVal formPadre As System.Windows.Forms.Form = Nothing, Optional ByVal filtro As String = "") As System.Windows.Forms.Form
                Dim f As FMaestro
                f = WinForm_Maestro(formPadre, filtro)
                ' Buttons and handlers are added only when the master form has just been created.
                ' Reusing an existing form therefore never adds duplicate items or attaches the
                ' click handlers twice.
                If f.FormularioRecienCreado Then
                    Dim BBI_TiposContrato As New BarButtonItem
                    BBI_TiposContrato.Caption = "Tipos de contrato"
                    AddHandler BBI_TiposContrato.ItemClick, AddressOf BBI_TiposContrato_ItemClick
                    f.Z_BarManager.Bars.Item(0).AddItem(BBI_TiposContrato)

                    _BI_ActualGenerarPedido = New BarButtonItem
                    _BI_ActualGenerarPedido.Caption = "Generar pedido"
                    AddHandler _BI_ActualGenerarPedido.ItemClick, AddressOf BBI_ActualGenerarPedido_ItemClick
                    f.Bar_BSI_Actual.AddItem(_BI_ActualGenerarPedido)
                    ' A Popup handler is attached to the current-record submenu, so it runs each
                    ' time that menu opens.
                    AddHandler f.Bar_BSI_Actual.Popup, AddressOf BSI_Actual_Popup

                    _BI_ActualGenerarAlbaran = New DevExpress.XtraBars.BarButtonItem
                    _BI_ActualGenerarAlbaran.Caption = "Generar albarán"
                    AddHandler _BI_ActualGenerarAlbaran.ItemClick, AddressOf BBI_ActualGenerarAlbaran_ItemClick
                    f.Bar_BSI_Actual.AddItem(_BI_ActualGenerarAlbaran)

                    _BI_ActualGenerarFactura = New DevExpress.XtraBars.BarButtonItem
                    _BI_ActualGenerarFactura.Caption = "Generar factura"
                    AddHandler _BI_ActualGenerarFactura.ItemClick, AddressOf BBI_ActualGenerarFactura_ItemClick
                    f.Bar_BSI_Actual.AddItem(_BI_ActualGenerarFactura)

                    _BI_ActualRenovar = New BarButtonItem
                    _BI_ActualRenovar.Caption = "Renovar"
                    AddHandler _BI_ActualRenovar.ItemClick, AddressOf BBI_ActualRenovar_ItemClick
                    ' Renovar and Calcular each start a new visual group in the submenu.
                    f.Bar_BSI_Actual.AddItem(_BI_ActualRenovar).BeginGroup = True

                    _BI_ActualCalcular = New BarButtonItem
                    _BI_ActualCalcular.Caption = "Calcular"
                    AddHandler _BI_ActualCalcular.ItemClick, AddressOf BBI_ActualCalcular_ItemClick
                    f.Bar_BSI_Actual.AddItem(_BI_ActualCalcular).BeginGroup = True


                End If
                f.Mostrar()
                Return f
            End Function
            ''' <summary>
            ''' Opens the contract-types master with the master form as parent, found from the
            ''' clicked item. Any exception is shown through MostrarError instead of propagating to
            ''' the bar event.
            ''' </summary>
            Private Sub BBI_TiposContrato_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
                Try
                    Dim formPadre As Form = Nothing
                    Dim bm As BarManager = Nothing
                    DimeFormMaestro(sender, bm, formPadre)
                    _core.Empresa.TiposContrato.WinPantallaMaestro(formPadre)
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Sub
#End Region

        End Class

    End Class
End Class
