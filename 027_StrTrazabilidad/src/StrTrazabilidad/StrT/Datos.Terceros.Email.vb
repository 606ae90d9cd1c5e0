' Provides shared helpers for third parties (terceros): generic-flag checks, a batch routine that
' renders one PDF report per tercero, optionally signs it and emails it, a selection dialog,
' insert and update wrappers, and lookups of remote codes, farm (explotación) codes, EAN/EDI data
' and payment days. Every method reads configuration through ModGlobal._ST.Core and the database
' through ModGlobal._Sesion.Db, and builds table names from the company's configured tercero and
' centro tables. Errors are caught and shown with SW.Util.MostrarError. Boolean methods then end
' without a Return, so callers receive False.
Imports System.Data.SqlClient
Imports StrGeneradorArchivos.StrGen

Imports SL.DocumentoRM
Imports SL.Cla

Imports StrExtensiones.Extensiones

Imports SL

Namespace StrTrazabilidad.StrT
Partial Public Class Datos

    Partial Public Class Terceros
        ''' <summary>
        ''' Picks which generic flag to test: the supplier flag for purchases and the client flag
        ''' otherwise.
        ''' </summary>
        Public Shared Function EsGenerico(ByVal tercero As String, ByVal esCompra As Boolean) As Boolean
            If esCompra Then
                Return EsProveedorGenerico(tercero)
            Else
                Return EsClienteGenerico(tercero)
            End If
        End Function
        ''' <summary>
        ''' Reads the tercero's ProGenerico field through DimeDato and converts it with A_Boolean.
        ''' </summary>
        Public Shared Function EsProveedorGenerico(ByVal tercero As String) As Boolean
            Return DimeDato(tercero, "ProGenerico").A_Boolean
        End Function
        ''' <summary>
        ''' Same as the supplier check, but reads the CliGenerico field.
        ''' </summary>
        Public Shared Function EsClienteGenerico(ByVal tercero As String) As Boolean
            Return DimeDato(tercero, "CliGenerico").A_Boolean
        End Function
        ''' <summary>
        ''' Shows the email dialog once, then generates a report PDF per tercero code, signs it when
        ''' configured, fills the address and text templates and sends it. Returns True after the
        ''' summary list is shown, even when some sends failed. Returns False when the dialog is not
        ''' accepted, when signing setup or any single signature fails, when no report format is
        ''' chosen, or on an exception.
        ''' </summary>
        Public Shared Function EnviarPorEmail(ByVal terceros() As String, ByVal tipo_Cli_Pro As String) As Boolean
            Try
                ' The type string is only used as a prefix for configuration keys. For example, a
                ' value of "Cli" reads keys such as "CliRutaCarpetaPdf" and "Cli_Certificado".
                Dim tercero As String = tipo_Cli_Pro
                Using frm As New CalriRia.FrmDocEmail(ModGlobal._ST.Core, tercero)
                If frm.ShowDialog() = DialogResult.OK Then
                    Dim lista As New SW.FListaMensajes
                    Dim totalenviados As Integer = 0
                    Dim totalnoenviados As Integer = 0
                    Dim RutaCarpetaPDF As String = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "RutaCarpetaPdf")
                    Dim certRuta As String = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_Certificado")
                    Dim selloRuta As String = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_SelloRutaPng")
                    Dim firmarDig As Boolean = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_FirmaDigital").A_Boolean
                    Dim pdfSign As SW.__PDF
                    Dim passCert As String
                    ' Signing setup runs once, before the loop, so every document in the batch
                    ' shares one certificate, one stamp image and one signature definition.
                    If firmarDig Then
                        'Comprobar que existe el certificado
                        If certRuta <> "" AndAlso selloRuta <> "" AndAlso System.IO.File.Exists(certRuta) AndAlso System.IO.File.Exists(selloRuta) Then
                            pdfSign = New SW.__PDF
                            passCert = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_CertificadoPass")
                            ' Drops the first and last character of the stored password when it is
                            ' longer than two characters. For example, "xabcx" becomes "abc",
                            ' while a two-character value is used unchanged.
                            If passCert <> "" AndAlso passCert.Length > 2 Then
                                passCert = passCert.Substring(1)
                                passCert = passCert.Substring(0, passCert.Length - 1)
                            End If
                            If pdfSign.AsignarCertificado(certRuta, passCert, SW.__PdfSignSetup.MetodosFirma.ETSI_CAdES_detached, DevExpress.Office.DigitalSignatures.HashAlgorithmType.SHA256) Then
                                Dim contact As String = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_InfoContacto")
                                Dim reason As String = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_RazonFirmaDig")
                                Dim selloAng As Integer = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_SelloAngulo").A_Integer
                                ' Only angles of 90 or more are kept. For example, 45 becomes 0,
                                ' while 90 and 180 pass through.
                                If selloAng < 90 Then selloAng = 0

                                Dim selloX As Integer = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_Sello_X").A_Integer
                                Dim selloY As Integer = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_Sello_Y").A_Integer
                                Dim selloW As Integer = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_Sello_W").A_Integer
                                ' A width or height of zero falls back to a 250 × 90 stamp.
                                If selloW = 0 Then selloW = 250
                                Dim selloH As Integer = ModGlobal._ST.Core.ParametroConfiguracion(tercero & "_Sello_H").A_Integer
                                If selloH = 0 Then selloH = 90

                                If pdfSign.AsignarImagen(selloRuta, 1, selloAng, selloX, selloY, selloW, selloH, False, reason) Then
                                    ' An empty Then branch means success and simply continues.
                                    ' Each failure branch below shows a message and returns
                                    ' Nothing, which a Boolean function turns into False.
                                    If pdfSign.AsignarDefinicionFirma("{ReemplazarOriginal}", contact, reason, "", True, "", "", True, False, True, False) Then

                                    Else
                                        MsgBox("Destino incorrecto")
                                        Return Nothing
                                    End If
                                Else
                                    MsgBox("Sello de firma incorrecto")
                                    Return Nothing
                                End If
                            Else
                                MsgBox("Certificado de firma incorrecto")
                                Return Nothing
                            End If
                        Else
                            MsgBox("Certificado o sello de firma digital mal definidos" & vbCrLf & "Ruta certificado: " & certRuta & vbCrLf & "Ruta imagen: " & selloRuta)
                            firmarDig = False
                            Return Nothing
                        End If
                    Else
                        pdfSign = Nothing
                    End If
                    ' With no tercero list, the loop is skipped and the summary reports 0
                    ' documents sent.
                    If terceros IsNot Nothing Then
                        ' The report is chosen once for the whole batch. An empty Formato means
                        ' the choice was abandoned, and the method returns False.
                        Dim Cfg As DrameZa.ControlImpresion.ConfiguracionImpresion = ModGlobal._ST.Core.Utilidades.Informes.SeleccionaInformeDX(tercero)
                        If Cfg.Formato = "" Then Return Nothing

                        For Each unTercero As String In terceros
                            ' Empty codes are skipped entirely and do not count as sent or not
                            ' sent.
                            If unTercero <> "" Then
                                Dim enviado As Boolean = False
                                'Generamos el PDF
                                Dim Cfg2 As New DrameZa.ControlImpresion.ConfiguracionImpresion
                                Cfg2.GenerarPdf = True
                                Cfg2.Motor = "DX"
                                ' The file name joins the folder, the format and the code. For
                                ' example, folder "Out", format "FAC" and code "0001" give
                                ' "Out\FAC_0001.pdf".
                                Dim ficheroNom As String = RutaCarpetaPDF & "\" & Cfg.Formato & "_" & unTercero & ".pdf"
                                Cfg2.ArchivoPdf = ficheroNom
                                ' Any earlier file with the same name is deleted first, so the
                                ' existence check after printing shows that this run produced it.
                                If System.IO.File.Exists(ficheroNom) Then Kill(ficheroNom)
                                Cfg2.Formato = Cfg.Formato
                                ' The report is filtered to the single tercero with a quoted
                                ' COD_TERCERO condition.
                                If ModGlobal._ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Cfg2, "T.COD_TERCERO=" & unTercero.SQL_EntreComillas("'"), #1/1/1900#, False, Nothing, Nothing) Then
                                    If System.IO.File.Exists(ficheroNom) Then
                                        Dim ficheroNom2 As String = ""
                                        ' When signing is on, the attachment is whatever
                                        ' ficheroNom2 holds after FirmarDocumento. Otherwise the
                                        ' unsigned PDF itself is attached.
                                        If firmarDig Then
                                            If pdfSign.FirmarDocumento(ficheroNom, ficheroNom2) Then

                                            Else
                                                MsgBox("Hubo errores firmando el documento " & unTercero)
                                                Return Nothing
                                            End If
                                        Else
                                            ficheroNom2 = ficheroNom
                                        End If
                                        ' Template values are read from the dialog again for each
                                        ' tercero, so earlier substitutions never carry over to
                                        ' the next one.
                                        Dim de As String = frm.para
                                        Dim cc As String = frm.cc
                                        Dim cco As String = frm.cco
                                        Dim asunto As String = frm.asunto
                                        Dim cuerpo As String = frm.cuerpo
                                        ' Substitution runs in three passes: first
                                        ' {{COD_TERCERO}}, then ##FIELD## markers filled from this
                                        ' tercero's database row, then the general variables.
                                        asunto = asunto.Replace("{{COD_TERCERO}}", unTercero)
                                        cuerpo = cuerpo.Replace("{{COD_TERCERO}}", unTercero)

                                        ' Loads the full tercero row, whose columns supply the
                                        ' ##FIELD## values for all five texts.
                                        Dim dr As DataRow = ModGlobal._Sesion.Db.DimeDataRow("SELECT * FROM " & ModGlobal._ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & ModGlobal._Sesion.Db.SQL.PonComillas(unTercero))
                                        SL.Datos.ReemplazarCamposEntreTexto(de, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(cc, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(cco, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(asunto, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(cuerpo, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        de = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(de, 1)
                                        cc = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(cc, 1)
                                        cco = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(cco, 1)
                                        asunto = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(asunto, 1)
                                        cuerpo = ModGlobal._ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(cuerpo, 1)

                                        ' A tercero counts as not sent only when To, Cc and Bcc
                                        ' are all blank after substitution. Any one non-empty
                                        ' field is enough to try sending.
                                        If de.Trim = "" And cc.Trim = "" And cco.Trim = "" Then
                                            lista.NuevaLinea("No hay destinatario: Cod_Tercero=" & unTercero)
                                        Else
                                            ' A send exception is logged for this tercero and the
                                            ' loop continues with the next code.
                                            Try
                                                If ModGlobal._ST.Core.Utilidades.EnviarEmail(de, asunto, cuerpo, cc, cco, ficheroNom2, False) Then
                                                    enviado = True
                                                End If
                                            Catch ex As Exception
                                                lista.NuevaLinea("*** Error enviando email " & ficheroNom & ":  " & ex.ToString)
                                                enviado = False
                                            End Try
                                        End If
                                    Else
                                        lista.NuevaLinea("Error creando PDF: " & ficheroNom)
                                    End If
                                End If
                                ' A tercero counts as sent only when EnviarEmail returned True.
                                ' Missing recipients, PDF errors, report failures and exceptions
                                ' all count as not sent.
                                If enviado Then
                                    totalenviados += 1
                                Else
                                    totalnoenviados += 1
                                End If
                            End If
                        Next
                    End If
                    lista.NuevaLinea(totalenviados & " documentos enviados")
                    If totalnoenviados > 0 Then
                        lista.NuevaLinea(totalnoenviados & " no puedieron ser enviados")
                    End If
                    ' The summary list shows the per-tercero messages followed by the totals.
                    lista.ShowDialog()
                    Return True
                End If
                End Using
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Opens the tercero picker. On OK it copies the tercero, type and centro codes and their
        ''' names into the ByRef arguments and returns True. On cancel the arguments keep their
        ''' values and the result is False.
        ''' </summary>
        Public Shared Function PantallaPreguntarTercero(ByRef tercero As String, Optional ByRef tipo As String = "", Optional ByRef centro As String = "", Optional ByRef terceroNombre As String = "", Optional ByRef tipoNombre As String = "", Optional ByRef centroNombre As String = "") As Boolean
            Try
                Dim XF_PreguntarTercero As New XF_TerceroPreguntar
                If XF_PreguntarTercero.ShowDialog = Windows.Forms.DialogResult.OK Then
                    tercero = XF_PreguntarTercero.z_Tercero
                    terceroNombre = XF_PreguntarTercero.z_TerceroNombre
                    tipo = XF_PreguntarTercero.z_Tipo
                    tipoNombre = XF_PreguntarTercero.z_TipoNombre
                    centro = XF_PreguntarTercero.z_Centro
                    centroNombre = XF_PreguntarTercero.z_CentroNombre
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Updates the tercero row keyed by COD_TERCERO in the company tercero table, passing
        ''' "TERCEROS_EDITAR" to the shared maestros update.
        ''' </summary>
        Public Shared Function Actualizar(ByVal CodTercero As String, ByVal Campos() As String, ByVal Valores() As String) As Boolean
            Return Datos.Maestros.Actualizar("COD_TERCERO", CodTercero, ModGlobal._ST.Core.Empresa.TablaTerceros, Campos, Valores, "TERCEROS_EDITAR", "", "")
        End Function
        ''' <summary>
        ''' Inserts a tercero after appending NOMBRE and SITUACION='A' to any extra columns given.
        ''' Valores is resized from Campos's bound, so the two arrays are expected to pair up index
        ''' by index.
        ''' </summary>
        Public Shared Function GrabarNuevo(ByVal CodTercero As String, ByVal Nombre As String, ByVal Optional Campos() As String = Nothing, ByVal Optional Valores() As String = Nothing) As Boolean
            Try

                ' tope is the last used index. With no extra columns it is -1, so NOMBRE and
                ' SITUACION go to indexes 0 and 1. With three columns (bound 2) they go to 3 and
                ' 4.
                Dim tope As Integer = If(Campos Is Nothing, -1, Campos.GetUpperBound(0))
                ReDim Preserve Campos(tope + 2)
                ReDim Preserve Valores(tope + 2)

                Campos(tope + 1) = "NOMBRE"
                ' Values are passed already quoted, so the maestros insert receives SQL literals.
                Valores(tope + 1) = ModGlobal._Sesion.Db.SQL.PonComillas(Nombre)

                Campos(tope + 2) = "SITUACION"
                Valores(tope + 2) = ModGlobal._Sesion.Db.SQL.PonComillas("A")

                Return Datos.Maestros.GrabarNuevo("COD_TERCERO", CodTercero, ModGlobal._ST.Core.Empresa.TablaTerceros, Campos, Valores, "TERCEROS_NUEVO", "", "")
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Resolves the remote type, tercero, internal code and centro for a local tercero, letting
        ''' centro-level values override tercero-level ones. Returns False when the tercero has no
        ''' remote code. Returns True at tercero level when no centro is given, even if the remote
        ''' type or centro is empty.
        ''' </summary>
        Public Shared Function DimeDatosRemotos(ByVal TipoTercero As String, ByVal CodTercero As String, ByVal CodCentro As String, ByRef RespTipoRemoto As String, ByRef RespTerceroRemoto As String, ByRef RespCentroRemoto As String, ByRef RespTercInternoRemoto As String) As Boolean
            Try
                Dim dv As Object() = DimeDatos(CodTercero, "REMOTO_TIPOCLI,REMOTO_TIPOPRO,REMOTO_TERCERO,REMOTO_INTERNO,REMOTO_CENTRO")
                If dv Is Nothing Then Return False
                ' A type of kind P (supplier) takes the remote supplier type, any other the remote client type.
                RespTipoRemoto = If(ModGlobal._ST.Core.Empresa.TiposTercero.DimeTipoCorto(TipoTercero) = "P", dv(1), dv(0)).ToString
                RespTerceroRemoto = dv(2).ToString
                RespTercInternoRemoto = dv(3).ToString
                RespCentroRemoto = dv(4).ToString
                ' A tercero without a remote code cannot be mapped, whatever its other remote
                ' fields hold.
                If RespTerceroRemoto = "" Then Return False
                If CodCentro = "" Then Return True

                dv = StrTrazabilidad.StrT.Datos.Terceros.Centros.DimeDatos1(CodTercero, CodCentro, TipoTercero, "REMOTO_TIPO,REMOTO_CENTRO")
                If dv Is Nothing Then Return False
                ' Centro values override only when they are non-empty. For example, an empty
                ' REMOTO_CENTRO on the centro keeps the tercero's REMOTO_CENTRO.
                If dv(0).ToString <> "" Then RespTipoRemoto = dv(0).ToString
                If dv(1).ToString <> "" Then RespCentroRemoto = dv(1).ToString
                ' With a centro, success needs both a remote type and a remote centro after
                ' overrides. Otherwise the result is False.
                If RespCentroRemoto <> "" And RespTipoRemoto <> "" Then Return True

                Return False
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Finds the tercero, and when possible the centro, for a farm code through up to three
        ''' partial-match searches: centro EXPLOTACION, tercero EXPLOTACION, then CEA in
        ''' TB_TERCEROS_CEA. When all fail, it retries with a normalised code. An empty code returns
        ''' False.
        ''' </summary>
        Public Shared Function DimeExplotacion(ByVal CodExplotacion As String, Optional ByRef RespTipoTercero As String = "", Optional ByRef RespCodTercero As String = "", Optional ByRef RespCodCentro As String = "", Optional soloActivos As Boolean = True) As Boolean
            Try
                Dim sWhere As String
                ' With soloActivos, every search is limited to terceros whose SITUACION is 'A'.
                If soloActivos Then
                    sWhere = " AND T.SITUACION='A'"
                Else
                    sWhere = ""
                End If

                If CodExplotacion <> "" Then
                    'Buscar explotación en base al código de centro
                    Dim SQL As String = "SELECT C.COD_TIPO,C.COD_TERCERO,C.COD_CENTRO "
                    SQL += " FROM " & ModGlobal._ST.Core.Empresa.TablaCentros & " C"
                    SQL += " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
                    SQL += " WHERE C.EXPLOTACION LIKE " & ModGlobal._Sesion.Db.SQL.PonComillas("%" & CodExplotacion & "%")
                    SQL += sWhere
                    Dim r As Object() = ModGlobal._Sesion.Db.DimeValorCampos(SQL)
                    ' The centro search is the only one that also fills RespCodCentro.
                    If r Is Nothing Then
                        'Buscar explotación en base al código de tercero
                        SQL = "SELECT T.COD_TIPO_P,T.COD_TERCERO "
                        SQL += " FROM " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T"
                        SQL += " WHERE T.EXPLOTACION LIKE " & ModGlobal._Sesion.Db.SQL.PonComillas("%" & CodExplotacion & "%")
                        SQL += sWhere
                        r = ModGlobal._Sesion.Db.DimeValorCampos(SQL)
                        If r Is Nothing Then
                            'Buscar explotación en base a la tabla TB_TERCEROS_CEA mediante el CEA
                            SQL = "SELECT TC.COD_TERCERO,TC.NIF FROM TB_TERCEROS_CEA TC"
                            SQL += " JOIN " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=TC.COD_TERCERO"
                            SQL += " WHERE TC.CEA LIKE " & ModGlobal._Sesion.Db.SQL.PonComillas("%" & CodExplotacion & "%")
                            SQL += sWhere
                            r = ModGlobal._Sesion.Db.DimeValorCampos(SQL)
                            ' A CEA match may carry an empty tercero code. The tercero is then
                            ' found by NIF instead, and the type comes from a second query.
                            If r IsNot Nothing Then
                                RespCodTercero = r(0).ToString
                                'Obtener el tipo de tercero mediante el código
                                SQL = "SELECT T.COD_TERCERO,T.COD_TIPO_P FROM " & ModGlobal._ST.Core.Empresa.TablaTerceros & " T"
                                If RespCodTercero = "" Then
                                    SQL += " WHERE T.NIF=" & ModGlobal._Sesion.Db.SQL.PonComillas(r(1).ToString)
                                Else
                                    SQL += " WHERE T.COD_TERCERO=" & ModGlobal._Sesion.Db.SQL.PonComillas(RespCodTercero)
                                End If
                                SQL += sWhere
                                r = ModGlobal._Sesion.Db.DimeValorCampos(SQL)
                                If r Is Nothing Then
                                    ' Normalises the code and retries, which always uses the
                                    ' active-only filter. For example, "12/345" becomes "120345".
                                    If InStr(CodExplotacion, "/") > 0 Then
                                        CodExplotacion = CodExplotacion.Replace("/", "0")
                                        Return DimeExplotacion(CodExplotacion, RespTipoTercero, RespCodTercero, RespCodCentro, True)
                                    End If
                                    ' Only acts when the code starts with "ES". It strips that
                                    ' prefix and then the last two characters. For example,
                                    ' "ES12345678" is retried as "123456". Each retry removes
                                    ' every "/" or shortens the code, so recursion ends.
                                    If InStr(CodExplotacion, "ES") > 0 Then
                                        If CodExplotacion.Substring(0, 2) = "ES" Then
                                            CodExplotacion = CodExplotacion.Substring(2)
                                            If CodExplotacion.Length > 2 Then
                                                CodExplotacion = CodExplotacion.Substring(0, CodExplotacion.Length - 2)
                                            End If
                                            Return DimeExplotacion(CodExplotacion, RespTipoTercero, RespCodTercero, RespCodCentro, soloActivos)
                                        End If
                                    End If
                                Else
                                    ' A match through the CEA table has no centro, so any centro
                                    ' value from the caller is cleared.
                                    RespCodCentro = ""
                                    RespCodTercero = r(0).ToString
                                    RespTipoTercero = r(1).ToString
                                    Return True
                                End If
                            End If
                        Else
                            RespTipoTercero = r(0).ToString
                            RespCodTercero = r(1).ToString
                            Return True
                        End If
                    Else
                        RespTipoTercero = r(0).ToString
                        RespCodTercero = r(1).ToString
                        RespCodCentro = r(2).ToString
                        Return True
                    End If
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Returns the tercero's EAN and address data, plus EDI buyer, receiver, invoicing and
        ''' payer fields from its centro. Returns False with a message when the tercero is missing
        ''' or has no EAN.
        ''' </summary>
        Public Shared Function DimeDatosEan(ByRef CodTercero As String, ByRef CodCentro As String, ByRef TipoTercero As String, ByRef RespEanTercero As String, _
                                            Optional ByRef RespNombre As String = "", Optional ByRef RespDireccion As String = "", Optional ByRef RespPoblacion As String = "", _
                                            Optional ByRef RespCdPostal As String = "", Optional ByRef RespNif As String = "", _
                                            Optional ByRef RespEanComprador As String = "", Optional ByRef RespEanRecMercancia As String = "", Optional ByRef RespEanEmisorFra As String = "", Optional ByRef RespEanRecFra As String = "", _
                                            Optional ByRef RespComprad_RazonS As String = "", Optional ByRef RespComprad_RegMerc As String = "", Optional ByRef RespComprad_Direccion As String = "", Optional ByRef RespComprad_Ciudad As String = "", Optional ByRef RespComprad_CodPostal As String = "", Optional ByRef RespComprad_Nif As String = "", _
                                            Optional ByRef RespRecMerc_Nif As String = "", Optional ByRef RespEmisorPago_Nif As String = "", Optional ByRef RespEmisorPago_Ean As String = "") As Boolean
            Try

                Dim SQL As String = "SELECT EAN,NOMBRE,SIGLA,DIRECCION,POBLACION,CDPOSTAL,NIF FROM " & ModGlobal._ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & ModGlobal._Sesion.Db.SQL.PonComillas(CodTercero)
                Dim r As Object() = ModGlobal._Sesion.Db.DimeValorCampos(SQL)
                If r IsNot Nothing Then
                    RespEanTercero = r(0).ToString
                    ' An empty tercero EAN stops here before centro data is read, even though a
                    ' centro EAN could otherwise replace it.
                    If RespEanTercero = "" Then
                        MsgBox("No ha definido cual es el EAN del tercero " & CodTercero)
                        Exit Function
                    End If
                    RespNombre = r(1).ToString
                    ' Address is SIGLA and DIRECCION joined by a space and trimmed. For example,
                    ' "C/" and "Mayor 1" give "C/ Mayor 1", while an empty SIGLA gives just "Mayor
                    ' 1".
                    RespDireccion = Trim(r(2).ToString & " " & r(3).ToString)
                    RespPoblacion = r(4).ToString
                    RespCdPostal = r(5).ToString
                    RespNif = r(6).ToString
                    'Añadir EAN_Comprador y otros
                    Dim r2 As Object() = ModGlobal._ST.Core.Empresa.Centros.DimeDatosTerceroC(TipoTercero, CodTercero, CodCentro, "", "", "EDI_EanComprador,EDI_EanReceptorMercancia,EDI_EanEmisorFra,EDI_EanReceptorFra,EAN," & _
                                                                                     "EDI_Compr_RazonSocial,EDI_Compr_RegMercantil,EDI_Compr_Direccion,EDI_Compr_Ciudad,EDI_Compr_CdPostal,EDI_Compr_Nif," & _
                                                                                     "EDI_RecMerc_Nif,EDI_EmisorPago_Nif,EDI_EmisorPago_Ean")
                    ' When the centro lookup returns nothing, the optional EDI outputs keep their
                    ' incoming values, and the method still returns True.
                    If r2 IsNot Nothing Then
                        RespEanComprador = r2(0).ToString
                        RespEanRecMercancia = r2(1).ToString
                        RespEanEmisorFra = r2(2).ToString
                        RespEanRecFra = r2(3).ToString
                        If r2(4).ToString <> "" Then
                            RespEanTercero = r2(4).ToString  'EAN del centro, si hubiera
                        End If
                        RespComprad_RazonS = r2(5).ToString
                        RespComprad_RegMerc = r2(6).ToString
                        RespComprad_Direccion = r2(7).ToString
                        RespComprad_Ciudad = r2(8).ToString
                        RespComprad_CodPostal = r2(9).ToString
                        RespComprad_Nif = r2(10).ToString
                        RespRecMerc_Nif = r2(11).ToString
                        RespEmisorPago_Nif = r2(12).ToString
                        RespEmisorPago_Ean = r2(13).ToString
                        ' A payer without its own EAN falls back to the buyer EAN.
                        If RespEmisorPago_Ean = "" Then
                            RespEmisorPago_Ean = RespEanComprador
                        End If
                    End If
                    Return True
                Else
                    MsgBox("Tercero no encontrado " & CodTercero)
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Returns DIAS_VTO converted with A_Integer. On an exception the error is shown and the
        ''' function returns 0.
        ''' </summary>
        Public Shared Function DimeDiasVto(ByVal CodTercero As String) As Integer
            Try
                Return ModGlobal._Sesion.Db.DimeValorCampo("SELECT DIAS_VTO FROM " & ModGlobal._ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & ModGlobal._Sesion.Db.SQL.PonComillas(CodTercero)).A_Integer
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

    End Class

End Class
End Namespace
