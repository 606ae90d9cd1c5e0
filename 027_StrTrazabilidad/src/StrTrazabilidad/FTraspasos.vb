' This form lists the transfer definitions stored in TB_TRASPASOS and runs a chosen one, copying
' rows from a source database into a destination database. EjecutarTraspaso reads the definition's
' connections and follow-up actions, then opens a transaction on the destination and calls
' EjecLineasTraspaso. EjecLineasTraspaso reads the TB_TRASPASO_LIN lines in LINEA order and groups
' them into one TypeTablaExp per destination table. ExportarATabla runs each table's first query
' against the source and builds one INSERT per row through CalculaCadenaInsert. After commit or
' rollback, EjecutaAccion runs the configured actions; values the user typed in BEjecutar_Click
' replace the ~V1~..~V5~ markers in the source queries.
Imports SW.Util
Imports SL.Datos


Namespace StrTrazabilidad
Public Class FTraspasos

    ''' <summary>
    ''' Holds the plan for one destination table: its source queries and, for each query, its field
    ''' mappings. The 2-D arrays are indexed (query number, field slot), and both indexes start at
    ''' 1.
    ''' </summary>
    Private Structure TypeTablaExp
        Public TablaDS As String
        Public NSql As Integer 'NUMERO DE INSERTs y UPDATEs DISTITNTOS EN LA TABLA
        Public iSQL() As String 'TODOS LOS INSERT Y UPDATE DE UNA TABLA
        Public CampoDs(,) As String '(Nsql,NCampos)
        Public CampoOr(,) As String '(Nsql,NCampos)
        Public Sustitucion(,) As String '(Nsql,NCampos)
        Public Formato(,) As String '(Nsql,NCampos)
        Public NCampos() As Integer 'ASOCIACIONES CAMPOS DE UNA TABLA
        ''' <summary>
        ''' Must run before any element is assigned, or the arrays are Nothing. ReDim without
        ''' Preserve clears earlier contents, giving room for query numbers up to 10 and field slots
        ''' up to 100.
        ''' </summary>
        Public Sub Iniciar()
            ReDim iSQL(10)
            ReDim CampoDs(10, 100)
            ReDim CampoOr(10, 100)
            ReDim Sustitucion(10, 100)
            ReDim Formato(10, 100)
            ReDim NCampos(10)
        End Sub
    End Structure

    Private Sub FTraspasos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try

            ' The handler is attached before the list is loaded, and any failure in either call is
            ' reported through MostrarError.
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTraspaso)
            Me.RellenaLista()


        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads LV with every transfer definition ordered by CODIGO. The load form, the refresh
    ''' button and the grid editor all call it.
    ''' </summary>
    Private Function RellenaLista() As Boolean
        Try
            Dim S As String = "SELECT * FROM TB_TRASPASOS ORDER BY CODIGO"
            _Sesion.Db.LV_Rellenar(LV, S, Nothing, Nothing, True, 0, True, False)
        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Function

    Private Sub BLista_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BLista.Click
        Me.RellenaLista()
    End Sub

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BCopiar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCopiar.Click
        SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    ''' <summary>
    ''' Nv counts every VARIABLEn column, including empty ones, so prompt numbers match column
    ''' positions. For example, if VARIABLE1 is empty and VARIABLE2 is "Fecha", the only prompt is
    ''' "Variable 2:Fecha" and its answer goes to Var(2), which replaces ~V2~. Var(0) is never used,
    ''' and unprompted variables stay Nothing.
    ''' </summary>
    Private Sub BEjecutar_Click(sender As Object, e As EventArgs) Handles BEjecutar.Click
        Try
            Dim Var(5) As String
            Dim Nv As Integer


            Dim CodTraspaso$ = TTraspaso.Text
            ' Apostrophes in the code are doubled so the value stays one quoted literal in the
            ' SQL.
            Dim sSQL$ = "SELECT VARIABLE1,VARIABLE2,VARIABLE3,VARIABLE4,VARIABLE5 FROM TB_TRASPASOS WHERE CODIGO='" & Replace(CodTraspaso, "'", "''") & "'"
            Dim R = _Sesion.Db.DimeValorCampos(sSQL)
            If R IsNot Nothing Then
                For Each ValorDef In R
                    Nv += 1
                    Dim Definicion$ = ValorDef.ToString
                    If Definicion <> "" Then
                        Var(Nv) = InputBox("Variable " & Nv & ":" & Definicion)
                    End If
                Next
                ' When the code is not found, R is Nothing and nothing runs or is shown.
                If Me.EjecutarTraspaso(TTraspaso.Text, Var(1), Var(2), Var(3), Var(4), Var(5)) Then
                    DarMensaje("OK")
                End If
            End If
        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BLinTraspaso_Click(sender As Object, e As EventArgs) Handles BLinTraspaso.Click
        Try
            Dim G As New SW.FGrDatos

            ' Shows the mapping lines of the code in TTraspaso, in the same LINEA order that
            ' EjecLineasTraspaso uses.
            Dim S$ = "SELECT * FROM TB_TRASPASO_LIN WHERE CODIGO='" & Replace(TTraspaso.Text, "'", "''") & "' ORDER BY LINEA"
            G.MostrarLista(_Sesion.Db, S, "EVDEBEX. LINEAS DE TRASPASO " & TTraspaso.Text, True, True, False, False, False, Nothing)
        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BTraspaso_Click(sender As Object, e As EventArgs) Handles BTraspaso.Click
        ' Lets the user pick a row of TB_TRASPASOS, and its CODIGO fills TTraspaso.
        _ST.Core.Utilidades.Seleccionar(TTraspaso, "*", "TB_TRASPASOS", "", "", "CODIGO", "Seleccione traspaso", False, Nothing, "")
    End Sub


    Private Sub BEvdebexTraspaso_Click(sender As Object, e As EventArgs) Handles BEvdebexTraspaso.Click
        Try
            Dim G As New SW.FGrDatos

            Dim S$ = "SELECT * FROM TB_TRASPASOS ORDER BY CODIGO"
            ' LV is reloaded after the grid call returns.
            G.MostrarLista(_Sesion.Db, S, "EVDEBEX.TRASPASOS", False, True, False, False, False, Nothing)
            Me.RellenaLista()
        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when every line exported and the commit was issued. A failed connection,
    ''' failed rows or an exception give False, and an unknown code shows a message and also returns
    ''' False.
    ''' </summary>
    Public Function EjecutarTraspaso(ByRef CodTraspaso As String, Optional ByRef Var1 As String = "", Optional ByRef Var2 As String = "", Optional ByRef Var3 As String = "", Optional ByRef Var4 As String = "", Optional ByRef Var5 As String = "") As Boolean
        Try
            'TRASPASA DATOS ENTRE DOS BASES DE DATOS

            Dim DbOrig As SW.__DB
            Dim DbDest As SW.__DB

            Dim CBase As String
            Dim ChAuto As Boolean
            Dim Ok As Boolean
            Dim Acc1Ok As String
            Dim Acc2Ok As String
            Dim Acc3Ok As String
            Dim Acc1Fallo As String
            Dim Acc2Fallo As String

            ' Bt is a fresh ADO connection built from the session's connection string, and it
            ' serves as the default for an empty BASE_ORIGEN or BASE_DESTINO.
            Dim Bt As New SW.__DB(SW.__DB.TiposConexion.ADO, _Sesion.Db.CnxCadena, "", Nothing, "", "", 45, "")

            If Bt.Conectar = False Then MsgBox("Error conectando") : Return False

            Dim sSQL$ = "SELECT BASE_ORIGEN,BASE_DESTINO,CH_ACTUALIZAR,ACCION1_OK,ACCION2_OK,ACCION3_OK,ACCION1_FALLO,ACCION2_FALLO FROM TB_TRASPASOS WHERE CODIGO='" & Replace(CodTraspaso, "'", "''") & "'"
            Dim R = _Sesion.Db.DimeValorCampos(sSQL)
            If R IsNot Nothing Then
                CBase = R(0).ToString
                ' An empty BASE_ORIGEN means Bt, and any other text is used as an ODBC connection
                ' string. When both bases are empty, DbOrig and DbDest are the same Bt object.
                If CBase = "" Then DbOrig = Bt Else If InStr(CBase, ";") Then DbOrig = New SW.__DB(SW.__DB.TiposConexion.ODBC, CBase, "", Nothing, "", "", 45, "") Else DbOrig = New SW.__DB(SW.__DB.TiposConexion.ODBC, CBase, "", Nothing, "", "", 45, "")
                CBase = R(1).ToString
                If CBase = "" Then DbDest = Bt Else If InStr(CBase, ";") Then DbDest = New SW.__DB(SW.__DB.TiposConexion.ODBC, CBase, "", Nothing, "", "", 45, "") Else DbDest = New SW.__DB(SW.__DB.TiposConexion.ODBC, CBase, "", Nothing, "", "", 45, "")

                If DbOrig Is Nothing OrElse DbOrig.Conectar = False Then MsgBox("Mal conectado al origen") : Return False
                If DbDest Is Nothing OrElse DbDest.Conectar = False Then MsgBox("Mal conectado al destino") : Return False

                ChAuto = _Sesion.Db.A_Boolean(R(2))
                ' The five action strings are read by position, following the SELECT list. An
                ' empty action is ignored by EjecutaAccion.
                Acc1Ok = R(3).ToString
                Acc2Ok = R(4).ToString
                Acc3Ok = R(5).ToString
                Acc1Fallo = R(6).ToString
                Acc2Fallo = R(7).ToString

                ' The transaction is on the destination's connection, which writes the rows.
                DbDest.Transaccion("B")
                Ok = Me.EjecLineasTraspaso(CodTraspaso, DbOrig, DbDest, Var1, Var2, Var3, Var4, Var5)
                If Ok Then
                    ' Success actions run before the commit, inside the destination transaction.
                    ' Their results are ignored, so a failing action does not stop the commit.
                    Me.EjecutaAccion(DbOrig, DbDest, Acc1Ok) : Me.EjecutaAccion(DbOrig, DbDest, Acc2Ok) : Me.EjecutaAccion(DbOrig, DbDest, Acc3Ok)
                    DbDest.Transaccion("C")
                    Return True
                Else
                    ' Failure actions run after the rollback, so what they write stays.
                    DbDest.Transaccion("R")
                    Me.EjecutaAccion(DbOrig, DbDest, Acc1Fallo) : Me.EjecutaAccion(DbOrig, DbDest, Acc2Fallo)
                    Return False
                End If
            Else
                MsgBox("TRASPASO NO DEFINIDO: " & CodTraspaso)
            End If
        Catch ex As Exception : _Sesion.Db.Transaccion("R") : MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds the TypeTablaExp plan from the line table and then exports table by table. Columns
    ''' 2..4 are concatenated into the source SQL, 5 is the source field, 6 the destination table,
    ''' and 7 the destination field. A line with blank SQL or a blank table inherits them from the
    ''' previous line.
    ''' </summary>
    Private Function EjecLineasTraspaso(ByRef CodTraspaso As String, ByRef DbOrigen As SW.__DB, ByRef DbDestino As SW.__DB, ByRef V1$, ByRef V2$, ByRef V3$, ByRef V4$, ByRef V5$) As Boolean
        Try
            Dim SOr$ = ""
            Dim SDS$ = ""
            Dim CampoOr$ = ""
            Dim CampoDs$ = ""
            Dim TablaDs$ = ""
            Dim TablaDsAnterior$ = ""
            Dim V As Integer
            Dim Sust$
            Dim Form$
            ' Index 0 is never initialised, because NTabla is incremented before its first use, so
            ' up to 10 destination tables fit.
            Dim TTrasp(10) As TypeTablaExp
            Dim NCampos(10) As Integer
            Dim EstaACI As Boolean
            Dim NTabla As Integer
            Dim NInsert As Integer
            Dim NCampo As Integer
            Dim Nsql As Integer

            Dim S$ = "SELECT * FROM TB_TRASPASO_LIN WHERE CODIGO='" & Replace(CodTraspaso, "'", "''") & "' ORDER BY LINEA"
            Dim T = _Sesion.Db.DataTable(S, Nothing, "Table", False)
            If T IsNot Nothing Then
                For Each Linea As DataRow In T.Rows
                    SOr = Linea(2).ToString & Linea(3).ToString & Linea(4).ToString
                    CampoOr = Linea(5).ToString
                    CampoDs = Linea(7).ToString
                    TablaDs = Linea(6).ToString
                    Sust = Linea("SUSTITUCION").ToString
                    Form = Linea("FORMATO").ToString

                    ' SDS already has its variables substituted, so an inherited query compares
                    ' equal at the SOr <> SDS check and stays in the same query slot.
                    If SOr = "" Then SOr = SDS
                    If TablaDs = "" Then TablaDs = TablaDsAnterior

                    ' Apostrophes in the user values are doubled, so each value stays inside a
                    ' quoted literal in the source SQL.
                    SOr = SOr.Replace("~V1~", Replace(V1, "'", "''"))
                    SOr = SOr.Replace("~V2~", Replace(V2, "'", "''"))
                    SOr = SOr.Replace("~V3~", Replace(V3, "'", "''"))
                    SOr = SOr.Replace("~V4~", Replace(V4, "'", "''"))
                    SOr = SOr.Replace("~V5~", Replace(V5, "'", "''"))

                    ' A new entry starts only when the table differs from the previous line's, so
                    ' lines for one table must be consecutive. Otherwise a second entry for the
                    ' same table is built and exported separately.
                    If TablaDs <> TablaDsAnterior Then
                        NTabla += 1 : NInsert = 1 : Nsql = 1
                        TTrasp(NTabla).Iniciar()
                        TTrasp(NTabla).iSQL(Nsql) = SOr : TTrasp(NTabla).TablaDS = TablaDs

                    Else
                        ' Only consecutive identical SQL is merged. NInsert keeps counting across
                        ' queries of one table, so with lines (Q1,f1),(Q1,f2),(Q2,f3) the fields
                        ' land in slots (1,1),(1,2),(2,3), giving NCampos(1)=2 and NCampos(2)=3.
                        ' Empty slots are skipped later by the Len check.
                        If SOr <> SDS Then
                            Nsql += 1
                            TTrasp(NTabla).iSQL(Nsql) = SOr
                        End If
                        NInsert += 1
                    End If

                    ' "*" expands to every column of the table named in the query's FROM, read
                    ' from the destination's schema. Each column maps to the same name, with this
                    ' line's substitution and format. With NInsert=1 and three columns, slots 2..4
                    ' are filled, slot 1 stays empty, and NInsert becomes 4.
                    If CampoOr = "*" Then
                        Dim TablaOr$ = SL.__DB.__SQL.__Select_DimeTablas(SOr, "", "")
                        Dim k As Integer = 0
                        Dim DT = DbDestino.Info.DimeCampos(TablaOr)
                        For Each DR As DataRow In DT.Rows
                            k += 1
                            CampoOr = DR(0).ToString
                            CampoDs = CampoOr
                            TTrasp(NTabla).Sustitucion(Nsql, NInsert + k) = Sust
                            TTrasp(NTabla).Formato(Nsql, NInsert + k) = Form
                            TTrasp(NTabla).CampoOr(Nsql, NInsert + k) = CampoOr
                            TTrasp(NTabla).CampoDs(Nsql, NInsert + k) = CampoDs
                            TTrasp(NTabla).NCampos(Nsql) = NInsert + k
                            TTrasp(NTabla).NSql = Nsql
                        Next
                        NInsert += k
                    Else
                        TTrasp(NTabla).Formato(Nsql, NInsert) = Form
                        TTrasp(NTabla).Sustitucion(Nsql, NInsert) = Sust
                        TTrasp(NTabla).CampoOr(Nsql, NInsert) = CampoOr
                        TTrasp(NTabla).CampoDs(Nsql, NInsert) = CampoDs
                        TTrasp(NTabla).NCampos(Nsql) = NInsert
                        TTrasp(NTabla).NSql = Nsql
                    End If
                    TablaDsAnterior = TablaDs
                    SDS = SOr
                Next
            End If

            ' Tables export in plan order, and the first failure shows a message and leaves the
            ' function, which then returns False.
            For I As Integer = 1 To NTabla
                If ExportarATabla(DbOrigen, DbDestino, TTrasp, I) Then
                Else MsgBox("ERROR EXPORTANDO") : Exit Function
                End If
            Next
            ' EstaACI is never set, so reaching this point returns True.
            If EstaACI = False Then Return True

        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' iSQL(1) drives the export: each of its rows becomes one INSERT. Queries 2..NSql are re-run
    ''' for every driving row, and only their first row supplies fields. An empty result for one of
    ''' them throws at Rows(0), which lands in the catch and gives False.
    ''' </summary>
    Private Function ExportarATabla(ByRef DbOrigen As SW.__DB, ByRef DbDestino As SW.__DB, ByRef TTrasp() As TypeTablaExp, ByRef I As Integer) As Boolean
        Dim Fallo As Boolean
        Dim SSQL$ = ""
        Try
            'TIPO RECORDSET TRASPASO
            Dim TablDst$ = TTrasp(I).TablaDS
            If TTrasp(I).NSql > 0 Then
                Dim k As Integer
                Dim TT = DbOrigen.DataTable(TTrasp(I).iSQL(1), Nothing, "Table", False)
                If TT IsNot Nothing Then
                    For Each DT2 As DataRow In TT.Rows
                        ' This empty skeleton is handed to ColocarCampoINSERT once for each mapped
                        ' field.
                        SSQL = "INSERT INTO " & TablDst & " () VALUES ()"
                        Dim InsOk As Boolean = CalculaCadenaInsert(DbDestino, SSQL, TTrasp, I, 1, DT2, TablDst)
                        For k = 2 To TTrasp(I).NSql
                            Dim Sel = DbOrigen.DataTable(TTrasp(I).iSQL(k), Nothing, "Table", False)
                            If Sel IsNot Nothing Then
                                If Not CalculaCadenaInsert(DbDestino, SSQL, TTrasp, I, k, Sel.Rows(0), TablDst) Then InsOk = False
                            Else

                            End If
                        Next
                        ' A failed row shows its SQL and sets Fallo, but the remaining rows are
                        ' still tried. The False result then makes the caller roll back.
                        If InsOk AndAlso DbDestino.EjecutarSql(SSQL, False) Then
                        Else
                            MsgBox("Fallo al guardar registro:" & vbLf & SSQL) : Fallo = True
                        End If
                    Next
                End If
            End If
            If Fallo = False Then Return True
        Catch ex As Exception : MostrarError(ex, "")
            ' The log gets the error text and the last SQL that was built.
            EscribeLog("Traspaso de datos:", Err.Description, SSQL, "", "")
        End Try
    End Function

    ''' <summary>
    ''' Walks field slots 1..NCampos(S) of query S and adds each mapped value to SSQL. A source
    ''' beginning with a double quote is a constant. A source starting with "~NOW~" is the current
    ''' date, with time when the rest contains ":", as in "~NOW~hh:mm". Anything else is a column
    ''' matched case-insensitively in DT2, and an unmatched name adds nothing. Returns True unless
    ''' an exception occurs.
    ''' </summary>
    Private Function CalculaCadenaInsert(DbDestino As SW.__DB, ByRef SSQL$, ByRef TTrasp() As TypeTablaExp, ByRef I As Integer, ByRef S As Integer, ByRef DT2 As DataRow, ByRef Tabla_Ds$) As Boolean
        Try
            Dim k As Integer
            Dim J As Integer
            Dim Col As Integer
            Dim CampoOr$, CampoDs$, Sust$, Form$
            Dim ValorOrigen$
            Dim SustBuscado(30) As String
            Dim SustNuevo(30) As String
            Dim EntradaSust$
            Dim Nm As Integer
            Dim NCampos As Integer

            NCampos = TTrasp(I).NCampos(S)
            For J = 1 To NCampos
                CampoOr = TTrasp(I).CampoOr(S, J)
                CampoDs = TTrasp(I).CampoDs(S, J)
                Sust = TTrasp(I).Sustitucion(S, J)
                Form = TTrasp(I).Formato(S, J)
                Nm = 0
                ' Substitutions are "value~replacement" entries separated by ";". The cap of 30
                ' matches the size of SustBuscado and SustNuevo (index 1..30).
                Do While Sust <> ""
                    Nm += 1
                    If Nm > 30 Then Nm = 30 : MsgBox("Demasiadas sustituciones") : Exit Do
                    EntradaSust = VCad(Sust, ";")
                    ValorOrigen = VCad(EntradaSust, "~")
                    SustBuscado(Nm) = ValorOrigen
                    SustNuevo(Nm) = EntradaSust
                Loop
                If Len(CampoOr) > 0 Then
                    Select Case CampoOr.Substring(0, 1)
                        Case """" 'CAMPO TEXTO
                            CampoOr = CampoOr.Substring(1)
                            If CampoOr.Substring(CampoOr.Length - 1) = """" Then CampoOr = CampoOr.Substring(0, CampoOr.Length - 1)
                            If Form <> "" Then CampoOr = Format(CampoOr, Form)
                            Dim strValorFormateado = DbDestino.Info.FormateaValor(Tabla_Ds, CampoDs, CampoOr, True, True, Nothing, Nothing, 0)
                            SSQL = DbDestino.SQL.ColocarCampoINSERT(SSQL, CampoDs, strValorFormateado, False)
                        Case "~" ' FECHA
                            ' Any other text starting with "~" adds no field.
                            If Len(CampoOr) > 4 AndAlso UCase(CampoOr.Substring(0, 5)) = "~NOW~" Then
                                Dim F$ = CampoOr.Substring(5)
                                Dim hora As Boolean = False
                                If InStr(F, ":") > 0 Then hora = True
                                SSQL = DbDestino.SQL.ColocarCampoINSERT(SSQL, CampoDs, (DbDestino.SQL.A_Fecha(_ST.Core.DimeFecha(False), hora)), False)
                            End If
                        Case Else
                            For Col = 0 To DT2.Table.Columns.Count - 1
                                If UCase(DT2.Table.Columns(Col).ColumnName) = UCase(CampoOr) Then
                                    ValorOrigen = DT2.Item(Col).ToString
                                    ' Matching trims and ignores case, so " s " matches "S". The
                                    ' first match wins, and substitution happens before Format is
                                    ' applied.
                                    For k = 1 To Nm
                                        If Trim(UCase(ValorOrigen)) = Trim(UCase(SustBuscado(k))) Then ValorOrigen = SustNuevo(k) : Exit For
                                    Next
                                    If Form <> "" Then ValorOrigen = Format(ValorOrigen, Form)
                                    Dim strValorFormateadoOtro = DbDestino.Info.FormateaValor(Tabla_Ds, CampoDs, ValorOrigen, True, True, Nothing, Nothing, 0)
                                    SSQL = DbDestino.SQL.ColocarCampoINSERT(SSQL, CampoDs, strValorFormateadoOtro, False)
                                    Exit For
                                End If
                            Next
                    End Select
                End If
            Next
            Return True
        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Dispatches on the first six characters, ignoring case. "MSGBOX" shows the rest ("MSGBOXFin"
    ''' shows "Fin"), "UPDATE" runs the whole text on the source, and "ORIGEN" or "DESTIN" pass the
    ''' text to VCad with "." and then execute Accion on the source or destination. "FLASH" drops
    ''' six characters ("FLASH Hecho" shows "Hecho"). Text of five or fewer characters does nothing,
    ''' and an unknown prefix or failed SQL returns False.
    ''' </summary>
    Private Function EjecutaAccion(ByVal DbOrigen As SW.__DB, ByRef DbDestino As SW.__DB, ByVal Accion As String) As Boolean
        Try
            If Accion <> "" Then
                If Len(Accion) > 5 Then
                    Select Case UCase(Accion.Substring(0, 6))
                        Case "MSGBOX"
                            MsgBox(Microsoft.VisualBasic.Right(Accion, Len(Accion) - 6))
                            Return True
                        Case "UPDATE"
                            If DbOrigen.EjecutarSql(Accion, False) Then Return True
                        Case "ORIGEN"
                            Dim V$ = VCad(Accion, ".")
                            If DbOrigen.EjecutarSql(Accion, False) Then Return True
                        Case "DESTIN"
                            Dim V$ = VCad(Accion, ".")
                            If DbDestino.EjecutarSql(Accion, False) Then Return True
                        Case Else
                            If UCase(Accion.Substring(0, 5)) = "FLASH" Then
                                DarMensaje(Microsoft.VisualBasic.Right(Accion, Len(Accion) - 6))
                                Return True
                            End If
                    End Select
                End If
            End If
        Catch ex As Exception : MostrarError(ex, "")
        End Try
    End Function

    Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LV.SelectedIndexChanged
        Try
            ' When the selection empties, SelectedItems(0) throws, and the empty catch leaves
            ' TTraspaso unchanged.
            TTraspaso.Text = LV.SelectedItems(0).Text
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
