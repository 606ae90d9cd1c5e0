' A Windows form for writing and running SQL against a database connection, and for keeping saved
' statements in a tree of chapters. The chapters and statements live in the tables UT_SqlCapitulos
' and UT_SqlSentencias, which __ComprobarEstructura can create or check. RellenaCapitulos loads
' both tables into one tree; focusing a node runs Rellenar, which loads the statement into the
' editor or clears it. Edits enable the save and cancel buttons, and that enabled state is what
' PuedoRellenar checks before the editor is overwritten. EjecutarSql picks a connection with
' DbFinal, then either shows the result in a grid or executes it, optionally inside a transaction
' the user confirms.
Imports System.Data.SqlClient
Imports System.Text
Imports SL
Imports StrExtensiones

Public Class XF_SqlQuery

    ''' <summary>
    ''' The form's main connection; chapter and statement storage, the table and column lists, and
    ''' Excel export always use it, while running SQL may use another connection from DbFinal.
    ''' </summary>
    Private _db As SW.__DB
    Private _strGridTablas As XtraGridManager
    Private _strGridCampos As XtraGridManager
    ''' <summary>
    ''' Set by EjecutarSql to the final SQL text, after variable handling, whether or not it is then
    ''' run, so a caller can read it once the form is closed.
    ''' </summary>
    Public instruccionSQL As String
    ''' <summary>
    ''' Copied from ChUsarTransaccion at each run; it only affects the execute path, not the display
    ''' paths.
    ''' </summary>
    Public usarTransaccion As Boolean
    ''' <summary>
    ''' When a caller sets this, EjecutarSql stores the prepared SQL in instruccionSQL and closes
    ''' the form instead of running it.
    ''' </summary>
    Public noEjecutar As Boolean
    Private _usuario As String
    Private _dragNode As DevExpress.XtraTreeList.Nodes.TreeListNode
    Private _nodoAnterior As DevExpress.XtraTreeList.Nodes.TreeListNode
    ''' <summary>
    ''' Wrapper around TreeListCap, created on the first RellenaCapitulos; most tree reads go
    ''' through its z_TreeList.
    ''' </summary>
    Private _TL As __XtraTree
    Public _log As __Log

    ''' <summary>
    ''' The log is optional; without one, the log button is hidden and every Registrar call in
    ''' EjecutarSql is skipped.
    ''' </summary>
    Public Sub New(ByVal db_ As SW.__DB, Optional log_ As __Log = Nothing)
        InitializeComponent()
        _db = db_
        _log = log_
        If _log Is Nothing Then BBI_Log.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
    End Sub

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub XF_SqlQuery_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Both grid managers are created lazily, so either may still be Nothing if its list
            ' was never filled.
            If _strGridCampos IsNot Nothing Then _strGridCampos.VaciarLista()
            If _strGridTablas IsNot Nothing Then _strGridTablas.VaciarLista()
            ' Saves the window placement and the three splitter positions under the "_Sql" key,
            ' which Load reads back with Recuperar.
            SW.Form.Posicion.Guardar(Me, "_Sql", True, {SplitC, SplitCConsulta, SplitCTablas}, {"SplitterPosition", "SplitterPosition", "SplitterPosition"}, {SplitC.SplitterPosition, SplitCConsulta.SplitterPosition, SplitCTablas.SplitterPosition})
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the connection-type combo is filled before any statement can be loaded into
    ''' it, and the tree and table list are filled before the saved layout is restored. Any
    ''' exception here is swallowed, so the form still opens.
    ''' </summary>
    Private Sub XF_SqlQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' These labels hold the connection inherited from an ancestor chapter; ColocarConexion
            ' sets them and DbFinal reads them as a fallback.
            LTipoConexion.Text = ""
            LCadenaConexion.Text = ""
            SW.__DB.__ComboRellenarTipoConexion(CoTipoConexion, True)

            RellenaCapitulos()
            RellenaTablas()

            SW.Form.Posicion.Recuperar(Me, "_Sql", True)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared so it can run without the form. It describes the two tables this form needs and hands
    ''' the description to __Estructura.ComprobarEstructura, which returns success and fills an
    ''' array of messages. Messages and errors go to fLog_ when one is given; otherwise they appear
    ''' in message boxes. It returns False if the connection fails or anything throws.
    ''' </summary>
    Public Shared Function __ComprobarEstructura(ByVal db_ As SW.__DB, Optional fLog_ As SW.FListaMensajes = Nothing) As Boolean
        Try
            If db_.Conectar Then

                Dim estructura As New __Estructura
                estructura.NumeroTablas = 0
                estructura.NumeroVistas = 0

                Dim owner As String = ""
                ' SQL Server tables get the "dbo" owner; other connection types get an empty
                ' owner.
                If owner = "" AndAlso db_.TipoConexion = __DB.TiposConexion.SqlServer Then owner = "dbo"

                Dim db As String = db_.Info.Database
                If db = "" AndAlso db_.TipoConexion = __DB.TiposConexion.SqlServer Then db = db_.Info.Database
                If db = "" Then db = db_.Info.Database

                Dim tc = db_.TipoConexion

                ' Chapters are keyed by their code, Capitulo. Padre holds the parent chapter's
                ' code, so chapters nest by code, not by a numeric id.
                With estructura.IncrementarTablas(db, owner, "UT_SqlCapitulos", "Capitulo", "", Nothing, "")
                    .IncrementarCampos(tc, "Capitulo", "VARCHAR", 30, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "Padre", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "TipoConexion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "CadenaConexion", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "Observacion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With

                ' Statements are keyed by a numeric Id. Their Capitulo column names the owning
                ' chapter, and it is the column that BorrarCapitulo counts and drag-and-drop
                ' rewrites.
                With estructura.IncrementarTablas(db, owner, "UT_SqlSentencias", "Id", "", Nothing, "")
                    ' Unlike every other column here, Id passes True in the tenth argument. Grabar
                    ' relies on NuevoRegistro to hand back the new Id rather than supplying one
                    ' itself.
                    .IncrementarCampos(tc, "Id", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                    .IncrementarCampos(tc, "Capitulo", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "Nombre", "VARCHAR", 250, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "SentenciaSql", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "TipoConexion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "CadenaConexion", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(tc, "Observacion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With

                Dim mensajes() As String = Nothing
                Dim res As Boolean = estructura.ComprobarEstructura(db_, mensajes)
                ' The messages are passed on even when the check succeeds, so the log also records
                ' what was verified or created.
                If fLog_ IsNot Nothing Then fLog_.NuevoArray(mensajes)
                Return res
            Else
                Dim msg As String = "SentenciasSQL:  No pude conectar a la base de datos :("
                If fLog_ Is Nothing Then
                    MsgBox(msg)
                Else
                    fLog_.NuevaLinea(msg)
                End If
                Return False
            End If

        Catch ex As Exception
            If fLog_ Is Nothing Then
                SW.Util.MostrarError(ex, "")
            Else
                fLog_.NuevaLinea(ex.ToString)
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Instance shortcut used by the structure-check button; with no log, results show as message
    ''' boxes.
    ''' </summary>
    Private Function ComprobarEstructura() As Boolean
        Return __ComprobarEstructura(_db, Nothing)
    End Function

    ''' <summary>
    ''' Builds one flat table in which chapters and statements share the columns IdCap, Padre,
    ''' Capitulo, Id, Nombre, connection and Orden. The tree is then built with IdCap as the node
    ''' key and Padre as the parent key. It returns what RellenaLista returns, and False if the
    ''' chapter table is missing or anything fails.
    ''' </summary>
    Private Function RellenaCapitulos() As Boolean
        Try
            If _TL Is Nothing Then _TL = New __XtraTree(TreeListCap, "SqlCapitulos", "Evdebex")
            ' The tree panel is shown first and hidden again (Panel2 only) when the chapter table
            ' is absent or loading fails, so a database without these tables just shows the
            ' editor.
            SplitC.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
            With _db.Info
                If (.ExisteTabla(_db.Info.Database, "dbo", "UT_SqlCapitulos")) Then
                    Dim sql As String
                    sql = "SELECT C.Capitulo IdCap,C.Padre Padre,C.Capitulo Capitulo"
                    sql = sql & ",NULL Id,C.Nombre"
                    sql = sql & ",C.TipoConexion,C.CadenaConexion"
                    sql = sql & ",C.Orden"
                    sql = sql & " FROM UT_SqlCapitulos C"
                    sql = sql & " UNION"
                    ' A statement's key is its Id with a "·Id=" prefix, so it cannot clash with a
                    ' chapter code. For example, statement 7 in chapter VENTAS becomes IdCap
                    ' "·Id=7" with Padre "VENTAS", and it hangs under that chapter node. Chapter
                    ' rows carry a NULL Id, which is how other methods tell the two kinds apart.
                    sql = sql & " SELECT '·Id='+CAST(S.Id AS VARCHAR) IdCap,S.Capitulo Padre,NULL Capitulo"
                    sql = sql & ",S.Id,S.Nombre"
                    sql = sql & ",S.TipoConexion,S.CadenaConexion"
                    sql = sql & ",S.Orden"
                    sql = sql & " FROM UT_SqlCapitulos C"
                    sql = sql & " JOIN UT_SqlSentencias S ON S.Capitulo=C.Capitulo"
                    ' Chapters and statements are sorted together by Orden and then by Nombre.
                    sql = sql & " ORDER BY Orden,Nombre"
                    Dim dt As DataTable = _db.DataTable(sql, Nothing, "Table", False)
                    Return _TL.RellenaLista(dt, 2, "IdCap", "Padre", False)
                Else
                    SplitC.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
                    Return False
                End If
            End With
        Catch ex As Exception
            SplitC.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads one tree node. It returns IdCap (a chapter code, or "·Id=n" for a statement), and
    ''' through the ByRef arguments it returns the node's Padre and Id. For a chapter, Id is the
    ''' NULL column and comes back as "". The outputs are reset first, so a Nothing node or an
    ''' exception leaves all three empty.
    ''' </summary>
    Private Function DimeCapitulo(ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode, Optional ByRef id As String = "", Optional ByRef padre As String = "") As String
        Try
            padre = ""
            id = ""
            If node Is Nothing Then Return ""
            Dim cap As String
            With node
                cap = .Item("IdCap").ToString
                padre = .Item("Padre").ToString
                id = .Item("Id").ToString
            End With
            Return cap

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same as DimeCapitulo, applied to the tree's focused node.
    ''' </summary>
    Private Function DimeCapituloActual(Optional ByRef id As String = "", Optional ByRef padre As String = "") As String
        Try
            Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = _TL.z_TreeList.FocusedNode
            Return DimeCapitulo(node, id, padre)

        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Fills the left grid with the database's table list from Info.Tablas(True). A Nothing result
    ''' empties the grid instead of failing.
    ''' </summary>
    Private Function RellenaTablas() As Boolean
        Try
            If (_strGridTablas Is Nothing) Then _strGridTablas = New XtraGridManager(GridTablas, _db, "ListaTablas", "Defecto", "")
            Dim dt As DataTable = _db.Info.Tablas(True)
            If dt Is Nothing Then
                Return _strGridTablas.VaciarLista
            Else
                Return _strGridTablas.RellenaLista(dt)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Chooses where to run SQL. The editor's own type and connection string come first. If both
    ''' are empty, the labels inherited from an ancestor chapter are used. If those are empty too,
    ''' the form's _db is used. Example: an empty editor under a chapter with type SqlServer uses a
    ''' new connection built from that chapter's string. Returns Nothing if the new connection
    ''' cannot connect.
    ''' </summary>
    Private Function DbFinal() As SW.__DB
        Try
            Dim tipoconexion As String = CoTipoConexion.Text
            Dim cadenaconexion As String = TCadenaConexion.Text
            If tipoconexion = "" AndAlso cadenaconexion = "" Then
                tipoconexion = LTipoConexion.Text
                cadenaconexion = LCadenaConexion.Text
            End If

            Dim db_ As SW.__DB
            If cadenaconexion = "" AndAlso tipoconexion = "" Then
                db_ = _db
            Else

                Dim tc As __DB.TiposConexion = __DB.__DimeTipoConexion(tipoconexion)
                ' A separate connection object is built from the chosen type and string; only this
                ' branch opens a connection different from _db.
                db_ = New SW.__DB(tc, cadenaconexion, "", Nothing, "", "", 45, "")
                If db_.Conectar Then
                Else
                    MsgBox("Error conectando a la cadena de conexión " & tipoconexion & ": '" & cadenaconexion & "'")
                    db_ = Nothing
                End If

            End If
            Return db_

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the editor's SQL, or just its selection. With mostrarDatos it shows the rows, either in
    ''' FGridLista or, with mostrarDataGrid, in FGrDatos. Otherwise it executes the SQL and reports
    ''' the affected-row count. It returns True whenever nothing throws, even if the user rolled
    ''' back or the SQL was empty.
    ''' </summary>
    Private Function EjecutarSql(ByVal mostrarDatos As Boolean, Optional mostrarDataGrid As Boolean = False) As Boolean
        Try
            Dim db_ As SW.__DB = DbFinal()
            If db_ Is Nothing Then
                SW.Util.DarMensaje("Conexión incorrecta")
                Return False
            End If
            usarTransaccion = ChUsarTransaccion.Checked
            Dim sql As String = iSql()
            ' The text goes through the connection's variable handling first; the returned text is
            ' what gets run, logged and exposed in instruccionSQL.
            sql = db_.PreguntarVariablesInstruccionSql(sql)
            instruccionSQL = sql

            If db_ IsNot Nothing And Not noEjecutar Then
                If sql <> "" Then
                    If mostrarDatos Then
                        Dim proceso As String
                        If mostrarDataGrid Then
                            proceso = "DataGrid"
                            Dim mostrarNumerosFila As Boolean
                            ' A leading "-" is a marker for the data-grid view only: it is
                            ' stripped and turns on row numbers. The earlier non-empty check keeps
                            ' Substring(0, 1) in range.
                            If sql.Substring(0, 1) = "-" Then
                                sql = sql.Substring(1)
                                mostrarNumerosFila = True
                            End If
                            Dim fg As New SW.FGrDatos
                            fg.MostrarLista(db_, sql, "", False, mostrarNumerosFila, False, False, False, Nothing)
                        Else
                            proceso = "MostrarGrid"
                            Dim f As New FGridLista(FGridLista.Accion.Listado, db_, sql, "", "", "Listado", True, "", "", "")
                            f.ShowDialog()
                        End If
                        ' The log records the SQL with the connection type and string typed in the
                        ' editor, not the inherited labels used by DbFinal.
                        If _log IsNot Nothing Then _log.Registrar("SQL", "LISTA", proceso, _usuario, sql & vbCrLf & CoTipoConexion.Text & ":" & TCadenaConexion.Text)
                    Else
                        ' The Transaccion calls bracket the statement: "B" before running it, then
                        ' "C" if the user confirms the count and "R" if they decline. The log
                        ' result records which path was taken, as "Commit:n" or "Rollback:n".
                        If usarTransaccion Then db_.Transaccion("B")
                        Dim res As String
                        Try
                            Dim n As Integer = db_.EjecutarSql(sql, False)
                            If usarTransaccion Then
                                If MsgBox(CStr(n) & " registros afectados" & vbCrLf & "¿Confirmar los cambios?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    db_.Transaccion("C")
                                    res = "Commit:" & n.ToString
                                Else
                                    db_.Transaccion("R")
                                    res = "Rollback:" & n.ToString
                                End If
                            Else
                                MsgBox(CStr(n) & " registros afectados" & vbCrLf)
                                res = n.ToString & "reg"
                            End If
                        Catch ex As Exception
                            ' A failing statement is rolled back when a transaction was opened,
                            ' and it is logged with the result "Error"; without a transaction,
                            ' whatever already ran stays applied.
                            If usarTransaccion Then db_.Transaccion("R")
                            SW.Util.MostrarError(ex, "")
                            res = "Error"
                        End Try
                        If _log IsNot Nothing Then _log.Registrar("SQL", res, "Ejecutar", _usuario, sql & vbCrLf & CoTipoConexion.Text & ":" & TCadenaConexion.Text)
                    End If
                End If
            Else
                ' The noEjecutar path: the form closes right after instruccionSQL has been set.
                Me.Close()
            End If
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One handler serves both the button and the bar item; both show the rows in the FGridLista
    ''' view.
    ''' </summary>
    Private Sub BMostrar_Click(sender As Object, e As EventArgs) Handles BMostrar.Click, BBI_Mostrar.ItemClick
        EjecutarSql(True, False)
    End Sub

    ''' <summary>
    ''' Executes the SQL as a command instead of showing rows.
    ''' </summary>
    Private Sub BEjecutar_Click(sender As Object, e As EventArgs) Handles BEjecutar.Click, BBI_Ejecutar.ItemClick
        EjecutarSql(False, False)
    End Sub

    Private Sub BBI_Excel_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Excel.ItemClick
        GenerarExcel()
    End Sub

    ''' <summary>
    ''' Uses the selected text only when the box is checked and something is selected; otherwise it
    ''' uses the whole editor. Line breaks become line feeds, so a line comment ends with its line.
    ''' </summary>
    Private Function iSql() As String
        Dim sql As String
        If ChSoloSeleccion.Checked Then
            sql = TSql.SelectedText
            If sql = "" Then sql = TSql.Text
        Else
            sql = TSql.Text
        End If
        sql = sql.Replace(vbCrLf, vbLf)
        Return sql

    End Function

    ''' <summary>
    ''' Exports the query result as an Excel XML text file. It always queries through _db, not
    ''' DbFinal, so the editor's connection override does not apply here. An existing file is never
    ''' overwritten; the user gets a message and nothing is written. The file is saved as UTF-8 text
    ''' and can then be opened with its associated program.
    ''' </summary>
    Private Function GenerarExcel() As Boolean
        Try
            If _db IsNot Nothing Then
                Dim nombreFicheroDialog As String = SW.Util.FormGuardarArchivo("Archivo EXCEL", "", "*.xls|XLS")
                If nombreFicheroDialog <> "" Then
                    If IO.File.Exists(nombreFicheroDialog) Then
                        MsgBox("El archivo " & nombreFicheroDialog & " ya existe." & vbCrLf & "Proceso cancelado")
                    Else
                        Dim dt As DataTable = _db.DataTable(iSql, Nothing, "Table", False)
                        Dim estructura As String = _db.XML_DimeContenidoExcel(dt)
                        If estructura <> "" Then
                            If SL.Sistema.Archivo.GrabarTexto(nombreFicheroDialog, estructura, False, System.Text.Encoding.UTF8) Then
                                If MsgBox("Se ha generado el archivo " & nombreFicheroDialog & vbCrLf & "¿Desea abrirlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    SW.Sistema.EjecutarArchivo(nombreFicheroDialog, "", "", ProcessWindowStyle.Normal, "open", 0)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub BBI_MostrarDataGrid_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_MostrarDataGrid.ItemClick
        EjecutarSql(True, True)
    End Sub

    Private Sub BBI_Log_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Log.ItemClick
        Try
            If _log IsNot Nothing Then
                Dim f As New FLog(_log)
                f.ShowDialog()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GridTablas_Click(sender As Object, e As EventArgs) Handles GridTablas.Click

    End Sub

    ''' <summary>
    ''' Selecting a row in the table list refreshes the column list for that table.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        RellenaCampos()
    End Sub

    ''' <summary>
    ''' Reads TABLE_NAME from the current row of the table grid and lists that table's columns. With
    ''' no current row, the column grid is emptied.
    ''' </summary>
    Private Function RellenaCampos() As Boolean
        Try
            If (_strGridCampos Is Nothing) Then _strGridCampos = New XtraGridManager(GridCampos, _db, "ListaCampos", "Defecto", "")
            Dim dr As DataRow = _strGridTablas.FilaActual
            If dr Is Nothing Then
                Return _strGridCampos.VaciarLista
            Else
                Dim tabla As String = dr("TABLE_NAME").ToString
                Dim dt As DataTable = _db.Info.DimeCampos(tabla)
                Return _strGridCampos.RellenaLista(dt)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shows two message boxes of help text. The first lists the connection's environment
    ''' variables; the second lists the placeholder syntax accepted in SQL text.
    ''' </summary>
    Private Sub BBI_Info_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Info.ItemClick
        Try
            Dim texto As String
            texto = "------------------"
            texto = texto & vbCrLf & "VARIABLES:"
            texto = texto & vbCrLf & "------------------"
            texto = texto & vbCrLf & __DB.__ListaVariablesEntorno
            MsgBox(texto)

            texto = vbCrLf & "---------------------"
            texto = texto & vbCrLf & "REEMPLAZAR CARACTERES"
            texto = texto & vbCrLf & "---------------------"
            texto = texto & vbCrLf & "{REEMPLAZA:textoInicial:textoFinal}"

            texto = texto & vbCrLf
            texto = texto & vbCrLf & "---------------------"
            texto = texto & vbCrLf & "DATAROW"
            texto = texto & vbCrLf & "---------------------"
            texto = texto & vbCrLf & "<SQL_DR01>instruccion</SQL_DR01>"
            texto = texto & vbCrLf & "Los campos del datarow se podrán poner como: <DR01>Campo</DR01> y <DR01>Campo::formato</DR01> o <DR01>Campo<FMT>formato</FMT></DR01>"
            texto = texto & vbCrLf & "Se pueden definir varios datarows:  <SQL_DR02> ..  <SQL_DR03>  .."

            texto = texto & vbCrLf
            texto = texto & vbCrLf & "---------------------"
            texto = texto & vbCrLf & "SQL: Devuelve valor"
            texto = texto & vbCrLf & "---------------------"
            texto = texto & vbCrLf & "<SQL>instruccion</SQL>"
            texto = texto & vbCrLf & "<SQL>instruccion<FMT>""formato""</FMT></SQL>"
            texto = texto & vbCrLf & "{{Sql::instruccion::""formato""}}"
            texto = texto & vbCrLf & "{Sql:instruccion:""formato""}"
            texto = texto & vbCrLf
            texto = texto & vbCrLf & "Formatos:  JUL, TSQL, NSQL, FSQL, FHSQL, 0.00, dd/MM/yy ,...."

            texto = texto & vbCrLf
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "SQL: Devuelve nº registros afectados"
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "<NREG_SQL>instruccion</NREG_SQL>"

            texto = texto & vbCrLf
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "SQL: Devuelve 0 / 1"
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "<BOOL_SQL>instruccion</BOOL_SQL>"

            texto = texto & vbCrLf
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "SQL: Ejecuta la instrucción SQL, pero no devuelve nada"
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "<ACCION_SQL>instruccion</ACCION_SQL>"

            texto = texto & vbCrLf
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "TABLA"
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "<TABLA_LINEAS><DT_LINEAS>instruccion</DT_LINEAS>...Codigo para cada linea....{{Intro}}</TABLA_LINEAS>"
            texto = texto & vbCrLf & "Dentro de cada línea podremos llamar a los campos del datatable: <C>Campo</C>   <C>Campo::formato</C>"
            texto = texto & vbCrLf & "Dentro de cada línea podremos llamar al índice de la línea: {{IndiceB0}} (indice con base 0), {{IndiceB1}} {{Indice}} {{Linea}} (indice con base 1)"
            texto = texto & vbCrLf & "Dentro de cada línea podremos introducir saltos de línea: {{Intro}}  {{Tab}}"

            texto = texto & vbCrLf
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "CONDICIONALES"
            texto = texto & vbCrLf & "------------------------------------"
            texto = texto & vbCrLf & "<SI>condicion;verdadero;falso</SI>"
            texto = texto & vbCrLf & "La condicion puede ser: "
            texto = texto & vbCrLf & "a)SQL:condicion"
            texto = texto & vbCrLf & "b)<REG_EX>regulaExpression</REG_EX>texto"
            texto = texto & vbCrLf & "c)condición texto, por ej:   0<1"
            MsgBox(texto)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After a successful check the tree is reloaded, which also brings back the tree panel if the
    ''' tables were just created.
    ''' </summary>
    Private Sub BBI_ComprobarEstructura_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ComprobarEstructura.ItemClick
        Try
            If ComprobarEstructura() Then
                MsgBox("Estructura comprobada :)")
                RellenaCapitulos()
            Else
                MsgBox("Hubo errores comprobando la estructura :(")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The focused node's key is passed as the starting chapter for XF_SqlDefinicion; the tree
    ''' reloads only when that dialog returns OK.
    ''' </summary>
    Private Sub BCapituloNuevo_Click(sender As Object, e As EventArgs) Handles BCapituloNuevo.Click
        Try
            Dim id As String = ""
            Dim padre As String = ""
            Dim capitulo As String = DimeCapituloActual(id, padre)
            Dim f As New XF_SqlDefinicion(_db, capitulo)
            If f.ShowDialog = DialogResult.OK Then
                RellenaCapitulos()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCapituloEditar_Click(sender As Object, e As EventArgs) Handles BCapituloEditar.Click
        Try
            Dim id As String = ""
            Dim padre As String = ""
            Dim capitulo As String = DimeCapituloActual(id, padre)
            Dim tipo As String
            Dim valor As String
            ' A node with an empty or "0" Id is a chapter and is edited by code ("C"). Any other
            ' node is a statement and is edited by its Id ("S").
            If id = "" Or id = "0" Then
                tipo = "C"
                valor = capitulo
            Else
                tipo = "S"
                valor = id
            End If
            Dim f As New XF_SqlDefinicion(_db, tipo, valor)
            If f.ShowDialog = DialogResult.OK Then
                RellenaCapitulos()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same chapter-or-statement test as editing. The tree is reloaded only when a delete
    ''' actually happened.
    ''' </summary>
    Private Sub BCapituloBorrar_Click(sender As Object, e As EventArgs) Handles BCapituloBorrar.Click
        Try
            Dim id As String = ""
            Dim padre As String = ""
            Dim capitulo As String = DimeCapituloActual(id, padre)
            Dim res As Boolean
            If id = "" Or id = "0" Then
                res = BorrarCapitulo(capitulo)
            Else
                res = BorrarSentencia(id.A_Integer)
            End If
            If res Then RellenaCapitulos()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A chapter is deleted only when it has no statements and no child chapters, so no statement
    ''' or chapter is left pointing at a missing parent. It returns True only after the user
    ''' confirms and the DELETE succeeds; refusal, a No answer or a failed delete all end at the
    ''' implicit False.
    ''' </summary>
    Private Function BorrarCapitulo(capitulo As String) As Boolean
        Dim sql As String
        Dim n As Integer
        sql = "SELECT COUNT(*) FROM UT_SqlSentencias WHERE Capitulo=" & capitulo.SQL_EntreComillas("'")
        n = _db.DimeValorCampo(sql).A_Integer
        If n <> 0 Then
            MsgBox("No se puede borrar el capítulo ya que tiene " & n & " sentencias SQL")
            Return False
        End If
        sql = "SELECT COUNT(*) FROM UT_SqlCapitulos WHERE Padre=" & capitulo.SQL_EntreComillas("'")
        n = _db.DimeValorCampo(sql).A_Integer
        If n <> 0 Then
            MsgBox("No se puede borrar el capítulo ya que tiene " & n & " subcapítulos")
            Return False
        End If
        If MsgBox("¿Desea borrar el capítulo " & capitulo & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            sql = "DELETE FROM UT_SqlCapitulos WHERE Capitulo=" & capitulo.SQL_EntreComillas("'")
            If _db.EjecutarSql(sql, False) Then Return True
        End If

    End Function

    ''' <summary>
    ''' Returns True only when the user confirms and EjecutarSql succeeds; otherwise it falls
    ''' through to the implicit False.
    ''' </summary>
    Private Function BorrarSentencia(ID As Integer) As Boolean
        If MsgBox("¿Desea borrar la sentencia SQL (Id=" & ID.ToString & ")?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim sql As String
            sql = "DELETE FROM UT_SqlSentencias WHERE Id=" & ID.ToString
            If _db.EjecutarSql(sql, False) Then Return True
        End If
    End Function

    ''' <summary>
    ''' The node losing focus is kept only while Rellenar runs. If the user then chooses to save
    ''' pending edits of a new statement, Grabar files it under the chapter they were working in,
    ''' not the newly focused node.
    ''' </summary>
    Private Sub TreeListCap_FocusedNodeChanged(sender As Object, e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles TreeListCap.FocusedNodeChanged
        _nodoAnterior = e.OldNode
        Rellenar()
        _nodoAnterior = Nothing
    End Sub

    ''' <summary>
    ''' Saves the editor fields to UT_SqlSentencias. LId of 0 (or anything that converts to 0) means
    ''' a new row; any other value updates that Id.
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            Dim sid As String = LId.Text
            Dim id As Integer = sid.A_Integer
            ' Five fields, indexes 0 to 4; new rows get a sixth, Capitulo, below.
            Dim valores(4) As __DB.CampoValor
            valores(0).Campo = "Nombre"
            valores(0).Valor = TNombre.Text
            valores(1).Campo = "TipoConexion"
            valores(1).Valor = CoTipoConexion.Text
            valores(2).Campo = "CadenaConexion"
            valores(2).Valor = TCadenaConexion.Text
            valores(3).Campo = "SentenciaSql"
            valores(3).Valor = TSql.Text
            valores(4).Campo = "Observacion"
            valores(4).Valor = TObservaciones.Text

            Dim res As Boolean
            If id = 0 Then
                Dim capitulo As String = If(_nodoAnterior IsNot Nothing, DimeCapitulo(_nodoAnterior), DimeCapituloActual())
                ' A new sentence needs a chapter node: the one focused before a focus change, or
                ' else the focused one. A sentence key ("·Id=n") or no node is rejected.
                If (capitulo = "") OrElse capitulo.StartsWith("·Id", StringComparison.Ordinal) Then
                    MsgBox("No hay seleccionado ningún capítulo donde grabar la instrucción SQL")
                    Return False
                End If
                ReDim Preserve valores(5)
                valores(5).Campo = "Capitulo"
                valores(5).Valor = capitulo
                ' A returned Id of 0 is taken as failure. Otherwise LId shows the new Id, so the
                ' next save updates this row instead of inserting another.
                Dim id_nuevo As Integer = _db.NuevoRegistro("UT_SqlSentencias", valores, "Id", Nothing)
                If id_nuevo <> 0 Then
                    LId.Text = id_nuevo.ToString
                    res = True
                End If
            Else
                res = _db.Actualizar("UT_SqlSentencias", "Id=" & id.ToString, valores, Nothing)
            End If
            If res Then
                ' Disabling both buttons marks the editor as clean; PuedoRellenar reads
                ' BGrabar.Enabled as the unsaved-changes flag.
                BGrabar.Enabled = False
                BCancelar.Enabled = False
            End If
            Return res

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Guards the editor before it is overwritten. With no pending edits it returns True. Otherwise
    ''' Yes returns Grabar's result, No returns True only if Cancelar succeeds, and Cancel returns
    ''' False so the caller keeps the current contents. Cancelar disables BGrabar before calling
    ''' Rellenar, so the nested call passes this check straight away.
    ''' </summary>
    Private Function PuedoRellenar() As Boolean
        If BGrabar.Enabled Then
            Select Case MsgBox("¿Desea grabar los cambios?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    Return Grabar()
                Case MsgBoxResult.No
                    If Cancelar() Then Return True
                Case MsgBoxResult.Cancel
                    Return False
            End Select
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resets the editor for a new statement, with LId "0" so Grabar inserts. It then refreshes the
    ''' inherited-connection labels and returns ColocarConexion's result.
    ''' </summary>
    Private Function Vaciar() As Boolean
        LId.Text = "0"
        TNombre.Text = ""
        CoTipoConexion.SelectedIndex = -1
        TCadenaConexion.Text = ""
        TSql.Text = ""
        TObservaciones.Text = ""
        BGrabar.Enabled = False
        BCancelar.Enabled = False
        Dim capitulo As String = DimeCapituloActual
        Try
            ' If a statement node is focused, focus moves to the parent of the first selected
            ' node. That way DimeCapituloActual in Grabar finds a chapter, not a "·Id=" key, and
            ' keys shorter than four characters skip the check.
            If capitulo.Length > 3 Then
                If capitulo.Substring(0, 3) = "·Id" Then
                    _TL.z_TreeList.FocusedNode = _TL.z_TreeList.Selection(0).ParentNode
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Return ColocarConexion()
    End Function

    ''' <summary>
    ''' Called on every focus change. A positive Id loads that statement; anything else clears the
    ''' editor. In both cases PuedoRellenar is asked first, so unsaved edits can be saved or the
    ''' change refused.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            Dim sid As String = ""
            Dim padre As String = ""
            DimeCapituloActual(sid, padre)
            Dim id As Integer = sid.A_Integer
            If (id > 0) Then
                If Not PuedoRellenar() Then Return False
                LId.Text = sid
                Dim sql As String = "SELECT * FROM UT_SqlSentencias WHERE Id=" & id.ToString
                ' The node may be out of date, for example if the row was deleted elsewhere; a
                ' missing row clears the editor instead of leaving stale text.
                Dim dr As DataRow = _db.DimeDataRow(sql)
                If dr Is Nothing Then
                    MsgBox("Registro no encontrado: Id=" & sid)
                    Vaciar()
                    Return False
                End If

                TNombre.Text = dr("Nombre").ToString
                TCadenaConexion.Text = dr("CadenaConexion").ToString
                Dim tipoconexion As String = dr("TipoConexion").ToString
                If tipoconexion = "" Then
                    ' An empty stored type clears the combo selection; otherwise
                    ' ClXtraEditors.ComboBoxEdit.Situar selects the stored value.
                    CoTipoConexion.SelectedIndex = -1
                Else
                    ClXtraEditors.ComboBoxEdit.Situar(CoTipoConexion, tipoconexion)
                End If
                TSql.Text = dr("SentenciaSql").ToString
                TObservaciones.Text = dr("Observacion").ToString

                ColocarConexion()

                ' Filling the fields raises EditValueChanged, which enables both buttons, so they
                ' are disabled again here to mark the freshly loaded record as clean.
                BGrabar.Enabled = False
                BCancelar.Enabled = False
                Return True
            Else
                If Not PuedoRellenar() Then Return False
                Return Vaciar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Fills LTipoConexion and LCadenaConexion with the nearest connection set on the focused node
    ''' or its ancestors. Nothing is inherited when the editor has its own type or string, because
    ''' DbFinal would ignore the labels then.
    ''' </summary>
    Private Function ColocarConexion() As Boolean
        Try
            LTipoConexion.Text = ""
            LCadenaConexion.Text = ""
            If TCadenaConexion.Text <> "" OrElse CoTipoConexion.Text <> "" Then
                Return True
            End If
            If _TL.z_TreeList.FocusedNode IsNot Nothing Then
                Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = _TL.z_TreeList.FocusedNode
                ' Walks up from the focused node and stops at the first node with a type or
                ' string, or at the root (level 0). Example: a statement with no connection, in
                ' chapter B under chapter A where only A has one, shows A's values.
                Do
                    Dim nivel As Integer = node.Level
                    Dim tipo As String = node.Item("TipoConexion").ToString
                    Dim cadena As String = node.Item("CadenaConexion").ToString
                    If tipo <> "" OrElse cadena <> "" Then
                        LTipoConexion.Text = tipo
                        LCadenaConexion.Text = cadena
                        Return True
                    End If
                    If node.Level = 0 Then Return True
                    node = node.ParentNode
                Loop
            Else
                Return False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        If Grabar() Then
            RellenaCapitulos()
        End If
    End Sub

    ''' <summary>
    ''' Throws away the edits by reloading the focused node. The buttons are disabled first so
    ''' Rellenar's PuedoRellenar check does not ask about saving again.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            BGrabar.Enabled = False
            BCancelar.Enabled = False
            Return Rellenar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Any edit in the five saved fields marks the editor dirty; this is the only place the save
    ''' and cancel buttons are enabled.
    ''' </summary>
    Private Sub TNombre_EditValueChanged(sender As Object, e As EventArgs) Handles TNombre.EditValueChanged, TSql.EditValueChanged, TObservaciones.EditValueChanged, CoTipoConexion.EditValueChanged, TCadenaConexion.EditValueChanged
        Try
            BGrabar.Enabled = True
            BCancelar.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BListaTablas_Click(sender As Object, e As EventArgs) Handles BListaTablas.Click
        RellenaTablas()
    End Sub

    ''' <summary>
    ''' Starts a new statement only after pending edits have been saved or discarded.
    ''' </summary>
    Private Sub BNuevo_Click(sender As Object, e As EventArgs) Handles BNuevo.Click
        Try
            If PuedoRellenar() Then Vaciar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TreeListCap_MouseDown(sender As Object, e As MouseEventArgs) Handles TreeListCap.MouseDown
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeListCap_DragDrop(sender As Object, e As DragEventArgs) Handles TreeListCap.DragDrop
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeListCap_DragOver(sender As Object, e As DragEventArgs) Handles TreeListCap.DragOver
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeListCap_DragEnter(sender As Object, e As DragEventArgs) Handles TreeListCap.DragEnter
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeListCap_MouseMove(sender As Object, e As MouseEventArgs) Handles TreeListCap.MouseMove
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Cancelar()
    End Sub

    ''' <summary>
    ''' Moves the dropped node in the database. A statement gets a new Capitulo; a chapter gets a
    ''' new Padre. The tree itself is not reloaded here.
    ''' </summary>
    Private Sub TreeListCap_AfterDropNode(sender As Object, e As DevExpress.XtraTreeList.AfterDropNodeEventArgs) Handles TreeListCap.AfterDropNode
        Try
            Dim id As String = ""
            Dim dragNode = e.Node
            Dim dragCapitulo As String = DimeCapitulo(dragNode, id)
            Dim dragIdInt As Integer = id.A_Integer
            Dim tabla As String
            Dim where As String
            Dim campo As String
            Dim capitulo As String = ""
            If dragIdInt > 0 Then   ' si arrastramos una sentencia sql
                tabla = "UT_SqlSentencias"
                where = "Id=" & dragIdInt.ToString
                campo = "Capitulo"
            Else
                tabla = "UT_SqlCapitulos"
                where = "Capitulo=" & dragCapitulo.SQL_EntreComillas("'")
                campo = "Padre"
            End If
            Dim idDestino As String = ""
            ' The third ByRef argument receives the destination's Padre. When the drop lands on a
            ' statement, its chapter becomes the new parent. Example: dropping onto "·Id=7" in
            ' VENTAS sets the parent to VENTAS. When it lands on a chapter, that chapter's code is
            ' used.
            Dim nuevoPadre As String = DimeCapitulo(e.DestinationNode, idDestino, capitulo)
            Dim idDestinoInt As Integer = idDestino.A_Integer
            If idDestinoInt = 0 Then    ' si lo ponemos sobre un capítulo

            Else
                nuevoPadre = capitulo
            End If
            Dim sql As String = "UPDATE " & tabla & " SET " & campo & "=" & nuevoPadre.SQL_EntreComillas("'") & " WHERE " & where
            If _db.EjecutarSql(sql, False) Then
            Else
                MsgBox("Error actualizando registro" & vbCrLf & sql)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the paste-to-insert screen on the same connection DbFinal would use for running SQL.
    ''' </summary>
    Private Sub BBI_InsertarRegistros_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_InsertarRegistros.ItemClick
        Try
            Dim db_ As SW.__DB = DbFinal()
            If db_ Is Nothing Then
                SW.Util.DarMensaje("Conexión incorrecta")
                Return
            End If
            db_.WPantalla_InsertarRegistrosPegando()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
