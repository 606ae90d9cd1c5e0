' Prints delivery notes (albaranes) and runs the checks and follow-up steps around printing.
' ImprimirAlbaran and ComprImprimir both end in ImprimirAlbaranDX. That method recalculates the
' note, compares packing kilos with the note's kilos, resolves the print format and printer from
' configuration and customer data, and checks prices through ComprobarPrecios before handing a
' filter to the report engine. Small readers (DimeSerieNumero, DimeTipoAccion, EsIvaIncluido,
' NumeroLineas, NumeroLineasNoServidas) each read one header or line query.
' CrearPedidoConLasCantidadesNoServidas clones a partly served note into a new one that holds the
' pending quantities. Most behaviour is switched by ParametroConfiguracion values read on each
' call.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports SW.FEntradaDatos
Imports SW.Util
Imports StrExtensiones.Extensiones
Imports SL.DB
Imports SL.DBUtil
Imports DrameZa.ControlImpresion
Imports NorsaNia
Imports StrControles
Imports DevExpress.XtraEditors.Controls
Imports StrConfig

Partial Public Class __Core
    Partial Public Class __Empresa

        Partial Public Class __Docs


            Partial Public Class __AlbV
                Inherits __Maestro

                ''' <summary>
                ''' Prints one note and returns True only when the report engine reports success.
                ''' Every early exit (user refusal, missing format, empty code, exception) returns
                ''' False. NoDarMensajes suppresses the prompts and error boxes in the price and
                ''' format checks, so unattended callers can print.
                ''' </summary>
                Public Function ImprimirAlbaranDX(CPedido As String, Conf As ConfiguracionImpresion,
                        Optional GestorImpresion As Boolean = False, Optional ByVal HayDatosForzados As Boolean = False,
                        Optional ByVal NoDarMensajes As Boolean = False) As Boolean
                    ' -----------------------------------------------------------------------------------------
                    'Devuelve: si ha ido bien la impresion
                    ' -----------------------------------------------------------------------------------------
                    Try
                        ' TS, TT and TA receive TIPO_TERCERO, COD_TERCERO and COD_CENTRO, in that
                        ' order, for the per-customer format lookup.
                        Dim TS As String = ""
                        Dim TT As String = ""
                        Dim TA As String = ""
                        Dim EsIvaIncluido As Boolean
                        Dim EsMarcado As Boolean
                        Dim TipoCheck As String = ""
                        Dim VistaPreviaForzada As Boolean = False

                        If CPedido <> "" Then

                            ' Recalcula por si acaso:
                            If _core.ParametroConfiguracion("AlbVRecalcAlImprimir").A_Integer Then
                                ' Recalculation runs before the kilo check below, so TOTAL_KGS
                                ' compared there reflects the current lines.
                                _core.Empresa.Docs.AlbV.Calcula(CPedido, , True)
                            End If

                            ' Comprueba que la suma de kilos de packing coincidan:
                            If _core.ParametroConfiguracion("AlbVComprKgPacking").A_Integer Then
                                ' Packing weight is the net sum of PESO_BRUTO minus TARA over
                                ' every packing row of this order.
                                Dim SqlKP As String = "SELECT SUM(PESO_BRUTO-TARA) FROM " & _core.Empresa.TablaPT &
                                        " WHERE COD_PEDIDO=" & CPedido.SQL_EntreComillas
                                Dim RegKP() As Object = _DB.DimeValorCampos(SqlKP)
                                If RegKP IsNot Nothing Then
                                    Dim KgPacking As Double = _DB.A_Double(RegKP(0))

                                    Dim SqlKA As String = "Select TOTAL_KGS FROM " & _core.Empresa.Docs.TablaAlbVCab &
                                            " WHERE COD_PEDIDO=" & CPedido.SQL_EntreComillas
                                    Dim RegKA() As Object = _DB.DimeValorCampos(SqlKA)
                                    If RegKA IsNot Nothing Then
                                        Dim KgAlbaran As Double = _DB.A_Double(RegKA(0))
                                        ' A difference of up to 0.1 kg is tolerated. For example,
                                        ' 1000.05 against 1000 prints silently, while 1000.2
                                        ' against 1000 asks the user.
                                        If Math.Abs(KgAlbaran - KgPacking) > 0.1 Then
                                            If MsgBox("KG Packing: " & Format(KgPacking, _core.FormatoPeso) &
                                                vbCrLf & "Kg albarán: " & Format(KgAlbaran, _core.FormatoPeso) & vbCrLf &
                                                "¿Desea imprimir el albarán?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                                ' Exit Function leaves the default return value
                                                ' False, so refusing here cancels printing.
                                                Exit Function
                                            End If
                                        End If
                                    End If
                                End If
                            End If


                            ' When the caller has not forced data, the buffer setting comes from
                            ' ImprAlbvBuffer and Excel output is switched off, overriding whatever
                            ' the caller put in Conf.
                            If HayDatosForzados Then
                                ' Afina mas, si estan forzados los datos
                                VistaPreviaForzada = Conf.VistaPrevia
                            Else
                                Conf.ImprimirEnBuffer = _core.ParametroConfiguracion("ImprAlbvBuffer").A_Integer
                                Conf.EsExcel = False
                            End If

                            ' The format is resolved only when the caller left it blank, in
                            ' increasing priority. First comes the global AlbVCodImpresion or
                            ' AlbVCodImpresionII, then the customer's FORM_ALBV or FORM_ALBV_II if
                            ' not blank, then AlbVFormatoMarcado, then the FMT_ALBV of the
                            ' header's TIPO_CHECK. Each later non-blank value overwrites the
                            ' earlier one.
                            If Conf.Formato = "" Then
                                ' Si no mandan formato miramos si es tipo II:
                                Dim Sql As String = "SELECT CH_IVA_INCLUIDO,TIPO_TERCERO,COD_TERCERO,COD_CENTRO,TIPO_PEDIDO,TIPO_CHECK FROM " & _core.Empresa.Docs.TablaAlbVCab &
                                        " WHERE COD_PEDIDO=" & CPedido.SQL_EntreComillas
                                ' If the header row is missing, the flags stay False and the codes
                                ' stay empty, so only the non-II global format and the customer
                                ' lookup with empty keys apply.
                                Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                                If Reg IsNot Nothing Then
                                    EsIvaIncluido = _DB.A_Boolean(Reg(0))
                                    TS = Reg(1).ToString
                                    TT = Reg(2).ToString
                                    TA = Reg(3).ToString
                                    ' EsMarcado is taken from the fifth selected column,
                                    ' TIPO_PEDIDO, converted to Boolean.
                                    EsMarcado = _DB.A_Boolean(Reg(4))
                                    TipoCheck = Reg(5).ToString
                                End If

                                If EsIvaIncluido Then
                                    Conf.Formato = _core.ParametroConfiguracion("AlbVCodImpresionII")
                                Else
                                    Conf.Formato = _core.ParametroConfiguracion("AlbVCodImpresion")
                                End If
                                ' Obtiene el formato por cliente:
                                Dim Datos() As Object = _core.Empresa.Centros.DimeDatosTerceroC(TS, TT, TA, , , "FORM_ALBV,FORM_ALBV_II")
                                If Datos IsNot Nothing Then
                                    If EsIvaIncluido Then
                                        If Datos(1).ToString <> "" Then
                                            Conf.Formato = Datos(1).ToString
                                        End If
                                    Else
                                        If Datos(0).ToString <> "" Then
                                            Conf.Formato = Datos(0).ToString
                                        End If

                                    End If
                                End If

                                ' Formatos definidos por checks:
                                If EsMarcado Then
                                    ' Por defecto/retrocompatibilidad:
                                    Dim FM As String = _core.ParametroConfiguracion("AlbVFormatoMarcado")
                                    If FM <> "" Then Conf.Formato = FM
                                    ' Si hay tipo de check:
                                    If TipoCheck <> "" Then
                                        ' A check type with no row or a blank FMT_ALBV leaves the
                                        ' format chosen so far.
                                        Dim F As String = _DB.DimeValorCampo("SELECT FMT_ALBV FROM TB_ALBV_TIPOS_CHECK WHERE TIPO_CHECK=" & _DB.SQL.PonComillas(TipoCheck))
                                        If F <> "" Then
                                            Conf.Formato = F
                                        End If
                                    End If
                                End If
                            End If


                            ' A format still empty here means neither configuration nor customer
                            ' nor check type supplied one.
                            If Conf.Formato <> "" Then
                                Dim Serie As String = ""
                                Dim EsServicio As Boolean
                                DimeSerieNumero(CPedido, Serie)
                                ' The "JI" series skips the price check entirely and always
                                ' prints.
                                If Serie.ToUpper = "JI" Then
                                    EsServicio = True
                                Else
                                    ' Or evaluates both sides, so ComprobarPrecios always runs.
                                    ' Its prompt is suppressed when NoDarMensajes is set, and it
                                    ' returns False without asking when AlbVImprimirAlCerrar is
                                    ' on. That setting still allows printing here.
                                    If ComprobarPrecios(CPedido, NoDarMensajes) Or _core.ParametroConfiguracion("AlbVImprimirAlCerrar").A_Integer Then
                                        EsServicio = True
                                    Else
                                        If Not NoDarMensajes Then
                                            ' With AlbVNoImprimirPrCero set, this branch is empty,
                                            ' so EsServicio stays False and the method returns
                                            ' False without any message.
                                            If _core.ParametroConfiguracion("AlbVNoImprimirPrCero").A_Integer Then

                                            Else
                                                If MsgBox("Hay elementos sin precio. ¿Aun desea imprimirlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                                    EsServicio = True
                                                End If
                                            End If
                                        Else
                                            ' With messages suppressed, lines without price do not
                                            ' block printing.
                                            EsServicio = True ' Imprimimos si estamos en subprocesos (AutoControl...)
                                        End If
                                    End If
                                End If
                                If EsServicio Then
                                    ' A printer named by the caller wins; AlbVImpresora is only a
                                    ' fallback, and a blank one leaves the engine's default.
                                    If Conf.Impresora = "" Then
                                        Dim Impr As String = _core.ParametroConfiguracion("AlbVImpresora")
                                        If Impr <> "" Then Conf.Impresora = Impr
                                    End If

                                    ' AlbVImpAliasTablaCab lets the report use a different table
                                    ' or alias name in its filter. Without it, the real header
                                    ' table name is used.
                                    Dim TablaImpresion As String = _core.ParametroConfiguracion("AlbVImpAliasTablaCab")
                                    If TablaImpresion = "" Then TablaImpresion = _core.Empresa.Docs.TablaAlbVCab

                                    ' The filter has the form Table.COD_PEDIDO='code', so the
                                    ' report must expose the header under that name.
                                    Return _core.Herramientas.StrInformes.ImprimirInformeDX(Conf,
                                        TablaImpresion & ".COD_PEDIDO=" & _DB.SQL.PonComillas(CPedido))
                                End If
                                Return False
                            Else
                                If Not NoDarMensajes Then MsgBox("No se ha definido formato de impresión en la configuración de albaranes")
                                Return False
                            End If

                        Else
                            ' An empty order code shows a prompt and falls through to the final
                            ' Return False.
                            If Not NoDarMensajes Then DarMensaje("Seleccione albarán a imprimir")
                        End If
                    Catch ex As Exception
                        ' Exceptions are swallowed after optionally showing them, and the method
                        ' reports failure.
                        If Not NoDarMensajes Then MostrarError(ex)
                    End Try
                    Return False
                End Function

                ''' <summary>
                ''' Returns True when the order may print with its prices as they stand. Returns
                ''' True when no line lacks a price or when the action type is "D". Otherwise it
                ''' offers to edit the lines and re-checks once.
                ''' </summary>
                Public Function ComprobarPrecios(CodPedido As String, Optional ByVal NoAvisar As Boolean = False) As Boolean
                    Try
                        ' Orders whose TIPO_ACCION resolves to "D" are never price-checked.
                        If DimeTipoAccion(CodPedido) = "D" Then Return True
                        Dim Sql As String = "SELECT L.COD_PEDIDO,L.SIGES_NMLINEA"
                        Sql &= " FROM " & Lineas.Tabla & " L"
                        ' LEFT JOIN keeps lines whose article is missing from ARTICULOS. COALESCE
                        ' then treats them as not packaging, so they still count as unpriced.
                        Sql &= " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                        Sql &= " WHERE L.COD_PEDIDO=" & CodPedido.SQL_EntreComillas
                        ' A line counts as unpriced only when both PRECIO and PRECIO_IVA_INCLUIDO
                        ' are zero or null. A line priced in either column passes.
                        Sql &= " AND (L.PRECIO=0 OR L.PRECIO IS NULL)"
                        Sql &= " AND (L.PRECIO_IVA_INCLUIDO=0 OR L.PRECIO_IVA_INCLUIDO IS NULL)"
                        Sql &= " AND COALESCE(A.EsEnvase,0)=0"

                        Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                        ' No row means no unpriced line, so printing may go ahead.
                        If Reg Is Nothing Then Return True
                        ' The default cursor is shown while the question box is open, and the wait
                        ' cursor is restored afterwards.
                        Cursor.Current = Cursors.Default
                        If NoAvisar Then Return False
                        ' With AlbVImprimirAlCerrar on, the method does not ask and reports
                        ' failure. The caller in ImprimirAlbaranDX prints anyway because of its
                        ' own Or on the same setting.
                        If _core.ParametroConfiguracion("AlbVImprimirAlCerrar").A_Integer Then Return False
                        Cursor.Current = Cursors.WaitCursor

                        ' Only the first unpriced line found is named in the prompt.
                        If MsgBox("Hay elementos sin precio.(Linea " & Reg(1).ToString & ") ¿Edito el pedido " & Reg(0).ToString & "?" &
                                  vbCrLf & "Linea: " & Reg(1).ToString, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Sql = "SELECT COD_PEDIDO,SIGES_NMLINEA AS LINEA,COD_ARTICULO,CONCEPTO,PRECIO FROM " &
                                    _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" &
                                    _DB.SQL.PonComillas(CodPedido) & " ORDER BY Orden,SIGES_NMLINEA"

                            Dim F As New SW.FGrDatos
                            ' The lines are shown for editing. The note is then recalculated so
                            ' totals follow any price changes.
                            F.MostrarLista(_DB, Sql, "Líneas")
                            _core.Empresa.Docs.AlbV.Calcula(CodPedido)
                            ' The recursive call passes NoAvisar True, so it cannot prompt again.
                            ' It returns True if the edits removed every unpriced line and False
                            ' otherwise, which ends the recursion after one level.
                            Return ComprobarPrecios(CodPedido, True)
                        End If
                        ' Declining to edit means the prices stay unchecked, so the result is
                        ' False.
                        Return False

                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Convenience entry that builds a fresh ConfiguracionImpresion. A blank
                ''' formatoForzado lets ImprimirAlbaranDX resolve the format itself.
                ''' </summary>
                Public Function ImprimirAlbaran(CodPedido As String, Optional vistaPrevia As Boolean = False, Optional formatoForzado As String = "") As Boolean
                    ' -----------------------------------------------------------------------------------------
                    'Devuelve: si ha ido bien la impresion
                    ' -----------------------------------------------------------------------------------------
                    If _core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                        Dim Config As New ConfiguracionImpresion
                        Config.VistaPrevia = vistaPrevia
                        Config.Formato = formatoForzado
                        Return ImprimirAlbaranDX(CodPedido, Config)
                    End If
                    Return False
                End Function

                ''' <summary>
                ''' Returns "series-number", for example "A-12" for series A and number 12. Returns
                ''' an empty string when the number is zero, the row is missing or an error occurs.
                ''' The ByRef outputs are filled whenever the row exists, even with number zero.
                ''' </summary>
                Public Function DimeSerieNumero(CodPedido As String, Optional ByRef RespSerie As String = "", Optional ByRef RespNumero As Integer = 0) As String
                    ' ------------------------------------------------------------------------------------------------------------
                    ' Retorna la serie-numero si tiene
                    ' ------------------------------------------------------------------------------------------------------------
                    Try
                        Dim Sql As String = "SELECT SIGES_CDSERIE,SIGES_CDNUMERO FROM " & _core.Empresa.Docs.TablaAlbVCab &
                                " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                        Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                        If Reg IsNot Nothing Then
                            RespSerie = Reg(0).ToString
                            RespNumero = _DB.A_Integer(Reg(1))
                            If RespNumero <> 0 Then
                                Return RespSerie & "-" & RespNumero
                            End If
                        End If
                        Return ""
                    Catch ex As Exception
                        MostrarError(ex)
                        Return ""
                    End Try
                End Function

                ''' <summary>
                ''' Normalises TIPO_ACCION to "V" or "D". Null, blank or any other value becomes
                ''' "V", and a lower-case "d" becomes "D". An empty result means the order row was
                ''' not found or the query failed.
                ''' </summary>
                Public Function DimeTipoAccion(codPedido As String) As String
                    ' ------------------------------------------------------------------------------------------------------------
                    ' Retorna Alquiler/Devolucion
                    ' ------------------------------------------------------------------------------------------------------------
                    Try
                        Dim Sql As String = "SELECT COALESCE(TIPO_ACCION,'V') FROM " & Tabla
                        Sql &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                        Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                        ' Callers comparing with "D" treat a missing order as not "D".
                        If Reg Is Nothing Then Return ""
                        Dim D As String = Reg(0).ToString
                        If D = "" Then D = "V"
                        D = D.ToUpper
                        If D <> "V" AndAlso D <> "D" Then D = "V"
                        Return D
                    Catch ex As Exception
                        MostrarError(ex)
                        Return ""
                    End Try
                End Function

                ''' <summary>
                ''' Decides after saving whether and how to print. The decision depends on whether
                ''' the note is new or modified and on configuration. The result is True when
                ''' printing, queuing or skipping by configuration succeeded.
                ''' </summary>
                Private Function ComprImprimir(CodPedido As String, Optional EsModificacion As Boolean = False) As Boolean
                    'Devuelve: si ha ido
                    Try
                        Dim N As Integer = NumeroLineas(CodPedido)
                        ' A note with no lines returns False without printing.
                        If N = 0 Then Exit Function
                        Dim Preguntar As Boolean
                        Dim Imprimir As Boolean
                        If Not EsModificacion Then
                            ' For new notes, AlbVPreguntaImprimir takes precedence and asks.
                            ' Otherwise AlbVImprimirAlCerrar prints without asking. With both off,
                            ' nothing prints and the result is False.
                            If _core.ParametroConfiguracion("AlbVPreguntaImprimir").A_Integer Then
                                Preguntar = True
                            Else
                                If _core.ParametroConfiguracion("AlbVImprimirAlCerrar").A_Integer Then
                                    Imprimir = True
                                End If
                            End If
                        Else
                            ' AlbVImprimirModific chooses the mode for modified notes: 0 asks, a
                            ' negative value skips printing and reports success, and a positive
                            ' value prints without asking.
                            Dim I As Integer = _core.ParametroConfiguracion("AlbVImprimirModific").A_Integer
                            Select Case I

                                Case 0 ' Preguntar
                                    Preguntar = True

                                Case Is < 0 ' No imprimir
                                    Return True
                                Case Else  ' Imprimir
                                    Preguntar = False
                                    Imprimir = True
                            End Select
                        End If

                        If Preguntar Then
                            If MsgBox("¿Imprimo el albarán correspondiente?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                Imprimir = True
                            End If
                        End If

                        If Imprimir Then

                            ' With AlbVImprimirEnGestor, the job is queued in TB_LISTA_IMPRESION
                            ' for this workstation instead of printed here.
                            If _core.ParametroConfiguracion("AlbVImprimirEnGestor").A_Integer Then
                                Dim CodImpresion As String

                                Dim EsIvaIncluido As Boolean = Me.EsIvaIncluido(CodPedido)
                                If EsIvaIncluido Then
                                    CodImpresion = _core.ParametroConfiguracion("AlbVCodImpresionII")
                                Else
                                    CodImpresion = _core.ParametroConfiguracion("AlbVCodImpresion")
                                End If
                                ' A blank print code for the note's type means nothing can be
                                ' queued, so the result is False and there is no direct-print
                                ' fallback.
                                If CodImpresion <> "" Then
                                    ' Insertar
                                    Dim ID As Integer = 0
                                    ' The next ID is the workstation's highest ID plus one. For
                                    ' example, a last ID of 41 gives 42, and no rows give 1.
                                    Dim Sql As String = "SELECT ID FROM TB_LISTA_IMPRESION WHERE PUESTO=" & _DB.SQL.PonComillas(_core.Puesto) & " ORDER BY ID DESC"
                                    Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                                    If Reg Is Nothing Then
                                        ID = 1
                                    Else
                                        ID = _DB.A_Integer(Reg(0)) + 1
                                    End If
                                    ' Fields are passed as tab-separated name and value pairs.
                                    ' VAR1 carries the order code and VAR3 the fixed marker "AV".
                                    If _DB.NuevoRegistro("TB_LISTA_IMPRESION",
                                                "PUESTO" & vbTab & _DB.SQL.PonComillas(_core.Puesto) &
                                                vbTab & "ID" & vbTab & _DB.SQL.A_Numero(ID) &
                                                vbTab & "COD_IMPRESION" & vbTab & _DB.SQL.PonComillas(CodImpresion) &
                                                vbTab & "VAR1" & vbTab & _DB.SQL.PonComillas(CodPedido) &
                                                vbTab & "VAR3" & vbTab & _DB.SQL.PonComillas("AV")) Then

                                        DarMensaje("IMPRESION OK")
                                        Return True
                                    Else

                                        ' If the queue insert fails, the note is printed directly
                                        ' instead.
                                        Return ImprimirAlbaran(CodPedido)
                                    End If

                                Else
                                    Return False
                                End If

                            Else
                                Return ImprimirAlbaran(CodPedido)
                            End If

                        End If

                        Return False
                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' COUNT over COD_ARTICULO ignores lines whose article is null, so such lines do
                ''' not count. A missing result gives 0.
                ''' </summary>
                Public Function NumeroLineas(CodPedido As String) As Integer
                    Dim Sql As String = "SELECT COUNT(COD_ARTICULO) FROM " & Lineas.Tabla
                    Sql &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                    Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                    If Reg IsNot Nothing Then Return _DB.A_Integer(Reg(0))
                    Return 0
                End Function

                ''' <summary>
                ''' A missing header row is reported as False, the same as a note without the flag.
                ''' </summary>
                Public Function EsIvaIncluido(codPedido As String) As Boolean
                    Try
                        Dim Sql As String = "SELECT CH_IVA_INCLUIDO FROM " & _core.Empresa.Docs.TablaAlbVCab &
                                " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                        Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                        If Reg IsNot Nothing Then Return _DB.A_Boolean(Reg(0))
                        Return False
                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function


                ''' <summary>
                ''' Counts lines where both UD_REAL and KG_REAL equal zero. Lines with nulls there
                ''' do not match the comparison and are not counted.
                ''' </summary>
                Public Function NumeroLineasNoServidas(CodPedido As String) As Integer
                    Dim Sql As String = "SELECT COUNT(COD_ARTICULO) FROM " & Lineas.Tabla
                    Sql &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                    Sql &= " AND UD_REAL=0 AND KG_REAL=0"
                    Dim Reg() As Object = _DB.DimeValorCampos(Sql)
                    If Reg IsNot Nothing Then Return _DB.A_Integer(Reg(0))
                    Return 0
                End Function

                ''' <summary>
                ''' Creates a follow-up note for quantities left unserved. It runs only when
                ''' AlbVCrearPedNoServ is on, and, unless AlbVCrearPedUdNoServ is also on, only when
                ''' some line is completely unserved. It returns True when the close dialog was
                ''' accepted, whether partial or complete.
                ''' </summary>
                Private Function CrearPedidoConLasCantidadesNoServidas(codPedido As String) As Boolean
                    Try
                        ' With the setting off, Exit Function returns the default False.
                        If _core.ParametroConfiguracion("AlbVCrearPedNoServ").A_Boolean Then
                        Else
                            Exit Function
                        End If
                        ' AlbVCrearPedUdNoServ bypasses the unserved-line count, so the dialog
                        ' opens even when every line has some quantity served.
                        If _core.ParametroConfiguracion("AlbVCrearPedUdNoServ").A_Boolean Then
                        Else
                            If Me.NumeroLineasNoServidas(codPedido) > 0 Then
                            Else
                                Exit Function
                            End If
                        End If
                        ' Si llega hasta aqui es que hay alguna linea pendiente

                        Dim Sql = Lineas.SqlLineasPedidoOriginal(codPedido)
                        Using F As XF_DocCerrar = New XF_DocCerrar(_core, Sql)
                            ' Cancel is hidden, leaving the dialog's other result as the only way
                            ' out without OK.
                            F.BCancelar.Visible = False
                            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                                If F.EsCierreParcial Then
                                    ' The new note points to the first note in the chain. A note
                                    ' that is itself a follow-up passes on its own COD_PEDIDO_ORI
                                    ' instead of its code.
                                    Dim Origen As String = Me.ValorCampo_s(codPedido, "COD_PEDIDO_ORI")
                                    If Origen = "" Then Origen = codPedido

                                    Dim FM As SW.FListaMensajes = New SW.FListaMensajes
                                    Dim codPedidoNew As String = ""
                                    ' For 15-character codes starting "00", the new code keeps the
                                    ' last 10 characters and uses the highest existing 5-digit
                                    ' prefix plus one. For example, if the highest match starts
                                    ' "00003", the new code starts "00004" with the same suffix.
                                    If Left(codPedido, 2) = "00" AndAlso codPedido.Length = 15 Then
                                        ' Ver si hay alguno en la cad28 generado
                                        Dim SqlP As String = "SELECT TOP 1 COD_PEDIDO FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE RIGHT(COD_PEDIDO,10)=" & _DB.SQL.PonComillas(codPedido.Substring(5)) &
                                            " ORDER BY COD_PEDIDO DESC"
                                        Dim S As String = _DB.DimeValorCampo(SqlP)
                                        If S <> "" Then
                                            Dim K As Integer = S.Substring(0, 5).A_Integer
                                            ' A prefix that is not a positive number leaves
                                            ' codPedidoNew empty for ClonarAlbV.
                                            If K > 0 Then
                                                K += 1
                                                codPedidoNew = Format(K, "00000") & codPedido.Substring(5)
                                            End If
                                        End If
                                    End If

                                    Dim C = Me.ClonarAlbV(codPedido,, False, FM, ,,, False,,
                                        codPedidoNew)
                                    ' The ORI link is written after cloning, so it overrides
                                    ' whatever the clone carried.
                                    Me.Actualizar(C, { "COD_PEDIDO_ORI"}, { Origen})

                                    ' Pone las cantidades/peso chafadas:
                                    If F.dtLineas IsNot Nothing Then
                                        ' The dialog table is read by position: column 0 is the
                                        ' line number, column 1 the article, and the last two
                                        ' columns are the pending units and kilos.
                                        Dim Cols As Integer = F.dtLineas.Columns.Count

                                        For Each R As DataRow In F.dtLineas.Rows
                                            Dim SIGES_NMLINEA As Integer = A_Integer_O(R(0))
                                            Dim CodArticulo As String = R(1).ToString
                                            Dim Uds As Double = A_Double_O(R(Cols - 2))
                                            Dim Kgs As Double = A_Double_O(R(Cols - 1))
                                            ' Negative pending quantities are clamped to zero
                                            ' before writing.
                                            If Uds < 0 Then Uds = 0
                                            If Kgs < 0 Then Kgs = 0
                                            ' The clone's matching line gets the pending units and
                                            ' kilos, and its initial quantities are reset to zero.
                                            Sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET"
                                            Sql &= " UDS=" & _DB.SQL.A_Numero(Uds)
                                            Sql &= ",PESO=" & _DB.SQL.A_Numero(Kgs)

                                            Sql &= ",UD_INI=0,KG_INI=0"
                                            Sql &= " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(C)
                                            Sql &= " And SIGES_NMLINEA=" & SIGES_NMLINEA.ToString
                                            Sql &= " And COD_ARTICULO=" & _DB.SQL.PonComillas(CodArticulo)
                                            _DB.EjecutarSql(Sql)

                                            ' The original line is then reduced to what was
                                            ' actually served, but only for the measures that have
                                            ' a non-zero pending amount.
                                            Dim SetUd As String = ""
                                            If Uds <> 0 Then
                                                SetUd &= "UDS=UD_REAL"
                                            End If
                                            If Kgs <> 0 Then
                                                If SetUd <> "" Then SetUd &= ","
                                                ' In the same UPDATE, SQL evaluates PESO against the
                                                ' row's values before UDS changes. With
                                                ' KgSonCalculados 1, PESO 100, UD_REAL 3 and UDS 10,
                                                ' PESO becomes 30. Otherwise KG_REAL is used, and
                                                ' NULLIF turns a zero UDS into a null weight.
                                                SetUd &= "PESO=ROUND((CASE KgSonCalculados WHEN 1 THEN PESO*UD_REAL/NULLIF(UDS,0) ELSE KG_REAL END),2)"
                                            End If
                                            If SetUd <> "" Then
                                                Sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET "
                                                Sql &= SetUd
                                                Sql &= " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(codPedido)
                                                Sql &= " And SIGES_NMLINEA=" & SIGES_NMLINEA.ToString
                                                Sql &= " And COD_ARTICULO=" & _DB.SQL.PonComillas(CodArticulo)
                                                _DB.EjecutarSql(Sql)
                                            End If
                                        Next
                                    End If

                                    ' Messages collected by ClonarAlbV in FM are shown only after
                                    ' all line updates.
                                    FM.ShowDialog()
                                    FM.Dispose()
                                    ' Printing the new order follows AlbVImprimirAlCerrar by
                                    ' default. A Yes in the prompt forces printing, but No cannot
                                    ' cancel a print the setting already requires.
                                    Dim ImprimirEnCierre As Boolean = _core.ParametroConfiguracion("AlbVImprimirAlCerrar").A_Boolean
                                    ' The new note opens for editing before the print question, so
                                    ' edits made there are in place when it is printed.
                                    Me.WinPantallaEditarAlbV(C)
                                    If MsgBox("¿Imprimo el documento de pedido?" & vbCrLf & C, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        ImprimirEnCierre = True
                                    End If
                                    If ImprimirEnCierre Then
                                        If Me.ImprimirPedido(C) Then
                                            DarMensaje("Pedido impreso")
                                        End If
                                    End If
                                Else
                                    ' Completo
                                End If

                                ' Reached for both partial and complete closes. A complete close
                                ' creates nothing.
                                Return True
                            End If
                            Return False
                        End Using

                    Catch ex As Exception
                        ' Errors are shown and reported as False.
                        MostrarError(ex)
                        Return False
                    End Try
                End Function

            End Class

        End Class
    End Class
End Class
