' Checks whether a sales order or delivery note is closed, opens the order, preparation, dispatch
' and edit forms, and deletes a document with all its dependent rows. EstaCerrado is the shared
' gate: it reads the header row, reports existence, cancellation and third-party data through
' ByRef arguments, and returns True only when a closing date is set. The forms, the permission
' checks and the delete path all branch on that result. Deleting goes BorrarAlbV, then BorrarWin,
' then the base class; Borrar_C calls BorrarRegistros, which removes child rows before the header
' inside one transaction.
Imports System.Data.SqlClient
Imports SW.Win32
Imports StrExtensiones
Imports NorsaNia

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits __Maestro
                ''' <summary>
                ''' Looks up the order header and returns True only when FECHA_CIERRE holds a date.
                ''' When the row is found, codPedido is overwritten with the stored COD_PEDIDO, so
                ''' callers that passed the "#" form get back the real code. When no row is found it
                ''' shows a message, clears codPedido and returns False.
                ''' </summary>
                Public Function EstaCerrado(ByRef codPedido As String, Optional ByRef RespFechaCierre As Date = Nothing, Optional ByRef RespExiste As Boolean = False, Optional ByRef RespEstaAnulado As Boolean = False, Optional ByRef RespCodTercero As String = "", Optional ByRef RespTipoAccion_VD As String = "", Optional ByRef respTipoTercero As String = "", Optional ByRef respCodCentro As String = "") As Boolean
                    Try
                        Dim Fecha As Date, Filtro As String
                        Dim CodigoDi As String
                        Dim Sql As String
                        Dim oValores As Object()

                        ' Only these four outputs are reset here; RespFechaCierre,
                        ' RespTipoAccion_VD and respCodCentro keep the caller's values unless a
                        ' row is found.
                        RespEstaAnulado = False
                        RespExiste = False
                        RespCodTercero = ""
                        respTipoTercero = ""
                        Dim CursorOld As Cursor
                        ' The previous cursor is saved so each normal return can restore it; the
                        ' error path sets the default cursor instead.
                        CursorOld = System.Windows.Forms.Cursor.Current
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                        ' A code with no "#" is matched directly on COD_PEDIDO. A code containing
                        ' "#" is split into a date and a day number, and matched on FECHA_ENTREGA,
                        ' CODIGO_DIA and the current company.
                        If InStr(codPedido, "#") = 0 Then
                            Filtro = "COD_PEDIDO=" & codPedido.SQL_EntreComillas("'")
                        Else
                            CodigoDi = codPedido
                            Filtro = SL.Datos.VCad(CodigoDi, "#")
                            Fecha = DateValue(Filtro)
                            ' Val reads only the leading numeric part of CodigoDi, and CLng makes
                            ' the day code a whole number before it goes into the SQL.
                            Filtro = "FECHA_ENTREGA=" & _DB.SQL.A_Fecha(Fecha, False) & " AND CODIGO_DIA=" & CLng(Val(CodigoDi)).ToString & " AND EMPRESA=" & _core.Sistema.Empresa.Codigo.SQL_EntreComillas("'")

                        End If
                        ' Column order matters, because the results are read by position: 0 code,
                        ' 1 closing date, 2 cancellation date, 3 third party, 4 action type, 5
                        ' third-party type, 6 centre. A NULL TIPO_ACCION comes back as 'V'.
                        Sql = "SELECT COD_PEDIDO,FECHA_CIERRE,FECHA_ANULACION,COD_TERCERO,COALESCE(TIPO_ACCION,'V'),TIPO_TERCERO,COD_CENTRO"
                        Sql = Sql & " FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE " & Filtro

                        oValores = _DB.DimeValorCampos(Sql)
                        If oValores Is Nothing Then
                            RespExiste = False
                            System.Windows.Forms.Cursor.Current = CursorOld
                            SW.Util.DarMensaje("No encontrado " & codPedido)
                            ' Clearing the ByRef code tells the caller that nothing was found.
                            codPedido = ""
                            Return False
                        Else
                            RespExiste = True
                            respCodCentro = oValores(6).ToString
                            respTipoTercero = oValores(5).ToString
                            RespTipoAccion_VD = oValores(4).ToString
                            RespCodTercero = oValores(3).ToString
                            codPedido = oValores(0).ToString
                        End If


                        ' A cancelled order still goes through the closing-date test below, so it
                        ' can be reported as cancelled and also return True if it was closed. The
                        ' cursor is set to default so the message box shows a normal pointer.
                        If IsDate(oValores(2)) Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default()
                            MsgBox("EL PEDIDO ESTA ANULADO")
                            RespEstaAnulado = True
                        End If
                        If IsDate(oValores(1)) Then
                            RespFechaCierre = CDate(oValores(1))
                            Cursor.Current = CursorOld
                            Return True
                        End If
                        System.Windows.Forms.Cursor.Current = CursorOld
                        Return False
                    Catch ex As Exception
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Returns True whenever the order has a third party, whether or not an alarm is
                ''' shown. The message shows only when that third party's ALAR_ALBV_EXPE field is
                ''' non-empty. It holds the client code, the client name and the alarm text on the
                ''' next line.
                ''' </summary>
                Public Function AlarmaInicioExpedicion(ByVal CodPedido As String) As Boolean
                    Try
                        Dim c As String
                        c = _core.Empresa.Docs.AlbV.DimeTercero(CodPedido)
                        If c <> "" Then
                            Dim msgalarma As String
                            msgalarma = _core.Empresa.Terceros.ValorCampo_s(c, "ALAR_ALBV_EXPE", False)
                            If msgalarma <> "" Then
                                Dim msg0 As String = "CLIENTE:" & c & " - " & _core.Empresa.Terceros.DimeNombre(c)
                                msg0 = msg0 & vbCrLf & msgalarma
                                _core.Utilidades.W_Info(msg0, 0)
                            End If
                            Return True
                        End If
                        Return False
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Opens the reader dispatch form modally; returns False only if building or
                ''' showing the form throws.
                ''' </summary>
                Public Function WinPantallaExpedicionLector(Optional lecturaInicial As String = "", Optional iniciarMini As Boolean = False) As Boolean
                    Try
                        Dim Win As New FrmOpLector(_core, lecturaInicial, iniciarMini)
                        Win.ShowDialog()
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function

                Public Function WinPantallaExpedicionCanales(Optional CodPedido As String = "") As Boolean
                    Try
                        ' This canal dispatch form is refused when the process runs as 64-bit, and
                        ' the user is told to start the 32-bit program.
                        If SL.Sistema.es64bits = True Then
                            MsgBox("Opción no disponible en ejecutando STR a 64 bits. Inicie StrTrazabilidad32")
                            Return False
                        End If
                        ' The form is opened with _Cuarteo set to False, in modal mode.
                        Dim win As New FrmOpMercanciaColgada(_core, False, CodPedido)
                        win._Cuarteo = False
                        win.ShowDialog()
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Asks for or confirms the order code through PreguntarCodPedido. It rejects
                ''' closed orders, shows the client alarm, then opens the dispatch-by-id form
                ''' modally with the optional id.
                ''' </summary>
                Public Function WinPantallaExpedicionPorId(Optional ByVal CodPedido As String = "", Optional id As String = "") As Boolean
                    Try
                        If Not _core.Empresa.Docs.AlbV.PreguntarCodPedido(CodPedido, "") Then Return False
                        If CodPedido <> "" Then
                            With _core.Empresa.Docs.AlbV
                                Dim Fecha As Date = Nothing
                                Dim bEstaServido = False
                                Dim bEstaCerrado = False
                                Dim CodTercero As String = ""
                                Dim respTipoTercero As String = ""
                                Dim respCodCentro As String = ""
                                Dim RespTipoAccion As String = ""
                                ' The ByRef arguments are passed by position, so bEstaServido
                                ' receives RespExiste and bEstaCerrado receives RespEstaAnulado.
                                ' Only the return value decides whether the form opens.
                                If .EstaCerrado(CodPedido, Fecha, bEstaServido, bEstaCerrado, CodTercero, RespTipoAccion, respTipoTercero, respCodCentro) Then
                                    MsgBox("El pedido ya está cerrado" & vbCrLf & CodPedido)
                                    Return False
                                End If
                                AlarmaInicioExpedicion(CodPedido)
                            End With
                            Dim Win As New FrmOpExpedicionPorId(_core, CodPedido, id)
                            Win.ShowDialog()
                            Return True
                        Else
                            MsgBox("NO SE HA INDICADO EL PEDIDO")
                            Return False
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' A closed order opens the editor as a delivery note under the ALBV_LISTA
                ''' permission. Any other order, including a code that EstaCerrado did not find,
                ''' opens as an order under PEDV_LISTA.
                ''' </summary>
                Public Function WinPantallaEditarAlbV(ByVal CodPedido As String, Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
                    Try
                        Dim Cerrado As Boolean
                        Cerrado = Me.EstaCerrado(CodPedido)
                        Dim PermisoLista As String
                        If Cerrado Then PermisoLista = "ALBV" Else PermisoLista = "PEDV"
                        If _core.Permisos.TienePermisos(PermisoLista & "_LISTA", True) Then
                            Dim WinEditar As New FAlbVEditar(_core)
                            WinEditar._CodigoPedido = CodPedido
                            If Cerrado Then
                                WinEditar._EsPedido = False
                            Else
                                WinEditar._EsPedido = True
                            End If
                            ' With no parent form the editor is modal. With a parent it becomes a
                            ' non-modal MDI child, and its Tag is built from the parent and the
                            ' permission prefix.
                            If FormPadre Is Nothing Then
                                WinEditar.Tag = PermisoLista
                                WinEditar.ShowDialog()
                            Else
                                WinEditar.Tag = _core.Utilidades.TagFormulario(FormPadre, PermisoLista)
                                WinEditar.MdiParent = FormPadre
                                WinEditar.Show()
                            End If
                            Return True
                        Else
                            Return False
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' When preguntar is True, a closed order needs the administrator key before
                ''' deletion. Without preguntar, no check and no message is shown, and only the base
                ''' result is returned.
                ''' </summary>
                Public Overrides Function BorrarWin(codPedido As String, Optional preguntar As Boolean = True) As Boolean
                    If preguntar Then
                        If _core.Empresa.Docs.AlbV.EstaCerrado(codPedido) Then
                            If _core.ClaveAdministradorOK("El pedido está cerrado y servido. Introduzca el código de administrador para borrarlo:", "") = False Then
                                Return False
                            End If
                        End If
                    End If
                    If MyBase.BorrarWin(codPedido, preguntar) Then
                        If preguntar Then SW.Util.DarMensaje("Doc.borrado")
                        Return True
                    Else
                        If preguntar Then MsgBox("No se pudo borrar " & codPedido, MsgBoxStyle.Critical)
                        Return False
                    End If
                End Function

                ''' <summary>
                ''' Resolves the order code from the unique condition and deletes all its records.
                ''' Success is logged as "ALB VENTA" in addition to the log entry that
                ''' BorrarRegistros writes itself.
                ''' </summary>
                Public Overrides Function Borrar_C(CondicionUnica As String) As Boolean
                    Dim codPedido As String
                    codPedido = DimeCodigo(CondicionUnica)

                    Dim bOK As Boolean
                    bOK = BorrarRegistros(codPedido)
                    If bOK Then
                        _core.Conexion.Log.Registrar("ALB VENTA", codPedido, "BORRAR", _core.Identificacion.Usuario.Codigo, "")
                    End If

                    Dim grabarPTDarSalida As Boolean
                    grabarPTDarSalida = CBool(_core.ParametroConfiguracion("GrabarPTAlDarSalida").A_Integer)
                    Return bOK
                End Function

                ''' <summary>
                ''' Deletes the order's container lines one by one, highest LINEA first. It returns
                ''' True when there are no lines, or when every delete succeeded. For example, with
                ''' 3 lines where 2 deletes succeed and 1 fails, c=2 and notOK=1, so the result is
                ''' False.
                ''' </summary>
                Public Function BorrarEnvases(ByVal codPedido As String) As Boolean
                    Dim Filtro As String
                    Dim Sql As String
                    Dim dt As DataTable
                    Filtro = "COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                    Sql = "SELECT LINEA FROM TB_PED_ENVASES WHERE " & Filtro & " ORDER BY LINEA DESC"
                    dt = _DB.DataTable(Sql, Nothing, "Table", False)
                    ' A failed query (Nothing) is treated the same as an order with no container
                    ' lines.
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
                    Dim c As Integer
                    Dim notOK As Integer
                    For Each row As DataRow In dt.Rows
                        Dim linea As Integer
                        linea = _DB.A_Integer(row(0))
                        Sql = "DELETE FROM TB_PED_ENVASES WHERE " & Filtro & " AND LINEA=" & linea.ToString
                        If _DB.EjecutarSql(Sql, False) Then
                            c = c + 1
                        Else
                            notOK = notOK + 1
                        End If
                    Next
                    If c > 0 AndAlso notOK = 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Function
                ''' <summary>
                ''' Opens the editor in preparation mode for an order that is not closed. The form
                ''' object is created before the check and disposed if the order turns out to be
                ''' closed, which shows its closing date in general date-time format.
                ''' </summary>
                Public Function WinPantallaPreparar(ByVal CodPedido As String, ByRef FormPadre As System.Windows.Forms.Form) As Boolean
                    Dim FechaCierre As Date
                    Try
                        Dim WinEditar As New FAlbVEditar(_core)
                        WinEditar._CodigoPedido = CodPedido
                        If _core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, FechaCierre) Then
                            MsgBox("El pedido " & CodPedido & " fue cerrado el " & Format(FechaCierre, "G"), MsgBoxStyle.Exclamation)
                            WinEditar.Dispose()
                            Return False
                        End If
                        Dim CodTercero As String = DimeTercero(CodPedido)

                        ' Shows the third party's ALAR_ALBV_EXPE alarm through Terceros.Alarma
                        ' before the form opens.
                        _core.Empresa.Terceros.Alarma(CodTercero, "ALAR_ALBV_EXPE")
                        WinEditar._EsPedido = False
                        WinEditar._Preparar = True
                        ' WinPantallaEditarPedido passes Nothing as the parent, so from there the
                        ' form is always modal.
                        If FormPadre Is Nothing Then
                            WinEditar.ShowDialog()
                        Else
                            WinEditar.MdiParent = FormPadre
                            WinEditar.Show()
                        End If
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' yaAbierto is set to False and never changed here, so every pass calls
                ''' WinPantallaPreparar. In the loop, the client alarm is raised twice: once by
                ''' AlarmaInicioExpedicion and again inside WinPantallaPreparar.
                ''' </summary>
                Public Function WinPantallaEditarPedido(ByVal CodPedido As String, Optional Fecha As String = "", Optional BucleVarios As Boolean = False) As Boolean
                    Try
                        Dim yaAbierto As Boolean

                        yaAbierto = False

                        ' Keeps asking for order codes while PreguntarCodPedido returns True, and
                        ' prepares each order in turn.
                        If BucleVarios Then
                            Do While _core.Empresa.Docs.AlbV.PreguntarCodPedido(CodPedido, Fecha)
                                AlarmaInicioExpedicion(CodPedido)
                                ' Si está abierto, se entiende que ya existe otra copia y ahora solo queremos refrescarlo
                                If yaAbierto Then
                                Else
                                    WinPantallaPreparar(CodPedido, Nothing)
                                End If
                                ' The code is cleared so the next pass starts with no order
                                ' preselected.
                                CodPedido = ""
                            Loop
                        Else
                            ' Si está abierto, se entiende que ya existe otra copia y ahora solo queremos refrescarlo
                            If yaAbierto Then
                            Else
                                WinPantallaPreparar(CodPedido, Nothing)
                            End If
                        End If
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Deletes an order and its dependent rows inside one transaction: commit on
                ''' success, rollback on any failure. The document type ("AlbV" if closed, otherwise
                ''' "PedV") chooses the event set and the log label.
                ''' </summary>
                Private Function BorrarRegistros(ByVal codPedido As String) As Boolean
                    Dim bOK As Boolean = False
                    Dim DocTipo As String = ""
                    Try
                        Dim wherePedido As String
                        With _core.Empresa.Docs

                            ' The closed state is read before anything is deleted, because it
                            ' decides which event and log names are used.
                            If .AlbV.EstaCerrado(codPedido) Then
                                DocTipo = "AlbV"
                            Else
                                DocTipo = "PedV"

                            End If

                            ' The header row is read before deletion only when a handler needs it,
                            ' since after the header delete it can no longer be read.
                            Dim oRowAlbV As DataRow = Nothing
                            If _core.Conexion.Eventos_P.ExistenEventos("Doc_" & DocTipo, "Borrar") Then
                                oRowAlbV = .AlbV.DataRow(codPedido)
                            End If

                            ' BorrarAntes handlers run before the transaction starts, so anything
                            ' they write is not rolled back by a later failure.
                            If _core.Conexion.Eventos_P.ExistenEventos("Doc_" & DocTipo, "BorrarAntes") Then
                                If oRowAlbV Is Nothing Then oRowAlbV = .AlbV.DataRow(codPedido)
                                _core.Conexion.Eventos_P.EjecutarEvento("Doc_" & DocTipo, "BorrarAntes", oRowAlbV)
                            End If

                            wherePedido = " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)

                            ' From here on, any early Return or exception reaches Finally with bOK
                            ' still False, which rolls back every delete made so far.
                            _DB.Transaccion("B")

                            Dim origen As String
                            origen = ValorCampo_s(codPedido, "Origen", False)
                            ' Only orders whose Origen is "MQ_V" have maquila lot marks to undo. A
                            ' No to its question, or a mark not undone, keeps the order.
                            If origen = "MQ_V" Then
                                If Not _core.Empresa.MatV.Partidas.QuitarMarcaPartidasMaquila(codPedido, False) Then Return False
                            End If
                            ' Stock balance movements of type AV for this order are removed before
                            ' its rows go.
                            _core.Empresa.Almacen.PorSaldos.EliminarMovimientos(__Almacen.__PorSaldos.TiposMov.AV, codPedido)

                            ' The Borrar handler runs inside the transaction, after the movements
                            ' are removed but before any rows are deleted.
                            If oRowAlbV IsNot Nothing Then
                                _core.Conexion.Eventos_P.EjecutarEvento("Doc_" & DocTipo, "Borrar", oRowAlbV)
                            End If
                            ' The results of these child deletes are not checked; only the header
                            ' delete below sets bOK.
                            _DB.EjecutarSql("DELETE FROM " & .TablaAlbVRes & wherePedido, False)

                            _DB.EjecutarSql("DELETE FROM TB_INCIDENCIAS" & wherePedido, False)
                            Lineas.BorrarLineas(codPedido)

                            BorrarEnvases(codPedido)

                            ' The header goes last, so it is deleted only after its child rows,
                            ' and its success alone marks the whole delete as done.
                            If _DB.EjecutarSql("DELETE FROM " & .TablaAlbVCab & wherePedido, False) Then
                                _core.Conexion.Log.Registrar(DocTipo, codPedido, "Borrar", _core.Identificacion.Usuario.Codigo, "")

                                bOK = True
                            End If
                        End With
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    Finally
                        ' BorrarDespues runs only after commit, and gets Nothing because the row
                        ' no longer exists.
                        If bOK Then
                            _DB.Transaccion("C")
                            If _core.Conexion.Eventos_P.ExistenEventos("Doc_" & DocTipo, "BorrarDespues") Then
                                _core.Conexion.Eventos_P.EjecutarEvento("Doc_" & DocTipo, "BorrarDespues", Nothing)
                            End If
                        Else
                            _DB.Transaccion("R")
                        End If
                    End Try
                    Return bOK
                End Function
                ''' <summary>
                ''' Checks the delete permission, optionally shows the code in a label while
                ''' deleting, then calls BorrarWin. NoConfirmar is inverted into its preguntar
                ''' argument.
                ''' </summary>
                Public Function BorrarAlbV(CodPedido As String, Optional NoConfirmar As Boolean = False, Optional LInfo As Windows.Forms.Label = Nothing, Optional PermisoInterno As String = "") As Boolean
                    Try
                        Dim TienePermisos As Boolean
                        ' When PermisoInterno equals this literal, the permission check is
                        ' skipped.
                        If PermisoInterno = "5tr" Then
                            TienePermisos = True
                        ElseIf _core.Empresa.Docs.AlbV.EstaCerrado(CodPedido) Then
                            TienePermisos = _core.Permisos.TienePermisos(_core.Conexion.Identificacion.Perfil, "ALBV_BORRAR", True)
                        Else
                            TienePermisos = _core.Permisos.TienePermisos(_core.Conexion.Identificacion.Perfil, "PEDV_BORRAR", True)
                        End If
                        If Not TienePermisos Then
                            Return False
                        End If
                        ' The label's previous text is saved and put back after the delete,
                        ' whatever the result.
                        Dim LInfoOld As String = ""
                        If Not LInfo Is Nothing Then
                            LInfoOld = LInfo.Text
                            LInfo.Text = CodPedido
                            LInfo.Refresh()
                        End If
                        Dim Retorno = BorrarWin(CodPedido, Not NoConfirmar)
                        If Not LInfo Is Nothing Then
                            LInfo.Text = LInfoOld
                        End If
                        Return Retorno
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
            End Class


        End Class
    End Class
End Class
