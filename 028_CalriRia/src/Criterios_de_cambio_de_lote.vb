' Decides whether an element entering transformation must start a new lot, following a
' configurable criterion record. The core check runs up to three tests in order. First a "keep
' lot" SQL condition, where failing means a change. Then a "change lot" SQL condition, where
' passing means a change. Last, a comma-separated list of fields that must match between the
' current lot row and the element's traceability data. SQL conditions are templates whose
' {{New_Field}} tokens are filled from the traceability data, the line and the final article, with
' an optional format suffix, before the database validates the expression. Callers enter by line
' and article, by element id with logging, or through an interactive test handler.
Imports StrConfig.FConfig
Imports StrExtensiones.Extensiones
Imports SL.Datos
Imports SW
Imports SW.Util
Imports NorsaNia
Imports System.Windows.Forms


Partial Public Class __Core
Partial Public Class __Empresa
Partial Public Class __Produccion

    Partial Public Class __CriteriosCambioLote
    Inherits __Maestro


        ''' <summary>
        ''' Interactive test of the selected criterion: it asks for the lot assumed in use, the
        ''' element id, the line and the final article, then shows the logged evaluation in a
        ''' message list.
        ''' </summary>
        Private Sub BBI_Test_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Try
                Dim codCliente As String = ""
                Dim dr As DataRow = Nothing
                Dim fPadre As Form = Nothing

                ' The sender must be the BarManager whose Form is an FMaestro; any other sender
                ' makes the cast throw, and the outer Catch reports it through MostrarError.
                Dim bm As DevExpress.XtraBars.BarManager = sender
                Dim f As FMaestro = bm.Form
                fPadre = f.MdiParent
                dr = f.FilaActual

                If dr IsNot Nothing Then
                    Dim idCriterio As Integer = _DB.A_Integer(dr("IdCriterio"))

                    Dim idLoteActual As Integer
                    Dim loteEnUso As String = ""
                    ' When StrInputBox returns True the typed text becomes the lot id; otherwise a
                    ' lot picker is offered, and an empty selection cancels the whole test.
                    If StrInputBox("IdLote que se supone en uso", loteEnUso, True) Then
                        idLoteActual = loteEnUso.A_Integer
                    Else
                        Dim sL As String = _core.Empresa.Produccion.Lotes.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False)
                        If sL <> "" Then
                            ' The picked string goes through VCad before DimeId turns it into the
                            ' lot id.
                            sL = VCad(sL)
                            idLoteActual = _core.Empresa.Produccion.Lotes.DimeId(sL)
                        Else
                            DarMensaje("Cancelado")
                            Exit Sub
                        End If
                    End If

                    Dim idElemento As String = ""
                    If StrInputBox("ID que entra a transformar", idElemento, True) Then
                        ' A 4-character entry is resolved as a short id first; the length check
                        ' below then runs on the result, so 18- or 20-character values are
                        ' resolved as pallet codes.
                        If idElemento.Length = 4 Then
                            idElemento = _core.Empresa.ProduccionElementos.IdDadoIdCorto(idElemento)
                        End If
                        If idElemento.Length = 18 OrElse idElemento.Length = 20 Then
                            idElemento = _core.Empresa.ProduccionElementos.IdDadoPale(idElemento)
                        End If

                        ' Only existing elements reach HayCambioLote, which would otherwise throw
                        ' on the missing row.
                        If _core.Empresa.ProduccionElementos.Existe(idElemento) Then
                            Dim codLinea As String = _core.Empresa.ProduccionLineas.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False)
                            Dim codArtFinal As String = ""
                            ' The result of StrInputBox is ignored here, so cancelling just leaves
                            ' the final article empty and the test continues.
                            StrInputBox("Cod. artículo final:", codArtFinal)
                            Dim fListaMsg As New FListaMensajes
                            ' Exceptions are written into the message list instead of the outer
                            ' handler, so the dialog still shows whatever was logged before the
                            ' failure.
                            Try
                                HayCambioLote(idCriterio, idLoteActual, idElemento, codLinea, codArtFinal, fListaMsg)
                            Catch ex As Exception
                                fListaMsg.NuevaLinea(ex.ToString)
                            End Try
                            fListaMsg.ShowDialog()
                            fListaMsg.Dispose()
                        Else
                            MsgBox("No existe el ID " & idElemento)
                        End If
                    Else
                        DarMensaje("Cancelado")
                    End If
                Else
                    DarMensaje("Seleccione criterio")
                End If

            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Element-id overload: it loads the element's traceability, logs it next to the
        ''' traceability of the lot, delegates to the DatosTrazabilidad overload and logs the
        ''' Boolean result. A missing element row throws before anything is logged.
        ''' </summary>
        Public Function HayCambioLote(idCriterio As Integer, idLote As Integer, id As String,
                                      Optional lineaProd As String = "", Optional codArtFinal As String = "", Optional fLog As FListaMensajes = Nothing) As Boolean
            Dim dr = _core.Empresa.ProduccionElementos.DataRow(id)
            If dr Is Nothing Then Throw New Exception("Id No encontrado " & id)


            Dim t As DatosTrazabilidad = _core.Empresa.ProduccionElementos.DimeDatosTrazabilidad(id)
            ' The lot's traceability is only used for the log lines below; the decision itself
            ' reads the lot row.
            Dim tAsoc As DatosTrazabilidad = _core.Empresa.Produccion.Lotes.DimeDatosTrazabilidad(idLote)
            If fLog IsNot Nothing Then
                fLog.NuevaLinea("IdCriterio para el cambio de lote: " & idCriterio)
                fLog.NuevaLinea("IdLote actual: " & idLote & "    LOTE: " & _core.Empresa.Produccion.Lotes.DimeCodigo(idLote))
                fLog.NuevaLinea("   ·  " & "PaisOri: " & tAsoc.PaisOri)
                fLog.NuevaLinea("   ·  " & "PaisCri: " & tAsoc.PaisCri)
                fLog.NuevaLinea("   ·  " & "PaisMat: " & tAsoc.PaisMat & "  FechaMat: " & tAsoc.FechaMat.ToString & "  LoteMat: " & tAsoc.LoteMat & "  NrsMat: " & tAsoc.NRS_Mat)
                fLog.NuevaLinea("   ·  " & "PaisDes: " & tAsoc.PaisDes & "  FechaDes: " & tAsoc.FechaDes.ToString & "  LoteDes: " & tAsoc.LoteDes & "  NrsDes: " & tAsoc.NRS_Des)
                fLog.NuevaLinea("Id que entra a a transformar: " & id)
                fLog.NuevaLinea("   ·  " & "PaisOri: " & t.PaisOri & "  FechaNac: " & t.FechaNac.ToString)
                fLog.NuevaLinea("   ·  " & "PaisCri: " & t.PaisCri)
                fLog.NuevaLinea("   ·  " & "PaisMat: " & t.PaisMat & "  FechaMat: " & t.FechaMat.ToString & "  LoteMat: " & t.LoteMat & "  NrsMat: " & t.NRS_Mat)
                fLog.NuevaLinea("   ·  " & "PaisDes: " & t.PaisDes & "  FechaDes: " & t.FechaDes.ToString & "  LoteDes: " & t.LoteDes & "  NrsDes: " & t.NRS_Des)
            End If
            Dim re As Boolean = HayCambioLote(idCriterio, idLote, t, lineaProd, codArtFinal, fLog)
            If fLog IsNot Nothing Then
                fLog.NuevaLinea("")
                fLog.NuevaLinea("RESULTADO: HayCambioLote=" & re)
            End If
            Return re
        End Function
        ''' <summary>
        ''' Resolves the criterion id for an article. The article field CYE_CriterioCambioLote is
        ''' tried first, then the configuration parameter CriterioCambioLote. A parameter of "3"
        ''' gives 3; a non-numeric parameter is looked up as a code through DimeId. An empty article
        ''' skips straight to the parameter.
        ''' </summary>
        Public Function DimeCriterioCambioLote(codArticulo As String) As Integer
            Dim nRe As Integer
            If codArticulo <> "" Then nRe = _core.Empresa.Articulos.ValorCampo(codArticulo, "CYE_CriterioCambioLote").ToString.A_Integer


            If nRe = 0 Then
                Dim pConfig As String = _core.ParametroConfiguracion("CriterioCambioLote")
                ' With no parameter the result is 0, which the line/article overload treats as "no
                ' criteria defined" and answers no change.
                If pConfig = "" Then Return 0
                If IsNumeric(pConfig) Then
                    ' The numeric string is converted implicitly to Integer on assignment.
                    nRe = pConfig
                Else
                    nRe = DimeId(pConfig)
                End If
            End If

            Return nRe
        End Function

        ''' <summary>
        ''' Core decision. An unknown criterion only warns and returns False (keep the lot), while
        ''' an unknown lot throws. Both SQL conditions are skipped when blank. Without a
        ''' CamposIguales list, the result is False once both conditions have passed without forcing
        ''' a change.
        ''' </summary>
        Public Function HayCambioLote(idCriterio As Integer, idLote As Integer, t As DatosTrazabilidad, Optional lineaProd As String = "", Optional codArtFinal As String = "", Optional fLog As FListaMensajes = Nothing) As Boolean
            If Not Me.Existe(idCriterio) Then
                _core.Utilidades.W_Ko("No encontrado criterio de cambio de lote: " & idCriterio)
                Return False
            End If

            ' The lot row supplies its own fields to the SQL conditions and is the left side of
            ' every field-equality comparison.
            Dim drLote As DataRow = _core.Empresa.Produccion.Lotes.DataRow(idLote)
            If drLote Is Nothing Then Throw New Exception("Lote no encontrado. IdLote:" & idLote)
            Dim lote As String = drLote("Lote").ToString


            Dim cond As String
            'CONDICION PARA MANTENER EL LOTE
            cond = ValorCampo_s(idCriterio, "CondicionMantenerLote")
            If Not String.IsNullOrWhiteSpace(cond) Then
                If fLog IsNot Nothing Then
                    fLog.NuevaLinea("")
                    fLog.NuevaLinea("* Condición SQL para mantener el lote: " & cond)
                End If
                ' A keep condition that evaluates to False, including the 1000-iteration guard in
                ' CumpleCondicionLote returning False, forces a change.
                If Not CumpleCondicionLote(cond, drLote, lineaProd, codArtFinal, t, lote, fLog) Then
                    If fLog IsNot Nothing Then fLog.NuevaLinea("  No se cumple:  Hay cambio de lote")
                    Return True '  Si NO se cumple la condición>>HAY CAMBIO DE LOTE
                End If
            End If

            'CONDICION PARA CAMBIAR EL LOTE
            cond = ValorCampo_s(idCriterio, "CondicionCambiarLote")
            If Not String.IsNullOrWhiteSpace(cond) Then
                If fLog IsNot Nothing Then
                    fLog.NuevaLinea("")
                    fLog.NuevaLinea("* Condición SQL para cambiar el lote: " & cond)
                End If
                ' The change condition is only reached after the keep condition passed or was
                ' blank; a True result here also forces a change.
                If CumpleCondicionLote(cond, drLote, lineaProd, codArtFinal, t, lote, fLog) Then
                    If fLog IsNot Nothing Then fLog.NuevaLinea("  Se cumple:  Hay cambio de lote")
                    Return True ' Si SI se cumple la condición>> HAY CAMBIO DE LOTE
                End If
            End If

            Dim cIg As String = ValorCampo_s(idCriterio, "CamposIguales")
            If cIg = "" Then Return False

            If fLog IsNot Nothing Then
                fLog.NuevaLinea("")
                fLog.NuevaLinea("* Comprobación campos iguales: " & cIg)
            End If
            'COMPROBACION CAMPOS IGUALES
            Dim ci As String() = Array.ConvertAll(cIg.Split(","), Function(x) x.Trim)
            For Each c As String In ci
                If c <> "" Then
                    Dim valT As String, valD As String, valDest As String
                    Select Case c.ToUpper
                        Case "FechaMat".ToUpper, "FechaDes".ToUpper
                            ' Lot dates are formatted with the culture's short date "d" while
                            ' element dates use "dd/MM/yyyy". The two only match when the current
                            ' culture's short date renders the same text; a non-date lot value
                            ' becomes "".
                            If IsDate(drLote(c)) Then
                                valT = Format(drLote(c), "d")
                            Else
                                valT = ""
                            End If

                        Case Else
                            ' Non-date lot values are upper-cased and every right-hand side is
                            ' upper-cased too, so the comparison ignores case. Naming a column the
                            ' lot row lacks throws.
                            valT = drLote(c).ToString.ToUpper
                    End Select
                    ' An element date equal to the default Date value is compared as "", so it
                    ' only matches a lot whose date is empty or not a date.
                    If t.FechaMat = Nothing Then
                        valD = ""
                    Else
                        valD = Format(t.FechaMat, "dd/MM/yyyy")
                    End If
                    If t.FechaDes = Nothing Then
                        valDest = ""
                    Else
                        valDest = Format(t.FechaDes, "dd/MM/yyyy")
                    End If

                    ' The first mismatch returns True at once. Example: CamposIguales "PaisOri,
                    ' LoteMat" with lot PaisOri "es" and element "ES" passes, then a differing
                    ' LoteMat returns True.
                    Select Case c.ToUpper
                        Case "LineaProduccion".ToUpper
                            If valT <> lineaProd.ToUpper Then Return True
                        Case "CodArtFinal".ToUpper
                            If valT <> codArtFinal.ToUpper Then Return True
                        Case "PaisOri".ToUpper
                            If valT <> t.PaisOri.ToUpper Then Return True
                        Case "PaisCri".ToUpper
                            If valT <> t.PaisCri.ToUpper Then Return True
                        Case "PaisMat".ToUpper
                            If valT <> t.PaisMat.ToUpper Then Return True
                        ' Either spelling, NrsMat or NRS_MAT, selects the same field; the same
                        ' holds for NrsDes below.
                        Case "NrsMat".ToUpper, "NRS_MAT"
                            If valT <> t.NRS_Mat.ToUpper Then Return True
                        Case "LoteMat".ToUpper
                            If valT <> t.LoteMat.ToUpper Then Return True
                        Case "PaisDes".ToUpper
                            If valT <> t.PaisDes.ToUpper Then Return True
                        Case "NrsDes".ToUpper, "NRS_DES"
                            If valT <> t.NRS_Des.ToUpper Then Return True
                        Case "LoteDes".ToUpper
                            If valT <> t.LoteDes.ToUpper Then Return True
                        Case "FechaMat".ToUpper
                            If valT <> valD Then Return True
                        Case "FechaDes".ToUpper
                            If valT <> valDest Then Return True
                    End Select
                End If
            Next

            Return False
        End Function

        ''' <summary>
        ''' Line/article overload used during production. The article picks the criterion, and the
        ''' current lot of the line is found and returned through the ByRef lote. It then delegates
        ''' to the core check without a log.
        ''' </summary>
        Public Function HayCambioLote(lineaProd As String, codArtFinal As String, t As DatosTrazabilidad, Optional ByRef lote As String = "") As Boolean
            'Mirar si hay un criterio
            Dim idCriterio As Integer = DimeCriterioCambioLote(codArtFinal)

            If idCriterio = 0 Then
                _core.Utilidades.W_Ko("NO SE HAN DEFINIDO CRITERIOS DE CAMBIO DE LOTE")
                Return False
            End If

            Dim drL As DataRow = Nothing
            ' DimeLoteLinea fills drL with the current lot row of the line; both an empty code and
            ' a missing row are handled next.
            lote = _core.Empresa.Produccion.Lotes.DimeLoteLinea(lineaProd, drL)

            ' With no current lot on the line, a new lot is always needed, so True is returned
            ' before the criterion is evaluated.
            If lote = "" OrElse drL Is Nothing Then
                ' NO HAY CRITERIO para la linea de producción>> Tengo que generar un lote nuevo
                Return True
            End If

            Dim idLote As Integer = _DB.A_Integer(drL("IdLote"))
            Return HayCambioLote(idCriterio, idLote, t, lineaProd, codArtFinal)
        End Function

        ''' <summary>
        ''' Expands {{New_Field}} tokens one distinct token per iteration. It then passes the
        ''' condition, with the lot row, through ReemplazarCamposEntreTexto, and the database
        ''' evaluates the final expression as a Boolean.
        ''' </summary>
        Private Function CumpleCondicionLote(condicion As String, drLote As DataRow, lineaProd As String, codArtFinal As String, t As DatosTrazabilidad, lote As String, Optional fLog As FListaMensajes = Nothing) As Boolean

            Dim nIteraciones As Integer = 0
            While True
                nIteraciones = nIteraciones + 1
                ' The cap stops a token that is never removed by Replace from looping forever.
                ' Returning False here means a change for the keep condition and no change for the
                ' change condition.
                If nIteraciones > 1000 Then
                    If fLog IsNot Nothing Then
                        fLog.NuevaLinea("")
                        fLog.NuevaLinea("Más de 1000 iteraciones")
                    End If
                    MsgBox("Nº de iteraciones superado para comprobar condición: " & condicion)
                    Return False
                End If


                If InStr(condicion, "{{New_") > 0 Then
                    'Si hay codigos nuevos, los reemplazamos por su valor
                    Dim col As String = STR_TextoEntreTexto(condicion, "{{New_", "}}")
                    If String.IsNullOrWhiteSpace(col) Then
                        Exit While
                    End If
                    '----- OJO...........
                    '----col tiene mas datos y no será un archivo válido 
                    Dim valor As Object
                    Dim formato As String = ""
                    ' A suffix after the field name chooses the output format; "~" is normalised
                    ' to "!" so both act as the same separator, and "::" is tried before ":".
                    Dim campo As String = STR_DimeCampoSeparandoSufijoFormato(col, formato)
                    Dim valor_mostrar As String

                    Select Case campo.ToUpper
                        Case "CodArtFinal".ToUpper
                            valor = codArtFinal
                        Case "PaisOri".ToUpper
                            valor = t.PaisOri
                        Case "PaisCri".ToUpper
                            valor = t.PaisCri
                        Case "PaisMat".ToUpper
                            valor = t.PaisMat
                        Case "NrsMat".ToUpper, "NRS_MAT"
                            valor = t.NRS_Mat
                        Case "FechaMat".ToUpper
                            valor = t.FechaMat
                        Case "LoteMat".ToUpper
                            valor = t.LoteMat
                        Case "PaisDes".ToUpper
                            valor = t.PaisDes
                        Case "NrsDes".ToUpper, "NRS_DES"
                            valor = t.NRS_Des
                        Case "FechaDes".ToUpper
                            valor = t.FechaDes
                        Case "LoteDes".ToUpper
                            valor = t.LoteDes

                        Case "LineaProduccion".ToUpper, "LineaProd".ToUpper
                            valor = lineaProd
                        ' An unknown field shows a message and expands to an empty string rather
                        ' than stopping the evaluation.
                        Case Else
                            MsgBox("Campo incorrecto: " & campo)
                            valor = Nothing
                    End Select
                    valor_mostrar = STR_ValorCampoFormateado(valor, formato)

                    ' Every occurrence of the same token is replaced at once, so a field repeated
                    ' in the condition costs a single iteration.
                    condicion = condicion.Replace("{{New_" & col & "}}", valor_mostrar)
                Else
                    Exit While
                End If
            End While


            ReemplazarCamposEntreTexto(condicion, drLote)
            If fLog IsNot Nothing Then fLog.NuevaLinea("  --> Expresión a validar: " & condicion)
            Return _DB.ValidarCondicionExpresionSql(condicion)
        End Function
        ''' <summary>
        ''' Splits "field&lt;separator&gt;format" through VCad, passing formato ByRef so the caller
        ''' receives the format part.
        ''' </summary>
        Private Function STR_DimeCampoSeparandoSufijoFormato(campo_mas_formato As String, Optional ByRef formato As String = "") As String
            'DEVUELVE EL CAMPO POR SEPARADO DEL FORMATO
            formato = campo_mas_formato
            formato = formato.Replace("~", "!")

            Dim re As String = VCad(formato, "!")
            If formato = "" And InStr(re, "::") > 0 Then
                formato = re
                re = VCad(formato, "::")
            ElseIf formato = "" And InStr(re, ":") > 0 Then
                formato = re
                re = VCad(formato, ":")
            End If

            Return re
        End Function
        ''' <summary>
        ''' Formats a substituted value as SQL text. Nothing gives "", and no format gives ToString.
        ''' SQL number or date formats fall back to "0" or NULL for unconvertible values. Text is
        ''' quoted through SQL_EntreComillas, and any other format goes to Format.
        ''' </summary>
        Private Function STR_ValorCampoFormateado(valor As Object, formato As String) As String
            Dim re As String
            If valor Is Nothing Then
                re = ""
            ElseIf formato = "" Then
                re = valor.ToString
            Else
                Select Case formato
                    Case "NumeroSql", "SqlNumber", "NSQL", "N_SQL"
                        If IsNumeric(valor) Then
                            re = SL.__DB.__SQL.__A_Numero(CDbl(valor))
                        Else
                            re = "0"
                        End If
                    Case "FechaSql", "SqlDate", "FSQL", "F_SQL"
                        If IsDate(valor) Then
                            re = SL.__DB.__SQL.__A_Fecha(CDate(valor), False, _DB.TipoConexion)
                        Else
                            re = "NULL"
                        End If
                    Case "FechaSql_H", "FechaHoraSql", "SqlDateTime", "FHSQL", "FH_SQL"
                        If IsDate(valor) Then
                            re = SL.__DB.__SQL.__A_Fecha(CDate(valor), True, _DB.TipoConexion)
                        Else
                            re = "NULL"
                        End If
                    Case "TextoSql", "SqlText", "''", "TSQL", "T_SQL"
                        re = SQL_EntreComillas(valor.ToString)
                    Case "BoolSql", "BooleanSql", "SqlBool", "SqlBoolean", "BIT"
                        'Boolean>> 1 o 0
                        re = Math.Abs(CInt(A_Boolean_O(valor))).ToString
                    Case Else
                        re = Format(valor, formato)
                End Select

            End If

            Return re
        End Function

    End Class

    Partial Public Class __TiposLotes
    Inherits __Maestro



    End Class

End Class
End Class
End Class
