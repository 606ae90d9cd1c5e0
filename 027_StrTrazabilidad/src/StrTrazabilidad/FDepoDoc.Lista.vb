Namespace StrTrazabilidad
    ''' <summary>
    ''' The deposit documents (TB_DEPO_CAB) and their lines (TB_DEPO_LIN), filtered by the boxes of
    ''' the window (values as parameters); the bar opens a new entry (or an exit with "Salidas"),
    ''' edits, deletes and prints the current document and shows its weighings and concepts.
    ''' </summary>
    Partial Public Class FDepoDoc

        Private Sub FDepoDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db)
            _StrGridLin = New DorraLor.XtraGridManager(GridControl2, _Sesion.Db)
            RehacerLista()
        End Sub

        ''' <summary>Fills both grids with the documents the filters leave (an empty box drops its condition).</summary>
        Public Sub RehacerLista()
            Dim w As New List(Of String), v As New List(Of Object)
            Dim filtro = Sub(condicion As String, valor As Object)
                             If valor Is Nothing OrElse valor.ToString = "" Then Return
                             w.Add(condicion.Replace("?", "@p" & v.Count))
                             v.Add(valor)
                         End Sub
            filtro("C.EMPRESA=?", TEmpresa.Text) : filtro("C.DELEGACION=?", TDelegacion.Text) : filtro("C.EJERCICIO=?", TEjercicio.Text)
            filtro("C.SERIE=?", TSerie.Text) : filtro("C.NUMERO=?", TNumero.Text)
            filtro("C.TIPO_DOC=?", If(ODoc_0.Checked, "E", If(ODoc_1.Checked, "S", "")))
            filtro("C.TIPO_DEPO=?", TTipoDepo.Text) : filtro("C.TIPO_MOV=?", TTipoMov.Text)
            filtro("C.TIPO_TERCERO=?", TTipoTercero.Text) : filtro("C.COD_TERCERO=?", TTercero.Text) : filtro("C.ESTADO=?", TEstado.Text)
            For Each f In {("C.FECHA>=?", TFecha_0), ("C.FECHA<=?", TFecha_1), ("C.FECHA_FIN>=?", TFecha_3), ("C.FECHA_FIN<=?", TFecha_2)}
                If IsDate(f.Item2.Text) Then filtro(f.Item1, CDate(f.Item2.Text))
            Next
            Dim donde = If(w.Count = 0, "", " WHERE " & String.Join(" AND ", w))
            Dim cab = ConsultaDT(_Sesion.Db, "SELECT C.* FROM TB_DEPO_CAB C" & donde & " ORDER BY C.FECHA DESC,C.COD_DEPO", v.ToArray)
            GridControl1.DataSource = cab
            LNRegistros.Text = cab.Rows.Count.ToString
            Dim lin = ConsultaDT(_Sesion.Db, "SELECT L.* FROM TB_DEPO_LIN L JOIN TB_DEPO_CAB C ON C.COD_DEPO=L.COD_DEPO" & donde & " ORDER BY L.COD_DEPO,L.NUM_LINEA", v.ToArray)
            GridControl2.DataSource = lin
            LNRegistrosLin.Text = lin.Rows.Count.ToString
        End Sub

        ''' <summary>The code of the document under the cursor, or "".</summary>
        Public ReadOnly Property CodDepoActual As String
            Get
                Dim r = GridView1.GetFocusedDataRow()
                Return If(r Is Nothing, "", r("COD_DEPO").ToString)
            End Get
        End Property

        Private Sub Rehacer_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click, RehacerListaToolStripMenuItem.Click
            RehacerLista()
        End Sub

        Private Sub Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
            If ODoc_1.Checked Then _Sesion.Depositos.DepCli.NuevaSalidaDeposito() Else _Sesion.Depositos.DepCli.NuevaEntradaDeposito()
            RehacerLista()
        End Sub

        Private Sub Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click, EditarMenuItem.Click
            StrT.Doc.Depo.PantallaEditarDocumento(CodDepoActual)
            RehacerLista()
        End Sub

        Private Sub Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click, BorrarMenuItem.Click
            If CodDepoActual <> "" AndAlso StrT.Doc.Depo.BorrarDeposito(CodDepoActual) Then RehacerLista()
        End Sub

        Private Sub ImprimirDoc_Click(sender As Object, e As EventArgs) Handles TSB_ImprimirDoc.Click, ImprimirDocumentoMenuItem.Click, TSB_VistaPrevia.Click
            StrT.Doc.Depo.ImprimeAlbaranDepo(CodDepoActual, "", False, sender Is TSB_VistaPrevia, _Impresora)
        End Sub

        ''' <summary>Lista › Configurar impresora: the printer the documents print on (until then, their format's).</summary>
        Private _Impresora As String = ""
        Private Sub Impresora_Click(sender As Object, e As EventArgs) Handles ImpresoraMenuItem.Click
            Dim p As New Drawing.Printing.PrinterSettings
            If SW.Impresora.Mostrar(p) = DialogResult.OK Then _Impresora = p.PrinterName
        End Sub

        ''' <summary>Actual › Editar registros: the current document's header, lines or elements in the record editor.</summary>
        Private Sub EditarRegistros_Click(sender As Object, e As EventArgs) Handles EditarRegistrosCabeceraMenuItem.Click, EditarRegistrosLineasMenuItem.Click, EditarRegistrosDetalleMenuItem.Click
            If CodDepoActual = "" Then Return
            StrT.Doc.Depo.WinPantallaEditarRegistros(If(sender Is EditarRegistrosCabeceraMenuItem, StrT.Doc.tiposRegistros.Cabecera, If(sender Is EditarRegistrosLineasMenuItem, StrT.Doc.tiposRegistros.Lineas, StrT.Doc.tiposRegistros.Detalle)), CodDepoActual)
            RehacerLista()
        End Sub

        Private Sub VerPesadas_Click(sender As Object, e As EventArgs) Handles VerPesadasToolStripMenuItem.Click
            StrT.Doc.Depo.PantallaElementos(Nothing, CodDepoActual)
        End Sub

        Private Sub Conceptos_Click(sender As Object, e As EventArgs) Handles ConceptosAFacturarMenuItem.Click
            StrT.Doc.Depo.PantallaConceptos(CodDepoActual)
        End Sub

        ''' <summary>Copies or prints the grid of the page in view (the documents or their lines).</summary>
        Private Sub Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click, CopiarListaToolStripMenuItem.Click
            If XtraTabControl1.SelectedTabPage Is XtraTabPageLin Then _StrGridLin.Copiar() Else _StrGrid.Copiar()
        End Sub

        Private Sub Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
            If XtraTabControl1.SelectedTabPage Is XtraTabPageLin Then _StrGridLin.Imprimir(False) Else _StrGrid.Imprimir(False)
        End Sub

        ''' <summary>Filtro actual › Exportar a archivo de texto: the documents the filters leave, to the file chosen.</summary>
        Private Sub ExportarFiltroActual_Click(sender As Object, e As EventArgs) Handles ExportarFiltroActualAArchivoDeTextoMenuItem.Click
            _StrGrid.Exportar(DorraLor.XtraGridManager.TiposExportacion.TXT)
        End Sub

        ''' <summary>Rebuilds the current document's lines from its elements (the detail) and shows them.</summary>
        Private Sub RecalcularLineas_Click(sender As Object, e As EventArgs) Handles RecalcularLíneasSegunDetalleMenuItem.Click
            If CodDepoActual <> "" AndAlso StrT.Doc.Depo.RecalcularLineasDoc(CodDepoActual) Then RehacerLista()
        End Sub

        Private Sub MostrarFichaDeCliente_Click(sender As Object, e As EventArgs) Handles MostrarFichaDeClienteMenuItem.Click
            Dim r = GridView1.GetFocusedDataRow()
            If r IsNot Nothing Then StrT.Datos.Terceros.PantallaEditar(r("COD_TERCERO").ToString)
        End Sub

        ''' <summary>Selección › Cambiar: the selected documents' customer, or a field asked for, set to the value asked for.</summary>
        Private Sub SelCambiarCliente_Click(sender As Object, e As EventArgs) Handles SelCambiarClienteMenuItem.Click
            If StrT.Datos.CambiarSeleccion(_StrGrid.Seleccion, "TB_DEPO_CAB", "COD_TERCERO", "Cliente", True, CampoId:="COD_DEPO") > 0 Then RehacerLista()
        End Sub

        Private Sub SelCambiarPropietario_Click(sender As Object, e As EventArgs) Handles SelCambiarPropietarioMenuItem.Click
            If StrT.Datos.CambiarSeleccion(_StrGrid.Seleccion, "TB_DEPO_CAB", "CodPropietario", "Propietario", True, CampoId:="COD_DEPO") > 0 Then RehacerLista()
        End Sub

        Private Sub SelCambiarOtroCampo_Click(sender As Object, e As EventArgs) Handles SelCambiarOtroCampoMenuItem.Click
            Dim Campo As String = ""
            If SW.Util.StrInputBox("Campo cuyo valor desea cambiar", Campo) AndAlso StrT.Datos.CambiarSeleccion(_StrGrid.Seleccion, "TB_DEPO_CAB", Campo, "", True, CampoId:="COD_DEPO") > 0 Then RehacerLista()
        End Sub

        ''' <summary>The filters' "..." buttons pick the deposit and movement types, the third party's type and the third party, and the dates.</summary>
        Private Sub BTipoDepo_Click(sender As Object, e As EventArgs) Handles BTipoDepo.Click
            StrT.Doc.Depo.SeleccionarTipoDeposito(TTipoDepo)
        End Sub

        Private Sub BTipoMov_Click(sender As Object, e As EventArgs) Handles BTipoMov.Click
            StrT.Doc.Depo.SeleccionarTipoMovimiento(TTipoMov)
        End Sub

        Private Sub BTipoTercero_Click(sender As Object, e As EventArgs) Handles BTipoTercero.Click
            StrT.Doc.Depo.SeleccionarTipoTercero(TTipoTercero)
        End Sub

        Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
            StrT.Doc.Depo.SeleccionarTercero(TTercero, TTipoTercero.Text)
        End Sub

        Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click, BFecha_1.Click, BFecha_2.Click, BFecha_3.Click
            SW.Util.MostrarCalendario(If(sender Is BFecha_0, TFecha_0, If(sender Is BFecha_1, TFecha_1, If(sender Is BFecha_2, TFecha_2, TFecha_3))))
        End Sub

        Private Sub Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click, CerrarPantallaToolStripMenuItem.Click
            Close()
        End Sub
    End Class
End Namespace
