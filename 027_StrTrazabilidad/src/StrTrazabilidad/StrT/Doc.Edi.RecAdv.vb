' Reads fixed-width text files for one kind of received document (headers, observations, packages,
' lines, quantities and marks), one record per line, and hands each parsed record to its grabar
' method. A file is renamed with a timestamp suffix once all its records save.
' RecAdv.ImportarDocumentos sets the order: headers first, then the other files only after the
' headers succeed. Each importer follows the same steps (read, normalize line ends, split, save,
' count, pause, rename). RecAdv_cab parses one header line by character offsets. Separately,
' ImportarLineaLIN_Influe parses one LIN line, resolves its article and, when asked, prices it
' from a tariff and writes it as a line of an existing order.
Imports System.IO
Imports StrLib
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Edi

#Region "PRIVADAS"

        ''' <summary>
        ''' Returns False when the article cannot be resolved, when the line is not a LIN record, or
        ''' when an exception is shown. Otherwise it returns True (when Comprobado is False) or the
        ''' result of GrabarLineaPedido. RespArticulo and RespPrecio are filled only when execution
        ''' reaches the end of the Try block. Linea is ByRef, so the caller also sees the separator
        ''' replacement.
        ''' </summary>
        Private Shared Function ImportarLineaLIN_Influe(ByRef Linea As String, ByRef Comprobado As Boolean,
                                                     ByRef Tarifa As String, ByRef CodPedido As String,
                                                     Optional ByRef RespArticulo As String = "",
                                                     Optional ByRef RespPrecio As Double = 0) As Boolean
            Try
                Dim LineaError As Boolean
                Dim Precio As Double
                Dim v As String = ""

                ' Each "." is replaced with the configured separator before the fixed columns are
                ' cut. A single-character separator keeps every column offset unchanged, and the
                ' quantity text then converts using the current culture.
                If _ST.Core.SeparadorDecimal <> "." Then
                    Linea = Linea.Replace(".", _ST.Core.SeparadorDecimal)
                End If

                Dim CodTercero As String = ""
                Dim CodCentro As String = ""
                Dim TipoTerc As String = ""

                Dim codArt As String = ""
                Dim RefCli As String = ""
                Dim Formato As String = ""

                ' The record type is the first three characters. Any other prefix only shows a
                ' message box and leaves the result False.
                Select Case Left(Linea, 3)

                    Case "LIN"
                        ' The customer, centre, customer type and currency come from the header
                        ' row whose COD_PEDIDO matches. Quotes in the order code are doubled so
                        ' the value stays inside the SQL literal. If no row is found, these values
                        ' stay empty strings.
                        Dim Campos As Object() = _Sesion.Db.DimeValorCampos("SELECT COD_TERCERO,COD_CENTRO,TIPO_TERCERO,DIVISA FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'")
                        If Not Campos Is Nothing Then
                            CodTercero = Campos(0).ToString
                            CodCentro = Campos(1).ToString
                            TipoTerc = Campos(2).ToString
                            v = Campos(3).ToString
                        End If

                        ' Mid uses 1-based positions. Here the key is columns 4 to 6, the article
                        ' code is 7 to 19, and each of the following 13-character fields starts 13
                        ' columns further on.
                        Dim Clave As Integer = Mid(Linea, 4, 3).A_Integer
                        Dim Articulo As String = Trim(Mid(Linea, 7, 13))
                        Dim Referencia As String = Trim(Mid(Linea, 20, 13))
                        Dim Referencia2 As String = Trim(Mid(Linea, 33, 13))
                        Dim Concepto As String = Trim(Mid(Linea, 46, 35))
                        ' The quantity (columns 81 to 90) is converted to Double implicitly. A
                        ' short or blank field gives an empty string, the conversion throws, and
                        ' the Catch below shows the error.
                        Dim Cantidad As Double = Trim(Mid(Linea, 81, 10))
                        Dim Und As String = Trim(Mid(Linea, 101, 3))

                        Dim Pr1 As Double = Mid(Linea, 104, 13).A_Double
                        Dim Pr2 As Double = Mid(Linea, 117, 13).A_Double
                        Dim Pr3 As Double = Mid(Linea, 130, 13).A_Double

                        Dim TipoIva As Double = Mid(Linea, 344, 6).A_Double

                        ' EanDatosArticulo turns the scanned code into the internal article code
                        ' in codArt. If it fails, Exit Function leaves the result at its default
                        ' False and skips the Resp outputs.
                        If Not EanDatosArticulo(Articulo, codArt, Formato, "", "", "", "", "", False, Nothing) Then
                            Exit Function
                        End If

                        ' Only when Comprobado is set is the line priced and stored. The price
                        ' comes from Tarifa for codArt at the parsed quantity in the order's
                        ' currency v, and the line is written with the order's delivery date and
                        ' its RegIva value.
                        If Comprobado Then
                            Precio = _ST.Core.Empresa.Tarifas.DimePrecio(False, Tarifa, codArt, 1,
                                                         Cantidad, v,
                                                         "", False, "", "", False, Nothing, 0)

                            Dim FechaEnt As Date = _ST.Core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)

                            Dim RegIva = Doc.AlbV.DimeValorCampo(CodPedido, "RegIva")

                            LineaError = _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(CodPedido, FechaEnt, codArt, CodTercero, CodCentro, TipoTerc, 0,
                                                    Cantidad, Precio, RegIva, 0,
                                                    0, 0, 0,
                                                    "", "", "", False, 0, 0, "")

                            ImportarLineaLIN_Influe = LineaError
                        Else
                            ' In unchecked mode nothing is written. Returning True reports only
                            ' that the line parsed and the article resolved.
                            ImportarLineaLIN_Influe = True
                        End If
                    Case Else
                        MsgBox("Linea incorrecta: " & Linea)
                End Select
                ' These outputs are set after the Select, so a non-LIN line still returns an empty
                ' article code and a price of 0.
                RespArticulo = codArt
                RespPrecio = Precio

            Catch ex As Exception
                ' Errors are reported to the user here rather than passed to the caller. The
                ' function then ends with its default result False.
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

#End Region


#Region "RECADV"
        ''' <summary>
        ''' Each Importar method below takes a file path and returns the number of records saved.
        ''' Exceptions from parsing, saving or renaming are not caught in this class, so they reach
        ''' the caller of ImportarDocumentos.
        ''' </summary>
        Public Class RecAdv

            ''' <summary>
            ''' LInfo, when given, shows progress text and is refreshed so the message appears
            ''' during the long run. Files imported before a failing step have already been renamed
            ''' when the exception leaves this method.
            ''' </summary>
            Function ImportarDocumentos(archivoCab As String, archivoEmb As String, archivoLin As String,
                                       archivoCan As String, archivoObs As String, archivoMar As String,
                                       Optional LInfo As System.Windows.Forms.Control = Nothing,
                                       Optional fLog As SW.FListaMensajes = Nothing) As Integer

                ' The header file is mandatory. ImportarCabeceras throws if the file is missing or
                ' any header fails, so the later files are never touched in those cases.
                Dim nCab As Integer = ImportarCabeceras(archivoCab)

                If nCab > 0 Then

                    If Not LInfo Is Nothing Then
                        LInfo.Text = "Importando observaciones....ESPERE..."
                        LInfo.Refresh()
                    End If

                    ' The remaining files are processed in the order observations, packages,
                    ' lines, quantities, marks. A missing observations, packages, quantities or
                    ' marks file counts as 0, while a missing lines file throws.
                    Dim nObs As Integer = ImportarObservaciones(archivoObs)

                    If Not LInfo Is Nothing Then
                        LInfo.Text = "Importando embalajes....ESPERE..."
                        LInfo.Refresh()
                    End If
                    Dim nEmb As Integer = ImportarEmbalajes(archivoEmb)


                    If Not LInfo Is Nothing Then
                        LInfo.Text = "Importando líneas....ESPERE..."
                        LInfo.Refresh()
                    End If

                    Dim nLin As Integer = ImportarLineas(archivoLin)

                    If Not LInfo Is Nothing Then
                        LInfo.Text = "Importando cantidades....ESPERE..."
                        LInfo.Refresh()
                    End If

                    Dim nCan As Integer = ImportarCantidades(archivoCan)

                    Dim nMar As Integer = ImportarMarcas(archivoMar, fLog)

                End If
                ' Only the header count is returned. The counts of the other files are not
                ' reported to the caller.
                Return nCab
            End Function

            ''' <summary>
            ''' Returns the number of headers saved, or throws. It throws when the file is missing,
            ''' when any grabar returns 0, or when the file holds no non-blank line, since nOK must
            ''' be positive.
            ''' </summary>
            Private Function ImportarCabeceras(archivoCab As String) As Integer
                If File.Exists(archivoCab) Then

                    Dim contenido As String = System.IO.File.ReadAllText(archivoCab, Doc.Edi.Codificacion)
                    ' CRLF is collapsed to LF before splitting, so both Windows and Unix line ends
                    ' give one element per record. A trailing newline leaves an empty last
                    ' element, which the blank check below skips.
                    contenido = contenido.Replace(ControlChars.CrLf, ControlChars.Lf)

                    Dim lineas() As String = contenido.Split(ControlChars.Lf)

                    Dim nOK As Integer = 0
                    Dim nError As Integer = 0

                    For Each lin As String In lineas

                        If lin.Trim <> "" Then

                            ' The constructor throws for a short line or a wrong type code. That
                            ' exception leaves the loop at once: it is not counted in nError, and
                            ' the file is not renamed.
                            Dim RecAdv_cab As New RecAdv_cab(lin)

                            ' A non-zero result from grabar counts as saved. A result of 0 counts
                            ' as an error.
                            Dim respGrab As Integer = RecAdv_cab.grabar()
                            If respGrab <> 0 Then
                                nOK = nOK + 1
                            Else
                                nError = nError + 1
                            End If
                        End If


                    Next

                    If nOK > 0 And nError = 0 Then
                        SL.Sistema.Pausa(PausaAntesDeRenombrar)
                        ' The file is renamed only after the pause, keeping its name and adding a
                        ' hyphen, a 14-digit local timestamp and ".txt". After this the original
                        ' path no longer exists, so running it again throws the "No existe el
                        ' archivo" error.
                        System.IO.File.Move(archivoCab, archivoCab & "-" & Format(Now, "yyyyMMddHHmmss") & ".txt")
                        Return nOK
                    Else
                        Throw New Exception("Hubo errores guardando " & nError & " cabeceras")
                    End If
                Else
                    Throw New Exception("No existe el archivo: " & archivoCab)
                End If
            End Function

            ''' <summary>
            ''' Unlike the header and line importers, a missing file returns 0 without error. A file
            ''' with only blank lines is still renamed, because only nError is checked.
            ''' </summary>
            Private Function ImportarEmbalajes(archivoEmb As String) As Integer
                If File.Exists(archivoEmb) Then

                    Dim contenido As String = System.IO.File.ReadAllText(archivoEmb, Doc.Edi.Codificacion)
                    contenido = contenido.Replace(ControlChars.CrLf, ControlChars.Lf)

                    Dim lineas() As String = contenido.Split(ControlChars.Lf)

                    Dim nOK As Integer = 0
                    Dim nError As Integer = 0

                    For Each lin As String In lineas

                        If lin.Trim <> "" Then

                            Dim RecAdv_emb As New RecAdv_emb(lin)

                            Dim respGrab As Integer = RecAdv_emb.grabar()
                            If respGrab <> 0 Then
                                nOK = nOK + 1
                            Else
                                nError = nError + 1
                            End If
                        End If
                    Next

                    If nError = 0 Then
                        SL.Sistema.Pausa(PausaAntesDeRenombrar)
                        System.IO.File.Move(archivoEmb, archivoEmb & "-" & Format(Now, "yyyyMMddHHmmss") & ".txt")
                        Return nOK
                    Else
                        Throw New Exception("Hubo errores guardando " & nError & " líneas de embalajes")
                    End If

                End If
            End Function

            ''' <summary>
            ''' No marks are parsed or saved. Each non-blank line is written to fLog, when one is
            ''' given, as not imported, and is counted in the returned total.
            ''' </summary>
            Private Function ImportarMarcas(archivoMar As String, fLog As SW.FListaMensajes) As Integer
                If File.Exists(archivoMar) Then

                    Dim contenido As String = System.IO.File.ReadAllText(archivoMar, Doc.Edi.Codificacion)
                    contenido = contenido.Replace(ControlChars.CrLf, ControlChars.Lf)

                    Dim lineas() As String = contenido.Split(ControlChars.Lf)

                    Dim nOK As Integer = 0
                    Dim nError As Integer = 0

                    For Each lin As String In lineas

                        If lin.Trim <> "" Then


                            If Not fLog Is Nothing Then
                                fLog.NuevaLinea("Marca NO importada: " & lin)
                            End If

                            nOK = nOK + 1

                        End If
                    Next

                    If nError = 0 Then
                        SL.Sistema.Pausa(PausaAntesDeRenombrar)
                        ' Unlike the other importers, no hyphen is placed between the original
                        ' name and the timestamp.
                        System.IO.File.Move(archivoMar, archivoMar & Format(Now, "yyyyMMddHHmmss") & ".txt")
                        Return nOK
                    Else
                        Throw New Exception("Hubo errores guardando " & nError & " lineas de marcas")
                    End If

                End If
            End Function

            ''' <summary>
            ''' Gives the pause length passed to SL.Sistema.Pausa before each rename. The setting is
            ''' read again on every call. A value that A_Integer turns into 0 falls back to 300.
            ''' </summary>
            Private Function PausaAntesDeRenombrar() As Integer
                Dim p As Integer = _ST.Core.ParametroConfiguracion("RecAdv_PausaRen_Ms").A_Integer
                If p = 0 Then p = 300
                Return p
            End Function


            ''' <summary>
            ''' Follows the same pattern as the packages importer: a missing file returns 0 and a
            ''' file without errors is renamed. The only difference is a single retry of the rename.
            ''' </summary>
            Private Function ImportarObservaciones(archivoObs As String) As Integer
                If File.Exists(archivoObs) Then

                    Dim contenido As String = System.IO.File.ReadAllText(archivoObs, Doc.Edi.Codificacion)
                    contenido = contenido.Replace(ControlChars.CrLf, ControlChars.Lf)

                    Dim lineas() As String = contenido.Split(ControlChars.Lf)

                    Dim nOK As Integer = 0
                    Dim nError As Integer = 0

                    For Each lin As String In lineas

                        If lin.Trim <> "" Then

                            Dim RecAdv_obs As New RecAdv_obs(lin)

                            Dim respGrab As Integer = RecAdv_obs.grabar()
                            If respGrab <> 0 Then
                                nOK = nOK + 1
                            Else
                                nError = nError + 1
                            End If
                        End If
                    Next

                    If nError = 0 Then

                        SL.Sistema.Pausa(PausaAntesDeRenombrar)

                        ' If the first rename throws, the code waits 2000 and tries once more with
                        ' a freshly computed timestamp. A second failure propagates to the caller.
                        Try
                            System.IO.File.Move(archivoObs, archivoObs & "-" & Format(Now, "yyyyMMddHHmmss") & ".txt")
                        Catch ex As Exception
                            SL.Sistema.Pausa(2000)
                            System.IO.File.Move(archivoObs, archivoObs & "-" & Format(Now, "yyyyMMddHHmmss") & ".txt")

                        End Try
                        Return nOK
                    Else
                        Throw New Exception("Hubo errores guardando " & nError & " líneas de observación")
                    End If

                End If
            End Function

            ''' <summary>
            ''' Returns the number of lines saved, or throws. It throws when the file is missing,
            ''' when any line fails to save, or when the file holds no non-blank line.
            ''' </summary>
            Private Function ImportarLineas(archivoLin As String) As Integer
                If File.Exists(archivoLin) Then

                    Dim contenido As String = System.IO.File.ReadAllText(archivoLin, Doc.Edi.Codificacion)
                    contenido = contenido.Replace(ControlChars.CrLf, ControlChars.Lf)

                    Dim lineas() As String = contenido.Split(ControlChars.Lf)

                    Dim nOK As Integer = 0
                    Dim nError As Integer = 0

                    For Each lin As String In lineas

                        If lin.Trim <> "" Then

                            Dim RecAdv_lin As New RecAdv_lin(lin)

                            Dim respGrab As Integer = RecAdv_lin.grabar()
                            If respGrab <> 0 Then
                                nOK = nOK + 1
                            Else
                                nError = nError + 1
                            End If
                        End If
                    Next

                    If nOK > 0 And nError = 0 Then
                        SL.Sistema.Pausa(PausaAntesDeRenombrar)
                        System.IO.File.Move(archivoLin, archivoLin & "-" & Format(Now, "yyyyMMddHHmmss") & ".txt")
                        Return nOK
                    Else
                        Throw New Exception("Hubo errores guardando " & nError & " líneas")
                    End If

                Else
                    Throw New Exception("No existe el archivo: " & archivoLin)
                End If
            End Function

            ''' <summary>
            ''' Uses the same rules as packages and observations: a missing file returns 0, and the
            ''' file is renamed whenever no grabar returned 0, even if nothing was saved.
            ''' </summary>
            Private Function ImportarCantidades(archivoCan As String) As Integer
                If File.Exists(archivoCan) Then

                    Dim contenido As String = System.IO.File.ReadAllText(archivoCan, Doc.Edi.Codificacion)
                    contenido = contenido.Replace(ControlChars.CrLf, ControlChars.Lf)

                    Dim lineas() As String = contenido.Split(ControlChars.Lf)

                    Dim nOK As Integer = 0
                    Dim nError As Integer = 0

                    For Each lin As String In lineas

                        If lin.Trim <> "" Then

                            Dim RecAdv_can As New RecAdv_can(lin)

                            Dim respGrab As Integer = RecAdv_can.grabar()
                            If respGrab <> 0 Then
                                nOK = nOK + 1
                            Else
                                nError = nError + 1
                            End If
                        End If
                    Next

                    If nError = 0 Then
                        SL.Sistema.Pausa(PausaAntesDeRenombrar)
                        System.IO.File.Move(archivoCan, archivoCan & "-" & Format(Now, "yyyyMMddHHmmss") & ".txt")
                        Return nOK
                    Else
                        Throw New Exception("Hubo errores guardando " & nError & " líneas de detalles de cantidad")
                    End If

                End If
            End Function

        End Class


        Partial Public Class RecAdv_cab
            ''' <summary>
            ''' This field is set only by the constructor once every field has been cut, so a header
            ''' line that throws part-way yields no object at all.
            ''' </summary>
            Dim _leidoOk As Boolean = False

            Public ReadOnly Property leidoOk As Boolean
                Get
                    Return _leidoOk
                End Get
            End Property

            Public Property idCab As String
            Public Property numConfirmacion As String
            Public Property original As Boolean
            Public Property fechaDoc As Date
            Public Property fechaRec As Date
            Public Property numAvisoExp As String
            Public Property numAlbaran As String

            Public Property numPedido As String

            Public Property origen As String
            Public Property destino As String
            Public Property cliente As String
            Public Property dpto As String
            Public Property proveedor As String
            Public Property receptor As String
            Public Property muelle As String
            Public Property entrega As String
            Public Property expedidor As String
            Public Property contacto As String
            Public Property telefono As String
            Public Property fax As String
            Public Property email As String

            Public Property tipoTransporte As String
            Public Property medioTransporte As String
            Public Property eanTransportista As String

            Public Property matricula As String

            Public Property fechaValoracion As Date
            Public Property fechaCarga As Date
            Public Property eanAQuienSeFactura As String

            Public Property fechaPedido As Date
            Public Property fechaAlbaran As Date

            ''' <summary>
            ''' Substring offsets are 0-based and the last field ends at offset 560. Any line
            ''' shorter than 560 characters throws ArgumentOutOfRangeException before the type check
            ''' is reached. Every text field is trimmed of padding.
            ''' </summary>
            Public Sub New(cabecera As String)
                idCab = cabecera.Substring(0, 10).Trim
                numConfirmacion = cabecera.Substring(10, 35).Trim

                Dim tipo As String = cabecera.Substring(45, 3).Trim

                ' The three characters at offsets 45 to 47 must read "352" after trimming. For
                ' example, "351" throws, and in ImportarCabeceras that aborts the whole header
                ' file before any rename.
                If tipo <> "352" Then
                    Throw New Exception("El tipo debería ser 352")
                End If

                Dim func As String = cabecera.Substring(48, 3).Trim

                ' The code at offsets 48 to 50 decides original: "5" gives False, and any other
                ' value, including blank, gives True.
                If func <> "5" Then
                    original = True
                Else
                    original = False
                End If

                ' Every date field is 12 characters wide and is parsed by DimeFecha from the
                ' trimmed text.
                fechaDoc = DimeFecha(cabecera.Substring(51, 12).Trim)
                fechaRec = DimeFecha(cabecera.Substring(63, 12).Trim)
                numAvisoExp = cabecera.Substring(75, 35).Trim
                numAlbaran = cabecera.Substring(110, 35).Trim

                numPedido = cabecera.Substring(145, 35).Trim

                origen = cabecera.Substring(180, 17).Trim
                destino = cabecera.Substring(197, 17).Trim
                cliente = cabecera.Substring(214, 17).Trim
                dpto = cabecera.Substring(231, 17).Trim
                proveedor = cabecera.Substring(248, 17).Trim
                receptor = cabecera.Substring(265, 17).Trim
                muelle = cabecera.Substring(282, 17).Trim
                entrega = cabecera.Substring(299, 17).Trim
                expedidor = cabecera.Substring(316, 17).Trim
                contacto = cabecera.Substring(333, 35).Trim
                telefono = cabecera.Substring(368, 17).Trim
                fax = cabecera.Substring(385, 17).Trim
                email = cabecera.Substring(402, 35).Trim

                tipoTransporte = cabecera.Substring(437, 3).Trim
                medioTransporte = cabecera.Substring(440, 3).Trim
                eanTransportista = cabecera.Substring(443, 17).Trim

                matricula = cabecera.Substring(460, 35).Trim

                fechaValoracion = DimeFecha(cabecera.Substring(495, 12).Trim)
                fechaCarga = DimeFecha(cabecera.Substring(507, 12).Trim)

                eanAQuienSeFactura = cabecera.Substring(519, 17).Trim

                fechaPedido = DimeFecha(cabecera.Substring(536, 12).Trim)
                fechaAlbaran = DimeFecha(cabecera.Substring(548, 12).Trim)

                ' Reaching this line means every Substring and DimeFecha call succeeded.
                _leidoOk = True
            End Sub

        End Class
#End Region
    End Class
End Class
End Namespace
