' Reads one company's sales-invoice lines for a date period and books them as one internal sales
' invoice to a configured client and one purchase invoice from a configured supplier. Settings are
' copied between My.Settings and the text boxes, and ConectarA3ERP opens the SQL connection in _DB
' and the CnxNax object in _A3, then fills the company combo. The _Conectado flag is the shared
' state: PermitirDatos turns on invoice generation only while it is True and locks the settings
' fields. BGenerarFras_Click then runs one grouped query through _DB, writes both invoices through
' _A3 line by line, and logs each outcome to ListaLog.
Imports SL
Imports SW
Imports PelvoTra
Imports a3ERPActiveX

Partial Public Class FMain
    ''' <summary>
    ''' True only when ConectarA3ERP got at least one company name back; PermitirDatos reads it to
    ''' enable or lock the controls.
    ''' </summary>
    Private _Conectado As Boolean
    ''' <summary>
    ''' Connection to the system database; it is used to look up the company database name and to
    ''' run the invoice-line query.
    ''' </summary>
    Private _DB As SW.__DB
    ''' <summary>
    ''' Built from the settings text boxes on each connect; the password is placed in it as plain
    ''' text.
    ''' </summary>
    Private _CadenaCnx As String
    ''' <summary>
    ''' Replaced on every connect and disposed both on reconnect and on disconnect, so only one
    ''' instance is held at a time.
    ''' </summary>
    Private _A3 As CnxNax

    Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            End
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Wires the keyboard helpers for the three date boxes and then connects straight away with the
    ''' saved settings, so the form can open already connected.
    ''' </summary>
    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(Me.TFechaFactura)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(Me.TPeriodoDesde)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(Me.TPeriodoHasta)

            ' Must run before ConectarA3ERP, which builds its connection string from the text
            ' boxes this fills.
            ConfiguracionLeer()
            ConectarA3ERP()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function ConfiguracionLeer() As Boolean
        Try
            Me.TServidorSql.Text = My.Settings.SqlServidor
            Me.TUsuarioSql.Text = My.Settings.SqlUsuario
            Me.TPasswordSql.Text = My.Settings.SqlPassword
            Me.TBaseDatosSistema.Text = My.Settings.BaseDatosSistema
            Me.TTipoContable.Text = My.Settings.TipoContable
            Me.TSqlFiltro.Text = My.Settings.SqlFiltro
            Me.TClienteInterno.Text = My.Settings.ClienteInterno
            Me.TProveedorInterno.Text = My.Settings.ProveedorInterno
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the text boxes back into My.Settings and calls Save, so the values are kept for later
    ''' runs on this machine; it returns False after showing the error if any step throws.
    ''' </summary>
    Private Function ConfiguracionGrabar() As Boolean
        Try
            My.Settings.SqlServidor = Me.TServidorSql.Text
            My.Settings.SqlUsuario = Me.TUsuarioSql.Text
            My.Settings.SqlPassword = Me.TPasswordSql.Text
            My.Settings.BaseDatosSistema = Me.TBaseDatosSistema.Text
            My.Settings.TipoContable = Me.TTipoContable.Text
            My.Settings.SqlFiltro = Me.TSqlFiltro.Text
            My.Settings.ClienteInterno = Me.TClienteInterno.Text
            My.Settings.ProveedorInterno = Me.TProveedorInterno.Text

            My.Settings.Save()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BConfiguracionGrabar_Click(sender As Object, e As EventArgs) Handles BConfiguracionGrabar.Click
        Try
            If Me.ConfiguracionGrabar() Then
                MsgBox("Configuración grabada correctamente EN ESTE EQUIPO")
            Else
                MsgBox("Error grabando configuración")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFechaFactura_Click(sender As Object, e As EventArgs) Handles BFechaFactura.Click
        Try
            Dim x As String = ""
            If SW.Util.MostrarCalendario(Me.TFechaFactura, x) Then
                Me.ColocarPeriodo()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the period to the whole calendar month of TFechaFactura. For any day in a month, f is
    ''' day 1 of that month, fa is day 1 of the next month, and fd is the day before fa. This gives
    ''' the right last day for months of 28, 29, 30 or 31 days. An empty or non-date invoice date
    ''' makes CDate throw, and the Catch handles it.
    ''' </summary>
    Private Function ColocarPeriodo() As Boolean
        Try
            ' The date is rebuilt from the text "01/" plus month and year, so this depends on the
            ' current culture reading dates day first.
            Dim f As Date = CDate("01/" & Format(CDate(TFechaFactura.Text), "MM/yyyy"))
            Dim fa As Date = DateAdd(DateInterval.Month, 1, f)
            Dim fd As Date = DateAdd(DateInterval.Day, -1, fa)

            Dim Sobreescribo As Boolean = False
            ' The user is asked only when a period start is already filled; an empty or invalid
            ' start is overwritten without asking.
            If IsDate(Me.TPeriodoDesde.Text) Then
                'Ya hay fechas
                If MsgBox("¿Actualizo las fechas del periodo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Sobreescribo = True
                End If
            Else
                Sobreescribo = True
            End If
            If Sobreescribo Then
                ' Format "d" writes the short date of the current culture, which is the form
                ' IsDate and CDate read back later.
                Me.TPeriodoDesde.Text = Format(f, "d")
                Me.TPeriodoHasta.Text = Format(fd, "d")
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BPeriodoDesde_Click(sender As Object, e As EventArgs) Handles BPeriodoDesde.Click
        SW.Util.MostrarCalendario(Me.TPeriodoDesde, "")
    End Sub

    Private Sub BPeriodoHasta_Click(sender As Object, e As EventArgs) Handles BPeriodoHasta.Click
        SW.Util.MostrarCalendario(Me.TPeriodoHasta, "")
    End Sub

    ''' <summary>
    ''' Shows a message only on success; ConectarA3ERP shows its own messages for the failure cases.
    ''' </summary>
    Private Sub BConectar_Click(sender As Object, e As EventArgs) Handles BConectar.Click
        If Me.ConectarA3ERP() Then
            MsgBox("Conexión correcta")
        End If
    End Sub

    ''' <summary>
    ''' Every control follows _Conectado: generation and disconnect need an open connection, while
    ''' the connection and filter settings can be edited only while disconnected. This keeps the
    ''' open connection matching what the boxes show.
    ''' </summary>
    Private Function PermitirDatos() As Boolean
        Try
            CoEmpresa.Enabled = _Conectado
            Me.BGenerarFras.Enabled = _Conectado
            Me.BConectar.Enabled = Not _Conectado
            Me.BDesconectar.Enabled = _Conectado
            Me.TServidorSql.Enabled = Not _Conectado
            Me.TUsuarioSql.Enabled = Not _Conectado
            Me.TPasswordSql.Enabled = Not _Conectado
            Me.TBaseDatosSistema.Enabled = Not _Conectado
            Me.TTipoContable.Enabled = Not _Conectado
            Me.TClienteInterno.Enabled = Not _Conectado
            Me.TProveedorInterno.Enabled = Not _Conectado
            Me.TSqlFiltro.Enabled = Not _Conectado
            Me.BConfiguracionGrabar.Enabled = Not _Conectado
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Finally block clears _Conectado and refreshes the controls even if Dispose throws, so
    ''' the form always ends up in the disconnected layout.
    ''' </summary>
    Private Function DesconectarA3ERP() As Boolean
        Try
            Me._DB = Nothing
            If _A3 IsNot Nothing Then
                _A3.Dispose()
            End If
            _A3 = Nothing
            Return True
        Catch ex As Exception
            Return False
        Finally
            _Conectado = False
            PermitirDatos()
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the database connects, CnxNax starts, and the company list has at
    ''' least one entry. A failed Iniciar or an empty list leaves _Conectado False without a
    ''' message, though _DB stays assigned.
    ''' </summary>
    Private Function ConectarA3ERP() As Boolean
        Try
            _Conectado = False

            ' Stops before building the connection and sends the user to the settings tab, without
            ' touching an existing _A3.
            If Me.TServidorSql.Text.Trim = "" Then
                MsgBox("No se ha indicado el servidor")
                Me.TabControl1.SelectedTab = TabConfiguracion
                Return False
            End If

            _CadenaCnx = "Server=" & Me.TServidorSql.Text & ";User=" & Me.TUsuarioSql.Text & ";Password=" & Me.TPasswordSql.Text & ";Database=" & Me.TBaseDatosSistema.Text

            _DB = New SW.__DB(SL.__DB.TiposConexion.SqlServerClient, _CadenaCnx, "A3", Nothing, "", "", 45, "")
            If Me._DB.Conectar() Then
                If _A3 IsNot Nothing Then
                    _A3.Dispose()
                    _A3 = Nothing
                End If
                ' TVersion must hold an integer; otherwise CInt throws and the Catch returns
                ' False.
                _A3 = New CnxNax(CInt(Me.TVersion.Text))
                If _A3.Iniciar() Then
                    Dim Lista() As String
                    Lista = Me._A3.EmpresaLista()

                    Me.CoEmpresa.Items.Clear()
                    For Each item In Lista
                        ' Set inside the loop so that an empty company list keeps the form
                        ' disconnected.
                        _Conectado = True
                        Me.CoEmpresa.Items.Add(item)
                    Next

                End If
            Else
                MsgBox("Error conectando a la base de datos")
                Me.TabControl1.SelectedTab = Me.TabConfiguracion
            End If
            ' Runs on every path past the server check, so the controls match the result whether
            ' the connection worked or not.
            PermitirDatos()

            Return _Conectado
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function



    ''' <summary>
    ''' Runs the whole generation: it finds the company database, queries the grouped lines, opens
    ''' both invoice headers, adds one line per row to each, and finalizes both. Each step that can
    ''' fail writes to ListaLog, and later steps are skipped.
    ''' </summary>
    Private Sub BGenerarFras_Click(sender As Object, e As EventArgs) Handles BGenerarFras.Click
        Try
            Dim sqlData As String

            Me.TabControl1.SelectedTab = Me.TabLog
            Me.ListaLog.Items.Add(Format(Now(), "HH:mm:ss") & " - Proceso iniciado")

            ' The combo shows the company description, so its database name is looked up in
            ' EMPRESAS by that description, with single quotes doubled to keep the literal intact.
            ' An empty result stops the run.
            Dim DBEmpresa = _DB.DimeValorCampo("SELECT DATABASENAME FROM EMPRESAS WHERE DESCRIPCION='" & Me.CoEmpresa.Text.Replace("'", "''") & "'")
            If DBEmpresa = "" Then
                ListaLog.Items.Add("*** ERROR OBTENIENDO LA BASE DE DATOS DE LA EMPRESA " & Me.CoEmpresa.Text)
            Else
                ' Groups by article, purchase price and both sets of cost centers, so one article
                ' gives several rows when its lines carry different cost centers. NULLIF turns
                ' zero total units into NULL instead of a division error.
                sqlData = "SELECT L.CODART,SUM(L.UNIDADES) UD ,SUM(L.BASE) BASEVENTA,SUM(L.BASE)/NULLIF(SUM(L.UNIDADES),0) PRECIOVENTA"
                sqlData &= ",L.CENTROCOSTE CCV1 ,L.CENTROCOSTE2 CCV2,L.CENTROCOSTE3 CCV3 "
                sqlData &= ",A.PRCCOMPRA,A.CENTROCOSTEC CCC1 ,A.CENTROCOSTEC2 CCC2 ,A.CENTROCOSTEC3 CCC3   "

                ' Tables are named as database..table, so the query runs on the system connection
                ' while reading the company's database.
                sqlData &= " FROM " & DBEmpresa & "..CABEFACV C"
                sqlData &= " JOIN " & DBEmpresa & "..LINEFACT L ON C.IDFACV =L.IDFACV"
                sqlData &= " JOIN " & DBEmpresa & "..ARTICULO A ON A.CODART =L.CODART  "

                ' The always-true condition lets the date condition and the optional filter be
                ' appended after it.
                sqlData &= " WHERE 0<1 "
                sqlData &= _DB.SQL.CondicionFechas("C.FECHA", Me.TPeriodoDesde.Text, Me.TPeriodoHasta.Text, True, False)
                If Me.TSqlFiltro.Text <> "" Then
                    ' The configured filter is pasted into the WHERE clause as it stands, so it
                    ' must be valid SQL over the aliases C, L and A.
                    sqlData &= " AND " & Me.TSqlFiltro.Text
                End If
                sqlData &= " GROUP BY L.CODART,A.PRCCOMPRA,A.CENTROCOSTEC ,A.CENTROCOSTEC2 ,A.CENTROCOSTEC3 "
                sqlData &= " ,L.CENTROCOSTE ,L.CENTROCOSTE2 ,L.CENTROCOSTE3"
                sqlData &= " ORDER BY L.CODART"

                Dim ds As DataSet = Nothing
                Dim dt As DataTable
                dt = _DB.DataTable(sqlData, ds, "Table", False)

                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    'Vale, comenzamos con la generación de facturas
                    _A3.EnlaceComprobar(True)
                    ' The selection is checked by comparing EmpresaActual with the combo text,
                    ' ignoring case; if they differ, nothing is written.
                    _A3.EmpresaSeleccionar(Me.CoEmpresa.Text, Nothing)
                    If _A3.EmpresaActual().ToUpper() = Me.CoEmpresa.Text.ToUpper Then
                        Dim FechaFactura As Date = CDate(Me.TFechaFactura.Text)
                        Dim FVOtrosCampos() As String = {"TIPOCONT", "OBSERVACIONES"}
                        Dim FVOtrosValores() As String = {Me.TTipoContable.Text, Me.TObservaciones.Text}
                        ' Both headers share the date, reference and the TIPOCONT and
                        ' OBSERVACIONES values. The first argument is False for the sales invoice
                        ' to TClienteInterno and True for the purchase invoice from
                        ' TProveedorInterno. If either comes back Nothing, no lines are written.
                        Dim FraV As Factura = Me._A3.FraNuevaCabecera(False, FechaFactura, Me.TClienteInterno.Text, Me.TReferencia.Text, FVOtrosCampos, FVOtrosValores, False, True, True, Nothing, Nothing)
                        Dim FraC As Factura = Me._A3.FraNuevaCabecera(True, FechaFactura, Me.TProveedorInterno.Text, Me.TReferencia.Text, FVOtrosCampos, FVOtrosValores, False, True, True, Nothing, Nothing)

                        If FraV Is Nothing Then
                            Me.ListaLog.Items.Add("Error grabando cabecera de factura de venta " & Format(FechaFactura, "dd/MM/yyyy") & " Cliente:" & Me.TClienteInterno.Text)
                        ElseIf FraC Is Nothing Then
                            Me.ListaLog.Items.Add("Error grabando cabecera de factura de compra " & Format(FechaFactura, "dd/MM/yyyy") & " Proveedor:" & Me.TProveedorInterno.Text)
                        Else

                            ' Counts rows processed, not lines saved. A failed line is shown and
                            ' skipped, but it still counts toward the total in the log.
                            Dim IV As Integer = 0
                            For Each fila As DataRow In dt.Rows
                                Dim Referencia As String = fila("CODART").ToString
                                Dim Uds As Double = SL.__DB.__A_Double(fila("UD"))
                                ' Both invoices are priced at the article's PRCCOMPRA and use the
                                ' summed units UD of the grouped row.
                                Dim Precio As Double = SL.__DB.__A_Double(fila("PRCCOMPRA"))
                                Dim CCC1 As String = fila("CCC1").ToString
                                Dim CCC2 As String = fila("CCC2").ToString
                                Dim CCC3 As String = fila("CCC3").ToString
                                Dim CCV1 As String = fila("CCV1").ToString
                                Dim CCV2 As String = fila("CCV2").ToString
                                Dim CCV3 As String = fila("CCV3").ToString

                                ' Builds parallel name and value arrays holding only the non-empty
                                ' cost centers, in order. For example, CCC1 empty, CCC2 "X" and
                                ' CCC3 "Y" give {"CENTROCOSTE2","CENTROCOSTE3"} and {"X","Y"}, and
                                ' indexCC ends at 1. If all three are empty, both arrays stay
                                ' Nothing.
                                Dim indexCC As Integer = -1
                                Dim CCCampos() As String = Nothing
                                Dim CCValores() As String = Nothing

                                If CCC1 <> "" Then
                                    indexCC += 1
                                    ReDim Preserve CCCampos(indexCC)
                                    ReDim Preserve CCValores(indexCC)
                                    CCCampos(indexCC) = "CENTROCOSTE"
                                    CCValores(indexCC) = CCC1
                                End If
                                If CCC2 <> "" Then
                                    indexCC += 1
                                    ReDim Preserve CCCampos(indexCC)
                                    ReDim Preserve CCValores(indexCC)
                                    CCCampos(indexCC) = "CENTROCOSTE2"
                                    CCValores(indexCC) = CCC2
                                End If
                                If CCC3 <> "" Then
                                    indexCC += 1
                                    ReDim Preserve CCCampos(indexCC)
                                    ReDim Preserve CCValores(indexCC)
                                    CCCampos(indexCC) = "CENTROCOSTE3"
                                    CCValores(indexCC) = CCC3
                                End If


                                ' Resets the index and repeats the same build for the cost centers
                                ' taken from the sales line.
                                indexCC = -1
                                Dim CCCamposV() As String = Nothing
                                Dim CCValoresV() As String = Nothing

                                If CCV1 <> "" Then
                                    indexCC += 1
                                    ReDim Preserve CCCamposV(indexCC)
                                    ReDim Preserve CCValoresV(indexCC)
                                    CCCamposV(indexCC) = "CENTROCOSTE"
                                    CCValoresV(indexCC) = CCV1
                                End If
                                If CCV2 <> "" Then
                                    indexCC += 1
                                    ReDim Preserve CCCamposV(indexCC)
                                    ReDim Preserve CCValoresV(indexCC)
                                    CCCamposV(indexCC) = "CENTROCOSTE2"
                                    CCValoresV(indexCC) = CCV2
                                End If
                                If CCV3 <> "" Then
                                    indexCC += 1
                                    ReDim Preserve CCCamposV(indexCC)
                                    ReDim Preserve CCValoresV(indexCC)
                                    CCCamposV(indexCC) = "CENTROCOSTE3"
                                    CCValoresV(indexCC) = CCV3
                                End If

                                ' Each line has its own Try, so one failing article shows an error
                                ' and the loop moves on to the next row instead of leaving both
                                ' invoices half built.
                                Try
                                    ' The sales invoice receives the cost centers read from the
                                    ' article's CENTROCOSTEC fields.
                                    Me._A3.FraNuevaLinea(FraV, "", Referencia, "", "", Precio, Uds, False, 999, 999,
                                                         999, 999, 0, 0, CCCampos, CCValores, Nothing, Nothing, Nothing, Nothing)

                                Catch ex As Exception
                                    SW.Util.MostrarError(ex, "ERROR GRABANDO LINEA FRAV: " & Referencia & " Precio:" & Precio & " Uds:" & Uds)
                                End Try


                                Try
                                    ' The purchase invoice receives the cost centers read from the
                                    ' sales line's CENTROCOSTE fields.
                                    Me._A3.FraNuevaLinea(FraC, "", Referencia, "", "", Precio, Uds, False, 999, 999,
                                                         999, 999, 0, 0, CCCamposV, CCValoresV, Nothing, Nothing, Nothing, Nothing)


                                Catch ex As Exception
                                    SW.Util.MostrarError(ex, "ERROR GRABANDO LINEA FRAC: " & Referencia & " Precio:" & Precio & " Uds:" & Uds)

                                End Try




                                IV += 1
                            Next


                            ' A total of 0 from FraFinalizar is logged as an error, so an invoice
                            ' that was finalized but really totals zero is reported the same way.
                            Dim TotalFraV As Double = Me._A3.FraFinalizar(FraV, 0, "", 0, 0, False, "", "", "")
                            Dim TotalFraC As Double = Me._A3.FraFinalizar(FraC, 0, "", 0, 0, False, "", "", "")
                            If Not TotalFraV = 0 Then
                                ListaLog.Items.Add("Factura de venta grabada correctamente con " & IV.ToString & " líneas")
                            Else
                                ListaLog.Items.Add("*** ERROR finalizando fra de venta")
                            End If
                            If Not TotalFraC = 0 Then
                                ListaLog.Items.Add("Factura de compra grabada correctamente con " & IV.ToString & " líneas")
                            Else
                                ListaLog.Items.Add("*** ERROR finalizando fra de compra")
                            End If
                        End If

                    Else
                        ListaLog.Items.Add("*** ERROR SELECCIONANDO EMPRESA: " & Me.CoEmpresa.Text & " ***" & _A3.EmpresaActual())
                    End If
                Else
                    ListaLog.Items.Add("*** NO HAY DATOS EN EL FILTRO ACTUAL ***")
                End If
            End If


            ' Logged on every path that does not throw, including the error paths above, so it
            ' marks the end of the run and not success.
            Me.ListaLog.Items.Add(Format(Now(), "HH:mm:ss") & " - Proceso finalizado")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDesconectar_Click(sender As Object, e As EventArgs) Handles BDesconectar.Click
        Me.DesconectarA3ERP()
    End Sub

    ''' <summary>
    ''' Recomputes the period whenever focus leaves the invoice date box, including after typing a
    ''' date by hand.
    ''' </summary>
    Private Sub TFechaFactura_Leave(sender As Object, e As EventArgs) Handles TFechaFactura.Leave
        Me.ColocarPeriodo()
    End Sub

    Private Sub TFechaFactura_RightToLeftChanged(sender As Object, e As EventArgs) Handles TFechaFactura.RightToLeftChanged

    End Sub

    Private Sub TFechaFactura_TextChanged(sender As Object, e As EventArgs) Handles TFechaFactura.TextChanged

    End Sub
End Class
