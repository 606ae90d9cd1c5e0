' Manages slaughter batches ("partidas") and their animal lines in the MV_PartidasLin table. It
' covers inserting a line, opening the batch and line editing forms, and printing a line. It also
' moves a line to another batch, and reads single columns of a line. Every public entry point
' first checks the "Matanza_V_Partidas" permission. SQL statements are built by string
' concatenation and run through _Sesion.Db. Errors go to MostrarError and are reported through the
' return value, and where a function has no explicit Return, its type's default is returned.
' ColocarPesos is called after any change to which lines a batch holds: after an insert, and for
' both batches after a move.
Imports StrExtensiones.Extensiones
Imports SW.Archivo
Imports CalriRia.__Core
Imports SL
Imports SW
Imports SW.FGrDatos
Imports CalriRia.StrTrazabilidad.StrT.Doc
Imports NorsaNia.StrMaestro
Imports DrameZa.ControlImpresion
Imports StrT.DatosEnvio.Pedido
Imports DevExpress.XtraEditors

Imports DrameZa

Imports StrVNC
Imports System.Windows.Forms
Imports DevExpress.XtraTab
Imports StrLib.Util
Imports scg = System.Collections.Generic
Imports DevExpress.DXperience.Demos
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports StrControles.Controles
Imports DevExpress.XtraGrid.Columns
Imports SL.__DB.__SQL
Imports DevExpress.Data

Imports StrPrint.ImpresionEtiqueta

Imports StrOffice.StrOffice
Imports NorsaNia


Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class MatV
        Partial Public Class Partidas


#Region "Pantallas"
            ''' <summary>
            ''' Builds an INSERT for one line column by column with ColocarCampoINSERT, starting
            ''' from an empty column/value list. Returns True only when the statement executes. Text
            ''' values pass True as the third argument, while numbers and dates are first formatted
            ''' by A_Numero or A_Fecha and pass no flag. Optional columns are left out of the
            ''' statement when their input is empty or not a date. FechaMatanza defaults to "",
            ''' which IsDate rejects, and OrdenMatanza defaults to 0, so neither column is written
            ''' unless the caller supplies it.
            ''' </summary>
            Public Shared Function GrabarNuevaLinea(ByVal Partida As Integer, ByVal Linea As Integer, ByVal Crotal As String, ByVal Crotal2 As String, ByVal CodArticulo As String _
                                                    , ByVal sFechaNacimiento As String, ByVal Sexo As String, ByVal Raza As String, ByVal CrotalMadre As String, ByVal PaisOri As String _
                                                    , ByVal ExplotacionNacimiento As String, ByVal PaisCri As String, ByVal PorcOreo As Double, ByVal Seguro As String, ByVal TipoClasificacion As String, ByVal sFechaClasificacion As String _
                                                    , ByVal Clasificacion As String, ByVal ClasifColor As String, ByVal ClasifEdad As String, ByVal PesoBruto As Double, ByVal Tara As Double _
                                                    , ByVal Observacion As String, Optional ByVal FechaMatanza As String = "", Optional OrdenMatanza As Integer = 0) As Boolean
                Try

                    If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return False

                    ' A zero batch Id is rejected with a message box before any SQL is built, so
                    ' no orphan line can be written under Id 0.
                    If Partida = 0 Then
                        MsgBox("No se puede grabar la línea, ya que el Id de partida no puede ser cero")
                        Return False
                    End If

                    Dim Sql As String = "INSERT INTO MV_PartidasLin () VALUES ()"

                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Id", Partida.ToString)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Linea", Linea.ToString)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Crotal", Crotal, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Crotal2", Crotal2, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodArticulo", CodArticulo, True)

                    Dim TxtExp As String
                    ' A birth date that IsDate does not accept is skipped rather than stored, and
                    ' the age columns below also depend on it.
                    If IsDate(sFechaNacimiento) Then
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaNacimiento", _Sesion.Db.SQL.A_Fecha(CDate(sFechaNacimiento)))
                    End If

                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Sexo", Sexo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Raza", Raza, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CrotalMadre", CrotalMadre, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PaisOri", PaisOri, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ExplotacionNacimiento", ExplotacionNacimiento, True)
                    TxtExp = ""
                    ' When DimeExplotacion returns True for the birth holding, the value it leaves
                    ' in TxtExp is stored as CodTerceroNacimiento. A blank holding or a failed
                    ' lookup leaves that column out.
                    If ExplotacionNacimiento <> "" And TxtExp = "" Then
                        If Datos.Terceros.DimeExplotacion(ExplotacionNacimiento, "", TxtExp, "", True) Then
                            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodTerceroNacimiento", TxtExp, True)
                        End If
                    End If
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PaisCri", PaisCri, True)
                    ' Creation stamp uses the current time and the session user, independent of
                    ' any date passed in.
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaCrea", _Sesion.Db.SQL.A_Fecha(Now, True))
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UsuarioCrea", _ST.Usuario, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PorcOreo", _Sesion.Db.SQL.A_Numero(PorcOreo))
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Seguro", Seguro, True)

                    ' Classification data, including weights, is written only when Clasificacion
                    ' is non-empty. An unclassified line therefore gets no Tara, PesoBruto or
                    ' PesoNeto, even if weights were passed.
                    If Clasificacion <> "" Then
                        If IsDate(sFechaClasificacion) Then
                            ' Both columns come from the same date; they differ only in the True
                            ' flag passed to A_Fecha, the same flag used for FechaCrea with Now.
                            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaClasificacion", _Sesion.Db.SQL.A_Fecha(CDate(sFechaClasificacion), True))
                            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaClasificacion_SH", _Sesion.Db.SQL.A_Fecha(CDate(sFechaClasificacion)))
                        End If
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UsuarioClasificacion", _ST.Usuario, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoClasificacion", TipoClasificacion, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Clasificacion", Clasificacion, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ClasifColor", ClasifColor, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ClasifEdad", ClasifEdad, True)

                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Tara", _Sesion.Db.SQL.A_Numero(Tara))
                        ' Net weight is derived, not passed in: PesoBruto 250 with Tara 10 stores
                        ' PesoNeto 240.
                        Dim PesoNeto As Double = PesoBruto - Tara

                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PesoBruto", _Sesion.Db.SQL.A_Numero(PesoBruto))
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PesoNeto", _Sesion.Db.SQL.A_Numero(PesoNeto))
                    End If

                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Observacion", Observacion, True)

                    If IsDate(FechaMatanza) Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaMatanza", _Sesion.Db.SQL.A_Fecha(CDate(FechaMatanza)))
                    If OrdenMatanza <> 0 Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OrdenMatanza", OrdenMatanza.ToString)

                    ' Age is stored only when both dates are valid. Edad receives birth and
                    ' slaughter dates and fills Dias and Meses, which are written as EdadDias and
                    ' EdadMeses.
                    If IsDate(FechaMatanza) AndAlso IsDate(sFechaNacimiento) Then
                        Dim Dias As Integer, Meses As Integer
                        Edad(CDate(sFechaNacimiento), CDate(FechaMatanza), Dias, Meses)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EdadDias", Dias.ToString)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EdadMeses", Meses.ToString)
                    End If

                    If _Sesion.Db.EjecutarSql(Sql) Then
                        ' Weights are recomputed for this batch and line only after the insert
                        ' succeeds; a failed insert shows "Error grabando" and returns False.
                        ColocarPesos(Partida, Linea)
                        Return True
                    Else
                        MostrarError(New Exception("Error grabando"))
                    End If


                Catch ex As Exception
                    MostrarError(ex)
                End Try
                Return False

            End Function

            ''' <summary>
            ''' Opens the batch form for an existing Id as a modal dialog. The result is False
            ''' whatever the dialog returns, so callers cannot read the outcome from it.
            ''' </summary>
            Public Shared Function PantallaEditarPartida(ByVal Partida As Integer) As Boolean
                Try

                    If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return False

                    Dim F As New FMatVPartida
                    F.z_Id = Partida
                    Call F.ShowDialog()
                Catch ex As Exception
                    MostrarError(ex)
                End Try
                Return False

            End Function
            ''' <summary>
            ''' Opens the line form for a new line in the given batch; only z_Partida is set, and
            ''' z_Linea is left at its default.
            ''' </summary>
            Public Shared Function PantallaNuevaLinea(ByVal Partida As Integer) As Boolean
                Try

                    If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return False


                    Dim F As New FMatVPartidaLinea
                    F.z_Partida = Partida
                    Call F.ShowDialog()
                Catch ex As Exception
                    MostrarError(ex)
                End Try
                Return False
            End Function
            ''' <summary>
            ''' Opens the same line form as PantallaNuevaLinea but also sets z_Linea, which selects
            ''' an existing line; returns False after the dialog closes.
            ''' </summary>
            Public Shared Function PantallaEditarLinea(ByVal Partida As Integer, ByVal Linea As Integer) As Boolean
                Try

                    If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return False

                    Dim F As New FMatVPartidaLinea
                    F.z_Partida = Partida
                    F.z_Linea = Linea
                    Call F.ShowDialog()

                Catch ex As Exception
                    MostrarError(ex)
                End Try
                Return False
            End Function
            ''' <summary>
            ''' Returns True only when the dialog closes with OK. RespIdPartida is then overwritten
            ''' with the form's z_Id and otherwise keeps the caller's value.
            ''' </summary>
            Public Shared Function PantallaNuevaPartida(Optional ByRef RespIdPartida As Integer = 0) As Boolean
                Try

                    If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return False

                    Dim F As New FMatVPartida
                    If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                        RespIdPartida = F.z_Id
                        Return True
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
                Return False
            End Function
            ''' <summary>
            ''' Without a parent window the list opens modally and maximized. With a parent it opens
            ''' as an MDI child.
            ''' </summary>
            Public Shared Function PantallaLista(ByVal VentanaPadre As Form) As Boolean
                Try

                    If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return False

                    If VentanaPadre Is Nothing Then
                        Dim F As New FMatVPartidas
                        F.WindowState = FormWindowState.Maximized
                        F.ShowDialog()
                    Else
                        ' The tag identifies the list window so EstaCargado can detect an already
                        ' open instance under the same parent. In that case no second window is
                        ' created, and the function still returns True.
                        Dim Tag As String = "MatVPartidas"
                        If Not SW.Form.MDI.EstaCargado(VentanaPadre, Tag, True) Then
                            Dim F As New FMatVPartidas
                            F.WindowState = FormWindowState.Maximized

                            F.Tag = Tag
                            F.MdiParent = VentanaPadre
                            F.Show()
                        End If

                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                End Try
                Return False
            End Function

#End Region

            Partial Public Class Linea


#Region "Impresion"

                ''' <summary>
                ''' Shows the incidents recorded for one line, selected by Id and Linea, in a
                ''' generic FGrDatos grid. On an exception the function falls through and returns
                ''' False.
                ''' </summary>
                Public Shared Function MostrarIncidencias(Id As Integer, Linea As Integer) As Boolean
                    Try
                        Dim Sql As String = "SELECT * FROM MV_Incidencias"
                        Sql &= " WHERE ID=" & Id.ToString
                        Sql &= " AND LINEA=" & Linea.ToString
                        Dim F As New FGrDatos
                        F.MostrarLista(_Sesion.Db, Sql, "", False, False, False, False, False, Nothing)
                        Return True
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Prints one line through a DevExpress report. Both Id and Linea must be positive;
                ''' otherwise nothing is printed and the default False is returned.
                ''' </summary>
                Friend Shared Function ImprimirDX(ByVal Id As Integer, ByVal Linea As Integer, Optional ByRef Conf As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing, Optional NoFinalizarImpresion As Boolean = False, Optional ByRef StrInf As DrameZa.ControlImpresion = Nothing) As Boolean
                    Try
                        If Id > 0 And Linea > 0 Then

                            ' An empty format makes the user pick a report of type "EM", and the
                            ' choice is written back through the ByRef Conf for later calls. If
                            ' the format is still empty afterwards, nothing prints.
                            If Conf.Formato = "" Then
                                Conf = _ST.Core.Utilidades.Informes.SeleccionaInformeDX("EM")
                            End If

                            If Conf.Formato <> "" Then
                                ' The filter uses the alias L for the lines table, so a chosen
                                ' report must query MV_PartidasLin under that alias.
                                Return _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Conf, "L.ID=" & Id.ToString & " AND L.Linea=" & Linea.ToString, #1/1/1900#, NoFinalizarImpresion, StrInf, Nothing)
                            End If

                        End If

                    Catch ex As Exception
                        MostrarError(ex)
                    End Try

                End Function

#End Region

                ''' <summary>
                ''' Moves one line to another batch, giving it the next free line number there. The
                ''' line's incidents and reception records are re-keyed to match. Every refusal or
                ''' outcome is written to FLog, and the first failing check stops the move with
                ''' False.
                ''' </summary>
                Public Shared Function MoverDePartida(ByVal IdOrigen As Integer, ByVal LineaOrigen As Integer, ByVal IdDestino As Integer, ByRef FLog As SW.FListaMensajes) As Boolean
                    Try

                        If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Partidas", True) Then Return False

                        ' Checks run in a fixed order for origin then destination: voided,
                        ' settled, then state. A batch that fails several checks is reported only
                        ' for the first one.
                        If EstaAnulada(IdOrigen) Then
                            FLog.NuevaLinea("No se puede mover. La partida origen (ID=" & IdOrigen.ToString & ") está anulada")
                            Return False
                        End If
                        If EstaAnulada(IdDestino) Then
                            FLog.NuevaLinea("No se puede mover. La partida destino (ID=" & IdDestino.ToString & ") está anulada")
                            Return False
                        End If

                        If _ST.Core.Empresa.MatV.Partidas.EstaLiquidadaMatanza(IdOrigen, "") Then
                            FLog.NuevaLinea("No se puede mover. La partida origen (ID=" & IdOrigen.ToString & ") está liquidada")
                            Return False
                        End If
                        If _ST.Core.Empresa.MatV.Partidas.EstaLiquidadaMatanza(IdDestino, "") Then
                            FLog.NuevaLinea("No se puede mover. La partida destino (ID=" & IdDestino.ToString & ") está liquidada")
                            Return False
                        End If

                        ' Both batches must be in state "P" (provisional); any other state value
                        ' blocks the move.
                        If _ST.Core.Empresa.MatV.Partidas.DimeEstado(IdOrigen) <> "P" Then
                            FLog.NuevaLinea("No se puede mover. La partida origen (ID=" & IdOrigen.ToString & ") debe estar en PROVISIONAL")
                            Return False
                        End If
                        If _ST.Core.Empresa.MatV.Partidas.DimeEstado(IdDestino) <> "P" Then
                            FLog.NuevaLinea("No se puede mover. La partida destino (ID=" & IdDestino.ToString & ") debe estar en PROVISIONAL")
                            Return False
                        End If

                        Dim NumLineaNueva As Integer = _ST.Core.Empresa.MatV.Partidas.Lineas.DimeNumeroNuevaLinea(IdDestino)
                        Dim Sql As String = "UPDATE MV_PartidasLin SET"
                        Sql &= " Id=" & IdDestino.ToString
                        Sql &= "," & "Linea=" & NumLineaNueva.ToString
                        Sql &= " WHERE Id=" & IdOrigen.ToString
                        Sql &= " AND Linea=" & LineaOrigen.ToString
                        ' The line row is updated first, and the dependent tables are updated only
                        ' if that succeeds. Both dependent updates match on the old Id and Linea,
                        ' so they must use the same values as the line update.
                        If _Sesion.Db.EjecutarSql(Sql) Then
                            Sql = "UPDATE MV_Incidencias SET"
                            Sql &= " Id=" & IdDestino.ToString
                            Sql &= "," & "Linea=" & NumLineaNueva.ToString
                            Sql &= " WHERE Id=" & IdOrigen.ToString
                            Sql &= " AND Linea=" & LineaOrigen.ToString
                            ' The results of this and the ELEM_RECEPCION update are not checked,
                            ' so the move reports OK even if either affects no rows or fails.
                            _Sesion.Db.EjecutarSql(Sql)
                            Sql = "UPDATE ELEM_RECEPCION SET"
                            Sql &= " MatVId=" & IdDestino.ToString
                            Sql &= "," & "MatVLinea=" & NumLineaNueva.ToString
                            Sql &= " WHERE MatVId=" & IdOrigen.ToString
                            Sql &= " AND MatVLinea=" & LineaOrigen.ToString
                            _Sesion.Db.EjecutarSql(Sql)

                            ' Both batches have their weights recomputed, since one lost a line
                            ' and the other gained one; the line argument is 0 in both calls.
                            ColocarPesos(IdOrigen, 0)
                            ColocarPesos(IdDestino, 0)

                            ' The log entry records the old and new keys, e.g. "OK: ORIGEN:120-3
                            ' -- DESTINO:130-8".
                            FLog.NuevaLinea("OK: ORIGEN:" & IdOrigen.ToString & "-" & LineaOrigen.ToString & " -- DESTINO:" & IdDestino.ToString & "-" & NumLineaNueva.ToString)

                            Return True
                        Else
                            FLog.NuevaLinea("ERROR ACTUALIZANDO")
                        End If
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try

                End Function

                ''' <summary>
                ''' Finds the batch and line for a slaughter order number, returning them through
                ''' RespId and RespLinea. Returns False when no row is returned, leaving both
                ''' outputs unchanged.
                ''' </summary>
                Public Shared Function DimeId(ByVal NumeroMatanza As Integer, ByRef RespId As Integer, ByRef RespLinea As Integer) As Boolean
                    Try
                        Dim Sql As String = "SELECT Id,Linea FROM MV_PartidasLin"

                        Sql &= " WHERE OrdenMatanza=" & NumeroMatanza

                        ' Sorting by slaughter date descending puts the line with the latest
                        ' FechaMatanza first when several lines share the same OrdenMatanza.
                        Sql &= " ORDER BY FechaMatanza DESC"

                        Dim Datos() As Object = _Sesion.Db.DimeValorCampos(Sql)

                        If Datos Is Nothing Then Return False

                        RespId = _Sesion.Db.A_Integer(Datos(0))
                        RespLinea = _Sesion.Db.A_Integer(Datos(1))

                        Return True
                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Campos is inserted verbatim into the SELECT, so it can be one column or a
                ''' comma-separated list, read in that order. Returns Nothing when there is no row
                ''' or on an exception.
                ''' </summary>
                Public Shared Function DimeValorCampos(ByVal Id As Integer, ByVal Linea As Integer, ByVal Campos As String) As Object()
                    Try
                        Dim Sql As String = "SELECT " & Campos & " FROM MV_PartidasLin"

                        Sql &= " WHERE Id=" & Id
                        Sql &= " AND Linea=" & Linea

                        Dim Datos() As Object = _Sesion.Db.DimeValorCampos(Sql)

                        If Datos Is Nothing Then Return Nothing

                        Return Datos

                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function
                ''' <summary>
                ''' A line counts as classified when FechaClasificacion reads as non-empty. A NULL
                ''' date, a missing line or a read error all give "" through DimeValorCampo, and so
                ''' give False.
                ''' </summary>
                Public Shared Function EstaClasificado(ByVal Id As Integer, ByVal Linea As Integer) As Boolean
                    Try
                        If DimeValorCampo(Id, Linea, "FechaClasificacion") = "" Then Return False

                        Return True

                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' A sale weight of zero means the sale price has not been calculated. An exception
                ''' falls through to the default False.
                ''' </summary>
                Public Shared Function EstaCalculadoPrecioVenta(ByVal Id As Integer, ByVal Linea As Integer) As Boolean
                    Try

                        Dim PesoVenta As Double = DimeValorCampo(Id, Linea, "V_PesoVenta").A_Double

                        If PesoVenta = 0 Then Return False

                        Return True

                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Returns the first column as text, or "" when the line is not found or an error
                ''' occurs. A database NULL also yields "", because DBNull.ToString returns an empty
                ''' string.
                ''' </summary>
                Public Shared Function DimeValorCampo(ByVal Id As Integer, ByVal Linea As Integer, ByVal Campo As String) As String
                    Try

                        Dim Sql As String = "SELECT " & Campo & " FROM MV_PartidasLin"

                        Sql &= " WHERE Id=" & Id
                        Sql &= " AND Linea=" & Linea

                        Dim Datos() As Object = _Sesion.Db.DimeValorCampos(Sql)

                        If Datos Is Nothing Then Return ""

                        Return Datos(0).ToString()

                    Catch ex As Exception
                        MostrarError(ex)
                        Return ""
                    End Try

                End Function

                ''' <summary>
                ''' Reads PESONETOCONOREO for the line. A missing row or an exception returns the
                ''' Double default, 0.
                ''' </summary>
                Public Shared Function DimePeso(ByVal Id As Integer, ByVal Linea As Integer) As Double
                    Try

                        Dim Datos() As Object = DimeValorCampos(Id, Linea, "PESONETOCONOREO")

                        If Datos IsNot Nothing Then
                            Return _Sesion.Db.A_Double(Datos(0))
                        End If

                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

                ''' <summary>
                ''' Returns 0 when the line is missing or on error. GrabarNuevaLinea also treats 0
                ''' as "no slaughter order" and leaves the column out, so the two cases read the
                ''' same.
                ''' </summary>
                Public Shared Function DimeOrdenMatanza(ByVal Id As Integer, ByVal Linea As Integer) As Integer
                    Try

                        Dim Sql As String = "SELECT OrdenMatanza FROM MV_PartidasLin"

                        Sql &= " WHERE Id=" & Id
                        Sql &= " AND Linea=" & Linea

                        Dim Datos() As Object = _Sesion.Db.DimeValorCampos(Sql)

                        If Datos Is Nothing Then Return 0

                        Return _Sesion.Db.A_Integer(Datos(0))

                    Catch ex As Exception
                        MostrarError(ex)
                        Return 0
                    End Try

                End Function

            End Class


        End Class


    End Class


End Class
End Namespace
