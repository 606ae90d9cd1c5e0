' The lots list form's loading, the building of its filter and query, and its toolbar actions.
' Load creates the grid manager and the listing helper, fills the choice combos, runs the first
' RellenaLista and only then sets _FormCargado, so CoLista_SelectedIndexChanged ignores changes
' raised while the form loads. RellenaLista turns every filter box and combo into one condition
' kept in _UltimoFiltro, which the reports, listings and exports reuse, and stores the query it
' runs in _UltimaSql. RellenaSituacion and CondicionSituacion are shared, so another filter can
' build the same choices and conditions. Each action that changes or adds lots refills the list
' afterwards.
Namespace StrTrazabilidad

    Partial Public Class FMatVPartidas

        ''' <summary>
        ''' The lots list's start and toolbar: the lots in
        ''' the date and third-party filters with their animals, a new lot through the lot card, the
        ''' lot in focus opened in it.
        ''' </summary>
        Private Sub FMatVPartidas_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' The grid manager must exist before RellenaLista and CorrigeSqlListado run, since
            ' both use _StrGrid.
            _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_MatV_Partidas")
            ' Listado ties CoLista and InformesMenuItem to the MatV listings, and
            ' CorrigeSqlListado is passed as the callback that writes the tables and _UltimoFiltro
            ' into a listing's SQL.
            Dim Listado As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, CoLista, CalriRia.__Core.__Herramientas.__Listados.Tipos.MatV, InformesMenuItem, AddressOf CorrigeSqlListado)
            RellenaSituacion(CoEstado, CoExportado, CoAnulacion)
            ' These combos keep PorFecha's order, where 0 means no date, 1 means a date and any
            ' other index means no condition. Index 2 ("Todas") therefore starts them unfiltered;
            ' for CoMaquila, index 2 adds nothing in CondicionSituacion.
            CoLiqCompr.Items.AddRange({"Sin liquidar", "Liquidadas", "Todas"}) : CoLiqCompr.SelectedIndex = 2
            CoLiqMaquila.Items.AddRange({"Sin liquidar", "Liquidadas", "Todas"}) : CoLiqMaquila.SelectedIndex = 2
            CoMaquila.Items.AddRange({"Sin maquila", "Maquila", "Todas"}) : CoMaquila.SelectedIndex = 2
            RellenaLista()
            _FormCargado = True
        End Sub

        ''' <summary>The lot-state choices, shared with the romaneo's filter: all states, all exports, the lots not annulled.</summary>
        Friend Shared Sub RellenaSituacion(Estado As ComboBox, Exportado As ComboBox, Anulacion As ComboBox)
            ' The order of these items must match the letters "PED" that CondicionSituacion reads
            ' by index, and index 3 lies outside them, so "Todas" adds no state condition.
            Estado.Items.AddRange({"Provisional", "En matanza", "Definitiva", "Todas"}) : Estado.SelectedIndex = 3
            Exportado.Items.AddRange({"Sin exportar", "Exportadas", "Todas"}) : Exportado.SelectedIndex = 2
            Anulacion.Items.AddRange({"Normales", "Anuladas", "Todas"}) : Anulacion.SelectedIndex = 0
        End Sub

        ''' <summary>The condition on the lot (MV_Partidas C) of its state, export, annulment and maquila choices.</summary>
        Friend Shared Function CondicionSituacion(Estado As ComboBox, Exportado As ComboBox, Anulacion As ComboBox, Maquila As ComboBox) As String
            Dim f As String = ""
            ' The selected index picks one letter of "PED": "En matanza" (1) gives C.Estado = 'E'
            ' through PonComillas. An index of -1 (nothing chosen) or 3 adds nothing.
            If Estado.SelectedIndex >= 0 AndAlso Estado.SelectedIndex < 3 Then f &= " AND C.Estado=" & _Sesion.Db.SQL.PonComillas("PED"(Estado.SelectedIndex))
            ' A NULL EsMaquila counts as not maquila through COALESCE, while index 2 adds no
            ' condition.
            If Maquila.SelectedIndex = 0 Then f &= " AND COALESCE(C.EsMaquila,0)=0"
            If Maquila.SelectedIndex = 1 Then f &= " AND C.EsMaquila=1"
            ' Every fragment starts with " AND " and uses the alias C, so the caller's query must
            ' name MV_Partidas as C.
            Return f & PorFecha(Exportado, "FechaExportacion") & PorFecha(Anulacion, "FechaAnulacion")
        End Function

        ''' <summary>Index 0 lists the lots without the date, 1 those with it, any other all.</summary>
        Private Shared Function PorFecha(Co As ComboBox, Campo As String) As String
            ' With Campo "FechaAnulacion", index 0 gives " AND C.FechaAnulacion IS NULL" and index
            ' 2 gives "".
            Return If(Co.SelectedIndex = 0, " AND C." & Campo & " IS NULL", If(Co.SelectedIndex = 1, " AND C." & Campo & " IS NOT NULL", ""))
        End Function

        Private Function RellenaLista() As Boolean
            Try
                Dim q = _Sesion.Db.SQL
                ' The "1=1" start lets every later condition begin with " AND ", whichever boxes
                ' are empty.
                Dim Filtro As String = "1=1" & q.CondicionFechas("C.Fecha", TFechaDesde.Text, TFechaHasta.Text)
                Filtro &= q.CondicionFechas("C.FechaCierre", TFechaCierreDesde.Text, TFechaCierreHasta.Text)
                Filtro &= q.CondicionFechas("C.FechaExportacion", TFechaExpDesde.Text, TFechaExpHasta.Text)
                ' The third party is matched exactly; each other box goes through
                ' DimeFiltroSucesivo on its own column of C.
                If TTercero.Text <> "" Then Filtro &= " AND C.CodTercero=" & q.PonComillas(TTercero.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Comercial", TComercial.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Empresa", TEmpresa.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Delegacion", TDelega.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Ejercicio", TEjercicio.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Serie", TSerie.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Matadero", TMatadero.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "TipoTercero", TTipo.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "CodCentro", TCentro.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Explotacion", TExplotacion.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "EntradorTipo", TEntradorTipo.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "EntradorCodigo", TEntradorCodigo.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "EntradorCentro", TEntradorCentro.Text)
                Filtro &= q.DimeFiltroSucesivo("C", "Numero", TNumero.Text, False, True) & q.DimeFiltroSucesivo("C", "Id", TId.Text, False, True)
                Filtro &= CondicionSituacion(CoEstado, CoExportado, CoAnulacion, CoMaquila)
                ' FechaLiquidacionC follows CoLiqCompr, and FechaLiquidacion follows CoLiqMaquila.
                Filtro &= PorFecha(CoLiqCompr, "FechaLiquidacionC") & PorFecha(CoLiqMaquila, "FechaLiquidacion")
                ' The filter is stored before the query is chosen, so the MVP reports and
                ' CorrigeSqlListado see the same lots as the list.
                _UltimoFiltro = Filtro
                ' The listing chosen in CoLista, else the lots with their animals.
                Dim Sql As String = SqlListado(Filtro)
                ' The default query counts each lot's animals with a subquery on MV_PartidasLin.
                ' It must return the Id column, because IdActual and IdsLista read it.
                If Sql = "" Then Sql = "SELECT C.Id,C.Serie,C.Numero,C.Fecha,C.CodTercero,C.Guia,C.Explotacion,C.Estado," &
                    "(SELECT COUNT(*) FROM MV_PartidasLin L WHERE L.Id=C.Id) AS Animales FROM MV_Partidas C WHERE " & Filtro & " ORDER BY C.Id"
                _UltimaSql = Sql
                _StrGrid.RellenaLista(_UltimaSql)
                ' The count shown is the grid's rows after filling, whichever query produced them.
                LNRegistros.Text = _StrGrid.GridV.RowCount.ToString
                Return True
            Catch ex As Exception
                ' On failure the error is shown and the list keeps its previous rows.
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click, RehacerListaMenuItem.Click
            RellenaLista()
        End Sub

        Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
            ' The list is refilled after the call returns, so a lot added there appears.
            StrT.Doc.MatV.Partidas.PantallaNuevaPartida()
            RellenaLista()
        End Sub

        Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click, EditarMenuItem.Click
            Dim dr As DataRow = _StrGrid.FilaActual
            If dr Is Nothing Then Return
            StrT.Doc.MatV.Partidas.PantallaEditarPartida(CInt(dr("Id")))
            RellenaLista()
        End Sub

        Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click, CerrarMenuItem.Click
            Close()
        End Sub

        ''' <summary>Selección > Comenzar matanza: the selected pending lots go to "E" (en matanza), their animals get today's slaughter date and the next slaughter orders.</summary>
        Private Sub SeleccionComenzarMatanzaMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionComenzarMatanzaMenuItem.Click, ActualComenzarMatanzaMenuItem.Click
            Try
                ' The Actual item acts only on the lot in focus. The Length check stops an empty
                ' selection.
                Dim Ids = If(sender Is ActualComenzarMatanzaMenuItem, {IdActual().ToString}, StrT.Datos.Grid.Seleccion(_StrGrid))
                If Ids Is Nothing OrElse Ids.Length = 0 Then Return
                ' Orden continues from the last order and grows across all chosen lots: if the
                ' last order is 120, a first lot of 3 animals gets 121–123 and the next lot starts
                ' at 124.
                Dim Orden As Integer = StrT.Doc.MatV.Partidas.UltimoOrdenMatanza(False)
                For Each Id In Ids
                    ' Only lots in state 'P' start; any other lot is reported and skipped.
                    If StrT.Doc.MatV.Partidas.DimeValorCampo(CInt(Id), "Estado") <> "P" Then
                        MsgBox("La partida " & Id & " no está PENDIENTE y no puede comenzar la matanza")
                        Continue For
                    End If
                    EjecutarParam(_Sesion.Db, "UPDATE MV_Partidas SET Estado='E' WHERE Id=@p0", CInt(Id))
                    ' Only animals with no order yet and no ante-mortem drop (0 or NULL) are
                    ' numbered, in Linea order, so animals already ordered keep their number.
                    Dim Lineas As DataTable = _Sesion.Db.DataTable("SELECT Linea FROM MV_PartidasLin WHERE Id=" & CInt(Id) & " AND OrdenMatanza IS NULL AND COALESCE(BajaAnteMortem,0)=0 ORDER BY Linea")
                    For Each r As DataRow In Lineas.Rows
                        Orden += 1
                        ' Parameters are matched by position: @p0 is Id, @p1 Linea, @p2 the order
                        ' and @p3 today's date.
                        EjecutarParam(_Sesion.Db, "UPDATE MV_PartidasLin SET OrdenMatanza=@p2,FechaMatanza=@p3 WHERE Id=@p0 AND Linea=@p1", CInt(Id), CInt(r(0)), Orden, Today)
                    Next
                Next
                RellenaLista()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

    End Class

End Namespace
