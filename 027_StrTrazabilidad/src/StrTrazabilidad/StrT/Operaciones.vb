' Reads and maintains production parts: headers in TB_PARTES and lines in TB_PARTES_PT, looked up
' by PARTE together with LINEA, COD_CAJAS or COD_PIEZAS. Part codes take the form series, hyphen,
' five-digit number, for example PP-00042. PreguntarParte builds such codes from user input and
' confirms them with Existe, and DimeNuevoCodigo produces the next one for a series. The remaining
' functions read header and line fields, copy article-master values into the lines, edit the
' header with a date-gap warning, and check the spacing between process dates. Errors are shown
' through Util.MostrarError, and Boolean functions then end returning False.
Imports SL
Imports SW
Imports StrExtensiones
Namespace StrTrazabilidad.StrT
Partial Public Class Operaciones
    Public Class Partes
        ''' <summary>
        ''' Campos is concatenated into the SELECT, so the returned array follows its column order.
        ''' The result is Nothing when an error occurs.
        ''' </summary>
        Public Shared Function DimeDatos(ByVal Parte As String, ByVal Campos As String) As Object()
            Try
                Dim sql As String = "SELECT " & Campos & " FROM TB_PARTES WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte)
                Return _Sesion.Db.DimeValorCampos(sql)
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Reads one part line by PARTE and LINEA and fills the ByRef outputs by position: article
        ''' code, box label, destination, box tare and piece label. The result is True only when a
        ''' row is found.
        ''' </summary>
        Public Shared Function DimeDatosLinea(ByVal Parte As String, ByVal Linea As Integer, ByRef RespCodArticulo As String, Optional ByRef RespEtiCaja As String = "", _
                                              Optional ByRef RespDestino As String = "", Optional ByRef RespTaraCaja As Double = 0, Optional ByRef RespEtiPieza As String = "") As Boolean
            Try
                Dim sql As String = "SELECT COD_CAJAS,ETI_CAJA,DESTINO,TARA_CAJA,ETI_PIEZA FROM TB_PARTES_PT "
                sql = sql & " WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte)
                sql = sql & " AND LINEA=" & Linea.ToString
                Dim RespArray As Object() = _Sesion.Db.DimeValorCampos(sql)
                If Not RespArray Is Nothing Then
                    RespCodArticulo = RespArray(0).ToString
                    RespEtiCaja = RespArray(1).ToString
                    RespDestino = RespArray(2).ToString
                    RespTaraCaja = _Sesion.Db.A_Double(RespArray(3))
                    RespEtiPieza = RespArray(4).ToString
                    Return True
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Reverse lookup: finds the line whose COD_CAJAS matches the article, fills the same
        ''' outputs, and returns its LINEA. The result is 0 when there is no row or an error occurs.
        ''' </summary>
        Public Shared Function DimeLinea(ByVal Parte As String, ByVal CodArticulo As String, Optional ByRef RespEtiCaja As String = "", _
                                            Optional ByRef RespDestino As String = "", Optional ByRef RespTaraCaja As Double = 0, Optional ByRef RespEtiPieza As String = "") As Integer
            Try
                Dim sql As String = "SELECT LINEA,ETI_CAJA,DESTINO,TARA_CAJA,ETI_PIEZA FROM TB_PARTES_PT "
                sql = sql & " WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte)
                sql = sql & " AND COD_CAJAS=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                Dim RespArray As Object() = _Sesion.Db.DimeValorCampos(sql)
                If Not RespArray Is Nothing Then
                    RespEtiCaja = RespArray(1).ToString
                    RespDestino = RespArray(2).ToString
                    RespTaraCaja = _Sesion.Db.A_Double(RespArray(3))
                    RespEtiPieza = RespArray(4).ToString
                    Return _Sesion.Db.A_Integer(RespArray(0))
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Asks for a part number and, when it exists, returns the full code in RespParte and its
        ''' type letter in TipoParte_DFP. This happens only when the company uses production parts;
        ''' any other outcome returns False.
        ''' </summary>
        Public Shared Function PreguntarParte(ByRef TipoParte_DFP As String, ByRef RespParte As String) As Boolean
            Try
                If _ST.Core.Empresa.UsarPartesProduccion Then
                    Dim RespNumero As String = ""
                    Dim ElTipo As String = ""
                    If Util.StrInputBox("Nº de parte:", RespNumero, False, False, "", False, False, True, False) Then
                        If IsNumeric(RespNumero) Then
                            ' An empty type is filled from DestinoEntradaTransf and stays changed
                            ' for the caller even if the part is not found. For example,
                            ' "FILETEADO" sets "F", which maps to prefix "PF", and input "42"
                            ' becomes "PF-00042".
                            If TipoParte_DFP = "" Then
                                Select Case UCase(_ST.Core.ParametroConfiguracion("DestinoEntradaTransf"))
                                    Case "F", "FILETEADO" : TipoParte_DFP = "F"
                                    Case "P", "PULIDO" : TipoParte_DFP = "P"
                                    Case Else : TipoParte_DFP = "D"
                                End Select
                            End If
                            Select Case TipoParte_DFP
                                Case "D" : ElTipo = "PP"
                                Case "F" : ElTipo = "PF"
                                Case "P" : ElTipo = "PU"
                                Case Else : ElTipo = "PP"
                            End Select
                            RespNumero = ElTipo & "-" & Format(RespNumero.A_Integer, "00000")
                            If Existe(RespNumero) Then
                                RespParte = RespNumero
                                Return True
                            End If
                        Else
                            ' Handles a full code instead of a bare number. For example, "pu-7"
                            ' becomes "PU-7", which has prefix PU, giving number 7, code
                            ' "PU-00007" and type "P".
                            RespNumero = RespNumero.ToUpper
                            If RespNumero.Length > 2 Then
                                ElTipo = RespNumero.Substring(0, 2)
                                If ElTipo = "PP" OrElse ElTipo = "PF" OrElse ElTipo = "PU" Then
                                    ' Substring(3) drops the two-letter prefix and the following
                                    ' separator character, whatever it is. "PP-" leaves "", which
                                    ' is not numeric and is rejected.
                                    RespNumero = RespNumero.Substring(3)
                                    If IsNumeric(RespNumero) Then
                                        RespNumero = ElTipo & "-" & Format(RespNumero.A_Integer, "00000")
                                        If Existe(RespNumero) Then
                                            Select Case ElTipo
                                                Case "PP" : TipoParte_DFP = "D"
                                                Case "PF" : TipoParte_DFP = "F"
                                                Case "PU" : TipoParte_DFP = "P"
                                            End Select
                                            RespParte = RespNumero
                                            Return True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Returns True when the lookup yields a non-empty PARTE, and False otherwise or on error.
        ''' </summary>
        Public Shared Function Existe(ByVal Parte As String) As Boolean
            Try
                Dim sql As String = _Sesion.Db.DimeValorCampo("SELECT PARTE FROM TB_PARTES WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte))
                If sql <> "" Then Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Uses the "TR" counter for the series when one exists. Otherwise it takes the first PARTE
        ''' matching serie-% in descending text order and adds one. The five-digit padding keeps
        ''' text order equal to numeric order; for example, PP-00041 leads to "PP-00042", and no
        ''' parts at all gives "PP-00001".
        ''' </summary>
        Public Shared Function DimeNuevoCodigo(ByRef serie As String) As String
            Try
                ' Nueva forma de obtener el número. Si existe contador, volvemos a la utilización del contador porque es necesario para posibiltar el cambio de serie
                ' Perdemos el nº de solicitud para generar alguna etiqueta, pero era poco utilizada y ya no es necesaria

                Dim Numero As Integer
                If _ST.Core.Empresa.Contadores.Existe("TR", serie, "", "", "", "NUMERO,MAXIMO,MINIMO", Nothing) Then
                    Numero = _ST.Core.Empresa.Contadores.DimeNumero("TR", serie, "", "", "", False, False, -1)
                Else
                    Dim parte As String = _Sesion.Db.DimeValorCampo("SELECT PARTE FROM TB_PARTES WHERE PARTE LIKE " & _Sesion.Db.SQL.PonComillas(serie & "-%") & " ORDER BY PARTE DESC")
                    If parte = "" Then
                        Numero = 1
                    Else
                        SL.Datos.VCad(parte, "-")
                        Numero = parte.A_Integer + 1
                    End If
                End If
                Return serie & "-" & Format(Numero, "00000")
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Copies article-master values into the lines of a part, for every line or only the
        ''' article in CodigoDado. The user first edits the field list. The result is True when the
        ''' input box is confirmed, and False on cancel, an empty part or an error.
        ''' </summary>
        Public Shared Function ImportarDatosArticulo(ByVal Parte As String, Optional ByVal CodigoDado As String = "") As Boolean
            ' Actualiza algunos datos del artículo en las líneas del parte
            Dim NumLineas As Integer = 0
            Try
                If Parte = "" Then Return False
                Dim Campos As String = "ETI_PLU,PRECIO_PVP,ETI_PARAMETRO,ETI_EAN_PRE_PESO,ETI_EAN_PRE_IMPORTE,COD_EAN,EAN_FABRICANTE2,UDS_CAJA,ETI_TEXTO_1,ETI_TEXTO_2,ETI_TEXTO_3,ETI_TEXTO_4,ETI_TEXTO_5,ETI_TEXTO_6,ETI_TEXTO_7,ETI_TEXTO_8,ETI_TEXTO_9,ETI_TEXTO_10,ETI_TEXTO_11,ETI_TEXTO_12,ETI_TEXTO_13,ETI_TEXTO_14,ETI_TEXTO_15,ETI_TEXTO_16,ETI_TEXTO_17,ETI_TEXTO_18,ETI_TEXTO_19,ETI_TEXTO_20,DIAS_CADUCIDAD_FRESCO,TARA_BQTA,ETI_EAN_TIPO,TARA,CH_PESO_FIJO,PESO_FIJO,CH_PVP_FIJO,PVP_FIJO,BIZ_GL4A,BIZ_GL4B,BIZ_GL4C,BIZ_GL4D,BIZ_GL4E,CLASEPESO"
                If Util.StrInputBox("CAMPOS A IMPORTAR DEL MAESTRO DE ARTICULOS:", Campos, False, False, "Campos:", False, True, False, False) Then
                    ' WHERE 1=0 returns no rows but still yields the ARTICULOS column schema used
                    ' to check each requested field.
                    Dim dtArt As DataTable = _Sesion.Db.DataTable("SELECT * FROM ARTICULOS WHERE 1=0", Nothing, "Table", False)
                    Dim ListaCampos As New List(Of String)
                    For Each c As String In Campos.Split(","c)
                        Dim NomCampo As String = c.Trim
                        If NomCampo = "" Then Continue For
                        If dtArt Is Nothing OrElse Not dtArt.Columns.Contains(NomCampo) Then
                            ' An unknown field aborts the whole import; the Catch shows the
                            ' message and nothing is updated.
                            Throw New ArgumentException("Campo no encontrado en el maestro de artículos: " & NomCampo)
                        End If
                        ' The column name is taken from the schema, so only names present in
                        ' ARTICULOS reach the query.
                        ListaCampos.Add(dtArt.Columns(NomCampo).ColumnName)
                    Next
                    ' For example, fields "ETI_PLU, TARA" become "A.ETI_PLU,A.TARA".
                    Campos = "A." & String.Join(",A.", ListaCampos)
                    Dim Filtro As String = ""
                    If CodigoDado <> "" Then Filtro = " AND A.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodigoDado)
                    Filtro = "SELECT A.COD_ARTICULO," & Campos & " FROM ARTICULOS AS A,TB_PARTES_PT AS P WHERE A.COD_ARTICULO=P.COD_PIEZAS AND P.PARTE=" & _Sesion.Db.SQL.PonComillas(Parte) & Filtro
                    Dim dt As DataTable = _Sesion.Db.DataTable(Filtro, Nothing, "Table", False)
                    If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                        Dim CodArtActual As String = ""
                        For Each dr As DataRow In dt.Rows
                            Dim s As String = ""
                            For i As Integer = 0 To dt.Columns.Count - 1
                                Dim DestCampo As String = dt.Columns(i).ColumnName
                                ' DBNull.ToString gives an empty string, so null and empty article
                                ' values are left out of the SET list and do not overwrite the
                                ' line.
                                Dim valor As String = dr(i).ToString
                                Select Case DestCampo
                                    Case "COD_EAN" : DestCampo = "EAN_FABRICANTE"
                                    ' COD_ARTICULO is always column 0 of the query, so the key is
                                    ' known before the UPDATE for that row is built. It is blanked
                                    ' so it never enters the SET list.
                                    Case "COD_ARTICULO" : CodArtActual = valor : valor = ""
                                    ' Some article columns are named differently on TB_PARTES_PT,
                                    ' so they are renamed to the line's column here.
                                    Case "DIAS_CADUCIDAD_FRESCO" : DestCampo = "CADF_DIAS"
                                    Case "TARA" : DestCampo = "TARA_CAJA"
                                End Select
                                If valor <> "" Then
                                    If s <> "" Then s = s & ","
                                    ' FormateaValor renders the value as a literal suited to the
                                    ' TB_PARTES_PT column it is written to.
                                    s = s & DestCampo & "=" & _Sesion.Db.Info.FormateaValor("TB_PARTES_PT", DestCampo, valor, True, True, Nothing, Nothing, 0)
                                End If
                            Next
                            If s <> "" Then
                                Filtro = "UPDATE TB_PARTES_PT SET " & s & " WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte) & " AND COD_PIEZAS=" & _Sesion.Db.SQL.PonComillas(CodArtActual)
                                ' Zero affected rows counts as a failure and shows the statement.
                                ' Otherwise the line counter grows by one per article row that was
                                ' updated.
                                If _Sesion.Db.EjecutarSql(Filtro, False) = 0 Then
                                    MsgBox("Error al actualizar datos parte artículo:" & CodArtActual & vbCrLf & Filtro)
                                Else
                                    NumLineas += 1
                                End If
                            End If
                        Next
                    End If
                    ' The count is reported even when it is zero.
                    MsgBox(NumLineas & " líneas actualizas con datos del artículo")
                    Return True
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Opens the generic record editor on the part header. When MaxDifParteDespMat is positive,
        ''' it then checks the days between slaughter and cutting. For example, a maximum of 5 with
        ''' a 7-day gap raises a critical warning. It returns True regardless of what was edited.
        ''' </summary>
        Public Shared Function EditarCabecera(ByVal Codigo As String) As Boolean
            Try
                Dim Filtro As String = "PARTE=" & _Sesion.Db.SQL.PonComillas(Codigo)
                Dim sql As String = "SELECT * FROM TB_PARTES WHERE " & Filtro
                Call (New FEdRegistro).EditarRegistro(_Sesion.Db, sql, "Cabecera de parte", Nothing)
                Dim nMaxDifDespMat As Integer = _ST.Core.ParametroConfiguracion("MaxDifParteDespMat").A_Integer
                If nMaxDifDespMat > 0 Then
                    sql = "SELECT CAST(FECHA_DESPIECE-FECHA_SACRIFICIO AS INT) FROM TB_PARTES WHERE " & Filtro
                    Dim ValorDif As String = _Sesion.Db.DimeValorCampo(sql)
                    ' A missing date makes the difference NULL, which is not numeric, so the user
                    ' is told to check the dates.
                    If IsNumeric(ValorDif) Then
                        If CInt(ValorDif) > nMaxDifDespMat Then MsgBox("Los días entre sacrificio y despiece son mayores que " & nMaxDifDespMat.ToString & vbCrLf & "Diferencia=" & ValorDif, MsgBoxStyle.Critical)
                    Else
                        MsgBox("Compruebe las fechas de sacrificio y despiece. No se han indicado", MsgBoxStyle.Critical)
                    End If
                End If
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Checks the date spacing in days via OLE automation dates. Cutting must fall between
        ''' slaughter+3 and slaughter+7, filleting between slaughter+7 and cutting+10, and expiry no
        ''' later than filleting+7. For example, slaughter on the 1st, cutting on the 5th, filleting
        ''' on the 9th and expiry on the 20th fails only the expiry check, because the 20th is after
        ''' the 16th.
        ''' </summary>
        Public Shared Function EstanFechasOK(ByRef FMatanza As Date, ByRef FDespiece As Date, ByRef FFileteado As Date, ByRef FCaducidad As Date, Optional ByRef RespMalDespiece As Boolean = False, Optional ByRef RespMalFileteado As Boolean = False, Optional ByRef RespMalCaducidad As Boolean = False) As Boolean
            Try
                Dim RespOK As Boolean = True
                If FDespiece < Date.FromOADate(FMatanza.ToOADate + 3) Or FDespiece > Date.FromOADate(FMatanza.ToOADate + 7) Then
                    ' The flags are only ever set to True, so callers must pass them in as False
                    ' to read them reliably.
                    RespMalDespiece = True
                    RespOK = False
                End If
                If FFileteado < Date.FromOADate(FMatanza.ToOADate + 7) Or FFileteado > Date.FromOADate(FDespiece.ToOADate + 10) Then
                    RespMalFileteado = True
                    RespOK = False
                End If
                If FCaducidad > Date.FromOADate(FFileteado.ToOADate + 7) Then
                    RespMalCaducidad = True
                    RespOK = False
                End If
                Return RespOK
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
    End Class
End Class
End Namespace
