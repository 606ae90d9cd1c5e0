' Handles the movement or processing of stored elements for a single owner, and for "Expedición"
' it also dispatches them. The owner comes from the lot fields through ColocaCliente. The user
' confirms the header with BAceptar, then moves elements between the in-deposit grid and the
' to-process grid. The MARCADO column of TB_DEPO_ELEM holds which elements are chosen, so it is
' the state shared by the grids and the summary. Every change to that column is followed by
' RellenaListas, which rebuilds all three views from the one filter in SqlCondi. BFinalizar then
' registers the process for every marked element, and for an expedition it also creates an exit
' header and takes each element out against it.
Imports NorsaNia.ClsDxHelper
Imports StrControles
Imports SW.Util
Imports StrLib
Imports CalriRia
Imports StrTrazabilidad
Imports DorraLor
Imports SW
Imports DrameZa
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Layout
Imports NorsaNia
Imports StrGeneradorArchivos
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports StrExtensiones.Extensiones
Imports StrPrint
Imports StrText
Imports StrVNC

Namespace StrTrazabilidad
Partial Public Class FDepoMovimiento
   Inherits DevExpress.XtraEditors.XtraForm

   ''' <summary>
   ''' Finds the distinct owner combinations of elements that are still in stock (COD_DEPO_S null)
   ''' and match the lot or lots typed in. It fills the owner combos only when exactly one
   ''' combination comes back.
   ''' </summary>
   Private Function ColocaCliente() As Boolean

      Try

         ' Or evaluates both sides, so the query runs when either lot box has text.
         If TLote.Text <> "" Or TLote2.Text <> "" Then
            ' buscamos si hay paletas en el depo
            Dim sSql As String = "SELECT DISTINCT C.TIPO_TERCERO,C.COD_TERCERO,C.COD_CENTRO"
            sSql += ",C.TipoPropietario,C.CodPropietario,C.CentroPropietario"
            sSql += " FROM TB_DEPO_ELEM E"
            sSql += " JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E"
            sSql += " WHERE E.COD_DEPO_S IS NULL"
            ' When both lots are given, both conditions are ANDed. An element must then match lot
            ' and lot2 together.
            If TLote.Text <> "" Then sSql += " AND E.LOTE=" & _Sesion.Db.SQL.PonComillas(TLote.Text)
            If TLote2.Text <> "" Then sSql += " AND E.LOTE2=" & _Sesion.Db.SQL.PonComillas(TLote2.Text)
            sSql += " ORDER BY COD_TERCERO"
            Dim dt As DataTable = _Sesion.Db.DataTable(sSql, Nothing, "Table", False)
            ' Two owners for the same lot give two rows, so the user only sees "2 clientes" and
            ' the combos are left as they were.
            If Not dt Is Nothing AndAlso dt.Rows.Count = 1 Then
               Dim dr As DataRow = dt.Rows(0)
               ' Column 4 is CodPropietario. When it is empty, the third-party columns 0 to 2 are
               ' used; otherwise the owner columns 3 to 5 are. Each combo text is copied into its
               ' matching label, and the rest of the form reads the labels, not the combos.
               Select Case dr.Item(4).ToString 'CodPropietario
                  Case ""
                     CoTipoTercero.Text = dr.Item(0).ToString
                     LCodTipoTercero.Text = CoTipoTercero.Text
                     CoTercero.Text = dr.Item(1).ToString
                     LCodTercero.Text = CoTercero.Text
                     CoCentro.Text = dr.Item(2).ToString
                     LCodCentro.Text = CoCentro.Text

                  Case Else
                     CoTipoTercero.Text = dr.Item(3).ToString
                     LCodTipoTercero.Text = CoTipoTercero.Text
                     CoTercero.Text = dr.Item(4).ToString
                     LCodTercero.Text = CoTercero.Text
                     CoCentro.Text = dr.Item(5).ToString
                     LCodCentro.Text = CoCentro.Text
               End Select
            Else
               ' A table with zero rows does not take this branch, so it reports "0 clientes"
               ' rather than "Cliente no encontrado".
               If dt Is Nothing Then
                  Util.DarMensaje("Cliente no encontrado")
               Else
                  Util.DarMensaje(dt.Rows.Count & " clientes")
               End If
            End If
         End If


      Catch ex As Exception

         MostrarError(ex, "")

      End Try

   End Function


   ''' <summary>
   ''' Pressing Enter in either lot box runs the owner lookup. Any exception here is swallowed.
   ''' </summary>
   Private Sub TLote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TLote.KeyDown, TLote2.KeyDown

      Try

         If e.KeyCode = Keys.Enter Then
            ColocaCliente()
         End If

      Catch ex As Exception

      End Try

   End Sub

   ''' <summary>
   ''' Leaving either box also runs the lookup, so pressing Enter and then tabbing out queries
   ''' twice.
   ''' </summary>
   Private Sub TLote_Leave(sender As Object, e As EventArgs) Handles TLote.Leave, TLote2.Leave

      ColocaCliente()

   End Sub

   ''' <summary>
   ''' When a process name is given, the process combo is fixed and the detail tabs stay disabled
   ''' until BAceptar turns them on. "Expedición" hides the waste check and shows the movement type.
   ''' Any other process takes the PosiblesMermas flag from the process table and hides the
   ''' expedition tab. With an empty name, the combo is filled so the user can choose.
   ''' </summary>
   Public Sub New(Proceso As String)

      ' Llamada necesaria para el diseñador.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      Form.Posicion.generarEventosMantenerPosicion(Me)

      _Proceso = Proceso

      If _Proceso <> "" Then
         CoProceso.Text = _Proceso
         CoProceso.Enabled = False
         XtraTabPageExpedicion.PageEnabled = False
         XtraTabPageDetalle.PageEnabled = False
         XtraTabPageObservacion.PageEnabled = False
         XtraTabPageResumen.PageEnabled = False
         If _Proceso = "Expedición" Then
            ChMermas.Visible = False
            CoTipoMovimiento.Visible = True
         Else
            Dim bMermas As Boolean = _Sesion.Depositos.DepProcesos.ValorCampo(_Proceso, "PosiblesMermas")
            ChMermas.Checked = bMermas
            XtraTabPageExpedicion.PageVisible = False
         End If
      Else
         _Sesion.Depositos.DepProcesos.WinRellenaCombo(CoProceso, False, "{OmitirAnulados}", "{CampoNombre}")
      End If

   End Sub

   Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click

      Try

         ' The centre may be empty, but both the third-party type and the code are required.
         If LCodTipoTercero.Text = "" Or LCodTercero.Text = "" Then
            MsgBox("Tercero incorrecto")
            Exit Sub
         End If

         ' Locking the header groups keeps the lot, process and owner fixed. SqlCondi reads them
         ' on every later refresh, so changing them would make the grids show a different set of
         ' elements.
         GrLote.Enabled = False
         GrLote2.Enabled = False
         GrProceso.Enabled = False
         GrCliente.Enabled = False
         BAceptar.Visible = False
         BCancelar.Visible = False
         XtraTabPageExpedicion.PageEnabled = True
         XtraTabPageDetalle.PageEnabled = True
         XtraTabPageObservacion.PageEnabled = True
         XtraTabPageResumen.PageEnabled = True
         If CoProceso.Text = "Expedición" Then
            XtraTabControl1.SelectedTabPage = XtraTabPageExpedicion
         Else
            XtraTabControl1.SelectedTabPage = XtraTabPageDetalle
         End If

         ' MARCADO is stored in the database, so marks made in an earlier session that never
         ' finished are still there. Unless the user asks to keep them, every mark under this
         ' third-party code is cleared here, matched by COD_TERCERO alone. The to-process grid
         ' then starts empty.
         If ChMantenerRegistrosDeExpedicionFallida.Checked Then

         Else

            Dim sSql As String = "UPDATE TB_DEPO_ELEM SET MARCADO=0 FROM TB_DEPO_ELEM E JOIN TB_DEPO_CAB_PROP P ON P.COD_DEPO=E.COD_DEPO_E WHERE E.MARCADO=1 AND P.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(LCodTercero.Text)
            _Sesion.Db.EjecutarSql(sSql, False)

         End If

         RellenaListas()

      Catch ex As Exception

         MostrarError(ex, "")

      End Try


   End Sub

   ''' <summary>
   ''' Builds the list of articles that still have stock with no exit date for the chosen owner, and
   ''' opens the selection dialog with TArticulo and its current text.
   ''' </summary>
   Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click

      Try

         If LCodTercero.Text = "" Then
            MsgBox("Seleccione antes el cliente!")
            Exit Sub
         End If

         Dim sSql As String = "SELECT DISTINCT P.COD_ARTICULO,A.NOMBRE"
         sSql += " FROM TB_DEPO_ELEM AS P"
         sSql += " JOIN TB_DEPO_CAB C ON P.COD_DEPO_E=C.COD_DEPO"
         sSql += " JOIN TB_DEPO_CAB_PROP PP ON PP.COD_DEPO=C.COD_DEPO"
         sSql += " JOIN ARTICULOS A ON A.COD_ARTICULO=P.COD_ARTICULO"
         sSql += " WHERE P.FECHA_SALIDA IS NULL"

         ' The article list is limited to the owner's customer and to items without an exit date.
         sSql &= " AND PP.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(LCodTipoTercero.Text) & " AND PP.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(LCodTercero.Text)
         ' An empty centre label matches only rows whose COD_CENTRO is NULL, not every centre.
         If LCodCentro.Text <> "" Then
            sSql &= " AND PP.COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(LCodCentro.Text) & " "
         Else
            sSql &= " AND PP.COD_CENTRO IS NULL"
         End If
         sSql &= " ORDER BY P.COD_ARTICULO"

         _ST.Core.Utilidades.W_Seleccion("DepoSelArticulo", "Defecto", TArticulo, sSql, TArticulo.Text, "Seleccione artículo", True, Nothing, "")

      Catch ex As Exception

      End Try

   End Sub

   ''' <summary>
   ''' Shared WHERE clause for both grids and the summary, so all three always agree on article,
   ''' owner, centre and lot. Each value is appended through DimeFiltroSucesivo with ";" passed as
   ''' the separator argument.
   ''' </summary>
   Private Function SqlCondi(Marcados As Boolean) As String

      Dim sSql As String = "E.COD_DEPO_S IS NULL"
      sSql += _Sesion.Db.SQL.DimeFiltroSucesivo("E", "COD_ARTICULO", TArticulo.Text, False, False, ";")
      sSql += _Sesion.Db.SQL.DimeFiltroSucesivo("P", "COD_TERCERO", LCodTercero.Text, False, False, ";")
      sSql += _Sesion.Db.SQL.DimeFiltroSucesivo("P", "TIPO_TERCERO", LCodTipoTercero.Text, False, False, ";")
      sSql += _Sesion.Db.SQL.DimeFiltroSucesivo("P", "COD_CENTRO", LCodCentro.Text, False, False, ";")

      ' The marked side needs MARCADO=1. The unmarked side uses COALESCE, so a NULL flag counts as
      ' 0 and newly entered elements show up in the deposit grid.
      If Marcados Then
         sSql += " AND E.MARCADO=1"
      Else
         sSql += " AND COALESCE(E.MARCADO,0)=0"
      End If

      ' The lot filters are added only when their boxes have text. The lot call passes True as the
      ' fifth argument, while every other call passes False.
      If TLote.Text <> "" Then sSql += _Sesion.Db.SQL.DimeFiltroSucesivo("E", "LOTE", TLote.Text, False, True, ";")

      If TLote2.Text <> "" Then sSql += _Sesion.Db.SQL.DimeFiltroSucesivo("E", "LOTE2", TLote2.Text, False, False, ";")

      Return sSql

   End Function

   ''' <summary>
   ''' Builds the element query for one grid. Marcados=True gives the to-process grid and False
   ''' gives the deposit grid.
   ''' </summary>
   Private Function SqlListaElementos(Marcados As Boolean) As String

      Dim sSql As String = "SELECT"
      ' The TOP limit applies only to the deposit grid, so every marked element always appears in
      ' the to-process grid. For example, TTop "50" gives "SELECT TOP 50 E.Id,..."; a value of 0
      ' or less adds no limit.
      If Not Marcados Then
         Dim iTop As Integer = TTop.Text.A_Integer
         If iTop > 0 Then sSql += " TOP " & iTop.ToString
      End If
      sSql += " E.Id,E.COD_ALMACEN IdCorto,E.FECHA_ENTRADA FechaEntrada,E.COD_DEPO_E AlbaranEntrada,E.LINEA_E LineaEntrada"
      sSql += ",E.COD_ARTICULO CodArticulo,A.Nombre,E.TARA Tara,E.BRUTO PesoBruto,E.BRUTO-E.TARA PesoNeto,E.N_BULTOS Bultos,E.DUA Dua"
      sSql += ",E.UBICACION Ubicacion,E.PASILLO Pasillo,E.ESTANTERIA Estanteria,E.Posicion,E.Lote,E.Lote2,E.Envase"
      sSql += ",E.Observacion,E.Usuario,E.FECHA_CREA FechaCreacion,E.COD_DEPO_S AlbaranSalida"
      ' UltimoProceso is the process with the latest FechaHora for the element. If the element has
      ' no process rows, it is NULL.
      sSql += ",(SELECT TOP 1 Proceso FROM TB_DEPO_ELEM_PROC WHERE ID=E.ID ORDER BY FechaHora DESC) UltimoProceso"
      sSql += " FROM TB_DEPO_ELEM E"
      sSql += " JOIN ARTICULOS A ON E.COD_ARTICULO=A.COD_ARTICULO"
      sSql += " JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E"
      sSql += " JOIN TB_DEPO_CAB_PROP P ON C.COD_DEPO=P.COD_DEPO"
      ' The LEFT JOIN is keyed on _Proceso, the value given to the constructor, not on the combo
      ' text. If the form was opened without a process, it joins on the empty string.
      sSql &= " LEFT JOIN TB_DEPO_ELEM_PROC PR ON PR.ID=E.ID AND PR.Proceso=" & _Sesion.Db.SQL.PonComillas(_Proceso)
      sSql &= " WHERE " & SqlCondi(Marcados)
      ' Elements that already have a row for this process are dropped only when ChOmitirProcesados
      ' is checked.
      If ChOmitirProcesados.Checked Then
         sSql += " AND PR.PROCESO IS NULL"
      End If
      ' Limits the list to elements whose most recent process equals LProcesoPrevio. The label's
      ' placeholder text "(ProcesoPrevio)" is treated the same as empty.
      If LProcesoPrevio.Text <> "" And LProcesoPrevio.Text <> "(ProcesoPrevio)" Then
         sSql += " AND (SELECT TOP 1 Proceso FROM TB_DEPO_ELEM_PROC WHERE ID=E.ID ORDER BY FechaHora DESC)=" & _Sesion.Db.SQL.PonComillas(LProcesoPrevio.Text)
      End If
      sSql += " ORDER BY E.ID"

      Return sSql

   End Function

   ''' <summary>
   ''' Refreshes all three views in this order. It is called after every change to MARCADO so that
   ''' the grids and the summary match the database.
   ''' </summary>
   Private Function RellenaListas() As Boolean

      RellenaListaEnDeposito()
      RellenaListaProcesar()
      RellenaResumen()

   End Function

   Private Function RellenaListaEnDeposito() As Boolean
      Try
         Dim sSql As String = SqlListaElementos(False)
         Return _StrGridDepo.RellenaLista(sSql)
      Catch ex As Exception
         MostrarError(ex, "")
      End Try
   End Function

   Private Function RellenaListaProcesar() As Boolean
      Try
         Dim sSql As String = SqlListaElementos(True)
         Return _StrGridProcesar.RellenaLista(sSql)
      Catch ex As Exception
         MostrarError(ex, "")
      End Try
   End Function

   ''' <summary>
   ''' Sums the marked elements per article. When the lot boxes are ticked, each lot column is added
   ''' to the SELECT, GROUP BY and ORDER BY, and it also picks the grid layout.
   ''' </summary>
   Private Function RellenaResumen() As Boolean

      Try
         Dim sCampo As String = "Defecto"
         Dim sCampos As String = ""

         ' For example, with both boxes ticked the layout becomes "Defecto_L_L2" and the extra
         ' columns become ",E.Lote,E.Lote2". Because sCampos starts with a comma, "ORDER BY
         ' E.COD_ARTICULO" & sCampos stays valid.
         If ChVerLote.Checked Then
            sCampo &= "_L"
            sCampos += ",E.Lote"
         End If
         If ChVerLote2.Checked Then
            sCampo &= "_L2"
            sCampos += ",E.Lote2"
         End If

         Dim sSql As String = "SELECT E.COD_ARTICULO CodArticulo,A.NOMBRE Nombre"
         ' Entry net weight is BRUTO minus TARA. Exit net weight uses the _S columns.
         sSql += ",SUM(E.N_BULTOS) Bultos,SUM(E.BRUTO-E.TARA) PesoNeto,SUM(E.BRUTO_S-E.TARA_S) PesoNetoSalida"
         sSql &= sCampos
         sSql += " FROM TB_DEPO_ELEM E"
         sSql += " JOIN ARTICULOS A ON A.COD_ARTICULO=E.COD_ARTICULO"
         sSql += " JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E"
         sSql += " JOIN TB_DEPO_CAB_PROP P ON C.COD_DEPO=P.COD_DEPO"
         sSql += " WHERE " & SqlCondi(True)
         sSql += " GROUP BY E.COD_ARTICULO,A.NOMBRE"
         sSql &= sCampos
         sSql += " ORDER BY E.COD_ARTICULO" & sCampos

         Return _StrGridResumen.RellenaLista(_StrGridResumen.TipoLista, sCampo, sSql, "")

      Catch ex As Exception
         MostrarError(ex, "")
      End Try

   End Function

   ''' <summary>
   ''' Cancelling is allowed only when the to-process grid is empty, so no marks are left in the
   ''' database. Otherwise the user is sent to the detail tab to move the elements back first.
   ''' </summary>
   Private Sub BCancelar2_Click(sender As Object, e As EventArgs) Handles BCancelar2.Click

      Try

         Dim dt As DataTable = _StrGridProcesar.DimeDT()
         If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            If MsgBox("¿Está seguro de que desea cancelar el proceso?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
               DialogResult = Windows.Forms.DialogResult.Cancel
               Close()
            End If
         Else
            MsgBox("Debe vaciar antes el grid de elementos a procesar")
            XtraTabControl1.SelectedTabPage = XtraTabPageDetalle
         End If

      Catch ex As Exception

      End Try

   End Sub

   ''' <summary>
   ''' Records the selected process for each row of the to-process grid, with the date, location and
   ''' remarks from the form.
   ''' </summary>
   Private Function RegistrarProceso() As Boolean

      Dim iBien As Integer = 0
      Dim iMal As Integer = 0
      Dim SubProceso As String = CoProceso.Text
      ' Assigning the text to a Date converts it implicitly. Text that is not a date throws, and
      ' the caller's Catch handles it.
      Dim dFecha As Date = TFecha.Text
      Dim sObs As String = TObservaciones.Text
      Dim sUbicacion As String = CoUbicacion.Text
      Dim dt As DataTable = _StrGridProcesar.DimeDT()
      For Each dr As DataRow In dt.Rows
         Dim sId As String = dr.Item("Id").ToString
         If _Sesion.Depositos.DepProcesos.RegistrarProceso(sId, dFecha, SubProceso, sUbicacion, sObs, "", Date.MinValue) Then
            iBien += 1
         Else
            iMal += 1
         End If
      Next

      ' Returns True only when at least one row succeeded and none failed. Rows that did register
      ' stay registered when others fail.
      If iBien > 0 And iMal = 0 Then
         Return True
      Else

      End If

   End Function

   ''' <summary>
   ''' Finishes the operation. A location and at least one row to process are required before
   ''' anything is written.
   ''' </summary>
   Private Sub BFinalizar_Click(sender As Object, e As EventArgs) Handles BFinalizar.Click

      Try

         Dim SubProceso As String = CoProceso.Text
         Dim dFecha As Date = TFecha.Text

         Dim iBien As Integer = 0
         Dim iMal As Integer = 0

         Dim sUbicacion As String = CoUbicacion.Text
         If sUbicacion = "" Then
            MsgBox("Ubicación incorrecta", MsgBoxStyle.Critical)
            Exit Sub
         End If
         Dim sObs As String = TObservaciones.Text
         Dim dt As DataTable = _StrGridProcesar.DimeDT()
         If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' For an expedition the process is registered first. Only when every row succeeds is
            ' the exit header created.
            If SubProceso = "Expedición" Then


               If RegistrarProceso() Then

                  ' The exit series comes from the deposit configuration. Every other header field
                  ' below is passed as an empty string or zero, except the currency "EUR" and the
                  ' flags Grabar "S", DimTransferencia "F" and DimPosPendFactura "S".
                  Dim CodAlbVSalidaSerie As String = StrT.Doc.Depo.DimeElementoConfiguracion("AlbVSalidaSerie")
                  Dim CodAlbOVSalidaSerie As String = ""
                  Dim CodOrden_Sal As String = ""
                  Dim CodPedido_Sal As String = ""
                  Dim CodAlbVEntradaSerie As String = ""
                  Dim CodAlbOVEntradaSerie As String = ""
                  Dim CodOrden_Ent As String = ""
                  Dim CodPedido_Ent As String = ""
                  Dim CodDeposito As String = ""
                  Dim CodProyecto As String = ""
                  Dim CodArticulo As String = ""
                  Dim CodTarifa As String = ""
                  Dim CodFormaVenta As String = ""
                  Dim DimTipo As String = ""
                  Dim Serial As String = ""
                  Dim TipoDacrtur As String = ""
                  Dim CodigoDacrtur As String = ""
                  Dim DimTransferencia As String = "F"
                  Dim DimIdAlbaran As String = ""
                  Dim DimOrigen As String = ""
                  Dim DimNumFila As String = ""
                  Dim DimPosPendFactura As String = "S"
                  Dim DimAmpliaDesc As String = ""
                  Dim DimRefCliente As String = ""
                  Dim DimNumPosQR As String = ""
                  Dim Grabar As String = "S"
                  Dim Factor As Double = 0
                  Dim Cantidad As Double = 0
                  Dim CantidadAlternativa As Double = 0
                  Dim Bultos As Double = 0
                  Dim CodMoneda As String = "EUR"
                  Dim Precio As Double = 0
                  Dim PteValorar As Double = 0
                  Dim CodScanner As String = ""
                  Dim UnidadesBase As Double = 0
                  Dim SuperficieEfectiva As Double = 0
                  Dim CodTipoEstadoMoneda As String = "EUR"
                  Dim ImporteEstado As Double = 0
                  Dim Observaciones As String = ""
                  Dim CodUbicacion_E As String = ""
                  Dim CodUbicacion_S As String = ""
                  Dim Lote As String = ""
                  Dim Lote2 As String = ""
                  Dim CodResponsable As String = ""
                  Dim MedidaNormalizada As String = ""

                  Dim CodDeposito_S As String = StrT.Doc.Depo.GrabarCabDeposito(Grabar, LCodTipoTercero.Text, LCodTercero.Text, LCodCentro.Text, CodAlbVSalidaSerie, dFecha, CodAlbOVSalidaSerie, CodOrden_Sal, CodPedido_Sal, CodAlbVEntradaSerie, CodAlbOVEntradaSerie, CodOrden_Ent, CodPedido_Ent, CodDeposito, CodProyecto, sUbicacion, sObs, CodArticulo, CodTarifa, CodFormaVenta, DimTipo, TipoDacrtur, CodigoDacrtur, Serial, DimIdAlbaran, DimOrigen, DimNumFila, DimTransferencia, DimPosPendFactura, DimAmpliaDesc, DimRefCliente, DimNumPosQR, Factor, Cantidad, CantidadAlternativa, Bultos, CodMoneda, Precio, PteValorar, CodScanner, UnidadesBase, SuperficieEfectiva, CodTipoEstadoMoneda, ImporteEstado, Observaciones, CodUbicacion_E, CodUbicacion_S, Lote, Lote2, CodResponsable, MedidaNormalizada)

                  ' An empty header code skips both the destination update and the element exits.
                  ' iBien then stays 0 and the form stays open.
                  If CodDeposito_S <> "" Then

                     ' The destination is written onto the new header only when a destination
                     ' third party was chosen.
                     If LDestTercero.Text <> "" Then

                        Dim sSql As String = "UPDATE TB_DEPO_CAB SET"
                        sSql &= " TIPO_DESTINAT=" & _Sesion.Db.SQL.PonComillas(LDestTipo.Text)
                        sSql &= ",DESTINATARIO=" & _Sesion.Db.SQL.PonComillas(LDestTercero.Text)
                        sSql &= ",NOMBRE_DESTINAT=" & _Sesion.Db.SQL.PonComillas(LDestTerceroNombre.Text)
                        sSql &= ",CENTRO_DESTINAT=" & _Sesion.Db.SQL.PonComillas(LDestCentro.Text)
                        sSql &= " WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDeposito_S)
                        _Sesion.Db.EjecutarSql(sSql, False)

                     End If

                     ' Each marked element is taken out against the new exit header. Successes and
                     ' failures are counted to decide whether to close.
                     For Each dr As DataRow In dt.Rows
                        Dim sId As String = dr.Item("Id").ToString
                        Dim sCodArticulo As String = dr.Item("CodArticulo").ToString
                        Dim AlbCodigo_S As String = ""
                        Dim Ref As String = ""
                        Dim Precio_S As Double = 0
                        Dim Bulto_S As Double = 0
                        Dim N_Bulto_S As Double = 0
                        Dim Peso_S As Double = 0
                        Dim Ubicacion_S As String = ""
                        Dim Pasillo_S As String = ""
                        Dim Estanteria_S As String = ""
                        If StrT.Doc.Depo.DaSalidaElemDepo(sId, CodDeposito_S, dFecha, AlbCodigo_S, Ref, Precio_S, Bulto_S, N_Bulto_S, Peso_S, Ubicacion_S, Pasillo_S, Estanteria_S) Then
                           iBien += 1
                        Else
                           iMal += 1
                        End If
                     Next

                  End If

                  ' Only when every exit succeeds is the end date checked, the delivery note
                  ' printed and the form closed with OK.
                  If iBien > 0 And iMal = 0 Then
                     StrT.Doc.Depo.ComprobarFechaFin(CodDeposito_S)
                     StrT.Doc.Depo.ImprimeAlbaranDepo(CodDeposito_S, "", False, False)
                     Me.DialogResult = Windows.Forms.DialogResult.OK
                     Me.Close()
                  Else

                  End If

               End If

            Else

               ' Any other process only registers the rows. The form closes with OK only when
               ' every row succeeded.
               If RegistrarProceso() Then
                  Me.DialogResult = Windows.Forms.DialogResult.OK
                  Me.Close()

               Else

               End If

            End If

         Else
            MsgBox("NO HAY LÍNEAS QUE PROCESAR!!!")
            Exit Sub
         End If

      Catch ex As Exception

         MostrarError(ex, "")

      End Try

   End Sub

   ''' <summary>
   ''' Sets MARCADO=1 for each selected deposit row, using the Id in column 0. After the refresh the
   ''' rows appear in the to-process grid. The change is written to the database at once.
   ''' </summary>
   Private Sub BBajar_Click(sender As Object, e As EventArgs) Handles BBajar.Click
      Dim dt As DataTable
      Try
         dt = _StrGridDepo.Seleccion()
         If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dt.Rows
               Dim sSql As String = "UPDATE TB_DEPO_ELEM SET MARCADO=1 WHERE ID=" & _Sesion.Db.SQL.PonComillas(dr.Item(0).ToString)
               _Sesion.Db.EjecutarSql(sSql, False)
            Next
            RellenaListas()
         End If
      Catch ex As Exception
         MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' The reverse of BBajar: clears MARCADO for each selected to-process row, which returns it to
   ''' the deposit grid.
   ''' </summary>
   Private Sub BSubir_Click(sender As Object, e As EventArgs) Handles BSubir.Click
      Dim dt As DataTable
      Try
         dt = _StrGridProcesar.Seleccion()
         If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dt.Rows
               Dim sSql As String = "UPDATE TB_DEPO_ELEM SET MARCADO=0 WHERE ID=" & _Sesion.Db.SQL.PonComillas(dr.Item(0).ToString)
               _Sesion.Db.EjecutarSql(sSql, False)
            Next
            RellenaListas()
         End If
      Catch ex As Exception
         MostrarError(ex, "")
      End Try

   End Sub

   ''' <summary>
   ''' Splits the current deposit row through the split dialog. Only the new part whose Id is
   ''' returned gets marked, so the original remainder stays in the deposit grid. An empty return
   ''' marks nothing and does not refresh.
   ''' </summary>
   Private Sub BBajarParte_Click(sender As Object, e As EventArgs) Handles BBajarParte.Click

      Try

         Dim dr As DataRow = _StrGridDepo.FilaActual()
         If dr Is Nothing Then
            MsgBox("Seleccione la fila a dividir")
            Exit Sub
         End If
         Dim IdOriginal As String = dr.Item(0).ToString
         Dim IdDividido As String = StrT.Doc.Depo.WinPantallaDividir(IdOriginal)
         If IdDividido <> "" Then
            Dim sSql As String = "UPDATE TB_DEPO_ELEM SET MARCADO=1 WHERE ID=" & _Sesion.Db.SQL.PonComillas(IdDividido)
            _Sesion.Db.EjecutarSql(sSql, False)
            RellenaListas()
         End If

      Catch ex As Exception

         MostrarError(ex, "")

      End Try

   End Sub

End Class
End Namespace
