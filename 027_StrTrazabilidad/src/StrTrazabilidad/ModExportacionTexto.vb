' Exports the result of a configured query to a text file, using a format row from TB_ARCHIVOS_EXP
' that defines fields, tables, filters, lengths, alignments, separators, a post-action and an
' optional subsection. The query is assembled from that row, with placeholders filled from the
' date, the user and InputBox answers. Every result row is formatted column by column and written
' as one line. A subsection format is exported recursively into the same open file, filtered by
' the parent row's key. The top-level call alone opens and closes the file and handles the
' optional transaction.
Imports System.IO
Imports StrExtensiones

Namespace StrTrazabilidad
Module ModExportacionTexto

    ''' <summary>
    ''' NumeroArchivo 0 marks a top-level call. A non-zero value is the file number a parent call
    ''' already opened, so nested calls write there and skip the file, transaction and summary
    ''' prompts. Returns False when the target exists or an exception is caught, otherwise True,
    ''' including after a cancel.
    ''' </summary>
    Public Function ExportarAArchivoTexto(ByRef Tipo As String, ByRef Filtro As String, Optional ByRef FormatoDado As String = "", Optional ByRef NumeroArchivo As Integer = 0) As Boolean
        Dim Sql As String = "", Campos As String = "", SDestArchivo As String = "", Tablas As String = "", Relacion As String = "", OrdenCampos As String, CamposIndice As String = ""
        Dim Longitudes As String, Alineaciones As String, rslt As MsgBoxResult, NumTotal As Integer = 0, NumArchivoAbierto As Integer = 0
        Dim ncmp As Integer : Dim SepCmp As String = "", SepDec As String = "", AccOk As String, Subseccion As String, Condicion As String
        Try
            Dim Formato As String
            Dim Cmps As String
            Dim ncamposindice As Integer = 0
            ' With no format given, the user picks one of the format codes of the given type. An
            ' empty pick ends in the CANCELADO message.
            If FormatoDado = "" Then
                Sql = "SELECT CODIGO,NOMBRE,ARCHIVO_DESTINO FROM TB_ARCHIVOS_EXP WHERE TIPO='" & Replace(Tipo, "'", "''") & "' ORDER BY CODIGO"
                Formato = _Sesion.Db.WPantalla_SeleccionarUnDato(Sql, "FORMATO DE EXPORTACION A ARCHIVO")
            Else
                Formato = FormatoDado
            End If
            If Formato <> "" Then
                Sql = "SELECT CAMPOS1,TABLAS,RELACION,ORDEN,CAMPOS_INDICE,ARCHIVO_DESTINO,LONGITUDES,ALINEACIONES,SEP_CAMPOS,SEP_DECIMAL,FORMATOS,ACCION_OK,SUBSECCION,CONDICION,CAMPOS2,CAMPOS3 FROM TB_ARCHIVOS_EXP WHERE CODIGO='" & Formato.Replace("'", "''") & "'"
                Dim dr() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If dr Is Nothing = False Then
                    SDestArchivo = dr(5).ToString()
                    SepCmp = dr(8).ToString() : SepDec = dr(9).ToString() : AccOk = dr(11).ToString() : Subseccion = dr(12).ToString()
                    Condicion = dr(13).ToString()
                    AccOk = AccOk.Replace("##NOW##", _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha(), False))
                    AccOk = AccOk.Replace("##USU##", _ST.Usuario)
                    ' The literal TAB in the separator column stands for a tab character.
                    If SepCmp = "TAB" Then SepCmp = vbTab
                    If NumeroArchivo = 0 Then
                        ' Only a top-level call refuses to overwrite an existing target file.
                        If File.Exists(SDestArchivo) Then
                            MsgBox("EL ARCHIVO " & SDestArchivo & " YA EXISTE. DEBE BORRARLO PARA PODER EXPORTAR.")
                            Exit Function
                        End If
                    End If
                    CamposIndice = dr(4).ToString()
                    Cmps = CamposIndice
                    ' This counts the comma-separated index fields. They lead the SELECT, so
                    ' writing starts after them: with two index fields, output begins at column 2.
                    Do Until Cmps = ""
                        ncamposindice += 1
                        SL.Datos.VCad(Cmps, ",")
                        Cmps = Trim(Cmps)
                    Loop
                    ' The field list may be split over CAMPOS1 to CAMPOS3. The three parts are
                    ' joined with no separator and placed after the index fields.
                    Campos = dr(0).ToString + dr(14).ToString + dr(15).ToString : Tablas = dr(1).ToString()
                    If Campos <> "" Then Campos = "," & Campos
                    Sql = "SELECT " & CamposIndice & Campos & " FROM " & Tablas
                    Relacion = dr(2).ToString()
                    ' The WHERE clause joins the stored relation, the caller's filter and the
                    ' stored condition with AND, skipping empty parts. For example, relation
                    ' A.X=B.X and filter A.Y=1 give A.X=B.X AND A.Y=1.
                    If Filtro <> "" Then
                        If Relacion <> "" Then Relacion = Relacion & " AND "
                        Relacion = Relacion & Filtro
                    End If
                    Relacion = Trim(Relacion)
                    If Condicion <> "" Then
                        If Relacion <> "" Then Relacion = Relacion & " AND "
                        Relacion = Relacion & Condicion
                    End If
                    If Relacion <> "" Then Sql = Sql & " WHERE " & Relacion
                    OrdenCampos = dr(3).ToString()
                    If OrdenCampos <> "" Then Sql = Sql & " ORDER BY " & OrdenCampos
                    If NumeroArchivo = 0 Then
                        ' rslt keeps its default unless the user is asked here. That keeps the
                        ' commit prompt further down limited to top-level runs where a transaction
                        ' was started.
                        rslt = MsgBox("¿USAR TRANSACCION?", vbYesNo)
                        If rslt = vbYes Then _Sesion.Db.Transaccion("B")
                    End If
                    ' In the query, ##NOW## becomes the short-date text. In AccOk it went through
                    ' the SQL date formatter instead.
                    Sql = Sql.Replace("##NOW##", Format(_ST.Core.DimeFecha(), "d"))
                    Sql = Sql.Replace("##USU##", _ST.Usuario)
                    Dim i1, i2 As Integer
                    Dim Cadena, Respuesta As String
                    Do
                        ' This uses the first {{ and the first }}. The prompt text between them is
                        ' shown in an InputBox, and every copy of that marker is replaced by the
                        ' answer. The loop stops when no {{ is left or the first }} does not
                        ' follow it.
                        i1 = InStr(Sql, "{{")
                        If i1 > 0 Then
                            i2 = InStr(Sql, "}}")
                            If i2 > 0 And i2 > i1 Then
                                Cadena = Mid(Sql, i1 + 2, i2 - i1 - 2)
                                Respuesta = InputBox(Cadena)
                                Sql = Sql.Replace("{{" & Cadena & "}}", Respuesta)
                            Else
                                Exit Do
                            End If
                        Else
                            Exit Do
                        End If
                    Loop
                    Cursor.Current = Cursors.WaitCursor
                    Dim dt1 As DataTable = _Sesion.Db.DataTable(Sql)
                    If Not dt1 Is Nothing Then
                        Dim NumArchivo As Integer
                        If NumeroArchivo > 0 Then
                            NumArchivo = NumeroArchivo
                        Else
                            NumArchivo = FreeFile()
                            FileOpen(NumArchivo, SDestArchivo, OpenMode.Output)
                            NumArchivoAbierto = NumArchivo
                        End If
                        For Each Fila As DataRow In dt1.Rows
                            ' These are reloaded for every row, because the per-column VCad calls
                            ' read successive semicolon-separated entries from them.
                            Longitudes = dr(6).ToString() : Alineaciones = dr(7).ToString()
                            Formato = dr(10).ToString()
                            Dim linea As String = "", HayError As Boolean = False
                            For ncmp = ncamposindice To Fila.Table.Columns.Count - 1
                                Dim FormatoCampo As String = SL.Datos.VCad(Formato, ";")
                                Dim Longitud As String = SL.Datos.VCad(Longitudes, ";")
                                Dim Alin As String = SL.Datos.VCad(Alineaciones, ";")
                                Dim Valor As String
                                If IsDBNull(Fila(ncmp)) Then
                                    Valor = ""
                                Else
                                    If FormatoCampo <> "" Then
                                        Valor = Format(Fila(ncmp), FormatoCampo)
                                    Else
                                        Valor = Fila(ncmp).ToString()
                                    End If
                                End If
                                ' An empty SepDec removes the local decimal separator entirely.
                                ' Any other SepDec first strips its own occurrences, then takes
                                ' the local separator's place: with a local comma and SepDec '.',
                                ' 1.234,5 becomes 1234.5.
                                If SepDec = "" Then
                                    Valor = Valor.Replace(_ST.Core.SeparadorDecimal, "")
                                ElseIf SepDec <> _ST.Core.SeparadorDecimal Then
                                    Valor = Valor.Replace(SepDec, "")
                                    Valor = Valor.Replace(_ST.Core.SeparadorDecimal, SepDec)
                                End If
                                ' Only a positive length pads or cuts. A longer value is
                                ' truncated, unless alignment is 1, which flags the row as an
                                ' error so it is neither written nor counted. A shorter value is
                                ' padded to the length with the alignment flag.
                                If Longitud.A_Double() > 0 Then
                                    If Len(Valor) > Longitud.A_Double() Then
                                        If Alin.A_Double() = 1 Then
                                            MsgBox("ERROR EXPORTANDO " & Valor)
                                            HayError = True
                                        Else
                                            Valor = Microsoft.VisualBasic.Left(Valor, Longitud.A_Integer())
                                        End If
                                    Else
                                        Valor = Valor.STR_PonEspacios(Longitud.A_Integer(), Alin.A_Boolean(), True)
                                    End If
                                End If
                                linea = linea & Valor
                                If ncmp <> 0 Then
                                    linea = linea & SepCmp
                                End If
                            Next
                            If Not HayError Then
                                PrintLine(NumArchivo, linea)
                                Dim CondicionFila As String = ""
                                ' The row key is built from the index field names and values,
                                ' formatted by column type, for example ID=5 AND LINEA=2. It
                                ' filters both the subsection and the post-action.
                                If AccOk <> "" Or Subseccion <> "" Then
                                    Cmps = CamposIndice
                                    For ncmp = 1 To ncamposindice
                                        Dim Campo As String = SL.Datos.VCad(Cmps, ",")
                                        If ncmp > 1 Then
                                            CondicionFila &= " AND "
                                        End If
                                        CondicionFila &= Campo & "=" & _Sesion.Db.Info.FormateaValor(dt1.Columns(ncmp - 1).DataType.ToString(), Fila(ncmp - 1).ToString()) & " "
                                    Next
                                End If
                                If Subseccion <> "" Then
                                    Formato = ""
                                    ' The subsection's own format is exported into the same open
                                    ' file. If that fails, the row is marked as failed, so its
                                    ' post-action is skipped and it is not counted.
                                    HayError = Not ExportarAArchivoTexto(Formato, CondicionFila, Subseccion, NumArchivo)
                                End If
                                If AccOk <> "" And Not HayError Then
                                    ' AccOk is limited to this row by the key condition. The row
                                    ' counts only when EjecutarSql returns non-zero; otherwise the
                                    ' failing statement is shown.
                                    If _Sesion.Db.EjecutarSql(AccOk & " WHERE " & CondicionFila) <> 0 Then
                                        NumTotal += 1
                                    Else
                                        MsgBox("Fallo ejecutando: " & AccOk & " WHERE " & CondicionFila)
                                    End If
                                ElseIf Not HayError Then
                                    NumTotal += 1
                                End If
                            End If
                        Next
                        If NumeroArchivo = 0 Then FileClose(NumArchivo) : NumArchivoAbierto = 0
                    End If
                End If
            Else
                SW.Util.DarMensaje("CANCELADO")
            End If
            Cursor.Current = Cursors.Default
            ' At top level with a transaction, the user sees the exported count and chooses to
            ' commit or roll back.
            If NumeroArchivo = 0 Then
                If rslt = vbYes Then
                    If MsgBox(NumTotal & " REGISTROS EXPORTADOS. ¿OK?", vbYesNo) = vbYes Then
                        _Sesion.Db.Transaccion("C")
                    Else
                        _Sesion.Db.Transaccion("R")
                    End If
                Else
                    MsgBox(NumTotal & " REGISTROS EXPORTADOS")
                End If
            End If
            ExportarAArchivoTexto = True
            Exit Function
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' On error, the file is closed if this call opened it. A top-level call also rolls
            ' back any open transaction.
            MsgBox(ex.ToString() & vbCrLf & Sql & vbCrLf & SDestArchivo)
            If NumArchivoAbierto > 0 Then FileClose(NumArchivoAbierto)
            If NumeroArchivo = 0 And _Sesion.Db.HayTransaccion Then _Sesion.Db.Transaccion("R")
        End Try
    End Function

End Module
End Namespace
