' Sends a label's text to the printer chosen for a label type, and picks which label format to
' use. ImprimeEtiquetaFinal loads the printer, fills in general variables and sends the text by
' one of several routes: TCP, serial port, file plus external program, an on-screen box, or a
' report. EtiquetaPorDefecto finds the default label code in a station table or configuration
' parameters. SeleccionaEtiqueta turns a code into format text, or asks the user for one in a
' grid. When nothing is defined, both SeleccionaEtiqueta and DimeArchivoETI_obsoleto fall back to
' a per-type file in the configured labels folder.
Imports SW
Imports SL
Imports DorraLor
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Utilidades


        Partial Public Class __Etiquetado


            ''' <summary>
            ''' Returns True when the route reports success. It returns False when no printer
            ''' resolves (number 0) or any exception is raised; the exception is shown to the user
            ''' first. numEtiquetadora is ByRef, so the caller gets back the printer number actually
            ''' used and can pass it on the next call to skip the lookup.
            ''' </summary>
            Private Function ImprimeEtiquetaFinal(ByVal Tipo As TiposEtiqueta, ByVal ChorroTexto As String, Optional ByVal NumeroEtiquetas As Integer = 1, Optional ByVal LInfoCom As Control = Nothing, Optional ByRef numEtiquetadora As Integer = 0) As Boolean
                Dim Bien As Boolean = False

                Try
                    ' With no explicit printer, the one already in EtiquetadoraActual is reused;
                    ' it is only loaded by label type when that number is also 0. A nonzero
                    ' argument always reloads that printer.
                    If numEtiquetadora = 0 Then
                        If Me.EtiquetadoraActual.NumeroEtiquetadora = 0 Then
                            numEtiquetadora = Me.CargarDatoEtiquetadora(Tipo)
                        End If
                    Else
                        Me.CargarDatoEtiquetadora(numEtiquetadora)
                    End If


                    Dim oEtiquetadora As Etiquetadora = Me.EtiquetadoraActual
                    numEtiquetadora = oEtiquetadora.NumeroEtiquetadora
                    If numEtiquetadora > 0 Then
                        ' Variables are replaced before the marker checks, so markers produced by
                        ' replacement also change the route.
                        ChorroTexto = Me.ReemplazarVariablesGenerales(ChorroTexto, NumeroEtiquetas)
                        Dim conexion_spa As String = oEtiquetadora.Conexion_SPA.ToUpper

                        ' This longer marker must be checked and removed first. "StrInformes" is
                        ' its prefix, and checking that first would strip only the prefix, leave
                        ' "VistaPrevia" in the text and pick "I" instead of "V".
                        If InStr(ChorroTexto, "StrInformesVistaPrevia") Then
                            ChorroTexto = ChorroTexto.Replace("StrInformesVistaPrevia", "")
                            conexion_spa = "V"
                        End If

                        If InStr(ChorroTexto, "StrInformes") Then
                            ChorroTexto = ChorroTexto.Replace("StrInformes", "")
                            conexion_spa = "I"
                        End If


                        ' Any route letter not listed here sends nothing and returns False.
                        Select Case conexion_spa
                            Case "T"
                                Dim cTCP As New StrL.Utils.TcpIp.ClienteTcp

                                ' The identifier sent is "STR" plus the station and the current
                                ' seconds. For example, station 3 at second 07 gives "STR307".
                                Dim Res As Boolean = cTCP.EnviarDatos(
                                "STR" & Me._core.Puesto.ToString & Format(Now, "ss"),
                                oEtiquetadora.ConfiguracionPuerto, oEtiquetadora.NumeroPuerto,
                                 ChorroTexto, 0, "@<", ">", True)
                                Bien = Res

                                ' Logging has its own Try with an empty Catch, so a log write
                                ' failure never changes the print result already held in Bien.
                                Try
                                    Dim TF As String = My.Application.Info.DirectoryPath & "\Log_EtiTCP.txt"
                                    Dim Resultado As String
                                    If Res Then
                                        Resultado = "OK"
                                    Else
                                        Resultado = "KO"
                                    End If

                                    ' Each entry records OK/KO, the timestamp, the identifier,
                                    ' host:port and the full label text, followed by a blank line.
                                    Resultado = "-> " & Resultado & " " & Format(Now, "dd/MM/yyyy HH:mm:ss") & "-STR" & Me._core.Puesto.ToString & Format(Now, "ss") & "-Config:" & oEtiquetadora.ConfiguracionPuerto & ":" & oEtiquetadora.NumeroPuerto & vbCrLf & ChorroTexto & vbCrLf & vbCrLf
                                    If IO.File.Exists(TF) Then
                                        ' If the log exists, the entry is added with
                                        ' InsertarTexto; otherwise the file is created with
                                        ' GrabarTexto.
                                        SL.Sistema.Archivo.InsertarTexto(TF, Resultado, 50000)
                                    Else
                                        SL.Sistema.Archivo.GrabarTexto(TF, Resultado)
                                    End If
                                Catch ex As Exception
                                End Try



                            Case "S"

                                ' With a per-line pause, each CR-separated piece is sent on its
                                ' own, without waiting for a reply and without logging. Bien ends
                                ' up holding only the last piece's result.
                                If oEtiquetadora.MilisegundosPausaLineas > 0 Then
                                    Dim lista() As String = ChorroTexto.Split(vbCr)
                                    For Each linea As String In lista
                                        Bien = Me._core.Herramientas.PuertoSerie.Enviar(oEtiquetadora.NumeroPuerto, oEtiquetadora.ConfiguracionPuerto, linea, False, "", False, Nothing)
                                        Threading.Thread.Sleep(oEtiquetadora.MilisegundosPausaLineas)
                                    Next

                                Else
                                    ' For a single send, the configuration decides whether to wait
                                    ' for a reply and whether to log; RespuestaPuesta receives the
                                    ' reply text.
                                    Dim EsperarRespuesta As Boolean = Me._core.ParametroConfiguracion("EtiSerieEsperarResp").A_Boolean
                                    Dim RespuestaPuesta As String = ""
                                    Dim Monitorizar As Boolean = Me._core.ParametroConfiguracion("GrabarLogRs232").A_Boolean
                                    Bien = Me._core.Herramientas.PuertoSerie.Enviar(oEtiquetadora.NumeroPuerto, oEtiquetadora.ConfiguracionPuerto, ChorroTexto, EsperarRespuesta, RespuestaPuesta, Monitorizar, LInfoCom)

                                    If Me._core.ParametroConfiguracion("EtiSerieMensajeResp").A_Boolean Then
                                        MsgBox("Etiqueta mandada al puerto serie " & oEtiquetadora.NumeroPuerto & "-" & oEtiquetadora.ConfiguracionPuerto & vbCrLf & "Resultado:" & Bien.ToString & vbCrLf & "Respuesta:" & RespuestaPuesta)
                                    End If
                                End If


                                ' The final pause applies to both serial branches, so slow devices
                                ' get time before the next label.
                                If oEtiquetadora.MilisegundosPausaFinal > 0 Then Threading.Thread.Sleep(oEtiquetadora.MilisegundosPausaFinal)

                            Case "P", "A"
                                ' With no destination file, Bien stays False, which also stops the
                                ' external program below from running.
                                If oEtiquetadora.ArchivoDestino <> "" Then
                                    Select Case Me._core.ParametroConfiguracion("ETI_CodificacionG")
                                        Case "UTF7"
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False, System.Text.Encoding.UTF7)
                                        Case "UTF8"
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False, System.Text.Encoding.UTF8)
                                        Case "Unicode"
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False, System.Text.Encoding.Unicode)
                                        Case "UTF32"
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False, System.Text.Encoding.UTF32)
                                        Case "ASCII"
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False, System.Text.Encoding.ASCII)
                                        Case "BIG", "BigEndianUnicode"
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False, System.Text.Encoding.BigEndianUnicode)
                                        ' "ALL" writes one copy per encoding with a suffix added
                                        ' to the name, then the plain file. Bien reflects only
                                        ' that last plain write.
                                        Case "ALL"
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino & ".UTF7.txt", ChorroTexto, False, System.Text.Encoding.UTF7)
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino & ".UTF8.txt", ChorroTexto, False, System.Text.Encoding.UTF8)
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino & ".UTF32.txt", ChorroTexto, False, System.Text.Encoding.UTF32)
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino & ".ASCII.txt", ChorroTexto, False, System.Text.Encoding.ASCII)
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino & ".UNICODE.txt", ChorroTexto, False, System.Text.Encoding.Unicode)
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino & "BIG.txt", ChorroTexto, False, System.Text.Encoding.BigEndianUnicode)
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False)
                                        Case ""
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False)
                                        ' An unknown encoding name warns the user but still writes
                                        ' the file with the default encoding, so the label is not
                                        ' lost.
                                        Case Else
                                            MsgBox("Codificación incorrecta en ETI_CodificacionG" & vbCrLf & "Codificaciones: UTF7, UTF8, UTF32, Unicode, ASCII, BigEndianUnicode")
                                            Bien = SL.Sistema.Archivo.GrabarTexto(oEtiquetadora.ArchivoDestino, ChorroTexto, False)
                                    End Select
                                End If

                                ' The program starts only after a successful write.
                                If oEtiquetadora.ArchivoPrograma <> "" And Bien = True Then
                                    ' With a pause of 0, Shell returns at once. Otherwise it waits
                                    ' for the program to exit, for at most that many milliseconds.
                                    If oEtiquetadora.MilisegundosPausaFinal = 0 Then
                                        Shell(oEtiquetadora.ArchivoPrograma, AppWinStyle.MinimizedFocus)
                                    Else
                                        Shell(oEtiquetadora.ArchivoPrograma, AppWinStyle.MinimizedFocus, True, oEtiquetadora.MilisegundosPausaFinal)
                                    End If
                                End If

                            Case "M"
                                ' Only shows the label text for viewing or copying; success is
                                ' reported without printing anything.
                                Util.StrInputBox("Etiqueta:", ChorroTexto, False)
                                Bien = True

                            Case "I", "V"
                                ' Line endings are unified to LF so CRLF, CR-only and LF-only
                                ' texts all split the same way.
                                ChorroTexto = ChorroTexto.Replace(vbCrLf, vbLf)
                                ChorroTexto = ChorroTexto.Replace(vbCr, vbLf)
                                Dim Lineas() As String = ChorroTexto.Split(vbLf)
                                Dim Informe As String = ""
                                Dim Condicion As String = ""
                                Dim SoloVistaPrevia As Boolean = False
                                If conexion_spa = "V" Then SoloVistaPrevia = True
                                Dim Copias As Integer = 1
                                For Each Linea As String In Lineas
                                    ' The key is what VCad returns for the line and "=", trimmed
                                    ' and compared without case. Lines with keys not listed are
                                    ' ignored here but still reach the report below.
                                    Dim Param As String = SL.Datos.VCad(Linea, "=").Trim
                                    Select Case Param.ToUpper
                                        Case "INFORME"
                                            Informe = Linea
                                        Case "CONDICION"
                                            Condicion = Linea
                                        Case "VISTAPREVIA"
                                            ' A number converts to Boolean (0 False, any other
                                            ' value True). Text starting with T or V turns preview
                                            ' on. Empty or other text leaves the value set by the
                                            ' route letter.
                                            If IsNumeric(Linea) Then
                                                SoloVistaPrevia = CInt(Linea)
                                            ElseIf Linea = "" Then
                                            Else
                                                Select Case Linea.Substring(0, 1).ToUpper
                                                    Case "T", "V"
                                                        SoloVistaPrevia = True
                                                End Select
                                            End If
                                        Case "COPIAS"
                                            ' Non-numeric copy counts keep 1. A count of 0 or
                                            ' below skips the loop, yet Bien is still set to True.
                                            If IsNumeric(Linea) Then Copias = Linea
                                    End Select
                                Next

                                For c As Integer = 1 To Copias


                                    ' A new configuration is built for each copy with the same
                                    ' engine, format and preview flag.
                                    Dim ConfImp As New DrameZa.ControlImpresion.ConfiguracionImpresion
                                    ConfImp.Motor = Me._core.Herramientas.StrInformes.MotorInformes
                                    ConfImp.Formato = Informe
                                    ConfImp.VistaPrevia = SoloVistaPrevia


                                    ' All parsed lines are passed on, so the report can read keys
                                    ' besides the four handled here.
                                    Me._core.Herramientas.StrInformes.ImprimirInformeDX(ConfImp, Condicion, #1/1/1900#, False, Nothing, Lineas)

                                Next
                                Bien = True

                        End Select
                    End If

                    Return Bien

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Returns the default label code for the type, or "" when none is found or an error
            ''' occurs. If a combo is given, the code is also selected in it.
            ''' </summary>
            Public Function EtiquetaPorDefecto(ByVal Tipo As TiposEtiqueta, Optional ByRef Combo As ComboBox = Nothing) As String
                Try
                    Dim SQL As String = "SELECT ETIQUETA FROM TB_ETIQUETAS_PRED"
                    SQL &= " WHERE OPERACION=" & _core.dbE.SQL.PonComillas(Tipo.ToString)
                    ' Rows for this station and rows marked '*' or '%' for all stations are both
                    ' candidates.
                    SQL &= " AND (PUESTO='*' OR PUESTO='%' OR PUESTO=" & _core.dbE.SQL.PonComillas(_core.Puesto) & ")"
                    ' Descending order puts a real station code ahead of '*' and '%', which sort
                    ' low in common collations. Taking the first value therefore prefers the
                    ' station-specific row.
                    SQL &= " ORDER BY PUESTO DESC"
                    Dim EtiquetaPOR As String = ""
                    Dim V() As Object = _core.dbE.DimeValorCampos(SQL)
                    If V IsNot Nothing Then
                        EtiquetaPOR = V(0).ToString
                    End If

                    ' Without a table row, the type's configuration parameters are used. Matanza
                    ' and Recepcion try a second parameter when the first is empty.
                    If EtiquetaPOR = "" Then
                        Select Case Tipo
                            Case TiposEtiqueta.Matanza
                                EtiquetaPOR = _core.ParametroConfiguracion("EtiMatVCodFormato")
                                If EtiquetaPOR = "" Then EtiquetaPOR = _core.ParametroConfiguracion("EtiMatanzaFormato")

                            Case TiposEtiqueta.Recepcion
                                EtiquetaPOR = _core.ParametroConfiguracion("EtiRecCodFormato")
                                If EtiquetaPOR = "" Then EtiquetaPOR = _core.ParametroConfiguracion("CodEtiRecepcion")

                            Case TiposEtiqueta.Pieza
                                EtiquetaPOR = _core.ParametroConfiguracion("EtiPiezaCodFormato")

                            Case TiposEtiqueta.Producto, TiposEtiqueta.Picking
                                EtiquetaPOR = _core.ParametroConfiguracion("EtiPTCodFormato")

                            Case TiposEtiqueta.Expedicion
                                EtiquetaPOR = _core.ParametroConfiguracion("EtiExpedicion")

                            Case Else
                                'Sin etiquetaPOR definida en una config
                        End Select

                    End If

                    If EtiquetaPOR <> "" Then
                        If Combo IsNot Nothing Then
                            Try
                                ' A failure to select in the combo only shows a message; the code
                                ' is still returned.
                                SW.Form.Control.Combo.Situar(Combo, EtiquetaPOR)
                            Catch ex As Exception
                                Util.DarMensaje("Error seleccionando etiqueta")
                            End Try
                        End If
                    End If
                    Return EtiquetaPOR
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Resolves CodigoEti to format text in FormatoEtiqueta and returns True when some
            ''' format was found. Both arguments are ByRef: CodigoEti may come back as the code
            ''' picked in the grid, "-Predeterminada-" when the per-type file was used, or "".
            ''' </summary>
            Public Function SeleccionaEtiqueta(ByVal Tipo As TiposEtiqueta, ByRef CodigoEti As String, Optional ByRef FormatoEtiqueta As String = "") As Boolean
                Try

                    Dim ArchivoEti As String = ""
                    FormatoEtiqueta = ""

                    ' The reserved code skips the table and goes straight to the per-type file.
                    If CodigoEti = "-Predeterminada-" Then GoTo tomar_archivo


                    If CodigoEti <> "" Then
                        Dim SQL As String = "SELECT CONTENIDO,ARCHIVO FROM TB_ETIQUETAS WHERE COD_ETIQUETA=" & _core.dbE.SQL.PonComillas(CodigoEti)
                        Dim V() As Object = _core.dbE.DimeValorCampos(SQL)
                        ' An unknown code returns False at once, with no fallback to the default
                        ' file.
                        If V Is Nothing Then Return False
                        FormatoEtiqueta = V(0).ToString
                        ArchivoEti = V(1).ToString
                    Else
                        ' With no code given, a grid listing the labels for this type lets the
                        ' user choose one.
                        Dim SQL As String = "SELECT COD_ETIQUETA,DESCRIPCION,ARCHIVO,CONTENIDO FROM TB_ETIQUETAS"
                        Dim Cond As String = Me.DimeCondicionTipo(Tipo, False)
                        If Cond <> "" Then SQL &= " WHERE " & Cond
                        SQL &= " ORDER BY COD_ETIQUETA"
                        Dim FG As New FGridLista(FGridLista.Accion.Seleccion, _core.dbE, SQL, "SelEtiqueta", "Defecto", "Seleccione etiqueta")
                        If FG.ShowDialog = DialogResult.OK Then
                            CodigoEti = FG.z_DR_Actual(0).ToString
                            ' The chosen code runs again through the code branch, so its content
                            ' and file are resolved the same way.
                            Return Me.SeleccionaEtiqueta(Tipo, CodigoEti, FormatoEtiqueta)
                        Else
                            Return False
                        End If

                    End If

                    ' When the row names a file, the file's text replaces the stored content, even
                    ' if that content was filled.
                    If ArchivoEti <> "" Then
                        FormatoEtiqueta = Me.LeerEtiqueta(Tipo, ArchivoEti, "", False)
                    End If


tomar_archivo:
                    ' Reached both by the jump and by falling through. It only acts when nothing
                    ' earlier yielded text.
                    If FormatoEtiqueta = "" Then
                        CodigoEti = "-Predeterminada-"
                        ArchivoEti = DimeArchivoETI_obsoleto(Tipo)
                        FormatoEtiqueta = Me.LeerEtiqueta(Tipo, ArchivoEti, "", False)
                    End If

                    ' When even the per-type file gives nothing, both outputs are cleared so
                    ' callers never keep a partial value.
                    If FormatoEtiqueta = "" Then
                        CodigoEti = ""
                        FormatoEtiqueta = ""
                        MsgBox("Formato etiqueta sin definir")
                        Return False
                    End If

                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Builds the full path of the type's label file. For example, Pieza with an empty
            ''' "RutaEtiquetas" gives the startup folder plus "\piezas.dti". A type not listed
            ''' leaves an empty name, so the folder path alone is returned.
            ''' </summary>
            Public Function DimeArchivoETI_obsoleto(ByVal Tipo As TiposEtiqueta) As String
                Dim Res As String = ""
                ' Static locals keep the folder read from configuration, so it is fetched only on
                ' the first call for each instance. Later changes to the parameter are not seen by
                ' that instance.
                Static d1 As String
                Static bd As Boolean
                If bd = False Then
                    d1 = _core.ParametroConfiguracion("RutaEtiquetas")
                    bd = True
                End If

                Select Case Tipo
                    'Codigo de palet o de caja
                    Case TiposEtiqueta.Producto
                        Res = "\cajas.dti"
                        'Codigo de deposito
                    Case TiposEtiqueta.Deposito
                        Res = "\deposito.dti"
                    Case TiposEtiqueta.Pieza
                        Res = "\piezas.dti"
                    Case TiposEtiqueta.Recepcion
                        Res = "\recepc.dti"
                    Case TiposEtiqueta.Agrupacion_caja
                        Res = "\Caja.dti"
                    Case TiposEtiqueta.Agrupacion_palet
                        Res = "\pales.dti"
                    Case TiposEtiqueta.Expedicion
                        Res = "\dircliente.dti"
                    Case TiposEtiqueta.Matanza
                        Res = "\Matanza.dti"
                    Case TiposEtiqueta.Ticket
                        Res = "\Ticket.dti"
                End Select

                ' An empty configured folder falls back to the application's startup folder. The
                ' file names already begin with a backslash, so the folder must not end with one.
                If d1 = "" Then
                    Res = Application.StartupPath & Res
                Else
                    Res = d1 & Res
                End If
                Return Res
            End Function

        End Class

    End Class

End Class
