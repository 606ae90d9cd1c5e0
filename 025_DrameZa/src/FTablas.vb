' A form that lists and maintains rows of ZI_TABLAS or ZI_ESTILOS, with the mode chosen by the
' Acciones value given to the constructor. On load it connects the report database, sets column
' headers for the mode and fills LV through RellenaLV. RellenaLV also stores the table name and
' WHERE condition that the delete, edit and grid buttons reuse. Delete and edit build a per-row
' condition with CondicionSqlRegistroActual and refill the list afterwards. Right-clicking Nuevo
' or Editar takes other paths: a generic new-record editor, or changing only the font of the
' selected style.
Imports DorraLor
Imports StrExtensiones

Public Class FTablas
    ''' <summary>
    ''' Source of the database connection, the report condition and the report name used by every
    ''' query here; set only in the constructor.
    ''' </summary>
    Private _Informe As __Informe
    ''' <summary>
    ''' Fixed at construction; decides the table, columns, conditions and prompts in every method.
    ''' </summary>
    Private _Accion As Acciones
    Private _SqlLista As String   'Sql actual con el que se ha rellenado el listview
    Private _CondicionSqlLista As String 'Condicion Sql que finalmente se ha utilizado para rellenar el listview
    ''' <summary>
    ''' Set by RellenaLV to ZI_TABLAS in Tablas mode and ZI_ESTILOS otherwise; while it is empty,
    ''' delete and edit return without acting.
    ''' </summary>
    Private _Tabla As String

    Public Enum Acciones
        Tablas
        EstilosGenerales
        EstilosInforme
    End Enum

    Private Sub FTablas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' On a failed connection the three editing buttons are disabled and no headers or rows
            ' are loaded; BEditarLista and BCerrar stay enabled.
            If Not _Informe.db.Conectar Then
                MsgBox("El programa se encuentra mal configurado")
                BNuevo.Enabled = False
                BEditar.Enabled = False
                BBorrar.Enabled = False
                Return
            End If
            EncabezamientosLV()
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function EncabezamientosLV() As Boolean
        Try
            ' Items and columns are both cleared so that headers from another mode never remain.
            LV.Items.Clear()
            LV.Columns.Clear()
            Select Case _Accion
                Case Acciones.Tablas
                    LV.Columns.Add("", "Tabla", 150)
                    LV.Columns.Add("", "Alias", 100)
                    LV.Columns.Add("", "Relación", 250)
                Case Acciones.EstilosGenerales, Acciones.EstilosInforme
                    LV.Columns.Add("", "Estilo", 100)
                    LV.Columns.Add("", "Nombre", 120)
                    LV.Columns.Add("", "Fuente", 120)
                    LV.Columns.Add("", "Tamaño", 80)
                    LV.Columns.Add("", "Negrita", 80)
                    LV.Columns.Add("", "Cursiva", 80)
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function RellenaLV() As Boolean
        Try
            Select Case _Accion
                Case Acciones.Tablas
                    _Tabla = "ZI_TABLAS"
                    _CondicionSqlLista = _Informe.DimeCondicionInforme("")
                    _SqlLista = "SELECT TABLA,ALIAS,RELACION FROM " + _Tabla + " WHERE " + _CondicionSqlLista + " ORDER BY TABLA"
                Case Acciones.EstilosGenerales
                    _Tabla = "ZI_ESTILOS"
                    _CondicionSqlLista = "INFORME='-TODOS-'"
                    _SqlLista = "SELECT ESTILO,NOMBRE,FUENTE,TAMANO,NEGRITA,CURSIVA,SUBRAYADA FROM " + _Tabla + " WHERE " + _CondicionSqlLista + " ORDER BY ESTILO"
                Case Acciones.EstilosInforme
                    _Tabla = "ZI_ESTILOS"
                    _CondicionSqlLista = _Informe.DimeCondicionInforme("")
                    _SqlLista = "SELECT ESTILO,NOMBRE,FUENTE,TAMANO,NEGRITA,CURSIVA,SUBRAYADA FROM " + _Tabla + " WHERE " + _CondicionSqlLista + " ORDER BY ESTILO"
            End Select

            _Informe.db.LV_Rellenar(LV, _SqlLista, Nothing, Nothing, False, 0, True, False)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click
        Try
            Dim CondicionSql As String = CondicionSqlRegistroActual()

            ' With no selection, or before the list has ever been filled, nothing is deleted and
            ' no message is shown.
            If CondicionSql = "" Then Return
            If _Tabla = "" Then Return
            Dim Sql As String = "DELETE FROM " + _Tabla + " WHERE " + CondicionSql
            If Sql = "" Then Return
            ' A result of 0 is reported as "Cancelado"; any other value shows "OK" and reloads the
            ' list so the deleted row disappears.
            If _Informe.db.EjecutarSql(Sql, False) = 0 Then
                SW.Util.DarMensaje("Cancelado")
                Return
            Else
                SW.Util.DarMensaje("OK")
                RellenaLV()
                Return
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Function CondicionSqlRegistroActual() As String
        Dim Id As String = SW.Form.Control.LV.SeleccionId(LV, True)

        ' An empty result means "nothing selected", and every caller returns on it.
        If Id = "" Then Return ""

        Dim CondicionSql As String = ""

        Select Case _Accion
            Case Acciones.Tablas
                CondicionSql = _Informe.DimeCondicionInforme("") + " AND TABLA=" + Id.SQL_EntreComillas("'")
            Case Acciones.EstilosGenerales
                CondicionSql = "INFORME='-TODOS-' AND ESTILO=" + Id.SQL_EntreComillas("'")
            Case Acciones.EstilosInforme
                CondicionSql = _Informe.DimeCondicionInforme("") + " AND ESTILO=" + Id.SQL_EntreComillas("'")
        End Select

        Return CondicionSql
    End Function
    ''' <summary>
    ''' Opens FEdicion modally on the row matched by the condition, disposes it, then reloads the
    ''' list whatever happened in the editor.
    ''' </summary>
    Private Sub BEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditar.Click
        Try
            Dim CondicionSql As String = CondicionSqlRegistroActual()

            If CondicionSql = "" Then Return
            If _Tabla = "" Then Return
            Dim Fe As FEdicion = New FEdicion(_Informe.db, "Edición de registro:" + _Accion.ToString, _Accion.ToString, "*", _Tabla, CondicionSql, True, True, True, Nothing, "", "")
            Fe.ShowDialog()
            Fe.Dispose()
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Tablas mode hands off to FTablaNueva when the report's data connection exists; the style
    ''' modes insert a row themselves through a series of prompts.
    ''' </summary>
    Private Sub BNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo.Click
        Dim Bold As Boolean
        Dim Cursiva As Boolean
        Dim Tamano As Double

        Try
            Dim Estilo As String
            Dim NombreEstilo As String
            Dim Informe As String

            Select Case _Accion
                Case Acciones.Tablas
                    If _Informe.dbDatos IsNot Nothing Then
                        Dim Fn As New FTablaNueva(_Informe)

                        Fn.ShowDialog()
                    Else
                        MsgBox("No está abierta la conexión con el origen de datos del informe actual")
                    End If

                Case Acciones.EstilosGenerales, Acciones.EstilosInforme
                    If _Accion = Acciones.EstilosGenerales Then
                        Informe = "-TODOS-"
                    Else
                        Informe = _Informe.Informe
                    End If

                    Estilo = InputBox("Código del estilo")
                    ' InputBox returns an empty string on Cancel, so Cancel and blank input both
                    ' stop here.
                    If Estilo = "" Then
                        SW.Util.DarMensaje("Cancelado")
                        Return
                    End If
                    ' Both lookups use the same WHERE clause; this one fetches the NOMBRE of any
                    ' style already using the code so that the duplicate message can show it.
                    Dim NombreInforme As String = _Informe.db.DimeValorCampo("SELECT NOMBRE FROM ZI_ESTILOS WHERE INFORME=" + Informe.SQL_EntreComillas("'") + " AND ESTILO=" + Estilo.SQL_EntreComillas("'"))
                    Dim EstiloExistente As String = _Informe.db.DimeValorCampo("SELECT ESTILO FROM ZI_ESTILOS WHERE INFORME=" + Informe.SQL_EntreComillas("'") + " AND ESTILO=" + Estilo.SQL_EntreComillas("'"))
                    If EstiloExistente <> "" Then
                        MsgBox("El informe '" + NombreInforme + "' ya tiene el código " + Estilo)
                        Return
                    End If
                    Dim Fuente As String = ""
                    ' The insert goes ahead only when SeleccionaFuente succeeds, using the values it
                    ' left in Fuente, Bold, Cursiva and Tamano.
                    If Not SeleccionaFuente(Fuente, Bold, Cursiva, Tamano) Then
                        SW.Util.DarMensaje("Cancelado")
                        Return
                    End If
                    NombreEstilo = InputBox("Nombre del estilo")

                    ' NuevoRegistro receives tab-separated field and value pairs.
                    ' Format(CInt(Bold), "") gives "-1" for True and "0" for False, because
                    ' CInt(True) is -1 in Visual Basic.
                    If _Informe.db.NuevoRegistro("ZI_ESTILOS",
                    "ESTILO" & vbTab & _Informe.db.SQL.PonComillas(Estilo) & vbTab &
                    "NOMBRE" & vbTab & _Informe.db.SQL.PonComillas(NombreEstilo) & vbTab &
                    "INFORME" & vbTab & _Informe.db.SQL.PonComillas(Informe) & vbTab &
                    "FUENTE" & vbTab & _Informe.db.SQL.PonComillas(Fuente) & vbTab &
                    "TAMANO" & vbTab & _Informe.db.SQL.A_Numero(Tamano) & vbTab &
                    "NEGRITA" & vbTab & Format(CInt(Bold), "") & vbTab &
                    "CURSIVA" & vbTab & Format(CInt(Cursiva), ""), False, "") Then
                    Else
                        MsgBox("NO HA SIDO POSIBLE GRABAR EL REGISTRO")
                    End If
            End Select
            ' Runs after every branch, including after FTablaNueva closes or after a failed
            ' insert.
            RellenaLV()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A right-click on Editar in a style mode changes only the font fields of the selected style;
    ''' a left-click goes through BEditar_Click instead.
    ''' </summary>
    Private Sub BEditar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BEditar.MouseDown
        Dim Fuente As String
        Dim Bold As Boolean
        Dim Cursiva As Boolean
        Dim Tamano As Double
        Try

            Fuente = ""
            If (_Accion = Acciones.EstilosGenerales Or _Accion = Acciones.EstilosInforme) Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' The selected id is used directly as the ESTILO key in the UPDATE.
                    Dim Estilo As String = SW.Form.Control.LV.SeleccionId(LV, True)
                    If Estilo <> "" Then
                        If SeleccionaFuente(Fuente, Bold, Cursiva, Tamano) Then
                            Dim Informe As String
                            If _Accion = Acciones.EstilosGenerales Then
                                Informe = "-TODOS-"
                            Else
                                Informe = _Informe.Informe
                            End If
                            ' NEGRITA and CURSIVA are written as -1/0, as the insert does. A nonzero
                            ' result counts as updated.
                            If _Informe.db.EjecutarSql("UPDATE ZI_ESTILOS SET FUENTE=" + Fuente.SQL_EntreComillas("'") + ",TAMANO=" & _Informe.db.SQL.A_Numero(Tamano) & ",NEGRITA=" & Format(CInt(Bold), "") & ",CURSIVA=" & Format(CInt(Cursiva), "") & " WHERE ESTILO=" & Estilo.SQL_EntreComillas("'") & " AND INFORME=" & Informe.SQL_EntreComillas("'"), False) Then
                                SW.Util.DarMensaje("Actualizado")
                            Else
                                SW.Util.DarMensaje("Error al actualizar")
                            End If
                            RellenaLV()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A right-click builds an unfiltered SELECT * over the mode's table and passes it with the
    ''' database to F.NuevoRegistro, then reloads the list.
    ''' </summary>
    Private Sub BNuevo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BNuevo.MouseDown
        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim Sql As String = ""

                Select Case _Accion
                    Case Acciones.Tablas
                        Sql = "SELECT * FROM ZI_TABLAS"
                    Case Acciones.EstilosGenerales
                        Sql = "SELECT * FROM ZI_ESTILOS"
                    Case Acciones.EstilosInforme
                        Sql = "SELECT * FROM ZI_ESTILOS"
                End Select

                Dim F As New SW.FEdRegistro
                F.NuevoRegistro(_Informe.db, Sql, "", Nothing)
                RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Report and mode must be supplied here, because Load uses _Informe.db straight away.
    ''' </summary>
    Public Sub New(Informe_ As __Informe, Accion_ As Acciones)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        _Informe = Informe_
        _Accion = Accion_
    End Sub

    Private Sub BEditarLista_Click(sender As Object, e As EventArgs) Handles BEditarLista.Click
        Try
            ' Set only by RellenaLV, so the grid can open only after a list fill has been
            ' attempted.
            If _CondicionSqlLista = "" Then Return

            Dim Sql As String = "SELECT * FROM " + _Tabla + " WHERE " + _CondicionSqlLista
            ' The grid shows every row matching the same condition as the list; the layout key is
            ' "ZI_" plus the mode name, for example "ZI_EstilosInforme".
            XtraGridManager.MostrarGrid_Edicion(_Accion.ToString, Sql, _Informe.db, True, "ZI_" + _Accion.ToString, "Defecto", Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
