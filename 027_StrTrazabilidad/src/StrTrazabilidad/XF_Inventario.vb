' Creates or edits a stock count: a header with name, date, warehouse and remarks, plus a grid of
' article lines. The constructor stores the count number, and Load fills the warehouse combo, sets
' up the line grid and, for a positive number, calls rellenar to show the saved data. Accepting
' with F3 or the toolbar runs Grabar. A zero number inserts a new header, adopts the returned
' number, seeds lines from stock balances and reloads, leaving the form open; a nonzero number
' updates the header and closes with OK. The line buttons add, edit or delete one line at a time
' and then reload the grid through rellenar.
Imports DorraLor
Imports SW

Namespace StrTrazabilidad
Public Class XF_Inventario
#Region "Declaraciones"
    ''' <summary>
    ''' Count number, where zero means not yet saved. It is set only by the constructor or by Grabar
    ''' after an insert, and it decides insert versus update in Grabar and whether Load reloads.
    ''' </summary>
    Private _inventario As Integer
    ReadOnly Property inventario As Integer
        Get
            Return _inventario
        End Get
    End Property
    ''' <summary>
    ''' Line grid manager created in Load. Every reload of the lines goes through its RellenaLista,
    ''' and closing the form empties it.
    ''' </summary>
    Private _StrGridLineas As XtraGridManager
#End Region
#Region "Inicialización"
    ''' <summary>
    ''' Any error while emptying the grid, including the manager never having been created, is
    ''' ignored, so closing always proceeds.
    ''' </summary>
    Private Sub XF_Inventario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            _StrGridLineas.VaciarLista()
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' F3 runs the same Aceptar path as the toolbar button.
    ''' </summary>
    Private Sub XF_Inventario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    Call Aceptar()
            End Select
        Catch ex As System.Exception

        End Try
    End Sub
    Private Sub XF_Inventario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Carga de combos
            _ST.Core.Empresa.Almacen.Almacenes.WinRellenaCombo(SL_Almacen, "{OmitirAnulados}", "{CampoNombre}", False, "", "", False)
            ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TFecha)
            ' Grids relacionados
            _StrGridLineas = New XtraGridManager(GridControlInv, _Sesion.Db, "InvLin", "Defecto", "")
            ' A new count (zero) skips loading, so the header stays blank for the user to fill in.
            If _inventario > 0 Then rellenar()
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region
#Region "Rutinas generales"
    ''' <summary>
    ''' Reads the header row for _inventario into the controls and reloads the lines. If the row is
    ''' missing, it shows a message and closes with Cancel. On success it returns True. For count
    ''' 12, the query joins lines to articles where Inventario=12 and sorts by article code.
    ''' </summary>
    Private Function rellenar() As Boolean
        Try
            Dim MT As DataRow = _Sesion.Almacen.Inventarios.DataRow(inventario)
            If MT Is Nothing Then
                MsgBox("No encontrado el inventario: " & _inventario)
                DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            Else
                TInventario.Text = Format(_inventario)
                TNombre.Text = MT("Nombre").ToString
                ' "d" shows the stored date in the current culture's short date pattern.
                TFecha.Text = Format(CDate(MT("fecha")), "d")
                SL_Almacen.EditValue = MT("Almacen").ToString
                TObservacion.Text = MT("Observacion").ToString
                ' Grid de lineas
                Dim SQL As String
                SQL = "SELECT L.CodArticulo, A.Nombre, L.Unidades, L.kg, L.Importe"
                SQL = SQL & " FROM AL_InventariosLin L JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodArticulo"
                SQL = SQL & " WHERE Inventario=" & inventario.ToString
                SQL = SQL & " ORDER BY L.CodArticulo"
                _StrGridLineas.RellenaLista(SQL)
                ' The line panel is enabled only after a saved count has loaded, since every line
                ' action is keyed on _inventario.
                PanelControlLinTop.Enabled = True
                Return True
            End If
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Validates name, date and warehouse in that order. The first failure shows a prompt, focuses
    ''' its control and returns False. It then inserts or updates the header depending on whether
    ''' _inventario is zero.
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            Dim Nombre As String = TNombre.Text.Trim
            If Nombre = "" Then
                Util.DarMensaje("Nombre?")
                TNombre.Focus()
                Return False
            End If
            Dim Fecha As Date
            If IsDate(TFecha.Text) Then
                Fecha = CDate(TFecha.Text)
            Else
                Util.DarMensaje("Fecha?")
                TFecha.Focus()
                Return False
            End If
            Dim Almacen As String = ClXtraEditors.SearchLookupEdit.ValorSeleccionado(SL_Almacen)
            If Almacen = "" Then
                Util.DarMensaje("Almacén?")
                SL_Almacen.Focus()
                Return False
            End If

            ' Campos and Valores pair up by position, so both arrays must keep the same order. The
            ' name is stored as typed; the trim only serves the emptiness check.
            Dim Campos() As String = {"Nombre", "Fecha", "Almacen", "Observacion"}
            Dim Valores() As Object = {TNombre.Text, Fecha, Almacen, TObservacion.Text}
            Dim Resultado
            If _inventario = 0 Then
                Resultado = _Sesion.Almacen.Inventarios.Nuevo(Campos, Valores, Nothing)
                ' Nuevo's result is read as an integer, and zero counts as failure, in which case
                ' no lines are generated.
                If _Sesion.Db.A_Integer(Resultado) <> 0 Then
                    _inventario = _Sesion.Db.A_Integer(Resultado)
                    TInventario.Text = Format(_inventario)
                    ' Genera las lineas
                    GenerarLineas()
                    Return True
                Else
                    Return False
                End If
            Else
                ' After the header update succeeds, the count's movements of type IN are
                ' removed and then registered again, so saving re-posts them. If Actualizar
                ' returns False, no movements are touched and Grabar returns False.
                If _Sesion.Almacen.Inventarios.Actualizar(_inventario, Campos, Valores, Nothing, "", False, False, True) Then
                    ' Actualizar movimientos
                    _ST.Core.Empresa.Almacen.PorSaldos.EliminarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.IN, inventario.ToString)
                    _ST.Core.Empresa.Almacen.PorSaldos.RegistrarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.IN, inventario.ToString)
                    Return True
                End If
            End If
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
#End Region
#Region "Barra de menus"
    Private Sub BBI_Aceptar_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        Call Aceptar()
    End Sub
    ''' <summary>
    ''' Aceptado records whether the count existed before Grabar, since Grabar sets _inventario on
    ''' insert and the difference would be lost afterwards. An update closes with OK. An insert
    ''' reloads through rellenar so the generated lines appear and the user can keep editing. The
    ''' function returns True only when Grabar succeeds.
    ''' </summary>
    Private Function Aceptar() As Boolean
        Try
            Dim Aceptado As Boolean = False
            If _inventario <> 0 Then
                Aceptado = True
            End If
            If Grabar() Then
                If Aceptado Then
                    ' Actualización
                    DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    ' Nueva
                    rellenar()
                End If
                Return True
            End If
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Seeds a new count from stock balances at the date typed in TFecha, filtered to the selected
    ''' warehouse with its code quoted by PonComillas. Each balance row becomes one line unless
    ''' units, kg and amount are all zero. For example, a row with 0 units, 2.5 kg and amount 0 is
    ''' added, while 0, 0, 0 is skipped.
    ''' </summary>
    Private Function GenerarLineas() As Boolean
        Try
            Dim Filtro As String = "Almacen=" & _Sesion.Db.SQL.PonComillas(ClXtraEditors.SearchLookupEdit.ValorSeleccionado(SL_Almacen))
            Dim SQLArticulo As String = _ST.Core.Empresa.Almacen.PorSaldos.SqlStock(TFecha.Text, Filtro)
            Dim Tabla As DataTable = _Sesion.Db.DataTable(SQLArticulo, Nothing, "Table", False)
            If Tabla IsNot Nothing Then
                Dim row As DataRow
                For Each row In Tabla.Rows
                    Dim Articulo As String = row("Código").ToString
                    Dim Unidades As Decimal = _Sesion.Db.A_Decimal(row("SaldoUnidades"))
                    Dim Kg As Decimal = _Sesion.Db.A_Decimal(row("SaldoKg"))
                    Dim Importe As Decimal = _Sesion.Db.A_Decimal(row("SaldoImporte"))
                    If Unidades <> 0 Or Kg <> 0 Or Importe <> 0 Then
                        ' Alta de linea
                        _Sesion.Almacen.Inventarios.NuevaLinea(_inventario, Articulo, Unidades, Kg, Importe)
                    End If
                Next
            End If
            Return True
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Closes with Cancel without saving anything.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Stores the number only; Load reads it later. Pass 0 to create a new count.
    ''' </summary>
    Public Sub New(ByVal inventario_ As Integer)
        MyBase.New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _inventario = inventario_
    End Sub

    Private Sub BBI_Cancelar_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        Call Cancelar()
    End Sub
#End Region
#Region "Lineas"
    ' Botones de pantalla
    Private Sub BNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo.Click
        Try
            Dim Seleccionados As String
            ' The article picker is filtered to articles with StockPorSaldos=1, and the code is
            ' read from the selection.
            Seleccionados = _ST.Core.Empresa.Articulos.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados} AND StockPorSaldos=1", "{CampoCodigo}", False, "")
            If Seleccionados <> "" Then
                Dim Codigo As String = SL.Datos.VCad(Seleccionados, "")
                ' An article already in this count is rejected with a message, so each article
                ' appears at most once per count.
                If _Sesion.Db.DimeValorCampo("SELECT CodArticulo FROM AL_InventariosLin WHERE Inventario=" & inventario.ToString & " AND CodArticulo=" & _Sesion.Db.SQL.PonComillas(Codigo)) = "" Then
                    Dim unidades As String = ""
                    ' The three prompts must be confirmed in turn. Cancelling any of them falls
                    ' through to the "Cancelado" message, while completing all three inserts the
                    ' line, reloads and exits before that message.
                    If Util.StrInputBox("Unidades:", unidades, True, False, "", False, False, False, False) Then
                        Dim kilos As String = ""
                        If Util.StrInputBox("kg:", kilos, True, False, "", False, False, False, False) Then
                            Dim Importe As String = ""
                            If Util.StrInputBox("Importe:", Importe, True, False, "", False, False, False, False) Then
                                _Sesion.Almacen.Inventarios.NuevaLinea(inventario, Codigo, CDec(unidades), CDec(kilos), CDec(Importe))
                                Call rellenar()
                                Exit Sub
                            End If
                        End If
                    End If
                    Util.DarMensaje("Cancelado")
                Else
                    MsgBox("El artículo " & Codigo & " ya estaba en el inventario")
                End If
            End If
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditar.Click
        Try
            ' Edits the selected line in a generic FEdicion editor on AL_InventariosLin, filtered
            ' by count and article code. The grid reloads only when the editor returns OK, and the
            ' editor is disposed after it closes. With no row selected, nothing happens.
            Dim MT As DataRow = _StrGridLineas.FilaActual

            If MT IsNot Nothing Then
                Dim Codigo As String = MT("CodArticulo").ToString
                Dim F As New FEdicion(_Sesion.Db, "Registro de inventario", "Reg. de inventario", "Inventario,CodArticulo,Unidades,kg,Importe", "AL_InventariosLin", "Inventario=" & inventario.ToString & " AND CodArticulo=" & _Sesion.Db.SQL.PonComillas(Codigo), True, True, True, Nothing, "", "")
                If F.ShowDialog = DialogResult.OK Then
                    Call rellenar()
                End If
                F.Dispose()
            End If
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click
        Try
            ' Deletes the selected line by count and article code. The grid reloads only when
            ' BorrarLinea reports success, and with no row selected nothing happens.
            Dim MT As DataRow = _StrGridLineas.FilaActual

            If MT IsNot Nothing Then
                Dim Codigo As String = MT("CodArticulo").ToString

                If _Sesion.Almacen.Inventarios.BorrarLinea(inventario, Codigo) Then
                    Util.DarMensaje("Registro borrado")
                    rellenar()
                End If
            End If
        Catch ex As System.Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region
End Class
End Namespace
