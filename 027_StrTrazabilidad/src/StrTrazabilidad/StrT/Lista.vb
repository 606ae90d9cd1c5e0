' Compares the price on each line of the TablaAlbVLin and TablaAlbVCab tables with the price the
' client's tariff gives, and routes article listings to the right report after reading options
' from dialogs. DiferenciaPreciosConTarifas shows an options dialog, then calls the private detail
' routine once, or once per agent with an extended filter. The detail routine fills a grid, fills
' in tariff price, difference and amount on each line it flags, fixes the totals row and shows the
' grid. PorArticulos first moves the ~INFO~ and ~EJERCICIO~ parts of the filter into Info and
' Ejercicio, then lets its form add state and article conditions and pick the listing. Filters are
' raw SQL fragments joined with AND, using C for the header table and L for the lines.
Imports SW
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class AlbV
        Partial Friend Class Lista
            ''' <summary>
            ''' Returns True after the grid is shown or after the "No hay registros" message, and
            ''' False after a reported exception. When PB is given it advances once per grid row.
            ''' </summary>
            Private Shared Function DiferenciaPreciosConTarifasDetalle(ByVal TarifaRef As String, ByVal BorrarCorrectas As Boolean, ByVal SoloLosClaramenteErroneos As Boolean, ByVal Filtro As String,
                                                            Optional ByVal sDiv As String = "_EUR", Optional ByRef Ejercicio As String = "",
                                                            Optional ByRef Info As String = "", Optional ByRef PB As ToolStripProgressBar = Nothing) As Boolean
                Try
                    Dim Sql As String
                    ' The SELECT column order fixes the SubItems indexes read below: 1 TIPO, 2
                    ' CLIENTE, 3 CENTRO, 5 TIPO_PRECIO, 6 UD, 7 KG, 8 CODIGO, 10 PRECIO, 11
                    ' DIVISA, 12 ESTADO, 13 to 15 zero placeholders for tariff price, difference
                    ' and amount, 16 and 17 the dates, 18 Tarifa. Inserting or moving a column
                    ' shifts all of these indexes.
                    Sql = "SELECT C.SIGES_CDSERIE + '-' + CAST(C.SIGES_CDNUMERO AS VARCHAR(10)) AS NUMERO"
                    Sql &= ",C.TIPO_TERCERO AS TIPO,C.COD_TERCERO AS CLIENTE,C.COD_CENTRO AS CENTRO,C.NOMBRE_TERCERO AS NOMBRE"
                    Sql &= ",TIPO_PRECIO,UD_REAL AS UD,KG_REAL AS KG,L.COD_ARTICULO AS CODIGO,CONCEPTO"
                    Sql &= ",PRECIO,C.DIVISA,L.ESTADO"
                    Sql &= ",0 AS PR_TARIFA,0 AS DIFERENCIA,0 AS IMPORTE"
                    Sql &= ",FECHA_PEDIDO,FECHA_ENTREGA"
                    ' The center's tariff wins over the tercero's. The LEFT JOIN keeps lines whose
                    ' center has no TB_CENTROS row, and those fall back to T.TARIFA.
                    Sql &= ",COALESCE(TC.TARIFA,T.TARIFA) Tarifa"
                    Sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " AS L," & _ST.Core.Empresa.Docs.TablaAlbVCab & " AS C"
                    Sql &= " JOIN TB_TERCEROS T ON T.COD_TERCERO=C.COD_TERCERO"
                    Sql &= " LEFT JOIN TB_CENTROS TC ON TC.COD_TERCERO=C.COD_TERCERO AND TC.COD_CENTRO=C.COD_CENTRO AND TC.COD_TIPO=C.TIPO_TERCERO"
                    ' Lines are linked to their header through COD_PEDIDO in this WHERE, because
                    ' the FROM uses a comma join. Filtro can refer to the aliases L, C, T and TC.
                    Sql &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO "
                    Sql &= " AND L.COD_ARTICULO NOT LIKE 'TAS%' "
                    If Not Filtro = "" Then Sql &= " AND " & Filtro
                    Sql &= " ORDER BY L.COD_ARTICULO,C.COD_TERCERO"
                    ' This query only detects an empty result; LV_Rellenar runs the same SQL again
                    ' to fill the grid.
                    Dim T As DataTable = _Sesion.Db.DataTable(Sql)
                    If T Is Nothing OrElse T.Rows.Count = 0 Then MsgBox("No hay registros") : Return True

                    Dim Formulario As New SW.FGrDatos
                    ' PC makes the grid total column 7 (KG), formatted as weight, and column 15
                    ' (IMPORTE).
                    Dim PC(1) As SW.Form.Control.LV.PropiedadesColumnas
                    PC(0).Columna = 7 : PC(0).Sumar = True : PC(0).Formato = _ST.Core.FormatoPeso
                    PC(1).Columna = 15 : PC(1).Sumar = True
                    _Sesion.Db.LV_Rellenar(Formulario.LV, Sql, , PC)
                    Dim R, NumReg As Integer
                    Dim HacerPB As Boolean = False
                    If PB IsNot Nothing Then
                        HacerPB = True
                        PB.Maximum = Formulario.LV.Items.Count
                        PB.Visible = True
                    End If
                    ' These hold the previous row's client, center and type so the tariff lookup
                    ' runs only when they change. OldNumero actually holds the type. The ORDER BY
                    ' groups lines by article, then client.
                    Dim OldCliente, OldCentro, OldNumero, Tarifa As String

                    OldCliente = "" : OldCentro = "" : OldNumero = "" : Tarifa = ""
                    R = 0
                    For Each itm As ListViewItem In Formulario.LV.Items
                        R += 1
                        If HacerPB Then PB.Value = R

                        ' TIPO_PRECIO chooses the base of the amount: 1 uses units and 0 uses
                        ' kilos.
                        Dim TT As Integer = itm.SubItems(5).Text.A_Integer()
                        Dim PV, PR As Double

                        Dim Articulo As String = itm.SubItems(8).Text
                        If Not Articulo = "" Then
                            Dim Tipo As String = itm.SubItems(1).Text
                            Dim Cliente As String = itm.SubItems(2).Text
                            Dim Centro As String = itm.SubItems(3).Text

                            ' Tariff choice: a TarifaRef from the dialog overrides everything.
                            ' Otherwise the row's own Tarifa column is used. Failing that,
                            ' DimeDatosTerceroC is called only when client, center or type differ
                            ' from the previous row; otherwise the previous Tarifa is reused.
                            If TarifaRef = "" Then
                                If itm.SubItems(18).Text <> "" Then
                                    Tarifa = itm.SubItems(18).Text
                                Else
                                    If Cliente <> OldCliente Or Tipo <> OldNumero Or Centro <> OldCentro Then
                                        Tarifa = ""
                                        Dim D() As Object = _ST.Core.Empresa.Centros.DimeDatosTerceroC(Tipo, Cliente, Centro, "", "", "TARIFA")
                                        If D IsNot Nothing Then Tarifa = D(0).ToString
                                    End If
                                End If
                            Else
                                Tarifa = TarifaRef
                            End If

                            Dim UD, PEso As Double : UD = itm.SubItems(6).Text.A_Double() : PEso = itm.SubItems(7).Text.A_Double()
                            PV = itm.SubItems(10).Text.A_Double
                            Dim Div As String = itm.SubItems(11).Text
                            Dim UPrecio As String = itm.SubItems(12).Text
                            ' The sale price is converted into the company currency so it compares
                            ' like for like with PR, which DimePrecio is asked for in that same
                            ' currency.
                            If Div <> _ST.Core.Empresa.Moneda Then PV = _ST.Core.Sistema.Monedas.DimeCambio(Div, _ST.Core.Empresa.Moneda, PV)

                            Dim FechaPedido, FechaEntrega As String
                            FechaPedido = itm.SubItems(16).Text
                            FechaEntrega = itm.SubItems(17).Text

                            ' The date used to price the tariff comes from DimeFechaCalculo, given
                            ' the delivery and order dates.
                            Dim FechaPrecio As String = _ST.Core.Empresa.Tarifas.DimeFechaCalculo(False, FechaEntrega, FechaPedido)

                            PR = _ST.Core.Empresa.Tarifas.DimePrecio(False, Tarifa, Articulo, UD, PEso, _ST.Core.Empresa.Moneda, FechaPrecio, False, UPrecio)

                            Dim AE As Boolean = False
                            ' With SoloLosClaramenteErroneos, a line is flagged only when the
                            ' tariff price is nonzero and the sale price is at least double or at
                            ' most half of it. For PR 2.00, PV 4.00 and PV 1.00 are flagged, while
                            ' 1.50 and 3.00 are not. Without this option any inequality flags the
                            ' line, including lines whose tariff gives 0.
                            If SoloLosClaramenteErroneos Then
                                If Not PR = 0 Then
                                    If PV >= 2 * PR Or PV <= PR / 2 Then AE = True
                                End If
                            Else
                                If Not PV = PR Then AE = True
                            End If

                            If AE Then
                                itm.SubItems(13).Text = Format(PR, Gl_FormatoPrecioEur)
                                ' Dif is positive when the line sold below the tariff. Example: PR
                                ' 2.00, PV 1.50, TIPO_PRECIO 0 and KG 10 give Dif 0.50 and IMPORTE
                                ' 5.00. Any TIPO_PRECIO other than 0 or 1 leaves IMPORTE at the
                                ' query's 0.
                                Dim Dif As Double = PR - PV
                                itm.SubItems(14).Text = Format(Dif, Gl_FormatoPrecioEur)
                                Select Case TT
                                    Case 1 : itm.SubItems(15).Text = Format(Dif * UD, _ST.Core.Empresa.FormatoMoneda)
                                    Case 0 : itm.SubItems(15).Text = Format(Dif * PEso, _ST.Core.Empresa.FormatoMoneda)
                                End Select
                            Else
                                ' An unflagged line is either removed or kept with the zeros from
                                ' the query in columns 13 to 15.
                                If BorrarCorrectas Then Formulario.LV.Items.Remove(itm)
                            End If

                            OldCentro = Centro : OldCliente = Cliente : OldNumero = Tipo
                        End If
                    Next

                    ' The last grid row is treated as the totals row. Its KG and IMPORTE are
                    ' recomputed from all rows before it, so they reflect the new amounts and any
                    ' removed lines.
                    Dim S1, S2 As Double
                    Dim Ii As Integer
                    S1 = 0 : S2 = 0
                    For Ii = 0 To Formulario.LV.Items.Count - 2
                        S1 += Formulario.LV.Items(Ii).SubItems(7).Text.A_Double()
                        S2 += Formulario.LV.Items(Ii).SubItems(15).Text.A_Double()
                    Next Ii
                    Formulario.LV.Items(Formulario.LV.Items.Count - 1).SubItems(7).Text = Format(S1, _ST.Core.FormatoPeso)
                    Formulario.LV.Items(Formulario.LV.Items.Count - 1).SubItems(15).Text = Format(S2, _ST.Core.Empresa.FormatoMoneda)

                    If HacerPB Then PB.Visible = False

                    ' The caller sets the wait cursor, so it is reset here before the modal grid
                    ' takes over.
                    Cursor.Current = Cursors.Default
                    Formulario.ShowDialog()
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Returns False when the dialog is cancelled, when no agent is found, or after a
            ''' reported exception. In per-agent mode it returns True whatever each run returns;
            ''' otherwise it passes on the detail routine's result.
            ''' </summary>
            Public Shared Function DiferenciaPreciosConTarifas(ByVal Filtro As String, Optional ByVal sDiv As String = "_EUR", Optional ByRef Ejercicio As String = "", Optional ByRef Info As String = "", Optional ByRef PB As ToolStripProgressBar = Nothing) As Boolean
                Try
                    Dim Formulario As New FAlbVDifPrecios
                    If Formulario.ShowDialog() = DialogResult.OK Then
                        Dim SoloErrores, BorrarCorrectas As Boolean
                        SoloErrores = Formulario.ChSolamenteErrores.Checked
                        BorrarCorrectas = Formulario.ChBorrarCorrectas.Checked

                        Dim TarifaRef As String = Formulario.TTarifa.Text

                        Cursor.Current = Cursors.WaitCursor
                        If _ST.FrmMain IsNot Nothing Then _ST.FrmMain.Refresh()

                        Dim PorAgente As Boolean = Formulario.ChUnListadoPorAgente.Checked
                        If PorAgente Then
                            Dim Sql As String
                            ' This query names only the header alias C, so in per-agent mode
                            ' Filtro may refer to C columns only.
                            Sql = "SELECT DISTINCT AGENTE FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C"
                            Sql &= " WHERE AGENTE IS NOT NULL"
                            If Filtro <> "" Then Sql &= " AND " & Filtro
                            Dim dtAgentes As DataTable = _Sesion.Db.DataTable(Sql)
                            If dtAgentes Is Nothing OrElse dtAgentes.Rows.Count = 0 Then MsgBox("No hay agentes") : Return False

                            ' Each agent gets its own detail run and its own modal grid, one after
                            ' another, with the same progress bar reused.
                            For Each dr As DataRow In dtAgentes.Rows
                                Dim Agente As String = dr(0).ToString
                                Dim NuevoFiltro As String = Filtro
                                If NuevoFiltro <> "" Then NuevoFiltro &= " AND "
                                NuevoFiltro &= "C.AGENTE=" & _Sesion.Db.SQL.PonComillas(Agente)
                                DiferenciaPreciosConTarifasDetalle(TarifaRef, BorrarCorrectas, SoloErrores, NuevoFiltro, sDiv, Ejercicio, Info, PB)
                            Next
                            Return True
                        Else
                            Return DiferenciaPreciosConTarifasDetalle(TarifaRef, BorrarCorrectas, SoloErrores, Filtro, sDiv, Ejercicio, Info, PB)
                        End If
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex)
                Finally
                    ' Restores the cursor on every exit, including cancel, early returns and
                    ' errors.
                    Cursor.Current = Cursors.Default
                End Try
            End Function
            ''' <summary>
            ''' Info and Ejercicio are ByRef. They come back holding whatever the user left in the
            ''' form, so the caller can reuse them on the next call. Returns the chosen listing's
            ''' result, and False on cancel, on tab 2, or after an exception.
            ''' </summary>
            Public Shared Function PorArticulos(ByVal Filtro As String, Optional ByVal sDiv As String = "_EUR", Optional ByRef Ejercicio As String = "", Optional ByRef Info As String = "") As Boolean
                Try
                    ' InStr is 1-based, so position + 5 is the 0-based index just after the
                    ' 6-character marker. For "A=1~EJERCICIO~E1~INFO~abc~", the marker is found at
                    ' 17, Substring(22) gives "abc~", and after the trailing "~" is stripped,
                    ' "abc" is appended to Info. Filtro is cut to its first 16 characters,
                    ' "A=1~EJERCICIO~E1".
                    Dim DesdePalabraInfo As Integer = InStr(Filtro, "~INFO~")
                    If DesdePalabraInfo > 0 Then
                        Dim partefiltro As String = Filtro.Substring(DesdePalabraInfo + 5)
                        If Not partefiltro = "" Then
                            If partefiltro.Substring(partefiltro.Length - 1) = "~" Then partefiltro = partefiltro.Substring(0, partefiltro.Length - 1)
                        End If
                        Info = Info & partefiltro
                        Filtro = Filtro.Substring(0, DesdePalabraInfo - 1)
                    End If
                    ' The INFO part is cut off first and takes everything after its marker, so
                    ' ~EJERCICIO~ must come before ~INFO~, or its value ends up inside Info.
                    ' Continuing the example, the marker is found at 4, Substring(14) gives "E1",
                    ' which replaces Ejercicio, and Filtro becomes "A=1".
                    Dim DesdePalabraEjercicio As Integer = InStr(Filtro, "~EJERCICIO~")
                    If DesdePalabraEjercicio > 0 Then
                        Dim partefiltro As String = Filtro.Substring(DesdePalabraEjercicio + 10)
                        If Not partefiltro = "" Then
                            If partefiltro.Substring(partefiltro.Length - 1) = "~" Then partefiltro = partefiltro.Substring(0, partefiltro.Length - 1)
                        End If
                        Ejercicio = partefiltro
                        Filtro = Filtro.Substring(0, DesdePalabraEjercicio - 1)
                    End If

                    Dim Formulario As New FAlbVListaPorArticulos
                    Formulario.z_Condicion = Filtro
                    Formulario.TInfo.Text = Info
                    Formulario.TEjercicio.Text = Ejercicio
                    If Formulario.ShowDialog = DialogResult.OK Then
                        Info = Formulario.TInfo.Text
                        Ejercicio = Formulario.TEjercicio.Text
                        ' Only a first letter of F or C adds a condition on L.ESTADO; any other
                        ' choice leaves the line state unfiltered.
                        Dim c As String = Formulario.CoEstado.Text.Substring(0, 1)
                        If Not (c = "F" Or c = "C") Then
                        Else
                            If Filtro <> "" Then Filtro &= " AND "
                            Filtro &= "L.ESTADO=" & _Sesion.Db.SQL.PonComillas(c)
                        End If

                        ' DimeFiltro turns the chosen article filter into an SQL fragment; an
                        ' empty result adds nothing.
                        Dim F As String = Utilidades.Filtros.DimeFiltro(Formulario.CoFiltroArticulos.Text)
                        If Not F = "" Then
                            If Filtro <> "" Then Filtro &= " AND "
                            Filtro &= F
                        End If
                        ' The selected tab picks the listing. Tabs 0 and 1 return that listing's
                        ' result. Tab 2 runs InformePorArticulos without returning its result, so
                        ' this path yields the default False.
                        Select Case Formulario.TabControl1.SelectedIndex
                            Case 0
                                If Formulario.RaUnArticulo.Checked Then
                                    Return ListaVentasUnArticulo(Formulario.TArticulo.Text, Filtro, sDiv, Formulario.ChEstado.Checked, Ejercicio, Info)
                                Else
                                    Return ListaPorArticulos(Formulario, Filtro, sDiv, Ejercicio, Info)
                                End If
                            Case 1
                                If Formulario.RaFamilias.Checked Then
                                    Return ListadoPorFamilias(Formulario, Filtro, sDiv, Ejercicio, Info)
                                Else
                                    Return ListaVentasUnaFamilia(Formulario, Filtro, sDiv, Ejercicio, Info)
                                End If
                            Case 2
                                Doc.AlbV.InformePorArticulos(Filtro, Nothing, True, Ejercicio, Info)
                        End Select
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
        End Class
    End Class
End Class
End Namespace
