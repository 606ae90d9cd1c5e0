' Edits the quality-check record of a purchase delivery note, found by its order code, by loading
' one header row into the controls and writing it back with an UPDATE when the form closes. Load
' fills every verdict combo with three entries and then calls RellenaDatos, which maps the stored
' codes onto combo indexes. GrabarDatos applies the reverse mapping. RellenaDatos hides the
' temperature, pH and meat frames unless some line of the order has an article whose family type
' is 'C'. GrabarDatos skips the columns of any hidden frame, so that visibility also decides what
' gets saved. The same backup flag picks the table names for reading and for writing.
Imports StrExtensiones.Extensiones
Imports SW
Namespace StrTrazabilidad
''' <summary>
''' Quality-check window for one purchase order; the order and the table set are fixed when it is
''' built.
''' </summary>
Public Class FAlbCCalidad
    ''' <summary>
    ''' Order code, quoted into the WHERE clause of the lines query, the header read and the UPDATE.
    ''' </summary>
    Private ReadOnly _codPedidoCompra As String
    ''' <summary>
    ''' Passed to StrT.Doc.AlbC.Tabla for both the lines table ("L") and the header table ("C"), so
    ''' reads and writes target the same set.
    ''' </summary>
    Private ReadOnly _esBackup As Boolean
    ''' <summary>
    ''' Set in Load from the TecladoEnPantalla configuration parameter; any nonzero value enables
    ''' the double-click input boxes for pH and temperature.
    ''' </summary>
    Private TecladoEnPantalla As Boolean
    ''' <summary>
    ''' Only stores the arguments; nothing is read from the database until the Load event.
    ''' </summary>
    Public Sub New(codPedidoCompra_ As String, Optional esBackup_ As Boolean = False)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        '
        _codPedidoCompra = codPedidoCompra_
        _esBackup = esBackup_
    End Sub

    ''' <summary>
    ''' Saves first and then closes; the window closes whatever GrabarDatos returns.
    ''' </summary>
    Private Sub BCerrar_Click(eventSender As Object, eventArgs As EventArgs) Handles BCerrar.Click
        GrabarDatos()
        Close()
    End Sub
    Private Sub BListaObs_Click(eventSender As Object, eventArgs As EventArgs) Handles BListaObs.Click
        Try
            ' Offers the sorted descriptions of TB_COMPRAS_OBS_LISTA as choices for TObservacion;
            ' any exception here is discarded without a message.
            _ST.Core.Utilidades.Seleccionar(TObservacion, "SELECT DESCRIPCION FROM TB_COMPRAS_OBS_LISTA ORDER BY DESCRIPCION", "Seleccione observación", False, Nothing, "")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BTodoOk_Click(eventSender As Object, eventArgs As EventArgs) Handles BTodoOk.Click

        ' With On Error Resume Next, a failure on one combo does not stop the remaining
        ' assignments. Index 1 is "CORRECTO" because of the order in which Load adds the entries.
        On Error Resume Next
        CoTemp.SelectedIndex = 1
        CopH.SelectedIndex = 1
        CoConformacion.SelectedIndex = 1
        CoHomogeneidad.SelectedIndex = 1
        CoAspecto.SelectedIndex = 1
        CoColor.SelectedIndex = 1
        CoGrasa.SelectedIndex = 1
        CoTextura.SelectedIndex = 1
        CoEtiquetado.SelectedIndex = 1
        CoEmbalaje.SelectedIndex = 1
        CoIntegridad.SelectedIndex = 1
        CoCaducidad.SelectedIndex = 1
    End Sub
    Private Sub ChPhMedicion_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles ChPhMedicion.CheckStateChanged
        ' Only hides the field; GrabarDatos still writes TpH.Text whenever the pH frame is
        ' visible.
        TpH.Visible = ChPhMedicion.Checked
    End Sub
    Private Sub ChTempMedicion_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles ChTempMedicion.CheckStateChanged
        ' The check box shows or hides all five temperature controls together.
        TTemp.Visible = ChTempMedicion.Checked
        LTemp.Visible = ChTempMedicion.Checked
        TTempCamion.Visible = ChTempMedicion.Checked
        LTempCamion.Visible = ChTempMedicion.Checked
        LLTempCamion.Visible = ChTempMedicion.Checked
    End Sub
    Private Sub FAlbCCalidad_KeyDown(eventSender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F1 does nothing. F10 opens the observation list while it is enabled, which is only
            ' while the text is empty, and otherwise moves focus to the text box. F11 acts like
            ' the close button.
            Select Case e.KeyCode
                Case Keys.F1
                Case Keys.F10
                    If BListaObs.Enabled = True Then
                        BListaObs_Click(BListaObs, New EventArgs())
                    Else
                        TObservacion.Focus()
                    End If
                Case Keys.F11
                    BCerrar_Click(BCerrar, New EventArgs())
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FAlbCCalidad_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Try

            ' A nonzero integer value turns on the on-screen input boxes used by the double-click
            ' handlers.
            TecladoEnPantalla = _ST.Core.ParametroConfiguracion("TecladoEnPantalla").A_Integer <> 0
            '

            'rellenamos combos de calidad
            CoTemp.Items.Add("")
            ' Every combo receives the same three entries in the same order: 0 is blank, 1 is
            ' "CORRECTO" and 2 is "*** NO CONFORME ***". RellenaDatos, GrabarDatos and BTodoOk all
            ' depend on these positions.
            CoTemp.Items.Add("CORRECTO")
            CoTemp.Items.Add("*** NO CONFORME ***")
            CopH.Items.Add("")
            CopH.Items.Add("CORRECTO")
            CopH.Items.Add("*** NO CONFORME ***")
            CoConformacion.Items.Add("")
            CoConformacion.Items.Add("CORRECTO")
            CoConformacion.Items.Add("*** NO CONFORME ***")
            CoHomogeneidad.Items.Add("")
            CoHomogeneidad.Items.Add("CORRECTO")
            CoHomogeneidad.Items.Add("*** NO CONFORME ***")
            CoColor.Items.Add("")
            CoColor.Items.Add("CORRECTO")
            CoColor.Items.Add("*** NO CONFORME ***")
            CoGrasa.Items.Add("")
            CoGrasa.Items.Add("CORRECTO")
            CoGrasa.Items.Add("*** NO CONFORME ***")
            CoTextura.Items.Add("")
            CoTextura.Items.Add("CORRECTO")
            CoTextura.Items.Add("*** NO CONFORME ***")
            CoAspecto.Items.Add("")
            CoAspecto.Items.Add("CORRECTO")
            CoAspecto.Items.Add("*** NO CONFORME ***")
            CoEtiquetado.Items.Add("")
            CoEtiquetado.Items.Add("CORRECTO")
            CoEtiquetado.Items.Add("*** NO CONFORME ***")
            CoEmbalaje.Items.Add("")
            CoEmbalaje.Items.Add("CORRECTO")
            CoEmbalaje.Items.Add("*** NO CONFORME ***")
            CoCaducidad.Items.Add("")
            CoCaducidad.Items.Add("CORRECTO")
            CoCaducidad.Items.Add("*** NO CONFORME ***")
            CoIntegridad.Items.Add("")
            CoIntegridad.Items.Add("CORRECTO")
            CoIntegridad.Items.Add("*** NO CONFORME ***")
            ' Must run after the combos are filled; setting SelectedIndex 1 or 2 on an empty combo
            ' would throw.
            RellenaDatos()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TObservacion_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles TObservacion.TextChanged
        ' Keeps the list button usable only while no observation has been typed, which also steers
        ' the F10 key.
        If TObservacion.Text <> "" Then
            BListaObs.Enabled = False
        Else
            BListaObs.Enabled = True
        End If
    End Sub
    Private Sub TpH_DoubleClick(eventSender As Object, eventArgs As EventArgs) Handles TpH.DoubleClick
        Try
            ' Without the on-screen keyboard, double-clicking does nothing. When StrInputBox
            ' returns False, the field keeps its previous text.
            If TecladoEnPantalla Then
                Dim result As String
                result = TpH.Text
                If Not Util.StrInputBox("pH", result, False, False, "", False, False, True, False) Then Exit Sub
                TpH.Text = result
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TTemp_DoubleClick(eventSender As Object, eventArgs As EventArgs) Handles TTemp.DoubleClick
        Try
            If TecladoEnPantalla Then
                Dim result As String
                result = TTemp.Text
                ' Same pattern as the pH field, titled "Temperatura".
                If Not Util.StrInputBox("Temperatura", result, False, False, "", False, False, True, False) Then Exit Sub
                TTemp.Text = result
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the header row for the order into the controls and decides which quality frames are
    ''' shown.
    ''' </summary>
    Private Function RellenaDatos() As Boolean
        Try
            ' TOP 1 together with the filter TipoFamilia='C' yields 'C' when at least one line of
            ' the order belongs to a family of type 'C'; otherwise the lookup gives no 'C'.
            Dim SQL = "SELECT TOP 1 F.TipoFamilia FROM " + StrT.Doc.AlbC.Tabla("L", _esBackup) + " L"
            SQL += " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
            SQL += " JOIN TB_FAMILIAS F ON F.CODIGO=A.FAMILIA"
            SQL += " WHERE L.COD_PEDIDO=" & _codPedidoCompra.SQL_EntreComillas("'")
            SQL += " AND F.TipoFamilia='C'"
            ' The empty branch keeps the frames visible; only orders without such a line lose
            ' them.
            If _ST.Core.dbE.DimeValorCampo(SQL) = "C" Then
            Else
                ' Hiding these frames also removes their columns from the UPDATE built in
                ' GrabarDatos.
                FrTemp.Visible = False
                FrPh.Visible = False
                FrCarne.Visible = False
            End If

            SQL = "SELECT * FROM " & StrT.Doc.AlbC.Tabla("C", _esBackup) & " WHERE COD_PEDIDO=" & _codPedidoCompra.SQL_EntreComillas("'")
            Dim dt As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
            ' With no header row, an error is shown and the controls keep their defaults, with the
            ' combos still unselected.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Util.MostrarError(New Exception("NO ENCONTRADO"), "")
                Exit Function
            End If
            ' Only the first row is used, even if the order code matches several rows.
            With dt.Rows(0)
                TObservacion.Text = .Item("OBSERVACIONES").ToString()
                ChTempMedicion.Checked = _Sesion.Db.A_Boolean(.Item("CH_CL_TEMP"))
                TTemp.Text = .Item("CL_TEMP_TEXTO").ToString
                TTempCamion.Text = .Item("CL_TEMP_CAMION").ToString
                ' Stored codes map to indexes like this: "" becomes 0 (blank), "0" becomes 1
                ' (CORRECTO), and any other value becomes 2. For example, "1" or "7" both show as
                ' NO CONFORME.
                Select Case .Item("CL_TEMP_NO_APTO").ToString()
                    Case ""
                        CoTemp.SelectedIndex = 0
                    Case "0"
                        CoTemp.SelectedIndex = 1
                    Case Else
                        CoTemp.SelectedIndex = 2
                End Select
                ChPhMedicion.Checked = _Sesion.Db.A_Boolean(.Item("CH_CL_PH"))
                TpH.Text = .Item("CL_PH_TEXTO").ToString

                Select Case .Item("CL_PH_NO_APTO").ToString()
                    Case ""
                        CopH.SelectedIndex = 0
                    Case "0"
                        CopH.SelectedIndex = 1
                    Case Else
                        CopH.SelectedIndex = 2
                End Select
                ' The remaining verdict columns use the same "" / "0" / other mapping onto indexes
                ' 0, 1 and 2.
                Select Case .Item("CL_CONFORMACION").ToString()
                    Case ""
                        CoConformacion.SelectedIndex = 0
                    Case "0"
                        CoConformacion.SelectedIndex = 1
                    Case Else
                        CoConformacion.SelectedIndex = 2
                End Select
                Select Case .Item("CL_HOMOGENEIDAD").ToString()
                    Case ""
                        CoHomogeneidad.SelectedIndex = 0
                    Case "0"
                        CoHomogeneidad.SelectedIndex = 1
                    Case Else
                        CoHomogeneidad.SelectedIndex = 2
                End Select
                Select Case .Item("CL_ASPECTO").ToString()
                    Case ""
                        CoAspecto.SelectedIndex = 0
                    Case "0"
                        CoAspecto.SelectedIndex = 1
                    Case Else
                        CoAspecto.SelectedIndex = 2
                End Select
                Select Case .Item("CL_GRASA").ToString()
                    Case ""
                        CoGrasa.SelectedIndex = 0
                    Case "0"
                        CoGrasa.SelectedIndex = 1
                    Case Else
                        CoGrasa.SelectedIndex = 2
                End Select
                Select Case .Item("CL_TEXTURA").ToString()
                    Case ""
                        CoTextura.SelectedIndex = 0
                    Case "0"
                        CoTextura.SelectedIndex = 1
                    Case Else
                        CoTextura.SelectedIndex = 2
                End Select
                Select Case .Item("CL_COLOR").ToString()
                    Case ""
                        CoColor.SelectedIndex = 0
                    Case "0"
                        CoColor.SelectedIndex = 1
                    Case Else
                        CoColor.SelectedIndex = 2
                End Select
                Select Case .Item("CL_ETIQUETADO").ToString()
                    Case ""
                        CoEtiquetado.SelectedIndex = 0
                    Case "0"
                        CoEtiquetado.SelectedIndex = 1
                    Case Else
                        CoEtiquetado.SelectedIndex = 2
                End Select
                Select Case .Item("CL_INTEGRIDAD").ToString()
                    Case ""
                        CoIntegridad.SelectedIndex = 0
                    Case "0"
                        CoIntegridad.SelectedIndex = 1
                    Case Else
                        CoIntegridad.SelectedIndex = 2
                End Select
                Select Case .Item("CL_CADUCIDAD").ToString()
                    Case ""
                        CoCaducidad.SelectedIndex = 0
                    Case "0"
                        CoCaducidad.SelectedIndex = 1
                    Case Else
                        CoCaducidad.SelectedIndex = 2
                End Select
                Select Case .Item("CL_EMBALAJE").ToString()
                    Case ""
                        CoEmbalaje.SelectedIndex = 0
                    Case "0"
                        CoEmbalaje.SelectedIndex = 1
                    Case Else
                        CoEmbalaje.SelectedIndex = 2
                End Select

            End With

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function
    ''' <summary>
    ''' Builds one UPDATE for the header row from the visible frames plus the fields that are always
    ''' present, and returns True only when it runs successfully.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Try
            Dim num As String
            Dim SQL As String
            Dim aux As Integer
            ' Each clause below starts with a comma; the first comma is removed when the statement
            ' is assembled.
            SQL = ""
            If FrTemp.Visible = True Then
                ' CInt(True) is -1 in VB, so Math.Abs stores 1 for checked and 0 for unchecked.
                SQL += ",CH_CL_TEMP=" & Math.Abs(CInt(ChTempMedicion.Checked))
                SQL += ",CL_TEMP_TEXTO=" & _Sesion.Db.SQL.PonComillas(TTemp.Text)
                ' The truck temperature is converted to a number and written unquoted, while the
                ' other temperature field is written as quoted text.
                SQL += ",CL_TEMP_CAMION=" & _Sesion.Db.SQL.A_Numero(TTempCamion.Text.A_Double())
                ' This reverses the load mapping. Index 2 gives "1", index 1 gives "0", and index
                ' 0 or an unselected combo (-1) gives "". A stored "7" therefore comes back as "1"
                ' after a round trip.
                aux = CoTemp.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_TEMP_NO_APTO=" & _Sesion.Db.SQL.PonComillas(num)
            End If
            If FrPh.Visible = True Then
                SQL += ",CH_CL_PH=" & Math.Abs(CInt(ChPhMedicion.Checked))
                SQL += ",CL_PH_TEXTO=" & _Sesion.Db.SQL.PonComillas(TpH.Text)
                aux = CopH.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_PH_NO_APTO=" & _Sesion.Db.SQL.PonComillas(num)
            End If
            ' The six meat verdicts are written only while FrCarne is visible, so orders without a
            ' type 'C' line leave those columns untouched.
            If FrCarne.Visible = True Then
                aux = CoConformacion.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_CONFORMACION=" & _Sesion.Db.SQL.PonComillas(num)
                aux = CoColor.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_COLOR=" & _Sesion.Db.SQL.PonComillas(num)
                aux = CoHomogeneidad.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_HOMOGENEIDAD=" & _Sesion.Db.SQL.PonComillas(num)
                aux = CoGrasa.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_GRASA=" & _Sesion.Db.SQL.PonComillas(num)
                aux = CoAspecto.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_ASPECTO=" & _Sesion.Db.SQL.PonComillas(num)
                aux = CoTextura.SelectedIndex - 1
                If aux >= 0 Then num = aux.ToString Else num = ""
                SQL += ",CL_TEXTURA=" & _Sesion.Db.SQL.PonComillas(num)
            End If
            ' Labelling, packaging, integrity, expiry and observations are written for every
            ' order, so the SET list is never empty.
            aux = CoEtiquetado.SelectedIndex - 1
            If aux >= 0 Then num = aux.ToString Else num = ""
            SQL += ",CL_ETIQUETADO=" & _Sesion.Db.SQL.PonComillas(num)
            aux = CoEmbalaje.SelectedIndex - 1
            If aux >= 0 Then num = aux.ToString Else num = ""
            SQL += ",CL_EMBALAJE=" & _Sesion.Db.SQL.PonComillas(num)
            aux = CoIntegridad.SelectedIndex - 1
            If aux >= 0 Then num = aux.ToString Else num = ""
            SQL += ",CL_INTEGRIDAD=" & _Sesion.Db.SQL.PonComillas(num)
            aux = CoCaducidad.SelectedIndex - 1
            If aux >= 0 Then num = aux.ToString Else num = ""
            SQL += ",CL_CADUCIDAD=" & _Sesion.Db.SQL.PonComillas(num)

            SQL += ",OBSERVACIONES=" & _Sesion.Db.SQL.PonComillas(TObservacion.Text)
            ' The WHERE clause is appended first; the Substring(1) below then drops only the
            ' leading comma of the SET list.
            SQL += " WHERE COD_PEDIDO=" & _codPedidoCompra.SQL_EntreComillas("'")
            SQL = "UPDATE " & StrT.Doc.AlbC.Tabla("C", _esBackup) & " SET " + SQL.Substring(1)
            ' A failed execution falls through without an explicit return, giving the default
            ' False.
            If _Sesion.Db.EjecutarSql(SQL, False) Then Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
End Class
End Namespace
