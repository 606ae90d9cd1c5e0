' Builds the MP and PT listings for this form and prints them as a report. RehacerLista asks
' DimeSql for each side; DimeSql first runs a totals query and stores kilos, amount, record count,
' pieces and transformation cost in the _MP_ or _PT_ fields, then returns a grouped listing query
' for the grid. RehacerLista derives the weight difference and yield from those fields. Imprimir
' sends the same fields and the on-screen filters to the report, so printed totals match the last
' rebuild, not filters edited afterwards.
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class XF_Escandallo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Opens the despiece lookup and fills TDespiece only when a code comes back, so cancelling
    ''' keeps the previous value.
    ''' </summary>
    Private Sub TDespiece_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TDespiece.ButtonClick

        Dim desp As String

        desp = StrT.Datos.Articulos.Despieces.Seleccionar(Nothing, True, "", "", "COD_DESPIECE,DESCRIPCION", "COD_DESPIECE,DESCRIPCION", "COD_DESPIECE")

        If desp <> "" Then
            Me.TDespiece.Text = desp
        End If

    End Sub
    ''' <summary>
    ''' Returns the report printer's result; if an exception is shown, the function ends without a
    ''' Return and gives False.
    ''' </summary>
    Private Function Imprimir(Optional ByVal VistaPrevia As Boolean = False) As Boolean

        Try

            ' Filtros(30) holds 31 slots, indices 0 to 30, and each one is filled below; a new
            ' filter needs a larger bound.
            Dim Filtros(30) As String 'NOTA: cuidado con variable Filtros 

            Dim FechaIni As String = ""
            Dim FechaFin As String = ""

            Dim FechaCreaIni As String = ""
            Dim FechaCreaFin As String = ""

            ' The single date range on screen goes either to the creation dates or to the normal
            ' dates, and the other pair stays empty. A value that is not a date becomes an empty
            ' string.
            If Me.ChUsarFechaDeCreacionProducto.Checked Then
                If IsDate(Me.GrFecha.FechaDesde) Then
                    FechaCreaIni = Me.GrFecha.FechaDesde
                Else
                    FechaCreaIni = ""
                End If

                If IsDate(Me.GrFecha.FechaHasta) Then
                    FechaCreaFin = Me.GrFecha.FechaHasta
                Else
                    FechaCreaFin = ""
                End If

            Else
                If IsDate(Me.GrFecha.FechaDesde) Then
                    FechaIni = Me.GrFecha.FechaDesde
                Else
                    FechaIni = ""
                End If

                If IsDate(Me.GrFecha.FechaHasta) Then
                    FechaFin = Me.GrFecha.FechaHasta
                Else
                    FechaFin = ""
                End If
            End If


            ' Info is passed to each DimeFiltro call below and then sent to the report as the Info
            ' filter.
            Dim Info As String = ""

            Filtros(0) = "TablaP=" & DimeTabla()
            Filtros(1) = "FiltroMP=" & DimeFiltro("P", "MP", Info)
            Filtros(2) = "FiltroPT=" & DimeFiltro("P", "PT", Info)
            ' FiltroPT2 uses the same arguments as the PT filter that DimeSql uses when MP and PT
            ' are related.
            Filtros(3) = "FiltroPT2=" & DimeFiltro("MP", "MP", Info)

            If Me.ChRelacionarMP_PT.Checked Then
                Filtros(4) = "Relacionar_MP_PT=1"
            Else
                Filtros(4) = "Relacionar_MP_PT=0"
            End If

            Filtros(5) = "Info=" & Info
            ' These totals come from the fields that DimeSql filled on the last rebuild, not from
            ' a fresh query.
            Filtros(6) = "KgMp=" & _MP_kg.ToString
            Filtros(7) = "KgPt=" & _PT_kg.ToString
            Filtros(8) = "UdMp=" & _MP_piezas
            Filtros(9) = "UdPt=" & _PT_piezas

            Filtros(10) = "NRegMp=" & _MP_registros
            Filtros(11) = "NRegPt=" & _PT_registros
            Filtros(12) = "ImporteCompraMp=" & _MP_importe.ToString
            Filtros(13) = "ImporteVentaPt=" & _PT_importe.ToString

            Filtros(14) = "CosteTransfMp=" & _MP_costeTr
            Filtros(15) = "CosteTransfPt=" & _PT_costeTr

            Filtros(16) = "FechaIni=" & FechaIni
            Filtros(17) = "FechaFin=" & FechaFin

            Filtros(18) = "Lote=" & Me.TLote.Text
            Filtros(19) = "Lote2=" & Me.TLote2.Text
            Filtros(20) = "PartidaT=" & Me.TPartida.Text
            Filtros(21) = "Despiece=" & Me.TDespiece.Text

            Filtros(22) = "SeriePr=" & Me.TSeriePr.Text
            Filtros(23) = "Parte=" & Me.TParte.Text

            Filtros(24) = "ArticuloMP=" & Me.TArticuloMP.Text
            Filtros(25) = "ArticuloPT=" & Me.TArticuloPT.Text

            Filtros(26) = "TipoEscandallo=" & CoTipoEscandallo.Text
            Filtros(27) = "Reagrupacion=" & Me.TReagrupacion.Text

            Filtros(28) = "Rendimiento=" & Sl.Datos.A_Texto(Me.TRendimiento.EditValue)

            Filtros(29) = "FechaCreaIni=" & FechaCreaIni
            Filtros(30) = "FechaCreaFin=" & FechaCreaFin

            ' The report format is read from TFormatoImpresion; VistaPrevia chooses preview
            ' instead of printing.
            Return _
                _ST.Core.Herramientas.StrInformes.ImprimirInforme(Sl.Datos.A_Texto(Me.TFormatoImpresion.EditValue), "", VistaPrevia, Filtros, "")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try


    End Function
    Private Function RehacerLista() As Boolean

        Dim Sql As String = ""

        Try

            If _strGridMP Is Nothing Then
                ' Both grid managers are created together the first time, so checking only
                ' _strGridMP is enough.
                _strGridMP = New DorraLor.XtraGridManager(Me.GridMP, _Sesion.Db, "EscanMP", "Defecto", "")
                _strGridPT = New DorraLor.XtraGridManager(Me.GridPT, _Sesion.Db, "EscanPT", "Defecto", "")
            End If

            Dim Claves As String = "Escan"
            Dim Codigo As String = "Evdebex"

            ' The layout code follows the grouping choice, e.g. "Evdebex_A_G" when both are checked.
            If ChArticulo.Checked Then Codigo = Codigo & "_A"
            If ChGenerico.Checked Then Codigo = Codigo & "_G"


            ' Each DimeSql call also refreshes that side's totals, so both calls must finish
            ' before the difference and yield below.
            Sql = DimeSql("MP")
            _strGridMP.RellenaLista(Claves & "MP", Codigo, Sql, "")

            Sql = DimeSql("PT")
            _strGridPT.RellenaLista(Claves & "PT", Codigo, Sql, "")

            'calcular diferencia 

            Dim Diferencia As Double = _PT_kg - _MP_kg
            ' Example: PT 80 kg and MP 100 kg give a difference of -20 and a yield of 80.00.
            Me.TDiferenciaPeso.EditValue = CDec(Microsoft.VisualBasic.Format(Diferencia, _ST.Core.FormatoPeso))

            Dim Rendimiento As Double = 0
            ' When MP weighs zero, the yield stays 0 instead of dividing by zero.
            If _MP_kg <> 0 Then Rendimiento = _PT_kg / _MP_kg * 100

            Me.TRendimiento.EditValue = CDec(Microsoft.VisualBasic.Format(Rendimiento, "0.00"))

        Catch ex As Exception
            ' The error text is shown with the SQL that was being built.
            MsgBox(ex.ToString & vbNewLine & Sql)
        End Try

    End Function
    ''' <summary>
    ''' Runs the totals query immediately and returns a second query for the grid. With
    ''' soloListaIds, the returned query lists only P.ID in ID order, with no grouping.
    ''' </summary>
    Private Function DimeSql(ByVal Tipo_MP_PT As String, Optional ByVal soloListaIds As Boolean = False) As String

        'ojo, random, tocarlo..
        'hay mas cosas que se repiten, en las distintas "tab"

        Try
            Dim Where As String
            ' When MP and PT are related, the PT rows are filtered with the MP filter; it depends
            ' on the JOIN with alias MP on P.ID_INICIAL that is added further down.
            If Me.ChRelacionarMP_PT.Checked And Tipo_MP_PT = "PT" Then
                'TABLA MP me la suda, porque de ahi no hay nada
                'FILTRO2=MP , operando con las que dependen de MP
                Where = DimeFiltro("MP", "MP", "") 'NOTA, ATENCION AQUI PASA ALGO RARO coño!!!!
            Else
                Where = DimeFiltro("P", Tipo_MP_PT, "")
            End If

            Dim CampoPeso As String = ""
            Dim CampoCantidad As String = ""

            Dim CampoPrecio As String = ""
            Dim CampoPrecio2 As String = ""

            Select Case Tipo_MP_PT
                Case "MP"

                    ' MP uses destination weight and quantity. Its price is the purchase price, or
                    ' the article's standard cost when that price is null or zero. Example: a
                    ' price of 0 becomes NULL through NULLIF, so COALESCE takes COSTE_ESTANDAR.
                    CampoPeso = "P.NetoDestino" 'OK
                    CampoCantidad = "P.CantidadDestino" 'OK

                    CampoPrecio = "COALESCE(NULLIF(P.PRECIO_COMPRA,0),A.COSTE_ESTANDAR)"
                    ' CampoPrecio2 is a suffix for column names in the listing, such as
                    ' PrecioCoste or ImporteVenta.
                    CampoPrecio2 = "Coste"
                ' Any value other than "MP" is treated as PT and uses origin weight and quantity
                ' with the sale price.
                Case Else

                    CampoPeso = "P.NetoOrigen"
                    CampoCantidad = "P.CantidadOrigen"

                    CampoPrecio = "P.PrecioVenta"
                    CampoPrecio2 = "Venta"
            End Select


            Dim Sql As String = "SELECT"

            'neto, es predefinido la primera
            'para operar
            Sql = Sql & " SUM(" & CampoPeso & ") AS PesoTotal"
            ' The total amount is the sum of quantity times price per row, not total quantity
            ' times an average price.
            Sql = Sql & ",SUM(" & CampoCantidad & "*" & CampoPrecio & ") AS ImporteTotal"
            Sql = Sql & ",SUM(" & CampoCantidad & ") as CantidadTotal"

            Sql = Sql & ",COUNT(P.ID) AS NReg"
            Sql = Sql & ",SUM(P.NUM_BULTOS)  AS Piezas"

            Sql = Sql & ",SUM(" & CampoCantidad & "*P.COSTE_DESH_KG) AS CosteTransformacion"

            Sql = Sql & " FROM " & DimeTabla() & " AS P"

            If Me.ChRelacionarMP_PT.Checked And Tipo_MP_PT = "PT" Then
                Sql = Sql & " JOIN " & DimeTabla() & " AS MP ON P.ID_INICIAL=MP.ID"
            End If

            ' The totals use a LEFT JOIN on ARTICULOS, but the listing below uses an inner JOIN.
            ' Rows whose article is missing count in the totals but not in the grid, so the
            ' percentages then add up to less than 100.
            Sql = Sql & " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=P.COD_ARTICULO"

            If Where <> "" Then
                Sql = Sql & " WHERE " & Where
            End If

            'calculamos datos de diferencia y de totales

            Dim Valores() As Object = _Sesion.Db.DimeValorCampos(Sql)

            Dim Kg As Double
            Dim Importe As Double
            Dim CantidadTot As Double

            Dim NReg As Integer
            Dim Piezas As Integer
            Dim CosteTr As Double

            ' If no values come back, the side's fields keep what they held before.
            If Valores IsNot Nothing Then
                Kg = Valores(0).ToString.A_Double
                Importe = Valores(1).ToString.A_Double
                CantidadTot = Valores(2).ToString.A_Double

                NReg = Valores(3).ToString.A_Integer
                Piezas = Valores(4).ToString.A_Integer
                CosteTr = Valores(5).ToString.A_Double

                Select Case Tipo_MP_PT
                    Case "MP"
                        'calcular pero no aqui

                        _MP_kg = Kg
                        _MP_importe = Importe
                        _MP_registros = NReg
                        _MP_piezas = Piezas
                        _MP_costeTr = CosteTr
                    Case Else
                        _PT_kg = Kg
                        _PT_importe = Importe
                        _PT_registros = NReg
                        _PT_piezas = Piezas
                        _PT_costeTr = CosteTr

                End Select
            End If
            '-----------

            Dim cadUd As String = ""

            ' The listing query starts here; Kg, CantidadTot and Importe from the totals act as
            ' denominators for its percentage columns.
            Sql = "SELECT "
            If soloListaIds Then
                Sql = Sql & "P.ID"
            Else
                'si uno de los dos ok
                Dim Campos As String = ""

                If ChArticulo.Checked Then
                    Campos = Campos & ",P.COD_ARTICULO AS Codigo,A.Nombre"
                    cadUd = cadUd & ",P.COD_ARTICULO,A.Nombre"
                End If

                If ChGenerico.Checked Then
                    Campos = Campos & ",A.ArtGen Generico"
                    cadUd = cadUd & ",A.ArtGen"
                End If

                ' If neither Artículo nor Genérico is checked, there is nothing to group by. The
                ' message then appears once per side, because RehacerLista calls this twice, and
                ' an empty SQL string is returned.
                If Campos = "" Then
                    SW.Util.DarMensaje("Indique Artículo y/o genérico")
                    Return ""
                End If
                ' Substring(1) removes the leading comma left by the field concatenation.
                Sql = Sql & Campos.Substring(1) '(de momento, no esta mal para saber ud. con el otro sistema)

                Sql = Sql & ",COUNT(P.Id) AS NumeroRegistros"
                Sql = Sql & ",SUM(P.NUM_BULTOS) AS NumeroPiezas"

                'pesos                    
                Sql = Sql & ",SUM(" & CampoPeso & ") AS [Peso kg]"
                ' The total is written into the SQL as a numeric literal. NULLIF turns a zero
                ' total into NULL, so the percentage is NULL instead of a division error. Example:
                ' 25 kg in a group out of 100 kg gives 25.
                Sql = Sql & ",100*SUM(" & CampoPeso & ")/NULLIF(" & _Sesion.Db.SQL.A_Numero(Kg) & ",0) AS [% peso]"

                'cantidad, Precio, importe
                Sql = Sql & ",SUM(" & CampoCantidad & ") AS Cantidad,P.Ud"
                Sql = Sql & ",100*SUM(" & CampoCantidad & ")/NULLIF(" & _Sesion.Db.SQL.A_Numero(CantidadTot) & ",0) AS [% cantidad]"
                ' This is a weighted average price. Example: 2 units at 3 and 3 units at 4 give 18
                ' / 5 = 3.6.
                Sql = Sql & ",SUM(" & CampoCantidad & "*" & CampoPrecio & ")/NULLIF(SUM(" & CampoCantidad & "),0) AS Precio" & CampoPrecio2
                Sql = Sql & ",SUM(" & CampoCantidad & "*" & CampoPrecio & ") AS Importe" & CampoPrecio2
                Sql = Sql & ",100*SUM(" & CampoCantidad & "*" & CampoPrecio & ")/NULLIF(" & _Sesion.Db.SQL.A_Numero(Importe) & ",0) AS Porc" & CampoPrecio2

                'coste de transformación
                Sql = Sql & ",SUM(" & CampoCantidad & "*P.COSTE_DESH_KG) AS CosteTransformacion"
            End If

            ' Here the table name goes through ColocarPrefijoTabla, unlike in the totals query and
            ' in the MP join.
            Sql = Sql & " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla(DimeTabla()) & " P"
            If Me.ChRelacionarMP_PT.Checked And Tipo_MP_PT = "PT" Then
                Sql = Sql & " JOIN " & DimeTabla() & " AS MP ON P.ID_INICIAL=MP.ID"
            End If
            Sql = Sql & " JOIN " & _Sesion.Db.SQL.ColocarPrefijoTabla("ARTICULOS") & " A"
            Sql = Sql & " ON P.COD_ARTICULO=A.COD_ARTICULO"

            If Where <> "" Then
                Sql = Sql & " WHERE " & Where
            End If

            If soloListaIds Then
                Sql = Sql & " ORDER BY P.ID"
            Else

                ' Grouping always includes P.Ud, so one article recorded in two units appears as
                ' two rows.
                Sql = Sql & " GROUP BY P.Ud" & cadUd

                ' When both options are checked, the rows are ordered by article code.
                If ChArticulo.Checked Then
                    Sql = Sql & " ORDER BY P.COD_ARTICULO"
                ElseIf ChGenerico.Checked Then
                    Sql = Sql & " ORDER BY A.ArtGen"

                End If
            End If
            Return Sql

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try

    End Function
    Private Sub BBI_Imprimir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Imprimir.ItemClick

        ' Prints directly, without a preview.
        Imprimir()

    End Sub
    Private Sub BBI_VistaPrevia_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_VistaPrevia.ItemClick

        ' Same path as printing, but opens the report preview.
        Imprimir(True)

    End Sub
    Private Sub BBI_ModificarFormato_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ModificarFormato.ItemClick

        Try

            'estas funciones se tienen que poder hacer desde cualquier punto
            If _ST.Core.Sistema.EsAdministrador(False, "") Then
                Dim FormatoImpresion As String = Sl.Datos.A_Texto(Me.TFormatoImpresion.EditValue)
                If FormatoImpresion <> "" Then
                    StrTrazabilidad.StrT.Informes.Iniciar(FormatoImpresion, Me.ParentForm)
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
    Private Sub TOperario_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TOperario.ButtonClick
        ' The operator picker writes its choice straight into TOperario.
        _ST.Core.Empresa.Personal.WinPantallaSeleccionarOperario(Me.TOperario, True)
    End Sub
    Private Sub TArticuloMP_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TArticuloMP.ButtonClick
        ' The chosen article code goes into TArticuloMP, which Imprimir sends as the ArticuloMP
        ' filter.
        StrT.Datos.Articulos.Seleccionar(Me.TArticuloMP, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub
    Private Sub TArticuloPT_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TArticuloPT.ButtonClick
        ' Same lookup as for MP, filling TArticuloPT for the ArticuloPT filter.
        StrT.Datos.Articulos.Seleccionar(Me.TArticuloPT, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

End Class
End Namespace
