' Every handler reads the carcass in focus from _StrGrid's current row, keyed by the pair Id (the
' lot) and Linea (the animal). Handlers that may change data call RellenaLv afterwards, and some
' do so only when the called screen reports a change. Reports receive the condition built by
' DimeFiltro, and selections come from Seleccion(). The pickers write into the filter's text
' boxes.
Namespace StrTrazabilidad

    ' The romaneo's buttons and menu items: the list copied
    ' and closed, the RM reports over the filter, the RomV listings, the carcass in focus edited,
    ' printed, weighed again or traced, the last grading undone, the third seal of the chosen
    ' carcasses, the carcasses taken out of the slaughter, and the filter's pickers and calendars.
    Partial Public Class FMatVRomaneo

        Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click, CopiarListaMenuItem.Click
            _StrGrid.Copiar(False, False)
        End Sub

        Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click, CerrarMenuItem.Click
            Close()
        End Sub

        Private Sub InformesACStrInformesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformesACStrInformesToolStripMenuItem.Click
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("RM", DimeFiltro)
        End Sub

        Private Sub DefinirListadosPantallaMenuItem_Click(sender As Object, e As EventArgs) Handles DefinirListadosPantallaMenuItem.Click
            _ST.Core.Conexion.Listados.WinPantallaListados(CalriRia.__Core.__Herramientas.__Listados.Tipos.RomV.ToString)
        End Sub

        Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click, EditarMenuItem.Click
            ' The null-conditional means that with no grid or no row, nothing is opened.
            Dim dr As DataRow = _StrGrid?.FilaActual()
            If dr Is Nothing Then Return
            StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(dr("Id")), CInt(dr("Linea")))
            ' The list is refilled after the edit, so changed values show.
            RellenaLv()
        End Sub

        Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click, ImprimirMenuItem.Click
            Dim dr As DataRow = _StrGrid?.FilaActual()
            ' Printing changes no data, so the list is not refilled.
            If dr IsNot Nothing Then StrT.Doc.MatV.Partidas.Linea.ImprimirDX(CInt(dr("Id")), CInt(dr("Linea")))
        End Sub

        Private Sub ModificarPesoBrutoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarPesoBrutoToolStripMenuItem.Click
            Dim dr As DataRow = _StrGrid?.FilaActual()
            ' The list is refilled only when PantallaModificarPeso returns True.
            If dr IsNot Nothing AndAlso StrT.Doc.MatV.Partidas.PantallaModificarPeso(CInt(dr("Id")), CInt(dr("Linea"))) Then RellenaLv()
        End Sub

        ''' <summary>Anular (Actual / Selección): the carcass in focus, or those chosen, out of the slaughter (order, date and seals undone) while its lot is in slaughter and it is not graded.</summary>
        Private Sub AnularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem.Click, AnularSeleccionMenuItem.Click
            ' Both menu items become one sequence of rows. The focus row is wrapped in a one-item
            ' array with Nothing filtered out, so with no focus the loop is empty, yet RellenaLv
            ' still runs. The chosen rows come from Seleccion's table, and a Nothing table stops
            ' the handler.
            Dim Filas As IEnumerable(Of DataRow) = If(sender Is AnularToolStripMenuItem, {_StrGrid?.FilaActual()}.Where(Function(r) r IsNot Nothing), Seleccion()?.Rows.Cast(Of DataRow))
            If Filas Is Nothing Then Return
            For Each r In Filas
                StrT.Doc.MatV.Partidas.AnularCrotales(CInt(r("Id")), CInt(r("Linea")))
            Next
            RellenaLv()
        End Sub

        Private Sub ContadoresMenuItem_Click(sender As Object, e As EventArgs) Handles ContadoresMenuItem.Click
            StrT.Datos.Contadores.Mostrar("MP")
        End Sub

        ''' <summary>Tabla de definición de precios: the grade prices (MV_Precios) of the classification type of the carcass in focus's article.</summary>
        Private Sub TablaEvdebexPreciosMenuItem_Click(sender As Object, e As EventArgs) Handles TablaEvdebexPreciosMenuItem.Click
            Dim dr As DataRow = _StrGrid?.FilaActual()
            If dr IsNot Nothing Then StrT.Doc.MatV.Clasificacion.Tipos.PantallaEditarPrecios(_ST.Core.Empresa.Articulos.ValorCampo(dr("CodArticulo").ToString, "CLASIF_MATANZA", False).ToString)
        End Sub

        Private Sub VerTrazabilidadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerTrazabilidadToolStripMenuItem.Click
            VerTrazabilidad(False)
        End Sub

        Private Sub AnularClasificaciónDelÚltimoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularClasificaciónDelÚltimoToolStripMenuItem.Click
            ' AnularClasificacion is given no row, so the carcass in focus plays no part; the list
            ' is refilled only when it returns True.
            If StrT.Doc.MatV.Partidas.AnularClasificacion() Then RellenaLv()
        End Sub

        Private Sub SeleccionCambiarPrecinto3MenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCambiarPrecinto3MenuItem.Click
            ' The key "Id,Linea" lets CambiarSeleccion match each chosen row in MV_PartidasLin; on
            ' the lots list the key is "Id" alone.
            Datos.CambiarSeleccion(Seleccion, "MV_PartidasLin", "Precinto3", "", True, "", "", "Id,Linea", LInfo)
        End Sub

        Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
            ' Leave is raised by hand, so a picked code gets the same handling as one typed and
            ' left.
            TTercero_Leave(Nothing, Nothing)
        End Sub

        Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
            _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipo, True, "P", LTipo)
        End Sub

        Private Sub BRaza_Click(sender As Object, e As EventArgs) Handles BRaza.Click
            _ST.Core.Utilidades.Seleccionar(TRaza, "Raza,Descripcion", "MV_Razas", "", "", "Raza", "Seleccione raza", True)
        End Sub

        Private Sub BSexo_Click(sender As Object, e As EventArgs) Handles BSexo.Click
            StrT.Doc.MatV.Sexos.Seleccionar(TSexo, True)
        End Sub

        Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
            StrT.Datos.Articulos.Seleccionar(TArticulo, True)
        End Sub

        Private Sub BPaisOrigen_Click(sender As Object, e As EventArgs) Handles BPaisOrigen.Click, BPaisCrianza.Click
            ' One handler serves both countries: the sender picks both the field name passed to
            ' Seleccionar and the box that receives the result. An empty result leaves the box
            ' unchanged.
            Dim Pais As String = _ST.Core.Empresa.Paises.Seleccionar(If(sender Is BPaisOrigen, "PAIS_ORIGEN", "PAIS_CRIANZA"), True, True)
            Dim T As TextBox = If(sender Is BPaisOrigen, TPaisOrigen, TPaisCrianza)
            If Pais <> "" Then T.Text = Pais
        End Sub

        ''' <summary>The date "..." buttons: the calendar into the box beside each (BFechaDesde → TFechaDesde, …).</summary>
        Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFechaDesde.Click, BFechaHasta.Click, BFechaNacDesde.Click, BFechaNacHasta.Click
            Dim b As Control = DirectCast(sender, Control)
            ' The box is found by name: "BFechaNacDesde" loses its first letter and gains "T",
            ' giving "TFechaNacDesde". That box is looked up among the button's parent's controls,
            ' so each box must sit in the same container as its button.
            MostrarCalendario(b.Parent.Controls("T" & b.Name.Substring(1)))
        End Sub

    End Class

End Namespace
