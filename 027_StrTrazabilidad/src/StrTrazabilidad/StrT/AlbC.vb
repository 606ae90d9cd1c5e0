' Sends purchase orders (PedC) or purchase delivery notes (AlbC) by email as PDFs, and opens an
' edit dialog on the header data of one order. EnviarPorEmail maps the document type to a
' signature type and a print format, then shows a dialog where the user fills in recipients and
' texts. For each code it checks the received or closed state, pending signatures and any earlier
' send. It then prints the PDF into the configured folder, fills placeholders in recipients and
' texts, sends the mail and stamps user and time on the document. Every outcome goes into one
' message list that is shown at the end.
Imports StrTrazabilidad.StrT.Utilidades
Imports StrProduccion.StrProd
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    ''' <summary> Nueva versión de albaranes de compra y albaranes de entrada </summary>
    Partial Friend Class AlbC

        ''' <summary>
        ''' Opens a generic edit dialog on TB_ALBC_CAB, limited to the listed contact and payment
        ''' columns and to the row whose COD_PEDIDO matches. Returns True only when the dialog
        ''' closes with OK. An empty code, a cancelled dialog or an exception falls through to the
        ''' default False.
        ''' </summary>
        Public Shared Function WinPantallaDatosGenerico(codPedido As String) As Boolean
            Try
                If codPedido <> "" Then
                    Dim Campos As String = "G_NIF,G_RAZON_SOCIAL,G_CONTACTO,G_DIRECCION,G_CDPOSTAL,G_COD_PROVINCIA,G_TELEFONO,G_EMAIL,FORMA_PAGO"
                    Dim F As New DorraLor.FEdicion(_Sesion.Db, "Datos", "Datos", Campos, "TB_ALBC_CAB",
                                                            "COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedido), True, True, True)
                    If F.ShowDialog = Windows.Forms.DialogResult.OK Then Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Defaults the document type to "AlbC", so callers that pass no type send purchase
        ''' delivery notes.
        ''' </summary>
        Public Shared Function EnviarPorEmail(codPedidos() As String) As Boolean
            Return EnviarPorEmail(codPedidos, "AlbC")
        End Function

        ''' <summary>
        ''' Only "PedC" and "AlbC" are accepted, and the type decides the signature type, the
        ''' print-format parameter and the parameter keys built later ("&lt;tipo&gt;RutaCarpetaPdf",
        ''' "&lt;tipo&gt;EmailSinFirma", "Mail&lt;tipo&gt;_Archivo"). Returns True only when at
        ''' least one document was sent and none failed. A cancelled dialog, an exception or an
        ''' unknown type returns False.
        ''' </summary>
        Public Shared Function EnviarPorEmail(codPedidos() As String, tipoDoc As String) As Boolean
            Try
                Dim FormatoDoc As String
                Dim TipoDocFirma As Firma.TiposDoc
                Select Case tipoDoc
                    Case "PedC"
                        TipoDocFirma = Firma.TiposDoc.PedC
                        FormatoDoc = _ST.Core.ParametroConfiguracion("AlbCFmtOrdenCompra")
                    Case "AlbC" 'Albaranes de compra
                        TipoDocFirma = Firma.TiposDoc.AlbC
                        FormatoDoc = _ST.Core.ParametroConfiguracion("AlbCFmtEmail")
                    Case Else
                        MsgBox("Tipo de documento incorrecto;: " & tipoDoc)
                        Return False
                End Select

                ' The dialog supplies the recipient, subject and body templates that are reused
                ' for every code in the list. Disposal at the end of the Using block happens after
                ' all documents are processed.
                Using F As New CalriRia.FrmDocEmail(_ST.Core, tipoDoc)
                Dim auxMail As String
                If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim log As New SW.FListaMensajes
                    Dim enviadosOK As Integer = 0
                    Dim enviadosNOK As Integer = 0
                    ' All PDFs go to one configured folder per type. The full path is this folder,
                    ' a backslash and the built file name.
                    Dim rutaArchivo As String = _ST.Core.ParametroConfiguracion(tipoDoc & "RutaCarpetaPdf")

                    If codPedidos IsNot Nothing Then

                        ' Empty codes are skipped and are not counted either way. Every other code
                        ' adds one to either the sent count or the failed count, so a code
                        ' rejected by a check below counts as failed.
                        For Each codPedido As String In codPedidos
                            If codPedido <> "" Then
                                Dim auxEstaOK As Boolean = False

                                Dim recibida As Date
                                Dim EstaRecibido As Boolean = _ST.Core.Empresa.Docs.AlbC.EstaCerrado(codPedido, recibida, True)
                                Dim ok As Boolean = True
                                ' The received/closed flag has opposite meanings per type. A PedC
                                ' that has already been received is refused, and an AlbC is
                                ' refused unless it is closed.
                                Select Case tipoDoc
                                    Case Is = "PedC"
                                        If EstaRecibido Then
                                            log.NuevaLinea("El pedido " & codPedido & " no ha sido enviado, ya que fue recibido el " & recibida)
                                            ok = False
                                        End If
                                    Case Is = "AlbC" 'Albanes de compra
                                        If Not EstaRecibido Then
                                            log.NuevaLinea("El documento " & codPedido & " no ha sido enviado, ya que no ha sido cerrado.")
                                            ok = False
                                        End If
                                    Case Else
                                        Return False
                                End Select

                                If ok Then
                                    ok = False
                                    'Comprobar que el documento ha sido firmado
                                    If _ST.Core.ParametroConfiguracion(tipoDoc & "EmailSinFirma").A_Boolean Then
                                        ok = True
                                    Else
                                        Dim PerfilesFirmasPendientes As String = ""
                                        Dim NumFirmasTotal As String = ""
                                        Dim resFirmas = Firma.FirmasPendientes(TipoDocFirma, codPedido, PerfilesFirmasPendientes, NumFirmasTotal)
                                        If resFirmas <> "" Then
                                            log.NuevaLinea("El documento " & codPedido & " tiene firmas pendientes del perfil: " & resFirmas)
                                        Else
                                            If PerfilesFirmasPendientes = "" Then
                                                log.NuevaLinea("El documento " & codPedido & " no ha sido firmado/aprobado")
                                            Else
                                                ok = True
                                            End If
                                        End If
                                    End If

                                    If ok Then
                                        ' An earlier send is detected from a date in EmailFecha.
                                        ' The user may then decline to resend, which leaves the
                                        ' code counted as failed.
                                        Dim auxC() = DimeValorCampos(codPedido, "EmailUsuario,EmailFecha")

                                        If auxC IsNot Nothing Then
                                            If IsDate(auxC(1)) Then
                                                If MsgBox("El documento fue enviado el " & Format(CDate(auxC(1)), "G") & " por " & auxC(0).ToString & vbCr & vbLf & "¿Desea enviarlo de nuevo?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                                    ok = False
                                                End If
                                            End If
                                        End If

                                        If ok Then
                                            ' "~" is swapped for "_" for use in file names,
                                            ' subjects and bodies. For example, code "A~1" with no
                                            ' file-name parameter gives "AlbC_A_1.pdf".
                                            Dim auxCodPedido As String = codPedido.Replace("~", "_")
                                            '' Crear el PDF en la carpeta

                                            Dim ConfiguracionImpresion As New DrameZa.ControlImpresion.ConfiguracionImpresion
                                            With ConfiguracionImpresion
                                                .GenerarPdf = True
                                                .Motor = "DX" 'Estaba puesto RP
                                            End With

                                            'traemos los datos del Tercero para el nombre del archivo
                                            Dim CodT As String = _ST.Core.Empresa.Docs.AlbC.DimeTercero(codPedido)
                                            ' The third-party row found by the document's
                                            ' COD_TERCERO feeds the "##" substitutions for both
                                            ' the file name and the mail fields.
                                            Dim DT As DataRow = _Sesion.Db.DimeDataRow("SELECT * FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodT))
                                            'Miramos si tienen varibales en el campo Mail{tipoDoc)_Archivo
                                            Dim NomArchivo As String = _ST.Core.ParametroConfiguracion("Mail" & tipoDoc & "_Archivo")
                                            If NomArchivo = "" Then
                                                NomArchivo = tipoDoc & "_" & auxCodPedido & ".pdf"
                                            Else
                                                ' A configured name template gets {{COD_PEDIDO}},
                                                ' then the third-party row fields, then the general
                                                ' variables. Characters that cannot appear in a path
                                                ' are then replaced: path separators and wildcards
                                                ' become "-", colons, commas and semicolons become
                                                ' ".", quotes are dropped and spaces become "_".
                                                NomArchivo = (NomArchivo.Replace("{{COD_PEDIDO}}", auxCodPedido))
                                                SL.Datos.ReemplazarCamposEntreTexto(NomArchivo, DT, , "##")
                                                NomArchivo = (_ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(NomArchivo)).Trim
                                                NomArchivo = NomArchivo.Replace("\", "-")
                                                NomArchivo = NomArchivo.Replace("/", "-")
                                                NomArchivo = NomArchivo.Replace("?", "-")
                                                NomArchivo = NomArchivo.Replace("*", "-")
                                                NomArchivo = NomArchivo.Replace("|", "-")
                                                NomArchivo = NomArchivo.Replace(">", "-")
                                                NomArchivo = NomArchivo.Replace("<", "-")
                                                NomArchivo = NomArchivo.Replace(":", ".")
                                                NomArchivo = NomArchivo.Replace(",", ".")
                                                NomArchivo = NomArchivo.Replace(";", ".")
                                                NomArchivo = NomArchivo.Replace("'", "")
                                                NomArchivo = NomArchivo.Replace("`", "")
                                                NomArchivo = NomArchivo.Replace("'", "")
                                                NomArchivo = NomArchivo.Replace("""", "")
                                                NomArchivo = NomArchivo.Replace(" ", "_")
                                                ' Repeated underscores and dots are collapsed until
                                                ' none remain. For example, "Pedido  12.pdf" becomes
                                                ' "Pedido__12.pdf" after the space step and then
                                                ' "Pedido_12.pdf".
                                                Do Until InStr(NomArchivo, "__") = 0
                                                    NomArchivo = NomArchivo.Replace("__", "_")
                                                Loop
                                                Do Until InStr(NomArchivo, "..") = 0
                                                    NomArchivo = NomArchivo.Replace("..", ".")
                                                Loop
                                            End If

                                            auxMail = rutaArchivo & "\" & NomArchivo
                                            ConfiguracionImpresion.ArchivoPdf = auxMail
                                            ' Any old file with the same name is deleted first, so
                                            ' the existence check after printing shows that this
                                            ' run produced the PDF.
                                            If IO.File.Exists(auxMail) Then Kill(auxMail)
                                            'fin de creación del nombre del archivo
                                            If ImprimeDocumento(codPedido, FormatoDoc, ConfiguracionImpresion) Then
                                                If IO.File.Exists(auxMail) Then
                                                    Dim auxPara As String = F.para
                                                    Dim auxCc As String = F.cc
                                                    Dim auxCco As String = F.cco
                                                    Dim auxAsunto As String = F.asunto
                                                    Dim auxCuerpo As String = F.cuerpo

                                                    ' The recipients, subject and body go through the
                                                    ' same substitutions per document: {{COD_PEDIDO}}
                                                    ' for subject and body, then the third-party row,
                                                    ' then the general variables. The dialog's own
                                                    ' values are copied and never changed.
                                                    auxAsunto = auxAsunto.Replace("{{COD_PEDIDO}}", auxCodPedido)
                                                    auxCuerpo = auxCuerpo.Replace("{{COD_PEDIDO}}", auxCodPedido)
                                                    SL.Datos.ReemplazarCamposEntreTexto(auxPara, DT, , "##")
                                                    SL.Datos.ReemplazarCamposEntreTexto(auxCc, DT, , "##")
                                                    SL.Datos.ReemplazarCamposEntreTexto(auxCco, DT, , "##")
                                                    SL.Datos.ReemplazarCamposEntreTexto(auxAsunto, DT, , "##")
                                                    SL.Datos.ReemplazarCamposEntreTexto(auxCuerpo, DT, , "##")
                                                    auxPara = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(auxPara)
                                                    auxCc = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(auxCc)
                                                    auxCco = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(auxCco)
                                                    auxAsunto = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(auxAsunto)
                                                    auxCuerpo = _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(auxCuerpo)
                                                    ' The document is refused when To, Cc and Bcc are
                                                    ' all blank after substitution. This is logged with
                                                    ' the third-party code and counted as failed.
                                                    If auxPara.Trim = "" And auxCc.Trim = "" And auxCco.Trim = "" Then
                                                        log.NuevaLinea("No hay destinatario:" & auxCodPedido & "  Cod_Tercero=" & CodT)
                                                    Else
                                                        Try
                                                            ' A document counts as sent only if the mail call
                                                            ' returns True and the update of EmailUsuario and
                                                            ' EmailFecha also succeeds. An exception while
                                                            ' sending is logged and the loop moves on to the
                                                            ' next code.
                                                            If _ST.Core.Utilidades.EnviarEmail(auxPara, auxAsunto, auxCuerpo, auxCc, auxCco, auxMail) Then auxEstaOK = Actualizar(codPedido, New String() {"EmailUsuario", "EmailFecha"}, New Object() {_ST.Usuario, Now}, False)
                                                        Catch ex As Exception
                                                            log.NuevaLinea("*** Error enviando email " & auxMail & ":  " & ex.ToString)
                                                            auxEstaOK = False
                                                        End Try

                                                    End If
                                                Else
                                                    log.NuevaLinea("Error creando PDF: " & auxMail)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                If auxEstaOK Then
                                    enviadosOK += 1
                                Else
                                    enviadosNOK += 1
                                End If


                            End If
                        Next
                    End If
                    log.NuevaLinea(enviadosOK & " documentos enviados")
                    If enviadosNOK > 0 Then log.NuevaLinea(enviadosNOK & " no puedieron ser enviados")
                    log.ShowDialog()
                    ' A null code array gives zero sent and returns False after the summary is
                    ' shown.
                    Return enviadosOK > 0 AndAlso enviadosNOK = 0

                End If
                End Using
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try

        End Function

    End Class

End Class
End Namespace
