Namespace StrTrazabilidad
    ''' <summary>
    ''' The deposit documents (TB_DEPO_CAB) and their lines (TB_DEPO_LIN), filtered by the boxes of
    ''' the window (values as parameters); the bar opens a new entry (or an exit with "Salidas"),
    ''' edits, deletes and prints the current document and shows its weighings and concepts.
    ''' </summary>
    Partial Public Class FDepoDoc

        Private Sub FDepoDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
            StrT.Doc.Depo.ImprimeAlbaranDepo(CodDepoActual, "", False, sender Is TSB_VistaPrevia)
        End Sub

        Private Sub VerPesadas_Click(sender As Object, e As EventArgs) Handles VerPesadasToolStripMenuItem.Click
            StrT.Doc.Depo.PantallaElementos(Nothing, CodDepoActual)
        End Sub

        Private Sub Conceptos_Click(sender As Object, e As EventArgs) Handles ConceptosAFacturarMenuItem.Click
            StrT.Doc.Depo.PantallaConceptos(CodDepoActual)
        End Sub

        Private Sub Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click, CerrarPantallaToolStripMenuItem.Click
            Close()
        End Sub
    End Class
End Namespace
