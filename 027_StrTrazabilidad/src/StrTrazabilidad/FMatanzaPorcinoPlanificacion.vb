' Maintains the rows of TB_MATANZA_PLANIF, shown in a grid on tab 0, alongside the discounts in
' TB_MATANZA_DTOS and the prices in TB_MATANZA_PRE, which fill list views on tabs 1 and 2.
' RellenaLV is the single refresh path. It asks DimeFiltro for a WHERE body built from the date
' range, text boxes and combos, keeps it in _UltimoFiltro, and loads the grid either from its own
' query or from a saved listing whose placeholders CorrigeSqlListado fills from that stored
' filter. Toolbar and menu actions branch on the selected tab. For tab 0 they identify a row by
' PROVEEDOR, FECHA and LINEA, read from grid columns 1 and 2. The _Cargando flag makes RellenaLV
' do nothing while Load is still building the form.
Imports StrTrazabilidad.ModGlobal
Imports StrTrazabilidad.StrT.Datos
Imports SW.Util
Imports SW.Form.Control
Namespace StrTrazabilidad
Public Class FMatanzaPorcinoPlanificacion
    ''' <summary>
    ''' Links menu attached to BVinculos under the key "PLANIF-MATP"; it is reloaded with the
    ''' focused row's key each time the grid focus moves.
    ''' </summary>
    Private _Vinculos As DorraLor.__Vinculos
    ''' <summary>
    ''' Manager for GridControl1 that stores its layout under "StrT_MatP_Planif"; RellenaLV fills
    ''' it, and CorrigeSqlListado applies display formats to it.
    ''' </summary>
    Private _StrGrid As DorraLor.XtraGridManager
    ''' <summary>
    ''' Last SQL statement that RellenaLV sent to the grid, either the default query or the
    ''' rewritten listing query.
    ''' </summary>
    Dim _UltimaSql As String
    ''' <summary>
    ''' WHERE body without the WHERE keyword, using the "C." prefix; RellenaLV sets it before
    ''' CorrigeSqlListado reads it, so the listing callback sees the filters as of the last refresh.
    ''' </summary>
    Dim _UltimoFiltro As String
    ''' <summary>
    ''' True only while Load runs, so that RellenaLV returns at once if a combo change fires during
    ''' setup.
    ''' </summary>
    Private _Cargando As Boolean
    Public Sub New()
        InitializeComponent()
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)
        SW.Form.AmpliarSystemMenu(Me)
    End Sub
    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The two date boxes give the lower and upper bound of the FECHA condition built in
    ''' DimeFiltro.
    ''' </summary>
    Private Sub BFecha_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_0.Click
        SW.Util.MostrarCalendario(TFecha_0, "")
    End Sub
    Private Sub BFecha_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_1.Click
        SW.Util.MostrarCalendario(TFecha_1, "")
    End Sub
    Private Sub TFecha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFecha_0.KeyDown, TFecha_1.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub
    ''' <summary>
    ''' Each tab copies its own control: the grid on tab 0 and the list views on tabs 1 and 2; tab 3
    ''' has nothing to copy.
    ''' </summary>
    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        Try
            Select Case (Me.TabC.SelectedIndex)
                Case 0
                    _StrGrid.Copiar(False, False)
                Case 1
                    SW.Form.Control.LV.Copiar(LV_DTO, True, False)
                Case 2
                    SW.Form.Control.LV.Copiar(LV_PRE, True, False)
                Case 3
                    MsgBox("NO DISPONIBLE")
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' This handler and the ones like it open a generic grid window over a lookup table, so the
    ''' codes behind the filter boxes can be viewed.
    ''' </summary>
    Private Sub MeRangos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeRangos.Click
        Try
            Dim FrListado As New SW.FGrDatos
            Dim SSQL As String = "SELECT * FROM TB_MATANZA_CAMBIO_LIN ORDER BY TIPO_CAMBIO_ART,LINEA"
            FrListado.MostrarLista(_Sesion.Db, SSQL, "DEFINICION DE RANGOS", True, False, False, False, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
    Private Sub BPreciosEvdebex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPreciosEvdebex.Click, MeEvdebexTiposPrecios.Click
        Try
            Dim FrListado As New SW.FGrDatos
            Dim SSQL As String = "SELECT * FROM TB_MATANZA_PRE_EVDEBEX ORDER BY COD_TIPO"
            FrListado.MostrarLista(_Sesion.Db, SSQL, "Tipos de precios compra en canal", True, False, False, False, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' The chosen code goes into TProveedor, which DimeFiltro turns into a PROVEEDOR condition on
    ''' the planning rows.
    ''' </summary>
    Private Sub BProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BProveedor.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TProveedor, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub
    ''' <summary>
    ''' Fills TDto from the discount-type table; RellenaLV then uses TDto only to filter LV_DTO by
    ''' COD_DTO, never the grid.
    ''' </summary>
    Private Sub BDto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDto.Click
        Try
            Dim SSQL As String = "SELECT * FROM TB_MATANZA_DTOS_EVDEBEX ORDER BY COD_DTO"
            _ST.Core.Utilidades.Seleccionar(TDto, SSQL, "SELECCIONE TIPO DTO", False, Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BDtosEvdebex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDtosEvdebex.Click, MeEvdebexDtoVivo.Click
        Try
            Dim FrListado As New SW.FGrDatos
            Dim SSQL As String = "SELECT * FROM TB_MATANZA_DTOS_EVDEBEX ORDER BY COD_DTO"
            FrListado.MostrarLista(_Sesion.Db, SSQL, "Tipos de descuentos compras vivo", True, False, False, False, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Tipo 0 adds the supplier, carrier, batch and finished conditions; any other value keeps only
    ''' the date and TipoMat conditions. Every caller in this form passes 0 with the alias "C".
    ''' Tabla prefixes each column, so the result only works in SQL that exposes the table under
    ''' that name.
    ''' </summary>
    Private Function DimeFiltro(ByVal Tipo As Integer, ByVal Tabla As String) As String
        Try
            Dim Filtro As String
            Filtro = _Sesion.Db.SQL.CondicionFechas(Tabla + ".FECHA", Me.TFecha_0.Text, Me.TFecha_1.Text, True, False)
            Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "TipoMat", TTipoMat.Text, False, False, ";")
            If Tipo = 0 Then
                Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "PROVEEDOR", TProveedor.Text, False, False, ";")
                Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "COD_TRANSPORT", TTransportista.Text, False, False, ";")
                ' CoPartida index 0 ("Pte. asignar") needs PARTIDA to be null, and 1 ("Asignada")
                ' needs it not null. Index 2 ("Todas"), or no selection at all, adds nothing.
                Select Case CoPartida.SelectedIndex
                    Case 0
                        If Filtro <> "" Then Filtro &= " AND "
                        Filtro &= Tabla & ".PARTIDA IS NULL"
                    Case 1
                        If Filtro <> "" Then Filtro &= " AND "
                        Filtro &= Tabla & ".PARTIDA IS NOT NULL"
                End Select
                ' CoFinalizada follows the same scheme on FECHA_FIN. It starts at 2 ("Todas"), so
                ' by default finished and unfinished rows are both listed.
                Select Case CoFinalizada.SelectedIndex
                    Case 0
                        If Filtro <> "" Then Filtro &= " AND "
                        Filtro &= Tabla & ".FECHA_FIN IS NULL"
                    Case 1
                        If Filtro <> "" Then Filtro &= " AND "
                        Filtro &= Tabla & ".FECHA_FIN IS NOT NULL"
                End Select
            End If
            ' After trimming, a leading "AND " is dropped so the text can follow WHERE directly.
            ' For example, " AND C.PARTIDA IS NULL" becomes "AND C.PARTIDA IS NULL" after the
            ' trim, then "C.PARTIDA IS NULL".
            Filtro = Filtro.Trim
            If Filtro <> "" Then If Filtro.Substring(0, 4).ToUpper = "AND " Then Filtro = Filtro.Substring(4)
            Return Filtro
        Catch ex As Exception
            ' On error the caller gets an empty string, which RellenaLV treats as no filter, so
            ' every row is listed.
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Column order has to match the five columns selected for each list view in RellenaLV.
    ''' DimeCondicionActual reads column 0 as the type code and column 1 as the article code. On
    ''' error the function returns False.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean
        Try

            LV_DTO.Items.Clear()
            LV_DTO.Columns.Clear()
            LV_DTO.Columns.Add("", "Tipo", 140)
            LV_DTO.Columns.Add("", "Articulo", 140)
            LV_DTO.Columns.Add("", "Nombre", 200)
            LV_DTO.Columns.Add("Descuento KG", 200, HorizontalAlignment.Right)
            LV_DTO.Columns.Add("Descuento UD", 200, HorizontalAlignment.Right)


            LV_PRE.Items.Clear()
            LV_PRE.Columns.Clear()
            LV_PRE.Columns.Add("", "Tipo", 140)
            LV_PRE.Columns.Add("", "Articulo", 140)
            LV_PRE.Columns.Add("", "Nombre", 200)
            LV_PRE.Columns.Add("Precio KG", 200, HorizontalAlignment.Right)
            LV_PRE.Columns.Add("Precio UD", 200, HorizontalAlignment.Right)

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Fills TTipoPrecio; RellenaLV uses it only to filter LV_PRE by COD_TIPO.
    ''' </summary>
    Private Sub BTipoPrecio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoPrecio.Click
        Try

            Dim SSQL As String = "SELECT * FROM TB_MATANZA_PRE_EVDEBEX ORDER BY COD_TIPO"
            _ST.Core.Utilidades.Seleccionar(TTipoPrecio, SSQL, "SELECCIONE TIPO PRECIO", False, Nothing, "")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BTransportista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTransportista.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTransportista, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub

    ''' <summary>
    ''' Empties the grid as the form closes; errors are swallowed, so closing always goes ahead.
    ''' </summary>
    Private Sub FMatanzaPorcinoPlanificacion_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            _StrGrid.VaciarLista()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F5 is a shortcut for the same full refresh as TSB_RehacerLista.
    ''' </summary>
    Private Sub FMatanzaPorcinoPlanificacion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLV()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is queried here. The grid and lists stay empty until RellenaLV runs through F5, the
    ''' rebuild button or a CoLista change.
    ''' </summary>
    Private Sub FMatanzaPorcinoPlanificacion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTipoMat)
            _Cargando = True
            ' Link records for this screen are kept in TB_VINCULOS under the document type
            ' "PLANIF-MATP".
            _Vinculos = New DorraLor.__Vinculos(_Sesion.Db, BVinculos, "PLANIF-MATP", "", True, True, "TB_VINCULOS", "{RutaVinculos}")
            LInfo.Text = ""
            Me.CoPartida.Items.Add("Pte. asignar")
            Me.CoPartida.Items.Add("Asignada")
            Me.CoPartida.Items.Add("Todas")
            Me.CoPartida.SelectedIndex = 0
            Me.CoFinalizada.Items.Add("No finalizada")
            Me.CoFinalizada.Items.Add("Finalizada")
            Me.CoFinalizada.Items.Add("Todas")
            Me.CoFinalizada.SelectedIndex = 2
            _StrGrid = New DorraLor.XtraGridManager(Me.GridControl1, _Sesion.Db, "StrT_MatP_Planif", "", "")
            ' The listing helper populates CoLista with the saved listings of this type and
            ' registers CorrigeSqlListado as the callback that rewrites their SQL.
            Dim ListadoV9 As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, Me.CoLista, CalriRia.__Core.__Herramientas.__Listados.Tipos.MatPlanificacion, Me.InformesMenuItem, AddressOf Me.CorrigeSqlListado)
            EncabezamientosLV()
            _Cargando = False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Placeholders in a saved listing's SQL are replaced in turn. {C} becomes the table name,
    ''' {Filtro} becomes the bare filter, and {WFiltro} becomes " WHERE " plus the filter, or
    ''' nothing when the filter is empty. For example, a filter of "C.PARTIDA IS NULL" turns
    ''' {WFiltro} into " WHERE C.PARTIDA IS NULL". The filter carries the "C." prefix, so the
    ''' template has to name the table C for it to resolve.
    ''' </summary>
    Function CorrigeSqlListado(ByRef SSQL As String, ByVal Formatos_DS As String) As Boolean
        Try
            SSQL = SSQL.Replace("{C}", "TB_MATANZA_PLANIF")
            SSQL = SSQL.Replace("{Filtro}", _UltimoFiltro)
            If _UltimoFiltro = "" Then
                SSQL = SSQL.Replace("{WFiltro}", "")
            Else
                SSQL = SSQL.Replace("{WFiltro}", " WHERE " & _UltimoFiltro)
            End If
            ' The listing's display formats are passed to the grid as part of the same rewrite, so
            ' the layout matches the query that is about to run.
            _StrGrid.PonFormato(Formatos_DS)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub MeEvdebexTiposCambiosArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeEvdebexTiposCambiosArt.Click
        Try
            Dim FrListado As New SW.FGrDatos
            Dim SSQL As String = "SELECT TIPO_CAMBIO_ART,DESCRIPCION FROM TB_MATANZA_CAMBIO_EVDEBEX ORDER BY TIPO_CAMBIO_ART"
            FrListado.MostrarLista(_Sesion.Db, SSQL, "Tipos de cambio de artículo por exceso o defecto de peso", True, False, False, False, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Tab 0 opens the batch registration form empty and does not refresh afterwards; tabs 1 and 2
    ''' open the generic record editor on the matching table.
    ''' </summary>
    Private Sub TSB_Nuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Nuevo.Click
        Try
            Dim Sql As String = ""
            Select Case Me.TabC.SelectedIndex
                Case 0
                    Dim FrRegistrar As New FMatanzaPorcinoRegistrarPartida
                    FrRegistrar.ShowDialog()
                    Exit Sub
                Case 1
                    Sql = "SELECT * FROM TB_MATANZA_DTOS"
                Case 2
                    Sql = "SELECT * FROM TB_MATANZA_PRE"
                Case Else
                    MsgBox("NO DISPONIBLE")
                    Exit Sub
            End Select

            Dim F As New SW.FEdRegistro
            F.NuevoRegistro(_Sesion.Db, Sql, "", Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a condition from unqualified columns that identifies the selected record on the
    ''' current tab, or returns "" when nothing valid is selected. The DELETE and SELECT statements
    ''' built from it use bare table names.
    ''' </summary>
    Private Function DimeCondicionActual() As String
        Try
            Dim Filtro As String = ""
            Select Case Me.TabC.SelectedIndex
                Case 0
                    Dim Rw As DataRow = Nothing
                    ' Grid.Actual returns the supplier and the focused row. Columns 1 and 2 are
                    ' taken as FECHA and LINEA, which is their position in the default query in
                    ' RellenaLV.
                    Dim Proveedor As String = StrT.Datos.Grid.Actual(_StrGrid, Rw)
                    If Proveedor <> "" Then
                        Dim sFecha As String = Rw.Item(1).ToString
                        ' A focused row whose date cell does not parse shows a message and leaves
                        ' the condition empty, so the callers treat it as no selection.
                        If IsDate(sFecha) Then
                            Filtro = "PROVEEDOR=" & _Sesion.Db.SQL.PonComillas(Proveedor) & " AND FECHA=" & _Sesion.Db.SQL.A_Fecha(CDate(sFecha), False)
                            Filtro &= " AND LINEA=" & Rw.Item(2).ToString
                        Else
                            MsgBox("Fecha incorrecta " & sFecha)
                        End If
                    End If
                Case 1
                    If LV_DTO.SelectedItems.Count = 0 Then Return ""
                    Filtro = "COD_DTO=" & _Sesion.Db.SQL.PonComillas(LV_DTO.SelectedItems.Item(0).Text)
                    Filtro &= " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(LV_DTO.SelectedItems.Item(0).SubItems(1).Text)
                Case 2
                    If LV_PRE.SelectedItems.Count = 0 Then Return ""
                    Filtro = "COD_TIPO=" & _Sesion.Db.SQL.PonComillas(LV_PRE.SelectedItems.Item(0).Text)
                    Filtro &= " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(LV_PRE.SelectedItems.Item(0).SubItems(1).Text)
            End Select
            Return Filtro
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' The confirmation shows the raw condition, so the user can see which key will be deleted.
    ''' After the delete, RellenaLV reloads all three views.
    ''' </summary>
    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Borrar.Click, ActualBorrarMenuItem.Click
        Try
            Dim SSQL As String = DimeCondicionActual()
            If SSQL <> "" Then
                If MsgBox("¿Borro la línea seleccionada?" & vbCrLf & SSQL, vbYesNo) = MsgBoxResult.Yes Then
                    Select Case Me.TabC.SelectedIndex
                        Case 0
                            SSQL = "DELETE FROM TB_MATANZA_PLANIF WHERE " & SSQL
                        Case 1
                            SSQL = "DELETE FROM TB_MATANZA_DTOS WHERE " & SSQL
                        Case 2
                            SSQL = "DELETE FROM TB_MATANZA_PRE WHERE " & SSQL
                        Case Else
                            MsgBox("NO DISPONIBLE")
                            Exit Sub
                    End Select
                    _Sesion.Db.EjecutarSql(SSQL, False)
                    RellenaLV()
                End If
            Else
                MsgBox("SELECCIONE LINEA A BORRAR")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Runs on F5, the rebuild button, a CoLista change, and after deletes and edits. It reloads
    ''' the grid and both list views together. The return value is True only when every step
    ''' succeeds; it is False while loading or after an error.
    ''' </summary>
    Function RellenaLV() As Boolean
        Try
            If _Cargando Then Exit Function
            LV_DTO.Items.Clear()
            LV_PRE.Items.Clear()
            LInfo.Text = "Filtrando.."
            Dim Codigo As String
            Dim Formatos As String
            Dim SSQL As String
            ' An empty code means no saved listing is selected, so the built-in query below is
            ' used.
            Codigo = SW.Form.Control.Combo.CodigoSeleccionado(Me.CoLista, "")
            Formatos = ""
            ' The filter is stored before either branch, because CorrigeSqlListado reads
            ' _UltimoFiltro rather than taking it as a parameter.
            _UltimoFiltro = DimeFiltro(0, "C")
            If Codigo = "" Then
                SSQL = "SELECT C.PROVEEDOR Proveedor,C.FECHA Fecha,C.LINEA Línea,TipoMat Tipo"
                SSQL &= ",T.NOMBRE Nombre,C.N_UDS Uds,C.CH_TRANSPORTE TTE,C.COD_TRANSPORT Transportista,C.TTE_BASE_EUR Portes "
                SSQL &= ",C.TIPO_COMPRA Tipo,C.PRECIO_VIVO PrecioVivo,C.PRECIO_CANAL PrecioCanal,C.P_DTO [%Dto],C.PARTIDA Partida,C.N_UDS_EVDEBEX UdsFinales"
                SSQL &= ",C.EsCompra,C.EsMaquila,C.CodPedidoCompra,C.CodPedidoMaquila"
                SSQL &= " FROM TB_MATANZA_PLANIF C"
                ' The inner join keeps only planning rows whose supplier exists in the companies'
                ' third-party table.
                SSQL &= " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.PROVEEDOR"
                If _UltimoFiltro <> "" Then SSQL &= " WHERE  " & _UltimoFiltro
                SSQL &= " ORDER BY C.FECHA,C.PROVEEDOR"

            Else
                ' A saved listing supplies its own SQL and formats; CorrigeSqlListado then fills
                ' its placeholders and formats the grid.
                SSQL = _ST.Core.Herramientas.Listados.DimeInstruccionSql(Codigo, Formatos, False)
                CorrigeSqlListado(SSQL, Formatos)
            End If
            _UltimaSql = SSQL

            LInfo.Text = "Rellenando.."
            ' CodigoLista is set before filling, so the grid manager knows which listing produced
            ' the rows.
            _StrGrid.CodigoLista = Codigo
            If Not _StrGrid.RellenaLista(SSQL) Then
                If Not _StrGrid.ErrorEx Is Nothing Then MsgBox(_StrGrid.ErrorEx.ToString)
            End If
            Me.LNRegistros.Text = Format(_StrGrid.GridV.RowCount.ToString, "")
            LInfo.Text = ""

            ' The discount and price lists ignore the date and combo filters; each is narrowed
            ' only by its own box, TDto or TTipoPrecio.
            SSQL = "SELECT MDTO.COD_DTO,MDTO.COD_ARTICULO,A.NOMBRE,MDTO.F_DESCUENTO,MDTO.F_DESCUENTO_UD"
            SSQL &= " FROM TB_MATANZA_DTOS AS MDTO,ARTICULOS AS A WHERE A.COD_ARTICULO=MDTO.COD_ARTICULO "
            If Me.TDto.Text <> "" Then SSQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("MDTO", "COD_DTO", Me.TDto.Text, False, False, ";")
            SSQL &= " ORDER BY MDTO.COD_DTO,MDTO.COD_ARTICULO"
            _Sesion.Db.LV_Rellenar(LV_DTO, SSQL, Nothing, Nothing, False, 0, False, False)

            SSQL = "SELECT MPRE.COD_TIPO,MPRE.COD_ARTICULO,A.NOMBRE,MPRE.F_PRECIO,MPRE.F_PRECIO_UD"
            SSQL &= " FROM TB_MATANZA_PRE AS MPRE,ARTICULOS AS A WHERE A.COD_ARTICULO=MPRE.COD_ARTICULO  "
            If TTipoPrecio.Text <> "" Then SSQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("MPRE", "COD_TIPO", Me.TTipoPrecio.Text, False, False, ";")
            SSQL &= " ORDER BY MPRE.COD_TIPO,MPRE.COD_ARTICULO"
            _Sesion.Db.LV_Rellenar(LV_PRE, SSQL, Nothing, Nothing, False, 0, False, False)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            LInfo.Text = ""
        End Try
    End Function

    Private Sub TSB_RehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_RehacerLista.Click
        RellenaLV()
    End Sub
    ''' <summary>
    ''' Tab 0 goes to EditarPartida, which reads the row key again itself. Tabs 1 and 2 edit the
    ''' record that the condition points to, then refresh.
    ''' </summary>
    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Editar.Click, ActualEditarMenuItem.Click
        Try
            Dim Filtro As String = DimeCondicionActual()
            If Filtro <> "" Then
                Dim sSql As String = ""
                Select Case Me.TabC.SelectedIndex
                    Case 0
                        EditarPartida()
                        Exit Sub
                    Case 1
                        sSql = "SELECT * FROM TB_MATANZA_DTOS WHERE " & Filtro
                    Case 2
                        sSql = "SELECT * FROM TB_MATANZA_PRE WHERE " & Filtro
                    Case Else
                        MsgBox("NO DISPONIBLE")
                        Exit Sub
                End Select

                Dim F As New SW.FEdRegistro
                F.EditarRegistro(_Sesion.Db, sSql, "", Nothing)
                RellenaLV()
            Else
                MsgBox("Seleccione registro")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Function DimeCodActual(Optional ByRef Proveedor As String = "", Optional ByRef sFecha As String = "", Optional ByRef Linea As Integer = 0) As String
        Try
            If Me.TabC.SelectedIndex = 0 Then
                Dim Rw As DataRow = Nothing
                Proveedor = StrT.Datos.Grid.Actual(_StrGrid, Rw)
                If Proveedor <> "" Then
                    sFecha = Rw.Item(1).ToString
                    ' Both the date and the line must parse; the line is then converted to Integer
                    ' for the caller.
                    If IsDate(sFecha) And IsNumeric(Rw.Item(2).ToString) Then
                        Linea = SL.__DB.__A_Integer(Rw.Item(2))
                        Return Proveedor & "-" & sFecha & "-" & Linea.ToString
                    Else
                        Proveedor = ""
                        MsgBox("Datos incorrectos:" & vbCrLf & "-Fecha " & sFecha & vbCrLf & "-Línea: " & Rw.Item(2).ToString)
                    End If
                End If
            End If
            Return ""
        Catch ex As Exception
            ' Errors are swallowed and give "", which callers treat as no row selected.
            Return ""
        End Try
    End Function

    ' The row in view loads its links into BVinculos (disabled with no row).
    Private Sub GridView1_FocusedRowChanged(sender As System.Object, e As System.EventArgs) Handles GridView1.FocusedRowChanged
        Try
            ' A focused row with a bad date or line shows the "Datos incorrectos" message each
            ' time it receives focus.
            Dim CodDoc As String = DimeCodActual()
            If CodDoc <> "" Then
                Me.BVinculos.Enabled = True
                _Vinculos.CargarMenu(CodDoc)
            Else
                Me.BVinculos.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Passes the focused row's key to the registration form. With SoloRegistro True, the form is
    ''' opened from the batch-assignment button after its permission check.
    ''' </summary>
    Private Function EditarPartida(Optional SoloRegistro As Boolean = False) As Boolean
        Try
            Dim Proveedor As String = ""
            Dim sFecha As String = ""
            Dim Linea As Integer = 0
            Dim CodDoc As String = DimeCodActual(Proveedor, sFecha, Linea)
            If CodDoc <> "" Then
                Dim F As New FMatanzaPorcinoRegistrarPartida
                F.z_Proveedor = Proveedor
                ' The conversion cannot fail here, because DimeCodActual only returns a key after
                ' IsDate has accepted sFecha.
                F.z_Fecha = CDate(sFecha)
                F.z_Linea = Linea
                F.z_SoloRegistro = SoloRegistro
                F.ShowDialog()
            Else
                SW.Util.DarMensaje("Seleccione doc")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub BAsignarPartida_Click(sender As System.Object, e As System.EventArgs) Handles BAsignarPartida.Click
        Try
            ' Batch assignment needs the MATANZA_P_REGISTRO permission; without it nothing opens.
            If _ST.Core.Permisos.TienePermisos("MATANZA_P_REGISTRO", True) Then EditarPartida(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeMantenimiento_Click(sender As System.Object, e As System.EventArgs) Handles MeMantenimiento.Click

    End Sub

    Private Sub InformesStrInformesMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InformesStrInformesMenuItem.Click
        ' The report receives the same C-prefixed filter that the grid uses, built again from the
        ' current controls rather than taken from _UltimoFiltro.
        _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("LMTPL", Me.DimeFiltro(0, "C"), Nothing)
    End Sub

    ''' <summary>
    ''' Formats are reset so the newly chosen listing's layout is applied on the refresh.
    ''' </summary>
    Private Sub CoLista_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CoLista.SelectedIndexChanged
        Try
            _StrGrid.Formatos = Nothing
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Listings and reports only work on the grid, so their menu is enabled only on tab 0.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabC.SelectedIndexChanged
        Try
            Select Case Me.TabC.SelectedIndex
                Case 0
                    Me.InformesMenuItem.Enabled = True
                Case Else
                    Me.InformesMenuItem.Enabled = False
            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub SeleccionImprimirMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionImprimirMenuItem.Click
        ImprimirDocs(True)
    End Sub
    ''' <summary>
    ''' Prints the report chosen for "MatPlanif" once per grid row that has a key. With Seleccion
    ''' False it stops after the first such row and reports OK; otherwise it goes through the whole
    ''' selection and shows how many were printed. If no report format is chosen, nothing prints.
    ''' </summary>
    Private Function ImprimirDocs(Seleccion As Boolean) As Boolean
        Dim N As Integer
        Try
            If _ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                Dim CI As DrameZa.ControlImpresion.ConfiguracionImpresion = _ST.Core.Utilidades.Informes.SeleccionaInformeDX("MatPlanif")
                If CI.Formato <> "" Then
                    ' Each row of the array holds supplier, date and line in columns 0 to 2; rows
                    ' with an empty supplier are skipped.
                    Dim Seleccion1 As String(,) = StrT.Datos.Grid.Seleccion(_StrGrid, 3)
                    For i As Integer = 0 To Seleccion1.GetUpperBound(0)
                        Dim Informe As String = Seleccion1(i, 0)
                        If Informe <> "" Then
                            ' The report query exposes the planning table under the alias PL, so
                            ' this condition uses that prefix instead of "C".
                            Dim Condicion As String = "PL.PROVEEDOR=" & _Sesion.Db.SQL.PonComillas(Seleccion1(i, 0))
                            Condicion &= " AND PL.FECHA=" & _Sesion.Db.SQL.A_Fecha(CDate(Seleccion1(i, 1)), False)
                            Condicion &= " AND PL.LINEA=" & Seleccion1(i, 2).ToString
                            _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(CI, Condicion, #1/1/1900#, False, Nothing, Nothing)
                            N += 1
                            If Not Seleccion Then
                                SW.Util.DarMensaje("OK")
                                Return True
                            End If
                        End If
                    Next
                    MsgBox(N & " doc impresos")
                End If
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub ActualImprimirMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ActualImprimirMenuItem.Click, TSB_Imprimir.Click
        ImprimirDocs(False)
    End Sub

    ''' <summary>
    ''' The selection screen writes the chosen type code into TTipoMat, which DimeFiltro turns into
    ''' a TipoMat condition.
    ''' </summary>
    Private Sub BTipoMat_Click(sender As System.Object, e As System.EventArgs) Handles BTipoMat.Click
        _Sesion.Matanza.Tipos.WinPantallaSeleccionar(Me.TTipoMat, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
End Class
End Namespace
