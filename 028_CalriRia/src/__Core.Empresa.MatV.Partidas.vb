' Reads and updates slaughter batches stored in MV_Partidas and looks up dated parameter values.
' When an invoice is deleted, the public QuitarMarca functions find the batches that reference it,
' ask the user once, and pass each batch Id to a private update that checks the Matanza_V_Liq
' permission and blanks the settlement fields. EnviarPorEmail names one file per batch and has
' ImprimirPartida (PDF) or GenerarExcel (XLS/XLSX) create it. It then sends the file and stamps
' EmailUsuario and EmailFecha on the batch. Every member depends on the __Core passed to the
' constructor for the connection, configuration parameters, permissions and the other modules.
Imports StrExtensiones

Partial Public Class __Core

  Partial Public Class __Empresa

    Partial Public Class __MatV

      Partial Public Class __ParametrosPreciosSacrificioHistorico
        Inherits NorsaNia.__Maestro

        ''' <summary>
        ''' Returns the value of a parameter that was in force on fecha. Annulled rows are excluded
        ''' and rows dated after fecha are filtered out, and the descending sort puts the newest
        ''' remaining row first. For example, with rows on day 10 and day 40 and fecha on day 25,
        ''' the day-10 value is the first row returned.
        ''' </summary>
        Public Function DimeValorParametro(parametro As String, fecha As Date) As Decimal
          Dim txt_SQL As String = "SELECT Valor FROM " + Me.Tabla + " WHERE Parametro=" + SQL_EntreComillas(parametro, "'")
          txt_SQL += " AND FechaAnulacion IS NULL"
          txt_SQL += " AND Fecha<=" + _DB.SQL.A_Fecha(fecha, False)
          txt_SQL += " ORDER BY Fecha DESC"
          Return _DB.A_Decimal(_DB.DimeValorCampo(txt_SQL))
        End Function

      End Class

      Partial Public Class __Partidas
        Inherits NorsaNia.__Maestro
        ''' <summary>
        ''' Kept so the instance can reach permissions, configuration parameters and the sibling
        ''' modules (Partidas, Lineas, Utilidades) at call time.
        ''' </summary>
        Private _core As __Core
        Public Sub New(core_ As __Core)
          ' Registers table MV_Partidas with the base master class, keyed by Id, along with the
          ' columns that record the creating, modifying and annulling user and date, plus an
          ' Observacion column.
          MyBase.New(core_.Conexion, "MV_Partidas", NorsaNia.__Maestro.Crear_DD("MV_Partidas", "C", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion"), "Animales de sacrificio")
          _core = core_
        End Sub

        ''' <summary>
        ''' Quita marca de liquidada a las partidas liquidadas en una determinada factura
        ''' </summary>
        ''' <param name="CodDocumento">String código de la factura</param>
        ''' <param name="EsCompra">Boolean True=Es de Compra False=es de venta</param>
        Public Function QuitarMarcaPartidasMaquila(CodDocumento As String, EsCompra As Boolean) As Boolean
          'Reliquidamos las partidas que sean en una maquila
          Dim txt_SQL As String = "SELECT ID FROM MV_Partidas WHERE FraVMatanza=" + _DB.SQL.PonComillas(CodDocumento)
          ' The lookup always uses FraVMatanza, whatever EsCompra is. EsCompra only chooses which
          ' column _QuitarMarcaLiquidadaMaquila clears.
          Dim dt As DataTable = _DB.DataTable(txt_SQL, Nothing, "Table", False)
          ' No batch references this invoice, so nothing needs clearing and the caller may go on.
          If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
          ' Declining the prompt returns False, which tells the caller not to go on.
          If MsgBox("Esta factura es una liquidación de partidas de maquila. ¿La borro?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False

          ' c counts batches whose mark was cleared and fallos counts those where the update
          ' failed or the permission was refused.
          Dim c As Integer = 0
          Dim fallos As Integer = 0
          For Each r As DataRow In dt.Rows
            Dim id As Integer = _DB.A_Integer(r(0))
            'Actualizamos
            If _QuitarMarcaLiquidadaMaquila(id, EsCompra) Then
              c += 1
            Else
              fallos += 1
            End If
          Next
          ' True only when every batch was cleared. For example, with three batches where one
          ' fails, c=2 and fallos=1, so the result is False. Because the table has at least one
          ' row here, c>0 together with fallos=0 means all rows succeeded.
          If c > 0 AndAlso fallos = 0 Then Return True Else Return False
        End Function

        ''' <summary>
        ''' Quita marca de liquidada a las partidas liquidadas en una determinada factura
        ''' </summary>
        ''' <param name="CodDocumento">String código de la factura</param>
        ''' <param name="EsCompra">Boolean True=Es de Compra False=es de venta</param>
        Public Function QuitarMarcaPartidasCompra(CodDocumento As String, EsCompra As Boolean) As Boolean
          'Primero nos aseguramos que no hay ninguna partida de compras que la haya  liquidado
          Dim txt_SQL As String = "SELECT ID FROM MV_Partidas WHERE FraCCanales=" + _DB.SQL.PonComillas(CodDocumento)
          ' Finds every batch whose canal purchase invoice column holds this invoice code.
          Dim dt As DataTable = _DB.DataTable(txt_SQL, Nothing, "Table", False)
          ' An empty or missing result means no batch was settled by this invoice, so the caller
          ' can go on.
          If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
          If MsgBox("Esta factura es una liquidación de partidas. ¿La borro?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False

          ' Same counting rule as QuitarMarcaPartidasMaquila: success needs at least one cleared
          ' batch and no failures.
          Dim c As Integer = 0
          Dim fallos As Integer = 0
          For Each r As DataRow In dt.Rows
            Dim id As Integer = _DB.A_Integer(r(0))
            'Actualizamos
            If _QuitarMarcaLiquidada(id, EsCompra) Then
              c += 1
            Else
              fallos += 1
            End If
          Next
          If c > 0 AndAlso fallos = 0 Then Return True Else Return False
        End Function

        ''' <summary>
        ''' Quita la marca de liquidada de canales a la partida
        ''' </summary>
        Private Function _QuitarMarcaLiquidada(Id As Integer, FraEsCompra As Boolean) As Boolean
          Try
            ' The permission is checked separately for every batch. A refusal returns False, which
            ' the caller counts as a failure.
            If Not _core.Permisos.TienePermisos("Matanza_V_Liq", True) Then Return False
            Dim col_marca As String = ""
            ' Chooses which canal invoice reference is cleared: the purchase column (FraCCanales)
            ' or the sales column (FraVCanales).
            If FraEsCompra Then col_marca = "FraCCanales" Else col_marca = "FraVCanales"
            Dim txt_SQL As String = "UPDATE MV_Partidas SET"
            ' Blanks the canal settlement type, date and user, which are the fields ending in C,
            ' together with the chosen invoice column.
            txt_SQL += " TipoLiquidacionC=NULL"
            txt_SQL += ",FechaLiquidacionC=NULL"
            txt_SQL += ",UsuarioLiquidacionC=NULL"
            txt_SQL += "," + col_marca + "=NULL"
            txt_SQL += " WHERE Id=" + Id.ToString
            Dim r As Integer = _DB.EjecutarSql(txt_SQL, False)
            ' A non-zero result from EjecutarSql is treated as rows updated. Zero means the Id
            ' matched no row, so the user is told which batch failed.
            If r <> 0 Then Return True Else MsgBox("FALLO QUITANDO MARCA COMO LIQUIDADA LA PARTIDA:" & Id)
            Return False
          Catch ex As Exception
            ' Any exception is shown to the user and reported as a failed batch instead of being
            ' rethrown.
            SW.Util.MostrarError(ex, "")
            Return False
          End Try
        End Function

        ''' <summary>
        ''' Quita la marca de liquidada la partidas de maquila
        ''' </summary>
        Private Function _QuitarMarcaLiquidadaMaquila(Id As Integer, FraEsCompra As Boolean) As Boolean
          Try
            ' Uses the same permission as the canal version, checked again for every batch.
            If Not _core.Permisos.TienePermisos("Matanza_V_Liq", True) Then Return False
            Dim col_marca As String = ""
            ' Chooses which slaughter-service invoice reference is cleared: FraCMatanza for
            ' purchases, FraVMatanza for sales.
            If FraEsCompra Then col_marca = "FraCMatanza" Else col_marca = "FraVMatanza"
            Dim txt_SQL As String = "UPDATE MV_Partidas SET"
            ' Clears the settlement fields without the C suffix, which are the ones
            ' EstaLiquidadaMatanza reads through FechaLiquidacion.
            txt_SQL += " TipoLiquidacion=NULL"
            txt_SQL += ",FechaLiquidacion=NULL"
            txt_SQL += ",UsuarioLiquidacion=NULL"
            txt_SQL += "," + col_marca + "=NULL"
            txt_SQL += " WHERE Id=" + Id.ToString
            Dim r As Integer = _DB.EjecutarSql(txt_SQL, False)
            ' Zero rows updated shows a message naming the batch, and the method returns False.
            If r <> 0 Then Return True Else MsgBox("FALLO QUITANDO MARCA COMO LIQUIDADA LA PARTIDA:" & Id)
            Return False
          Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
          End Try
        End Function


        ''' <summary>
        ''' Writes the lines of the batch as an Excel sheet (named after formato) to archivo, or to a
        ''' file of the temporary folder when none is given, and opens it when asked.
        ''' </summary>
        Public Function GenerarExcel(idPartida As Integer, formato As String, archivo As String, abrir As Boolean, preguntar As Boolean, filtro As String) As Boolean
          Try
            Dim sql As String = "SELECT * FROM MV_PartidasLin WHERE Id=" & idPartida.ToString
            ' filtro is inserted as raw SQL inside parentheses, so it must be a valid condition on
            ' MV_PartidasLin columns.
            If filtro <> "" Then sql &= " AND (" & filtro & ")"
            Dim dt As DataTable = _DB.DataTable(sql & " ORDER BY Linea", Nothing, "Table", False)
            ' A failed query returns False. A query that returns no lines still produces a sheet
            ' holding only the column headers.
            If dt Is Nothing Then Return False
            ' The table name becomes the sheet name: formato when given, otherwise Partida
            ' followed by the batch id.
            dt.TableName = If(formato = "", "Partida " & idPartida.ToString, formato)
            If archivo = "" Then archivo = IO.Path.Combine(IO.Path.GetTempPath(), "Partida_" & idPartida.ToString & ".xls")
            ' The user is asked before overwriting only when preguntar is set and the file already
            ' exists. Answering anything but Yes cancels the export.
            If preguntar AndAlso IO.File.Exists(archivo) AndAlso MsgBox("¿Reemplazar " & archivo & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False
            ' The Excel XML built from the table is written as UTF-8 text, even when the extension
            ' is .xls or .xlsx.
            If Not SL.Sistema.Archivo.GrabarTexto(archivo, _DB.XML_DimeContenidoExcel(dt), False, System.Text.Encoding.UTF8) Then Return False
            If abrir Then SW.Sistema.EjecutarArchivo(archivo, "", "", ProcessWindowStyle.Normal, "open", 0)
            Return True
          Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
          End Try
        End Function

        Public Function ImprimirPartida(Id As Integer, Conf As DrameZa.ControlImpresion.ConfiguracionImpresion, Optional NoFinalizarImpresion As Boolean = False, Optional ByRef StrInf As DrameZa.ControlImpresion = Nothing) As Boolean
          Try
            ' A zero or negative Id is rejected before anything is recalculated or printed.
            If Id <= 0 Then MsgBox("No se ha indicado el código de partida") : Return False
            ' The batch is recalculated first so the report shows current totals.
            _core.Empresa.MatV.Partidas.Calcular(Id)
            ' Format resolution: the caller's format wins, then the MV_Partida_FmtImpr parameter,
            ' then an input box. A parameter value starting with > is a selector key that replaces
            ' the whole Conf with the report the user picks.
            If Conf.Formato = "" Then
              Conf.Formato = _core.ParametroConfiguracion("MV_Partida_FmtImpr")
              If Conf.Formato = "" Then
                Conf.Formato = InputBox("Código de formato:")
              ElseIf Conf.Formato.Substring(0, 1) = ">" Then
                Conf = _core._Utilidades.Informes.SeleccionaInformeDX(Conf.Formato.Substring(1))
                If Conf.Formato = "" Then Return False
              End If
            End If
            ' The report is filtered to this batch by C.ID. Leaving the input box blank skips
            ' printing and returns False.
            If Conf.Formato <> "" Then Return _core.Herramientas.StrInformes.ImprimirInformeDX(Conf, "C.ID=" + Id.ToString, #1/1/1900#, NoFinalizarImpresion, StrInf, Nothing)
            Return False
          Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
          End Try
        End Function

        Public Function EnviarPorEmail(idPartidas() As Integer) As Boolean
          Try
            Dim cod As String = "MatV"
            ' The dialog collects the recipients, subject and body once. They serve as templates
            ' for every batch in the list.
            Using fe As New FrmDocEmail(_core, cod)
            If fe.ShowDialog() <> DialogResult.OK Then Return False
            Dim fLog As New SW.FListaMensajes
            Dim nEnviados As Integer = 0
            Dim nFallidos As Integer = 0
            ' A Nothing array sends nothing, but the summary log is still shown with zero
            ' documents sent.
            If Not idPartidas Is Nothing Then
              Dim carpeta As String = _core.ParametroConfiguracion("MatVRutaCarpetaPdf")
              For Each idPartida As Integer In idPartidas
                ' Ids of zero are skipped and are not counted as sent or failed.
                If idPartida = 0 Then Continue For
                Dim enviar As Boolean = True
                Dim enviado As Boolean = False
                If enviar Then
                  'comprobamos si ya fue enviado
                  Dim r() As Object = _core.Empresa.MatV.Partidas.ValorCampos(idPartida, "EmailUsuario,EmailFecha", False)
                  If Not r Is Nothing Then
                    If IsDate(r(1)) Then
                      If MsgBox("El documento fue enviado el " & Format(CDate(r(1)), "G") & " por " & r(0).ToString & vbCrLf &
                                "¿Desea enviarlo de nuevo?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then enviar = False
                    End If
                  End If
                End If

                If enviar Then
                  'generamos el pdf
                  Dim id As String = idPartida.ToString
                  Dim CodTercero As String = _core.Empresa.MatV.Partidas.ValorCampo_s(idPartida, "CodTercero")
                  ' This third-party row supplies the values for ##field## placeholders in the
                  ' file name and in every email field.
                  Dim dr As DataRow = _core.dbE.DimeDataRow("SELECT * FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _core.dbE.SQL.PonComillas(CodTercero))
                  Dim ArchivoNom As String = _core.ParametroConfiguracion("Mail" & cod & "_Archivo")
                  ' With no MailMatV_Archivo template the name is MatV_<id>.pdf, for example
                  ' MatV_57.pdf.
                  If ArchivoNom = "" Then
                    ArchivoNom = cod & "_" & id & ".pdf"
                  Else
                    ' The template order is {{ID}}, then ##field## values from the third-party
                    ' row, then the general variables. After that, characters that Windows file
                    ' names reject are replaced.
                    ArchivoNom = ArchivoNom.Replace("{{ID}}", id)
                    SL.Datos.ReemplazarCamposEntreTexto(ArchivoNom, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                    ArchivoNom = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(ArchivoNom, 1).Trim
                    ArchivoNom = ArchivoNom.Replace("\", "-")
                    ArchivoNom = ArchivoNom.Replace("/", "-")
                    ArchivoNom = ArchivoNom.Replace("?", "-")
                    ArchivoNom = ArchivoNom.Replace("*", "-")
                    ArchivoNom = ArchivoNom.Replace("|", "-")
                    ArchivoNom = ArchivoNom.Replace(">", "-")
                    ArchivoNom = ArchivoNom.Replace("<", "-")
                    ArchivoNom = ArchivoNom.Replace(":", ".")
                    ArchivoNom = ArchivoNom.Replace(",", ".")
                    ArchivoNom = ArchivoNom.Replace(";", ".")
                    ArchivoNom = ArchivoNom.Replace("'", "")
                    ArchivoNom = ArchivoNom.Replace("`", "")
                    ArchivoNom = ArchivoNom.Replace("'", "")
                    ArchivoNom = ArchivoNom.Replace("""", "")
                    ' Spaces become underscores. The loops below then collapse runs, so a___b
                    ' becomes a_b and x..pdf becomes x.pdf.
                    ArchivoNom = ArchivoNom.Replace(" ", "_")
                    Do While InStr(ArchivoNom, "__") > 0
                      ArchivoNom = ArchivoNom.Replace("__", "_")
                    Loop
                    Do While InStr(ArchivoNom, "..") > 0
                      ArchivoNom = ArchivoNom.Replace("..", ".")
                    Loop
                  End If
                  ' The folder comes from the MatVRutaCarpetaPdf parameter.
                  Dim Archivo As String = carpeta & "\" & ArchivoNom
                  ' Any earlier file is deleted first, so the existence check below shows whether
                  ' this run created the file.
                  If System.IO.File.Exists(Archivo) Then Kill(Archivo)
                  ' The extension of the resolved name chooses the generator. Any other extension
                  ' produces no file, which is then logged as a creation error.
                  Select Case IO.Path.GetExtension(Archivo).ToUpper
                    Case ".PDF"
                      Dim Conf As New DrameZa.ControlImpresion.ConfiguracionImpresion
                      Conf.GenerarPdf = True
                      Conf.Motor = "DX"
                      Conf.ArchivoPdf = Archivo
                      Dim fmt As String = _core.ParametroConfiguracion(cod & "FmtEmail")
                      Conf.Formato = fmt
                      ' When no email format is configured, ImprimirPartida resolves the format from
                      ' MV_Partida_FmtImpr or asks for one.
                      _core.Empresa.MatV.Partidas.ImprimirPartida(idPartida, Conf, False)
                    Case ".XLS", ".XLSX"
                      Dim fmtExcel As String = _core.ParametroConfiguracion(cod & "FmtExcelEmail")
                      _core.Empresa.MatV.Partidas.GenerarExcel(idPartida, fmtExcel, Archivo, False, False, "")
                  End Select
                  ' The file's existence is the only success test for generation, because the
                  ' return values of ImprimirPartida and GenerarExcel are not checked.
                  If IO.File.Exists(Archivo) Then
                    'leemos los datos del documento
                    Dim para As String = fe.para
                    Dim cc As String = fe.cc
                    Dim cco As String = fe.cco
                    Dim asunto As String = fe.asunto
                    Dim cuerpo As String = fe.cuerpo
                    ' The email fields get the same placeholder passes as the file name, except
                    ' for character cleaning.
                    asunto = asunto.Replace("{{ID}}", id)
                    cuerpo = cuerpo.Replace("{{ID}}", id)
                    SL.Datos.ReemplazarCamposEntreTexto(para, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                    SL.Datos.ReemplazarCamposEntreTexto(cc, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                    SL.Datos.ReemplazarCamposEntreTexto(cco, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                    SL.Datos.ReemplazarCamposEntreTexto(asunto, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                    SL.Datos.ReemplazarCamposEntreTexto(cuerpo, dr, SL.__DB.TiposConexion.SqlServer, "##", "##", False)
                    para = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(para, 1)
                    cc = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(cc, 1)
                    cco = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(cco, 1)
                    asunto = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(asunto, 1)
                    cuerpo = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(cuerpo, 1)
                    ' With To, CC and BCC all blank after substitution, the batch is logged and
                    ' counted as failed.
                    If para.Trim = "" And cc.Trim = "" And cco.Trim = "" Then
                      fLog.NuevaLinea("No hay destinatario:" & id & "  Cod_Tercero=" & CodTercero)
                    Else
                      Try
                        ' Only a successful send records the current user and the time. The batch
                        ' counts as sent only if that update also succeeds.
                        If _core.Utilidades.EnviarEmail(para, asunto, cuerpo, cc, cco, Archivo, False) Then _
                           enviado = _core.Empresa.MatV.Partidas.Actualizar(idPartida, {"EmailUsuario", "EmailFecha"}, {_core.Identificacion.Usuario.Codigo, Now}, Nothing, "", False, False, True)
                      Catch ex As Exception
                        fLog.NuevaLinea("*** Error enviando email " & Archivo & ":  " & ex.ToString)
                        enviado = False
                      End Try
                    End If
                  Else
                    fLog.NuevaLinea("Error creando archivo: " & Archivo)
                  End If
                End If
                ' Each non-zero id ends up either sent or failed, including batches the user chose
                ' not to resend.
                If enviado Then nEnviados += 1 Else nFallidos += 1
              Next idPartida
            End If
            fLog.NuevaLinea(nEnviados & " documentos enviados")
            If nFallidos > 0 Then fLog.NuevaLinea(nFallidos & " no puedieron ser enviados")
            fLog.ShowDialog()
            fLog.Dispose()
            ' The return value is True once the dialog was accepted, whatever the individual
            ' results. Per-batch outcomes are only shown in the log.
            Return True
            End Using
          Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
          End Try
        End Function


        Public Function DimeEstado(Id As Integer) As String
          Return ValorCampo_s(Id, "Estado")
        End Function

        ''' <summary>
        ''' Genera la PesadaDefinitiva del canal entero a partir de las líneas que no tienen animales (IdElem indica cuál es el elemento al que pertenece)
        ''' </summary>
        Public Function GenerarIdPesadaDefinitiva(IdPartida As Integer, Optional ByRef FLog As SW.FListaMensajes = Nothing) As Integer

          Try
            ' Lines with no IdElem are the ones that do not belong to an animal element. Only
            ' these get a definitive weighing here.
            Dim txt_SQL As String = "SELECT Linea FROM MV_PartidasLin"
            txt_SQL += " WHERE Id=" & IdPartida & " AND IdElem IS NULL"
            Dim dt As DataTable = _DB.DataTable(txt_SQL, Nothing, "Table", False)
            ' Returns 0 both when there are no such lines and when an error occurs, so the caller
            ' cannot tell the two apart.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
            Dim n As Integer = 0
            For Each r As DataRow In dt.Rows
              Dim Fila As Integer = _DB.A_Integer(r(0))
              If Fila > 0 Then
                ' A line counts as done when the line-level generator returns a non-empty string.
                ' The result is the number of lines done, not an Id.
                If Lineas.GenerarIdPesadaDefinitiva(IdPartida, Fila, "", "", "", Nothing, FLog, False) <> "" Then n += 1
              End If
            Next
            Return n
          Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return 0
          End Try
        End Function


        ''' <summary>
        ''' Indica si la partida está liquidada de matanzas
        ''' </summary>
        ''' <param name="RespFechaLiquidacion">String con la fecha de liquidación en formato corto (dd/mm/yyyy)</param>
        Public Function EstaLiquidadaMatanza(Id As Integer, Optional ByRef RespFechaLiquidacion As String = "") As Boolean
          Try
            ' The batch counts as settled for slaughter exactly when FechaLiquidacion holds a
            ' date. The date is returned in the short format of the current culture.
            Dim Fecha As Object = ValorCampo(Id, "FechaLiquidacion")
            If IsDate(Fecha) Then RespFechaLiquidacion = Format(CDate(Fecha), "d") : Return True
            RespFechaLiquidacion = ""
            Return False
          Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            ' An error gives True, the same answer as a settled batch.
            Return True
          End Try
        End Function


        ''' <summary>
        ''' Returns the canal purchase invoice code recorded on the batch. The two functions below
        ''' do the same for hides and by-products.
        ''' </summary>
        Public Function FraC_Canales(id As Integer) As String
          Return DimeValorCampo(id, "FraCCanales")
        End Function
        Public Function FraC_Cueros(id As Integer) As String
          Return DimeValorCampo(id, "FraCCueros")

        End Function
        Public Function FraC_Subproductos(id As Integer) As String
          Return DimeValorCampo(id, "FraCSubproductos")
        End Function

        ''' <summary>
        ''' campos is inserted as written, so it must be a comma-separated list of MV_Partidas
        ''' columns.
        ''' </summary>
        Public Function DimeDataRow(id As Integer, campos As String) As DataRow
          Dim txt_sql As String = "SELECT " & campos & " FROM MV_partidas WHERE Id=" & id.ToString()
          Return _core.dbE.DimeDataRow(txt_sql)
        End Function
        Public Function DimeValorCampo(id As Integer, campo As String) As String
          Dim txt_sql As String = "SELECT " & campo & " FROM MV_partidas WHERE Id=" & id.ToString()
          Return _core.dbE.DimeValorCampo(txt_sql)
        End Function
        Public Function DimeFechaPartida(id As Integer) As Date
          Dim Valor As Object = ValorCampo(id, "Fecha")
          ' A missing or non-date Fecha shows a message and returns the default Date value, so
          ' callers should check for it.
          If IsDate(Valor) Then Return CDate(Valor) Else MsgBox("No existe fecha de la partida " & id) : Return Nothing
        End Function

        ''' <summary>
        ''' Delegates to the shared __GrabarNuevaCabecera with this core. The series defaults to MV,
        ''' the number to 0 and Matadero to an empty string.
        ''' </summary>
        Public Function GrabarNuevaCabecera(Guia As String, Fecha As Date, Explotacion As String, TipoTercero As String, CodTercero As String, CodCentro As String, Observacion As String, Optional serie As String = "MV", Optional numero As Integer = 0, Optional Matadero As String = "") As Integer
          Return __GrabarNuevaCabecera(_core, Guia, Fecha, Explotacion, TipoTercero, CodTercero, CodCentro, Observacion, serie, numero, Matadero)
        End Function
      End Class

    End Class
  End Class
End Class
