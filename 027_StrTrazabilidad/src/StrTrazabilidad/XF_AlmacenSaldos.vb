' Shows warehouse stock balances and stock movements on two tabs, each filled by a grid manager
' that the Load handler creates. The first activation fills the selected tab, and the list is
' filled again on a tab change, on the rebuild button and after a recalculation. Both lists use
' the same filter, built from the warehouse, article, family, article type and class boxes.
' Recalculation updates the balances for each selected row, and on the movements tab a button
' opens the row's source document according to its movement type.
Namespace StrTrazabilidad
Public Class XF_AlmacenSaldos
    ''' <summary>
    ''' Grid managers for the stock tab and the movements tab; the Load handler creates them and
    ''' every fill, selection read and close uses them.
    ''' </summary>
    Dim _StrGridStock As DorraLor.XtraGridManager
    Dim _StrGridMov As DorraLor.XtraGridManager
    ''' <summary>
    ''' Stays False until the first activation has filled the list, so later activations do not
    ''' query again.
    ''' </summary>
    Dim _FormActivado As Boolean

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try
            Close()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, and the flag limits the fill to the first
    ''' time. By then Load has created both grid managers.
    ''' </summary>
    Private Sub XF_AlmacenSaldos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            If _FormActivado = False Then
                RellenaLista()
                _FormActivado = True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Empties both grids on close; the catch discards any exception.
    ''' </summary>
    Private Sub XF_AlmacenSaldos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            _StrGridMov.VaciarLista()
            _StrGridStock.VaciarLista()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub XF_AlmacenSaldos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TFecha)

            ' The grid managers must exist before any fill, because RellenaLista and the
            ' recalculation handler both work through them.
            _StrGridMov = New DorraLor.XtraGridManager(GridControlMov, _Sesion.Db, "Alm_Mov", "Defecto", "")
            _StrGridStock = New DorraLor.XtraGridManager(GridControlStock, _Sesion.Db, "Alm_Stock", "Defecto", "")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Index 0 matches an empty Case and falls through to the stock fill, as does any index other
    ''' than 1; only index 1 fills movements. On an exception the error is shown and the function
    ''' returns its default False.
    ''' </summary>
    Private Function RellenaLista() As Boolean

        Try
            Select Case XtraTabC.SelectedTabPageIndex
                Case 0
                Case 1
                    Return RellenaListaMov()
            End Select
            Return RellenaListaStock()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function RellenaListaStock() As Boolean
        Try
            ' Filtro is called here without parentheses, so the stock SQL gets the same filter
            ' string as the movements query.
            Dim Tsql As String = _ST.Core.Empresa.Almacen.PorSaldos.SqlStock(TFecha.Text, Filtro)

            _StrGridStock.RellenaLista(Tsql)
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function RellenaListaMov() As Boolean
        Try
            Dim SQL As String

            SQL = "SELECT M.Id,M.Almacen,M.Fecha"
            SQL &= ",M.TipoMov TipoMov,M.Documento,M.Cliente,M.Proveedor"
            ' The [Código] alias is the column name that the movements recalculation reads back
            ' from the selected rows.
            SQL &= ",M.CodArticulo [Código],A.Nombre,A.Tipo_Articulo TipoArtículo,A.Clase,A.EsEnvase"
            SQL &= ",A.UD_FACT Ud"
            ' The movement sign splits quantities into plus and minus columns: a row with Signo
            ' '-' and 5 units shows 5 under Unidades(-) and NULL under Unidades(+), while any
            ' other sign, including NULL, goes to the plus column.
            SQL &= ",CASE Signo WHEN '-' THEN NULL ELSE M.Unidades END [Unidades(+)]"
            SQL &= ",CASE Signo WHEN '-' THEN M.Unidades ELSE NULL END [Unidades(-)]"
            SQL &= ",CASE Signo WHEN '-' THEN NULL ELSE M.kg END [kg(+)]"
            SQL &= ",CASE Signo WHEN '-' THEN M.kg ELSE NULL END [kg(-)]"
            SQL &= ",A.Tipo_Precio"
            SQL &= ",M.Cantidad"
            ' The price unit is the article's billing unit when TIPO_PRECIO is 1, and 'kg' for any
            ' other value.
            SQL &= ",CASE TIPO_PRECIO WHEN 1 THEN A.UD_FACT ELSE 'kg' END [UdPr.]"
            SQL &= ",M.Precio,M.Importe"
            SQL &= ",M.SaldoUnidades,M.SaldoKg [Saldo kg],M.SaldoImporte"
            SQL &= ",M.FechaCrea [Fecha creación]"
            SQL &= ",M.UsuarioCrea [Usuario creación]"
            SQL &= ",M.FechaActualiza [Fecha actualización]"
            SQL &= ",M.UsuarioActualiza [Usuario actualización]"
            ' These two columns come from left joins that also test TipoMov, so only AV rows get a
            ' sales delivery number and only AC rows a purchase one. Other movements stay in the
            ' list with NULL here.
            SQL &= ",AV.SIGES_CDSERIE + '-' + CAST(AV.SIGES_CDNUMERO AS varchar) [Alb.Venta]"
            SQL &= ",AC.SERIE + '-' + CAST(AC.NUMERO AS varchar) [Alb.Compra]"
            SQL &= " FROM AL_Movim M "
            SQL &= " JOIN ARTICULOS A ON A.COD_ARTICULO=M.CodArticulo"
            SQL &= " LEFT JOIN TB_PEDIDOS AV ON M.TipoMov='AV' AND AV.COD_PEDIDO=M.Documento"
            SQL &= " LEFT JOIN TB_ALBC_CAB AC ON M.TipoMov='AC' AND AC.COD_PEDIDO=M.Documento"
            ' Filtro always starts with a fixed condition, so the WHERE clause is never empty.
            SQL &= " WHERE " & Filtro()
            ' Rows are grouped by warehouse and article in date order, and Id breaks ties between
            ' movements on the same date.
            SQL &= " ORDER BY M.Almacen,M.CodArticulo,M.Fecha,M.Id"

            _StrGridMov.RellenaLista(SQL)
            Return True 'No retornamos lista, retornamos False si se aborta, no devolviendo la lista

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Starts with articles flagged for balance-based stock that are not annulled, then adds one
    ''' condition per selection box through DimeFiltroSucesivo with ';' as the separator. The
    ''' conditions refer to the aliases M and A that the movements query defines.
    ''' </summary>
    Private Function Filtro() As String
        Dim Sql As String = "A.StockPorSaldos=1 AND A.FechaAnulacion IS NULL"

        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("M", "Almacen", TAlmacen.Text, False, False, ";")
        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("M", "CodArticulo", TArticulo.Text, False, False, ";")
        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", TFamilia.Text, False, False, ";")
        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("A", "TIPO_ARTICULO", TTipoArticulo.Text, False, False, ";")
        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("A", "Clase", TClaseArticulo.Text, False, False, ";")

        Return Sql
    End Function

    ''' <summary>
    ''' No try block is needed here because RellenaLista catches and shows its own errors.
    ''' </summary>
    Private Sub BBI_RehacerLista_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_RehacerLista.ItemClick
        RellenaLista()
    End Sub
    ''' <summary>
    ''' Each selection button fills its text box, and Filtro reads that text on the next fill.
    ''' </summary>
    Private Sub TFamilia_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TFamilia.ButtonClick
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub TAlmacen_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TAlmacen.ButtonClick
        _ST.Core.Empresa.Almacen.Almacenes.WinPantallaSeleccionar(TAlmacen, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub TTipoArticulo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TTipoArticulo.ButtonClick
        _ST.Core.Empresa.ArticulosTipos.WinPantallaSeleccionar(TTipoArticulo, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub TClaseArticulo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TClaseArticulo.ButtonClick
        _ST.Core.Empresa.ArticulosClases.WinPantallaSeleccionar(TClaseArticulo, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub BBI_Recalcular_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Recalcular.ItemClick
        Try
            Dim LTbl As DataTable
            Select Case XtraTabC.SelectedTabPageIndex
                Case 0
                    If MsgBox("Se calculará el stock de las filas seleccionadas", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        LTbl = _StrGridStock.Seleccion
                        If LTbl IsNot Nothing Then
                            Dim Contador As Integer
                            For Each Fila As DataRow In LTbl.Rows
                                ' Warehouse and article are read by column position, so this
                                ' depends on the stock grid showing them as the first two columns.
                                Dim Almacen As String = Fila.Item(0).ToString
                                Dim CodArticulo As String = Fila.Item(1).ToString

                                ' The stock tab recalculates from 1900, which covers the whole
                                ' history. "01/01/1900" is the same date whether the culture reads
                                ' day or month first.
                                If _ST.Core.Empresa.Almacen.PorSaldos.ActualizarSaldos(Almacen, CodArticulo, CDate("01/01/1900")) Then
                                    Contador += 1 'No hacer contador=+1 porq no funciona
                                End If
                            Next

                            ' Only updates that return True are counted: with three rows selected
                            ' and one failing, the message reads "2 calculados".
                            SW.Util.DarMensaje(Contador.ToString & " calculados")

                            ' Fills the list again so the grid shows the new balances.
                            RellenaLista()
                        End If
                    End If
                Case Else
                    If MsgBox("Se calculará el stock de la fila actual, desde la fecha actual, suponiendo que ese saldo es válido.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        LTbl = _StrGridMov.Seleccion
                        If LTbl IsNot Nothing Then
                            Dim Contador As Integer
                            For Each Fila As DataRow In LTbl.Rows
                                ' Movement rows are read by the column names given in the
                                ' movements query, and the recalculation starts from each row's
                                ' own date.
                                Dim Almacen As String = Fila.Item("Almacen").ToString
                                Dim Fecha As Date = CDate(Fila.Item("Fecha"))
                                Dim CodArticulo As String = Fila.Item("Código").ToString

                                If _ST.Core.Empresa.Almacen.PorSaldos.ActualizarSaldos(Almacen, CodArticulo, Fecha) Then
                                    Contador += 1 'No hacer contador=+1 porq no funciona
                                End If
                            Next

                            SW.Util.DarMensaje(Contador.ToString & " calculados")

                            RellenaLista()
                        End If
                    End If
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The view-document button is visible only on the movements tab, and the new tab is filled at
    ''' once. Exceptions are discarded without a message.
    ''' </summary>
    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        Try
            If XtraTabC.SelectedTabPageIndex = 1 Then
                BBI_VerDocumento.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            Else
                BBI_VerDocumento.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
            RellenaLista()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BBI_VerDocumento_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_VerDocumento.ItemClick
        Try
            Select Case XtraTabC.SelectedTabPageIndex
                Case 0
                    MsgBox("Seleccione el movimiento")
                Case Else
                    ' Uses the row under the cursor, not the selection, and does nothing when
                    ' there is no current row.
                    Dim Fila As DataRow = _StrGridMov.FilaActual
                    If Fila IsNot Nothing Then
                        Dim Documento As String = Fila.Item("Documento").ToString
                        ' AV opens a sales delivery, AC a purchase delivery and IN an inventory,
                        ' each keyed by the Documento column; any other type shows a message.
                        Select Case Fila.Item("TipoMov").ToString
                            Case "AV"
                                _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(Documento)
                            Case "AC"
                                StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar(Documento, False)
                            Case "IN"
                                _Sesion.Almacen.Inventarios.WinPantallaEditar(Documento)
                            Case Else
                                MsgBox("No disponible")
                        End Select
                    End If

            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TArticulo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TArticulo.ButtonClick
        _ST.Core.Empresa.Articulos.WinPantallaSeleccionar(TArticulo, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    ''' <summary>
    ''' These buttons open maintenance screens under the parent form, and the list is not filled
    ''' again when they close.
    ''' </summary>
    Private Sub BBI_TiposAlmacen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_TiposAlmacen.ItemClick
        _ST.Core.Empresa.Almacen.TiposAlmacen.WinPantallaMaestro(ParentForm, "")
    End Sub

    Private Sub BBI_Almacenes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Almacenes.ItemClick
        _ST.Core.Empresa.Almacen.Almacenes.WinPantallaMaestro(ParentForm, "")
    End Sub

    Private Sub BBI_Inventarios_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Inventarios.ItemClick
        _Sesion.Almacen.Inventarios.WinPantallaMaestro(ParentForm, "")
    End Sub
End Class
End Namespace
