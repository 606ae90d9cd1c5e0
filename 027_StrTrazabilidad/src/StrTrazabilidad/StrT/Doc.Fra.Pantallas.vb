' Prints, emails, opens screens for and exports both purchase and sales invoices, with a Boolean
' flag choosing the purchase or sales tables, configuration keys and permission profiles.
' ImprimirDX resolves a print format and prints through the DX report engine, offering to promote
' provisional invoices first and counting each successful print. EnviarPorEmail reuses ImprimirDX
' to render each invoice to a PDF, optionally signs it, fills the email templates from the third
' party's row and sends it. Condicion builds the COD_FACTURA filter used by most queries here. The
' screen functions check a permission profile before opening a form. ExportaACartera writes one
' semicolon-separated line per invoice to a file the caller has already opened.
Imports SW
Imports SL
Imports NorsaNia
Imports SW.Util
Imports CalriRia.DB
Imports DevExpress.XtraEditors.Mask.ActiveMask
Imports DrameZa.ControlImpresion
Imports StrExtensiones.Extensiones
Imports System.IO
Imports DrameZa

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class Fra

        'CLASE FRA MUY GRANDE.......................................
        Public Shared Function ImprimirDX(ByVal EsCompra As Boolean, ByVal CodFra As String, ByVal Conf As DrameZa.ControlImpresion.ConfiguracionImpresion, Optional ByVal NoFinalizarImpresion As Boolean = False, Optional ByRef StrInf As DrameZa.ControlImpresion = Nothing) As Boolean
            ' Returns True only when the report prints; every early Exit Function, failed step or
            ' exception falls through to the Boolean default or the final Return False.
            Try

                ' A provisional ("P") invoice can be made definitive before printing; if the user
                ' answers No it prints as provisional, and if promotion fails printing is
                ' cancelled with False.
                If DimeEstado(EsCompra, CodFra) = "P" Then 'Si sigue en provisional....
                    If MsgBox("¿Paso la fra a definitiva?" & vbNewLine & CodFra, vbYesNo) = vbYes Then
                        If Not PasarADefinitiva(EsCompra, DimeTablaFra(EsCompra, "C"), CodFra, Nothing, Nothing) Then
                            MsgBox("No se pudo poner como definitiva. Impresión cancelada.  " & CodFra)
                            Exit Function
                        End If
                        ' Only after a promotion is a copy count of zero raised to 1, so the
                        ' now-definitive invoice produces at least one copy.
                        If Conf.NumeroCopias = 0 Then Conf.NumeroCopias = 1
                    End If
                End If

                ' A format already set by the caller is kept as is; the lookup below runs only
                ' when Conf.Formato is empty.
                If Conf.Formato = "" Then
                    Dim Formato As String = ""


                    ' Purchases take the general purchase parameter; sales try the customer's
                    ' centre, then the customer, then the general sales parameter, and the first
                    ' non-empty value wins. Example: centre FORM_FRAV empty, customer FORM_FRAV
                    ' "X", so "X" is used and the general parameter is not read.
                    Select Case EsCompra
                        Case True
                            If Formato = "" Then
                                Formato = _ST.Core.ParametroConfiguracion("FraCCodImpresion")
                            End If

                        Case False 'customer invoice.......
                            'Miramos si el cliente tiene formato definido
                            Dim S As String = "SELECT COD_TERCERO,DEL_TERCERO,TIPO_TERCERO FROM " & TablaFraVCab & " WHERE " & Condicion(CodFra)
                            ' Reads the invoice header's third party, centre and third-party type;
                            ' if no row comes back the function exits returning False without
                            ' printing.
                            Dim Campos As Object() = _Sesion.Db.DimeValorCampos(S)
                            If Campos IsNot Nothing Then
                                Dim CodTercero As String = Campos(0).ToString()
                                Dim CodCentro As String = Campos(1).ToString()
                                Dim Tipo As String = Campos(2).ToString()
                                'Seleccionamos en primer lugar el código de impresión del centro del cliente........
                                If CodCentro <> "" Then
                                    ' The centre is identified by third party, centre code and
                                    ' third-party type together, and is only queried when the
                                    ' invoice has a centre.
                                    Formato = _Sesion.Db.DimeValorCampo("SELECT FORM_FRAV FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro) & " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(Tipo))
                                End If

                                If Formato = "" Then 'No hay formato definido a nivel de centro
                                    'Luego miramos el del cliente
                                    Formato = _Sesion.Db.DimeValorCampo("SELECT FORM_FRAV FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero))
                                End If
                            Else
                                Exit Function
                            End If
                            'Y en último lugar el código general de impresión que haya definido.....
                            If Formato = "" Then 'No hay formato definido ni para el centro ni para el cliente.
                                Formato = _ST.Core.ParametroConfiguracion("FraVCodImpresion")
                            End If


                    End Select

                    ' The resolved format is stored on Conf so the print call below uses it.
                    Conf.Formato = Formato
                End If

                ' If no level produced a format, the user is told and the function returns False.
                If Conf.Formato <> "" Then
                    Dim Tabla As String = ""
                    If EsCompra Then
                        Tabla = TablaFraCCab
                    Else
                        Tabla = TablaFraVCab
                    End If
                    Dim Filtro() As String = {"FRA=" & CodFra}
                    ' The condition is qualified with the alias "C", e.g. Condicion("F1", "C")
                    ' gives C.COD_FACTURA= followed by the quoted code, while Filtro passes the
                    ' code as "FRA=<code>".
                    If _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Conf, StrTrazabilidad.StrT.Doc.Fra.Condicion(CodFra, "C"), #1/1/1900#, NoFinalizarImpresion, StrInf, Filtro) Then
                        ' The print counter rises only after a successful print; COALESCE turns a
                        ' null N_IMPRESA into 0, so the first print stores 1.
                        _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET N_IMPRESA=COALESCE(N_IMPRESA,0)+1 WHERE " & Condicion(CodFra), False)
                        Return True
                    End If
                Else
                    MsgBox("No se ha indicado el formato")
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
            Return False

        End Function

        ''' <summary>
        ''' Returns True only when at least one invoice was sent and none failed; per-invoice
        ''' failures are counted and listed, but a signing setup or signing error aborts the whole
        ''' batch with False.
        ''' </summary>
        Public Shared Function EnviarPorEmail(ByVal esCompra As Boolean, ByVal facturas As String()) As Boolean

            Try

                ' The profile "FraC" or "FraV" prefixes every configuration key read below, e.g.
                ' "FraVRutaCarpetaPdf" or "FraV_Certificado".
                Dim Perfil As String = "Fra"
                If esCompra Then
                    Perfil &= "C"
                Else
                    Perfil &= "V"
                End If

                ' The dialog supplies the recipient, subject and body templates; if the user does
                ' not confirm, nothing is sent and the function returns False at the end.
                Using Frm As New CalriRia.FrmDocEmail(_ST.Core, Perfil)
                If Frm.ShowDialog() = DialogResult.OK Then 'Envia los documentos
                    Dim Msg As New FListaMensajes()

                    Dim NEnviados As Integer = 0
                    Dim NNoEnviados As Integer = 0

                    Dim CarpetaPDF As String = _ST.Core.ParametroConfiguracion(Perfil & "RutaCarpetaPdf")

                    Dim CertificadoFirma As String = _ST.Core.ParametroConfiguracion(Perfil & "_Certificado")
                    Dim SelloRutaPng As String = _ST.Core.ParametroConfiguracion(Perfil & "_SelloRutaPng")


                    ' Signing is configured once, before the loop, and the same signer is reused
                    ' for every invoice in the batch.
                    Dim ConFirmaDigital As Boolean = A_Boolean(_ST.Core.ParametroConfiguracion(Perfil & "_FirmaDigital"))
                    Dim PdfDig As __PDF = Nothing


                    If ConFirmaDigital Then
                        ' Both the certificate and the stamp image paths must be set and exist;
                        ' otherwise the paths are shown and the whole send stops before any
                        ' invoice is processed.
                        If CertificadoFirma <> "" AndAlso SelloRutaPng <> "" AndAlso File.Exists(CertificadoFirma) AndAlso File.Exists(SelloRutaPng) Then

                            PdfDig = New __PDF()
                            Dim PassCert As String = _ST.Core.ParametroConfiguracion(Perfil & "_CertificadoPass")

                            ' A stored password longer than two characters loses its first and
                            ' last characters, e.g. "[abc]" becomes "abc"; shorter values are
                            ' passed unchanged.
                            If PassCert <> "" AndAlso PassCert.Length > 2 Then
                                PassCert = PassCert.Substring(1)
                                PassCert = PassCert.Substring(0, PassCert.Length - 1)
                            End If
                            If PdfDig.AsignarCertificado(CertificadoFirma, PassCert, __PdfSignSetup.MetodosFirma.FirmaConSello, DevExpress.Office.DigitalSignatures.HashAlgorithmType.SHA256) Then


                                Dim InfoContacto As String = _ST.Core.ParametroConfiguracion(Perfil & "_InfoContacto")
                                Dim RazonFirmaDig As String = _ST.Core.ParametroConfiguracion(Perfil & "_RazonFirmaDig")

                                ' Any angle below 90 is reset to 0, so 45 becomes 0 while 90 or
                                ' 180 are kept.
                                Dim SelloAngulo As Integer = A_Integer(_ST.Core.ParametroConfiguracion(Perfil & "_SelloAngulo"))
                                If SelloAngulo < 90 Then SelloAngulo = 0
                                Dim Sello_X As Integer = A_Integer(_ST.Core.ParametroConfiguracion(Perfil & "_Sello_X"))
                                Dim Sello_Y As Integer = A_Integer(_ST.Core.ParametroConfiguracion(Perfil & "_Sello_Y"))

                                ' Width and height fall back to 250 and 90 when their parameters
                                ' read as 0.
                                Dim Sello_W As Integer = A_Integer(_ST.Core.ParametroConfiguracion(Perfil & "_Sello_W"))
                                If Sello_W = 0 Then Sello_W = 250
                                Dim Sello_H As Integer = A_Integer(_ST.Core.ParametroConfiguracion(Perfil & "_Sello_H"))
                                If Sello_H = 0 Then Sello_H = 90


                                ' Each signing setup step that fails shows its own message and
                                ' returns False, so no invoice is sent with a half-configured
                                ' signer.
                                If PdfDig.AsignarImagen(SelloRutaPng, 1, SelloAngulo, Sello_X, Sello_Y, Sello_W, Sello_H, False, RazonFirmaDig) Then
                                    If PdfDig.AsignarDefinicionFirma("{ReemplazarOriginal}", InfoContacto, RazonFirmaDig, "", True, "", "", True, False, True, False) Then
                                        'OK
                                    Else
                                        MsgBox("Destino incorrecto")
                                        Return False
                                    End If

                                Else
                                    MsgBox("Sello de firma incorrecto")
                                    Return False
                                End If
                            Else
                                MsgBox("Certificado de firma incorrecto")
                                Return False
                            End If
                        Else
                            MsgBox("Certificado o sello de firma digital mal definidos" & vbNewLine &
                               "Ruta certificado: " & CertificadoFirma & vbNewLine &
                                   "Ruta imagen: " & SelloRutaPng)
                            ConFirmaDigital = False
                            Return False
                        End If
                    Else
                        PdfDig = Nothing
                    End If


                    ' With a null array nothing is processed, the summary reports 0 sent and the
                    ' function returns False.
                    If facturas IsNot Nothing Then
                        For Each CodFra As String In facturas

                            ' Empty codes are skipped and counted neither as sent nor as failed.
                            If CodFra <> "" Then

                                ' "~" is replaced by "_" for the file name and the {{COD_FRA}}
                                ' text, e.g. "A~12" gives "Factura_A_12.pdf".
                                Dim CodFraArchivo As String = CodFra.Replace("~", "_")
                                Dim EnviadoOK As Boolean = False


                                ' A fresh configuration per invoice leaves Formato empty, so
                                ' ImprimirDX resolves the format for each invoice's own customer
                                ' and may ask about provisional invoices.
                                Dim Conf As DrameZa.ControlImpresion.ConfiguracionImpresion = New ConfiguracionImpresion()
                                Conf.GenerarPdf = True
                                Conf.Motor = "DX"

                                Dim ArchivoPDF As String = CarpetaPDF & "\" & "Factura_" & CodFraArchivo & ".pdf"
                                Conf.ArchivoPdf = ArchivoPDF
                                ' The old PDF is deleted first so the existence check after
                                ' printing reflects this print, not a leftover file.
                                If IO.File.Exists(ArchivoPDF) Then Kill(ArchivoPDF)
                                ' If printing fails the invoice is counted as not sent with no
                                ' list entry, since ImprimirDX reports its own errors.
                                If Fra.ImprimirDX(esCompra, CodFra, Conf) Then

                                    If IO.File.Exists(ArchivoPDF) Then
                                        Dim ArchivoFirmado As String = ""

                                        If ConFirmaDigital Then
                                            ' The signed file path comes back in ArchivoFirmado; a
                                            ' signing failure stops the remaining invoices and
                                            ' returns False without the summary.
                                            If PdfDig.FirmarDocumento(ArchivoPDF, ArchivoFirmado) Then
                                            Else
                                                MsgBox("Hubo errores firmando la factura " & CodFra)
                                                Return False
                                            End If
                                        Else
                                            ArchivoFirmado = ArchivoPDF
                                        End If

                                        ' Templates are read again from the form for every invoice
                                        ' because the replacements below change only these local
                                        ' copies.
                                        Dim PlantillaPara As String = Frm.para
                                        Dim PlantillaCC As String = Frm.cc
                                        Dim PlantillaCCO As String = Frm.cco
                                        Dim PlantillaAsunto As String = Frm.asunto
                                        Dim Plantillacuerpo As String = Frm.cuerpo

                                        ' Only the body and subject receive the {{COD_FRA}}
                                        ' substitution; the recipient fields do not.
                                        Plantillacuerpo = Plantillacuerpo.Replace("{{COD_FRA}}", CodFraArchivo)
                                        PlantillaAsunto = PlantillaAsunto.Replace("{{COD_FRA}}", CodFraArchivo)

                                        Dim codTercero As String = DimeTercero(esCompra, CodFra)

                                        ' The third party's full row is used to replace the text
                                        ' between "##" delimiters in all five templates.
                                        Dim drTercero As DataRow = _Sesion.Db.DimeDataRow("SELECT * FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(codTercero))

                                        SL.Datos.ReemplazarCamposEntreTexto(PlantillaPara, drTercero, SW.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(PlantillaCC, drTercero, SW.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(PlantillaCCO, drTercero, SW.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(PlantillaAsunto, drTercero, SW.__DB.TiposConexion.SqlServer, "##", "##", False)
                                        SL.Datos.ReemplazarCamposEntreTexto(Plantillacuerpo, drTercero, SW.__DB.TiposConexion.SqlServer, "##", "##", False)

                                        ' General variables are replaced after the per-third-party
                                        ' fields.
                                        PlantillaPara = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(PlantillaPara, 1)
                                        PlantillaCC = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(PlantillaCC, 1)
                                        PlantillaCCO = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(PlantillaCCO, 1)
                                        PlantillaAsunto = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(PlantillaAsunto, 1)
                                        Plantillacuerpo = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(Plantillacuerpo, 1)

                                        ' With all three recipient fields blank, the invoice is
                                        ' listed as having no recipient and counted as not sent.
                                        If PlantillaPara.Trim() = "" And PlantillaCC.Trim() = "" And PlantillaCCO.Trim() = "" Then
                                            Msg.NuevaLinea("No hay destinatario:" & CodFra & "  Cod_Tercero=" & codTercero)
                                        Else
                                            Try
                                                ' An invoice counts as sent only when the email goes
                                                ' out and the EmailUsuario/EmailFecha stamp on the
                                                ' invoice is also saved; a sent email whose stamp
                                                ' fails is counted as not sent.
                                                If _ST.Core.Utilidades.EnviarEmail(PlantillaPara, PlantillaAsunto, Plantillacuerpo, PlantillaCC, PlantillaCCO, ArchivoFirmado, False) Then
                                                    EnviadoOK = Fra.Actualizar(CodFra, esCompra, {"EmailUsuario", "EmailFecha"}, {_ST.Usuario, Now()})
                                                End If
                                            Catch ex As Exception
                                                ' A send exception is logged with the PDF path and
                                                ' counted as a failure, and the loop moves on to the
                                                ' next invoice.
                                                Msg.NuevaLinea("*** Error enviando email " & ArchivoPDF & ":  " & ex.ToString())
                                                EnviadoOK = False
                                            End Try
                                        End If

                                    Else
                                        Msg.NuevaLinea("Error creando PDF: " & ArchivoPDF)
                                    End If

                                End If

                                If EnviadoOK Then
                                    NEnviados += 1
                                Else
                                    NNoEnviados += 1
                                End If

                            End If
                        Next
                    End If
                    ' Example: 3 sent and 1 failed shows both counts and returns False, because
                    ' any failure makes the batch unsuccessful.
                    Msg.NuevaLinea(NEnviados & " documentos enviados")
                    If NNoEnviados > 0 Then
                        Msg.NuevaLinea(NNoEnviados & " no puedieron ser enviados")
                    End If
                    Msg.ShowDialog()
                    Return NEnviados > 0 AndAlso NNoEnviados = 0
                End If
                End Using
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Example: Condicion("F1") gives COD_FACTURA= followed by the quoted "F1", and with tabla
        ''' "C" the column becomes C.COD_FACTURA.
        ''' </summary>
        Public Shared Function Condicion(ByVal codFra As String, Optional ByVal tabla As String = "") As String
            If tabla <> "" Then tabla &= "."
            Return tabla & "COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(codFra)
        End Function


        ''' <summary>
        ''' "C" selects the header table and "L" the lines table, case-insensitively; any other type
        ''' returns an empty string.
        ''' </summary>
        Private Shared Function DimeTablaFra(EsCompra As Boolean, TipoTabla As String) As String
            Try
                If EsCompra Then
                    Select Case UCase(TipoTabla)
                        Case "C" : Return TablaFraCCab
                        Case "L" : Return TablaFraCLin
                    End Select
                Else
                    Select Case UCase(TipoTabla)
                        Case "C" : Return TablaFraVCab
                        Case "L" : Return TablaFraVLin
                    End Select
                End If
                Return ""
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function


        ''' <summary>
        ''' The permission profile is FRAV_LISTA or FRAC_LISTA; without a parent window a new list
        ''' form always opens, while with one a form opens only when EstaCargado reports the option
        ''' is not already loaded.
        ''' </summary>
        Public Shared Function PantallaLista(ByVal EsCompra As Boolean, Optional ByRef VentanaPadre As System.Windows.Forms.Form = Nothing, Optional ByVal FinalizarAlCerrar As Boolean = False,
                                             Optional ByVal SerieDefecto As String = "", Optional ByVal CodTercero As String = "") As Boolean
            Try


                Dim Perfil As String = "FRAV_LISTA"
                If EsCompra Then Perfil = "FRAC_LISTA"
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Perfil, True) Then Return False

                If VentanaPadre Is Nothing Then
                    Dim Edi As New FFrasLista()
                    Edi.WindowState = FormWindowState.Maximized
                    Edi.EsCompra = EsCompra
                    Edi.FinalizarAlCerrar = FinalizarAlCerrar
                    If SerieDefecto <> "" Then Edi.TSerie.Text = SerieDefecto
                    If CodTercero <> "" Then Edi.TTercero.Text = CodTercero
                    _ST.Core.Empresa.PropiedadesControl.IniciarFormulario(Edi, Nothing)
                Else
                    Dim Opcion As String = Perfil
                    If Not SW.Form.MDI.EstaCargado(VentanaPadre, Opcion, True) Then
                        Dim Edi As New FFrasLista()
                        Edi.WindowState = FormWindowState.Maximized
                        Edi.EsCompra = EsCompra
                        Edi.FinalizarAlCerrar = FinalizarAlCerrar
                        If SerieDefecto <> "" Then Edi.TSerie.Text = SerieDefecto
                        If CodTercero <> "" Then Edi.TTercero.Text = CodTercero
                        ' The Tag is set to the same option string passed to EstaCargado above.
                        Edi.Tag = Opcion
                        _ST.Core.Empresa.PropiedadesControl.IniciarFormulario(Edi, VentanaPadre)
                    End If
                End If
                Return True

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Creates a Doc typed as a purchase or sales invoice and delegates display to Mostrar with
        ''' the given third party and date.
        ''' </summary>
        Public Shared Function PantallaNueva(ByVal EsCompra As Boolean, Optional ByVal Tercero As String = "", Optional ByVal Fecha As String = "", Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
            Try
                Dim Ped As New Doc
                If EsCompra Then
                    Ped.Tipo = TiposDocumentos.FraC
                Else
                    Ped.Tipo = TiposDocumentos.FraV
                End If
                Ped.Mostrar(FormPadre, Tercero, Fecha)
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Only purchases are supported; the sales branch shows a message and returns False before
        ''' any permission check. The created invoice code is returned through RespCodFra.
        ''' </summary>
        Public Shared Function PantallaNueva(ByVal EsCompra As Boolean, ByVal TipoTercero As String, ByVal Tercero As String, ByVal Centro As String, ByVal CodPedido As String, Optional ByRef RespCodFra As String = "") As Boolean
            Try
                Dim Perfil As String
                If EsCompra Then
                    Perfil = "FRAC_NUEVA"
                Else
                    Perfil = "FRAV_NUEVA"
                    MsgBox("No disponible")
                    Return False
                End If

                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Perfil, True) Then Return False

                Dim FrmFra As New FFra
                FrmFra.EsCompra = EsCompra


                'Comprobamos que se haya enviado el albarán del tercero (código del pedido)
                If Tercero <> "" Then 'Se importa directamente un albarán.......

                    'Pedimos fecha de fra....
                    Dim Fecha As String = ""
                    ' Cancelling either the date or the supplier invoice number prompt returns
                    ' False before any invoice is created.
                    Dim seguir As Boolean = StrInputBox("Fecha de factura", Fecha, False, True, "", False, False, False, False)
                    If Not seguir Then Return False

                    Dim NfraTercero As String = ""
                    seguir = StrInputBox("Nº fra del proveedor", NfraTercero, False, False, "", False, False, False, False)
                    If Not seguir Then Return False


                    ' IniciarFactura must succeed before the header fields are filled, otherwise
                    ' the function returns False.
                    If Not FrmFra.IniciarFactura() Then
                        MsgBox("Error iniciado la factura")
                        Return False
                    End If
                    FrmFra.TFecha.Text = Fecha
                    FrmFra.TTercero.Text = Tercero
                    FrmFra.TCentro.Text = Centro
                    FrmFra.LTipo.Text = TipoTercero
                    FrmFra.PonTercero(TipoTercero, Tercero, Centro, FrmFra.LTercero, FrmFra.LCentro)
                    FrmFra.TRefTercero.Text = NfraTercero
                    ' Currency and exchange rate are copied from the delivery note only when a
                    ' delivery note code was given.
                    If CodPedido <> "" Then
                        Dim Divisa As String
                        If EsCompra Then
                            Divisa = AlbC.DimeValorCampo(CodPedido, "DIVISA")
                            FrmFra.LCambioEur.Text = AlbC.DimeValorCampo(CodPedido, "CAMBIO_EUR")
                        Else
                            Divisa = AlbV.DimeValorCampo(CodPedido, "DIVISA")
                            FrmFra.LCambioEur.Text = AlbV.DimeValorCampo(CodPedido, "CAMBIO_EUR")
                        End If
                        FrmFra.LDivisa.Text = Divisa
                    End If
                    ' The delivery note is imported only after the header is saved, since the
                    ' import uses the new FrmFra.CodFra; a failed save returns False.
                    If FrmFra.GrabarCabecera Then ImportarAlbC(FrmFra.CodFra, CodPedido, 0) Else Return False


                End If

                ' With no third party the form opens without an imported delivery note, and the
                ' invoice code is read after the dialog closes.
                FrmFra.RellenaFRA()
                FrmFra.ShowDialog()
                RespCodFra = FrmFra.CodFra
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' The permission profile is FRAC_EDITAR or FRAV_EDITAR, and the invoice code is set on the
        ''' form before it is shown.
        ''' </summary>
        Public Shared Function PantallaEditar(ByVal VentanaPadre As System.Windows.Forms.Form, ByVal EsCompra As Boolean, ByVal CodFra As String) As Boolean
            Try
                Dim Perfil As String
                If EsCompra Then
                    Perfil = "FRAC_EDITAR"
                Else
                    Perfil = "FRAV_EDITAR"
                End If

                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Perfil, True) Then Return False

                Dim ff As New FFra
                ff.EsCompra = EsCompra
                ff.CodFra = CodFra
                ' Without a parent (INICIAR:FRAV/FRAC:EDITAR, which ends when it returns) it is modal.
                If VentanaPadre Is Nothing Then
                    ff.ShowDialog()
                Else
                    ff.MdiParent = VentanaPadre
                    ff.Show()
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        Partial Public Class Contabilidad


            ''' <summary>
            ''' Writes one line for the invoice to the file opened by the caller under
            ''' NumeroArchivo; returns True only after the line is written, and missing invoices, a
            ''' missing VAT regime or exceptions are added to FLista and return False.
            ''' </summary>
            Public Shared Function ExportaACartera(ByVal NumeroArchivo As Integer, ByRef TablaCab As String, ByRef CodFra As String, ByVal FLista As FListaMensajes) As Boolean
                Try
                    Dim TRes As String = ""
                    Dim Tlin As String = ""
                    Dim TipoNumero_P_D As String = ""
                    Dim CampoNum As Boolean

                    Dim Enlace As String
                    Dim Select2 As String = TablaCab
                    ' The header table name decides the side; CampoNum is True only for purchase
                    ' invoices, and a name matching neither table leaves the configuration read
                    ' empty.
                    If Select2 = TablaFraVCab Then
                        TRes = TablaFraVRes
                        Tlin = TablaFraVLin
                        TipoNumero_P_D = _ST.Core.ParametroConfiguracion("TipoNumeroFraV_P_D")
                    ElseIf Select2 = TablaFraCCab Then
                        TRes = TablaFraCRes
                        Tlin = TablaFraCLin
                        TipoNumero_P_D = _ST.Core.ParametroConfiguracion("TipoNumeroFraC_P_D")
                        CampoNum = True
                    End If

                    Dim Cuenta_Contable As String = ""
                    Dim Tercero As String = ""
                    Dim TipoNumeroEnlace As String
                    ' A "P" setting reads column NUMERO, while any other value, including empty,
                    ' reads NUMEROD.
                    If TipoNumero_P_D = "P" Then
                        TipoNumeroEnlace = ""
                    Else
                        TipoNumeroEnlace = "D"
                    End If

                    ' The join with the third-party table supplies the bank fields, so an invoice
                    ' whose third party is missing there returns no row and is reported as not
                    ' found.
                    Enlace = "SELECT C.FECHA,C.CUENTA_CONT,C.NUMERO" & TipoNumeroEnlace & ",C.REF_TERCERO,C.RegIva,C.RAZON_SOCIAL,C.VENCIMIENTO_PREV,C.SERIE,C.COD_TERCERO,C.TOTAL_EUR,C.AGENTE,C.FORMA_COBRO_PREV,T.C_BANCO,T.C_OFICINA,T.C_DIGITO,T.C_NUMERO FROM " _
                    & TablaCab & " C," & _ST.Core.Empresa.TablaTerceros & " T WHERE C.COD_TERCERO=T.COD_TERCERO AND C.COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                    Dim drCab As Object() = _Sesion.Db.DimeValorCampos(Enlace)
                    If drCab IsNot Nothing Then

                        Dim Fecha As Date
                        ' A non-date FECHA leaves Fecha at the default Date value.
                        If IsDate(drCab(0)) Then
                            Fecha = drCab(0)
                        End If
                        Cuenta_Contable = drCab(1).ToString
                        Dim Serie = drCab(7).ToString

                        Dim numero As String
                        ' Purchases take the number through ToString, sales through Format without
                        ' a pattern.
                        If CampoNum Then
                            numero = drCab(2).ToString
                        Else
                            numero = Format(drCab(2))
                        End If

                        Dim numeroOriginal As String = numero

                        Dim RazonSocial As String
                        Dim RegimenIva As String = drCab(4).ToString
                        RazonSocial = drCab(5).ToString
                        numero = AjustaLongitud("N-FRA:" & numero & " " & RazonSocial, 25, False)

                        Dim FechaVencimiento As Date
                        ' A missing expected due date falls back to the invoice date.
                        If IsDate(drCab(6)) Then
                            FechaVencimiento = drCab(6)
                        Else
                            FechaVencimiento = Fecha
                        End If

                        Dim TipoDoc As String = ""
                        Dim CodRegimenIva As String = ""

                        ' An empty VAT regime stops the export of this invoice with a message and
                        ' returns False.
                        If RegimenIva = "" Then
                            FLista.NuevaLinea("Régimen de iva sin definir en la factura " & CodFra)
                            Exit Function
                        End If

                        Dim CodTercero = drCab(8).ToString
                        ' The TOTAL_EUR column read here fills two amount fields of the output
                        ' line.
                        Dim CambioEur As Double = _Sesion.Db.A_Double(drCab(9))
                        Dim CodAgente As String = drCab(10).ToString
                        Dim FormaCobro As String = drCab(11).ToString
                        Dim Banco As String = drCab(12).ToString
                        Dim Oficina As String = drCab(13).ToString
                        Dim Digito As String = drCab(14).ToString
                        Dim CuentaCorriente As String = drCab(15).ToString


                        ' The line has 19 semicolon-separated fields: series, number, 1, third
                        ' party, invoice and due dates as dd/MM/yyyy, "P", total, 0, agent, an
                        ' empty field, bank, office, check digit, account, payment form, 1, total
                        ' and 1. Amounts use two decimals in the current culture, e.g. 1234.5
                        ' becomes 1234.50 or 1234,50.
                        Dim Linea As String = Serie & ";"
                        Linea &= numeroOriginal & ";"
                        Linea &= "1;"
                        Linea &= CodTercero & ";"
                        Linea &= Format(Fecha, "dd/MM/yyyy") & ";"
                        Linea &= Format(FechaVencimiento, "dd/MM/yyyy") & ";"
                        Linea &= "P;"
                        Linea &= Format(CambioEur, "0.00") & ";"
                        Linea &= Format(0, "0.00") & ";"
                        Linea &= CodAgente & ";"
                        Linea &= ";"
                        Linea &= Banco & ";"
                        Linea &= Oficina & ";"
                        Linea &= Digito & ";"
                        Linea &= CuentaCorriente & ";"
                        Linea &= FormaCobro & ";"
                        Linea &= "1;"
                        Linea &= Format(CambioEur, "0.00") & ";"
                        Linea &= Format(1, "0.00")
                        ' PrintLine writes the line followed by a line break to the caller's open
                        ' file.
                        PrintLine(NumeroArchivo, Linea)

                        Return True

                    Else
                        FLista.NuevaLinea("No encontrada " & CodFra)
                    End If
                Catch ex As Exception
                    ' The exception text is logged with the invoice code and the function returns
                    ' False.
                    FLista.NuevaLinea(ex.ToString() & vbNewLine & "COMPRUEBE FACTURA " & CodFra)
                End Try
            End Function


        End Class


    End Class

End Class
End Namespace
