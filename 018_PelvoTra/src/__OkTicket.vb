Imports System.Configuration

''' <summary>
''' Expense tickets from the CSV that OK Ticket exports: a header line names the columns (quoted,
''' separated by commas or semicolons) and each following line is a line of a ticket; the lines
''' of one Numero make one ticket. Read by name: Numero, Fecha, CIF (or NIF), Razón social,
''' Referencia, Usuario, Categoria, Observacion, Importe linea and IVA (the line's VAT rate; 21
''' when the column is missing). Each ticket is imported into A3 as a purchase invoice of the
''' generic creditor, paid on its date (FImportarDocsExcel, OkTicket tab).
''' </summary>
Public Class __OkTicket

    Public Structure Str_OkTicket
        Dim numero As String
        Dim fecha As Date
        Dim cif As String
        Dim razonSocial As String
        Dim referencia As String
        Dim usuario As String
        Dim categoria As String
        Dim observacion As String
        ''' <summary>Amounts by VAT rate: exempt, 4%, 10% and 21%.</summary>
        Dim iva_EXE As Double
        Dim iva_SRD As Double
        Dim iva_RED As Double
        Dim iva_ORD As Double
    End Structure

    ''' <summary>The text of the CSV file; with no path the user picks it. "" when none is read.</summary>
    Public Shared Function __LeerArchivoCSV(ruta As String) As String
        If ruta = "" Then
            Using d As New OpenFileDialog With {.Filter = "CSV (*.csv)|*.csv|Todos (*.*)|*.*", .Title = "Archivo de OK Ticket"}
                If d.ShowDialog() <> DialogResult.OK Then Return ""
                ruta = d.FileName
            End Using
        End If
        If Not IO.File.Exists(ruta) Then Return ""
        Return IO.File.ReadAllText(ruta, Text.Encoding.UTF8)
    End Function

    Private Shared Function Campos(linea As String, separador As Char) As List(Of String)
        Dim res As New List(Of String)
        Dim actual As New Text.StringBuilder
        Dim entreComillas As Boolean = False
        For i As Integer = 0 To linea.Length - 1
            Dim c As Char = linea(i)
            If c = """"c Then
                If entreComillas AndAlso i + 1 < linea.Length AndAlso linea(i + 1) = """"c Then
                    actual.Append(c) : i += 1
                Else
                    entreComillas = Not entreComillas
                End If
            ElseIf c = separador AndAlso Not entreComillas Then
                res.Add(actual.ToString.Trim) : actual.Clear()
            Else
                actual.Append(c)
            End If
        Next
        res.Add(actual.ToString.Trim)
        Return res
    End Function

    ''' <summary>The tickets of the CSV text, in file order; Nothing when it has no header and line.</summary>
    Public Shared Function __LeerContenidoCSV(contenido As String) As List(Of Str_OkTicket)
        Dim lineas() As String = If(contenido, "").Replace(vbCr, "").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        If lineas.Length < 2 Then Return Nothing
        Dim separador As Char = If(lineas(0).Split(";"c).Length > lineas(0).Split(","c).Length, ";"c, ","c)
        Dim cabecera As List(Of String) = Campos(lineas(0), separador).Select(Function(x) x.ToUpper).ToList
        Dim col = Function(nombres() As String) nombres.Select(Function(n) cabecera.IndexOf(n)).Where(Function(i) i >= 0).DefaultIfEmpty(-1).First
        Dim cNumero = col({"NUMERO", "NÚMERO"}), cFecha = col({"FECHA"}), cCif = col({"CIF", "NIF"}), cRazon = col({"RAZÓN SOCIAL", "RAZON SOCIAL"})
        Dim cRef = col({"REFERENCIA"}), cUsuario = col({"USUARIO"}), cCategoria = col({"CATEGORIA", "CATEGORÍA"})
        Dim cObs = col({"OBSERVACION", "OBSERVACIÓN", "OBSERVACIONES"}), cImporte = col({"IMPORTE LINEA", "IMPORTE LÍNEA", "IMPORTE"}), cIva = col({"IVA"})

        Dim tickets As New List(Of Str_OkTicket)
        For Each linea As String In lineas.Skip(1)
            If linea.Trim = "" Then Continue For
            Dim v As List(Of String) = Campos(linea, separador)
            Dim dato = Function(c As Integer) If(c >= 0 AndAlso c < v.Count, v(c), "")
            Dim t As Str_OkTicket
            If tickets.Count > 0 AndAlso tickets(tickets.Count - 1).numero = dato(cNumero) Then
                t = tickets(tickets.Count - 1)
                tickets.RemoveAt(tickets.Count - 1)
            Else
                t = New Str_OkTicket With {.numero = dato(cNumero), .cif = dato(cCif), .razonSocial = dato(cRazon), .referencia = dato(cRef),
                                           .usuario = dato(cUsuario), .categoria = dato(cCategoria), .observacion = dato(cObs)}
                If IsDate(dato(cFecha)) Then t.fecha = CDate(dato(cFecha))
            End If
            Dim importe As Double = dato(cImporte).Replace("€", "").A_Double
            Select Case If(cIva < 0, 21, dato(cIva).Replace("%", "").A_Double)
                Case 0 : t.iva_EXE += importe
                Case 4 : t.iva_SRD += importe
                Case 10 : t.iva_RED += importe
                Case Else : t.iva_ORD += importe
            End Select
            tickets.Add(t)
        Next
        Return tickets
    End Function

    ''' <summary>
    ''' A setting of the program's .config: first "nombre_empresa" (the company name with its
    ''' spaces as underscores), then "nombre", then the default.
    ''' </summary>
    Private Shared Function Parametro(nombre As String, empresa As String, porDefecto As String) As String
        Dim v As String = ConfigurationManager.AppSettings(nombre & "_" & If(empresa, "").Replace(" ", "_"))
        If v Is Nothing Then v = ConfigurationManager.AppSettings(nombre)
        Return If(v, porDefecto)
    End Function

    ''' <summary>
    ''' Imports each ticket as a purchase invoice of the generic creditor (OkTicket_AcreedorGenerico)
    ''' carrying the ticket's tax id and name, one line per VAT rate with the article of the
    ''' creditor's field OkTicket_ParamArticulo, paid on the ticket's date: by card
    ''' (OkTicket_DocPagoTarjeta / OkTicket_BancoTarjeta, by default the first four digits of the
    ''' observation) when the observation starts with four digits, else in cash. Each ticket is
    ''' logged in the window. True when all were imported.
    ''' </summary>
    Public Shared Function __ImportarTickets(nxe As __NE, tickets As List(Of Str_OkTicket), ventana As FImportarDocsExcel) As Boolean
        Dim emp As String = nxe.NAX_Empresa
        Dim acreedor As String = Parametro("OkTicket_AcreedorGenerico", emp, "0")
        Dim formaPago As String = Parametro("OkTicket_FormaPago", emp, "C")
        Dim articulo As String = nxe.StrNax.DB_ProveedorDimeArticuloDefecto(nxe.StrDb, acreedor, "", Parametro("OkTicket_ParamArticulo", emp, "PARAM1"), False)
        Dim todos As Boolean = True
        For Each t As Str_OkTicket In tickets
            Dim obs As String = If(t.observacion, "")
            Dim tarjeta As Boolean = obs.Length >= 4 AndAlso obs.Substring(0, 4).All(Function(c) Char.IsDigit(c))
            Dim docPago As String, banco As String
            If tarjeta Then
                docPago = Parametro("OkTicket_DocPagoTarjeta", emp, obs.Substring(0, 4))
                banco = Parametro("OkTicket_BancoTarjeta", emp, obs.Substring(0, 4))
            Else
                docPago = Parametro("OkTicket_DocPagoEfectivo", emp, "E")
                banco = Parametro("OkTicket_BancoEfectivo", emp, "0")
            End If
            Dim fecha As String = Format(t.fecha, "dd/MM/yyyy")
            Dim doc As Object = nxe.StrNax.docNuevaCabecera("FC", fecha, t.referencia, acreedor,
                                                         {"NIFPRO", "NOMPRO", "FORPAG", "DOCPAG", "CODBAN", "OBSERVACIONES"},
                                                         {t.cif, t.razonSocial, formaPago, docPago, banco, t.observacion}, Nothing, Nothing)
            Dim ok As Boolean = doc IsNot Nothing
            Dim tramos() As Double = {t.iva_EXE, t.iva_SRD, t.iva_RED, t.iva_ORD}
            Dim porcentajes() As Double = {0, 4, 10, 21}
            For i As Integer = 0 To 3
                If Not ok OrElse tramos(i) = 0 Then Continue For
                Dim tipIva As String = nxe.StrNax.DB_IvaDimeTipo(nxe.StrDb, porcentajes(i))
                ok = nxe.StrNax.docNuevaLinea("FC", doc, "", t.categoria, articulo, 1, False, tramos(i), 0, 0, 0, 0, tipIva, 0, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Next
            Dim serie As String = "", numero As Integer = 0, importe As Double = 0, id As Long = 0, asiento As Long = 0, asientoPago As Long = 0
            If ok Then ok = nxe.StrNax.docFinalizar("FC", doc, serie, numero, importe, False, id, asiento, fecha, False, asientoPago)
            ventana.RegistrarLog(ok, "FC", acreedor, t.razonSocial, fecha, t.referencia, serie, numero, importe, asiento, fecha, asientoPago,
                                 If(ok, "Ticket " & t.numero, "Ticket " & t.numero & " no importado"), id)
            todos = todos AndAlso ok
        Next
        Return todos
    End Function

End Class
