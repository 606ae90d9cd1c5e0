' Synchronises company data between the local database and a remote one reached through the
' WS_StrDatos web service: it uploads families, articles, tariffs, client types and clients, lists
' what the remote tables hold, and imports pending orders as local sales delivery notes. Each
' remote action first calls ComprobarConexion, which checks the service and the configured user's
' password. It then runs SQL text through DimeDatoServidor, DimeDT_Servidor or
' EjecutarSqlServidor, all using the connection string that IniciarPocket sets once. Uploads go
' through EnviarDatosServidor, which deletes the company's remote rows and replays a local query
' as INSERT statements. DescargarPedidos writes each order inside a local transaction, marks it
' sent on the server only when all its lines were saved, and then purges old orders with
' BorrarPedidos.
Option Explicit On
Imports SL.Datos
Imports StrExtensiones.Extensiones
Imports System.Data.SqlClient
Imports LorvaRa.StrCoreWin
Imports StrTrazabilidad.WS_STR

Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid

Namespace LorvaRa
Public Class FPocketPc

#Region "Variables Globales"

    ''' <summary>
    ''' Remote connection string, passed as the last connection argument of every STRDB_ call. It
    ''' stays empty until IniciarPocket has run past the company check.
    ''' </summary>
    Private _CadenaConexionComunet As String

    ''' <summary>
    ''' Set by IniciarPocket once the connection settings and text boxes are loaded, so later calls
    ''' to IniciarPocket do nothing.
    ''' </summary>
    Private _Iniciado As Boolean

    ''' <summary>
    ''' When True, closing the form ends the whole application instead of just this window.
    ''' </summary>
    Public FinalizarAlCerrar As Boolean

    ''' <summary>
    ''' Grid manager bound to GridControl1. It is created in Load and used by MostrarDatosServidor
    ''' when MostrarEnGrid is True.
    ''' </summary>
    Private _StrGrid As DorraLor.XtraGridManager

#End Region

#Region "Form"

    ''' <summary>
    ''' Runs for every close, including the one from BCerrar, so End is reached whichever way the
    ''' form is closed.
    ''' </summary>
    Private Sub FPocketPc_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If FinalizarAlCerrar Then
                End
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FPocketPc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' F12 selection handlers are attached before IniciarPocket fills these same two text
            ' boxes from configuration.
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoCliente)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTarifas)
            IniciarPocket()
            ' Created after IniciarPocket, so the grid exists even when initialisation stopped for
            ' lack of a current company.
            _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_PocketPC")

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the remote connection string and the remote company, user, password, client type and
    ''' tariff defaults from configuration parameters. It works only on the first successful call.
    ''' </summary>
    Private Function IniciarPocket() As Boolean
        Try
            If Not _Iniciado Then
                ' With no current company it leaves _Iniciado False, so a later ComprobarConexion
                ' call will try again.
                If _ST.Core.Sistema.Empresa.Codigo = "" Then
                    MsgBox("No hay empresa actual")
                    Return False
                End If
                _CadenaConexionComunet = "Database=str;Server=(local);User=str;Password=<password>;"

                ' TEmpresa holds the company code as it is known on the remote database. It is
                ' distinct from the local company code used in the local filters.
                TEmpresa.Text = _ST.Core.ParametroConfiguracion("PocketEmpresa")
                TUsuario.Text = _ST.Core.ParametroConfiguracion("PocketUsuario")
                TPassword.Text = _ST.Core.ParametroConfiguracion("PocketPassword")
                TTipoCliente.Text = _ST.Core.ParametroConfiguracion("PocketTipoCliente")
                TTarifas.Text = _ST.Core.ParametroConfiguracion("PocketTarifas")
                LInfo.Text = ""
                _Iniciado = True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Function
    Private Sub BComprobar_Click(sender As Object, e As EventArgs) Handles BComprobar.Click
        Try
            ComprobarConexion()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a remote query as a DataTable. When WS is Nothing it creates its own service client
    ''' and disposes it afterwards. Callers that make many calls pass one shared client instead. On
    ''' error it shows the exception and returns Nothing.
    ''' </summary>
    Private Function DimeDT_Servidor(WS As WS_StrDatos, SSQL As String) As DataTable
        Try
            Dim Resultado As DataTable
            Dim LiberarWS As Boolean
            If WS Is Nothing Then
                WS = New WS_StrDatos
                LiberarWS = True
            End If
            Resultado = WS.STRDB_DimeDT(SSQL, 2, _CadenaConexionComunet)
            If LiberarWS Then
                WS.Dispose()
            End If
            Return Resultado
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the remote query result as plain text, which callers split on line feeds into rows
    ''' and on tabs into fields. On error it shows the exception and returns an empty string, so
    ''' callers cannot tell a failure from an empty result.
    ''' </summary>
    Private Function DimeDatoServidor(WS As WS_StrDatos, SSQL As String) As String
        Try
            Dim Resultado As String
            Dim LiberarWS As Boolean
            If WS Is Nothing Then
                WS = New WS_StrDatos
                LiberarWS = True
            End If
            Resultado = WS.STRDB_DimeRegistros(SSQL, 2, _CadenaConexionComunet)
            If LiberarWS Then
                WS.Dispose()
            End If
            Return Resultado
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Runs SQL on the remote database and returns the service reply as an Integer when that reply
    ''' is numeric; the callers use it as a count of affected rows.
    ''' </summary>
    Private Function EjecutarSqlServidor(WS As WS_StrDatos, SSQL As String, ByRef FLog As SW.FListaMensajes, Optional ByRef HayLog As Boolean = False) As Integer
        Try
            Dim Resultado As String
            Dim LiberarWS As Boolean
            If WS Is Nothing Then
                WS = New WS_StrDatos
                LiberarWS = True
            End If
            Resultado = WS.STRDB_EjecutarSql(SSQL, 2, _CadenaConexionComunet, "", "", "", "")
            If LiberarWS Then
                WS.Dispose()
            End If
            ' A numeric reply such as "3" returns 3. A non-numeric, non-empty reply is treated as
            ' an error text: it is added to FLog and sets HayLog, and the function then returns 0.
            ' An empty reply also yields 0.
            If IsNumeric(Resultado) Then
                Return CInt(Resultado)
            ElseIf Not Resultado = "" Then
                FLog.NuevaLinea(Resultado)
                HayLog = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Checks that the web service answers and that the password typed in TPassword matches the
    ''' remote PocketTUsuarios entry. It writes the outcome to LInfo and returns True only on a
    ''' match.
    ''' </summary>
    Private Function ComprobarConexion() As Boolean
        Try
            Dim Resultado As Boolean = False
            ' IniciarPocket only has an effect here if its first run stopped because there was no
            ' current company.
            If TEmpresa.Text = "" Then
                Call IniciarPocket()
            End If
            LInfo.Text = "Conectando..."
            LInfo.Refresh()
            Dim MensajeInfo As String = ""
            Dim WS As New WS_StrDatos
            ' A non-empty HelloWorld reply is taken as proof that the service is reachable.
            If WS.HelloWorld <> "" Then
                Dim SSQL As String = "SELECT Password FROM PocketTUsuarios WHERE Empresa='" & TEmpresa.Text.Replace("'", "''") & "' AND Usuario='" & TUsuario.Text.Replace("'", "''") & "'"
                Dim SPassword As String = DimeDatoServidor(WS, SSQL)
                ' An empty stored password is treated the same as a missing user.
                If SPassword <> "" Then
                    ' The comparison ignores case, because both sides are upper-cased.
                    If TPassword.Text.ToUpper = SPassword.ToUpper Then
                        MensajeInfo = "CONTRASEÑA CORRECTA"
                        Resultado = True
                    Else
                        MensajeInfo = "LA CONTRASEÑA NO ES CORRECTA"
                    End If
                Else
                    MensajeInfo = "No obtengo la password para el usuario"
                End If
            Else
                MensajeInfo = "No se ha podido conectar con el servicio WEB"
            End If
            LInfo.Text = MensajeInfo
            LInfo.Refresh()
            WS.Dispose()
            Return Resultado
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Shows the full status message in a dialog.
    ''' </summary>
    Private Sub LInfo_DoubleClick(sender As Object, e As EventArgs) Handles LInfo.DoubleClick
        If LInfo.Text <> "" Then
            MsgBox(LInfo.Text)
        End If

    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub
    Private Sub BFamilias_Click(sender As Object, e As EventArgs) Handles BFamilias.Click
        ' Unlike the other listing buttons, this one builds its query outside a Try block and
        ' quotes the company with PonComillas.
        Dim SSQL As String = "SELECT * FROM PocketTFamilias WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(TEmpresa.Text) & " ORDER BY CODIGO"
        MostrarDatosServidor(SSQL)
    End Sub
    ''' <summary>
    ''' Fetches remote rows as tab-separated text and turns them into a DataTable whose columns are
    ''' named Campo_0, Campo_1 and so on. The table goes to the form grid or to a separate listing
    ''' window. Nothing is shown when the connection check fails or the result is empty.
    ''' </summary>
    Private Function MostrarDatosServidor(SSQL As String, Optional MostrarEnGrid As Boolean = False) As Boolean
        Try
            If ComprobarConexion() Then
                Dim SResultado As String = DimeDatoServidor(Nothing, SSQL)

                ' Strips the midnight time part that remote date values carry, so date-only fields
                ' display as dates.
                SResultado = SResultado.Replace(" 0:00:00", "")
                If SResultado <> "" Then
                    Dim DAT As New DataSet
                    Dim DT As New DataTable("table")
                    ' The reply has no header row. The first line sets the column count and is
                    ' also added as data, so "A\tB\nC\tD" gives two columns and two rows. Rows.Add
                    ' throws if a later line has more fields than the first one.
                    Dim Lineas() As String = SResultado.Split(vbLf)
                    Dim Cont As Integer = 0
                    For Each Linea As String In Lineas
                        Dim Campos() As String = Linea.Split(vbTab)
                        If Cont = 0 Then
                            Dim Cont2 As Integer = 0
                            For Each Campo In Campos
                                DT.Columns.Add("Campo_" & Cont2.ToString)
                                Cont2 += 1
                            Next
                        End If
                        DT.Rows.Add(Campos)
                        Cont += 1
                    Next
                    DAT.Tables.Add(DT)
                    If MostrarEnGrid Then
                        ' Only BActualizar uses this path, and it sets the grid captions itself
                        ' afterwards.
                        _StrGrid.Grid.DataSource = DT
                    Else
                        DorraLor.XtraGridManager.MostrarGrid_Listado("Listado del servidor Web", DAT)
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Refreshes the remote row counts for the company, reusing one service client for all the
    ''' counts. It then shows the pending orders grouped by the first three characters of the order
    ''' code and by delivery date.
    ''' </summary>
    Private Sub BActualizar_Click(sender As Object, e As EventArgs) Handles BActualizar.Click
        Try
            LFamilias.Text = ""
            If ComprobarConexion() Then
                Dim WS As New WS_StrDatos
                LFamilias.Text = DimeDatoServidor(WS, "SELECT COUNT(CODIGO) FROM PocketTFamilias WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'")
                LArticulos.Text = DimeDatoServidor(WS, "SELECT COUNT(CODIGO) FROM PocketTArticulos WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'")
                LClientes.Text = DimeDatoServidor(WS, "SELECT COUNT(CODIGO) FROM PocketTClientes WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'")
                LTiposClientes.Text = DimeDatoServidor(WS, "SELECT COUNT(CODIGO) FROM PocketTClientesTipos WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'")
                LTarifas.Text = DimeDatoServidor(WS, "SELECT COUNT(CODIGO) FROM PocketTTarifas WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'")
                LTarifasLineas.Text = DimeDatoServidor(WS, "SELECT COUNT(TARIFA) FROM PocketTTarifasLin WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'")
                ' Only orders whose FECHA_ENVIO is still null are counted, which are the ones
                ' DescargarPedidos has not imported yet.
                LPedidos.Text = DimeDatoServidor(WS, "SELECT COUNT(CODIGO) FROM PocketTPedidos WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' AND FECHA_ENVIO IS NULL")
                LPedidosLin.Text = DimeDatoServidor(WS, "SELECT COUNT(L.CODIGO) FROM PocketTPedidosLin L,PocketTPedidos C WHERE C.EMPRESA=L.EMPRESA AND C.CODIGO=L.CODIGO AND C.EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' AND C.FECHA_ENVIO IS NULL")
                Dim SSQL As String = "SELECT LEFT(C.Codigo,3) AS Comercial,COUNT(C.Codigo),C.FECHA_ENTREGA FROM PocketTPedidos C WHERE C.EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' AND C.FECHA_ENVIO IS NULL"
                SSQL += " GROUP BY LEFT(C.Codigo,3),C.FECHA_ENTREGA"
                SSQL += " ORDER BY LEFT(C.Codigo,3),C.FECHA_ENTREGA"
                ' This call runs ComprobarConexion a second time before filling the grid.
                MostrarDatosServidor(SSQL, True)
                ' The captions assume the three columns of the grouped query. Any error here, for
                ' example when no rows came back and the columns do not exist, is ignored on
                ' purpose.
                Try
                    _StrGrid.GridV.OptionsBehavior.ReadOnly = True
                    _StrGrid.GridV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
                    _StrGrid.GridV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
                    _StrGrid.GridV.Columns(0).Caption = "Comercial"
                    _StrGrid.GridV.Columns(1).Caption = "Nºpedidos"
                    _StrGrid.GridV.Columns(2).Caption = "Fecha de entrega"
                    _StrGrid.GridV.Columns(1).DisplayFormat.Format = System.Globalization.NumberFormatInfo.CurrentInfo
                Catch ex As Exception
                End Try
                WS.Dispose()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BArticulos_Click(sender As Object, e As EventArgs) Handles BArticulos.Click
        Try
            Dim SSQL As String = "SELECT * FROM PocketTArticulos WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' ORDER BY CODIGO"
            Call MostrarDatosServidor(SSQL)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BClientes_Click(sender As Object, e As EventArgs) Handles BClientes.Click
        Try
            Dim SSQL As String = "SELECT * FROM PocketTClientes WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' ORDER BY CODIGO"
            Call MostrarDatosServidor(SSQL)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both radio buttons, so the tariff field shows only while RaArtTarifa is selected.
    ''' </summary>
    Private Sub RaArtMarcados_CheckedChanged(sender As Object, e As EventArgs) Handles RaArtMarcados.CheckedChanged, RaArtTarifa.CheckedChanged
        Try
            LArtTarifa.Visible = RaArtTarifa.Checked
            TArtTarifa.Visible = RaArtTarifa.Checked
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uploads families and then articles. Both remote tables are cleared for the company first.
    ''' Articles come either from those marked CH_POCKET_PC=1 or from the tariff lines of the
    ''' tariffs typed in TArtTarifa.
    ''' </summary>
    Private Sub BArtEnviar_Click(sender As Object, e As EventArgs) Handles BArtEnviar.Click
        Try
            LInfoTraspaso.Text = ""
            If RaArtTarifa.Checked Then
                If TArtTarifa.Text = "" Then
                    MsgBox("Debe indicar la tarifa")
                    Exit Sub
                End If
            End If
            If ComprobarConexion() Then
                Dim WS As New WS_StrDatos
                ' The remote company code is injected as a constant column, so each uploaded row
                ' carries TEmpresa rather than the local company.
                Dim SSQL As String = "SELECT '" & TEmpresa.Text.Replace("'", "''") & "' AS EMPRESA,CODIGO,NOMBRE FROM TB_FAMILIAS"
                Call EnviarDatosServidor(WS, SSQL, "PocketTFamilias", "EMPRESA,CODIGO,NOMBRE", True)
                Dim SCamposPocket As String = "'" & TEmpresa.Text.Replace("'", "''") & "' AS EMPRESA,A.COD_ARTICULO AS CODIGO,A.NOMBRE,A.FAMILIA,A.TIPO_PRECIO"
                If RaArtMarcados.Checked Then
                    SSQL = "SELECT " & SCamposPocket & " FROM ARTICULOS A WHERE A.CH_POCKET_PC=1"
                Else
                    ' DISTINCT is needed because an article appears once per tariff line in the
                    ' join, and each article must be inserted only once.
                    SSQL = "SELECT DISTINCT " & SCamposPocket
                    Dim SFiltro As String = "T.EMPRESA='" & _ST.Core.Sistema.Empresa.Codigo.Replace("'", "''") & "'" _
                        & " AND T.ARTICULO=A.COD_ARTICULO" _
                        & " AND (T.FECHA_BAJA IS NULL OR T.FECHA_BAJA>" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha(False)) & ")" _
                        & _Sesion.Db.SQL.DimeFiltroSucesivo("T", "TARIFA", TArtTarifa.Text)
                    SSQL += " FROM ARTICULOS A,TB_TARIFA_LIN T"
                    SSQL += " WHERE " & SFiltro
                End If
                ' The field names here must match the aliases in SCamposPocket, because
                ' EnviarDatosServidor reads article values by destination column name.
                Call EnviarDatosServidor(WS, SSQL, "PocketTArticulos", "EMPRESA,CODIGO,NOMBRE,FAMILIA,TIPO_PRECIO", True)
                WS.Dispose()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the result of a local query into a remote table as INSERT statements, optionally
    ''' deleting the company's rows first. It appends a "deleted/inserted" summary to LInfoTraspaso
    ''' and shows FLog if any remote statement returned an error text.
    ''' </summary>
    Private Function EnviarDatosServidor(WS As WS_StrDatos, SqlOrigen As String, TablaDestino As String, CamposDestino As String, Optional BorrarAntes As Boolean = False) As Boolean
        Try
            Dim FLog As New SW.FListaMensajes
            Dim Insertados As Integer
            Dim HayLog As Boolean
            Dim Borrados As Integer = 0
            Dim SSQLComandos As String = ""
            If BorrarAntes Then
                ' The delete is filtered by the remote company only. Every upload therefore
                ' replaces that company's whole remote table, unless BorrarAntes is False, as it
                ' is for the client centres.
                Borrados = EjecutarSqlServidor(WS, "DELETE FROM " & TablaDestino & " WHERE Empresa=" & TEmpresa.Text.SQL_EntreComillas, FLog, HayLog)
            End If
            Dim DT As DataTable = _Sesion.Db.DataTable(SqlOrigen)
            Dim SCamposPocket As String = ""
            Dim Cont As Integer = 0
            ' A null or empty local result still leads to the summary line. After a delete this
            ' means the remote table is left empty.
            If Not (DT Is Nothing OrElse DT.Rows.Count = 0) Then
                For Each DR As DataRow In DT.Rows
                    SCamposPocket = ""
                    Select Case TablaDestino
                        ' These destinations take the first three source columns by position, all
                        ' quoted.
                        Case "PocketTFamilias", "PocketTClientesTipos", "PocketTTarifas"
                            SCamposPocket = _Sesion.Db.SQL.PonComillas(DR.Item(0).ToString) _
                                & "," & _Sesion.Db.SQL.PonComillas(DR.Item(1).ToString) _
                                & "," & _Sesion.Db.SQL.PonComillas(DR.Item(2).ToString)
                        ' These destinations read source columns by destination name, so the
                        ' source query must alias them the same way. All columns are quoted except
                        ' the last one, which is sent unquoted as an integer. For PocketTClientes
                        ' that last column is IMP_ASEGURADO.
                        Case "PocketTArticulos", "PocketTClientes"
                            Dim Campos() As String = CamposDestino.Split(",")
                            Dim PosUltimo As Integer = Campos.GetUpperBound(0)
                            For K As Integer = 0 To PosUltimo - 1
                                If K > 0 Then SCamposPocket &= ","
                                SCamposPocket &= _Sesion.Db.SQL.PonComillas(DR.Item(Campos(K)).ToString)
                            Next
                            Dim TipoPrecio As String = Format(_Sesion.Db.A_Integer(DR.Item(Campos(PosUltimo))), "")
                            SCamposPocket &= "," & TipoPrecio
                        ' Tariff lines: company, tariff and article are quoted, weight and price
                        ' are sent as numbers, and the state is quoted, all by position.
                        Case "PocketTTarifasLin"
                            SCamposPocket = _Sesion.Db.SQL.PonComillas(DR.Item(0).ToString) _
                                & "," & _Sesion.Db.SQL.PonComillas(DR.Item(1).ToString) _
                                & "," & _Sesion.Db.SQL.PonComillas(DR.Item(2).ToString) _
                                & "," & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DR.Item(3))) _
                                & "," & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DR.Item(4))) _
                                & "," & _Sesion.Db.SQL.PonComillas(DR.Item(5).ToString)
                    End Select
                    '-------------------------------------------------------------------------------------
                    Dim SqlGrabarPocket As String = "INSERT INTO " & TablaDestino & " (" & CamposDestino & ") VALUES (" & SCamposPocket & ")"
                    ' In one-by-one mode a non-zero reply counts as one inserted row.
                    If ChUnoaUno.Checked Then
                        If EjecutarSqlServidor(WS, SqlGrabarPocket, FLog, HayLog) Then
                            Insertados += 1
                        End If
                    Else
                        ' In batch mode the statements are joined with blank lines and sent
                        ' together. Cont > 50 means 51 statements per call, so 120 rows go out as
                        ' 51, 51 and then the last 18 after the loop.
                        SSQLComandos += If(SSQLComandos = "", "", vbNewLine & vbNewLine) & SqlGrabarPocket
                        Cont += 1
                        If Cont > 50 Then
                            Insertados += EjecutarSqlServidor(WS, SSQLComandos, FLog, HayLog)
                            Cont = 0
                            SSQLComandos = ""
                        End If
                    End If
                Next
            End If
            ' Sends whatever is left of the final partial batch.
            If Cont > 0 Then
                Insertados += EjecutarSqlServidor(WS, SSQLComandos, FLog, HayLog)
                Cont = 0
                SSQLComandos = ""
            End If
            Dim MsgInfo As String = vbNewLine & TablaDestino
            If BorrarAntes Then
                MsgInfo &= "  Borradas:" & Borrados
            End If
            MsgInfo &= "    Insertados:" & Insertados
            LInfoTraspaso.Text &= MsgInfo
            If HayLog Then
                FLog.ShowDialog()
            End If
            FLog.Dispose()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Uploads the selected tariff headers and then their current lines, replacing the company's
    ''' remote rows in both tables. LInfoTraspaso is not cleared here, so these results are appended
    ''' to earlier messages.
    ''' </summary>
    Private Sub BTarifasEnviar_Click(sender As Object, e As EventArgs) Handles BTarifasEnviar.Click
        Try
            If TTarifas.Text = "" Then
                MsgBox("Debe indicar la tarifa")
                Exit Sub
            End If
            ' This filter uses the local company code. The uploaded rows are then tagged with the
            ' remote company from TEmpresa.
            Dim SFiltro As String = "EMPRESA='" & _ST.Core.Sistema.Empresa.Codigo.Replace("'", "''") & "'" _
                & _Sesion.Db.SQL.DimeFiltroSucesivo("", "TARIFA", TTarifas.Text)
            If ComprobarConexion() Then
                Dim WS As New WS_StrDatos
                Dim SSQL As String = "SELECT '" & TEmpresa.Text.Replace("'", "''") & "' AS EMPRESA,TARIFA AS CODIGO,DESCRIPCION AS NOMBRE"
                SSQL &= " FROM TB_TARIFAS WHERE " & SFiltro
                Call EnviarDatosServidor(WS, SSQL, "PocketTTarifas", "EMPRESA,CODIGO,NOMBRE", True)
                SSQL = "SELECT '" & TEmpresa.Text.Replace("'", "''") & "' AS EMPRESA,TARIFA,ARTICULO,PESO_MAYOR_A AS PESO,PRECIO,ESTADO"
                SSQL &= " FROM TB_TARIFA_LIN"
                ' The tariff headers are sent without a date filter, but lines whose FECHA_BAJA is
                ' on or before the current date are left out.
                SFiltro = SFiltro _
                    & " AND (FECHA_BAJA IS NULL OR FECHA_BAJA>" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha(False)) & ")"
                SSQL &= " WHERE " & SFiltro
                Call EnviarDatosServidor(WS, SSQL, "PocketTTarifasLin", "EMPRESA,TARIFA,ARTICULO,PESO,PRECIO,ESTADO", True)
                WS.Dispose()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Uploads client types, clients and client centres. Before that it refreshes the insured
    ''' amount and risk columns of the local third-party table from TB_CREDITOS.
    ''' </summary>
    Private Sub BClientesEnviar_Click(sender As Object, e As EventArgs) Handles BClientesEnviar.Click
        Try
            LInfoTraspaso.Text = ""
            If TTipoCliente.Text = "" Then
                MsgBox("Debe indicar el tipo de cliente")
                Exit Sub
            End If
            Dim SFiltro As String = "TIPO='C'" _
                & _Sesion.Db.SQL.DimeFiltroSucesivo("", "COD_TIPO_TERCERO", TTipoCliente.Text)
            ' Clients must be active (SITUACION='A'), not blocked, and have a tariff, and their
            ' default type must match the selection.
            Dim SFiltro2 As String = "SITUACION='A'" _
                    & _Sesion.Db.SQL.DimeFiltroSucesivo("", "COD_TIPO_DEFECTO", TTipoCliente.Text)
            SFiltro2 &= " AND FECHA_BLOQUEO IS NULL"
            SFiltro2 &= " AND Tarifa IS NOT NULL"
            Dim SFiltro3 As String = "T.COD_TERCERO=C.COD_TERCERO" _
                    & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TIPO", TTipoCliente.Text)
            SFiltro3 &= " AND T.FECHA_BLOQUEO IS NULL"
            SFiltro3 &= " AND T.SITUACION='A'"
            ' A centre qualifies when either the centre or its client has a tariff. The same
            ' COALESCE then picks the tariff that is sent.
            SFiltro3 &= " AND COALESCE(C.TARIFA,T.TARIFA) IS NOT NULL"

            If ComprobarConexion() Then
                Dim WS As New WS_StrDatos
                Dim SSQL As String = "SELECT '" & TEmpresa.Text.Replace("'", "''") & "' AS EMPRESA,COD_TIPO_TERCERO AS CODIGO,DS_TIPO AS NOMBRE"
                SSQL &= " FROM TB_TIPOS_TERCERO WHERE " & SFiltro
                Call EnviarDatosServidor(WS, SSQL, "PocketTClientesTipos", "EMPRESA,CODIGO,NOMBRE", True)
                Dim CampoComercial = "AGENTE"
                ' For one specific remote company the second agent column is sent as the
                ' salesperson.
                If TEmpresa.Text = "JALDENOR" Then
                    CampoComercial = "AGENTE2"
                End If
                ' Zeroing every row first makes clients without a credit record end up at 0,
                ' because the next update only touches clients that have one.
                SSQL = "UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET IMP_ASEGURADO=0,TOTAL_RIESGO=0 WHERE IMP_ASEGURADO<>0 OR TOTAL_RIESGO<>0"
                _Sesion.Db.EjecutarSql(SSQL)
                SSQL = "UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET IMP_ASEGURADO=C.IMP_ASEGURADO,TOTAL_RIESGO=C.TOTAL_RIESGO" _
                    & " FROM " & _ST.Core.Empresa.TablaTerceros & " T,TB_CREDITOS C" _
                    & " WHERE C.COD_TERCERO=T.COD_TERCERO AND C.EMPRESA='" & _ST.Core.Sistema.Empresa.Codigo.Replace("'", "''") & "'" _
                    & " AND (C.IMP_ASEGURADO<>0 OR C.TOTAL_RIESGO<>0)"
                _Sesion.Db.EjecutarSql(SSQL)
                SSQL = "SELECT '" & TEmpresa.Text.Replace("'", "''") & "' AS EMPRESA,COD_TERCERO AS CODIGO,NOMBRE,COD_TIPO_DEFECTO AS TIPO_CLIENTE,'*' AS CENTRO," & CampoComercial _
                    & " AS AGENTE,DIRECCION,POBLACION,PROVINCIA,CDPOSTAL,TELEFONO1 AS TELEFONO,FAX,CONTACTO,NIF AS CIF,TARIFA,RUTA,EMAIL,ORDEN_RUTA AS ORDEN,TOTAL_RIESGO AS RIESGO,IMP_ASEGURADO"
                SSQL &= " FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE " & SFiltro2
                ' BorrarAntes is True here so the client table is cleared once. The centre upload
                ' below is appended without deleting these rows.
                Call EnviarDatosServidor(WS, SSQL, "PocketTClientes", "EMPRESA,CODIGO,NOMBRE,TIPO_CLIENTE,CENTRO,AGENTE,DIRECCION,POBLACION,PROVINCIA,CDPOSTAL,TELEFONO,FAX,CONTACTO,CIF,TARIFA,RUTA,EMAIL,ORDEN,RIESGO,IMP_ASEGURADO", True)

                SSQL = "SELECT '" & TEmpresa.Text.Replace("'", "''") & "' AS EMPRESA,C.COD_TERCERO AS CODIGO,T.NOMBRE,C.NOMBRE AS NOMBRE_CENTRO" _
                    & ",C.COD_CENTRO AS CENTRO,C.COD_TIPO AS TIPO_CLIENTE,COALESCE(C." & CampoComercial & ",T." & CampoComercial & ") AS AGENTE" _
                    & ",C.DIRECCION,C.POBLACION,C.PROVINCIA,C.CDPOSTAL,C.TELEFONO1 AS TELEFONO,C.FAX,C.CONTACTO,T.NIF AS CIF" _
                    & ",COALESCE(C.TARIFA,T.TARIFA) AS TARIFA,C.RUTA,C.EMAIL,C.ORDEN_RUTA AS ORDEN,0 AS RIESGO,0 AS IMP_ASEGURADO"

                SSQL &= " FROM " & _ST.Core.Empresa.TablaTerceros & " T," & _ST.Core.Empresa.TablaCentros & " C "
                SSQL &= " WHERE " & SFiltro3
                Call EnviarDatosServidor(WS, SSQL, "PocketTClientes", "EMPRESA,CODIGO,NOMBRE,NOMBRE_CENTRO,CENTRO,TIPO_CLIENTE,AGENTE,DIRECCION,POBLACION,PROVINCIA,CDPOSTAL,TELEFONO,FAX,CONTACTO,CIF,TARIFA,RUTA,EMAIL,ORDEN,RIESGO,IMP_ASEGURADO", False)
                WS.Dispose()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TArtTarifa_TextChanged(sender As Object, e As EventArgs) Handles TArtTarifa.TextChanged

    End Sub

    ''' <summary>
    ''' Pre-fills the tariff-upload field with the article tariff when it is still empty.
    ''' </summary>
    Private Sub TArtTarifa_LostFocus(sender As Object, e As EventArgs) Handles TArtTarifa.LostFocus
        If TTarifas.Text = "" Then
            TTarifas.Text = TArtTarifa.Text
        End If
    End Sub

    Private Sub BTarifasLista_Click(sender As Object, e As EventArgs) Handles BTarifasLista.Click
        Try
            Dim SSQL As String = "SELECT * FROM PocketTTarifas WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' ORDER BY CODIGO"
            Call MostrarDatosServidor(SSQL)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BTarifasLin_Click(sender As Object, e As EventArgs) Handles BTarifasLin.Click
        Try
            Dim SSQL As String = "SELECT * FROM PocketTTarifasLin WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' ORDER BY TARIFA,ARTICULO"
            Call MostrarDatosServidor(SSQL)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists only the orders not yet imported.
    ''' </summary>
    Private Sub BPedidos_Click(sender As Object, e As EventArgs) Handles BPedidos.Click
        Try
            Dim SSQL As String = "SELECT * FROM PocketTPedidos WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'"
            SSQL &= " AND FECHA_ENVIO IS NULL"
            SSQL &= " ORDER BY CODIGO"
            Call MostrarDatosServidor(SSQL)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the lines of orders not yet imported, joined to their headers to test FECHA_ENVIO.
    ''' </summary>
    Private Sub BPedidosLin_Click(sender As Object, e As EventArgs) Handles BPedidosLin.Click
        Try
            Dim SSQL As String = "SELECT L.* FROM PocketTPedidosLin L JOIN PocketTPedidos C ON C.EMPRESA=L.EMPRESA AND C.CODIGO=L.CODIGO "
            SSQL &= " WHERE L.EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "'"
            SSQL &= " AND C.FECHA_ENVIO IS NULL"
            SSQL &= " ORDER BY L.CODIGO,L.LINEA"
            Call MostrarDatosServidor(SSQL)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Appends a time-stamped line to the order log list and makes the list and its clear button
    ''' visible. If the list fails, the message is shown in a dialog instead.
    ''' </summary>
    Private Sub PonLog(Linea As String)
        Try
            If Not ListInfoPedidos.Visible Then
                ListInfoPedidos.Visible = True
            End If
            ListInfoPedidos.Items.Add(Format(Now, "G") & " - " & Linea)
            ListInfoPedidos.Refresh()
            BLimpiarLista.Visible = True
        Catch ex As Exception
            MsgBox(Linea & vbNewLine & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Imports every pending remote order of the company as a local sales delivery note and counts
    ''' successes in ContOk and failures in ContKo. It then deletes old remote orders and returns
    ''' True only when no order failed.
    ''' </summary>
    Function DescargarPedidos(Optional ByRef ContOk As Integer = 0, Optional ByRef ContKo As Integer = 0) As Boolean
        Try
            Dim FLog As New SW.FListaMensajes
            Dim HayLog As Boolean

            ContOk = 0
            ContKo = 0
            If ComprobarConexion() Then
                Dim WS As New WS_StrDatos
                Dim SSQL As String = "SELECT CODIGO,TIPO_CLIENTE,CLIENTE,CENTRO,FECHA_PEDIDO,FECHA_ENTREGA,OBSERVACION FROM PocketTPedidos WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' AND FECHA_ENVIO IS NULL ORDER BY CODIGO"
                Dim SPedidos As String = DimeDatoServidor(WS, SSQL)
                If SPedidos <> "" Then
                    ' Each order line must carry all seven fields. A shorter line throws, and the
                    ' outer Catch ends the whole run, leaving the remaining orders unprocessed.
                    Dim ListaPedidos() As String = SPedidos.Split(vbLf)
                    For Each LineaPedido As String In ListaPedidos
                        Dim CamposPedido() As String = LineaPedido.Split(vbTab)
                        Dim CodPedido As String = CamposPedido(0)
                        Dim TipoCliente As String = CamposPedido(1)
                        Dim CodCliente As String = CamposPedido(2)
                        Dim CentroCliente As String = CamposPedido(3)
                        Dim FechaPedido As String = CamposPedido(4)
                        ' The date is split on "/" into three pieces and rebuilt as SD/SM/SA
                        ' before IsDate checks it.
                        If FechaPedido <> "" Then
                            Dim SD As String = VCad(FechaPedido, "/")
                            Dim SM As String = VCad(FechaPedido, "/")
                            Dim SA As String = VCad(FechaPedido, "")
                            FechaPedido = SD & "/" & SM & "/" & SA
                        End If
                        Dim FPedido As DateTime
                        ' An unreadable order date falls back to the current system date, and an
                        ' unreadable delivery date falls back to the order date.
                        If IsDate(FechaPedido) Then
                            FPedido = CDate(FechaPedido)
                        Else
                            FPedido = _ST.Core.DimeFecha(False)
                        End If
                        Dim FechaEntrega As String = CamposPedido(5)
                        If FechaEntrega <> "" Then
                            Dim SD As String = VCad(FechaEntrega, "/")
                            Dim SM As String = VCad(FechaEntrega, "/")
                            Dim SA As String = VCad(FechaEntrega, "")
                            FechaEntrega = SD & "/" & SM & "/" & SA
                        End If
                        Dim FEntrega As DateTime
                        If IsDate(FechaEntrega) Then
                            FEntrega = CDate(FechaEntrega)
                        Else
                            FEntrega = FPedido
                        End If
                        Dim Observacion As String = CamposPedido(6).ToString
                        '----------------------------------------------------------------------------------------------
                        Dim SCodigoAlbaran As String = CodPedido
                        ' Pads the order code with leading zeros to 15 characters, so "123"
                        ' becomes "000000000000123". Longer codes are kept as they are.
                        If SCodigoAlbaran.Length < 15 Then
                            SCodigoAlbaran = StrDup(15 - SCodigoAlbaran.Length, "0") & SCodigoAlbaran
                        End If
                        'Debo grabar en la cabecera el régimen de iva porque de lo contrario no podré poner las unidades vendidas con desglose por regímenes de iva
                        Dim RegimenIva As String = ""
                        Dim FalloPedido As Boolean = False
                        ' The client or centre tariff is needed only when prices are recalculated
                        ' below. If nothing is returned, CodTarifa stays empty.
                        Dim ListaTarifasArticulo() As Object = _ST.Core.Empresa.Centros.DimeDatosTerceroC(TipoCliente, CodCliente, CentroCliente, "", "", "TARIFA")
                        Dim CodTarifa As String = ""
                        If Not ListaTarifasArticulo Is Nothing Then
                            CodTarifa = ListaTarifasArticulo(0).ToString
                        End If
                        Dim SSQLLineas As String = "SELECT LINEA,UDS,KGS,COD_ART,CONCEPTO,OBSERVACION,PRECIO,TIPO_PRECIO,FIJAR_PRECIO,ESTADO FROM PocketTPedidosLin WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' AND CODIGO='" & CodPedido.Replace("'", "''") & "' ORDER BY LINEA"
                        Dim DTPedidoLin As DataTable = DimeDT_Servidor(WS, SSQLLineas)
                        '-------------------------------------------------------------------------------------

                        If Not DTPedidoLin Is Nothing AndAlso DTPedidoLin.Rows.Count > 0 Then
                            SCodigoAlbaran = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", CodCliente, CentroCliente, FPedido, FEntrega, TipoCliente _
                                                                         , _ST.Core.Empresa.Moneda, RegimenIva, 0, False, Observacion _
                                                                         , "", "", "", False, "", 0, SCodigoAlbaran _
                                                                         , True, "", "", "", "", "", "", "", "", "", "" _
                                                                         , False, "", "", "", "", "" _
                                                                         , "", "", True, "", False)
                            ' An empty code from GrabarCabecera means the header was not saved.
                            ' The order is then rolled back and counted as failed.
                            If SCodigoAlbaran = "" Then
                                FalloPedido = True
                                _Sesion.Db.Transaccion("R")
                                PonLog("No se grabó la cabecera de pedido: " & CodPedido)
                            Else
                                ' RegimenIva starts empty and is checked after GrabarCabecera. If
                                ' it is still empty, the header is rolled back before any line is
                                ' written.
                                If RegimenIva = "" Then
                                    FalloPedido = True
                                    _Sesion.Db.Transaccion("R")
                                    PonLog("El pedido " & CodPedido & " cliente:" & CodCliente & " no tiene régimen de iva. Compruebe cliente.")
                                Else
                                    Dim ContLineas As Integer = 0
                                    Dim NumLineas As Integer = DTPedidoLin.Rows.Count
                                    Try
                                        For Each DRL As DataRow In DTPedidoLin.Rows
                                            Dim Linea As Integer = SL.__DB.__A_Integer(DRL.Item(0))
                                            Dim Uds As Decimal = SL.__DB.__A_Decimal(DRL.Item(1))
                                            Dim Kgs As Double = SL.__DB.__A_Double(DRL.Item(2))
                                            Dim CodArticulo As String = DRL.Item(3).ToString
                                            Dim Concepto As String = DRL.Item(4).ToString
                                            Dim ObsLineaPedidoTablet As String = DRL.Item(5).ToString
                                            Dim Precio As Double = SL.__DB.__A_Double(DRL.Item(6))
                                            Dim TipoPrecio As Integer = SL.__DB.__A_Integer(DRL.Item(7))
                                            Dim FijarPrecio As Boolean = SL.__DB.__A_Boolean(DRL.Item(8))
                                            Dim EstadoLinPedidoTablet As String = DRL.Item(9).ToString
                                            ' Lines marked FijarPrecio keep the tablet price.
                                            ' Otherwise the tariff price for the delivery and
                                            ' order dates replaces it, unless that tariff price is
                                            ' 0.
                                            If ChSustituirPrecios.Checked And Not FijarPrecio Then
                                                Dim NPrecio As Double = 0
                                                Dim SFecha As String = _ST.Core.Empresa.Tarifas.DimeFechaCalculo(False, Format(FEntrega, "d"), Format(FPedido, "d"))
                                                NPrecio = _ST.Core.Empresa.Tarifas.DimePrecio(False, CodTarifa, CodArticulo, Uds, Kgs, _ST.Core.Empresa.Moneda, SFecha, False, EstadoLinPedidoTablet, "", False, Nothing, 0)
                                                If NPrecio <> 0 Then
                                                    Precio = NPrecio
                                                End If
                                            End If
                                            If _ST.Core.Empresa.Docs.AlbV.GrabarLinea(SCodigoAlbaran, FEntrega, CodArticulo, CodCliente, CentroCliente, TipoCliente, RegimenIva, Uds, Kgs, Precio, 0, 0, 0, 0, "", ObsLineaPedidoTablet, "", False, Linea, EstadoLinPedidoTablet, "") <> 0 Then
                                                ContLineas += 1
                                            Else
                                                FalloPedido = True
                                                PonLog("ERROR GRABANDO LINEA: Articulo " & CodArticulo & "-" & Concepto)
                                                ' The first line that fails stops the loop, so the
                                                ' check in Finally always sees fewer saved lines
                                                ' than rows.
                                                Exit For
                                            End If
                                        Next
                                    Catch ex As Exception
                                        PonLog("ERROR GRABANDO LINEAS:" & ex.ToString)
                                        FalloPedido = True
                                    Finally
                                        ' The order is committed only when every line was saved
                                        ' and the remote update succeeded. On any rollback
                                        ' FECHA_ENVIO stays null, so the same order is retried on
                                        ' the next run.
                                        If FalloPedido Or ContLineas = 0 Or ContLineas <> NumLineas Then
                                            _Sesion.Db.Transaccion("R")
                                        Else
                                            Observacion = Observacion.Replace("'", "")
                                            ' The saved line count is appended to the remote
                                            ' observation, for example "-L:5" after five lines.
                                            Observacion &= "-L:" & ContLineas.ToString
                                            ' The remote order is marked sent before the local
                                            ' commit, using the reply count as a Boolean.
                                            If EjecutarSqlServidor(WS, "UPDATE PocketTPedidos SET OBSERVACION=" & Observacion.SQL_EntreComillas & ",FECHA_ENVIO=GETDATE() WHERE EMPRESA=" & TEmpresa.Text.SQL_EntreComillas & " AND CODIGO=" & CodPedido.SQL_EntreComillas, FLog, HayLog) Then
                                                _Sesion.Db.Transaccion("C")
                                            Else
                                                _Sesion.Db.Transaccion("R")
                                                MsgBox("ERROR AL ACTUALIZAR EL SERVIDOR ")
                                            End If
                                        End If
                                    End Try
                                End If
                            End If
                        End If
                        If FalloPedido Then
                            ContKo += 1
                            PonLog("FALLO: " & CodPedido)
                        Else
                            ContOk += 1
                            PonLog("IMPORTADO: " & CodPedido)
                        End If
                    Next
                End If
                WS.Dispose()
                PonLog("Importados: " & ContOk & " PEDIDOS")
                PonLog("Fallos:     " & ContKo & " PEDIDOS")
                ' Removes remote orders, sent or pending, whose delivery date is more than four
                ' days before the current moment, without showing the deletion log.
                Dim BorradosAntiguos As Integer = BorrarPedidos(" AND C.FECHA_ENTREGA<" & _Sesion.Db.SQL.A_Fecha(DateAdd(DateInterval.Day, -4, Now)), True)
                PonLog("Borrados:     " & BorradosAntiguos & " pedidos antiguos")
                '-----------------------------------------------------------------------------
                If HayLog Then
                    FLog.ShowDialog()
                End If
                FLog.Dispose()
                If ContKo = 0 Then
                    Return True
                End If
            Else
                PonLog("Error conectando")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BDescargarPedidos_Click(sender As Object, e As EventArgs) Handles BDescargarPedidos.Click
        Dim ContOk As Integer = 0
        Dim ContKo As Integer = 0
        Call DescargarPedidos(ContOk, ContKo)
    End Sub

    Private Sub BLimpiarLista_Click(sender As Object, e As EventArgs) Handles BLimpiarLista.Click
        Try
            ListInfoPedidos.Items.Clear()
            BLimpiarLista.Visible = False
            ListInfoPedidos.Visible = False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BTiposClientes_Click(sender As Object, e As EventArgs) Handles BTiposClientes.Click
        Dim SSQL As String = "SELECT * FROM PocketTClientesTipos WHERE EMPRESA='" & TEmpresa.Text.Replace("'", "''") & "' ORDER BY CODIGO"
        Call MostrarDatosServidor(SSQL)
    End Sub
    ''' <summary>
    ''' Deletes remote order lines and headers for the company that match condition, and returns the
    ''' number of headers deleted. It checks the service and password itself and reports through its
    ''' own message list rather than LInfo.
    ''' </summary>
    Private Function BorrarPedidos(condicion As String, Optional ocultarLog As Boolean = False) As Integer
        Try
            Dim BorradasCabeceras As Integer = 0
            Dim WS As New WS_StrDatos
            Dim FLog As New SW.FListaMensajes
            If WS.HelloWorld <> "" Then
                Dim SSQL As String = "SELECT Password FROM PocketTUsuarios WHERE Empresa=" & TEmpresa.Text.SQL_EntreComillas & " AND Usuario=" & TUsuario.Text.SQL_EntreComillas
                Dim SPassword As String = DimeDatoServidor(WS, SSQL)
                If SPassword <> "" Then
                    If TPassword.Text.ToUpper = SPassword.ToUpper Then

                        ' Lines are deleted first because they are found through the join to their
                        ' headers. Deleting the headers first would leave the lines unmatched.
                        SSQL = "DELETE L FROM str.dbo.[PocketTPedidos] C"
                        SSQL &= " JOIN str.dbo.[PocketTPedidosLin] L ON L.EMPRESA=C.EMPRESA AND L.CODIGO=C.CODIGO"
                        ' condition is appended as raw SQL. It must be empty, which deletes all of
                        ' the company's orders, or start with " AND".
                        SSQL &= " WHERE C.EMPRESA=" & TEmpresa.Text.SQL_EntreComillas & condicion
                        Dim BorradasLineas As Integer = EjecutarSqlServidor(WS, SSQL, FLog)

                        SSQL = "DELETE C FROM str.dbo.[PocketTPedidos] C WHERE C.EMPRESA=" & TEmpresa.Text.SQL_EntreComillas & condicion
                        BorradasCabeceras = EjecutarSqlServidor(WS, SSQL, FLog)

                        FLog.NuevaLinea(BorradasCabeceras.ToString & " CABECERAS DE PEDIDO BORRADAS")
                        FLog.NuevaLinea(BorradasLineas.ToString & " LINEAS DE PEDIDO BORRADAS")
                    Else
                        FLog.NuevaLinea("LA CONTRASEÑA NO ES CORRECTA")
                    End If
                Else
                    FLog.NuevaLinea("No obtengo la password para el usuario")
                End If
            Else
                FLog.NuevaLinea("No se ha podido conectar con el servicio WEB")
            End If
            If ocultarLog = False Then FLog.ShowDialog()
            FLog.Dispose()
            WS.Dispose()
            Return BorradasCabeceras
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Deletes the remote orders named in TBorrarPedido, or all of them when it holds "*". Users
    ''' who are not administrators get no deletion and no message.
    ''' </summary>
    Private Sub BBorrarPedidos_Click(sender As Object, e As EventArgs) Handles BBorrarPedidos.Click
        Try
            Dim DatoPedido = TBorrarPedido.Text
            If DatoPedido = "" Then
                MsgBox("No se ha indicado el pedido a borrar")
                Exit Sub
            End If
            Dim filtroPedidos As String
            If DatoPedido = "*" Then
                filtroPedidos = ""
            Else
                ' The filter is built on the C alias, because BorrarPedidos uses C for the header
                ' table in both deletes.
                filtroPedidos = _Sesion.Db.SQL.DimeFiltroSucesivo("C", "CODIGO", DatoPedido)
            End If
            If _ST.Core.Sistema.EsAdministrador Then
                Dim SMsg As String = "¿Está seguro de que desea borrar todos los pedidos?"
                SMsg &= vbNewLine & "Debe asegurarse de que ningún comercial está volcando pedidos en este momento."
                SMsg &= vbNewLine & "Se borrarán todos los pedidos indicados de la base de datos remota. Los importados y los pendientes."
                SMsg &= vbNewLine & "Este proceso es irreversible!!!"
                Dim resp = MsgBox(SMsg, vbYesNo)
                If resp = MsgBoxResult.Yes Then
                    BorrarPedidos(filtroPedidos)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BTipoCliente_Click(sender As Object, e As EventArgs) Handles BTipoCliente.Click
        ' Opens the client-type selector, which writes the chosen code into TTipoCliente.
        _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoCliente, True, "C", Nothing)
    End Sub

    Private Sub BTarifas_Click(sender As Object, e As EventArgs) Handles BTarifas.Click
        ' Opens the tariff selector, which writes the chosen code into TTarifas.
        StrTrazabilidad.StrT.Datos.Tarifas.Seleccionar(TTarifas, True, "", "Seleccione tarifa", "V")
    End Sub

#End Region


End Class
End Namespace
