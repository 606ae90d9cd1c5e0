Namespace StrTrazabilidad
    ''' <summary>
    ''' The program's link with A3ERP ("Nexus"): the link itself (PelvoTra.CnxNax through StrNax),
    ''' the A3 company's database, its portfolio and entries, and the export of third parties and
    ''' invoices. The A3 company is the current company's (__Empresa.NexusEmpresa), its database the
    ''' connection string __Empresa.NexusConexion.
    ''' </summary>
    Public Class ClNexus

        ''' <summary>Starts the link and selects the A3 company (the current company's when none is given); without info, a failure is told in a message.</summary>
        Public Shared Function ConectarNax(considerarPendiente As Boolean, info As Label, Optional empresa As String = "") As Boolean
            If empresa = "" Then empresa = _ST.Empresa.NexusEmpresa
            If empresa = "" Then MsgBox("No se ha definido la empresa de A3ERP (EmpresaNexus)") : Return False
            If StrNax.EmpresaActiva = empresa Then Return True
            Dim aviso = If(info, New Label)
            If StrNax.EmpresaSeleccionar(empresa, aviso) Then Return True
            If info Is Nothing Then MsgBox(aviso.Text)
            Return False
        End Function

        ''' <summary>The A3 company's database (connection string NexusConexion, database NexusBaseDatos when given).</summary>
        Public Shared Function ConectarBBDD(ByRef db As SW.__DB) As Boolean
            Dim cadena = _ST.Empresa.NexusConexion
            If cadena = "" Then Return False
            Dim bd = _ST.Empresa.NexusBaseDatos
            If bd <> "" AndAlso Not cadena.ToLower.Contains("database=") Then cadena &= ";database=" & bd
            db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, cadena, "A3ERP")
            Return db.Conectar
        End Function

        Private Shared Function Cartera(condicion As String, soloPendientes As Boolean, titulo As String) As Boolean
            Dim db As SW.__DB = Nothing
            If Not ConectarBBDD(db) Then MsgBox("Error conectando con a3") : Return False
            ConectarNax(False, Nothing)
            Using f As New PelvoTra.FormStrCartera(StrNax, db, condicion, soloPendientes) With {.Text = titulo}
                f.ShowDialog()
            End Using
            Return True
        End Function

        Public Shared Function PantallaCartera() As Boolean
            Return Cartera("", True, "Cartera")
        End Function

        ''' <summary>The pending effects of one third party (its A3 code is ours) that also meet the condition.</summary>
        Public Shared Function PantallaCarteraTercero(codTercero As String, condicion As String, titulo As String) As Boolean
            Return Cartera("C.CODTERCERO=" & _Sesion.Db.SQL.PonComillas(codTercero) & If(condicion = "", "", " AND " & condicion), True, titulo & " " & codTercero)
        End Function

        ''' <summary>
        ''' The third party's pending effects that meet each condition (those PantallaCarteraTercero shows): for each,
        ''' {count, amount, overdue count, overdue amount}, overdue when due before today. Nothing without A3's database.
        ''' </summary>
        Public Shared Function ResumenCarteraTercero(codTercero As String, condiciones() As String) As Double()()
            Dim db As SW.__DB = Nothing
            If Not ConectarBBDD(db) Then MsgBox("Error conectando con a3") : Return Nothing
            Dim sumas = condiciones.Select(Function(c) "(" & If(c = "", "1=1", c) & ")").SelectMany(Function(c) {c, c & " AND C.FECHA<@p1"}).
                Select(Function(c) "SUM(CASE WHEN " & c & " THEN 1 ELSE 0 END),SUM(CASE WHEN " & c & " THEN C.IMPORTE ELSE 0 END)")
            Dim r = ConsultaDT(db, "SELECT " & String.Join(",", sumas) & " FROM CARTERA C WHERE C.CODTERCERO=@p0 AND " & PelvoTra.FormStrCartera.Pendientes, codTercero, Today).Rows(0)
            Return condiciones.Select(Function(c, i) Enumerable.Range(4 * i, 4).Select(Function(j) SL.__DB.__A_Double(r(j))).ToArray).ToArray
        End Function

        ''' <summary>The effects to collect (False) or to pay (True).</summary>
        Public Shared Function PantallaListaEfectos(esCompra As Boolean) As Boolean
            Return Cartera("C.COBPAG=" & If(esCompra, "'P'", "'C'"), False, If(esCompra, "Efectos de compra", "Efectos de venta"))
        End Function

        ''' <summary>The pending effects to collect, to give them to a collector (the effect opens in A3).</summary>
        Public Shared Function PantallaAsignarCobrador() As Boolean
            Return Cartera("C.COBPAG='C'", True, "Asignar efectos a cobrador")
        End Function

        ''' <summary>The effects to collect still to be received.</summary>
        Public Shared Function PantallaCobrosRecepcionar() As Boolean
            Return Cartera("C.COBPAG='C' AND C.RECIBIR='T'", True, "Recepción de efectos")
        End Function

        Public Shared Function PantallaAsientoLiquidacion() As Boolean
            Dim db As SW.__DB = Nothing
            If Not ConectarBBDD(db) Then MsgBox("Error conectando con a3") : Return False
            If Not ConectarNax(False, Nothing) Then Return False
            Return StrNax.PantallaAsientoLiquidacion(db)
        End Function

        ''' <summary>Entries pasted from Excel (date, account, debit, credit, concept; one line each, lines of one date and concept make one entry) posted in A3.</summary>
        Public Shared Function GenerarAsientosDesdeExcel() As Boolean
            If Not ConectarNax(False, Nothing) Then Return False
            Dim f As New PelvoTra.FImportarPegado("Asientos desde Excel", "Fecha,Cuenta,Debe,Haber,Concepto",
                Function(dt As DataTable, log As List(Of String))
                    Dim n = 0
                    For Each g In dt.AsEnumerable.GroupBy(Function(r) r(0).ToString & vbTab & r(4).ToString)
                        Dim filas = g.ToList
                        Try
                            StrNax.AsientoNuevo(CDate(filas(0)(0)), filas(0)(4).ToString, filas.Select(Function(r) r(1).ToString).ToArray,
                                                          filas.Select(Function(r) SL.__DB.__A_Double(r(2))).ToArray, filas.Select(Function(r) SL.__DB.__A_Double(r(3))).ToArray,
                                                          filas.Select(Function(r) r(4).ToString).ToArray)
                            n += 1
                        Catch ex As Exception
                            log.Add("Error en " & g.Key.Replace(vbTab, " ") & ": " & ex.Message)
                        End Try
                    Next
                    Return n
                End Function)
            f.ShowDialog()
            Return True
        End Function

        ''' <summary>Mails a supplier the payment letter of remittance num (the effects of that remittance that are his).</summary>
        Public Shared Function EnviarEfectosEmail(num As Integer, codPro As String, email As String, nomPro As String, nomContacto As String, lista As SW.FListaMensajes) As Boolean
            If email = "" Then lista.NuevaLinea(codPro & " " & nomPro & ": sin correo electrónico") : Return False
            Dim db As SW.__DB = Nothing
            If Not ConectarBBDD(db) Then lista.NuevaLinea("Error conectando con a3") : Return False
            Dim dt = ConsultaDT(db, "SELECT E.FECHA,E.IMPORTECOB,E.DOCPAG FROM EfectosProveedores E JOIN RemesasP R ON R.IdRemesa=E.PADREREME WHERE E.CODPRO=@p0 AND R.NUMDOC=@p1 ORDER BY E.FECHA", codPro, num)
            Dim cuerpo As New Text.StringBuilder
            cuerpo.AppendLine("Estimado/a " & If(nomContacto <> "", nomContacto, nomPro) & ":").AppendLine()
            cuerpo.AppendLine("Le comunicamos el pago de los siguientes efectos de la remesa " & num & ":").AppendLine()
            Dim total = 0.0
            For Each r As DataRow In dt.Rows
                cuerpo.AppendLine(Format(r(0), "d") & vbTab & Format(SL.__DB.__A_Double(r(1)), "#,##0.00") & vbTab & r(2).ToString)
                total += SL.__DB.__A_Double(r(1))
            Next
            cuerpo.AppendLine().AppendLine("Total: " & Format(total, "#,##0.00"))
            Dim ok = _ST.Core.Utilidades.EnviarEmail(email, "Carta de pago remesa " & num & " - " & nomPro, cuerpo.ToString)
            lista.NuevaLinea(If(ok, "Enviado", "NO enviado") & ": " & codPro & " " & nomPro & " <" & email & ">")
            Return ok
        End Function

        ''' <summary>
        ''' Creates or updates the third party in A3 as customer or supplier, with its name, tax id
        ''' and address; codNexus returns its A3 code (the same as ours).
        ''' </summary>
        Public Shared Function ExportarTercero(empresa As String, codTercero As String, esCompra As Boolean, log As SW.FListaMensajes,
                                               Optional info As Label = Nothing, Optional ByRef codNexus As String = "") As Boolean
            Try
                If Not ConectarNax(False, info, empresa) Then Return False
                Dim dt = ConsultaDT(_Sesion.Db, "SELECT NOMBRE,RAZON_SOCIAL,NIF,DIRECCION,POBLACION,CDPOSTAL,PROVINCIA FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=@p0", codTercero)
                If dt.Rows.Count = 0 Then log?.NuevaLinea("No existe el tercero " & codTercero) : Return False
                Dim r = dt.Rows(0)
                Dim prefijo = If(esCompra, "PRO", "CLI")
                Dim campos = {"NOM" & prefijo, "RAZON", "NIF" & prefijo, "DIR" & prefijo, "POB" & prefijo, "DTO" & prefijo, "PROVI" & prefijo}
                Dim valores = {r(0).ToString, r(1).ToString, r(2).ToString, r(3).ToString, r(4).ToString, r(5).ToString, r(6).ToString}
                Dim ok As Boolean
                If If(esCompra, StrNax.ProveedorExiste(codTercero), StrNax.ClienteExiste(codTercero)) Then
                    ok = If(esCompra, StrNax.ProveedorActualizar(StrNax.ProveedorBuscar(codTercero), campos, valores), StrNax.ClienteActualizar(StrNax.ClienteBuscar(codTercero), campos, valores))
                    codNexus = codTercero
                Else
                    campos = {"COD" & prefijo}.Concat(campos).ToArray
                    valores = {codTercero}.Concat(valores).ToArray
                    codNexus = If(esCompra, StrNax.ProveedorNuevo_s(campos, valores), StrNax.ClienteNuevo_s(campos, valores))
                    ok = codNexus <> ""
                End If
                log?.NuevaLinea(If(ok, "Exportado ", "NO exportado ") & codTercero & " " & r(0).ToString)
                If info IsNot Nothing Then info.Text = codTercero : info.Refresh()
                Return ok
            Catch ex As Exception
                log?.NuevaLinea("Error exportando " & codTercero & ": " & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Exports an invoice (tipo 0 sales, 1 purchase) to the A3 company: its header, then a line for each of its lines
        ''' (a text line, article LF, as its concept with no article); True when A3 wrote it. Without a log, one is opened.
        ''' </summary>
        Public Shared Function ExportarFactura(empresa As String, codFactura As String, tipo As Integer, ByRef log As SW.FListaMensajes) As Boolean
            If log Is Nothing Then log = New SW.FListaMensajes With {.Text = "Exportación de facturas"} : log.Show(System.Windows.Forms.Form.ActiveForm)
            Try
                Dim esCompra = tipo = 1
                Dim tablaCab = If(esCompra, TablaFraCCab, TablaFraVCab), tablaLin = If(esCompra, TablaFraCLin, TablaFraVLin)
                If tablaCab = "" Then tablaCab = If(esCompra, "TB_CABFACTC", "TB_CABFACT")
                If tablaLin = "" Then tablaLin = If(esCompra, "TB_LINFACTC", "TB_LINFACT")
                Dim cab = ConsultaDT(_Sesion.Db, "SELECT Fecha,COD_TERCERO,REF_PEDIDO FROM " & tablaCab & " WHERE COD_FACTURA=@p0", codFactura)
                If cab.Rows.Count = 0 Then log?.NuevaLinea("No existe la factura " & codFactura) : Return False
                If Not ExportarTercero(empresa, cab.Rows(0)(1).ToString, esCompra, log) Then Return False
                Dim fra = StrNax.FraNuevaCabecera(esCompra, CDate(cab.Rows(0)(0)), cab.Rows(0)(1).ToString, codFactura, Nothing, Nothing, False, True, True, Nothing, Nothing)
                If fra Is Nothing Then Return False
                For Each l As DataRow In ConsultaDT(_Sesion.Db, "SELECT CODIGO,CONCEPTO,PRECIO_DIVISA,UD,KG,TIPO_PR,P_DESC1,P_DESC2,P_DESC3 FROM " & tablaLin & " WHERE COD_FACTURA=@p0 ORDER BY NUM_LINEA", codFactura).Rows
                    ' TIPO_PR 1 prices by units, else by weight (KG).
                    Dim cantidad = If(SL.__DB.__A_Integer(l(5)) = 1, SL.__DB.__A_Double(l(3)), SL.__DB.__A_Double(l(4)))
                    If Not StrNax.FraNuevaLinea(fra, "", If(l(0).ToString = "LF", "", l(0).ToString), l(1).ToString, "", SL.__DB.__A_Double(l(2)), cantidad, False,
                                                SL.__DB.__A_Double(l(6)), SL.__DB.__A_Double(l(7)), SL.__DB.__A_Double(l(8)), 0, 0, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) Then Return False
                Next
                Dim id As Long, serie As String = "", numero As Integer, asiento As Long
                Dim total = StrNax.FraFinalizar(fra, id, serie, numero, asiento, False, "", "", "")
                log?.NuevaLinea(If(total <> 0, "Exportada ", "NO exportada ") & codFactura & If(total <> 0, " como " & serie & "/" & numero, ""))
                Return total <> 0
            Catch ex As Exception
                log?.NuevaLinea("Error exportando " & codFactura & ": " & ex.Message)
                Return False
            End Try
        End Function
    End Class

    ''' <summary>The A3ERP link of the session, with the forms of the program's callers.</summary>
    Public Class __StrNax
        Inherits PelvoTra.CnxNax

        Private _empresa As String = ""

        ''' <summary>The A3 company the link is on, as it was selected (code or name; "" without link).</summary>
        Public ReadOnly Property EmpresaActiva As String
            Get
                Return If(EmpresaActual() = "", "", _empresa)
            End Get
        End Property

        Public Shadows Function EmpresaSeleccionar(empresa As String, info As Label) As Boolean
            _empresa = If(MyBase.EmpresaSeleccionar(empresa, info), empresa, "")
            Return _empresa <> ""
        End Function

        ''' <summary>
        ''' A portfolio entry of an invoice: to pay (esCompra) or to collect, of the third party, due
        ''' on fechaVencimiento with the amount, document of payment and bank, and the invoice's series,
        ''' number, reference and date. Its id, 0 when A3 refuses it.
        ''' </summary>
        Public Overloads Function CarteraNuevo(fechaFactura As String, codTercero As String, codMoneda As String, serie As String, numero As String, esCompra As Boolean,
                                               docPago As String, referencia As String, fechaVencimiento As String, importe As Double, tipoContable As String,
                                               idFactura As Long, codBanco As String) As Decimal
            Try
                Dim c As Object = CreateObject("a3ERPActiveX.Cartera")
                Return c.Nuevo(If(esCompra, "P", "C"), codTercero, CDate(fechaVencimiento), importe, docPago, codBanco, serie, numero, referencia, CDate(fechaFactura))
            Catch ex As Exception
                SW.Util.MostrarError(ex, "Cartera " & codTercero & " " & importe)
                Return 0
            End Try
        End Function
    End Class

    Friend Module ModNexus
        ''' <summary>The session's A3ERP link.</summary>
        Friend ReadOnly StrNax As New __StrNax
    End Module
End Namespace
