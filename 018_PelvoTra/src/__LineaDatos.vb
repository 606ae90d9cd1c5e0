' Parses one tab-separated text line into a DefinicionDatos record and into the value arrays of a
' __Cabecera, using the header's column list to decide where each value goes. DimeDatos unescapes
' line-break and tab markers and checks the column count. It then copies the header's per-group
' field-name arrays into the record and clears the header's value arrays. Finally RellenarDatos
' routes each column. The header is shared mutable state: each call overwrites its Valores arrays,
' so they hold only the most recently parsed line.
Imports StrExtensiones

Public Class __LineaDatos
    ''' <summary>
    ''' Record filled for each line. The camposX arrays are this line's own copy of the header field
    ''' names, with entries blanked where the line's value was NULL; the values themselves go into
    ''' the header.
    ''' </summary>
    Public Structure DefinicionDatos
        Dim Id As Integer
        Dim sTipo As String
        Dim sFecha As String
        Dim sCif As String
        Dim sReferencia As String
        Dim sImporte As String
        Dim sFechaPago As String
        Dim usarPagarNax As Boolean
        Dim CodTercero As String
        Dim camposPro() As String
        Dim camposCli() As String
        Dim camposCab() As String
        Dim camposCabF() As String
        Dim camposLin() As String
        Dim camposLinF() As String
        Dim esCompra As Boolean
        Dim ok As Boolean
        Dim NombreTercero As String
        Dim TipIvaDefecto As String
        Dim CodArticulo As String
        Dim PorcIva As Double
        Dim Unidades As Double
        Dim Concepto As String
        Dim Cuenta As String
        Dim Precio As Double
        Dim pDesc1 As Double
        Dim pDesc2 As Double
        Dim pDesc3 As Double
        Dim pDesc4 As Double
        Dim TipIva As String
    End Structure

    ''' <summary>
    ''' True for Nothing, empty or whitespace-only lines; any other line reaches the end of the
    ''' getter and yields the Boolean default, False.
    ''' </summary>
    Public ReadOnly Property EstaVacia As Boolean
        Get
            If String.IsNullOrWhiteSpace(_linea) = True Then
                Return True
            Else
            End If
        End Get
    End Property


    Private _linea As String
    Public ReadOnly Property Linea As String
        Get
            Return _linea
        End Get

    End Property
    Public Sub New(ByVal linea_ As String)
        _linea = linea_
    End Sub
    ''' <summary>
    ''' Returns False with an empty respError for a blank line, so callers can skip it silently. It
    ''' returns False with a message for a short line or an unknown document type. Exceptions are
    ''' shown through MostrarError and rethrown.
    ''' </summary>
    Public Function DimeDatos(ByVal cabecera As __Cabecera, ByRef dp As DefinicionDatos, ByRef respError As String) As Boolean
        Try
            If EstaVacia Then
                respError = ""
                Return False
            End If

            Dim vLinea As String = _linea

            ' Line breaks inside a field come as @<13>/@<10> markers so the physical line stays
            ' single; they are restored before splitting.
            vLinea = vLinea.Replace("@<13>@<10>", vbCrLf)
            vLinea = vLinea.Replace("@<13>", vbCr)
            vLinea = vLinea.Replace("@<10>", vbLf)


            Dim val() As String = vLinea.Split(vbTab)


            ' NCampos is the header's highest column index, not a count. With NCampos = 3 the line
            ' needs at least 4 values (upper bound 3), and a 3-value line (upper bound 2) is
            ' rejected. Extra values are ignored.
            If val.GetUpperBound(0) < cabecera.NCampos Then
                respError = "Linea incorrecta: " & _linea
                Return False
            End If

            ' Escaped tabs become real tabs only after the split, so a tab inside a field does not
            ' create an extra column.
            If InStr(vLinea, "@<9>") > 0 Then
                For i = 0 To val.GetUpperBound(0)
                    val(i) = val(i).Replace("@<9>", vbTab)
                Next
            End If

            ' Cloned so that blanking names for NULL values in RellenarDatos changes only this
            ' record, not the header's master lists.
            dp.camposPro = cabecera.CamposProEvdebex.Clone
            dp.camposCli = cabecera.CamposCliEvdebex.Clone
            dp.camposCab = cabecera.CamposCabEvdebex.Clone
            dp.camposCabF = cabecera.CamposCabFEvdebex.Clone
            dp.camposLin = cabecera.CamposLinEvdebex.Clone
            dp.camposLinF = cabecera.CamposLinFEvdebex.Clone

            ' ReDim without Preserve gives fresh arrays sized to each group's field count, so
            ' values from the previous line do not carry over.
            ReDim cabecera.ValoresPro(cabecera.NCamposPro - 1)
            ReDim cabecera.ValoresCli(cabecera.NCamposCli - 1)
            ReDim cabecera.ValoresCab(cabecera.NCamposCab - 1)
            ReDim cabecera.ValoresCabF(cabecera.NCamposCabF - 1)
            ReDim cabecera.ValoresLin(cabecera.NCamposLin - 1)
            ReDim cabecera.ValoresLinF(cabecera.NCamposLinF - 1)


            If RellenarDatos(cabecera, val, dp, respError) = True Then Return True

            Return False

        Catch ex As Exception
            SW.Util.MostrarError(ex, "Funcion DimeDatos")
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Walks the header columns in order. Fixed names fill record fields directly, and prefixed
    ''' names fill the next slot of their group. The result, also copied to dp.ok, is True only when
    ''' a TIPO column exists and holds a known purchase or sales code.
    ''' </summary>
    Private Function RellenarDatos(ByVal cabecera As __Cabecera, ByVal valores() As String, ByRef dp As DefinicionDatos, ByRef respError As String) As Boolean
        Try
            Dim ic As Integer = 0
            Dim ip As Integer = 0
            Dim icc As Integer = 0
            Dim iccf As Integer = 0
            Dim ill As Integer = 0
            Dim illf As Integer = 0
            Dim EsTipo As Boolean = False
            Dim esFecha As Boolean = False
            Dim esCif As Boolean = False

            For i = 0 To cabecera.NCampos
                Dim campoTrim As String = cabecera.Campos(i).Trim
                Dim campo As String = campoTrim.ToUpper

                Select Case campo
                    Case "ID"
                        dp.Id = valores(i).A_Integer
                    Case "TIPO"
                        EsTipo = True
                        dp.sTipo = valores(i)
                    Case "CIF"
                        esCif = True
                        dp.sCif = valores(i)
                    Case "FECHA"
                        esFecha = True
                        dp.sFecha = valores(i)
                    Case "REFERENCIA"
                        dp.sReferencia = valores(i)
                    Case "IMPORTE"
                        dp.sImporte = valores(i)
                    Case "FECHA_PAGO"
                        dp.sFechaPago = valores(i)
                        dp.usarPagarNax = False
                    Case "F_PAGO"
                        dp.sFechaPago = valores(i)
                        dp.usarPagarNax = True
                    Case Else
                        ' Names of four characters or fewer are ignored. The group index is
                        ' positional: the second CLI_ column fills slot 1 of ValoresCli and pairs
                        ' with entry 1 of CamposCliEvdebex, so the header order must match those
                        ' lists. More prefixed columns than the group size raises an index
                        ' exception.
                        If campoTrim <> "" AndAlso campoTrim.Length > 4 Then

                            Select Case campoTrim.Substring(0, 4).ToUpper
                                Case "CLI_"
                                    ' A NULL value blanks the field name in the record, while the
                                    ' literal text is still stored in the value array.
                                    If valores(i).ToUpper = "NULL" Then dp.camposCli(ic) = ""
                                    cabecera.ValoresCli(ic) = valores(i)
                                    ic += 1
                                Case "PRO_"
                                    If valores(i).ToUpper = "NULL" Then dp.camposPro(ip) = ""
                                    cabecera.ValoresPro(ip) = valores(i)
                                    ip += 1
                                Case "CAB_"
                                    If valores(i).ToUpper = "NULL" Then dp.camposCab(icc) = ""
                                    cabecera.ValoresCab(icc) = valores(i)
                                    ' Checked after the NULL blanking, so a NULL customer or
                                    ' supplier code leaves CodTercero unchanged.
                                    If dp.camposCab(icc) = "CODCLI" OrElse dp.camposCab(icc) = "CODPRO" Then
                                        dp.CodTercero = valores(i)
                                    End If

                                    icc += 1
                                Case "CABF"
                                    If valores(i).ToUpper = "NULL" Then dp.camposCabF(iccf) = ""
                                    ' The CABF and LINF groups store values converted with the
                                    ' A_Double extension.
                                    cabecera.ValoresCabF(iccf) = valores(i).A_Double
                                    iccf += 1
                                Case "LIN_"
                                    If valores(i).ToUpper = "NULL" Then dp.camposLin(ill) = ""
                                    cabecera.ValoresLin(ill) = valores(i)
                                    ill += 1
                                Case "LINF"
                                    If valores(i).ToUpper = "NULL" Then dp.camposLinF(illf) = ""
                                    cabecera.ValoresLinF(illf) = valores(i).A_Double
                                    illf += 1

                            End Select


                        End If

                End Select
            Next

            ' Without a TIPO column the result stays False and respError is not set here.
            RellenarDatos = EsTipo
            If EsTipo Then
                Select Case dp.sTipo.ToUpper.Trim
                    ' Codes ending in C mark a purchase and codes ending in V a sale. Trimming and
                    ' upper-casing make " fv" count as a sale.
                    Case "AC", "PC", "FC", "OC"
                        dp.esCompra = True
                        RellenarDatos = True
                    Case "AV", "PV", "FV", "OV"
                        dp.esCompra = False
                        RellenarDatos = True
                    Case Else
                        respError = "Tipo de cocumento no definido"
                        RellenarDatos = False
                End Select
            End If
            dp.ok = RellenarDatos

        Catch ex As Exception
            SW.Util.MostrarError(ex, "Funcion RellenaDatos")
            Throw ex
        End Try

    End Function

End Class
