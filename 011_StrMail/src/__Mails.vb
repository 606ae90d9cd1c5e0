' Mail jobs are kept as records of the Mails master table, and Ejecutar runs one of them. It loads
' the job row, runs its SelectSql, and for each result row fills the ##-delimited fields of that
' row into the attachment path, report condition, subject, body and OK/KO update statements. It
' can then delete and regenerate the attachment and send the mail, and it runs the matching update
' statement. After the loop it may run the post-send command, then writes the scheduling fields
' back to the job. GenerarArchivo picks the report generator that builds each attachment.
Imports NorsaNia
Imports SL
Imports StrExtensiones.Extensiones
Imports System.IO

Public Class __Mails
    Inherits __Maestro

    Public Sub New(Cnx As NorsaNia.__Conexion)
        MyBase.New(Cnx, "Mails", __Maestro.Crear_DD("UT_Mail", "MAIL", "IdMail", "Mail", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), "Mails", 300, __Conexion.BasesDeDatos.StrTrazabilidad)
    End Sub

    Private ReadOnly Property TipoConexion As SL.__DB.TiposConexion
        Get
            ' Passed to every placeholder replacement so that field values are substituted for the
            ' trace database's connection type.
            Return Me.Conexion.TipoConexion(NorsaNia.__Conexion.BasesDeDatos.StrTrazabilidad)
        End Get
    End Property

    ''' <summary>
    ''' Returns False when the id has no row, without touching the schedule; otherwise True only
    ''' when no result row failed, which includes an empty SelectSql or a query returning no rows.
    ''' </summary>
    Public Function Ejecutar(ByVal idMail As Integer) As Boolean
        'Ejecutar
        'Devuelve TRUE si corresponde volver a ejecutar. FALSE en caso contrario
        'aunque este TRUE, el mail se actualiza aqui para prevenir errores

        Dim DrMail As DataRow
        DrMail = Me.DataRow(idMail)

        If Not DrMail Is Nothing Then
            Dim Mail As String = DrMail("Mail").ToString
            Dim Descripcion As String = DrMail("Descripcion").ToString
            Dim Mail_De As String = DrMail("Mail_De").ToString
            Dim Mail_Para As String = DrMail("Mail_Para").ToString
            Dim Mail_Asunto As String = DrMail("Mail_Asunto").ToString
            Dim Mail_Cuerpo As String = DrMail("Mail_Cuerpo").ToString
            Dim Html As Boolean = A_Boolean_O(DrMail("Html"))
            Dim UnCorreoPorDestinatario As Boolean = A_Boolean_O(DrMail("UnCorreoPorDestinatario"))
            Dim Mail_CC As String = DrMail("Mail_CC").ToString
            Dim Mail_CCO As String = DrMail("Mail_CCO").ToString

            Dim SMTP_Servidor As String = DrMail("SMTP_Servidor").ToString
            Dim SMTP_Puerto As Integer = A_Integer_O(DrMail("SMTP_Puerto"))
            Dim SMTP_Anonimo As Boolean = A_Boolean_O(DrMail("SMTP_Anonimo"))
            Dim SMTP_Usuario As String = DrMail("SMTP_Usuario").ToString
            Dim SMTP_Password As String = DrMail("SMTP_Password").ToString
            Dim SMTP_SSL As Boolean = A_Boolean_O(DrMail("SMTP_SSL"))

            Dim ArchivoLog As String = DrMail("ArchivoLog").ToString

            Dim SelectSql As String = DrMail("SelectSql").ToString


            ' Both counters start at zero and each result row adds one to exactly one of them,
            ' unless it throws before the send's Try.
            Dim NumOK As Integer, NumKO As Integer

            ' With an empty SelectSql nothing is sent, NumKO stays 0, and the run still counts as
            ' OK and runs EjecutarTrasEnvio.
            If SelectSql <> "" Then
                Dim Dt As DataTable = Me._DB.DataTable(SelectSql)

                For Each drEnviar As DataRow In Dt.Rows
                    'Archivo
                    Dim Archivo As String = DrMail("RutaDocumento").ToString
                    ReemplazarCamposEntreTexto(Archivo, drEnviar, Me.TipoConexion, "##")

                    ' An existing file is removed first so the report below writes a fresh one; a
                    ' failed delete is only logged and the row carries on.
                    If File.Exists(Archivo) Then
                        Dim BorrarSiExiste As Boolean = A_Boolean_O(DrMail("BorrarSiExiste"))
                        If BorrarSiExiste Then
                            Try
                                File.Delete(Archivo)
                            Catch ex As Exception
                                If ArchivoLog <> "" Then
                                    Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "****ERROR BORRANDO*****" & idMail.ToString & "-" & Mail & ":" & Descripcion & ":" & Archivo, True)
                                    Sistema.Archivo.GrabarTexto(ArchivoLog, ex.ToString, True)
                                End If
                            End Try
                        End If
                    End If

                    Dim informe As String = DrMail("Informe").ToString
                    ' With no Informe, nothing is generated and the path is passed to the send
                    ' exactly as built from RutaDocumento.
                    If informe <> "" Then
                        Dim condicionInforme As String = DrMail("Condicion").ToString
                        ReemplazarCamposEntreTexto(condicionInforme, drEnviar, Me.TipoConexion, "##")

                        ' A generation failure is logged and counted as failed, and no mail is
                        ' sent for this row.
                        Dim Generado As Boolean = False
                        Try
                            If Me.GenerarArchivo(informe, condicionInforme, Archivo) Then
                                Generado = True
                            Else
                                If ArchivoLog <> "" Then Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "****ERROR AL GENERAR ARCHIVO*****" & idMail.ToString & "-" & Mail & ":" & Descripcion & ":" & Archivo, True)
                            End If
                        Catch ex As Exception
                            If ArchivoLog <> "" Then
                                Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "****ERROR GENERANDO ARCHIVO*****" & idMail.ToString & "-" & Mail & ":" & Descripcion & ":" & Archivo, True)
                                Sistema.Archivo.GrabarTexto(ArchivoLog, ex.ToString, True)
                            End If
                        End Try
                        If Not Generado Then
                            NumKO = NumKO + 1
                            Continue For
                        End If
                    End If


                    ' Stays empty when the Try below throws, so a row that raised an exception
                    ' runs neither update statement.
                    Dim SqlUpdate As String = ""

                    Try
                        Dim updOK As String = DrMail("UpdateSql_OK").ToString
                        ReemplazarCamposEntreTexto(updOK, drEnviar, Me.TipoConexion, "##")
                        Dim updKO As String = DrMail("UpdateSql_KO").ToString
                        ReemplazarCamposEntreTexto(updKO, drEnviar, Me.TipoConexion, "##")

                        ' The subject and body are copied per row for the same reason as the path:
                        ' the replacement rewrites its argument.
                        Dim MailAsuntoDr As String = Mail_Asunto
                        ReemplazarCamposEntreTexto(MailAsuntoDr, drEnviar, Me.TipoConexion, "##")
                        Dim MailCuerpoDr As String = Mail_Cuerpo
                        ReemplazarCamposEntreTexto(MailCuerpoDr, drEnviar, Me.TipoConexion, "##")


                        Dim Email As New __Email(SMTP_Servidor, Mail_De, SMTP_Puerto, SMTP_Anonimo, SMTP_Usuario, SMTP_Password, SMTP_SSL)

                        ' UnCorreoPorDestinatario is handed to the send together with the
                        ' recipients and a UTF-8 encoding; a True result takes the OK branch.
                        If Email.Enviar(Mail_Para, MailAsuntoDr, MailCuerpoDr, Mail_CC, Mail_CCO, Archivo, Html, System.Text.Encoding.UTF8, UnCorreoPorDestinatario) Then
                            If ArchivoLog <> "" Then
                                Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "-OK-" & idMail.ToString & "-" & Mail & ":" & Descripcion, True)
                                If Mail_Para <> "" Then Sistema.Archivo.GrabarTexto(ArchivoLog, "               Para: " & Mail_Para, True)
                                If Mail_CC <> "" Then Sistema.Archivo.GrabarTexto(ArchivoLog, "               cc:   " & Mail_CC, True)
                                If Mail_CCO <> "" Then Sistema.Archivo.GrabarTexto(ArchivoLog, "               cco:  " & Mail_CCO, True)
                            End If

                            ' The attachment is removed only after a successful send, and a delete
                            ' failure is logged without turning the row into a failure.
                            Dim BorrarTrasEnvio As Boolean = A_Boolean_O(DrMail("BorrarTrasEnvio"))
                            If BorrarTrasEnvio Then
                                Try
                                    File.Delete(Archivo)
                                Catch ex As Exception
                                    If ArchivoLog <> "" Then
                                        Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "****ERROR BORRANDO ARCHIVO*****" & idMail.ToString & "-" & Mail & ":" & Descripcion & ":" & Archivo, True)
                                        Sistema.Archivo.GrabarTexto(ArchivoLog, ex.ToString, True)
                                    End If
                                End Try
                            End If

                            NumOK = NumOK + 1

                            SqlUpdate = updOK
                        Else
                            If ArchivoLog <> "" Then Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "****ERROR*****" & idMail.ToString & "-" & Mail & ":" & Descripcion, True)
                            NumKO = NumKO + 1

                            SqlUpdate = updKO
                        End If

                    Catch ex As Exception
                        If ArchivoLog <> "" Then
                            Sistema.Archivo.GrabarTexto(ArchivoLog, Format(Now, "G") & "****ERROR*****" & idMail.ToString & "-" & Mail & ":" & Descripcion, True)
                            Sistema.Archivo.GrabarTexto(ArchivoLog, ex.ToString, True)
                        End If
                        NumKO = NumKO + 1
                    End Try

                    ' This runs outside the Try, so an error in the update statement propagates
                    ' out of Ejecutar before the schedule fields are written.
                    If SqlUpdate <> "" Then Me._DB.EjecutarSql(SqlUpdate)
                Next

            End If


            Dim Ok As Boolean = False
            ' The post-send command runs only when every row succeeded, including the case where
            ' no rows were selected.
            If NumKO = 0 Then
                Ok = True
                Dim EjecutarTrasEnvio As String = DrMail("EjecutarTrasEnvio").ToString
                If EjecutarTrasEnvio <> "" Then
                    SW.Sistema.EjecutarArchivo(EjecutarTrasEnvio)
                End If
            Else
                Ok = False
            End If

            Dim ProgramadorMinutosIntervalo As Integer = A_Integer_O(DrMail("PROG_MinutosIntervalo"))
            ' The next run is counted from now, not from the previous PROG_Siguiente: an interval
            ' of 15 at 10:00 gives 10:15.
            Dim ProximoProceso As Date = DateAdd(DateInterval.Minute, ProgramadorMinutosIntervalo, Now)

            ' The running total grows only by successes: Enviados 40 with 3 OK and 2 KO gives 43.
            Dim ahoraEnviado As Integer = A_Integer_O(DrMail("Enviados")) + NumOK

            Dim campos As String(), valores As Object()

            ' PROG_UltimaOK is set only when the run had no failures and sent at least one mail;
            ' PROG_Ultima and PROG_Siguiente are set on every run.
            If Ok Then
                If NumOK = 0 Then
                    campos = New String() {"PROG_Ultima", "PROG_Siguiente", "Enviados"}
                    valores = New Object() {Now, ProximoProceso, ahoraEnviado}
                Else
                    campos = New String() {"PROG_Ultima", "PROG_Siguiente", "PROG_UltimaOK", "Enviados"}
                    valores = New Object() {Now, ProximoProceso, Now, ahoraEnviado}
                End If
            Else
                campos = New String() {"PROG_Ultima", "PROG_Siguiente", "Enviados"}
                valores = New Object() {Now, ProximoProceso, ahoraEnviado}
            End If

            Me.Actualizar(idMail, campos, valores)

            Return Ok
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' An empty report name counts as a failed generation; a name starting with "EXCEL:" goes to
    ''' the spreadsheet generator with the prefix removed, and any other name goes to the report
    ''' engine.
    ''' </summary>
    Private Function GenerarArchivo(ByVal informe As String, ByVal condicion As String, ByVal archivo As String) As Boolean
        If informe = "" Then
            Return False
        End If

        ' Length must exceed 6, so a bare "EXCEL:" falls to the report engine, while
        ' "EXCEL:Ventas" passes "Ventas".
        If informe.Length > 6 AndAlso informe.Substring(0, 6) = "EXCEL:" Then
            Return Me.GenerarArchivoExcel(informe.Substring(6), condicion, archivo)
        Else
            Return Me.GenerarArchivoStrInformes(informe, condicion, archivo)
        End If
    End Function

    ''' <summary>
    ''' Renders the report with the given condition straight to a PDF at the attachment path, using
    ''' engine "DX" and no status display, and returns whether printing succeeded.
    ''' </summary>
    Private Function GenerarArchivoStrInformes(ByVal informe As String, ByVal condicion As String, ByVal archivo As String) As Boolean
        Dim Imp As New DrameZa.ControlImpresion(Me._DB)

        Dim Config As New DrameZa.ControlImpresion.ConfiguracionImpresion

        Config.ArchivoPdf = archivo
        Config.Motor = "DX"
        Config.MostrarEstado = False
        Config.GenerarPdf = True

        Imp.NuevoDocumento(informe, condicion)
        If Imp.ImprimeDocumentos(Config) Then

            Imp = Nothing
            Return True
        Else
            Imp = Nothing
            Return False
        End If
    End Function

    ''' <summary>
    ''' Wraps the same database in a new connection for the generator, and the result is that
    ''' generator's own success flag.
    ''' </summary>
    Private Function GenerarArchivoExcel(ByVal informe As String, ByVal condicion As String, ByVal archivo As String) As Boolean
        Dim Cnx As New NorsaNia.__Conexion(Me._DB)
        Dim Exc As New NorsaNia.__Excelerator(Cnx)
        Dim Err As String = ""

        If Exc.Ejecutar(informe, condicion, archivo, False, False, Err) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
