' Lists the sales or purchase invoices and acts on them. Load picks the header, lines, summary,
' details and due-date table names by EsCompra, fills the state and export filters, and builds the
' grid manager. RehacerLista then builds one SELECT from the filter boxes, keeps it in UltimaSql
' and loads it into the grid. The action handlers take the focused code through Actual, or the
' selected codes through Seleccion, and pass each to Doc.Fra; the list is rebuilt after the
' actions that change invoices.
Namespace StrTrazabilidad

    ' The handlers of FFrasLista: the list of the sales or
    ' purchase invoices (header table of the side, filtered by series, third party, dates and
    ' state), and its buttons and menu items that act on the invoice in focus or the selection
    ' through Doc.Fra.
    Partial Class FFrasLista

        ''' <summary>
        ''' The table names must be set before the first RehacerLista, which reads TablaCab.
        ''' </summary>
        Private Sub FFrasLista_Load(sender As Object, e As EventArgs) Handles Me.Load
            Try
                If EsCompra Then
                    TablaCab = TablaFraCCab : TablaLin = TablaFraCLin : TablaRes = TablaFraCRes : TablaDet = TablaFraCObs
                    LInfoLista.Text = "FACTURAS DE COMPRA"
                Else
                    TablaCab = TablaFraVCab : TablaLin = TablaFraVLin : TablaRes = TablaFraVRes : TablaDet = TablaFraVObs
                    LInfoLista.Text = "FACTURAS DE VENTA"
                End If
                TablaVto = Doc.Fra.Vencimientos.TablaV(EsCompra)
                CoEstado.Items.AddRange({"Todas", "Provisionales", "Definitivas"})
                ' Setting SelectedIndex raises SelectedIndexChanged, which calls RehacerLista;
                ' FormCargado is still False at that point and _StrGrid is not yet built, so those
                ' calls return at once.
                CoEstado.SelectedIndex = 0
                CoExportacion.Items.AddRange({"Todas", "Sin exportar", "Exportadas"})
                CoExportacion.SelectedIndex = 0
                ' Links the report combo CoLista and InformesMenuItem to the purchase or sales
                ' invoice listing type, passing CorrigeSqlListado as a delegate.
                Dim L As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, CoLista, If(EsCompra, CalriRia.__Core.__Herramientas.__Listados.Tipos.FraC, CalriRia.__Core.__Herramientas.__Listados.Tipos.FraV),
                                                                                InformesMenuItem, AddressOf CorrigeSqlListado)
                ' The grid manager on GridControl1, with one name per side (StrT_FraC or
                ' StrT_FraV); RehacerLista fills it, and Actual, Seleccion and the copy items read
                ' from it.
                _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, If(EsCompra, "StrT_FraC", "StrT_FraV"), "", "")
                ' Only from here on do the filter events rebuild the list.
                FormCargado = True
                RehacerLista()
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        Private Sub FFrasLista_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            ' VB's End statement stops the whole application at once, not just this form, when
            ' FinalizarAlCerrar is set.
            If FinalizarAlCerrar Then End
        End Sub

        ''' <summary>Fills the grid with the invoices that the filters give; the code is the first column.</summary>
        Private Function RehacerLista() As Boolean
            Try
                If Not FormCargado Then Return False
                ' WHERE 1=1 lets every filter below append its own condition without checking
                ' whether another one came before it.
                Dim Sql As String = "SELECT COD_FACTURA,SERIE,NUMERO,NUMEROD,FECHA,TIPO_TERCERO,COD_TERCERO,COD_CENTRO,RAZON_SOCIAL,BASE_DIV,IVA_DIV,TOTAL_DIV,DIVISA,ESTADO" &
                                    " FROM " & TablaCab & " WHERE 1=1"
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "SERIE", TSerie.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "COD_TERCERO", TTercero.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "TIPO_TERCERO", TTipoTercero.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "DEL_TERCERO", TCentro.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "DELEGACION", TDelegacion.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "EJERCICIO", TEjercicio.Text, False, False, ";")
                ' The invoice date and the planned due date each take a from/to pair of boxes.
                Sql &= _Sesion.Db.SQL.CondicionFechas("FECHA", TFecha_0.Text, TFecha_1.Text, True, False)
                Sql &= _Sesion.Db.SQL.CondicionFechas("VENCIMIENTO_PREV", TFVencIni.Text, TFVencFin.Text, True, False)
                ' The from/to boxes go through Rango and pass True as the fourth argument, unlike
                ' the plain text filters above.
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "NUMERO", Rango(TNumero_0.Text, TNumero_1.Text), False, True, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "NUMEROD", Rango(TNumeroD_0.Text, TNumeroD_1.Text), False, True, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "BASE_DIV", Rango(TImporte_0.Text, TImporte_1.Text), False, True, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "TOTAL_DIV", Rango(TImporteTotalDesde.Text, TImporteTotalHasta.Text), False, True, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "REF_TERCERO", TRefTercero.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "FORMA_COBRO_PREV", TFormaPago.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "MEDIO_COBRO_PREV", TMedioPago.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "AGENTE", TAgente.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "AGENCIA", TAgencia.Text, False, False, ";")
                Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "USU_CREA", TUsuario.Text, False, False, ";")
                ' Index 0 (Todas) adds no condition; index 1 keeps provisional (P) invoices and
                ' index 2 definitive (D) ones.
                Select Case CoEstado.SelectedIndex
                    Case 1 : Sql &= " AND ESTADO='P'"
                    Case 2 : Sql &= " AND ESTADO='D'"
                End Select
                ' The export mark is FECHA_EXP (Doc.Fra.EstaExportada).
                Select Case CoExportacion.SelectedIndex
                    Case 1 : Sql &= " AND FECHA_EXP IS NULL"
                    Case 2 : Sql &= " AND FECHA_EXP IS NOT NULL"
                End Select
                ' Rows are ordered by date and then by code, so invoices of the same day keep a
                ' fixed order.
                Sql &= " ORDER BY FECHA,COD_FACTURA"
                ' The SQL is stored before the grid is filled, so double-clicking the count shows
                ' it even when filling fails; the grid receives it through SqlListado, not exactly
                ' as built here.
                UltimaSql = Sql
                If Not _StrGrid.RellenaLista(SqlListado(Sql)) Then
                    ' A failed fill with no ErrorEx returns False without any message.
                    If _StrGrid.ErrorEx IsNot Nothing Then MsgBox(_StrGrid.ErrorEx.ToString)
                    Return False
                End If
                LNRegistros.Text = Format(_StrGrid.GridV.RowCount, "")
                Return True
            Catch ex As Exception
                ' After an error the function ends without a Return, so VB gives its default
                ' result, False.
                MostrarError(ex, "")
            End Try
        End Function

        ' A from/to pair as the "a-b" range of DimeFiltroSucesivo; one end alone is that value.
        Private Function Rango(Desde As String, Hasta As String) As String
            ' For example, 10 and 20 give 10-20, 10 and an empty box give 10, and two empty boxes
            ' give an empty string.
            If Desde = "" OrElse Hasta = "" Then Return Desde & Hasta
            Return Desde & "-" & Hasta
        End Function

        Private Function Actual() As String
            ' Returns the code of the focused row; callers treat an empty string as nothing to act
            ' on, since the message has already been shown here.
            Dim Cod As String = Datos.Grid.Actual(_StrGrid, Nothing)
            If Cod = "" Then MsgBox("No hay ninguna factura seleccionada")
            Return Cod
        End Function

        Private Function Seleccion() As String()
            Dim S() As String = Datos.Grid.Seleccion(_StrGrid)
            ' Returns an empty array rather than Nothing, so the callers' For Each loops run no
            ' times and S.Length still works.
            If S Is Nothing OrElse S.Length = 0 Then MsgBox("No hay ninguna factura seleccionada") : Return New String() {}
            Return S
        End Function

        Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click, RehacerListaToolStripMenuItem.Click
            RehacerLista()
        End Sub

        ''' <summary>
        ''' Both combos re-filter the list as soon as their choice changes; the text filters wait
        ''' for the button, the menu item, or Enter in a date box.
        ''' </summary>
        Private Sub CoEstado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEstado.SelectedIndexChanged, CoExportacion.SelectedIndexChanged
            RehacerLista()
        End Sub

        Private Sub TFecha_KeyDown(sender As Object, e As KeyEventArgs) Handles TFecha_0.KeyDown, TFecha_1.KeyDown
            If e.KeyCode = Keys.Enter Then RehacerLista()
        End Sub

        Private Sub TFecha_Enter(sender As Object, e As EventArgs) Handles TFecha_0.Enter, TFecha_1.Enter
            DirectCast(sender, TextBox).SelectAll()
        End Sub

        Private Sub BFecha_0_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click
            MostrarCalendario(TFecha_0)
        End Sub

        Private Sub BFecha_1_Click(sender As Object, e As EventArgs) Handles BFecha_1.Click
            MostrarCalendario(TFecha_1)
        End Sub

        Private Sub BFVencIni_Click(sender As Object, e As EventArgs) Handles BFVencIni.Click
            MostrarCalendario(TFVencIni)
        End Sub

        Private Sub BFVencFin_Click(sender As Object, e As EventArgs) Handles BFVencFin.Click
            MostrarCalendario(TFVencFin)
        End Sub

        Private Sub BTipoTercero_Click(sender As Object, e As EventArgs) Handles BTipoTercero.Click
            _ST.Core.Empresa.TiposTercero.WinSeleccionar(TTipoTercero, True, If(EsCompra, "P", "C"))
        End Sub

        Private Sub BCentro_Click(sender As Object, e As EventArgs) Handles BCentro.Click
            Dim Tipos = If(EsCompra, CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Proveedor, CalriRia.__Core.__Empresa.__Terceros.tiposBasicos.Cliente)
            _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(TCentro, TTercero.Text, TTipoTercero.Text, Tipos, True, False, "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
        End Sub

        ' The SQL that filled the list, shown as the other lists show theirs.
        Private Sub LNRegistros_DoubleClick(sender As Object, e As EventArgs) Handles LNRegistros.DoubleClick
            DimeUltimaSQL(UltimaSql)
        End Sub

        Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
        End Sub

        ''' <summary>
        ''' Double-clicking the grid opens the focused invoice, just as the button and menu item do.
        ''' </summary>
        Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click, EditarActualMenuItem.Click, GridControl1.DoubleClick
            Dim Cod As String = Actual()
            If Cod <> "" Then Doc.Fra.PantallaEditar(MdiParent, EsCompra, Cod)
        End Sub

        ' A new invoice on the invoice screen (FFra, whose F4 saves its header), as Editar opens one.
        Private Sub TSB_Nueva_Click(sender As Object, e As EventArgs) Handles TSB_Nueva.Click
            Doc.Fra.PantallaEditar(MdiParent, EsCompra, "")
            ' The list is rebuilt once PantallaEditar returns.
            RehacerLista()
        End Sub

        Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click, ImprimirFacturaToolStripMenuItem.Click
            Dim Cod As String = Actual()
            If Cod <> "" Then Doc.Fra.Imprimir(EsCompra, Cod, False)
        End Sub

        Private Sub TSB_VistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_VistaPrevia.Click
            Dim Cod As String = Actual()
            If Cod <> "" Then Doc.Fra.Imprimir(EsCompra, Cod, True)
        End Sub

        Private Sub ImprimirFacturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirFacturasToolStripMenuItem.Click
            For Each Cod In Seleccion()
                Doc.Fra.Imprimir(EsCompra, Cod, False)
            Next
        End Sub

        Private Sub PasarDefinitivaMenuItem_Click(sender As Object, e As EventArgs) Handles PasarDefinitivaMenuItem.Click
            ' Each selected invoice goes through Doc.Fra in turn and its result is not checked;
            ' the list is rebuilt once, after the last.
            For Each Cod In Seleccion()
                Doc.Fra.PasarADefinitiva(EsCompra, TablaCab, Cod)
            Next
            RehacerLista()
        End Sub

        Private Sub PasarProvisionalMenuItem_Click(sender As Object, e As EventArgs) Handles PasarProvisionalMenuItem.Click
            For Each Cod In Seleccion()
                Doc.Fra.PasarAProvisional(EsCompra, TablaCab, Cod, True)
            Next
            RehacerLista()
        End Sub

        Private Sub RecalcularFacturasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecalcularFacturasToolStripMenuItem.Click
            For Each Cod In Seleccion()
                ' Calcular is called here with True, whereas the due-date form passes False.
                Doc.Fra.Calcular(EsCompra, Cod, True)
            Next
            RehacerLista()
        End Sub

        Private Sub BorrarActualMenu_Click(sender As Object, e As EventArgs) Handles BorrarActualMenu.Click
            Dim Cod As String = Actual()
            ' The list is rebuilt only when Borrar reports that the invoice was deleted.
            If Cod <> "" AndAlso Doc.Fra.Borrar(EsCompra, Cod) Then RehacerLista()
        End Sub

        Private Sub SeleccionBorrarMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionBorrarMenuItem.Click
            Dim S() As String = Seleccion()
            ' One confirmation showing the count covers the whole selection; after it, each
            ' invoice is deleted with True as the third argument.
            If S.Length = 0 OrElse MsgBox("¿Borrar " & S.Length & " facturas?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            For Each Cod In S
                Doc.Fra.Borrar(EsCompra, Cod, True)
            Next
            RehacerLista()
        End Sub

        Private Sub MostrarFichaTerceroMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarFichaTerceroMenuItem.Click
            Dim DR As DataRow = Nothing
            ' Actual fills DR with the focused grid row, whose COD_TERCERO column comes from the
            ' list's SELECT.
            If Datos.Grid.Actual(_StrGrid, DR) <> "" Then Datos.Terceros.PantallaEditar(DR("COD_TERCERO").ToString)
        End Sub

        Private Sub TSB_CopiarLista_Click(sender As Object, e As EventArgs) Handles TSB_CopiarLista.Click, CopiarListadoCompletoToolStripMenuItem.Click
            ' False as the first argument copies the whole list; the next handler passes True to
            ' copy only the selection.
            _StrGrid.Copiar(False, False)
        End Sub

        Private Sub CopiarSeleccionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarSelecciónToolStripMenuItem.Click
            _StrGrid.Copiar(True, False)
        End Sub

        Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click, CerrarPantallaToolStripMenuItem.Click
            Close()
        End Sub

    End Class

End Namespace
