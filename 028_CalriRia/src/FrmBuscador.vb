' Searches several master lists as the user types and shows the merged results in one grid. Each
' keystroke stamps the request time and enables the timer. The timer runs the search only once
' typing pauses, so a burst of keys produces a single search. Double-clicking a row whose first
' column reads Terceros opens that record's analysis panel in a flyout over the grid.
Imports System.Windows.Forms
Imports DevExpress
Imports DevExpress.XtraGrid
Imports SW

Public Class FrmBuscador

    Private _core As __Core
    ''' <summary>
    ''' Time of the latest keystroke; the timer compares against it to decide whether typing has
    ''' paused.
    ''' </summary>
    Private horaSolicitud As System.DateTime
    Private _strGridBuscar As DorraLor.XtraGridManager

    Public Sub New(core_ As __Core)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        _core = core_
    End Sub

    Private Sub TBuscar_TextChanged(sender As Object, e As EventArgs) Handles TBuscar.TextChanged
        Try
            ' Each keystroke resets the stamp, so the wait restarts with every key.
            horaSolicitud = Now
            TimerBuscar.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TimerBuscar_Tick(sender As Object, e As EventArgs) Handles TimerBuscar.Tick
        Try
            ' Until DateDiff reports at least one whole second since the last keystroke, keep
            ' ticking without searching.
            If DateDiff(DateInterval.Second, horaSolicitud, Now()) < 1 Then Exit Sub

            ' Disabled before searching so later ticks do not repeat the same search.
            TimerBuscar.Enabled = False

            Buscar()
        Catch ex As Exception

        End Try
    End Sub

    Private Function Vaciar() As Boolean
        Try
            VaciarGrid(_strGridBuscar)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function VaciarGrid(strGrid As DorraLor.XtraGridManager) As Boolean
        Try
            ' The grid manager is only created on the first non-empty search, so clearing before
            ' then does nothing.
            If strGrid IsNot Nothing Then strGrid.VaciarLista()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function Buscar() As Boolean
        Try
            ' The Finally block restores the cursor on success, on error and on the early return
            ' for empty text.
            Cursor.Current = Cursors.WaitCursor

            Dim buscarStr As String = TBuscar.Text
            ' An empty box clears the grid instead of querying every source.
            If buscarStr = "" Then
                Vaciar()

                Return True
            End If

            'Buscar Terceros
            Dim lineaCodigoYNombre As String = "'{Maestro}' Datos,{Id} Id,{Codigos} Codigo,{Nombre} Nombre,{Alias}.Telefono1 [+Info]"

            ' All four templates use the same column aliases, so the tables below merge column for
            ' column into one list.
            Dim dv1 As DataView = _core.Empresa.Terceros.Buscar(buscarStr, "", 0, False, lineaCodigoYNombre)
            'Buscar Centros
            lineaCodigoYNombre = "'{Maestro}' Datos,{Id} Id,{Codigos} Codigo,{Nombre} Nombre,{Alias}.Telefono1 [+Info]"
            Dim dv2 As DataView = _core.Empresa.Centros.Buscar(buscarStr, "", 0, False, lineaCodigoYNombre)
            'Buscar Artículos
            lineaCodigoYNombre = "'{Maestro}' Datos,{Id} Id,{Codigos} Codigo,{Nombre} Nombre,{Alias}.Familia [+Info]"
            Dim dv3 As DataView = _core.Empresa.Articulos.Buscar(buscarStr, "", 0, False, lineaCodigoYNombre)
            'Buscar Familias
            lineaCodigoYNombre = "'{Maestro}' Datos,{Id} Id,{Codigos} Codigo,{Nombre} Nombre,'' [+Info]"
            Dim dv4 As DataView = _core.Empresa.Familias.Buscar(buscarStr, "", 0, False, lineaCodigoYNombre)

            ' The first view's table sets the columns; Merge appends the other sources' rows into
            ' it.
            Dim dt As DataTable = dv1.ToTable
            dt.Merge(dv2.ToTable)
            dt.Merge(dv3.ToTable)
            dt.Merge(dv4.ToTable)

            ' Created on first use and reused afterwards, so later searches refill the same grid.
            If _strGridBuscar Is Nothing Then
                _strGridBuscar = New DorraLor.XtraGridManager(GridBuscar, _core.dbE, "Buscador", "Evdebex", "")
            End If
            _strGridBuscar.RellenaLista(dt)

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

    Private Sub FrmBuscador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If MdiParent IsNot Nothing Then
                WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmBuscador_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If _strGridBuscar Is Nothing Then Exit Sub
            ' Layout is saved only when the grid exists and has rows.
            If _strGridBuscar.GridV.RowCount = 0 Then Exit Sub

            _strGridBuscar.GuardarLayout()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridBuscar_Click(sender As Object, e As EventArgs) Handles GridBuscar.Click


    End Sub

    Private Sub GridBuscar_DoubleClick(sender As Object, e As EventArgs) Handles GridBuscar.DoubleClick
        Try
            If _strGridBuscar Is Nothing Then Exit Sub

            Dim dr As DataRow = _strGridBuscar.FilaActual
            If dr Is Nothing Then Exit Sub

            ' The first column is compared in upper case, so its letter case does not matter; only
            ' Terceros rows open an analysis, and other rows are ignored.
            Dim tipo As String = dr(0).ToString().ToUpper
            If tipo = "Terceros".ToUpper Then
                Dim codigo As String = dr.Item("Codigo").ToString

                Dim ana As FrmAnalisisTercero = New FrmAnalisisTercero(_core, codigo)

                MostrarAnalisis(ana.PanelContenedor, ana.BCerrar)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Function MostrarAnalisis(contenedor As Control, bCerrar As Control) As Boolean
        Try
            ' Shows the analysis form's container over the search grid, with its close button
            ' wired to the flyout.
            Dim flyout As DorraLor.__Flyout = New DorraLor.__Flyout(contenedor, GridBuscar, bCerrar, Nothing)
            flyout.MostrarPanel()

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

End Class
