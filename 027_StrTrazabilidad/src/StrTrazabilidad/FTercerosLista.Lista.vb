' Lists the third parties, their centres and their contacts on three tabs of one form, each tab
' with its own grid manager, and opens the editor of the row in focus. GridActual picks the grid
' from the selected tab, Celda reads a column of that grid's focused row, and TerceroActual
' combines both to give the codes the editors need. RellenaLV takes the condition of the filter
' boxes from DimeFiltro, adds the conditions that belong to the tab in view, and refills that
' grid. After a save, each editor calls RellenaLV again so the list shows the change.
Namespace StrTrazabilidad

    ' What FTercerosLista calls: its tabs, the row in focus, the filter
    ' of its boxes, the lists of its three tabs and the editing of the row in focus.
    Partial Friend Class FTercerosLista

        ''' <summary>
        ''' The values are compared with TabC.SelectedIndex, so they must follow the order of the
        ''' pages in TabC.
        ''' </summary>
        Private Enum Tabs As Integer
            Terceros = 0
            Centros = 1
            Contactos = 2
        End Enum

        ''' <summary>
        ''' Any other index, including -1 when no page is selected, falls back to the third parties'
        ''' grid.
        ''' </summary>
        Private Function GridActual() As DorraLor.XtraGridManager
            Select Case TabC.SelectedIndex
                Case Tabs.Centros : Return _StrGridCentros
                Case Tabs.Contactos : Return _StrGridContactos
                Case Else : Return _StrGridTerceros
            End Select
        End Function

        ''' <summary>
        ''' Returns the first listed column that the focused row's table has, as text, so one call
        ''' covers tabs that name the same data differently (COD_TERCERO on centres, TERCERO on
        ''' contacts). It returns "" when there is no grid, no focused row or none of the columns;
        ''' concatenating with "" also turns a DBNull value into "".
        ''' </summary>
        Private Shared Function Celda(g As DorraLor.XtraGridManager, ParamArray campos() As String) As String
            Dim dr As DataRow = If(g Is Nothing, Nothing, g.FilaActual())
            If dr Is Nothing Then Return ""
            For Each c As String In campos
                If dr.Table.Columns.Contains(c) Then Return dr(c) & ""
            Next
            Return ""
        End Function

        ''' <summary>The third party of the row in focus; on the centres and contacts tabs it also gives type, centre and contact.</summary>
        Private Function TerceroActual(ByRef TipoTercero As String, ByRef CodCentro As String, ByRef Contacto As String) As String
            Dim v = GridActual()
            ' On the third parties tab no case matches, so the ByRef arguments keep whatever the
            ' caller passed.
            Select Case TabC.SelectedIndex
                Case Tabs.Centros
                    TipoTercero = Celda(v, "COD_TIPO") : CodCentro = Celda(v, "COD_CENTRO")
                Case Tabs.Contactos
                    TipoTercero = Celda(v, "TIPO_TER") : CodCentro = Celda(v, "CENTRO") : Contacto = Celda(v, "CODIGO")
            End Select
            ' With no centre or contact in view, the third party in focus on its own tab.
            Dim Cod As String = Celda(v, "COD_TERCERO", "TERCERO")
            Return If(Cod <> "", Cod, Celda(_StrGridTerceros, "COD_TERCERO"))
        End Function

        ''' <summary>The condition of the filter boxes on the third parties' table (alias T); with ConWhere it starts with WHERE.</summary>
        Private Function DimeFiltro(ByVal ConWhere As Boolean) As String
            Dim q = _Sesion.Db.SQL
            Dim f As String = ""
            ' The text is searched anywhere in code, name, business name and NIF; for example,
            ' "12" is wrapped as %12% by PonComillas and matches a code such as A120.
            If TFiltro.Text <> "" Then
                Dim t As String = q.PonComillas("%" & TFiltro.Text & "%")
                f &= " AND (T.COD_TERCERO LIKE " & t & " OR T.NOMBRE LIKE " & t & " OR T.RAZON_SOCIAL LIKE " & t & " OR T.NIF LIKE " & t & ")"
            End If
            Select Case CoSituacion.SelectedIndex
                Case 1 : f &= " AND T.SITUACION='A'"
                Case 2 : f &= " AND T.SITUACION='I'"
                Case 3 : f &= " AND T.SITUACION='P'"
            End Select
            ' Index 0 keeps the unblocked third parties and index 1 the blocked ones; any other
            ' index adds no condition.
            Select Case CoBloqueo.SelectedIndex
                Case 0 : f &= " AND T.FECHA_BLOQUEO IS NULL"
                Case 1 : f &= " AND T.FECHA_BLOQUEO IS NOT NULL"
            End Select
            ' Index 1 gives P and index 2 gives C; Math.Max turns -1 (nothing selected) into 0,
            ' whose "" adds no condition.
            Dim tb As String = {"", "P", "C"}(Math.Max(0, CoTipoCorto.SelectedIndex))
            ' A third party qualifies when any of its centres has a type whose Tipo is the chosen
            ' letter.
            If tb <> "" Then f &= " AND T.COD_TERCERO IN (SELECT COD_TERCERO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TIPO IN (SELECT COD_TIPO_TERCERO FROM TB_TIPOS_TERCERO WHERE Tipo=" & q.PonComillas(tb) & "))"
            ' WHERE 1=1 lets the result of DimeFiltroSucesivo, built from the ;-separated values
            ' of the box, follow as it comes.
            If TTipoTercero.Text <> "" Then f &= " AND T.COD_TERCERO IN (SELECT COD_TERCERO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE 1=1" & q.DimeFiltroSucesivo("", "COD_TIPO", TTipoTercero.Text, False, False, ";") & ")"
            If TAgente_0.Text <> "" Then f &= " AND T.COD_TERCERO IN (SELECT COD_TERCERO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE 1=1" & q.DimeFiltroSucesivo("", "AGENTE", TAgente_0.Text, False, False, ";") & ")"
            f &= q.DimeFiltroSucesivo("T", "RUTA", TRuta.Text, False, False, ";")
            ' The saved filter chosen in CoFiltroTerceros adds the condition that
            ' Utilidades.Filtros.DimeFiltro returns for it.
            Dim ff As String = Utilidades.Filtros.DimeFiltro(CoFiltroTerceros.Text)
            If ff <> "" Then f &= " AND " & ff
            ' Each piece begins with AND, so after trimming only the first AND has to go; for
            ' example, " AND T.SITUACION='A'" becomes "T.SITUACION='A'".
            f = f.Trim
            If f.ToUpper.StartsWith("AND ") Then f = f.Substring(4)
            ' Stored before any WHERE is added, so _UltimoFiltro always holds the bare condition.
            _UltimoFiltro = f
            If ConWhere AndAlso f <> "" Then Return " WHERE " & f
            Return f
        End Function

        ''' <summary>Fills the grid of the tab in view with what the filter selects.</summary>
        Private Function RellenaLV() As Boolean
            Try
                ' The filter boxes change while the form loads, before its grids exist.
                If GridActual() Is Nothing Then Return False
                ' Asked for without WHERE because the tab's own conditions are appended first and
                ' WHERE is added once, further down.
                Dim w As String = DimeFiltro(False)
                Dim Sql As String
                Select Case TabC.SelectedIndex
                    Case Tabs.Centros
                        Sql = "SELECT C.* FROM " & _ST.Core.Empresa.TablaCentros & " C JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=C.COD_TERCERO"
                        ' Limits the centres to those of the third party in focus on the third
                        ' parties' grid, even though the centres tab is the one in view.
                        If ChVerCentrosTerceroActual.Checked Then w = If(w = "", "", w & " AND ") & "C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Celda(_StrGridTerceros, "COD_TERCERO"))
                        ' If w was still empty, this leaves a leading AND, which the trim below
                        ' removes.
                        w &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_CENTRO", TCentro.Text, False, False, ";")
                    Case Tabs.Contactos
                        ' Contacts join on CT.TERCERO, so the filter on T applies to each
                        ' contact's third party.
                        Sql = "SELECT CT.* FROM " & TablaContactos & " CT JOIN " & _ST.Core.Empresa.TablaTerceros & " T ON T.COD_TERCERO=CT.TERCERO"
                    Case Else
                        Sql = "SELECT T.COD_TERCERO,T.NOMBRE,T.RAZON_SOCIAL,T.NIF,T.TELEFONO1,T.POBLACION,T.PROVINCIA,T.SITUACION FROM " & _ST.Core.Empresa.TablaTerceros & " T"
                End Select
                w = w.Trim
                If w.ToUpper.StartsWith("AND ") Then w = w.Substring(4)
                If w <> "" Then Sql &= " WHERE " & w
                ' _UltimaSql keeps the exact query sent to the grid.
                _UltimaSql = Sql
                ' Shows only the condition from DimeFiltro, not the centre conditions added above
                ' for the centres tab.
                LInfoFiltro.Text = _UltimoFiltro
                Return GridActual().RellenaLista(Sql)
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

        Private Sub EditarTerceroActual()
            ' Literals passed ByRef go through temporary copies, so the type, centre and contact
            ' found are dropped and only the third party code is used.
            Dim Cod As String = TerceroActual("", "", "")
            If Cod <> "" AndAlso StrT.Datos.Terceros.PantallaEditar(Cod) Then RellenaLV()
        End Sub

        Private Sub EditarCentroActual()
            Dim Tipo As String = "", Centro As String = ""
            Dim Cod As String = TerceroActual(Tipo, Centro, "")
            If Cod <> "" AndAlso StrT.Datos.Terceros.Centros.PantallaEditar(Cod, Tipo, Centro) Then RellenaLV()
        End Sub

        Private Sub EditarContactoActual()
            Dim Tipo As String = "", Centro As String = "", Contacto As String = ""
            Dim Cod As String = TerceroActual(Tipo, Centro, Contacto)
            ' With no third party in focus, no dialog opens.
            If Cod = "" Then Return
            Dim f As New FContacto With {._CodTercero = Cod, ._TipoTercero = Tipo, ._CodCentro = Centro, ._CodContacto = Contacto}
            ' Only OK refreshes the list; cancelling leaves the list as it was.
            If f.ShowDialog() = DialogResult.OK Then RellenaLV()
        End Sub

    End Class

End Namespace
