' Lists closed delivery notes from an SGI plant database in a DevExpress grid and imports the
' selected ones into STR sales or purchase documents. Notes are filtered by plant, order type,
' state, third party and date. Every filter control funnels into Rellenar, which rebuilds one SQL
' query and reloads the shared grid manager bound to the plant held in _planta. Importing passes
' each selected row through ImportarAlbaran. It reads the header with DimeCabecera, then either
' updates the original STR order or creates a new document, copies the lines and the packs, closes
' the STR document, and marks the SGI row with state 6. The other buttons show SGI lines or packs,
' compare imported notes with STR, or open them for editing, and they depend on CondicionEstado
' returning one exact state string.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports SL
Imports StrTrazabilidad.StrT.Datos
Imports StrTrazabilidad.StrT.Doc
Imports CalriRia.CoreConstantes
Imports SW
Namespace StrTrazabilidad
Public Class XF_ImportarDeSgi
    ''' <summary>
    ''' Grid manager bound to the current plant's database. Rellenar creates it lazily, and
    ''' CoSgi_SelectedIndexChanged discards it so the next refresh binds it to the new plant.
    ''' </summary>
    Dim _StrGrid As DorraLor.XtraGridManager
    ''' <summary>
    ''' Set on the first activation. Until then Rellenar returns at once, so CheckedChanged and
    ''' combo events raised while the form loads run no queries.
    ''' </summary>
    Private _formCargado As Boolean
    ''' <summary>
    ''' Plant chosen in CoSgi. Every SGI query and update in this form goes through
    ''' ModGlobal._ST.Core.SGI.DB_Planta of this value.
    ''' </summary>
    Private _planta As CalriRia.__Core.__SGI.Plantas

    ''' <summary>
    ''' With the all-states box checked, the individual state boxes are hidden because
    ''' CondicionEstado ignores them and adds no state filter; unchecking it shows them again. The
    ''' grid refresh for this box comes from ChBloqueados_CheckedChanged, which also handles it.
    ''' </summary>
    Private Sub ChEstadoTodos_CheckedChanged(sender As Object, e As EventArgs) Handles ChEstadoTodos.CheckedChanged
        Try
            Dim visible As Boolean

            visible = Not ChEstadoTodos.Checked

            ChAbierto.Visible = visible
            ChPteCasacion.Visible = visible
            ChCasado.Visible = visible
            ChBorrado.Visible = visible
            ChEnCasacion.Visible = visible
            ChCasadoTemporal.Visible = visible
            ChFinalizado.Visible = visible
            ChEnlazando.Visible = visible
            ChEnStr.Visible = visible
            ChBloqueados.Visible = visible
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Activated fires on every focus change, so the flag makes the first grid fill happen once.
    ''' That fill comes after Load has filled the combos and restored the position; later refreshes
    ''' come from F5, BLista or the filter events.
    ''' </summary>
    Private Sub XF_ImportarDeSgi_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Try
            If Not _formCargado Then
                _formCargado = True
                Me.Rellenar()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the grid's list and stores the window position that Load restores with
    ''' Posicion.Recuperar. A failure here is shown but does not cancel the close.
    ''' </summary>
    Private Sub XF_ImportarDeSgi_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If _StrGrid IsNot Nothing Then
                _StrGrid.VaciarLista()
            End If
            SW.Form.Posicion.Guardar(Me)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub XF_ImportarDeSgi_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                ' F5 reloads the grid with the current filters, the same as the BLista button.
                Case Keys.F5
                    Rellenar()
            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub XF_ImportarDeSgi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Attaches the date helpers to both date editors. Rellenar only adds a date condition
            ' when at least one of them has text.
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TFechaDesde)
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesFecha(TFechaHasta)
            ' The items map by index to _planta in CoSgi_SelectedIndexChanged (0, 1, 2), so their
            ' order must match that Select Case.
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoSgi, {"BUÑOL", "CHESTE", "TARANCON"}, False, "BUÑOL")
            ' Each item is a semicolon-separated list of order types that Rellenar passes to
            ' DimeFiltroSucesivo on PED.ML_ORDER_TYPE. ChMaquilas_CheckedChanged switches between
            ' index 0 and index 1, so the order of the two items matters.
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoTipo, {
                                                           "VECM;CECM",
                                                           "VEDI;VEDIR;VSGI"},
                                                                    True, "VECM;CECM")
            SW.Form.Posicion.Recuperar(Me)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the state filter on ALB.CO_SENT_HOST from the checked boxes. It returns an empty
    ''' string for all states (no filter), the never-true '0&gt;1' when nothing is checked or on
    ''' error, and otherwise a parenthesised OR list. The import, compare and edit buttons compare
    ''' the exact text, so changing spacing or term order breaks them.
    ''' </summary>
    Private Function CondicionEstado() As String
        Try
            If ChEstadoTodos.Checked Then
                Return ""
            End If
            ' Every term is appended with a leading ' OR ' and the first one is stripped at the
            ' end. Example: ChAbierto and ChFinalizado give '( OR ALB.CO_SENT_HOST=-1 OR
            ' ALB.CO_SENT_HOST=0)', which becomes '(ALB.CO_SENT_HOST=-1 OR ALB.CO_SENT_HOST=0)'.
            Dim condicion As String = "("
            If ChAbierto.Checked Then condicion += " OR ALB.CO_SENT_HOST=-1"
            If ChPteCasacion.Checked Then condicion += " OR ALB.CO_SENT_HOST=-2"
            If ChBorrado.Checked Then condicion += " OR ALB.CO_SENT_HOST=-4"
            If ChCasado.Checked Then condicion += " OR ALB.CO_SENT_HOST=-5"
            If ChEnCasacion.Checked Then condicion += " OR ALB.CO_SENT_HOST=-6"
            If ChCasadoTemporal.Checked Then condicion += " OR ALB.CO_SENT_HOST=-7"
            If ChFinalizado.Checked Then condicion += " OR ALB.CO_SENT_HOST=0"
            ' This box adds two values, so whenever it is checked the string cannot equal the
            ' single-state strings the buttons expect.
            If ChEnlazando.Checked Then condicion += " OR ALB.CO_SENT_HOST=1 OR ALB.CO_SENT_HOST=2"
            If ChEnStr.Checked Then condicion += " OR ALB.CO_SENT_HOST=6"
            If ChEnRoss.Checked Then condicion += " OR ALB.CO_SENT_HOST=3"
            condicion += ")"
            ' With no box checked the text is '()', which is not valid SQL; '0>1' keeps the query
            ' valid and returns no rows.
            If condicion = "()" Then
                Return "0>1"
            Else
                condicion = condicion.Replace("( OR ", "(")
                Return condicion
            End If
        Catch ex As Exception
            Return "0>1"
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the grid query from every filter control and reloads the grid. It returns True on
    ''' success, and also when skipped before the first activation. After showing an exception it
    ''' returns the default False.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            If Not _formCargado Then Return True
            ' Created here rather than in Load because the plant database comes from _planta.
            ' CoSgi_SelectedIndexChanged sets this back to Nothing when the plant changes.
            If _StrGrid Is Nothing Then
                _StrGrid = New DorraLor.XtraGridManager(GridControl1, ModGlobal._ST.Core.SGI.DB_Planta(_planta), "SGI")
            End If
            Dim sql As String
            ' ALB.* must stay in the result because ImportarAlbaran, DimeCabecera and the row
            ' buttons read CO_ID, CO_TYPE, CO_STEP and the other header columns straight from the
            ' grid's DataRows.
            sql = "SELECT S.CE_DESC,PED.ML_ORDER_TYPE,ALB.* FROM CNF_ORDERS ALB"
            sql += " JOIN ORDERS PED ON PED.OR_ID=ALB.CO_ID AND PED.OR_TYPE=ALB.CO_TYPE"
            sql += " LEFT JOIN CNF_STATUS S ON S.CE_ID=ALB.CO_SENT_HOST"
            ' CO_STEP>0 leaves out step zero, which ImportarAlbaran would reject anyway. The
            ' order-type fragment from DimeFiltroSucesivo is appended exactly as returned.
            sql += " WHERE CO_STEP>0 " & ModGlobal._ST.Core.SGI.DB_Planta(_planta).SQL.DimeFiltroSucesivo("PED", "ML_ORDER_TYPE", CoTipo.Text, False)
            Dim condEstado As String
            condEstado = CondicionEstado()
            If condEstado <> "" Then
                sql += " AND " & condEstado
            End If

            ' Maquila mode forces CO_TYPE 'C' and ignores the purchase/sale boxes and third-party
            ' fields. Otherwise the boxes map crosswise: ChTipoC selects 'P' and ChTipoV selects
            ' 'C'. With both checked no type filter is added; with neither, a message is shown and
            ' '0>1' empties the grid.
            If ChMaquilas.Checked Then
                sql += " AND ALB.CO_TYPE='C'"
            Else
                If ChTipoC.Checked And ChTipoV.Checked Then
                ElseIf ChTipoC.Checked Then
                    sql += " AND ALB.CO_TYPE='P'"
                ElseIf ChTipoV.Checked Then
                    sql += " AND ALB.CO_TYPE='C'"
                Else
                    MsgBox("Seleccione el tipo: compras/ventas")
                    sql += " AND 0>1"
                End If
                ' The supplier filter applies only when purchases are selected and the customer
                ' filter only when sales are, each on its own id column.
                If ChTipoC.Checked And TProveedor.Text <> "" Then
                    sql += ModGlobal._ST.Core.SGI.DB_Planta(_planta).SQL.DimeFiltroSucesivo("ALB", "CO_PR_ID", TProveedor.Text)
                End If
                If ChTipoV.Checked And TCliente.Text <> "" Then
                    sql += ModGlobal._ST.Core.SGI.DB_Planta(_planta).SQL.DimeFiltroSucesivo("ALB", "CO_CL_ID", TCliente.Text)
                End If
            End If

            If TFechaDesde.Text <> "" Or TFechaHasta.Text <> "" Then
                ' The group caption doubles as the date mode toggled by GrFecha_DoubleClick.
                ' 'FECHA DE CIERRE' filters CO_ORG_DATE, the date DimeCabecera imports as the
                ' closing date; any other caption filters CO_ACT_DATE.
                Select Case GrFecha.Text
                    Case "FECHA DE CIERRE"
                        sql += ModGlobal._ST.Core.SGI.DB_Planta(_planta).SQL.CondicionFechas("ALB.CO_ORG_DATE", TFechaDesde.Text, TFechaHasta.Text, True)
                    Case Else
                        sql += ModGlobal._ST.Core.SGI.DB_Planta(_planta).SQL.CondicionFechas("ALB.CO_ACT_DATE", TFechaDesde.Text, TFechaHasta.Text, True)
                End Select
            End If

            ' RellenaLista runs the query on the plant database the manager was created with, so a
            ' plant change needs the new manager built above.
            _StrGrid.RellenaLista(sql)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BLista_Click(sender As Object, e As EventArgs) Handles BLista.Click
        Rellenar()
    End Sub

    ''' <summary>
    ''' Imports the selected rows one by one and reports successes and failures in separate
    ''' messages. It then refreshes, so rows now marked as state 6 drop out of the finished-state
    ''' list.
    ''' </summary>
    Private Sub BImportarAlbaranes_Click(sender As Object, e As EventArgs) Handles BImportarAlbaranes.Click
        Try
            Dim condEstado As String = CondicionEstado()
            ' The state filter must be exactly one state: 0 normally, or 3 in maquila mode, the
            ' state ChMaquilas_CheckedChanged selects. Any extra state box changes the string and
            ' blocks the import.
            If (Not ChMaquilas.Checked And condEstado = "(ALB.CO_SENT_HOST=0)") Or
                (ChMaquilas.Checked And condEstado = "(ALB.CO_SENT_HOST=3)") Then
                Dim TablaSeleccion As DataTable
                ' Seleccion returns Nothing when nothing is selected. The returned rows carry the
                ' ALB.* columns of the grid query.
                TablaSeleccion = _StrGrid.Seleccion()
                If TablaSeleccion Is Nothing Then
                    MsgBox("Seleccione los albaranes..")
                Else
                    Dim cor As Integer
                    Dim cerror As Integer

                    ' A failing row does not stop the loop. ImportarAlbaran shows its own message,
                    ' catches its own exceptions and returns False.
                    For Each dr As DataRow In TablaSeleccion.Rows
                        If ImportarAlbaran(dr) Then
                            cor += 1
                        Else
                            cerror += 1
                        End If
                    Next
                    ' Both counters start at 0 by default. For example, 5 selected rows with 1
                    ' failure show '4 albaranes importados correctamente' and then '1 ALBARANES
                    ' FALLARON'.
                    MsgBox(cor & " albaranes importados correctamente")
                    If cerror <> 0 Then MsgBox(cerror & " ALBARANES FALLARON")
                    Me.Rellenar()
                End If
            Else
                MsgBox("Seleccione sólo los finalizados")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Imports one SGI delivery note by CO_TYPE: 'C' goes to STR sales documents and 'P' to STR
    ''' purchase documents, and any other type only shows a message. Paths that end in a message
    ''' without an explicit Return, and any caught exception, leave the default False.
    ''' </summary>
    Private Function ImportarAlbaran(ByVal DR As DataRow) As Boolean
        Try

            Dim codPedidoSGI As Integer
            codPedidoSGI = _Sesion.Db.A_Integer(DR("CO_ID"))
            Dim coType As String = DR("CO_TYPE").ToString


            Select Case coType
                Case "C"

                    Dim tercero As String = ""
                    Dim centro As String = ""
                    Dim numAlbSGI As Integer
                    Dim numAlbProve As String = ""

                    Dim fechaCierre As Date
                    Dim pedidoOrigenDev As Integer
                    Dim AlbaranOrigenDev As Integer
                    Dim tipoAlbaran As Integer
                    Dim subTipoAlbaran As Integer
                    Dim picking As Integer
                    Dim usuarioGenAlbaran As Integer
                    Dim sede As Integer
                    Dim accesoId As Integer
                    Dim IdContainer As String = ""
                    Dim IdPrecinto As String = ""
                    Dim obs As String = ""


                    ' DimeCabecera fills all the ByRef header values and fails when the SGI
                    ' customer has no STR third party. This applies even in maquila mode, where
                    ' tercero is replaced right afterwards.
                    If DimeCabecera(DR, False, tercero, centro, numAlbSGI, numAlbProve, fechaCierre, tipoAlbaran, subTipoAlbaran, obs, pedidoOrigenDev, AlbaranOrigenDev, sede, picking, usuarioGenAlbaran, accesoId, IdContainer, IdPrecinto) Then

                        ' Key of the step 1 original order; for example, SGI order 1234 gives
                        ' '000010000001234'. It is required for every sales import, including
                        ' later steps and maquilas, because the line import reads prices and
                        ' descriptions from its lines.
                        Dim codPedidoStr As String = AlbVDimeCodPedidoStr(codPedidoSGI, 1)
                        If codPedidoStr = "" Then
                            MsgBox("No se ha encontrado el pedido original (STEP=1, Pedido=" & codPedidoSGI & ") en STR" & vbNewLine &
                                   "COD_PEDIDO LIKE '%01" & Format(codPedidoSGI, "0000000000") & "'")
                            ' The LIKE pattern is copied to the clipboard so the user can search
                            ' STR for the original order by its last twelve characters.
                            SW.Sistema.CopiarTexto("%01" & Format(codPedidoSGI, "0000000000"))
                            Return False
                        End If

                        Dim tipoTercero As String = ""

                        ' In maquila mode the customer, its type and its centre come from the
                        ' MaquilaSgi* configuration parameters instead of the STR order. Only the
                        ' customer parameter is mandatory.
                        If ChMaquilas.Checked Then
                            tercero = ModGlobal._ST.Core.ParametroConfiguracion("MaquilaSgiCliente1")
                            If tercero = "" Then
                                MsgBox("Cliente no definido en el parámetro: MaquilaSgiCliente1")
                                Return False
                            End If
                            tipoTercero = ModGlobal._ST.Core.ParametroConfiguracion("MaquilaSgiTipoCli1")
                            centro = ModGlobal._ST.Core.ParametroConfiguracion("MaquilaSgiCentroCli1")
                        Else
                            ' DimeTercero returns the customer of the original STR order and fills
                            ' tipoTercero and centro by reference.
                            tercero = ModGlobal._ST.Core.Empresa.Docs.AlbV.DimeTercero(codPedidoStr, tipoTercero, centro)
                        End If

                        Dim codStep As Integer
                        codStep = _Sesion.Db.A_Integer(DR("CO_STEP"))
                        ' Step 1 outside maquila updates the original STR order in place. Later
                        ' steps, and every maquila, create a new sales document through
                        ' AlbVGrabarNuevo.
                        If codStep = 0 Then
                            MsgBox("El CO_STEP es cero. Lo ignoro")
                            Return False
                        ElseIf codStep = 1 And ChMaquilas.Checked = False Then


                            ' A cancelled or closed original order cannot take the real
                            ' quantities. The sales row then fails, instead of creating a new
                            ' document as the purchase branch does.
                            If StrT.Doc.AlbV.EstaAnulado(codPedidoStr) Then
                                MsgBox("EL PEDIDO " & codPedidoStr & " ESTA ANULADO EN STR")
                                Return False
                            ElseIf ModGlobal._ST.Core.Empresa.Docs.AlbV.EstaCerrado(codPedidoStr) Then
                                MsgBox("EL PEDIDO " & codPedidoStr & " ESTA CERRADO EN STR")
                                Return False
                            End If

                            ' Container and seal ids from the SGI header are stored before the
                            ' lines, so they stay on the order even if a later step fails.
                            StrT.Doc.AlbV.Actualizar(codPedidoStr, {"ID_CONTENEDOR", "ID_PRECINTO"}, {IdContainer, IdPrecinto})

                            'Actualizando el pedido original de STR con las cantidades reales del albarán
                            If AlbVGrabarLineas(codPedidoSGI, codStep, codPedidoStr, codPedidoStr, Nothing, "", "", "") Then
                                If codPedidoStr <> "" Then
                                    ' The observations assembled by DimeCabecera from CO_DATA_1 to
                                    ' CO_DATA_5 replace the STR header text before closing.
                                    Dim sql As String = "UPDATE " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab & " SET OBSERVACIONES=" & _Sesion.Db.SQL.PonComillas(obs) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoStr)
                                    _Sesion.Db.EjecutarSql(sql)
                                    ' AlbVCerrar closes the STR document and then marks the SGI
                                    ' row with state 6; its result becomes the import result.
                                    Return AlbVCerrar(codPedidoSGI, codStep, codPedidoStr, fechaCierre, sede, numAlbSGI)
                                Else
                                    MsgBox("No existe el pedido:" & codPedidoSGI)
                                    Return False
                                End If

                            Else
                                ' No Return follows, so this path ends with the default False.
                                MsgBox("Ha habido errores importando las líneas del albarán.")
                            End If
                        Else
                            Return AlbVGrabarNuevo(DR, tercero, centro, tipoTercero)
                        End If

                    Else
                        MsgBox("Error obteniendo cabecera")
                        Return False
                    End If
                ' In the purchase branch, codPedidoStr is resolved through the origin order and
                ' may be the origin itself or a document cloned from it.
                Case "P"



                    Dim tercero As String = ""
                    Dim centro As String = ""
                    Dim numAlbSGI As Integer
                    Dim numAlbProve As String = ""

                    Dim fechaCierre As Date
                    Dim pedidoOrigenDev As Integer
                    Dim AlbaranOrigenDev As Integer
                    Dim tipoAlbaran As Integer
                    Dim subTipoAlbaran As Integer
                    Dim picking As Integer
                    Dim usuarioGenAlbaran As Integer
                    Dim sede As Integer
                    Dim accesoId As Integer
                    Dim obs As String = ""


                    If DimeCabecera(DR, True, tercero, centro, numAlbSGI, numAlbProve, fechaCierre, tipoAlbaran, subTipoAlbaran, obs, pedidoOrigenDev, AlbaranOrigenDev, sede, picking, usuarioGenAlbaran, accesoId) Then

                        Dim codStep As Integer
                        codStep = _Sesion.Db.A_Integer(DR("CO_STEP"))
                        Dim codPedidoStr As String = AlbCDimeCodPedidoStr(codPedidoSGI, 1)
                        Dim generarNuevo As Boolean = False

                        If codStep = 0 Then
                            MsgBox("El CO_STEP es cero. Lo ignoro")
                            Return False
                        ElseIf codStep = 1 Or ModGlobal._ST.Core.Empresa.Docs.AlbC.Existe(codPedidoStr) Then
                            ' Actualizando pedido de compra original
                            If Not ModGlobal._ST.Core.Empresa.Docs.AlbC.Existe(codPedidoStr) Then
                                MsgBox("No existe el pedido " & codPedidoStr)
                                Return False
                            End If
                            If StrT.Doc.AlbC.EstaAnulado(codPedidoStr) Then
                                MsgBox("EL PEDIDO ORIGEN: " & codPedidoStr & " ESTA ANULADO EN STR. Se creará uno nuevo.")
                                generarNuevo = True
                            ElseIf ModGlobal._ST.Core.Empresa.Docs.AlbC.EstaCerrado(codPedidoStr, , True) Then
                                MsgBox("EL PEDIDO ORIGEN: " & codPedidoStr & " ESTA CERRADO EN STR. Se creará uno nuevo.")
                                generarNuevo = True
                            Else
                                ' Origin and target are the same document here. AlbCGrabarLineas
                                ' matches STR NUM_LINEA to SGI CL_ID and checks that the article
                                ' codes agree.
                                If AlbCGrabarLineas(codPedidoSGI, codStep, codPedidoStr, codPedidoStr) Then
                                    If codPedidoStr <> "" Then
                                        Dim sql As String = "UPDATE TB_ALBC_CAB SET OBSERVACIONES=" & _Sesion.Db.SQL.PonComillas(obs) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoStr)
                                        _Sesion.Db.EjecutarSql(sql)
                                        ' A missing supplier note number is only a warning;
                                        ' closing goes ahead with an empty value.
                                        If numAlbProve = "" Then MsgBox("Nº de albarán de proveedor no definido")
                                        Return AlbCCerrar(codPedidoSGI, codStep, codPedidoStr, fechaCierre, sede, numAlbSGI, numAlbProve)
                                    Else
                                        MsgBox("No existe el pedido:" & codPedidoSGI)
                                        Return False
                                    End If
                                Else
                                    MsgBox("Error importando líneas de SGI")
                                End If
                            End If
                        Else
                            generarNuevo = True
                        End If
                        ' The new-document path uses the found document as template, or the origin
                        ' order when none was found.
                        If generarNuevo Then
                            If codPedidoStr = "" Then
                                codPedidoStr = AlbCDimeCodPedidoStrOrigen(codPedidoSGI)
                            End If
                            Dim coStep As Long
                            ' coStep is the number passed to Clonar. For step 2 and an order
                            ' ending in '0001234' it is '2' & '0001234' = 20001234. Step 1 (a
                            ' clone of a cancelled or closed original) passes 0. A key shorter
                            ' than 7 characters counts as no origin, and the row fails.
                            If codPedidoStr <> "" AndAlso codPedidoStr.Length >= 7 Then
                                If codStep > 1 Then
                                    coStep = Format(codStep, "") & codPedidoStr.Substring(codPedidoStr.Length - 7)
                                Else
                                    coStep = 0
                                End If
                            Else
                                MsgBox("Pedido original no encontrado. Pedido:" & codPedidoSGI)
                                Return False
                            End If
                            ' The clone receives the template's delivery date.
                            Dim fechaEntrega As Date = _Sesion.Db.A_Fecha(StrT.Doc.AlbC.DimeValorCampo(codPedidoStr, "FECHA_ENTREGA"))
                            Dim codPedidoGrabado As String = StrT.Doc.AlbC.Clonar(codPedidoStr, fechaEntrega, , coStep)

                            If codPedidoGrabado <> "" Then
                                ' Quantities copied from the template are zeroed first, so lines
                                ' absent from SGI end empty. AlbCGrabarLineas then writes the real
                                ' values, and its result is not checked on this path.
                                Dim sql As String = "UPDATE TB_ALBC_LIN SET UDS=0,KGS=0 WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoGrabado)
                                _Sesion.Db.EjecutarSql(sql)
                                AlbCGrabarLineas(codPedidoSGI, codStep, codPedidoStr, codPedidoGrabado)
                                sql = "UPDATE TB_ALBC_CAB SET OBSERVACIONES=" & _Sesion.Db.SQL.PonComillas(obs) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoGrabado)
                                _Sesion.Db.EjecutarSql(sql)
                                If numAlbProve = "" Then MsgBox("Nº de albarán de proveedor no definido")
                                Return AlbCCerrar(codPedidoSGI, codStep, codPedidoGrabado, fechaCierre, sede, numAlbSGI, numAlbProve)
                            Else
                                ' Clonar returned an empty key; no Return follows, so the result
                                ' is the default False.
                                MsgBox("ERROR GRABANDO CABECERA " & coStep.ToString)
                            End If
                        End If
                    Else
                        MsgBox("Error obteniendo cabecera")
                        Return False
                    End If
                ' Only 'C' and 'P' are handled; any other type ends with the default False.
                Case Else
                    MsgBox("El pedido tiene el tipo incorrecto " & codPedidoSGI & ":" & coType)
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Creates a new STR sales document for a later step or a maquila, fills its lines from SGI and
    ''' closes it. The header is read again from the row, but cliente, centro and tipoTercero come
    ''' from the caller, so the maquila parameters win over the SGI customer. Returns True only when
    ''' the header, the lines and the close all succeed; every other path shows a message and
    ''' returns False.
    ''' </summary>
    Private Function AlbVGrabarNuevo(DR_cab As DataRow, cliente As String, centro As String, tipoTercero As String) As Boolean
        Dim tercero As String = ""
        Dim centroCompra As String = ""
        Dim numAlbSGI As Integer
        Dim numAlbProve As String = ""

        Dim fechaCierre As Date
        Dim pedidoOrigenDev As Integer
        Dim AlbaranOrigenDev As Integer
        Dim tipoAlbaran As Integer
        Dim subTipoAlbaran As Integer
        Dim picking As Integer
        Dim usuarioGenAlbaran As Integer
        Dim sede As Integer
        Dim accesoId As Integer
        Dim obs As String = ""

        Dim idContainer As String = ""
        Dim idPrecinto As String = ""

        If DimeCabecera(DR_cab, False, tercero, centroCompra, numAlbSGI, numAlbProve, fechaCierre, tipoAlbaran, subTipoAlbaran, obs, pedidoOrigenDev, AlbaranOrigenDev, sede, picking, usuarioGenAlbaran, accesoId, idContainer, idPrecinto) Then
            Dim codPedidoSGI As Integer
            codPedidoSGI = _Sesion.Db.A_Integer(DR_cab("CO_ID"))
            Dim coType As String = DR_cab("CO_TYPE").ToString
            Dim codStep As Integer
            codStep = _Sesion.Db.A_Integer(DR_cab("CO_STEP"))
            ' Dates, references and the sede code are copied from the step 1 original order. In
            ' maquila mode that order is not read and fixed values are used.
            Dim codPedidoStr As String = AlbVDimeCodPedidoStr(codPedidoSGI, 1)

            Dim Datos() As Object
            If Not ChMaquilas.Checked Then
                ' The indexes used below follow this field list: 1 FECHA_PEDIDO, 2 FECHA_ENTREGA,
                ' 3 EDI_ORDER, 4 REF_PED_CLIENTE, 5 OBSERVACIONES, 6 SIGES_CDDELEGA.
                Datos = StrT.Doc.AlbV.DimeValorCampos(codPedidoStr, "TIPO_TERCERO,FECHA_PEDIDO,FECHA_ENTREGA,EDI_ORDER,REF_PED_CLIENTE,OBSERVACIONES,SIGES_CDDELEGA")
            Else
                Datos = Nothing
            End If
            If Datos IsNot Nothing OrElse ChMaquilas.Checked Then
                Dim fechaAlbaran As Date
                Dim fechaEntrega As Date
                Dim referencia As String
                Dim sdg As String

                ' For a maquila, both dates are the SGI closing date, the reference is 'MAQUILA'
                ' and the sdg value is the fixed '3'.
                If ChMaquilas.Checked Then
                    fechaAlbaran = fechaCierre
                    fechaEntrega = fechaCierre
                    sdg = "3"
                    referencia = "MAQUILA"
                Else
                    fechaAlbaran = Datos(1)
                    fechaEntrega = Datos(2)

                    referencia = Datos(3).ToString
                    ' EDI_ORDER is preferred as the reference, falling back to REF_PED_CLIENTE.
                    ' SGI observations win, and the original order's text is used only when SGI
                    ' has none.
                    If referencia = "" Then referencia = Datos(4).ToString
                    If obs = "" Then obs = Datos(5).ToString
                    sdg = Datos(6).ToString
                End If
                ' Same key pattern as AlbVDimeCodPedidoStr, but with this row's step: step 2 of
                ' order 1234 gives '000020000001234'. ComprobarAlbaranEnStr and BEditarEnSTR look
                ' sales documents up with that pattern.
                Dim pedServicio As String = Format(codStep, "00000") & Format(codPedidoSGI, "0000000000")

                ' When ComprobarFecha rejects the delivery date, the SGI closing date is used
                ' instead.
                If Not ModGlobal._ST.Core.Empresa.Docs.ComprobarFecha(fechaEntrega, "Fecha de entrega", True) Then
                    fechaEntrega = fechaCierre
                End If

                ' Document type 'V' in euros. An empty return value is treated as a failed header.
                Dim codPedidoGrabado As String = ModGlobal._ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", cliente, centro, fechaAlbaran, fechaEntrega, tipoTercero, ModGlobal._ST.Core.MonedaEur,
                                                                         "", 0, False, obs, "", "", "", False, referencia, 0, pedServicio, False,
                                                                         "", "", "", "", "", "", "", "", "", "", False, "", "", "", "", "",
                                                                         "", "", False, sdg, False)

                If codPedidoGrabado <> "" Then
                    StrT.Doc.AlbV.Actualizar(codPedidoGrabado, {"ID_CONTENEDOR", "ID_PRECINTO"}, {idContainer, idPrecinto})

                    ' Prices and descriptions come from the matching lines of the original order,
                    ' and the lines are written to the new document.
                    If AlbVGrabarLineas(codPedidoSGI, codStep, codPedidoStr, codPedidoGrabado, fechaEntrega, cliente, centro, tipoTercero) Then
                        If AlbVCerrar(codPedidoSGI, codStep, codPedidoGrabado, fechaCierre, sede, numAlbSGI) Then
                            Return True
                        Else
                            MsgBox("Error cerrando albarán " & codPedidoGrabado)
                        End If
                    Else
                        MsgBox("Error al grabar las líneas:" & codPedidoGrabado)
                    End If
                Else
                    MsgBox("Error al grabar la nueva cabecera")
                End If
            Else
                MsgBox("No se ha encontrado el pedido origen en STR:" & codPedidoStr)
            End If
        Else
            MsgBox("Error obteniendo datos de cabecera")
        End If
    End Function

    ''' <summary>
    ''' Returns the positive price of one SGI purchase line. It returns 0 when no price exists, when
    ''' the line's picking system has a PS_TYPE other than 6, or when the query fails after showing
    ''' the SQL. AlbCGrabarLineas treats 0 as keeping the STR price.
    ''' </summary>
    Private Function AlbCDimePrecio(codPedidoSGI As Integer, coStep As Integer, linea As Integer, codArticulo As String) As Decimal
        Dim sql As String = ""
        Try

            sql = "SELECT NVL(LIN.CL_PRICE,0)"
            sql += " FROM CNF_ORDERS CAB"
            sql += " JOIN CNF_LINES LIN ON CAB.CO_ID = LIN.CL_OR_ID AND CAB.CO_TYPE = LIN.CL_OR_TYPE AND CAB.CO_STEP = LIN.CL_OR_STEP"
            sql += " JOIN PICKING_SYSTEMS PS ON CAB.CO_PS_ID = PS.PS_ID"
            sql += " WHERE CAB.CO_TYPE = 'P' AND PS.PS_TYPE = 6 AND NVL(LIN.CL_PRICE,0) > 0 "
            sql += " AND LIN.CL_OR_ID=" & codPedidoSGI.ToString
            sql += " AND LIN.CL_OR_STEP=" & coStep.ToString
            sql += " AND LIN.CL_ID=" & linea.ToString
            ' The article code must match as well, so a line whose code differs yields 0.
            sql += " AND LIN.CL_RD_ID=" & ModGlobal._ST.Core.SGI.DB_Planta(_planta).SQL.PonComillas(codArticulo)

            Dim DR As DataRow
            DR = ModGlobal._ST.Core.SGI.DB_Planta(_planta).DimeDataRow(sql)
            If DR Is Nothing Then Return 0
            Return ModGlobal._ST.Core.SGI.DB_Planta(_planta).A_Decimal(DR.Item(0))
        Catch ex As Exception
            SW.Util.MostrarError(ex, "Error obteniendo precio:" & sql)
        End Try
    End Function

    ''' <summary>
    ''' Copies real units and kilograms, plus the SGI price when there is one, from SGI purchase
    ''' lines onto the STR purchase lines with the same line number, then adds packs. Returns True
    ''' only when at least one line was updated and none failed. A missing line, a code mismatch or
    ''' an unknown article returns False at once, and lines already updated stay updated.
    ''' </summary>
    Private Function AlbCGrabarLineas(codPedidoSGI As Integer, coStep As Integer, codPedidoStrOrigen As String, codPedidoStr As String) As Boolean
        Dim sql As String
        sql = "SELECT CL_ID,CL_RD_ID,CL_QTY_ACTUAL,CL_NUM_TRAYS,CL_NUM_BOXES,CL_NUM_CONT"
        sql += " FROM CNF_LINES L"
        sql += " WHERE L.CL_OR_ID=" & codPedidoSGI.ToString
        sql += " AND L.CL_OR_TYPE='P'"
        sql += " AND L.CL_OR_STEP=" & coStep.ToString
        sql += " ORDER BY CL_ID"


        Dim TL As DataTable
        Dim ds As DataSet = Nothing
        ' DataTable returning Nothing is treated as a note with no lines.
        TL = ModGlobal._ST.Core.SGI.DB_Planta(_planta).DataTable(sql, ds)
        If TL Is Nothing Then
            MsgBox("EL ALBARAN NO TIENE LINEAS")
            Return False
        End If

        Dim cl_correctas As Integer = 0
        Dim cl_incorrectas As Integer = 0


        For Each DRL As DataRow In TL.Rows

            Dim linea As Integer = _Sesion.Db.A_Integer(DRL("CL_ID"))
            Dim codArticulo As String = DRL("CL_RD_ID").ToString
            Dim qty_actual As Double = _Sesion.Db.A_Double(DRL("CL_QTY_ACTUAL"))
            Dim num_trays As Integer = _Sesion.Db.A_Integer(DRL("CL_NUM_TRAYS"))
            Dim num_boxes As Integer = _Sesion.Db.A_Integer(DRL("CL_NUM_BOXES"))
            Dim num_cont As Integer = _Sesion.Db.A_Integer(DRL("CL_NUM_CONT"))

            ' The STR line whose NUM_LINEA equals the SGI CL_ID is read from codPedidoStr, the
            ' document being updated, which may be a clone of the origin.
            Dim DRLS As DataRow = StrT.Doc.AlbC.Linea.Datarow(codPedidoStr, linea, "COD_ARTICULO,PRECIO_DIV,DESCRIPCION")
            If DRLS Is Nothing Then
                MsgBox("Línea no encontrada: " & codPedidoStr & " - " & linea)
                Return False
            End If

            Dim COD_ARTICULO As String = DRLS("COD_ARTICULO").ToString

            If COD_ARTICULO = codArticulo Then
            Else
                MsgBox("LOS CÓDIGOS NO COINCIDEN: " & COD_ARTICULO & "<>" & codArticulo)
                Return False
            End If

            If DRLS Is Nothing Then
                MsgBox("Línea no encontrada..." & codPedidoStr & " - " & linea)
                Return False
            End If

            Dim Precio As Double = _Sesion.Db.A_Double(DRLS!PRECIO_DIV)
            Dim Descripcion As String = DRLS("DESCRIPCION").ToString

            Dim TipoUd, UdExpedicion As String
            Dim TipoPrecio As Integer

            Dim DatosArt() = StrT.Datos.Articulos.DimeValorCampos(codArticulo, "TIPO_UD,UD_EXPED,TIPO_PRECIO")
            If DatosArt Is Nothing Then
                MsgBox("Artículo no encontrado " & codArticulo)
                Return False
            End If

            TipoUd = DatosArt(0).ToString
            UdExpedicion = DatosArt(1).ToString
            TipoPrecio = StrExtensiones.Extensiones.A_Integer_O(DatosArt(2))
            Dim cajasReales As Double
            Dim kgReales As Double
            ' TIPO_UD 'C' takes the quantity as kilograms and the tray count as units. 'S' does
            ' the same when UD_EXPED is 'KG' or TIPO_PRECIO is 0; otherwise the quantity becomes
            ' units and kilograms stay 0. Example: quantity 12.5, 3 trays, 'S' not in KG,
            ' TIPO_PRECIO 1 gives 12.5 units and 0 kg. Any other TIPO_UD writes 0 for both.
            If TipoUd = "C" Then
                kgReales = qty_actual
                cajasReales = num_trays
            ElseIf TipoUd = "S" Then
                If UdExpedicion = "KG" Then
                    kgReales = qty_actual
                    cajasReales = num_trays
                Else
                    If TipoPrecio = 0 Then
                        kgReales = qty_actual
                        cajasReales = num_trays
                    Else
                        kgReales = 0
                        cajasReales = qty_actual
                    End If
                End If
            End If

            Dim Sql_preciodiv As String = ""
            ' The STR price read above is replaced by the SGI price. PRECIO_DIV is only written
            ' when that price is nonzero, so a line without an SGI price keeps its STR value.
            Precio = AlbCDimePrecio(codPedidoSGI, coStep, linea, codArticulo)
            If Not Precio = 0 Then Sql_preciodiv = ",PRECIO_DIV=" & _Sesion.Db.SQL.A_Numero(Precio)
            Dim sql_Lin As String
            ' Updates by COD_PEDIDO and NUM_LINEA, the same pair used for the lookup above.
            sql_Lin = "UPDATE TB_ALBC_LIN SET UD_REAL=" & _Sesion.Db.SQL.A_Numero(cajasReales) & ",KG_REAL=" & _Sesion.Db.SQL.A_Numero(kgReales) & Sql_preciodiv & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoStr) & " AND NUM_LINEA=" & (linea)

            If _Sesion.Db.EjecutarSql(sql_Lin) Then
                cl_correctas += 1
            Else
                MsgBox("Error cerrando linea: " & codPedidoSGI & ":" & linea)
                cl_incorrectas += 1
            End If

        Next
        'Grabar la información de los envases y que se muevan a la tabla que haga falta
        If cl_incorrectas = 0 And cl_correctas > 0 Then
            ' Packs are added only after all lines succeed. The result of AlbGrabarEnvases is not
            ' checked, but exceptions it rethrows reach ImportarAlbaran.
            AlbGrabarEnvases(codPedidoSGI, coStep, "P", codPedidoStrOrigen, codPedidoStr, Now, "", "", "")
            Return True
        Else
            ' Shows the failed count. A note where no line was updated also ends here, with the
            ' default False.
            MsgBox("Se han grabado " & cl_incorrectas & " líneas")
        End If
    End Function

    ''' <summary>
    ''' Works in two modes. For step 1 outside maquila it writes the real quantities onto the
    ''' original STR order's lines matched by SIGES_NMLINEA = SGI CL_ID. Otherwise it appends new
    ''' lines to codPedidoStr, using the price and description of the original order's matching
    ''' line. Packs follow through AlbGrabarEnvases. Returns True only when at least one line
    ''' succeeded and none failed.
    ''' </summary>
    Private Function AlbVGrabarLineas(codPedidoSGI As Integer, coStep As Integer, codPedidoStrOrigen As String, codPedidoStr As String, fechaEntrega As Date, cliente As String, centro As String, tipoCliente As String) As Boolean
        Dim sql As String
        sql = "SELECT CL_ID,CL_RD_ID,CL_QTY_ACTUAL,CL_NUM_TRAYS,CL_NUM_BOXES,CL_NUM_CONT"
        sql += " FROM CNF_LINES L"
        sql += " WHERE L.CL_OR_ID=" & codPedidoSGI.ToString
        sql += " AND L.CL_OR_TYPE='C'"
        sql += " AND L.CL_OR_STEP=" & coStep.ToString
        sql += " ORDER BY CL_ID"


        Dim TL As DataTable
        Dim ds As DataSet = Nothing
        TL = ModGlobal._ST.Core.SGI.DB_Planta(_planta).DataTable(sql, ds)
        If TL Is Nothing Then
            MsgBox("EL ALBARAN NO TIENE LINEAS")
            Return False
        End If

        Dim cl_correctas As Integer = 0
        Dim cl_incorrectas As Integer = 0


        For Each DRL As DataRow In TL.Rows

            Dim linea As Integer = _Sesion.Db.A_Integer(DRL("CL_ID"))
            Dim codArticulo As String = DRL("CL_RD_ID").ToString
            Dim DRLS As DataRow
            ' On step 1 the original line must carry the same article code as SGI. Later steps use
            ' that line only for price and description.
            If coStep = 1 And Not ChMaquilas.Checked Then
                DRLS = ModGlobal._ST.Core.Empresa.Docs.AlbV.Lineas.DatarowLinea(codPedidoStrOrigen, linea, "COD_ARTICULO,PRECIO,DESCRIPCION")

                Dim COD_ARTICULO As String = DRLS("COD_ARTICULO").ToString

                If COD_ARTICULO = codArticulo Then
                Else
                    MsgBox("LOS CÓDIGOS NO COINCIDEN: " & COD_ARTICULO & "<>" & codArticulo)
                    Return False
                End If

            Else
                DRLS = ModGlobal._ST.Core.Empresa.Docs.AlbV.Lineas.DatarowLinea(codPedidoStrOrigen, linea, "COD_ARTICULO,PRECIO,DESCRIPCION")
            End If
            ' In maquila mode a missing original line is allowed. The price then starts at 0 and
            ' may come from the M-article's PRECIO_VENTA.
            If Not ChMaquilas.Checked Then
                If DRLS Is Nothing Then
                    MsgBox("Línea no encontrada")
                    Return False
                End If

            End If
            Dim qty_actual As Double = _Sesion.Db.A_Double(DRL("CL_QTY_ACTUAL"))
            Dim num_trays As Integer = _Sesion.Db.A_Integer(DRL("CL_NUM_TRAYS"))
            Dim num_boxes As Integer = _Sesion.Db.A_Integer(DRL("CL_NUM_BOXES"))
            Dim num_cont As Integer = _Sesion.Db.A_Integer(DRL("CL_NUM_CONT"))

            Dim Precio As Double
            Dim Descripcion As String = ""
            If Not DRLS Is Nothing Then
                Precio = _Sesion.Db.A_Double(DRLS("PRECIO"))
                Descripcion = DRLS("DESCRIPCION").ToString
            End If

            Dim TipoUd, UdExpedicion As String
            Dim TipoPrecio As Integer

            Dim DatosArt() = StrT.Datos.Articulos.DimeValorCampos(codArticulo, "TIPO_UD,UD_EXPED,TIPO_PRECIO")
            If DatosArt Is Nothing Then
                MsgBox("Artículo no encontrado " & codArticulo)
                Return False
            End If

            TipoUd = DatosArt(0).ToString
            UdExpedicion = DatosArt(1).ToString
            TipoPrecio = StrExtensiones.Extensiones.A_Integer_O(DatosArt(2))
            ' cajasReales is Decimal here, and the units-only case rounds with CInt using banker's
            ' rounding: 12.5 becomes 12 and 13.5 becomes 14. The purchase import keeps 12.5.
            Dim cajasReales As Decimal
            Dim kgReales As Double
            If TipoUd = "C" Then
                kgReales = qty_actual
                cajasReales = num_trays
            ElseIf TipoUd = "S" Then
                If UdExpedicion = "KG" Then
                    kgReales = qty_actual
                    cajasReales = num_trays
                Else
                    If TipoPrecio = 0 Then
                        kgReales = qty_actual
                        cajasReales = num_trays
                    Else
                        kgReales = 0
                        cajasReales = CInt(qty_actual)
                    End If
                End If
            End If


            If coStep = 1 And Not ChMaquilas.Checked Then
                ' ID_PT is set to 'VARIOS', and the box and container counts are copied along with
                ' the real quantities.
                sql = "UPDATE " & ModGlobal._ST.Core.Empresa.Docs.AlbV.Lineas.Tabla & " SET ID_PT='VARIOS',UD_REAL=" & _Sesion.Db.SQL.A_Numero(CDbl(cajasReales))
                sql += ",KG_REAL=" & _Sesion.Db.SQL.A_Numero(kgReales) & ",NumCajas=" & Format(num_boxes, "") & ",NumContenedores=" & Format(num_cont, "")
                sql += "  WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoStrOrigen) & " AND SIGES_NMLINEA=" & linea

                If _Sesion.Db.EjecutarSql(sql) Then
                    cl_correctas += 1
                Else
                    MsgBox("Error cerrando linea: " & codPedidoSGI & ":" & linea)
                    cl_incorrectas += 1
                End If
            Else
                If ChMaquilas.Checked Then
                    'ANTES DE GRABAR LÍNEAS, CAMBIAR EL CODIGO POR EL DE MAQUILA (M + CODIGO)
                    codArticulo = "M" & codArticulo
                    ' Maquila lines use the article code prefixed with 'M'. Its PRECIO_VENTA
                    ' replaces the price when it is numeric and nonzero.
                    Dim precio_venta As String = StrT.Datos.Articulos.DimeValorCampo(codArticulo, "PRECIO_VENTA")
                    If IsNumeric(precio_venta) AndAlso precio_venta <> 0 Then
                        Precio = precio_venta
                    End If
                End If
                ' Zero-quantity lines are skipped only in maquila mode and count as neither
                ' success nor failure. A maquila note whose lines are all zero therefore ends with
                ' False.
                If Not qty_actual = 0 Or ChMaquilas.Checked = False Then
                    ' GrabarLinea returns the new line number, or 0 on failure. That number is
                    ' then used to set the box and container counts, and the result of that update
                    ' is ignored.
                    Dim lineaGrabada As Integer = ModGlobal._ST.Core.Empresa.Docs.AlbV.GrabarLinea(codPedidoStr, fechaEntrega, codArticulo, cliente, centro, tipoCliente, "", 0, 0, Precio, cajasReales, kgReales, 0, 0, "STEP" & coStep.ToString, Descripcion, "", False, 0)
                    Dim sql2 As String = "UPDATE " & ModGlobal._ST.Core.Empresa.Docs.AlbV.Lineas.Tabla & " SET"
                    sql2 += " NumCajas=" & Format(num_boxes, "") & ",NumContenedores=" & Format(num_cont, "")
                    sql2 += "  WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoStr) & " AND SIGES_NMLINEA=" & lineaGrabada
                    If _Sesion.Db.EjecutarSql(sql2) Then
                    End If
                    ' An Integer in a Boolean test: any nonzero line number counts as written.
                    If lineaGrabada Then
                        cl_correctas += 1
                    Else
                        cl_incorrectas += 1
                    End If
                End If
            End If

        Next
        'Grabar la información de los envases y que se muevan a la tabla que haga falta
        If cl_incorrectas = 0 And cl_correctas > 0 Then
            AlbGrabarEnvases(codPedidoSGI, coStep, "C", codPedidoStrOrigen, codPedidoStr, fechaEntrega, cliente, centro, tipoCliente)
            Return True
        Else
            MsgBox("Se han grabado " & cl_incorrectas & " líneas")
        End If
    End Function

    ''' <summary>
    ''' Adds the packs recorded in SGI for the note as extra STR lines: sales through
    ''' AlbV.GrabarLinea, purchases through AlbC.Lineas.Nuevo at consecutive line numbers. No pack
    ''' rows returns True and an unknown pack article returns False. Any exception is rethrown
    ''' wrapped with the SQL text.
    ''' </summary>
    Private Function AlbGrabarEnvases(codPedidoSGI As Integer, coStep As Integer, coType As String, codPedidoStrOrigen As String, codPedidoStr As String, fechaEntrega As Date, cliente As String, centro As String, tipoCliente As String) As Boolean
        Dim sql As String = ""
        Try

            sql = "SELECT ECP.CNF_PACKS_ID AS ID"
            sql += ",ECP.CNF_PACKS_PACKLIST_ID AS ALBARAN"
            sql += ",ECP.CNF_PACKS_RD_ID                                                        AS ENVASE"
            sql += ",RD.RD_NAME                                                                 AS DESCRIPCION"
            sql += ",DECODE(ECP.CNF_PACKS_TIPO_MOV,'A','AUTOMATICO','M','MANUAL','DESCONOCIDO') AS MOVIMIENTO"
            sql += ",ECP.CNF_PACKS_CL_ID                                                        AS CLIENTE"
            sql += ",CL.CL_NAME                                                                 AS NOMBRE_CLIENTE"
            sql += ",ECP.CNF_PACKS_UNITS                                                        AS CANTIDAD"
            sql += ",ECP.CNF_PACKS_TARE                                                         AS TARA"
            sql += " FROM CNF_ORDERS CNF "
            sql += " JOIN ENV_CNF_PACKS ECP ON ECP.CNF_PACKS_PACKLIST_ID = CNF.CO_PACKLIST_ID "
            sql += " LEFT JOIN REFERENCES_EVDEBEX RD ON ECP.CNF_PACKS_RD_ID = RD.RD_ID  "
            sql += " LEFT JOIN CLIENTS CL ON ECP.CNF_PACKS_CL_ID = CL.CL_ID   "
            sql += " LEFT JOIN ORDERS ORD ON CNF.CO_ID = ORD.OR_ID AND CNF.CO_TYPE = ORD.OR_TYPE "
            sql += " WHERE(1 = 1)"
            sql += " AND ECP.CNF_PACKS_DELETED <> 1"
            sql += " AND CNF.CO_STEP > 0 "
            ' Only packs whose reference has characteristic LGF with a value above 0 are imported.
            ' BEnvases lists every non-deleted pack.
            sql += " AND ECP.CNF_PACKS_RD_ID IN (select RRC_RD_ID from ref_rel_caracteristics where RRC_RCA_ID = 'LGF' AND RC_VALOR > 0) "
            sql += " AND CNF.CO_ID=" & codPedidoSGI.ToString
            sql += " AND CNF.CO_TYPE=" & _Sesion.Db.SQL.PonComillas(coType)
            sql += " AND CNF.CO_STEP=" & coStep.ToString

            sql += " ORDER BY ECP.CNF_PACKS_PACKLIST_ID,ECP.CNF_PACKS_RD_ID"

            Dim TL As DataTable
            Dim ds As DataSet = Nothing
            TL = ModGlobal._ST.Core.SGI.DB_Planta(_planta).DataTable(sql, ds)
            If TL Is Nothing Then
                Return True
            End If

            Dim l_correctas As Integer = 0
            Dim l_incorrectas As Integer = 0
            Dim numlinea As Integer
            ' Purchase pack lines are numbered from the document's next free line. numlinea also
            ' advances for sales rows, where it is not used.
            If coType = "P" Then
                numlinea = StrT.Doc.AlbC.DimeNumeroSiguienteLinea(codPedidoStr)
            End If
            For Each DR As DataRow In TL.Rows

                Dim envase As String = DR("ENVASE").ToString
                Dim cantidad As Decimal = _Sesion.Db.A_Decimal(DR("CANTIDAD"))
                Dim descripcion As String = DR("DESCRIPCION").ToString


                Dim TipoUd, UdExpedicion As String
                Dim TipoPrecio As Integer
                Dim DatosArt() = StrT.Datos.Articulos.DimeValorCampos(envase, "TIPO_UD,UD_EXPED,TIPO_PRECIO")
                If DatosArt Is Nothing Then
                    MsgBox("Artículo no encontrado " & envase)
                    Return False
                End If
                TipoUd = DatosArt(0).ToString
                UdExpedicion = DatosArt(1).ToString
                TipoPrecio = StrExtensiones.Extensiones.A_Integer_O(DatosArt(2))

                If coType = "C" Then

                    ' Sales pack lines get price 0 and the pack count as units, tagged 'STEP' plus
                    ' the step like the goods lines.
                    Dim lineaGrabada As Integer = ModGlobal._ST.Core.Empresa.Docs.AlbV.GrabarLinea(codPedidoStr, fechaEntrega, envase, cliente, centro, tipoCliente, "", 0, 0, 0, cantidad, 0, 0, 0, "STEP" & coStep.ToString, descripcion, "", False, 0)
                    If lineaGrabada Then
                        l_correctas += 1
                    Else
                        l_incorrectas += 1
                    End If
                ElseIf coType = "P" Then
                    ' The pack count is passed as the quantity of a new purchase line at numlinea.
                    If ModGlobal._ST.Core.Empresa.Docs.AlbC.Lineas.Nuevo(codPedidoStr, numlinea, envase, descripcion, "", 0, 0, CDbl(cantidad)) Then
                        l_correctas += 1
                    Else
                        l_incorrectas += 1
                    End If
                Else
                    MsgBox("coType incorrecto:" & coType)
                End If
                numlinea += 1
            Next


            ' Any failed pack line shows the count and ends with the default False. Both callers
            ' ignore this result.
            If l_incorrectas = 0 Then
                Return True
            Else
                MsgBox("Se han grabado " & l_incorrectas & " líneas de envases")
            End If
        Catch ex As Exception
            Throw New Exception("Error en envases:" & sql, ex)
        End Try
    End Function

    ''' <summary>
    ''' Finds the STR sales document whose COD_PEDIDO is the 5-digit step followed by the 10-digit
    ''' SGI order, e.g. step 1 and order 1234 give '000010000001234'. Callers treat an empty result
    ''' as not found.
    ''' </summary>
    Private Function AlbVDimeCodPedidoStr(codPedidoSGI As Integer, coStep As Integer) As String
        Dim sql As String

        sql = "SELECT COD_PEDIDO FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVCab
        sql += " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(Format(coStep, "00000") & Format(codPedidoSGI, "0000000000"))
        Return _Sesion.Db.DimeValorCampo(sql)
    End Function

    ''' <summary>
    ''' Finds the purchase origin order by NUMERO, built as the digit 1 followed by the order padded
    ''' to 7 digits: order 1234 gives NUMERO=10001234. Orders above 9999999 yield a longer number.
    ''' </summary>
    Private Function AlbCDimeCodPedidoStrOrigen(codPedidoSGI As Integer) As String
        Dim sql As String

        sql = "SELECT COD_PEDIDO FROM TB_ALBC_CAB"
        sql += " WHERE NUMERO=1" & Format(codPedidoSGI, "0000000")
        Return _Sesion.Db.DimeValorCampo(sql)
    End Function

    ''' <summary>
    ''' Resolves the origin order first. It then returns a purchase document whose COD_PEDIDO_ORI
    ''' equals that origin, or whose own COD_PEDIDO does when COD_PEDIDO_ORI is null, so it can find
    ''' either the origin or a clone of it. coStep plays no part in the lookup.
    ''' </summary>
    Private Function AlbCDimeCodPedidoStr(codPedidoSGI As Integer, coStep As Integer) As String
        Dim sql As String
        Dim codPedidoStrOrigen As String
        codPedidoStrOrigen = AlbCDimeCodPedidoStrOrigen(codPedidoSGI)
        sql = "SELECT COD_PEDIDO FROM TB_ALBC_CAB"
        sql += " WHERE COALESCE(COD_PEDIDO_ORI,COD_PEDIDO)=" & _Sesion.Db.SQL.PonComillas(codPedidoStrOrigen)
        Return _Sesion.Db.DimeValorCampo(sql)
    End Function

    Private Function AlbCCerrar(codPedido As Integer, coStep As Integer, codPedidoStr As String, fechaCierre As Date, sede As Integer, numAlbaranSGI As Integer, numAlbaranProveedor As String) As Boolean
        ' Closes the STR purchase document, passing the closing date as general date text and both
        ' note numbers. It then sets both SGI state columns to 6 so the row moves to the ChEnStr
        ' state. If that SGI update fails, the STR document stays closed and the result is False.
        If StrT.Doc.AlbC.Cerrar(codPedidoStr, False, True, False, Format(fechaCierre, "G"), numAlbaranProveedor, numAlbaranSGI, False) Then
            Dim sql As String = "UPDATE CNF_ORDERS SET CO_SENT_HOST=6,CO_SENT_HOST_ROSS=6"
            sql += " WHERE CO_ID=" & codPedido.ToString
            sql += " AND CO_TYPE='P'"
            sql += " AND CO_STEP=" & coStep.ToString
            If ModGlobal._ST.Core.SGI.DB_Planta(_planta).EjecutarSql(sql) Then
                SW.Util.DarMensaje("OK " & codPedido.ToString)
                Return True
            Else
                MsgBox("SE IMPORTÓ EL ALBARAN CORRECTAMENTE, PERO NO PUDE ACTUALIZAR EL ESTADO EN SGI")
                Return False
            End If
        Else
            MsgBox("Error cerrando albarán: " & codPedidoStr)
            Return False
        End If
    End Function

    Private Function AlbVCerrar(codPedido As Integer, coStep As Integer, codPedidoStr As String, fechaCierre As Date, sede As Integer, numAlbaran As Integer) As Boolean
        ' The sede goes to STR as 'S' plus its number, e.g. sede 2 gives 'S2'. As with purchases,
        ' the SGI row moves to state 6 only after a successful close, and a failed SGI update
        ' still leaves the STR document closed.
        If ModGlobal._ST.Core.Empresa.Docs.AlbV.Cerrar(codPedidoStr, fechaCierre, False, "S" & sede.ToString, numAlbaran, True, False) Then
            Dim sql As String = "UPDATE CNF_ORDERS SET CO_SENT_HOST=6,CO_SENT_HOST_ROSS=6"
            sql += " WHERE CO_ID=" & codPedido.ToString
            sql += " AND CO_TYPE='C'"
            sql += " AND CO_STEP=" & coStep.ToString
            If ModGlobal._ST.Core.SGI.DB_Planta(_planta).EjecutarSql(sql) Then
                SW.Util.DarMensaje("OK " & codPedido.ToString & "  -  " & Format(fechaCierre, "G"))
                Return True
            Else
                MsgBox("SE IMPORTÓ EL ALBARAN CORRECTAMENTE, PERO NO PUDE ACTUALIZAR EL ESTADO EN SGI")
                Return False
            End If
        Else
            MsgBox("Error cerrando albarán: " & codPedidoStr)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the SGI header columns into the ByRef arguments and returns True only when the third
    ''' party exists in STR. The third party is the supplier for purchases and the customer for
    ''' sales, padded to 5 digits (42 gives '00042'). centro is CO_AD_ID padded to 2 digits (3 gives
    ''' '03').
    ''' </summary>
    Private Function DimeCabecera(DR As DataRow, esCompra As Boolean, ByRef tercero As String, ByRef centro As String, ByRef numAlbaranSGI As Integer, ByRef numAlbaranProve As String, ByRef fechaCierre As Date, ByRef tipoAlb As Integer, ByRef subtipoAlb As Integer, ByRef obs As String, ByRef pedidoOrigenDev As Integer, ByRef AlbaranOrigenDev As Integer, ByRef sede As Integer, Optional ByRef picking As Integer = 0, Optional ByRef usuarioGenAlbaran As Integer = 0, Optional ByRef accesoId As Integer = 0, Optional ByRef IdContainer As String = "", Optional ByRef IdPrecinto As String = "") As Boolean
        Dim cod As Integer
        Dim centro_sgi As Integer = _Sesion.Db.A_Integer(DR("CO_AD_ID"))
        If esCompra Then
            cod = _Sesion.Db.A_Integer(DR("CO_PR_ID"))
            tercero = Format(cod, "00000")
            centro = Format(centro_sgi, "00")
        Else
            cod = _Sesion.Db.A_Integer(DR("CO_CL_ID"))
            tercero = Format(cod, "00000")
            centro = Format(centro_sgi, "00")
        End If
        ' A null CO_ORG_DATE cannot be assigned to a Date and raises an exception, which the
        ' caller catches. A date before 1990 is only warned about and reset to Nothing, and the
        ' header still succeeds.
        fechaCierre = DR("CO_ORG_DATE")
        If fechaCierre.Year < 1990 Then
            MsgBox("Fecha de cierre incorrecta: " & DR("CO_ORG_DATE").ToString)
            fechaCierre = Nothing
        End If
        numAlbaranSGI = _Sesion.Db.A_Integer(DR("CO_PACKLIST_ID"))
        numAlbaranProve = DR("CO_PROV_PACKLIST").ToString
        picking = _Sesion.Db.A_Integer(DR("CO_PS_ID"))
        usuarioGenAlbaran = _Sesion.Db.A_Integer(DR("CO_US_ID"))
        tipoAlb = _Sesion.Db.A_Integer(DR("CO_Packlist_TYPE"))
        subtipoAlb = _Sesion.Db.A_Integer(DR("CO_Packlist_SUBTYPE"))
        pedidoOrigenDev = _Sesion.Db.A_Integer(DR("CO_PARENT_CO_ID"))
        AlbaranOrigenDev = _Sesion.Db.A_Integer(DR("CO_PACKLIST_PARENT_ID"))
        sede = _Sesion.Db.A_Integer(DR("CO_SEDE"))
        accesoId = _Sesion.Db.A_Integer(DR("CO_ACCESO_ID"))
        IdContainer = DR("CO_ID_CONT").ToString
        IdPrecinto = DR("CO_ID_PREC").ToString
        ' Observations are CO_DATA_1 followed by each non-empty CO_DATA_2 to CO_DATA_5 on its own
        ' line, trimmed at both ends.
        obs = DR("CO_DATA_1").ToString
        If DR("CO_DATA_2").ToString <> "" Then obs += vbNewLine & DR("CO_DATA_2").ToString
        If DR("CO_DATA_3").ToString <> "" Then obs += vbNewLine & DR("CO_DATA_3").ToString
        If DR("CO_DATA_4").ToString <> "" Then obs += vbNewLine & DR("CO_DATA_4").ToString
        If DR("CO_DATA_5").ToString <> "" Then obs += vbNewLine & DR("CO_DATA_5").ToString
        obs = obs.Trim

        If StrT.Datos.Terceros.Existe(tercero) Then Return True

        MsgBox("No existe el tercero " & tercero)
        Return False
    End Function

    ''' <summary>
    ''' Both type boxes share this handler. It shows the supplier or customer filter only for the
    ''' checked type, then reloads.
    ''' </summary>
    Private Sub ChTipoC_CheckedChanged(sender As Object, e As EventArgs) Handles ChTipoV.CheckedChanged, ChTipoC.CheckedChanged
        TProveedor.Visible = ChTipoC.Checked
        TCliente.Visible = ChTipoV.Checked
        Me.Rellenar()
    End Sub

    ''' <summary>
    ''' Maps the combo index to _planta and enables maquila mode only for the first plant,
    ''' unchecking it for the others. The grid manager is emptied and dropped so Rellenar builds a
    ''' new one on the new plant's database.
    ''' </summary>
    Private Sub CoSgi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSgi.SelectedIndexChanged
        Try

            Select Case CoSgi.SelectedIndex
                Case 0
                    _planta = CalriRia.__Core.__SGI.Plantas.Buñol
                Case 1
                    _planta = CalriRia.__Core.__SGI.Plantas.Cheste
                Case 2
                    _planta = CalriRia.__Core.__SGI.Plantas.Tarancon
                Case Else
                    MsgBox("Seleccione planta")
            End Select
            Select Case CoSgi.SelectedIndex
                Case 0
                    ChMaquilas.Enabled = True
                Case Else
                    ChMaquilas.Checked = False
                    ChMaquilas.Enabled = False
            End Select

            _StrGrid.VaciarLista()
            _StrGrid = Nothing
            Me.Rellenar()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TTipo_EditValueChanged(sender As Object, e As EventArgs)
        Rellenar()
    End Sub

    ''' <summary>
    ''' Each state box reloads the grid, and CondicionEstado rebuilds the state condition on every
    ''' refresh.
    ''' </summary>
    Private Sub ChAbierto_CheckedChanged(sender As Object, e As EventArgs) Handles ChAbierto.CheckedChanged, ChPteCasacion.CheckedChanged, ChBorrado.CheckedChanged, ChCasado.CheckedChanged
        Rellenar()
    End Sub

    Private Sub ChEnCasacion_CheckedChanged(sender As Object, e As EventArgs) Handles ChEnCasacion.CheckedChanged, ChCasadoTemporal.CheckedChanged, ChFinalizado.CheckedChanged, ChEnlazando.CheckedChanged
        Rellenar()
    End Sub

    ''' <summary>
    ''' The compare and edit buttons are shown only with ChEnStr checked, since both require the
    ''' filter to be exactly state 6.
    ''' </summary>
    Private Sub ChBloqueados_CheckedChanged(sender As Object, e As EventArgs) Handles ChBloqueados.CheckedChanged, ChEstadoTodos.CheckedChanged, ChEnStr.CheckedChanged
        BCompararConStr.Visible = ChEnStr.Checked
        BEditarEnSTR.Visible = ChEnStr.Checked
        Rellenar()
    End Sub

    ''' <summary>
    ''' Opens a listing of every SGI line column for the current row's order, type and step, on the
    ''' current plant's database.
    ''' </summary>
    Private Sub BVerLineas_Click(sender As Object, e As EventArgs) Handles BVerLineas.Click
        Try
            Dim DR As DataRow = _StrGrid.FilaActual
            If DR Is Nothing Then
                MsgBox("Seleccione antes el albarán")
                Return
            End If
            Dim codPedido As Integer = _Sesion.Db.A_Integer(DR("CO_ID"))
            Dim coType As String = DR("CO_TYPE").ToString
            Dim coStep As Integer = _Sesion.Db.A_Integer(DR("CO_STEP"))

            Dim sql As String
            sql = "SELECT * "
            sql += " FROM CNF_LINES L"
            sql += " WHERE L.CL_OR_ID=" & codPedido.ToString
            sql += " AND L.CL_OR_TYPE=" & _Sesion.Db.SQL.PonComillas(coType)
            sql += " AND L.CL_OR_STEP=" & coStep.ToString
            sql += " ORDER BY CL_ID"
            DorraLor.XtraGridManager.MostrarGrid_Listado("Líneas de albarán en SGI", sql, "", ModGlobal._ST.Core.SGI.DB_Planta(_planta), , "SGI_LIN")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the caption between the two date modes read by Rellenar. The caption text is the
    ''' state, so it must match the literals there.
    ''' </summary>
    Private Sub GrFecha_DoubleClick(sender As Object, e As EventArgs) Handles GrFecha.DoubleClick
        Try

            Select Case GrFecha.Text
                Case "FECHA DE ACTUALIZACION"
                    GrFecha.Text = "FECHA DE CIERRE"
                Case Else
                    GrFecha.Text = "FECHA DE ACTUALIZACION"
            End Select
            Me.Rellenar()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GrFecha_Paint(sender As Object, e As PaintEventArgs) Handles GrFecha.Paint

    End Sub

    ''' <summary>
    ''' Lists every non-deleted pack of the current row's note. Unlike AlbGrabarEnvases there is no
    ''' LGF filter, so it can show packs the import skips.
    ''' </summary>
    Private Sub BEnvases_Click(sender As Object, e As EventArgs) Handles BEnvases.Click
        Try
            Dim DR As DataRow = _StrGrid.FilaActual
            If DR Is Nothing Then
                MsgBox("Seleccione antes el albarán")
                Return
            End If
            Dim codPedido As Integer = _Sesion.Db.A_Integer(DR("CO_ID"))
            Dim coType As String = DR("CO_TYPE").ToString
            Dim coStep As Integer = _Sesion.Db.A_Integer(DR("CO_STEP"))

            Dim sql As String
            sql = "SELECT ECP.CNF_PACKS_ID AS ID"
            sql += ",ECP.CNF_PACKS_PACKLIST_ID AS ALBARAN"
            sql += ",ECP.CNF_PACKS_RD_ID                                                        AS ENVASE"
            sql += ",RD.RD_NAME                                                                 AS DESCRIPCION"
            sql += ",DECODE(ECP.CNF_PACKS_TIPO_MOV,'A','AUTOMATICO','M','MANUAL','DESCONOCIDO') AS MOVIMIENTO"
            sql += ",ECP.CNF_PACKS_CL_ID                                                        AS CLIENTE"
            sql += ",CL.CL_NAME                                                                 AS NOMBRE_CLIENTE"
            sql += ",ECP.CNF_PACKS_UNITS                                                        AS CANTIDAD"
            sql += ",ECP.CNF_PACKS_TARE                                                         AS TARA"
            sql += " FROM CNF_ORDERS CNF "
            sql += " JOIN ENV_CNF_PACKS ECP ON ECP.CNF_PACKS_PACKLIST_ID = CNF.CO_PACKLIST_ID "
            sql += " LEFT JOIN REFERENCES_EVDEBEX RD ON ECP.CNF_PACKS_RD_ID = RD.RD_ID  "
            sql += " LEFT JOIN CLIENTS CL ON ECP.CNF_PACKS_CL_ID = CL.CL_ID   "
            sql += " LEFT JOIN ORDERS ORD ON CNF.CO_ID = ORD.OR_ID AND CNF.CO_TYPE = ORD.OR_TYPE "
            sql += " WHERE(1 = 1)"
            sql += " AND ECP.CNF_PACKS_DELETED <> 1"
            sql += " AND CNF.CO_STEP > 0 "
            sql += " AND CNF.CO_ID=" & codPedido.ToString
            sql += " AND CNF.CO_TYPE=" & _Sesion.Db.SQL.PonComillas(coType)
            sql += " AND CNF.CO_STEP=" & coStep.ToString

            sql += " ORDER BY ECP.CNF_PACKS_PACKLIST_ID,ECP.CNF_PACKS_RD_ID"
            DorraLor.XtraGridManager.MostrarGrid_Listado("Líneas de envases de albarán en SGI", sql, "", ModGlobal._ST.Core.SGI.DB_Planta(_planta), , "SGI_ENV")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maquila mode hides the purchase/sale and third-party filters, selects the second order-type
    ''' item and swaps ChFinalizado for ChEnRoss. With no other state box checked this gives state
    ''' 3, the only state BImportarAlbaranes accepts for maquilas. Leaving the mode restores state 0
    ''' and the first item.
    ''' </summary>
    Private Sub ChMaquilas_CheckedChanged(sender As Object, e As EventArgs) Handles ChMaquilas.CheckedChanged
        Try
            Dim visible As Boolean
            visible = Not ChMaquilas.Checked

            ChTipoV.Visible = visible
            ChTipoC.Visible = visible
            TCliente.Visible = visible
            TProveedor.Visible = visible

            If Not visible Then
                CoTipo.SelectedIndex = 1
            Else
                CoTipo.SelectedIndex = 0
            End If

            ChFinalizado.Checked = visible
            ChEnRoss.Checked = Not visible

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks one imported sales note against STR and logs it to fLog only when it fails. It passes
    ''' when the STR document for this step exists, the line counts match, the quantity sums differ
    ''' by at most 0.01 and the document is not cancelled. Only SGI lines with a nonzero quantity
    ''' and STR non-pack lines with nonzero units or kilograms are counted. Purchases always fail
    ''' with a fixed text, and an exception shows the error and returns False.
    ''' </summary>
    Private Function ComprobarAlbaranEnStr(dr As DataRow, fLog As SW.FListaMensajes) As Boolean
        Try
            Dim ok As Boolean = True
            Dim codPedidoSGI As Integer = _Sesion.Db.A_Integer(dr("CO_ID"))
            Dim coStep As Integer = StrExtensiones.Extensiones.A_Integer(dr("CO_STEP").ToString)
            Dim lineaLog As String = "CO_ID:" & codPedidoSGI & "-" & Format(coStep, "000") & " "
            Dim coType As String = dr("CO_TYPE").ToString

            Select Case coType
                Case "C"
                    Dim codPedidoStr As String = AlbVDimeCodPedidoStr(codPedidoSGI, coStep)
                    If codPedidoStr = "" Then
                        lineaLog += "No encontrado en STR"
                        ok = False
                    Else
                        lineaLog += "STR:" & codPedidoStr
                    End If

                    Dim sql As String = "SELECT COUNT(L.CL_OR_ID),SUM(L.CL_NUM_TRAYS),SUM(L.CL_QTY_ACTUAL)"
                    sql += " FROM CNF_LINES L"
                    sql += " WHERE L.CL_OR_ID=" & codPedidoSGI.ToString
                    sql += " AND L.CL_OR_TYPE=" & _Sesion.Db.SQL.PonComillas(coType)
                    sql += " AND L.CL_OR_STEP=" & coStep.ToString
                    sql += " AND L.CL_QTY_ACTUAL<>0"

                    Dim DR_SGI As DataRow = ModGlobal._ST.Core.SGI.DB_Planta(_planta).DimeDataRow(sql)
                    If DR_SGI Is Nothing Then
                        lineaLog += " Error obteniendo líneas en SGI"
                        ok = False
                    Else
                        Dim nLineasSGI As Integer = StrExtensiones.Extensiones.A_Integer_O(DR_SGI(0))
                        Dim nCajasSGI As Double = StrExtensiones.Extensiones.A_Double_O(DR_SGI(1))
                        Dim QtySGI As Double = StrExtensiones.Extensiones.A_Double_O(DR_SGI(2))

                        ' The STR quantity per line is KG_REAL, or UD_REAL when KG_REAL is 0.
                        ' Example: SGI has 3 lines totalling 120.5; STR lines with 100 kg, 20 kg,
                        ' and 0 kg with 0.5 units also give 3 lines and 120.5, so the note passes.
                        sql = "SELECT COUNT(L.COD_ARTICULO),SUM(COALESCE(NULLIF(L.KG_REAL,0),L.UD_REAL)) QTY"
                        sql += " FROM " & ModGlobal._ST.Core.Empresa.Docs.AlbV.Lineas.Tabla & " L"
                        sql += " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                        sql += " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoStr)
                        sql += " AND (L.UD_REAL<>0 OR L.KG_REAL<>0) AND COALESCE(A.EsEnvase,0)=0"
                        Dim DR_STR As DataRow = _Sesion.Db.DimeDataRow(sql)
                        If DR_STR Is Nothing Then
                            lineaLog += " Error obteniendo líneas en STR"
                            ok = False
                        Else

                            Dim nLineasSTR As Integer = StrExtensiones.Extensiones.A_Integer_O(DR_STR(0))
                            Dim QtySTR As Double = StrExtensiones.Extensiones.A_Double_O(DR_STR(1))
                            If nLineasSGI = nLineasSTR AndAlso Math.Abs(QtySGI - QtySTR) <= 0.01 Then
                                lineaLog += " NºLineas:" & nLineasSTR.ToString
                                If StrT.Doc.AlbV.EstaAnulado(codPedidoStr) Then
                                    lineaLog += " ANULADO EN STR"
                                    ok = False
                                End If
                            Else
                                lineaLog += " NºLinSGI:" & nLineasSGI.ToString & " (" & Format(QtySGI, "0.##") & ")"
                                lineaLog += " NºLinSTR:" & nLineasSTR.ToString & " (" & Format(QtySTR, "0.##") & ")"
                                ok = False
                            End If
                        End If
                    End If
                Case Else
                    lineaLog += "No disponible en compras"
                    ok = False
            End Select

            If ok Then
                lineaLog = "OK-" & lineaLog
            Else
                lineaLog = "***ERROR***-" & lineaLog
            End If
            If Not ok Then fLog.NuevaLinea(lineaLog)
            Return ok
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Runs ComprobarAlbaranEnStr over the selected rows with a progress bar, then shows the
    ''' failures and the totals in a modal list. The state filter must be exactly state 6.
    ''' </summary>
    Private Sub BCompararConStr_Click(sender As Object, e As EventArgs) Handles BCompararConStr.Click
        Try
            Dim condEstado As String = CondicionEstado()
            If (condEstado = "(ALB.CO_SENT_HOST=6)") Then
                Dim TablaSeleccion As DataTable
                TablaSeleccion = _StrGrid.Seleccion()
                If TablaSeleccion Is Nothing Then
                    MsgBox("Seleccione los albaranes..")
                Else
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                    Dim nSeleccion As Integer = TablaSeleccion.Rows.Count
                    Dim f As New DorraLor.XF_BarraProgreso("Compr. STR", , nSeleccion)
                    f.Show()

                    Dim fLog As New SW.FListaMensajes
                    Dim nOk As Integer = 0
                    Dim nError As Integer = 0
                    Dim n As Integer = 0
                    For Each dr As DataRow In TablaSeleccion.Rows
                        n += 1
                        ' Progress shows the position as 'n/total', e.g. '3/10'.
                        f.Valor(n, n & "/" & nSeleccion)
                        If ComprobarAlbaranEnStr(dr, fLog) Then
                            nOk += 1
                        Else
                            nError += 1
                        End If
                    Next
                    fLog.NuevaLinea(nOk & " albaranes correctos")
                    If nError <> 0 Then
                        fLog.NuevaLinea(nError & " ALBARANES CON FALLOS")
                    End If
                    f.Close()
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    fLog.ShowDialog()
                End If
            Else
                MsgBox("Seleccione sólo los que están en STR")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the STR edit screen for the current row. Sales are found by step with
    ''' AlbVDimeCodPedidoStr; every other type is found through AlbCDimeCodPedidoStr from the origin
    ''' order.
    ''' </summary>
    Private Sub BEditarEnSTR_Click(sender As Object, e As EventArgs) Handles BEditarEnSTR.Click
        Try
            Dim condEstado As String = CondicionEstado()
            If (condEstado = "(ALB.CO_SENT_HOST=6)") Then
                Dim dr As DataRow
                dr = _StrGrid.FilaActual
                If dr Is Nothing Then
                    MsgBox("Seleccione los albaranes..")
                Else
                    Dim codPedidoSGI As Integer = _Sesion.Db.A_Integer(dr("CO_ID"))
                    Dim stepPedido As Integer = StrExtensiones.Extensiones.A_Integer(dr("CO_STEP").ToString)
                    Dim tipoPedido As String = dr("CO_TYPE").ToString

                    Select Case tipoPedido
                        Case "C"
                            Dim codPedidoStr As String = AlbVDimeCodPedidoStr(codPedidoSGI, stepPedido)
                            If codPedidoStr = "" Then
                                MsgBox("No encontrado en STR")
                            Else
                                ModGlobal._ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(codPedidoStr)
                            End If

                        Case Else
                            Dim codPedidoStr As String = AlbCDimeCodPedidoStr(codPedidoSGI, stepPedido)
                            If codPedidoStr = "" Then
                                MsgBox("No encontrado en STR")
                            Else
                                StrT.Doc.AlbC.PantallaEditar(codPedidoStr)
                            End If
                    End Select
                End If
            Else
                MsgBox("Seleccione sólo los que están en STR")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
