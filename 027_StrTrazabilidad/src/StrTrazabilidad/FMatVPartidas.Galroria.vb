' Adds three menu actions to the partidas form: importing partidas from the Galroria SQL Server
' database by pasted crotales, emailing the selected partidas, and generating an Excel for the
' current one. The import works in two passes. The first looks up each pasted crotal in Galroria's
' MV_PartidasLin, checks the hair-mark brand and collects partida Ids. The second runs only if the
' line counts of those partidas add up to the number of crotales, and copies each partida header
' and its lines into the local database through _ST.Core. Messages go to an FListaMensajes log
' shown at the end, and one shared error flag stops later partidas from being written.
Imports StrGARDATRA
Imports System.Linq

Imports StrTrazabilidad.StrT

Namespace StrTrazabilidad
Partial Public Class FMatVPartidas
    Inherits System.Windows.Forms.Form

#Region "ALGUN DIA IMPORATAREMOS GALRORIA"

    ''' <summary>
    ''' Imports Galroria partidas whose crotales are pasted from a spreadsheet, one per line, and
    ''' reports every problem in the message list instead of stopping at the first one.
    ''' </summary>
    Private Sub GalroriaMenuItem_Click(sender As Object, e As EventArgs) Handles GalroriaMenuItem.Click

        Try

            Dim CnxDb As String
            ' The import needs the CnxGalroria configuration parameter; an empty value ends the
            ' action before any connection is opened.
            CnxDb = _ST.Core.ParametroConfiguracion("CnxGalroria")
            If CnxDb = "" Then
                MsgBox("No se ha definido el parámetro CnxGalroria")
                Exit Sub
            End If


            Dim Tipo As String = "Galroria"

            Dim Dato As String = ""
            Dim contador As Integer = 0

            Dim P As New SW.FListaMensajes

            ' Opens a second connection, to Galroria; reads and the final export stamp go through
            ' dbM, while writes go through _ST.Core.dbE and _Sesion.Db.
            Dim dbM As New SW.__DB(SL.__DB.TiposConexion.SQLServer, CnxDb, "Galroria", Nothing, "", "", 45, "")
            If dbM Is Nothing OrElse Not dbM.Conectar Then
                MsgBox("Error conectando con Galroria")
                Exit Sub
            End If


            Dim contadorPartidasAcopiar As New ArrayList

            Dim esMELVAVEL As Boolean = False
            Dim esMercadona As Boolean = False


            ' StrInputBox returns False on cancel, and then nothing runs and no log is shown.
            If SW.Util.StrInputBox("Pegue los CROTALES de la Excel:", Dato, False, False, "", False, True, False, False) Then

                Dim bErrores As Boolean = False
                Dim iError As Integer = 0

                ' Normalising CRLF to LF first makes the Split work for both line endings, so no
                ' crotal keeps a trailing carriage return.
                Dato = Dato.Replace(vbCrLf, vbLf)
                Dim crotales = Dato.Split(vbLf)

                Dim animBuenos As Integer = 0
                Dim animMalos As Integer = 0
                Dim SQL As String = ""
                Dim Error_CartelitoBien As Boolean = False

                For Each crotal In crotales

                    ' A blank line, or one under 9 characters after trimming, counts as bad and is
                    ' skipped.
                    If String.IsNullOrWhiteSpace(crotal) OrElse crotal.Trim.Length < 9 Then

                        animMalos = animMalos + 1
                        ' animMalos counts consecutive bad lines, because a good line resets it.
                        ' More than 10 in a row after at least one good crotal ends the scan. For
                        ' example, trailing empty rows from a spreadsheet stop the loop at the
                        ' 11th, while leading blanks never stop it.
                        If animMalos > 10 AndAlso animBuenos > 0 Then Exit For

                    Else

                        animMalos = 0
                        animBuenos = animBuenos + 1

                        Dim IdOriginal As Integer

                        ' animBuenos is already incremented here, so a crotal not found in
                        ' Galroria still counts as pasted and also raises the error flag.
                        SQL = "SELECT ID,MarcaPELO FROM MV_PartidasLin WHERE CROTAL=" & crotal.SQL_EntreComillas
                        Dim ValoresMatO As Object() = dbM.DimeValorCampos(SQL)
                        If ValoresMatO Is Nothing Then
                            P.NuevaLinea("** ERROR ** Crotal no encontrado en Galroria: " & crotal)
                            Error_CartelitoBien = True

                        Else

                            ' Field 0 is the partida Id that owns the crotal; field 1 is its hair
                            ' mark, upper-cased so the Like patterns match regardless of case.
                            IdOriginal = ValoresMatO(0)
                            Dim marcaPelo = ValoresMatO(1).ToString.ToUpper

                            ' The first accepted line fixes the expected brand, either *MELVAVEL
                            ' or *MERCA. Any other mark ends the scan, because there is no brand
                            ' to compare the later lines with.
                            If animBuenos = 1 Then

                                If marcaPelo Like "*MELVAVEL" Then
                                    esMELVAVEL = True
                                ElseIf marcaPelo Like "*MERCA" Then
                                    esMercadona = True
                                Else
                                    P.NuevaLinea("** ERROR ** Marca de pelo incorrecta: " & marcaPelo & " Crotal: " & crotal)
                                    Error_CartelitoBien = True
                                    Exit For
                                End If

                            Else 'animBuenos > 1

                                ' Later lines whose mark differs from the brand fixed by the first
                                ' line are logged and flagged, but the scan goes on so that every
                                ' mismatch is reported.
                                If esMELVAVEL AndAlso Not marcaPelo Like "*MELVAVEL" Then

                                    P.NuevaLinea("** ERROR ** Marca de pelo incorrecta: " & marcaPelo & " Crotal: " & crotal)
                                    Error_CartelitoBien = True

                                ElseIf esMercadona AndAlso Not marcaPelo Like "*MERCA" Then

                                    P.NuevaLinea("** ERROR ** Marca de pelo incorrecta: " & marcaPelo & " Crotal: " & crotal)
                                    Error_CartelitoBien = True

                                End If

                            End If

                            ' Records the crotal's partida Id for the count check and the export
                            ' loop.
                            ModGlobal._ST.Core.Utilidades.ArrayList_Add_SoloSiNoEsta(contadorPartidasAcopiar, IdOriginal)

                        End If

                    End If

                Next

                ' Nothing is written unless the whole scan was free of errors and found at least
                ' one crotal.
                If Not Error_CartelitoBien AndAlso animBuenos > 0 Then

                    ' Sums the number of Galroria lines of each collected partida. For example,
                    ' partidas with 30 and 12 lines give 42.
                    Dim contador_Teorico As Integer = 0
                    Dim Validacion_Ids As String = "Datos en GALRORIA:"
                    For Each IdOriginal As Integer In contadorPartidasAcopiar
                        SQL = "SELECT COUNT(ID) FROM MV_PartidasLin WHERE ID=" & IdOriginal.ToString
                        Dim Lineas As Integer = dbM.DimeValorCampo(SQL).A_Integer
                        contador_Teorico = contador_Teorico + Lineas
                        Validacion_Ids = Validacion_Ids & vbCrLf & "IdPartida: " & IdOriginal.ToString & "   Nº animales: " & Lineas
                    Next

                    ' The import goes ahead only if the Galroria total equals the number of pasted
                    ' crotales. With the 42 above, 42 pasted crotales proceed, while 41 show the
                    ' comparison and cancel.
                    If contador_Teorico = animBuenos Then

                        ' animBuenos is reused from here on to count the lines actually inserted,
                        ' which are checked against contador_Teorico at the end.
                        animBuenos = 0 'caso raro de animales de varias partidas a la vez...

                        ' Sorting makes partidas get created in ascending order of their Galroria
                        ' Id.
                        contadorPartidasAcopiar.Sort()
                        For Each IdOriginal As Integer In contadorPartidasAcopiar

                            Dim expedidor As String = ""
                            Dim codTercero As String
                            If esMELVAVEL Then
                                codTercero = "21705"
                            ElseIf esMercadona Then
                                codTercero = "21705"
                            Else
                                codTercero = ""
                            End If

                            SQL = "SELECT TOP 1 MarcaPelo FROM MV_PartidasLin WHERE Id=" & IdOriginal
                            Dim MarcaPelo = dbM.DimeValorCampo(SQL)

                            ' Pre-fills the tercero code from the inverse "Terceros"/"PELO"
                            ' equivalence of the partida's hair mark; the user can still change it
                            ' in the following prompt.
                            codTercero = _ST.Core.Conexion.Equivalencias.DimeEquivalenciaInversa("Terceros", "PELO", MarcaPelo, True)

                            Dim MsgTercero As String = "Indique código de tercero:" & vbCrLf & "- Marca pelo Galroria: " & MarcaPelo & "- Para Mercadona: 21705"
                            ' Cancelling here leaves the whole action without showing the log,
                            ' even if earlier partidas were already created.
                            If Not SW.Util.StrInputBox(MsgTercero, codTercero, False, False, "", False, False, False, False) Then
                                MsgBox("Proceso cancelado")
                                Exit Sub
                            End If
                            ' The tercero type is derived from the code the user confirmed.
                            Dim TipoTercero = StrTrazabilidad.StrT.Datos.Terceros.DimeTipoTercero(True, codTercero, "")

                            'Recuperar de Galroria la Partida clave y coger sus datos básicos
                            SQL = "SELECT GUIA,FECHA,EXPLOTACION,EsMaquila,FechaExportacion FROM MV_Partidas WHERE Id=" & IdOriginal.ToString
                            Dim ValoresMat As Object() = dbM.DimeValorCampos(SQL)
                            If ValoresMat Is Nothing Then
                                P.NuevaLinea("** ERROR ** Error recuperando partida de Galroria: " & IdOriginal)
                                Error_CartelitoBien = True

                            Else

                                Dim GUIA As String = ValoresMat(0).ToString
                                Dim FECHA As Date = CDate(ValoresMat(1))
                                Dim EXPLOTACION As String = ValoresMat(2).ToString
                                ' Math.Abs keeps the maquila value non-negative, so a -1 read for
                                ' a true flag is stored as 1.
                                Dim OpMaquila As Integer = Math.Abs(_ST.Core.dbE.A_Integer(ValoresMat(3)))
                                Dim FechaExportadoGalroria As Object = ValoresMat(4)

                                ' A date in FechaExportacion means an earlier run already imported
                                ' this partida; the export loop stops so the partida is not
                                ' duplicated.
                                If IsDate(FechaExportadoGalroria) Then
                                    P.NuevaLinea("*** ERROR *** La partida de Galroria " & IdOriginal & " ya fue exportada el " & Format(CDate(ValoresMat(4)), "d"))
                                    Error_CartelitoBien = True
                                    Exit For
                                End If

                                ' The error flag is shared across partidas, so after any failure
                                ' the remaining partidas in the loop are not created.
                                If Not Error_CartelitoBien Then

                                    Dim LineaDestinoOp = 0
                                    ' Creates the local header with Galroria's guide, date and
                                    ' holding, using "MP" and the source name "Galroria".
                                    Dim IdDestino As Integer = CalriRia.__Core.__Empresa.__MatV.__Partidas.__GrabarNuevaCabecera(_ST.Core, GUIA, FECHA, EXPLOTACION, TipoTercero, codTercero, expedidor, "", "MP", 0, Tipo)

                                    If IdDestino Then

                                        P.NuevaLinea("· Generada la partida " & IdDestino & "  (Id original: " & IdOriginal & ")")

                                        ' Copies the maquila flag and stores the Galroria Id in
                                        ' IdMatOrigen, linking the new partida back to its source.
                                        SQL = "UPDATE MV_PARTIDAS SET EsMAQUILA=" & OpMaquila.ToString & ",IdMatOrigen=" & IdOriginal & " WHERE ID=" & IdDestino.ToString
                                        _ST.Core.dbE.EjecutarSql(SQL, False)

                                        LineaDestinoOp = 1
                                        contador = contador + 1

                                        'ahora los animales (MV_PartidasLin)
                                        SQL = "SELECT * FROM MV_PartidasLin WHERE ID=" & IdOriginal.ToString & "ORDER BY Linea"
                                        ' Reads all Galroria lines of the partida so that each row
                                        ' can be reused as the insert record.
                                        Dim dt As DataTable = dbM.DataTable(SQL, Nothing, "Table", False)
                                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                                            P.NuevaLinea("** ERROR ** No hay animales en la partida de Galroria: " & IdOriginal)
                                            Error_CartelitoBien = True

                                        Else

                                            For Each DrOrigen As DataRow In dt.Rows

                                                ' Each source row is repointed to the new partida Id
                                                ' but keeps its Linea number, so line numbering is
                                                ' preserved.
                                                DrOrigen("Id") = IdDestino
                                                LineaDestinoOp = DrOrigen("Linea")

                                                Dim ArticuloNormalGalroria As String = ""
                                                Dim MarcaPeloLinea As String = DrOrigen("MarcaPelo").ToString.ToUpper

                                                ' The article code is chosen from the line's
                                                ' hair-mark suffix, and any unrecognised mark falls
                                                ' to the same code as *GECM.
                                                If MarcaPeloLinea Like "*MMERCA" Then
                                                    ArticuloNormalGalroria = "M10271"

                                                ElseIf MarcaPeloLinea Like "*GECM" Then
                                                    ArticuloNormalGalroria = "M10288"

                                                ElseIf MarcaPeloLinea Like "*MELVAVEL" Then
                                                    ArticuloNormalGalroria = "M10271"

                                                Else
                                                    ArticuloNormalGalroria = "M10288"
                                                End If

                                                DrOrigen("CodArticulo") = ArticuloNormalGalroria

                                                ' Maps Galroria's tercero code to the local one
                                                ' through TB_TERCEROS.REMOTO_TERCERO; when no match
                                                ' is found, the Galroria code is kept unchanged.
                                                Dim Remoto As String = DrOrigen("CodTerceroUltimaExpl").ToString 'Galroria
                                                SQL = "SELECT COD_TERCERO FROM TB_TERCEROS WHERE REMOTO_TERCERO=" & Remoto.SQL_EntreComillas
                                                Dim NuevoCodiigo As String = _ST.Core.dbE.DimeValorCampo(SQL)
                                                If NuevoCodiigo <> "" Then
                                                    DrOrigen("CodTerceroUltimaExpl") = NuevoCodiigo
                                                End If

                                                ' Each successful insert adds to animBuenos, which
                                                ' feeds the final count check.
                                                If NuevoRegistro("MV_PartidasLin", DrOrigen) Then

                                                    animBuenos = animBuenos + 1

                                                    If bErrores Then
                                                        Dim totNo As String = ""
                                                        Dim totOp As String = ""
                                                        _ST.Core.Empresa.MatV.Partidas.Lineas.GenerarIdPesadaDefinitiva(IdDestino, LineaDestinoOp, totNo, totOp, "", Nothing, Nothing, False)
                                                    End If

                                                    ' The line-level maquila flag is set after the
                                                    ' insert, only for partidas whose header was flagged
                                                    ' as maquila.
                                                    If OpMaquila Then
                                                        _Sesion.Db.EjecutarSql("UPDATE MV_PartidasLin SET EsMaquila=1 WHERE ID=" & IdDestino.ToString & " AND LINEA=" & LineaDestinoOp.ToString, False)
                                                    End If

                                                Else
                                                    P.NuevaLinea("** ERROR ** Error grabando la línea " & LineaDestinoOp & " de la partida de Galroria: " & IdOriginal)
                                                    Error_CartelitoBien = True
                                                End If

                                            Next

                                            ' After all lines are inserted, the purchase article
                                            ' of every line of the new partida is set to its
                                            ' article code in one update.
                                            SQL = "update mv_partidaslin set codArtCompra=codarticulo WHERE ID=" & IdDestino
                                            _Sesion.Db.EjecutarSql(SQL, False)

                                            ' The source partida is stamped as exported only if no
                                            ' error has happened so far in this run, so a failed
                                            ' import can be run again.
                                            If Not Error_CartelitoBien Then
                                                SQL = "update mv_partidas set FechaExportacion=GETDATE() WHERE ID=" & IdOriginal
                                                dbM.EjecutarSql(SQL, False)
                                            End If

                                        End If

                                    Else
                                        P.NuevaLinea("** ERROR ** Error grabando en MELVAVEL la partida de Galroria: " & IdOriginal)
                                        Error_CartelitoBien = True
                                    End If

                                End If

                            End If

                        Next

                        ' Success needs the inserted-line count to equal the validated Galroria
                        ' total. A partida skipped after an error makes the counts differ and is
                        ' reported here.
                        If animBuenos = contador_Teorico Then
                            P.NuevaLinea("¡Proceso finalizado correctamente!")
                        Else
                            Error_CartelitoBien = True
                            P.NuevaLinea("** ERROR ** Animales registrados " & animBuenos & " previstos: " & contador_Teorico)
                        End If

                    Else

                        ' Shows both totals so the user can see which side does not match.
                        Validacion_Ids = Validacion_Ids & vbCrLf & vbCrLf & "TOTAL EN GALRORIA: " & contador_Teorico & " animales"
                        Validacion_Ids = Validacion_Ids & vbCrLf & vbCrLf & "TOTAL EN LA EXCEL: " & animBuenos & " animales"

                        Validacion_Ids = Validacion_Ids & vbCrLf & vbCrLf & " *** ALGO NO CUADRA    ***"
                        Validacion_Ids = Validacion_Ids & vbCrLf & vbCrLf & " *** PROCESO CANCELADO ***"

                        P.NuevaLinea(Validacion_Ids)

                    End If

                End If

                ' The summary and log are shown whenever the paste was accepted, whether or not
                ' anything was written.
                P.NuevaLinea("")
                P.NuevaLinea(contador.ToString & " GRABADAS")
                P.ShowDialog()
                P.Dispose()
            End If

            ' Ends the method before the handler, so only exceptions reach MostrarError.
            Exit Sub


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Sends by email the partidas selected in the grid. When nothing is selected, nothing is sent.
    ''' </summary>
    Private Sub EnviarPorEmailMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarPorEmailMenuItem.Click

        Try

            Dim Ids = StrT.Datos.Grid.Seleccion(_StrGrid)
            If Not Ids Is Nothing Then

                ' Builds an Integer array of the same length as the selection, converting each
                ' selected Id with A_Integer.
                Dim arIds(Ids.GetUpperBound(0)) As Integer
                For i As Integer = 0 To arIds.GetUpperBound(0)
                    arIds(i) = Ids(i).A_Integer
                Next

                _ST.Core.Empresa.MatV.Partidas.EnviarPorEmail(arIds)
            End If

            Exit Sub

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

#Region "Excelerator"
    ''' <summary>
    ''' Generates an Excel for the partida in the grid's current row, using a template the user
    ''' picks.
    ''' </summary>
    Private Sub GenerarExcelMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarExcelMenuItem.Click
        Try
            ' ===== Excelerator =====
            Dim Id = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            ' The action runs only when the current row gives a non-empty numeric Id.
            If Id <> "" AndAlso IsNumeric(Id) Then
                Dim NombreExc = _ST.Core.Empresa.MatV.Partidas.WinPantallaSeleccionarExcelerator()
                ' An empty template name means the selection screen was cancelled.
                If NombreExc = "" Then
                    SW.Util.DarMensaje("Cancelado")
                    Exit Sub
                End If

                _ST.Core.Empresa.MatV.Partidas.GenerarExcel(Id, NombreExc, "", True, False, "")

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

End Class
End Namespace
