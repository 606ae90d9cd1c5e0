''' <summary>
''' The fast entry of purchase documents (013 DocusOCR): the options it follows, the state of the
''' link and of the databases, the search of an article and the posting of a document in A3.
''' </summary>
Partial Public Class __NE

    ''' <summary>The currency of the purchase prices looked up in the tariffs.</summary>
    Public GEN_Moneda As String = "EURO"
    ''' <summary>
    ''' Whether a change of units looks the line's purchase price up again (prices by quantity); off,
    ''' so that the price worked out from a typed total stands.
    ''' </summary>
    Public GEN_BuscarPrecioCompraAlCambiarUnidades As Boolean = False
    ''' <summary>The discounts that a line offers (A3's lines hold four).</summary>
    Public NumeroDescuentos As Integer = 4

    ''' <summary>The link is started and works in a company.</summary>
    Public ReadOnly Property NAX_EstoyConectado As Boolean
        Get
            Return StrNax IsNot Nothing AndAlso StrNax.EmpresaActual <> ""
        End Get
    End Property

    Public ReadOnly Property DB_EstoyConectado As Boolean
        Get
            Return StrDb IsNot Nothing AndAlso StrDb.Conectar()
        End Get
    End Property

    Public ReadOnly Property DB_EstoyConectadoSistema As Boolean
        Get
            Return DbSistema IsNot Nothing AndAlso DbSistema.Conectar()
        End Get
    End Property

    ''' <summary>
    ''' The articles whose code is dato or, failing that, whose description holds it; how many. The
    ''' first fills codArt and descripcion.
    ''' </summary>
    Public Function DimeArticulo(dato As String, ByRef codArt As String, Optional ByRef descripcion As String = "") As Integer
        Return Articulos("", dato, codArt, descripcion)
    End Function

    ''' <summary>As DimeArticulo, among the supplier's articles.</summary>
    Public Function DimeArticuloPro(codPro As String, dato As String, ByRef codArt As String, Optional ByRef descripcion As String = "") As Integer
        If codPro = "" Then Return 0
        Return Articulos(codPro, dato, codArt, descripcion)
    End Function

    Private Function Articulos(codPro As String, dato As String, ByRef codArt As String, ByRef descripcion As String) As Integer
        Dim buscado As String = If(dato, "").Trim
        If buscado = "" OrElse StrDb Is Nothing Then Return 0
        Dim dePro As String = If(codPro = "", "", " AND CODPRO=@p1")
        Dim dt As DataTable = CnxNax.Filas(StrDb, "SELECT CODART, DESCART FROM ARTICULO WHERE CODART=@p0" & dePro, buscado, codPro)
        If dt.Rows.Count = 0 Then dt = CnxNax.Filas(StrDb, "SELECT CODART, DESCART FROM ARTICULO WHERE DESCART LIKE @p0" & dePro & " ORDER BY DESCART", "%" & buscado & "%", codPro)
        If dt.Rows.Count = 0 Then Return 0
        codArt = dt.Rows(0)(0).ToString.Trim
        descripcion = dt.Rows(0)(1).ToString
        Return dt.Rows.Count
    End Function

    ''' <summary>
    ''' Posts a purchase document of the supplier in A3: tipo FC invoice, AC delivery note, OC offer;
    ''' lines 1 to numLineas of the arrays (article or account, units, price, discounts, VAT type); the
    ''' payment data and other header fields by name (camposCab, an empty name is skipped). An
    ''' invoice is paid on fechaPago, unless enviar: then its entry goes to the bank to collect and
    ''' the date is the one of sending. total is the total of the paper document, which A3 works out
    ''' again from the lines. Gives back the document's id, the accounting entry, series, number and
    ''' total. False when A3 refuses the header or a line (the error is shown).
    ''' </summary>
    Public Function Procesar(tipo As String, fecha As String, referencia As String, codPro As String, total As Double, numLineas As Integer,
                             codArt() As String, cuenta() As String, unidades() As Double, precio() As Double,
                             dto1() As Double, dto2() As Double, dto3() As Double, dto4() As Double, tipIva() As String,
                             formaPago As String, docPago As String, banco As String, fechaPago As String, enviar As Boolean,
                             camposCab() As String, valoresCab() As String,
                             ByRef id As Long, ByRef asiento As Long, ByRef serie As String, ByRef numero As Integer, ByRef importe As Double,
                             Optional ByRef asientoPago As Long = 0) As Boolean
        Dim campos As New List(Of String) From {"FORPAG", "DOCPAG", "CODBAN"}
        Dim valores As New List(Of String) From {formaPago, docPago, banco}
        If camposCab IsNot Nothing Then campos.AddRange(camposCab) : valores.AddRange(valoresCab)
        For i As Integer = campos.Count - 1 To 0 Step -1
            If String.IsNullOrEmpty(campos(i)) OrElse String.IsNullOrEmpty(valores(i)) Then campos.RemoveAt(i) : valores.RemoveAt(i)
        Next

        Dim doc As Object = StrNax.docNuevaCabecera(tipo, fecha, referencia, codPro, campos.ToArray, valores.ToArray, Nothing, Nothing, CFG_EsContable)
        If doc Is Nothing Then Return False
        For i As Integer = 1 To numLineas
            If Not StrNax.docNuevaLinea(tipo, doc, cuenta(i), "", codArt(i), unidades(i), False, precio(i), dto1(i), dto2(i), dto3(i), dto4(i), tipIva(i),
                                        0, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing) Then
                doc.Acabar()
                Return False
            End If
        Next
        Return StrNax.docFinalizar(tipo, doc, serie, numero, importe, False, id, asiento, If(enviar, "", fechaPago), False, asientoPago)
    End Function

End Class
