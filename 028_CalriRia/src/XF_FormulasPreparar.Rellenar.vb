' Runs the screen where a formula is prepared: the constructor stores the core, the company's
' formula collection, the formula code and an optional quantity, and Load fills the header,
' series, lot and scale controls. Comenzar, given a positive quantity, assigns a new preparation
' code and calls Rellenar, which F5 and the refresh button also reach. Rellenar turns the typed
' quantity into a coefficient written to LCoef. The ingredient, FIFO stock and output grids read
' that label and LCodigoPreparado to build their queries, so both must be set before any grid is
' filled.
Imports SL.TrazaCore
Imports SL.Datos
Imports StrExtensiones

Partial Friend Class XF_FormulasPreparar
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Constructor"
    ''' <summary>
    ''' A cantidadPreparar_ of 0 means no quantity was given, and Load then replaces it with the
    ''' formula's own Cantidad field.
    ''' </summary>
    Public Sub New(ByVal core_ As __Core, ByVal codigoFormula_ As String, Optional ByVal cantidadPreparar_ As Double = 0)
        InitializeComponent()
        _core = core_
        _Formulas = _core.Empresa.Formulas
        _codigoFormula = codigoFormula_
        _CantidadPreparar = cantidadPreparar_
    End Sub

    Private Sub XF_FormulasPreparar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SW.Form.__Eventos.__KeyPress_CorrigeComa(TCantidadPreparar, False)
            SW.Form.__Eventos.__KeyPress_CorrigeComa(TTaraMP, False)
            SW.Form.__Eventos.__KeyPress_CorrigeComa(TBrutoMP, False)
            SW.Form.__Eventos.__KeyPress_CorrigeComa(TTaraPT, False)
            SW.Form.__Eventos.__KeyPress_CorrigeComa(TBrutoPT, False)
            LArticuloMP.Text = ""
            LNombreArticuloMP.Text = ""
            LInfoMP.Text = ""
            CargarEtiquetas()
            _core.Utilidades.Basculas.CargarBasculaActual(CoBasculas, CoTara, TPesoBruto, LPesoNeto, Nothing, Nothing, BPesoBruto, LPesoRecibido, LLTara)

            LInfoCom.Text = ""
            TPesoBruto.Text = ""
            ' An empty SeriePrepFormula parameter falls back to the series PF.
            Dim serieFormula As String = _core.ParametroConfiguracion("SeriePrepFormula")
            If serieFormula = "" Then
                serieFormula = "PF"
            End If
            LSerie.Text = serieFormula
            Dim ahora As Date = Now
            ' The lot is the two-digit year followed by the day number from Fecha.DiaJuliano_s,
            ' both taken from the same captured moment.
            Dim Lote As String = Format(ahora, "yy") & Fecha.DiaJuliano_s(ahora)
            LLote.Text = Lote

            'TITULO -----------------------------------
            LFormulaCodigo.Text = _codigoFormula
            LFormulaNombre.Text = _Formulas.DimeNombre(_codigoFormula)
            LUdPreparar.Text = _Formulas.ValorCampo(_codigoFormula, "Ud", True).ToString()
            If _CantidadPreparar = 0 Then
                _CantidadPreparar = A_Double_O(_Formulas.ValorCampo(_codigoFormula, "Cantidad"))
            End If
            ' This box holds the quantity Comenzar checks and Rellenar divides by the formula's
            ' Cantidad.
            TCantidadPreparar.Text = Format(_CantidadPreparar, "")

            TCantidadPreparar.Focus()
            TCantidadPreparar.SelectAll()

            ' Read once here; RellenarFIFO uses this value to enable the spice-store checkbox and
            ' to filter stock by location.
            _codubicacionEspecias = _core.ParametroConfiguracion("UbicacionEspecias")
            LCodUbicacionEspecias.Text = _codubicacionEspecias

            SW.Form.Posicion.Recuperar(Me, "_FormulaPr")

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Cerrar(False)
    End Sub

    ''' <summary>
    ''' Asks for confirmation and returns True only when the form was closed; with repetir the user
    ''' is first sent through a fresh preparation of the same formula.
    ''' </summary>
    Private Function Cerrar(ByVal repetir As Boolean) As Boolean
        Try
            Dim msg As String
            If repetir Then
                msg = "¿Está seguro de que desea cerrar la fórmula actual y empezar a preparar otra igual?"
            Else
                msg = "¿Está seguro de que desea cerrar?"
            End If
            If MsgBox(msg, vbYesNo) = vbYes Then

                If repetir Then
                    ' The new form gets the quantity currently typed, not the one this form opened
                    ' with; ShowDialog blocks until that form closes, and only then does this
                    ' hidden form close.
                    Dim f As New XF_FormulasPreparar(_core, _codigoFormula, TCantidadPreparar.Text.A_Double)
                    Visible = False
                    f.ShowDialog()
                End If

                Close()
                Return True
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub XF_FormulasPreparar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F5 refreshes the grids like the refresh button, and F11 closes after confirmation.
            Select Case e.KeyCode
                Case Keys.F5
                    Rellenar()
                Case Keys.F11
                    Cerrar(False)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BComenzar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BComenzar.Click
        Try
            Dim cantidad As Double = TCantidadPreparar.Text.A_Double
            ' Nothing happens unless the quantity is positive, so the tabs stay hidden and no
            ' preparation code is assigned.
            If cantidad > 0 Then
                BComenzar.Visible = False
                XtraTabC.Visible = True
                TCantidadPreparar.Enabled = False

                ' The code prefix is the workstation plus # plus the two-digit year, so counters
                ' restart per workstation and year.
                Dim codpreparacion As String = _core.Puesto & "#" & Format(Now, "yy")
                Dim s As String = "SELECT TOP 1 ParteOrigen FROM ELEM_RECEPCION"
                s &= " WHERE ParteOrigen LIKE " & _core.dbE.SQL.PonComillas(codpreparacion & "%")
                s &= " ORDER BY ParteOrigen DESC"
                ' Descending text order returns the highest existing code with this prefix; the
                ' fixed four-digit counter keeps text order equal to numeric order.
                Dim ultimo As String = _core.dbE.DimeValorCampo(s)
                If ultimo = "" Then
                    ultimo = codpreparacion & "0001"
                Else
                    ' Substring(6) keeps what follows the first six characters, which is the
                    ' counter when the prefix is six long: for "ABC#240007" it yields 7, giving
                    ' "ABC#240008".
                    Dim correlativo As Integer = ultimo.Substring(6).A_Integer + 1
                    ultimo = codpreparacion & Format(correlativo, "0000")
                End If
                LCodigoPreparado.Text = ultimo
                LBolsa.Text = "1"
                ' The code and coefficient must exist before the grids are filled, because their
                ' queries read them from the labels.
                Rellenar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the stock grid for the ingredient selected in the MP grid, oldest first; it returns
    ''' True when there is nothing to show.
    ''' </summary>
    Private Function RellenarFIFO() As Boolean
        Try
            ' The stock list and its checkbox matter only on the second tab page, so other pages
            ' skip the query.
            If (XtraTabMP.SelectedTabPageIndex <> 1) Then
                ChAlmacenEspecias.Visible = False
                Return True
            End If
            ChAlmacenEspecias.Visible = True
            If _codubicacionEspecias = "" Then
                ChAlmacenEspecias.Enabled = False
            End If

            If _strGridFifo Is Nothing Then
                _strGridFifo = New DorraLor.XtraGridManager(GridFifo, _core.dbE, "FormulaPrepFifo", "Evdebex")
            End If

            Dim codarticulo As String = ""
            ' With no ingredient grid yet or no selected row there is no article to look up, so
            ' the list is emptied instead.
            If _strGridMP Is Nothing Then
                _strGridFifo.VaciarLista()
                Return True
            End If
            Dim filaActual As DataRow = _strGridMP.FilaActual
            If filaActual Is Nothing Then
                _strGridFifo.VaciarLista()
                Return True
            End If


            codarticulo = filaActual.Item("CodArticulo").ToString

            '---------------------------------FIFO--------------------------------
            Dim sql As String
            sql = "SELECT E.Id"
            sql &= ",E.Cod_Articulo CodArticulo,A.Nombre"
            ' NULLIF turns a zero gross weight into NULL, so a record without a weighing shows no
            ' net rather than a negative tare.
            sql &= ",E.Num_Bultos Unidades,NULLIF(E.Peso_Bruto,0)-E.Tara Neto,E.Tara"
            sql &= ",E.COD_UBICACION [Ubicación],E.Lote,E.Lote2"
            sql &= ",E.Origen,E.FechaRec FechaRecepción,E.Fecha_PROD FechaProducción"
            sql &= ",E.Fecha_cad FechaCaducidad"

            sql &= " FROM ELEM_RECEPCION E"
            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=E.Cod_Articulo"

            sql &= " WHERE E.Cod_Articulo=" & _core.dbE.SQL.PonComillas(codarticulo)
            sql &= " AND E.Destino='Almacen'"
            ' The location filter applies only when the checkbox is ticked and a spice location is
            ' configured.
            If ChAlmacenEspecias.Checked Then
                If _codubicacionEspecias <> "" Then
                    sql &= _core.dbE.SQL.DimeFiltroSucesivo("E", "COD_UBICACION", _codubicacionEspecias, True, False, ";")
                End If
            End If

            ' Ordering by reception date, or production date when that is missing, lists the
            ' oldest stock first.
            sql &= " ORDER BY COALESCE(E.FechaRec,E.Fecha_Prod)"


            ' When RellenaLista fails the Try falls through, so the function returns False.
            If _strGridFifo.RellenaLista(sql) Then
                SeleccionarPT()
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists the formula's IN lines scaled to the prepared quantity, with the count, units and net
    ''' kilos already booked against this preparation.
    ''' </summary>
    Private Function RellenaMP() As Boolean
        Try
            If _strGridMP Is Nothing Then
                _strGridMP = New DorraLor.XtraGridManager(GridMP, _core.dbE, "FormulaPrepMP", "Evdebex")
            End If

            ' The coefficient is read back from the label Rellenar writes, so calling this before
            ' Rellenar uses whatever the label holds.
            Dim Coeficiente As Double = LCoef.Text.A_Double
            Dim coef As String = SL.__DB.__SQL.__A_Numero(Coeficiente)
            Dim sql As String = "SELECT L.TipoFormula,L.Formula,L.Version,L.Linea"
            sql &= ",L.Orden,L.CodArticulo,A.Nombre"
            sql &= ",L.Cantidad_IN*(" & coef & ") Cantidad,L.Ud_IN Ud"
            sql &= ",COUNT(E.ID) NumRegistros"
            sql &= ",SUM(E.NUM_BULTOS) NumeroUnidades"
            sql &= ",SUM(NULLIF(E.PESO_BRUTO,0)-E.TARA) kg"
            sql &= " FROM MRP_FormulasLin L"
            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodArticulo"
            ' LEFT JOIN with GROUP BY keeps lines with no booked records, showing NumRegistros 0
            ' and NULL totals.
            sql &= " LEFT JOIN ELEM_RECEPCION E ON E.COD_ARTICULO=L.CodArticulo"
            ' Ingredients consumed by this preparation carry its code in ParteDestino.
            sql &= " AND E.ParteDestino=" & _core.dbE.SQL.PonComillas(LCodigoPreparado.Text)
            sql &= " WHERE " & _Formulas.Condicion(_codigoFormula, "L") & " AND L.TipoLinea='IN'"
            sql &= " GROUP BY L.TipoFormula,L.Formula,L.Version,L.Linea"
            sql &= ",L.Orden,L.CodArticulo,A.Nombre"
            sql &= ",L.Cantidad_IN,L.Ud_IN"
            sql &= " ORDER BY L.Orden"
            Return _strGridMP.RellenaLista(sql)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same as RellenaMP but for OUT lines, scaled by the same coefficient.
    ''' </summary>
    Private Function RellenaPT() As Boolean
        Try
            If _strGridPT Is Nothing Then
                _strGridPT = New DorraLor.XtraGridManager(GridPT, _core.dbE, "FormulaPrepPT", "Evdebex")
            End If

            Dim Coeficiente As Double = LCoef.Text.A_Double
            Dim coef As String = SL.__DB.__SQL.__A_Numero(Coeficiente)
            Dim sql As String = "SELECT L.TipoFormula,L.Formula,L.Version,L.Linea"
            sql &= ",L.Orden,L.CodArticulo,A.Nombre"
            sql &= ",L.Cantidad_OUT*(" & coef & ") Cantidad,L.Ud_OUT Ud"
            sql &= ",COUNT(E.ID) NumRegistros"
            sql &= ",SUM(E.NUM_BULTOS) NumeroUnidades"
            sql &= ",SUM(NULLIF(E.PESO_BRUTO,0)-E.TARA) kg"
            sql &= " FROM MRP_FormulasLin L"
            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.CodArticulo"
            sql &= " LEFT JOIN ELEM_RECEPCION E ON E.COD_ARTICULO=L.CodArticulo"
            ' Products made by this preparation carry its code in ParteOrigen, the field Comenzar
            ' searches for the last counter.
            sql &= " AND E.ParteOrigen=" & _core.dbE.SQL.PonComillas(LCodigoPreparado.Text)
            sql &= " WHERE " & _Formulas.Condicion(_codigoFormula, "L") & " AND L.TipoLinea='OUT'"
            sql &= " GROUP BY L.TipoFormula,L.Formula,L.Version,L.Linea"
            sql &= ",L.Orden,L.CodArticulo,A.Nombre"
            sql &= ",L.Cantidad_OUT,L.Ud_OUT"
            sql &= " ORDER BY L.Orden"
            Return _strGridPT.RellenaLista(sql)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRefrescar.Click
        Rellenar()
    End Sub
    ''' <summary>
    ''' Scales the formula by dividing the typed quantity by the formula's Cantidad: preparing 125
    ''' of a formula defined for 50 gives 2.5, so an ingredient line of 4 shows 10.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            Dim cantidad As Double = TCantidadPreparar.Text.A_Double
            Dim cantidadMod As Double = A_Double_O(_Formulas.ValorCampo(LFormulaCodigo.Text, "Cantidad"))
            Dim coeficiente As Double
            ' A zero Cantidad would divide by zero, so the user is warned and the formula is shown
            ' unscaled.
            If cantidadMod = 0 Then
                MsgBox("La cantidad a preparar en la fórmula " & LFormulaCodigo.Text & " es cero")
                coeficiente = 1
            Else
                coeficiente = cantidad / cantidadMod
            End If
            LCoef.Text = Format(coeficiente, "")
            ' RellenaMP must run before RellenarFIFO, whose article comes from the MP grid's
            ' selected row; the results of all three calls are ignored.
            RellenaMP()
            RellenarFIFO()
            RellenaPT()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
#End Region

End Class
