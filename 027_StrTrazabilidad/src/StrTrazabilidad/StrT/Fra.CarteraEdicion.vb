' Queries and edits invoice headers for purchases or sales, with a Boolean flag on every method
' choosing the purchase or the sales tables. DimeResumenCartera builds a per-maturity summary of
' an invoice's payment items (status, delay, amounts, grouping and remittance), but only when the
' configuration enables it. CalculaRefTercero proposes the next yearly third-party reference,
' Actualizar writes given header fields and EditarCamposCabecera opens a header editing dialog,
' read-only for invoices in state "P".
Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Fra

#Region "Varios"
        ''' <summary>
        ''' Returns Nothing, not an empty table, when the "A3_HayVistasCartera" parameter is off, so
        ''' callers must check for Nothing.
        ''' </summary>
        Public Shared Function DimeResumenCartera(ByVal codFra As String, ByVal esCompra As Boolean) As DataTable
            If _ST.Core.ParametroConfiguracion("A3_HayVistasCartera").A_Boolean Then
                Dim posTrad As String
                Dim negTrad As String
                Dim tabla As String
                ' The flag picks both the header table and the column names used for the received
                ' and settled flags, so the result's column names differ between purchases and
                ' sales.
                If esCompra Then
                    posTrad = "Enviado"
                    negTrad = "Pagado"
                    tabla = "TB_CABFACTC"
                Else
                    posTrad = "Recibido"
                    negTrad = "Cobrado"
                    tabla = "TB_CABFACT"
                End If
                Dim sSql As String
                sSql = "SELECT C.Vencimiento_Prev"
                sSql = sSql & ",CA.Fecha Vencimiento"
                sSql = sSql & ",COALESCE(CA.FechaEfectiva,AG.Fecha) FechaEfectiva"
                sSql = sSql & ",CAST(CASE WHEN Ca.Recibir='T' AND CA.Recibido='T' THEN 1 ELSE 0 END AS BIT) " & posTrad
                sSql = sSql & ",CAST(CASE WHEN CA.Pagado='T' THEN 1 ELSE 0 END AS BIT) " & negTrad
                sSql = sSql & ",CAST(CASE WHEN (CA.Recibir='T' AND CA.Recibido='T') OR CA.Pagado='T' THEN 0 ELSE 1 END AS BIT) Pendiente"
                ' A row is claimable only while unsettled and once its due date is no later than
                ' one day before now; anything due more recently or in the future gives 0.
                sSql = sSql & ",CAST(CASE WHEN (CA.Recibir='T' AND CA.Recibido='T') OR CA.Pagado='T' OR CA.FECHA>GETDATE()-1  THEN 0 ELSE 1 END AS BIT) Reclamable"
                ' Paid rows measure the effective date minus the due date; unpaid rows measure
                ' today minus the due date, so a row due 10 days ago and still unpaid gives 10.
                sSql = sSql & ",CASE WHEN CA.Pagado='T' THEN CAST(CA.FechaEfectiva-Ca.Fecha AS INT) ELSE CAST(GETDATE()-CA.Fecha AS INT) END DíasRetraso"
                ' Membership in a grouping overrides every other status text; otherwise the text
                ' depends on whether the item is a collection or a payment.
                sSql = sSql & ",CASE WHEN CAST(AG.NumDocAgr AS INT)>0 THEN 'Incluido en la agrupación '+CAST(CAST(AG.NumDocAgr AS INT) AS VARCHAR)"
                sSql = sSql & "      ELSE (CASE WHEN Ca.CobPag='C' THEN"
                sSql = sSql & "                     (CASE WHEN CA.Recibir='T' AND Ca.Recibido='T' THEN 'Recibido '+CONVERT(VARCHAR(10),CA.FechaRecepcion,103)"
                sSql = sSql & "                           WHEN CA.Recibir='T' AND CA.Recibido='F' THEN 'Pendiente de recibir'"
                sSql = sSql & "                           WHEN CA.Pagado='F' THEN 'Pendiente de cobro'"
                sSql = sSql & "                           WHEN CA.Pagado='B' THEN 'Bloqueado'"
                sSql = sSql & "                           WHEN CA.Pagado='T' THEN 'Cobrado '+CONVERT(VARCHAR(10),COALESCE(CA.FechaEfectiva,AG.Fecha),103)"
                sSql = sSql & "                      END)"
                sSql = sSql & "                 WHEN CA.CobPag='P' THEN"
                sSql = sSql & "                     (CASE WHEN CA.Recibir='T' AND CA.Recibido='T' THEN 'Enviado '+CONVERT(VARCHAR(10),CA.FechaRecepcion,103)"
                sSql = sSql & "                           WHEN CA.Recibir='T' AND CA.Recibido='F' THEN 'Pendiente de enviar'"
                sSql = sSql & "                           WHEN CA.Pagado='F' THEN 'Pendiente de pago'"
                sSql = sSql & "                           WHEN CA.Pagado='B' THEN 'Bloqueado'"
                sSql = sSql & "                           WHEN CA.Pagado='T' THEN 'Pagado '+CONVERT(VARCHAR(10),COALESCE(CA.FechaEfectiva,AG.Fecha),103)"
                sSql = sSql & "                      END)"
                sSql = sSql & "      ELSE 'No contabilizada'"
                sSql = sSql & " END)"
                ' The remittance suffix is appended only when a remittance is joined, because
                ' adding NULL to the string makes COALESCE fall back to ''.
                sSql = sSql & " END  +  COALESCE('  Remesa:'+CAST(CAST(R.NumDoc AS INT) AS VARCHAR),'')  [Situación]"
                sSql = sSql & ",'#'+CAST(C.Total_Eur as varchar)+'#'  TotalFactura"
                sSql = sSql & ",CA.Importe"
                sSql = sSql & ",CASE WHEN (CAST(CASE WHEN CA.Pagado='T' THEN 1 ELSE 0 END AS BIT)=1) THEN  CA.Importe ELSE 0 END Importe" & negTrad
                ' With no matching payment item, every CA column is NULL, the CASE takes its ELSE
                ' branch and yields NULL, and COALESCE then reports the whole invoice total as
                ' pending.
                sSql = sSql & ",COALESCE(CASE WHEN (CAST(CASE WHEN (Ca.Recibir='T' AND CA.Recibido='T') OR CA.Pagado='T'  THEN 0 ELSE 1 END AS BIT)=1) THEN CA.Importe ELSE 0 END,C.TOTAL_EUR) ImportePendiente"
                sSql = sSql & ",C.COD_Nexus CodigoA3,c.Fecha_Exp ExportacionA3, CA.IdCartera"
                sSql = sSql & " FROM " & tabla & " C"
                ' The origin and direction filters sit in the join, not the WHERE, so an invoice
                ' without payment items still returns one row.
                sSql = sSql & " LEFT JOIN CARTERA CA ON CA.procedeid=C.COD_NEXUS "
                If esCompra Then
                    sSql = sSql & " AND procede='FC' AND CA.COBPAG='P'"
                Else
                    sSql = sSql & " AND procede='FV' AND CA.COBPAG='C'"
                End If
                sSql = sSql & " LEFT JOIN __Remesas R ON R.IdRemesa=Ca.PadreReme"
                sSql = sSql & " LEFT JOIN __Agrupaciones AG On AG.NumAgru=CA.PadreAgru"
                ' Invoices with a zero total are excluded entirely, so such an invoice returns an
                ' empty table.
                sSql = sSql & " WHERE C.Cod_Factura=" & codFra.SQL_EntreComillas & " AND C.TOTAL_EUR<>0"
                Return _Sesion.Db.DataTable(sSql)
            Else
                Return Nothing
            End If
        End Function

#End Region

#Region "Edición"
        Public Shared Function CalculaRefTercero(CodTercero As String, Fecha As Date, EsCompra As Boolean) As String
            Try
                Dim Ref As String = ""
                Dim Tabla As String = ""
                Dim Tabla2 As String = ""
                Dim Tabla3 As String = ""
                Dim Tabla4 As String = ""
                DimeTablas(EsCompra, Tabla, Tabla2, Tabla3, Tabla4)
                ' Looks up this third party's references that start with the four-digit year of
                ' Fecha, using the table that DimeTablas leaves in Tabla.
                Dim Sql As String = "SELECT REF_TERCERO FROM " & Tabla & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                Sql &= " AND REF_TERCERO LIKE " & _Sesion.Db.SQL.PonComillas(Format(Fecha, "yyyy") & "%")
                ' Descending text order puts the highest reference first, which matches numeric
                ' order only while all references have the same length.
                Sql &= " ORDER BY REF_TERCERO DESC"
                Dim RefUlt = _Sesion.Db.DimeValorCampos(Sql)
                ' With no previous reference, the result is the year followed by 0001; otherwise
                ' the last reference plus one, e.g. a reference ending 0007 becomes the same year
                ' ending 0008.
                If RefUlt Is Nothing Then
                    Ref = Format(Fecha, "yyyy") & "0001"
                Else
                    ' A non-numeric last reference leaves Ref empty, so an empty string is
                    ' returned.
                    If IsNumeric(RefUlt(0)) Then Ref = Format(_Sesion.Db.A_Integer(RefUlt(0)) + 1)
                End If
                Return Ref
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return "ErrorRefTercero"
            End Try
        End Function
        ''' <summary>
        ''' Pairs campos and valores by position and applies them to the header row whose
        ''' COD_FACTURA matches codFra; the return value comes straight from Db.Actualizar.
        ''' </summary>
        Public Shared Function Actualizar(codFra As String, esCompra As Boolean, campos() As String, valores() As Object) As Boolean
            Dim Tabla = DimeTablaFra(esCompra, "C")
            Dim Condicion = "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(codFra)
            Return _Sesion.Db.Actualizar(Tabla, Condicion, campos, valores)
        End Function
        Public Shared Function EditarCamposCabecera(codFra As String, esCompra As Boolean) As Boolean
            Dim Estado = DimeEstado(esCompra, codFra)
            Dim SoloLectura = False
            ' An invoice in state "P" opens the same dialog but read-only.
            If Estado = "P" Then SoloLectura = True
            Dim Tabla = DimeTablaFra(esCompra, "C")
            Dim Campos = "Fecha,Tipo_DOC,NumeroD,REF_TERCERO,COD_TERCERO,DEL_TERCERO,TIPO_TERCERO"
            Campos &= ",SIMPLIFICADA, CH_RECTIFICATIVA, RECTIFICA_A"
            Campos &= ",Razon_Social,Nombre_Centro,Sigla,Direccion,COD_POSTAL,Localidad,Provincia,Pais,Nif"
            Campos &= ",IMP_P_VERDE,IMP_P_VERDE_DIV,RegIva,ORIGEN,NC_TERCERO,NC_CENTRO,NC_SECCION,REF_PEDIDO,REF_ALBARAN,REF_FACTURA,AGENCIA"
            Campos &= ",OBSERVACION,OBS_CAB,OBS_PIE,OBS_CONSIGNATARIO"
            Dim ed As New DorraLor.FEdicion(_Sesion.Db, "Editar cabecera de factura", "FraEditarCab", Campos, Tabla, Condicion(codFra, Tabla), False, True, SoloLectura)
            ed.ShowDialog()
            ' Always returns False once the dialog closes, whatever the user did in it.
            Return False
        End Function
#End Region

    End Class
End Class
End Namespace
