Namespace StrTrazabilidad

    ' What FMatVRomaneo calls: the condition of its filter boxes on the
    ' slaughtered animals (lines L of the batches C), the list, the rows chosen, and the
    ' traceability of the animal in focus.
    Partial Public Class FMatVRomaneo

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
            f = f.Trim
            If f.ToUpper.StartsWith("AND ") Then f = f.Substring(4)
            Return f
        End Function

        Private Function RellenaLv() As Boolean
            Try
                If _StrGrid Is Nothing Then _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_MatVRomaneo")
                Dim Sql As String = "SELECT L.Id,L.Linea,C.CodTercero,L.OrdenMatanza,L.Crotal,L.CodArticulo,L.Sexo,L.Raza,L.PaisOri,L.PaisCri" &
                                    ",L.FechaMatanza,L.Clasificacion,L.ClasifInterna,L.PesoBruto,L.Tara,L.PesoBruto-L.Tara AS Neto,L.PrecioCompra,L.ImporteCompra,L.IdElem" &
                                    " FROM MV_Partidas C JOIN MV_PartidasLin L ON L.Id=C.Id"
                Dim w As String = DimeFiltro()
                If w <> "" Then Sql &= " WHERE " & w
                Sql &= " ORDER BY L.FechaMatanza,L.OrdenMatanza"
                Return _StrGrid.RellenaLista(Sql)
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>The list of the filter, on opening and on Rehacer lista.</summary>
        Private Sub FMatVRomaneo_Load(sender As Object, e As EventArgs) Handles Me.Load, TSB_RehacerLista.Click, RehacerListaMenuItem.Click
            RellenaLv()
        End Sub

        ''' <summary>The first activation makes the filter boxes select their text on entering, as the other lists do.</summary>
        Private Sub FMatVRomaneo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
            If _FormCargado Then Return
            _FormCargado = True
            _Eventos = New SW.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
        End Sub

        ''' <summary>Closing keeps the list's column layout (VaciarLista saves it).</summary>
        Private Sub FMatVRomaneo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            _StrGrid?.VaciarLista()
        End Sub

        ''' <summary>The rows chosen in the list.</summary>
        Private Function Seleccion() As DataTable
            Return _StrGrid.Seleccion()
        End Function

        ''' <summary>The traceability of the animal in focus (its element); Expediciones looks forward to what was dispatched.</summary>
        Private Sub VerTrazabilidad(Expediciones As Boolean)
            Dim dr As DataRow = _StrGrid?.FilaActual()
            If dr Is Nothing OrElse Not dr.Table.Columns.Contains("IdElem") Then Return
            StrT.Datos.Produccion.PantallaTrazabilidad(MdiParent, IdInicial:=dr("IdElem").ToString, Crotal:=If(Expediciones, "", dr("Crotal").ToString))
        End Sub

    End Class

End Namespace
