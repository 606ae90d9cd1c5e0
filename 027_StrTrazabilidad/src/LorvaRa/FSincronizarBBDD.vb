' Compares an external SQL Server database, named in the form's text boxes, with the session
' database and gathers SQL statements that would bring the session database into line.
' BLanzarProceso_Click reads both sides and fills LVSql with one row per statement: table or
' column additions, configuration inserts, and pending predefined statements. Statements can come
' from the copied update table. BBorrarSql_Click lets the user drop rows. BEjecutar_Click runs
' what remains against the session database. LVSql is the state shared by these handlers, and the
' action buttons are enabled only after an analysis lists at least one statement.
Namespace LorvaRa
Public Class FSincronizarBBDD
    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Joins the four values into a semicolon-separated connection string, for example server "srv"
    ''' and database "db" give "database=db;server=srv;user=...;password=...;". It wraps that string
    ''' in a new SW.__DB without connecting. On an exception it shows the error, passes its text
    ''' back through the ByRef RespError, and returns Nothing, which the caller tests.
    ''' </summary>
    Private Function ConectarConSqlStr(ByVal Servidor As String, ByVal BaseDatos As String, ByVal Usuario As String, ByVal Password As String, Optional ByRef RespError As String = "") As SW.__DB
        Try
            Dim Cnx As String
            Cnx = "database=" & BaseDatos & ";server=" & Servidor & ";user=" & Usuario & _
                ";password=" & Password & ";"
            ConectarConSqlStr = New SW.__DB(SL.__DB.TiposConexion.SqlServer, Cnx, "")
        Catch Err As Exception
            SW.Util.MostrarError(Err)
            RespError = Err.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the analysis in stages: table structure, update-script rows, configuration parameters,
    ''' then predefined statements. Each stage logs a timestamped line to ListInfo and refreshes the
    ''' form so progress is visible during the long, blocking work.
    ''' </summary>
    Private Sub BLanzarProceso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLanzarProceso.Click
        Try
            _ST.ComprobarEstructura(True)
            Dim DbSql As SW.__DB

            ' Opens a second handle on the session's own connection string, used as the comparison
            ' target. If it fails to connect, the handler returns before any list is cleared.
            DbSql = New SW.__DB(SL.__DB.TiposConexion.SqlServer, _Sesion.Db.CnxCadena, "")
            If Not DbSql.Conectar Then
                MsgBox("Error conectando")
                Return
            End If

            Dim Error_ As String = ""
            Dim Servidor$ = Me.TServidor.Text, BaseDatos$ = Me.TBaseDatos.Text, Usuario$ = Me.TUsuario.Text, Password$ = Me.TPassword.Text
            ' Only server and database are required, and user and password may be empty. This
            ' check runs before the lists are cleared, so earlier results stay visible on this
            ' error.
            If Servidor = "" Or BaseDatos = "" Then MsgBox("Servidor, base de datos incorrecto") : Return
            Me.ListInfo.Items.Clear()
            Me.LVSql.Items.Clear()
            Me.ListInfo.Items.Add(Format(Now, "G") & " Iniciando conexión con STR")
            Me.LabelInfo.Text = "Conectando a STR ..."
            Me.Refresh()
            Dim DbSqlStr As SW.__DB = ConectarConSqlStr(Servidor, BaseDatos, Usuario, Password, Error_)
            If DbSqlStr Is Nothing Then
                ListInfo.Items.Add(Format(Now, "G") & " Error conectando a STR:" & Error_)
            Else
                Dim SqlNal As Boolean
                ' SqlNal is true only for an Odbc session connection and is passed on to the field
                ' comparison.
                If _Sesion.Db.TipoConexion = SL.__DB.TiposConexion.Odbc Then SqlNal = True

                Me.LabelInfo.Text = "Leyendo estrutura BBDD ..."
                Me.LabelInfo.Refresh()
                ListInfo.Items.Add(Format(Now, "G") & " Conectado a STR-SQL")
                Dim TbStr As DataTable = DbSqlStr.Info.Tablas
                ' Column 2 of each table-info row is taken as the table name. Empty names and
                ' DTPROPERTIES are skipped before any comparison.
                For Each R As DataRow In TbStr.Rows
                    Dim Tabla As String = R(2).ToString
                    Me.LabelInfo.Text = "Comprobando tabla " & Tabla & " ..."
                    Me.Refresh()
                    If Tabla = "" Then Continue For
                    Select Case Tabla.ToUpper
                        Case "DTPROPERTIES" : Continue For
                        Case Else

                    End Select
                    If _Sesion.Db.Info.ExisteTabla(, , Tabla) Then
                        Dim Sql$ = ""
                        ' Sql is filled by reference with the column definitions missing from the
                        ' session table. A non-empty result becomes an ALTER TABLE statement on
                        ' the prefixed table name.
                        SL.__DB.__CompararCampos(DbSqlStr, DbSql, Tabla, Tabla, True, , , , SqlNal, Sql)
                        If Sql <> "" Then
                            ListInfo.Items.Add(Format(Now, "G") & " Faltan campos " & Sql)
                            Dim Nombre$ = _Sesion.Db.SQL.ColocarPrefijoTabla(Tabla)
                            ' Every LVSql row holds the kind as its text, a name in sub-item 1 and
                            ' the SQL in sub-item 2. BEjecutar_Click reads sub-item 2, so this
                            ' order must be kept.
                            Dim Item As New ListViewItem("Campos")
                            Item.SubItems.Add(Tabla) : Item.SubItems.Add("ALTER TABLE " & Nombre & " ADD " & Sql)
                            LVSql.Items.Add(Item)
                        End If
                    Else
                        ListInfo.Items.Add(Format(Now, "G") & " No existe " & Tabla)
                        Dim Item As New ListViewItem("Tabla")
                        Item.SubItems.Add(Tabla)
                        ' A table absent from the session database gets a CREATE TABLE built from
                        ' the source table's SELECT * shape, under the session's prefixed name.
                        Dim Sql As String = DbSqlStr.InstruccionSql_CreateTable("SELECT * FROM " & Tabla, _Sesion.Db.SQL.ColocarPrefijoTabla(Tabla), True)
                        Item.SubItems.Add(Sql) : LVSql.Items.Add(Item)
                    End If
                Next
                ListInfo.Items.Add(Format(Now, "G") & " Importando instrucciones SQL adicionales")
                LabelInfo.Text = "Importando instrucciones SQL adicionales"
                Me.Refresh()
                ' Copies each source update row whose Codigo is not yet in the session table. A
                ' Nothing result skips the copy stage entirely.
                Dim DtSqlAct As DataTable = DbSqlStr.DataTable("SELECT Codigo,Descripcion,InstruccionSql FROM " & DbSqlStr.SQL.ColocarPrefijoTabla("TbSqlActualizacion") & " ORDER BY Codigo")
                If DtSqlAct Is Nothing Then

                Else
                    For Each R As DataRow In DtSqlAct.Rows
                        ' Quotes are doubled so that a code such as O'Neil becomes O''Neil inside
                        ' the literal. An empty lookup result is treated as a missing record.
                        Dim Codigo As String = _Sesion.Db.DimeValorCampo("SELECT Codigo FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbSqlActualizacion") & " WHERE Codigo='" & Replace(R(0).ToString, "'", "''") & "'")
                        If Codigo = "" Then DbSqlStr.CopiarRegistro(_Sesion.Db, "TbSqlActualizacion", _Sesion.Db.SQL.ColocarPrefijoTabla("TbSqlActualizacion"), R)
                    Next
                End If

                ListInfo.Items.Add(Format(Now, "G") & " Importando parámetros de configuración")
                LabelInfo.Text = "Importando parámetros de configuración"
                Me.Refresh()

                ' The same columns are read from both databases, so PARAMETRO is column 0 in both
                ' tables.
                Dim SqlParam$ = "SELECT DISTINCT PARAMETRO,TIPO,VALOR,DESCRIPCION FROM " & DbSqlStr.SQL.ColocarPrefijoTabla("TB_CONFIG") & " ORDER BY PARAMETRO"
                Dim DtParam As DataTable = DbSqlStr.DataTable(SqlParam)

                ListInfo.Items.Add(Format(Now, "G") & " Leyendo parámetros existentes")
                LabelInfo.Text = "Leyendo parámetros de configuración"
                Me.Refresh()
                Dim DtParamSql As DataTable = _Sesion.Db.DataTable("SELECT DISTINCT PARAMETRO,TIPO,VALOR,DESCRIPCION FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TB_CONFIG") & " ORDER BY PARAMETRO")

                ' Nested linear scan: each source parameter is matched case-insensitively through
                ' UCase against every session parameter, so "Idioma" matches "IDIOMA". Only
                ' unmatched parameters produce an INSERT row.
                Dim Cont As Integer
                While Cont < DtParam.Rows.Count
                    Dim Rp As DataRow = DtParam.Rows(Cont), Param_$ = Rp(0).ToString
                    LabelInfo.Text = "Comparando " & Param_
                    Me.Refresh()
                    Dim Cont2 As Integer = 0, ExisteRegistro As Boolean = False
                    While Cont2 < DtParamSql.Rows.Count
                        Dim Param2$ = DtParamSql.Rows(Cont2)(0).ToString
                        If UCase(Param2) = UCase(Param_) Then
                            ExisteRegistro = True
                            Exit While
                        End If
                        Cont2 += 1
                    End While
                    If Not ExisteRegistro Then
                        Dim Item As New ListViewItem("Parametros")
                        Item.SubItems.Add(Rp(0).ToString)
                        Dim sqlins As String
                        ' The statement starts with empty column and value lists. It is passed
                        ' through ColocarCampoINSERT once per column, each result feeding the next
                        ' call. PERFIL, USUARIO and PUESTO are fixed to "*", and the rest come
                        ' from the source row.
                        sqlins = "INSERT INTO " & _Sesion.Db.SQL.ColocarPrefijoTabla("TB_CONFIG") & " () VALUES ()"
                        sqlins = _Sesion.Db.SQL.ColocarCampoINSERT(sqlins, "PERFIL", "*", True)
                        sqlins = _Sesion.Db.SQL.ColocarCampoINSERT(sqlins, "USUARIO", "*", True)
                        sqlins = _Sesion.Db.SQL.ColocarCampoINSERT(sqlins, "PUESTO", "*", True)
                        sqlins = _Sesion.Db.SQL.ColocarCampoINSERT(sqlins, "PARAMETRO", Param_, True)
                        sqlins = _Sesion.Db.SQL.ColocarCampoINSERT(sqlins, "TIPO", Rp(1).ToString, True)
                        sqlins = _Sesion.Db.SQL.ColocarCampoINSERT(sqlins, "VALOR", Rp(2).ToString, True)
                        sqlins = _Sesion.Db.SQL.ColocarCampoINSERT(sqlins, "DESCRIPCION", Rp(3).ToString, True)
                        Item.SubItems.Add(sqlins) : LVSql.Items.Add(Item)
                    End If
                    Cont += 1
                End While

                ListInfo.Items.Add(Format(Now, "G") & " Desconectado de STR-SQL")

                ' Lists session update statements never stamped with FechaEjecucion, by code
                ' order. Rows copied above are included here too when their FechaEjecucion is
                ' null.
                Dim DtSqlPre As DataTable = _Sesion.Db.DataTable("SELECT Descripcion,InstruccionSql FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbSqlActualizacion") & " WHERE FechaEjecucion IS NULL ORDER BY CODIGO")
                If Not DtSqlPre Is Nothing Then
                    For Each R As DataRow In DtSqlPre.Rows
                        Dim Item As New ListViewItem("Sql predef.")
                        Item.SubItems.Add(R(0).ToString) : Item.SubItems.Add(R(1).ToString)
                        LVSql.Items.Add(Item)
                    Next
                End If
                ' The buttons are enabled only when something was listed. Nothing in this handler
                ' disables them again.
                If LVSql.Items.Count > 0 Then Me.BEjecutar.Enabled = True : Me.ChConfirmar.Enabled = True : Me.BBorrarSql.Enabled = True
            End If
        Catch Err As Exception
            SW.Util.MostrarError(Err)
        End Try
        ' Outside the Try, so the status label is cleared after errors as well.
        Me.LabelInfo.Text = ""
    End Sub

    Private Sub ListInfo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListInfo.DoubleClick
        Try
            ' With no selection, SelectedItem is Nothing and the resulting exception is swallowed
            ' by the empty Catch.
            Dim Inf$ = ListInfo.SelectedItem.ToString
            If Inf = "" Then Exit Sub
            MsgBox(Inf)
        Catch Err As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs each listed statement in list order against the session database. When the confirm box
    ''' is enabled and checked, an InputBox shows each statement for editing first. An exception
    ''' ends the loop: statements already run stay applied, the list is kept, and nothing is
    ''' stamped.
    ''' </summary>
    Private Sub BEjecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEjecutar.Click
        Try
            Dim Msg$

            Dim Errores$ = ""
            For Each ItemSql As ListViewItem In LVSql.Items
                Dim Sql$ = ItemSql.SubItems(2).Text
                If ChConfirmar.Enabled And ChConfirmar.Checked Then
                    Sql = InputBox("Instrucción SQL", , Sql)
                End If
                _Sesion.Db.EjecutarSql(Sql)
            Next
            If Errores = "" Then
                Errores = " sin errores"
                ' After the loop completes, every unstamped update row gets the current date and
                ' the list is emptied, so the same predefined statements are not offered again.
                _Sesion.Db.EjecutarSql("UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbSqlActualizacion") & " SET  FechaEjecucion=" _
                    & _Sesion.Db.SQL.A_Fecha(Now, True) & " WHERE FechaEjecucion IS NULL")
                LVSql.Items.Clear()
            End If
            Msg = "Se han ejecutado las instrucciones SQL " & Errores
            MsgBox(Msg)
            ListInfo.Items.Add(Format(Now, "G") & Msg)
        Catch Err As Exception
            SW.Util.MostrarError(Err)
        End Try
    End Sub

    Private Sub BBorrarSql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrarSql.Click
        Try
            ' Only the selected rows are removed, and BEjecutar_Click runs whatever stays in the
            ' list.
            For Each Item As ListViewItem In Me.LVSql.SelectedItems
                Me.LVSql.Items.Remove(Item)
            Next
        Catch Err As Exception
            SW.Util.MostrarError(Err)
        End Try
    End Sub

    Private Sub FSincronizarBBDD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch Err As Exception
            SW.Util.MostrarError(Err)
        End Try
    End Sub

End Class
End Namespace
