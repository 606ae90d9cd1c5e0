' Turns the filter boxes of FMatVRomaneo into a SQL condition and fills the grid with the lines
' (L) joined to their batch headers (C), ordered by slaughter date and order. The load handler
' sets up the combos once, and every later Rehacer lista only calls RellenaLv, which calls
' DimeFiltro. RellenaLv creates the shared grid manager _StrGrid on its first run. Seleccion,
' VerTrazabilidad and the closing handler work through that manager, and Seleccion uses it
' unchecked, so the list must have been filled first.
Namespace StrTrazabilidad

    ' What FMatVRomaneo calls: the condition of its filter boxes on the
    ' slaughtered animals (lines L of the batches C), the list, the rows chosen, and the
    ' traceability of the animal in focus.
    Partial Public Class FMatVRomaneo

        ''' <summary>
        ''' Every condition is appended with a leading AND, and the trim at the end drops the first
        ''' one. The result can follow WHERE directly, and an empty string means no condition at
        ''' all.
        ''' </summary>
        Private Function DimeFiltro() As String
            Dim q = _Sesion.Db.SQL
            Dim f As String = ""
            f &= q.DimeFiltroSucesivo("L", "Id", TId.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("C", "CodTercero", TTercero.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("C", "CodCentro", TCentro.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "Crotal", TCrotal.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "Crotal2", TCrotal2.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "IdElem", TIdElem.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "CodArticulo", TArticulo.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "Sexo", TSexo.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "Raza", TRaza.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "PaisOri", TPaisOrigen.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "PaisCri", TPaisCrianza.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "Clasificacion", TClasificacion.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "ClasifInterna", TClasificacionInterna.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "OrdenMatanza", TOrdenMatanza.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("L", "MarcaPelo", TMarcaPelo.Text, False, False, ";")
            f &= q.CondicionFechas("L.FechaMatanza", TFechaDesde.Text, TFechaHasta.Text, True, False)
            f &= q.CondicionFechas("L.FechaNacimiento", TFechaNacDesde.Text, TFechaNacHasta.Text, True, False)
            f &= q.DimeFiltroSucesivo("C", "Empresa", TEmpresa.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("C", "Delegacion", TDelega.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("C", "Ejercicio", TEjercicio.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("C", "Serie", TSerie.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("C", "Numero", TNumero.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("C", "Matadero", TMatadero.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("C", "TipoTercero", TTipo.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "CodTerceroUltimaExpl", TGanadero.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "Precinto1", TPrecinto1.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("L", "Precinto2", TPrecinto2.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("L", "Precinto3", TPrecinto3.Text, False, True, ";")
            f &= q.DimeFiltroSucesivo("L", "NumeroPelo", TNumeroPelo.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "ResultadoAnalisis", TResultadoAnalisis.Text, False, False, ";")
            f &= q.DimeFiltroSucesivo("L", "ClasifInternaT", TClasificacionInternaTeorica.Text, False, False, ";")
            ' IsNumeric guards CInt, so text that is not a number is ignored. For example, "120"
            ' gives " AND L.Id>=120".
            If IsNumeric(TPartidaDesde.Text) Then f &= " AND L.Id>=" & CInt(TPartidaDesde.Text)
            If IsNumeric(TPartidaHasta.Text) Then f &= " AND L.Id<=" & CInt(TPartidaHasta.Text)
            f &= FMatVPartidas.CondicionSituacion(CoEstado, CoExportado, CoAnulacion, CoTipoPartida)
            ' The checks tab: Sí the animals with the line's check, No those without it.
            For i = 1 To 10
                Dim Co = DirectCast(GrChecks.Controls("CoCheck" & i), ComboBox)
                If Co.SelectedIndex = 1 Then f &= " AND L.Check" & i & "=1"
                ' COALESCE counts a NULL check as unchecked, so No also finds lines whose check
                ' was never set.
                If Co.SelectedIndex = 2 Then f &= " AND COALESCE(L.Check" & i & ",0)=0"
            Next
            ' This condition can name columns of alias T, which RellenaLv joins only when
            ' CoFiltroTerceros has text.
            Dim ft As String = StrT.Utilidades.Filtros.DimeFiltro(CoFiltroTerceros.Text)
            If ft <> "" Then f &= " AND " & ft
            f = f.Trim
            ' ToUpper catches any casing. For example, "AND L.Id>=5 AND C.Serie='A'" becomes
            ' "L.Id>=5 AND C.Serie='A'".
            If f.ToUpper.StartsWith("AND ") Then f = f.Substring(4)
            Return f
        End Function

        Private Function RellenaLv() As Boolean
            Try
                ' The manager is created on the first fill only and kept; "StrT_MatVRomaneo" is
                ' its key.
                If _StrGrid Is Nothing Then _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_MatVRomaneo")
                Dim Sql As String = "SELECT L.Id,L.Linea,C.CodTercero,L.OrdenMatanza,L.Crotal,L.CodArticulo,L.Sexo,L.Raza,L.PaisOri,L.PaisCri" &
                                    ",L.FechaMatanza,L.Clasificacion,L.ClasifInterna,L.PesoBruto,L.Tara,L.PesoBruto-L.Tara AS Neto,L.PrecioCompra,L.ImporteCompra,L.IdElem" &
                                    " FROM MV_Partidas C JOIN MV_PartidasLin L ON L.Id=C.Id"
                ' This join supplies alias T for the third-party filter that DimeFiltro adds for
                ' the same box.
                If CoFiltroTerceros.Text <> "" Then Sql &= " JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.CodTercero"
                Dim w As String = DimeFiltro()
                If w <> "" Then Sql &= " WHERE " & w
                Sql &= " ORDER BY L.FechaMatanza,L.OrdenMatanza"
                ' Assigning to the function name instead of returning lets the row count below be
                ' refreshed too.
                RellenaLv = _StrGrid.RellenaLista(Sql)
                LNRegistros.Text = _StrGrid.GridV.RowCount.ToString
            Catch ex As Exception
                ' Any failure in building or filling is shown, and the list reports False.
                MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>The list of the filter, on opening and on Rehacer lista.</summary>
        Private Sub FMatVRomaneo_Load(sender As Object, e As EventArgs) Handles Me.Load, TSB_RehacerLista.Click, RehacerListaMenuItem.Click
            ' The same handler serves Load and both Rehacer lista clicks. Without this guard,
            ' every rebuild would add duplicate items and reset the chosen filters.
            If CoEstado.Items.Count = 0 Then
                FMatVPartidas.RellenaSituacion(CoEstado, CoExportado, CoAnulacion)
                ' Index 2 is "Todas".
                CoTipoPartida.Items.AddRange({"Compra", "Maquila", "Todas"}) : CoTipoPartida.SelectedIndex = 2
                StrT.Utilidades.Filtros.RellenaCombo(CoFiltroTerceros, StrT.Utilidades.Filtros.Tablas.Terceros)
                ' Each check is captioned by its MatVCheck setting, as on the animal's card; an empty one hides it.
                For i = 1 To 10
                    Dim Co = DirectCast(GrChecks.Controls("CoCheck" & i), ComboBox), L = GrChecks.Controls("LCheck" & i)
                    Co.Items.AddRange({"Todos", "Sí", "No"}) : Co.SelectedIndex = 0
                    L.Text = _ST.Core.ParametroConfiguracion("MatVCheck" & i)
                    L.Visible = L.Text <> "" : Co.Visible = L.Text <> ""
                Next
            End If
            RellenaLv()
        End Sub

        ''' <summary>The first activation makes the filter boxes select their text on entering, as the other lists do.</summary>
        Private Sub FMatVRomaneo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
            ' Activated fires every time the form regains focus, so this guard runs the set-up
            ' only once.
            If _FormCargado Then Return
            _FormCargado = True
            _Eventos = New SW.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
        End Sub

        ''' <summary>Closing keeps the list's column layout (VaciarLista saves it).</summary>
        Private Sub FMatVRomaneo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            ' The manager stays Nothing if creating it failed in RellenaLv, hence the
            ' null-conditional call.
            _StrGrid?.VaciarLista()
        End Sub

        ''' <summary>The rows chosen in the list.</summary>
        Private Function Seleccion() As DataTable
            ' _StrGrid is not null-checked here, so calling this before RellenaLv has created the
            ' manager would throw.
            Return _StrGrid.Seleccion()
        End Function

        ''' <summary>The traceability of the animal in focus (its element); Expediciones looks forward to what was dispatched.</summary>
        Private Sub VerTrazabilidad(Expediciones As Boolean)
            Dim dr As DataRow = _StrGrid?.FilaActual()
            ' The method returns quietly when no row is in focus or the loaded table has no IdElem
            ' column.
            If dr Is Nothing OrElse Not dr.Table.Columns.Contains("IdElem") Then Return
            ' With Expediciones, Crotal is passed empty and only the element id is given.
            ' Otherwise the row's crotal is passed as well.
            StrT.Datos.Produccion.PantallaTrazabilidad(MdiParent, IdInicial:=dr("IdElem").ToString, Crotal:=If(Expediciones, "", dr("Crotal").ToString))
        End Sub

    End Class

End Namespace
