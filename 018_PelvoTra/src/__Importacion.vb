' Imports tab-separated rows into ERP documents through the __NE object. The constructor rejoins
' quoted multi-line cells, splits the text into rows, and builds a __Cabecera from the header line
' plus one __LineaDatos per row. Procesar then walks the rows in order: it validates the date,
' resolves or creates the client or supplier (__DimeDatosTercero), fills article, VAT and price
' data (__DimeDatosLinea), and appends lines to an open document. A document stays open while
' consecutive rows share date, third party and reference. A change, the end of the data or an
' exception closes it through docFinalizar, which reports to the optional RegistrarLog callback.
Imports SW.Util
Imports SW
Imports StrExtensiones
Imports a3ERPActiveX

Public Class __Importacion

    ''' <summary>
    ''' Called once for each document closed by docFinalizar, with its outcome and the values the
    ''' ERP gave back. Also called once for each header that could not be created, with Ok False and
    ''' zeros in the numeric fields.
    ''' </summary>
    Public Delegate Function RegistrarLog(Ok As Boolean, Tipo As String, Codigo As String, Nombre As String, Fecha As String,
                                           Referencia As String, Serie As String, Numero As Integer, Importe As Double, Asiento As Long, FechaPago As String, AsientoPago As Long,
                                           Observacion As String, IdA3 As Long) As Boolean

    ''' <summary>
    ''' Gives access to the ERP connection (StrNax, StrDb) and the configuration used by every
    ''' lookup and write.
    ''' </summary>
    Private _NXE As __NE
    Private _cabecera As __Cabecera
    Private _LineaCabecera As String, _datos As String
    Private _nLineas As Integer
    Private _lineas As String()

    ''' <summary>
    ''' One entry per element of _lineas, built only when the header has at least two columns.
    ''' Otherwise the slots stay Nothing and Procesar stops before reading them.
    ''' </summary>
    Private _lineasDatos As __LineaDatos() = Nothing

    Public ReadOnly Property Cabecera As __Cabecera
        Get
            Return _cabecera
        End Get
    End Property
    Public ReadOnly Property LineaCabecera As String
        Get
            Return _LineaCabecera
        End Get
    End Property
    Public ReadOnly Property Datos As String
        Get
            Return _datos
        End Get
    End Property
    Public ReadOnly Property NLineas As Integer
        Get
            Return _nLineas
        End Get
    End Property
    Public ReadOnly Property Lineas As String()
        Get
            Return _lineas
        End Get
    End Property
    Public ReadOnly Property LineasDatos As __LineaDatos()
        Get
            Return _lineasDatos
        End Get
    End Property

    Public Sub New(NXE_ As __NE, lineaCabecera_ As String, datos_ As String)

        _NXE = NXE_

        _LineaCabecera = lineaCabecera_
        _datos = datos_
        ' Multi-line cells must be encoded before splitting, or their embedded line breaks would
        ' cut one row into several.
        CorrigeSaltosDeLineaEnDatos()
        ' Normalises Windows line ends so a single split on LF yields the rows; a lone CR stays
        ' inside its row.
        _datos = _datos.Replace(vbCrLf, vbLf)
        _lineas = _datos.Split(vbLf)

        ' With no separate header line, the first data row is the header. Its slot is blanked
        ' rather than removed, so row indexes and the row count are unchanged.
        If _LineaCabecera = "" Then
            _LineaCabecera = _lineas(0)
            _lineas(0) = ""
        End If

        ' Split always returns at least one element, so the count is at least 1 even for empty
        ' data.
        _nLineas = _lineas.GetUpperBound(0) + 1
        If _nLineas > 0 Then
            ReDim _lineasDatos(_nLineas - 1)
            _cabecera = New __Cabecera(_LineaCabecera)
            If _cabecera.NCampos > 0 Then
                For i As Integer = 0 To _nLineas - 1
                    _lineasDatos(i) = New __LineaDatos(_lineas(i))
                Next
            End If
        End If
    End Sub

    Public Function CorrigeSaltosDeLineaEnDatos() As Boolean

        _datos = __CorrigeSaltosDeLineaEnDatos(_datos)

        Return True
    End Function
    ''' <summary>
    ''' Each pass finds the first cell opened by a tab and a double quote, decides where it ends,
    ''' encodes its line breaks and tabs as @&lt;13&gt;, @&lt;10&gt; and @&lt;9&gt;, and drops its
    ''' quotes. Removing the opening quote moves the next search on to the following cell. The loop
    ''' ends when no tab-quote pair is left, or after 10000 passes with a message box. Example: A,
    ''' tab, "x CRLF y", tab, B becomes A, tab, x@&lt;13&gt;@&lt;10&gt;y, tab, B.
    ''' </summary>
    Public Shared Function __CorrigeSaltosDeLineaEnDatos(datos As String) As String
        Dim cont As Integer = 0
        While True
            cont += 1
            Dim inicio As String = vbTab + """" ' Inicio de bloque multilinea
            Dim fin As String = """" + vbTab ' Fin de bloque multilinea
            Dim a_inicio = InStr(datos, inicio)
            If a_inicio > 0 Then
                Dim a_fin = InStr(a_inicio + Len(inicio), datos, fin)
                ' A closing quote followed by CRLF also ends the cell, so a quoted last column is
                ' closed too; whichever end marker comes first wins.
                Dim a_fin_vbCrLf = InStr(a_inicio + Len(inicio), datos, """" + vbCrLf)
                If a_fin_vbCrLf > 0 AndAlso (a_fin = 0 OrElse a_fin_vbCrLf < a_fin) Then
                    fin = """" + vbCrLf ' '" cuando es seguido de carriage return, es fin de bloque multilinea
                End If

                Dim CeldaConSaltos As String = STR_TextoEntreTexto(datos, inicio, fin, 0)
                Dim CeldaSinSaltos As String = CeldaConSaltos.Replace(vbCrLf, "@<13>@<10>")
                CeldaSinSaltos = CeldaSinSaltos.Replace(vbCr, "@<13>")
                CeldaSinSaltos = CeldaSinSaltos.Replace(vbLf, "@<10>")
                CeldaSinSaltos = CeldaSinSaltos.Replace(vbTab, "@<9>")
                ' Replace changes every identical occurrence of the quoted block at once. The end
                ' marker keeps its tab or CRLF, so the cell boundary survives.
                datos = datos.Replace(inicio + CeldaConSaltos + fin, vbTab + CeldaSinSaltos + fin.Replace("""", ""))
            Else
                Exit While
            End If

            If cont > 10000 Then
                MsgBox("Se han realizado más de 10000 iteraciones intentando calcular las celdas multilinea")
                Exit While
            End If
        End While
        Return datos
    End Function

    Public Function DimeDatosTercero(ByRef dp As __LineaDatos.DefinicionDatos) As Boolean
        ' Supplies this import's __NE and header to the shared worker.
        Return __DimeDatosTercero(_NXE, Cabecera, dp)
    End Function
    ''' <summary>
    ''' Resolves dp.CodTercero in three steps. First, an explicit code on the row wins. Otherwise, a
    ''' PRO_CODPRO column (purchases) or CLI_CODCLI column (sales) gives the code; the master is
    ''' updated from the other columns when it exists, or created from them when it does not.
    ''' Finally, the code, or failing that dp.sCif, is looked up through DimeProveedor or
    ''' DimeCliente, and a new master is created on a miss. Returns False only when no code or CIF
    ''' exists or a creation returns an empty code.
    ''' </summary>
    Private Shared Function __DimeDatosTercero(NXE As __NE, cabecera As __Cabecera, ByRef dp As __LineaDatos.DefinicionDatos) As Boolean
        Try

            Dim cod As String = ""
            Dim esCodigo As Boolean = False

            If dp.CodTercero <> "" Then
                cod = dp.CodTercero
                esCodigo = True
            Else

                ' Saca datos del proveedor. Crearlo si no existe
                If dp.esCompra Then
                    ' dp.camposPro is read at the header's own indexes, so it must be in the same
                    ' order as cabecera.ValoresPro.
                    For i As Integer = 0 To cabecera.NCamposPro - 1
                        If dp.camposPro(i).ToUpper = "CODPRO" Then
                            dp.CodTercero = cabecera.ValoresPro(i)
                            cod = dp.CodTercero
                            esCodigo = True
                            If NXE.StrNax.ProveedorExiste(dp.CodTercero) Then
                                ' An update is only made when there are columns besides the code
                                ' itself.
                                If cabecera.NCamposPro() > 1 Then
                                    Dim PRO As Maestro = NXE.StrNax.ProveedorBuscar(dp.CodTercero)
                                    If Not PRO Is Nothing Then
                                        NXE.StrNax.ProveedorActualizar(PRO, dp.camposPro, cabecera.ValoresPro, False)
                                        PRO.Acabar()
                                        PRO = Nothing
                                        ' Refreshes the __NE cache after each master write, before
                                        ' the lookup further down.
                                        NXE.ActualizarCache()
                                    End If
                                End If
                            Else
                                dp.CodTercero = NXE.StrNax.ProveedorNuevo_s(dp.camposPro, cabecera.ValoresPro)
                                If dp.CodTercero = "" Then Return False
                                NXE.ActualizarCache()
                            End If
                            Exit For
                        End If
                    Next
                Else
                    For i As Integer = 0 To cabecera.NCamposCli - 1
                        If (dp.camposCli(i) IsNot Nothing) AndAlso dp.camposCli(i).ToUpper = "CODCLI" Then
                            dp.CodTercero = cabecera.ValoresCli(i)
                            cod = dp.CodTercero
                            esCodigo = True
                            If NXE.StrNax.ClienteExiste(dp.CodTercero) Then
                                If cabecera.NCamposCli > 1 Then
                                    Dim CLI As Maestro = NXE.StrNax.ClienteBuscar(dp.CodTercero)
                                    If Not CLI Is Nothing Then
                                        NXE.StrNax.ClienteActualizar(CLI, dp.camposCli, cabecera.ValoresCli, False)
                                        CLI.Acabar()
                                        CLI = Nothing
                                        NXE.ActualizarCache()
                                    End If
                                End If
                            Else
                                dp.CodTercero = NXE.StrNax.ClienteNuevo_s(dp.camposCli, cabecera.ValoresCli)
                                If dp.CodTercero = "" Then Return False
                                NXE.ActualizarCache()
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If


            ' With no code at all, the tax id becomes the search key; esCodigo stays False for
            ' this case and is passed to the lookup.
            If cod = "" Then
                cod = dp.sCif
                If cod = "" Then Return False
            End If


            If dp.esCompra Then
                Dim filtro As String = "", serie As String = "", clase As String = "", sAsiento As String = ""
                ' A positive result counts as found. Anything else creates a new supplier from the
                ' PRO_ columns and uses its code.
                If NXE.DimeProveedor(cod, dp.CodTercero, dp.NombreTercero, dp.TipIvaDefecto, filtro, serie, clase, sAsiento, esCodigo) > 0 Then
                Else
                    Dim codPro As String = NXE.StrNax.ProveedorNuevo_s(dp.camposPro, cabecera.ValoresPro)
                    If codPro = "" Then Return False
                    dp.CodTercero = codPro
                    NXE.ActualizarCache()
                End If

                ' The default article is chosen only after the code is final, so a master created
                ' just above is covered too.
                dp.CodArticulo = NXE.StrNax.DB_ProveedorDimeArticuloDefecto(NXE.StrDb, dp.CodTercero, "", NXE.CFG_CampoArtDefecto, NXE.CFG_BuscarPrimeraReferenciaProveedor)
            Else
                If NXE.DimeCliente(cod, dp.CodTercero, dp.NombreTercero, dp.TipIvaDefecto, "", "", "", esCodigo) > 0 Then
                Else
                    Dim codCli As String = NXE.StrNax.ClienteNuevo_s(dp.camposCli, cabecera.ValoresCli)
                    If codCli = "" Then Return False
                    dp.CodTercero = codCli
                    NXE.ActualizarCache()
                End If

                dp.CodArticulo = NXE.StrNax.DB_ClienteDimeArticuloDefecto(NXE.StrDb, dp.CodTercero, "", NXE.CFG_CampoArtDefecto, NXE.CFG_BuscarPrimeraReferenciaProveedor)
            End If


            ' CDate needs dp.sFecha to be a valid date, which Procesar checks before calling here;
            ' the VAT type is mapped for that date.
            If dp.TipIvaDefecto <> "" Then dp.TipIvaDefecto = CnxNax.DB_CalculaCorrespondenciaTipIva(NXE.StrDb, dp.TipIvaDefecto, CDate(dp.sFecha))

            Return True
        Catch ex As Exception
            MostrarError(ex, "__DimeDatosTercero")
            Throw ex
        End Try
    End Function
    Public Function DimeDatosLinea(ByRef dp As __LineaDatos.DefinicionDatos) As Boolean
        Return __DimeDatosLinea(_NXE, Cabecera, dp)
    End Function
    ''' <summary>
    ''' Copies the recognised LIN_ and LINF_ header columns into dp by position, and clears each
    ''' recognised name in dp.camposLin or dp.camposLinF. Those lists, cleared names included, are
    ''' what Procesar passes to docNuevaLinea together with the header values. Always returns True.
    ''' </summary>
    Public Shared Function __DimeDatosLinea(nxe As __NE, cabecera As __Cabecera, ByRef dp As __LineaDatos.DefinicionDatos) As Boolean
        If dp.camposLin IsNot Nothing Then

            For i As Integer = 0 To dp.camposLin.GetUpperBound(0)
                If dp.camposLin(i) IsNot Nothing Then

                    Dim campoLinea As String = dp.camposLin(i).ToUpper
                    Select Case campoLinea

                        Case "CODART"
                            dp.CodArticulo = cabecera.ValoresLin(i) : dp.camposLin(i) = ""
                        Case "DESCLIN"
                            dp.Concepto = cabecera.ValoresLin(i) : dp.camposLin(i) = ""
                        Case "CTACONL"
                            dp.Cuenta = cabecera.ValoresLin(i) : dp.camposLin(i) = ""
                        Case "TIPIVA"
                            dp.TipIva = cabecera.ValoresLin(i) : dp.camposLin(i) = ""
                    End Select
                End If
            Next
        End If

        Dim hayUnidades As Boolean = False
        If dp.camposLinF IsNot Nothing Then

            For i As Integer = 0 To dp.camposLinF.GetUpperBound(0)
                If dp.camposLinF(i) IsNot Nothing Then

                    Dim campoLinea As String = dp.camposLinF(i).ToUpper
                    Select Case campoLinea

                        Case "UNIDADES"
                            dp.Unidades = cabecera.ValoresLinF(i) : dp.camposLinF(i) = "" : hayUnidades = True
                        Case "PRCMONEDA"
                            dp.Precio = cabecera.ValoresLinF(i) : dp.camposLinF(i) = ""
                        Case "DESC1"
                            dp.pDesc1 = cabecera.ValoresLinF(i) : dp.camposLinF(i) = ""
                        Case "DESC2"
                            dp.pDesc2 = cabecera.ValoresLinF(i) : dp.camposLinF(i) = ""
                        Case "DESC3"
                            dp.pDesc3 = cabecera.ValoresLinF(i) : dp.camposLinF(i) = ""
                        Case "DESC4"
                            dp.pDesc4 = cabecera.ValoresLinF(i) : dp.camposLinF(i) = ""
                        Case "TIPOIVA"
                            ' TIPOIVA gives a percentage and derives the type from it. Its name is
                            ' not cleared, and PorcIva is recomputed from TipIva below.
                            dp.PorcIva = cabecera.ValoresLinF(i) : dp.TipIva = nxe.StrNax.DB_IvaDimeTipo(nxe.StrDb, dp.PorcIva)
                    End Select
                End If
            Next
        End If
        If dp.TipIva = "" Then dp.TipIva = dp.TipIvaDefecto
        ' Recomputed from the final type, so the percentage always matches TipIva.
        dp.PorcIva = nxe.StrNax.DB_IvaDimePorcentaje(nxe.StrDb, dp.TipIva)

        If dp.sImporte Is Nothing Then dp.sImporte = ""
        ' Strips the euro sign and spaces so that an amount such as "121 €" can be parsed.
        dp.sImporte = dp.sImporte.Replace("€", "")
        dp.sImporte = dp.sImporte.Replace(" ", "")

        Dim Importe As Double = dp.sImporte.A_Double()
        ' Without units, or with a zero price, the row amount is taken as a VAT-inclusive total
        ' for one unit. With 121 and 21% VAT the price is 121 / 1.21 = 100.00; 100 gives 82.64
        ' after rounding to two decimals. All discounts are reset. A zero amount leaves the line
        ' fields as they were.
        If (Not hayUnidades Or dp.Precio = 0) And Importe <> 0 Then
            Dim Precio As Double = Format(Importe / (1 + (dp.PorcIva / 100)), "0.00").A_Double()
            dp.Unidades = 1
            dp.Precio = Precio
            dp.pDesc1 = 0
            dp.pDesc2 = 0
            dp.pDesc3 = 0
            dp.pDesc4 = 0
        End If

        Return True
    End Function

    ''' <summary>
    ''' Shows msg in a message box when no list is given; otherwise appends it with a general
    ''' date/time prefix. Returns False only if that display itself throws.
    ''' </summary>
    Private Function RegistrarError(listBoxError As DevExpress.XtraEditors.ListBoxControl, msg As String) As Boolean
        Try
            If listBoxError Is Nothing Then
                MsgBox(msg)
            Else
                msg = Format(Now, "G") + " - " + msg
                listBoxError.Items.Add(msg)
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the number of lines written. contKo counts every rejected or failed row, and
    ''' datosSinProcesar collects their raw text, each preceded by CRLF.
    ''' </summary>
    Public Function Procesar(Optional ByRef contKo As Integer = 0, Optional ByRef datosSinProcesar As String = "",
                             Optional listBoxError As DevExpress.XtraEditors.ListBoxControl = Nothing, Optional pbc As DevExpress.XtraEditors.ProgressBarControl = Nothing,
                             Optional regLog As RegistrarLog = Nothing) As Integer

        ' doc and the variables after it describe the document currently open. They are passed
        ' ByRef to docFinalizar, which clears them.
        Dim doc As Object = Nothing
        Dim docTipo As String = ""
        Dim codTercero As String = "", NombreTercero As String = "", fecha As String = "", referencia As String = "", fechaPago As String = ""
        Dim usarPagarNax As Boolean = False

        Try
            contKo = 0
            datosSinProcesar = ""
            ' NCampos is an upper bound, so a header with a single column is rejected here as
            ' well.
            If Cabecera Is Nothing OrElse Cabecera.NCampos = 0 Then
                MsgBox("Cabecera incorrecta")
                Return 0
            End If

            Dim cont As Integer = 0
            Dim ultimo_i = 0

            Dim error_ As Integer = 0
            Dim AuxNumEstraOld As Integer = -999999
            ' Holds the last non-empty row date; it starts with a value that no real date matches.
            Dim AuxFechaOld As String = "xxxx"

            Dim primerDiaServidor As String = ""

            ' The maximum is the upper bound of LineasDatos, one less than the row count.
            If pbc IsNot Nothing Then pbc.Visible = True : pbc.Properties.Maximum = LineasDatos.GetUpperBound(0) : pbc.EditValue = 0 : pbc.Refresh()

            For Each l As __LineaDatos In LineasDatos

                If l.EstaVacia Then Continue For

                Dim error_linea As String = ""
                Dim dp As New __LineaDatos.DefinicionDatos()
                If l.DimeDatos(Cabecera, dp, error_linea) Then


                    If dp.sFecha <> "" Then
                        dp.sFecha = _NXE.ValidarFecha(dp.sFecha)
                    End If

                    ' Validar los datos antes de grabarlos

                    ' Fecha válida
                    If (dp.sFecha = "" AndAlso doc Is Nothing) OrElse (dp.sFecha <> "" AndAlso Not IsDate(dp.sFecha)) Then
                        ' Rows without a date are only accepted while a document is open.
                        Dim MSG_ As String = "Fecha incorrecta: " + dp.sFecha + " : " + l.Linea
                        contKo += 1 : datosSinProcesar += vbCrLf + l.Linea : RegistrarError(listBoxError, MSG_)
                        Continue For
                    End If
                    ' A row without a date belongs to the open document and takes its date.
                    If dp.sFecha = "" Then dp.sFecha = fecha

                    ' Tercero que exista o se cree
                    If Not DimeDatosTercero(dp) Then
                        Dim MSG_ As String = "Tercero incorrecto: " + dp.CodTercero + " -- " + dp.sCif + " : " + l.Linea
                        contKo += 1 : datosSinProcesar += vbCrLf + l.Linea : RegistrarError(listBoxError, MSG_)
                        Continue For
                    End If

                    If Not DimeDatosLinea(dp) Then
                        Dim MSG_ As String = "Linea incorrecta: " + l.Linea
                        contKo += 1 : datosSinProcesar += vbCrLf + l.Linea : RegistrarError(listBoxError, MSG_)
                        Continue For
                    End If


                    ' Si grabamos por facturas hay que grabar una cabecera por factura
                    ' Si se graba en V6, hay que grabar una cabecera por documento (serie)
                    ' Elegir uno de ellos como indicador de cambio de documento
                    If doc IsNot Nothing Then
                        ' A change of date, or a change to a different non-empty third-party code,
                        ' forces a new document.
                        Dim esNuevoDocumento As Boolean = False
                        If dp.sFecha <> "" AndAlso dp.sFecha <> AuxFechaOld AndAlso AuxFechaOld <> "" Then
                            esNuevoDocumento = True
                        ElseIf AuxNumEstraOld <> error_ Then
                            esNuevoDocumento = True
                        ElseIf dp.CodTercero <> codTercero AndAlso dp.CodTercero <> "" Then
                            esNuevoDocumento = True
                        End If

                        ' With the same date and third party, a row stays in the open document if
                        ' its reference is equal, or if it has none while the document has one.
                        ' For example, references F1, F1, (blank) share one document, while F1
                        ' followed by F2 closes it.
                        If Not esNuevoDocumento AndAlso (dp.sReferencia = referencia Or (referencia <> "" And dp.sReferencia = "")) Then
                        Else
                            docFinalizar(doc, docTipo, codTercero, NombreTercero, fecha, referencia, fechaPago, usarPagarNax, regLog)
                        End If
                    End If

                    If dp.sFecha <> "" Then AuxFechaOld = dp.sFecha

                    If doc Is Nothing Then

                        ' Header values come from the CAB_ and CABF_ columns. The document's type,
                        ' date, reference and third party are those of its first row.
                        doc = _NXE.StrNax.docNuevaCabecera(dp.sTipo, dp.sFecha, dp.sReferencia, dp.CodTercero, dp.camposCab, cabecera.ValoresCab, dp.camposCabF, cabecera.ValoresCabF, _NXE.CFG_EsContable)

                        If doc Is Nothing Then
                            ' The row is counted as failed and its line is not written, since no
                            ' document is open; the next row tries to open one again.
                            If regLog IsNot Nothing Then regLog(False, dp.sTipo, dp.CodTercero, dp.NombreTercero, dp.sFecha, dp.sReferencia, "", 0, 0, 0, dp.sFechaPago, 0, "Error grabando cabecera", 0)
                            contKo += 1 : datosSinProcesar += vbCrLf + l.Linea
                        Else
                            ' These copies are what later rows are compared with and what
                            ' docFinalizar reports.
                            docTipo = dp.sTipo
                            fecha = dp.sFecha
                            referencia = dp.sReferencia
                            codTercero = dp.CodTercero
                            NombreTercero = dp.NombreTercero
                            fechaPago = dp.sFechaPago
                            usarPagarNax = dp.usarPagarNax
                        End If

                    End If

                    If doc IsNot Nothing Then
                        If _NXE.StrNax.docNuevaLinea(docTipo, doc, dp.Cuenta, dp.Concepto, dp.CodArticulo, dp.Unidades, False, dp.Precio, dp.pDesc1, dp.pDesc2, dp.pDesc3, dp.pDesc4, dp.TipIva, 0, 0, dp.camposLin, cabecera.ValoresLin, Nothing, Nothing, dp.camposLinF, cabecera.ValoresLinF) = False Then
                            ' Error registrando la línea
                            contKo += 1 : datosSinProcesar += vbCrLf + l.Linea
                        Else
                            cont += 1
                        End If

                    End If

                    ' Rows rejected above by Continue For leave the bar unchanged until the next
                    ' row reaches this point.
                    If pbc IsNot Nothing Then pbc.EditValue = cont + contKo

                    AuxNumEstraOld = error_

                Else
                    ' A row that DimeDatos rejects with an empty message is skipped silently and
                    ' not counted.
                    If error_linea <> "" Then
                        contKo += 1 : datosSinProcesar += vbCrLf + l.Linea : RegistrarError(listBoxError, error_linea)
                    End If
                End If
            Next

            ' Closes the last open document; the call in Finally then finds doc cleared and does
            ' nothing.
            docFinalizar(doc, docTipo, codTercero, NombreTercero, fecha, referencia, fechaPago, usarPagarNax, regLog)

            Return cont
        Catch ex As Exception
            ' The error goes to the list or a message box before being rethrown; Finally still
            ' closes any open document.
            Call RegistrarError(listBoxError, ex.ToString)
            Throw ex

            ' Finalizar el documento que estuviese en curso
            ' logger de los documentos creados ok, con error, pendientes de procesar

        Finally
            docFinalizar(doc, docTipo, codTercero, NombreTercero, fecha, referencia, fechaPago, usarPagarNax, regLog)
            If pbc IsNot Nothing Then pbc.Visible = False
        End Try

    End Function


    ''' <summary>
    ''' Passes serie, numero, importe and the id variables to StrNax.docFinalizar and reports their
    ''' values afterwards to regLog. The document id goes in the delegate's Asiento position and
    ''' idpago goes in IdA3. Returning at once when doc is Nothing lets Procesar call this
    ''' repeatedly.
    ''' </summary>
    Private Function docFinalizar(ByRef doc As Object, ByRef docTipo As String, ByRef codTercero As String, ByRef nombreTercero As String, ByRef fecha As String, ByRef referencia As String, ByRef fechaPago As String, ByRef usarPagarNax As Boolean, regLog As RegistrarLog) As Boolean

        If doc Is Nothing Then Return True

        Dim serie As String = ""
        Dim numero As Integer = 0
        Dim importe As Double
        Dim id As Long = 0
        Dim asiento As Long = 0
        Dim idpago As Long = 0
        Dim asientopago As Long = 0
        Dim observaciones As String = ""
        Dim Ok As Boolean = _NXE.StrNax.docFinalizar(docTipo, doc, serie, numero, importe, False, idpago, id, fechaPago, False, asientopago, usarPagarNax)

        If Not Ok Then
            ' A failed close is still reported, with Ok False and this note.
            observaciones = "Error finalizando documento"
        End If

        If regLog IsNot Nothing Then regLog(Ok, docTipo, codTercero, nombreTercero, fecha, referencia, serie, numero, importe, id, fechaPago, asientopago, observaciones, idpago)


        ' Clearing every ByRef argument makes the next row in Procesar open a fresh document and
        ' turns a second call into a no-op.
        doc = Nothing : docTipo = "" : codTercero = "" : nombreTercero = "" : fecha = "" : referencia = "" : fechaPago = "" : usarPagarNax = Nothing

        Return Ok
    End Function

End Class
