' Loads the weighing scales configured for the current workstation into a 1-based array, fills the
' scale and tare combo boxes, and binds the chosen scale's data and form controls to a
' __BasculaActual object. CargarBasculaActual drives that sequence, and SeleccionaBascula later
' switches scale and restarts the polling timer. Tare lists come from the "Taras" configuration
' parameter or, when it is empty, from a default 0.0 to 2.0 range. Small wrapper classes run
' synchronisation templates in or out of process and choose a print report. The SGI part opens SGI
' databases, checks for blocked lots and copies traceability fields into production rows.
Imports StrExtensiones
Imports System.IO

Partial Public Class __Core

#Region "UTILIDADES"

    Partial Public Class __Utilidades

        Partial Public Class __BasculaActual

            Public Function MostrarPantallaTarasTactil(Optional ByRef respTara As Double = 0) As Boolean
                Try
                    ' Kept as a Static local, so the tare table is built on the first call and
                    ' reused by every later call. A later change to the "Taras" parameter is not
                    ' picked up by this method.
                    Static DWTaras As DataTable
                    If DWTaras Is Nothing Then
                        Dim txtTaras As String = _core.ParametroConfiguracion("Taras")

                        DWTaras = New DataTable("Taras")
                        'Crear columnas
                        DWTaras.Columns.Add("Tara")

                        If txtTaras <> "" Then
                            ' "Taras" is a ";"-separated list written with "." as decimal mark.
                            ' Each entry is localised and kept only if numeric: with a ","
                            ' separator, "0.5;1;x" gives rows for 0.5 and 1 in the weight format,
                            ' and "x" is dropped.
                            Dim Taras() As String = txtTaras.Split(";"c)
                            For Each tara As String In Taras
                                If SL.Sistema.SeparadorDecimal <> "." Then tara = tara.Replace(".", SL.Sistema.SeparadorDecimal)
                                If IsNumeric(tara) Then
                                    DWTaras.Rows.Add(Format(CDbl(tara), _formatoPeso))
                                End If
                            Next
                        Else
                            Dim tara As Double
                            tara = 0.0#
                            ' With no configured list, values run from 0.0 to 2.0 in steps of 0.1.
                            ' Rounding to one decimal in the test absorbs floating-point drift.
                            ' After twenty additions tara is slightly above 2, but it rounds to 2
                            ' and is still added, giving 21 values. The next step, about 2.1, ends
                            ' the loop.
                            Do While Math.Round(tara, 1) <= 2
                                DWTaras.Rows.Add(Format(tara, _formatoPeso))
                                tara = tara + 0.1
                            Loop
                        End If

                    End If
                    Dim S As New DorraLor.FSeleccionBotones("Seleccione la tara", DWTaras, 1, 1, 5)
                    If S.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' respTara is ByRef, so the caller receives the chosen tare, which is read
                        ' from z_SeleccionCodigo through A_Double. On cancel the method returns
                        ' False and leaves respTara unchanged.
                        respTara = S.z_SeleccionCodigo.A_Double
                        ' The bound tare control, when there is one, is updated to show the chosen
                        ' value in the weight format.
                        If Bascula_CoTara IsNot Nothing Then
                            Bascula_CoTara.Text = Format(respTara, _formatoPeso)
                        End If
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Public Function InterpretarDatosRecibidos(Datos As String) As Boolean
                Try
                    Dim DatosPasados As String = ""
                    ' Builds the character code of each received character, each preceded by "-"
                    ' and the list closed with a final "-". For example "AB" becomes "-65-66-".
                    ' Empty data gives no code list.
                    If Datos <> "" Then
                        For i As Integer = 0 To Datos.Length - 1
                            DatosPasados += "-" & Asc(Datos.Substring(i, 1))
                        Next
                        DatosPasados += "-"
                    End If

                    ' The message is a colour legend for the weight indicator, followed by the raw
                    ' data and its code list. The method returns True once the message box closes,
                    ' and False only if an exception is caught.
                    Dim Mensaje As String = ""
                    Mensaje += "Verde:     Peso recibido" & SW.Parametro.PonSaltoLinea
                    Mensaje += "Rojo:      Fallo solicitando/recibiendo peso" & SW.Parametro.PonSaltoLinea
                    Mensaje += "Amarillo:  No hay báscula configurada" & SW.Parametro.PonSaltoLinea & SW.Parametro.PonSaltoLinea
                    Mensaje += "Azul:      Solicitando/recibiendo peso" & SW.Parametro.PonSaltoLinea & SW.Parametro.PonSaltoLinea
                    Mensaje += "Ultimos datos recibidos:" & SW.Parametro.PonSaltoLinea
                    Mensaje += Datos & SW.Parametro.PonSaltoLinea
                    Mensaje += DatosPasados
                    MsgBox(Mensaje)

                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function


        End Class

        Public Class __Basculas
            Inherits NorsaNia.__Maestro
            ''' <summary>
            ''' Owning core, used for the connection, configuration parameters, weight format,
            ''' workstation and company database.
            ''' </summary>
            Dim _core As __Core

#Region "PROPIEDADES"

            ''' <summary>
            ''' Nothing until the first CargarBasculaActual, which replaces it with a new instance
            ''' on every call. RellenaComboBasculas and SeleccionaBascula write its DatosBascula, so
            ''' it must exist before they run.
            ''' </summary>
            Dim _BasculaActual As __Core.__Utilidades.__BasculaActual

            ReadOnly Property BasculaActual As __BasculaActual
                Get
                    Return _BasculaActual
                End Get
            End Property

            Dim _TiposBasculas As __TiposBasculas
            ReadOnly Property TiposBasculas As __TiposBasculas
                Get
                    ' Created on first access and reused afterwards.
                    If _TiposBasculas Is Nothing Then
                        _TiposBasculas = New __TiposBasculas(_core.Conexion)
                    End If
                    Return _TiposBasculas
                End Get
            End Property

            Public Structure EstructuraBascula
                Dim NumeroBascula As Integer
                Dim NombreBascula As String
                Dim TipoBascula As String
                Dim NumeroPuerto As Integer
                Dim ConfiguracionPuerto As String
                Dim CadenaSolicitudPeso As String
                Dim CaracteresAnular As String
                Dim CaracterInestable As String
                Dim Milisegundos As Integer
                Dim SegundosEsperaPesoInestable As Integer
                Dim TipoRegistro As __Empresa.__Produccion.__TiposRegistros.tiposRegistro
            End Structure

            ''' <summary>
            ''' Indexed from 1: CargarDatosBasculas never fills slot 0, and entries
            ''' 1..NumeroBasculas hold the rows in scale order. Combo index i corresponds to element
            ''' i+1.
            ''' </summary>
            Public BasculasEquipo As EstructuraBascula()

#End Region

#Region "PROPIEDADES"

            ''' <summary>
            ''' Count of loaded scales. Zero means nothing is loaded yet or none was found, and it
            ''' makes CargarDatosBasculas query again.
            ''' </summary>
            Property NumeroBasculas As Integer
            Property NumBasculaActual As Integer

#End Region

            Friend Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "Basculas", Crear_DD("TB_BASCULAS", "BC", "", "Puesto,Bascula", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 3), "Básculas", 0, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                _core = core_
            End Sub
            ''' <summary>
            ''' Attached to the KeyPress events of the gross-weight and tare controls. Any exception
            ''' from KeyPress_CorrigeComa is swallowed, so typing is not interrupted.
            ''' </summary>
            Private Sub Casilla_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
                Try
                    SW.Form.__Eventos.KeyPress_CorrigeComa(e)
                Catch ex As Exception
                End Try
            End Sub

            Public Function CargarBasculaActual(ByRef CoBasculas As ComboBox, CoTara As Control, ByRef TPesoBruto As TextBox, ByRef LPesoNeto As Label, ByRef TUd As TextBox, ByRef TimerPeso As System.Windows.Forms.Timer,
                                                LBruto As Control, ByRef LPesoRecibido As Label, Optional LTara As Label = Nothing) As Boolean
                Try
                    Dim rBascula As Boolean = False
                    ' Removing each handler before adding it keeps a single handler per control
                    ' when CargarBasculaActual is called repeatedly on the same form.
                    RemoveHandler TPesoBruto.KeyPress, AddressOf Casilla_KeyPress
                    RemoveHandler CoTara.KeyPress, AddressOf Casilla_KeyPress
                    AddHandler TPesoBruto.KeyPress, AddressOf Casilla_KeyPress
                    AddHandler CoTara.KeyPress, AddressOf Casilla_KeyPress

                    ' When a scale is already bound, its timer is stopped so it does not fire
                    ' against the instance about to be replaced. On the first call the scale data
                    ' are loaded instead.
                    If _BasculaActual IsNot Nothing Then
                        If _BasculaActual.Bascula_TimerPeso IsNot Nothing Then
                            _BasculaActual.Bascula_TimerPeso.Stop()
                        End If
                    Else
                        CargarDatosBasculas()
                    End If

                    ' SelectedIndex is 0-based and BasculasEquipo 1-based, so adding 1 maps one to
                    ' the other. No selection (-1) gives 0, and the current scale then becomes an
                    ' empty structure numbered 0.
                    _NumBasculaActual = CoBasculas.SelectedIndex + 1
                    Dim DatosBasculaActual As EstructuraBascula
                    If _NumBasculaActual > 0 Then
                        DatosBasculaActual = BasculasEquipo(_NumBasculaActual)
                    Else
                        _NumBasculaActual = 0
                        DatosBasculaActual = New EstructuraBascula
                        DatosBasculaActual.NumeroBascula = 0
                    End If
                    ' The instance must exist before RellenaComboBasculas runs, because that
                    ' method assigns its DatosBascula from the entry at _NumBasculaActual.
                    _BasculaActual = New __BasculaActual(_core, DatosBasculaActual)
                    With _BasculaActual
                        .Bascula_CoBasculas = CoBasculas
                        .Bascula_LTara = LTara
                        .Bascula_CoTara = CoTara
                        .Bascula_TPesoBruto = TPesoBruto
                        .Bascula_LPesoNeto = LPesoNeto
                        .Bascula_TimerPeso = TimerPeso
                        .Bascula_TUd = TUd
                        .Bascula_LBruto = LBruto
                        .Bascula_LPesoRecibido = LPesoRecibido
                    End With

                    RellenaComboBasculas(CoBasculas)

                    ' The tare list is filled only when the tare control is a ComboBox. Other
                    ' controls just receive text.
                    If TypeOf CoTara Is ComboBox Then RellenaComboTaras(CoTara)

                    ' The method's result is the one from AsignaEventosBasculas. Gross weight and
                    ' tare both start at 0 in the core's weight format.
                    rBascula = _BasculaActual.AsignaEventosBasculas()
                    TPesoBruto.Text = Format(0, _core.FormatoPeso)
                    CoTara.Text = TPesoBruto.Text

                    Dim taraDefecto As String = _core.ParametroConfiguracion("TaraDefecto")
                    ' With a separator other than ".", commas in TaraDefecto are removed first and
                    ' dots then become the local separator. For example, with ",", "1,250.5"
                    ' becomes "1250,5". A non-numeric value leaves the tare at zero.
                    If SL.Sistema.SeparadorDecimal <> "." Then
                        taraDefecto = taraDefecto.Replace(",", "")
                        taraDefecto = taraDefecto.Replace(".", SL.Sistema.SeparadorDecimal)
                    End If
                    If IsNumeric(taraDefecto) Then
                        CoTara.Text = taraDefecto
                    End If
                    Return rBascula

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Needs the scales loaded and _BasculaActual created by CargarBasculaActual. It stops
            ''' polling, swaps the bound scale data, and restarts the timer with that scale's
            ''' Milisegundos. For example, 500 sets Interval to 500 and starts the timer. With 0 or
            ''' less the timer stays stopped.
            ''' </summary>
            Public Function SeleccionaBascula(CoBasculas As ComboBox, TimerPeso As System.Windows.Forms.Timer) As Boolean
                Try
                    If TimerPeso IsNot Nothing Then TimerPeso.Stop()
                    _NumBasculaActual = CoBasculas.SelectedIndex + 1
                    Dim milisegundosBascula As Integer = BasculasEquipo(_NumBasculaActual).Milisegundos

                    _BasculaActual.DatosBascula = BasculasEquipo(_NumBasculaActual)
                    If milisegundosBascula > 0 Then
                        If TimerPeso IsNot Nothing Then
                            TimerPeso.Interval = milisegundosBascula
                            TimerPeso.Start()
                        End If
                    End If
                    Return True

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Uses the same parsing as the touch tare dialog, but rebuilds from the parameter on
            ''' every call and formats with _core.FormatoPeso. The combo is cleared first, so
            ''' repeated calls do not duplicate entries.
            ''' </summary>
            Public Function RellenaComboTaras(ComboTaras As ComboBox) As Boolean
                Try
                    Dim txtTaras As String = _core.ParametroConfiguracion("Taras")

                    ComboTaras.Items.Clear()

                    If txtTaras <> "" Then
                        Dim Taras() As String = txtTaras.Split(";"c)
                        For Each tara As String In Taras
                            If SL.Sistema.SeparadorDecimal <> "." Then tara = tara.Replace(".", SL.Sistema.SeparadorDecimal)
                            If IsNumeric(tara) Then
                                ComboTaras.Items.Add(Format(CDbl(tara), _core.FormatoPeso))
                            End If
                        Next
                    Else
                        Dim tara As Double
                        tara = 0.0#
                        Do While Math.Round(tara, 1) <= 2
                            ComboTaras.Items.Add(Format(tara, _core.FormatoPeso))
                            tara = tara + 0.1
                        Loop
                    End If

                    Return True

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Each label is NumeroBascula passed through STR_PonEspacios(5, False, False),
            ''' followed by the name, "-" and the type. With no scales the combo is hidden and False
            ''' is returned. With exactly one scale the combo is disabled.
            ''' </summary>
            Public Function RellenaComboBasculas(ComboBasculas As ComboBox) As Boolean
                Try
                    ComboBasculas.Items.Clear()

                    ' CargarDatosBasculas returns at once when scales are already loaded, so a
                    ' query runs only on first use or while none have been found.
                    CargarDatosBasculas()
                    If NumeroBasculas <= 0 Then
                        ComboBasculas.Visible = False
                        Return False
                    Else
                        For i As Integer = 1 To NumeroBasculas
                            Dim NumeroNombre As String = (Format(BasculasEquipo(i).NumeroBascula, "").STR_PonEspacios(5, False, False)) & BasculasEquipo(i).NombreBascula & "-" & BasculasEquipo(i).TipoBascula
                            ComboBasculas.Items.Add(NumeroNombre)
                        Next
                        If NumeroBasculas = 1 Then ComboBasculas.Enabled = False
                    End If
                    If ComboBasculas.Items.Count > 0 Then
                        ' Restores the selection to _NumBasculaActual, or to the first scale when
                        ' it is unset, and syncs the bound scale's data to match.
                        If _NumBasculaActual <= 0 Then _NumBasculaActual = 1
                        ComboBasculas.SelectedIndex = _NumBasculaActual - 1
                        _BasculaActual.DatosBascula = BasculasEquipo(_NumBasculaActual)
                    End If
                    Return True

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Public Function CargarDatosBasculas() As Boolean
                Try
                    ' Loads only once: any non-zero NumeroBasculas returns True without a query.
                    If NumeroBasculas <> 0 Then Return True

                    Dim sqlB As String
                    ' Joins each scale to its type row and keeps only the scales of the current
                    ' Puesto, ordered by scale number, so array positions follow that order.
                    sqlB = "SELECT B.Bascula,B.TIPO_BASCULA,B.Puerto,B.Configuracion,T.CadenaSolicitud,B.Nombre,B.Milisegundos"
                    sqlB += ",T.CaracteresAnular,T.CaracterInestable,T.SegundosEsperaPesoEstable,B.TipoRegistro "
                    sqlB += " FROM " & _core.dbE.SQL.ColocarPrefijoTabla("TB_BASCULAS") & " B," & _core.dbE.SQL.ColocarPrefijoTabla("TB_BASCULAS_TIPOS") & " T"
                    sqlB += " WHERE B.TIPO_BASCULA=T.TIPO_BASCULA"
                    sqlB += " AND B.Puesto=" & _core.Puesto.SQL_EntreComillas("'")
                    sqlB += " ORDER BY B.Bascula"

                    Dim DatosLeidos As DataTable = _core.dbE.DataTable(sqlB, Nothing, "Table", False)

                    If DatosLeidos Is Nothing OrElse DatosLeidos.Rows.Count = 0 Then
                        ' With no rows NumeroBasculas is still 0, so the array keeps only the
                        ' unused slot 0 and the next call queries again.
                        ReDim Preserve BasculasEquipo(NumeroBasculas)
                    Else
                        NumeroBasculas = DatosLeidos.Rows.Count
                        ' Sized Count+1 so slot 0 stays empty. For example, 3 rows give indices
                        ' 0..3, with the data in 1..3.
                        ReDim Preserve BasculasEquipo(NumeroBasculas)
                        Dim i As Integer = 0
                        For Each row As DataRow In DatosLeidos.Rows
                            i = i + 1
                            With BasculasEquipo(i)
                                ' Columns are read by position, matching the order of the SELECT
                                ' list. Numeric text is converted with A_Integer, and the seconds
                                ' column with A_Integer_O on the raw value.
                                .NumeroBascula = row(0).ToString.A_Integer()
                                .TipoBascula = row(1).ToString()
                                .NumeroPuerto = row(2).ToString.A_Integer()
                                .ConfiguracionPuerto = row(3).ToString()
                                .CadenaSolicitudPeso = row(4).ToString()
                                ' The request string, cancel characters and unstable marker are
                                ' each passed through STR_ReemplazaCodigosAscii with the "@<" and
                                ' ">" delimiters before being stored.
                                .CadenaSolicitudPeso = .CadenaSolicitudPeso.STR_ReemplazaCodigosAscii("@<", ">")
                                .NombreBascula = row(5).ToString()
                                .Milisegundos = row(6).ToString.A_Integer()
                                .CaracteresAnular = row(7).ToString()
                                .CaracteresAnular = .CaracteresAnular.STR_ReemplazaCodigosAscii("@<", ">")
                                .CaracterInestable = row(8).ToString()
                                .CaracterInestable = .CaracterInestable.STR_ReemplazaCodigosAscii("@<", ">")
                                .SegundosEsperaPesoInestable = StrExtensiones.Extensiones.A_Integer_O(row(9))
                                .TipoRegistro = _core.Empresa.Produccion.TiposRegistros.DimeTipoRegistro(row(10).ToString())
                            End With
                        Next
                    End If

                    ' After loading, the first scale becomes current, and an already bound scale
                    ' object receives that scale's data.
                    If NumeroBasculas > 0 Then
                        _NumBasculaActual = 1
                        If _BasculaActual IsNot Nothing Then
                            _BasculaActual.DatosBascula = BasculasEquipo(_NumBasculaActual)
                        End If
                    Else
                        _NumBasculaActual = 0
                        NumeroBasculas = 0
                    End If

                    Return True

                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function
        End Class

        Public Class __TiposBasculas
            Inherits NorsaNia.__Maestro

            Friend Sub New(cnx As NorsaNia.__Conexion)
                MyBase.New(cnx, "TiposBasculas", Crear_DD("TB_BASCULAS_TIPOS", "BCT", "", "Tipo_Bascula", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), "Tipos de básculas", 0, NorsaNia.__Conexion.BasesDeDatos.Empresa)
            End Sub
        End Class

        Public Class __Sincro
            Private _core As __Core
            Public Sub New(core_ As __Core)
                _core = core_
            End Sub

            Dim _ss As StrSincro.ClSincro
            ''' <summary>
            ''' Runs out of process when noEsperar is set or SincroEnOtroProceso is true, and only
            ''' if the executable from DimeRutaStrSincro exists. It passes the template and
            ''' condition as space-separated arguments, minimised without focus and without waiting,
            ''' and returns True at once whatever the outcome. If the executable is missing, the
            ''' call falls through to the in-process run, which blocks even when noEsperar was
            ''' requested.
            ''' </summary>
            Public Function EjecutarSincro(plantilla As String, condi As String, Optional noEsperar As Boolean = False) As Boolean
                Dim pr As String
                If noEsperar OrElse _core.ParametroConfiguracion("SincroEnOtroProceso").A_Boolean Then
                    pr = _core.Utilidades.DimeRutaStrSincro()
                    If File.Exists(pr) Then
                        Shell(pr & " " & plantilla & " " & condi, AppWinStyle.MinimizedNoFocus, False, -1)
                        Return True
                    End If
                End If

                ' The ClSincro instance is created once and reused. dbE is given as both database
                ' arguments.
                If _ss Is Nothing Then _ss = New StrSincro.ClSincro
                Return _ss.EjecutarPlantilla(_core.dbE, _core.dbE, plantilla, condi, "", "")
            End Function
        End Class

        Public Class __Informes
            Private _core As __Core
            Public Sub New(core_ As __Core)
                _core = core_
            End Sub
            ''' <summary>
            ''' Creates a print control on the company database on each call and returns whatever
            ''' SeleccionaInforme_Imprimir yields for the given filter.
            ''' </summary>
            Public Function SeleccionaInformeDX(Optional Filtro As String = "") As DrameZa.ControlImpresion.ConfiguracionImpresion
                Dim cp As New DrameZa.ControlImpresion(_core.dbE)
                Return cp.SeleccionaInforme_Imprimir(Filtro, "")
            End Function
        End Class
    End Class
#End Region

#Region "SGI"
    Partial Public Class __SGI
        Public Sub New(core_ As __Core)
            _core = core_
        End Sub

        Private ReadOnly Property _cnx As String
            Get
                Return _core.ParametroConfiguracion("SGI_CadenaConexion_B")
            End Get
        End Property

        ReadOnly Property db As SW.__DB
            Get
                ' Built on first use from SGI_CadenaConexion_B after a fixed substring
                ' replacement. When the parameter is empty, Nothing is returned and nothing is
                ' cached, so the parameter is read again on the next access.
                If _db Is Nothing Then
                    Dim c As String = _cnx
                    If c = "" Then Return Nothing
                    c = c.Replace("SGIBUNT", "SGIBUN")
                    _db = New SW.__DB(SL.__DB.TiposConexion.SqlServerWin, c, "", Nothing, "", "", 45, "")
                End If
                Return _db
            End Get
        End Property
        ''' <summary>
        ''' Maps each plant to the suffix of an SGI_CadenaConexion_ parameter and creates a new
        ''' database object on every call, without caching. Any other value shows a prompt and
        ''' returns Nothing, so callers must check the result.
        ''' </summary>
        Public Function DB_Planta(planta As Plantas) As SW.__DB
            Dim parCnx As String
            Select Case planta
                Case Plantas.Buñol : parCnx = "B"
                Case Plantas.Cheste : parCnx = "C"
                Case Plantas.Tarancon : parCnx = "T"
                Case Else : MsgBox("Seleccione la planta") : Return Nothing
            End Select
            Dim cnx As String = _core.ParametroConfiguracion("SGI_CadenaConexion_" & parCnx)
            Return New SW.__DB(SL.__DB.TiposConexion.SqlServerWin, cnx, "SGI", Nothing, "", "", 45, "")
        End Function
        ''' <summary>
        ''' Devuelve True/False
        ''' Emite un mensaje de aviso en caso de estar bloqueado
        ''' Devuelve True en caso de falta de acceso a SGI
        ''' </summary>
        Public Function LoteBloqueado(lote As String) As Boolean
            Try
                ' A blank lot, a company for which EsMELVAVEL is false, or an empty
                ' SGI_CadenaConexion_B all give False without a query. Any row in
                ' vw_batches_blocked for the lot counts as blocked: a message with the technician
                ' and comment is shown and True is returned.
                If String.IsNullOrWhiteSpace(lote) Then Return False
                If _core.Sistema.Empresa.EsMELVAVEL Then
                    If _core.ParametroConfiguracion("SGI_CadenaConexion_B") = "" Then Return False
                    Dim sql As String = "select BB_FECHA,BB_TECNICO,BB_COMENTARIO from vw_batches_blocked"
                    sql += " WHERE BB_BA_ID=" & lote.SQL_EntreComillas("'")
                    Dim DR As DataRow = db.DimeDataRow(sql)

                    If DR Is Nothing Then Return False

                    _core.Utilidades.W_Ko("LOTE " & lote & " BLOQUEADO" & SW.Parametro.PonSaltoLinea & "Técnico:" & DR(1).ToString & SW.Parametro.PonSaltoLinea & DR(2).ToString, 0, False)
                    Return True
                Else
                    Return False

                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                ' When the check itself throws, the lot is reported as blocked.
                Return True
            End Try
        End Function

        ''' <summary>
        ''' Actualiza "PAIS_ORIGEN,PAIS_CRIANZA,PAIS_SACRIFICIO,PAIS_DESPIECE,NRS_MATADERO,NRS_DESPIECE,FECHA_MATANZA,FechaEnvasado" si los encuentra en SGI
        ''' </summary>
        ''' <param name="tabla">Si no se indica, se usa la tabla de elementos de producción</param>
        Public Function ActualizarTrazabilidad(idStr As String, Optional tabla As String = "", Optional fLog As SW.FListaMensajes = Nothing) As Boolean
            ' Reads the article, Lote2Origen as lot number, and FECHA_PROD of the row. A missing
            ' row is reported and gives False.
            If tabla = "" Then tabla = _core.Empresa.ProduccionElementos.Tabla
            Dim DR As Object() = _core.dbE.DimeValorCampos("SELECT COD_ARTICULO,Lote2Origen,FECHA_PROD FROM " & tabla & " WHERE ID=" & idStr.SQL_EntreComillas("'"))
            If DR Is Nothing Then
                Dim linea As String = idStr & " no encontrado"
                If fLog Is Nothing Then
                    _core.Utilidades.W_Ko(linea, 0, False)
                Else
                    fLog.NuevaLinea(linea)
                End If
                Return False
            End If

            Dim codArticulo As String = DR(0).ToString
            Dim numLote As String = DR(1).ToString
            ' The existing FECHA_PROD is overwritten only when it is not already a date.
            Dim hayFecha As Boolean = False
            If IsDate(DR(2)) Then hayFecha = True

            Dim PAIS_ORIGEN As String = ""
            Dim PAIS_CRIANZA As String = ""
            Dim PAIS_SACRIFICIO As String = ""
            Dim PAIS_DESPIECE As String = ""

            Dim nrsMatadero As String = ""
            Dim nrsDespiece As String = ""
            Dim fechaMatanza As String = ""
            Dim fechaPro As Date
            Dim fechaEnvasado As Date
            ' The variables passed here are then read to build the update. The call's result alone
            ' decides between updating and reporting the lot as not found in SGI.
            Dim ok As Boolean = _core.SGI.DimeDatosLote(numLote, codArticulo, fechaPro, PAIS_ORIGEN, PAIS_CRIANZA, PAIS_SACRIFICIO, nrsMatadero, PAIS_DESPIECE, nrsDespiece, fechaMatanza, fechaEnvasado)
            If ok Then
                Dim sqlA As String = ""
                ' Each field is set only when SGI supplied a value, so existing data is never
                ' blanked. The Year > 2000 test skips unset dates, whose year is 1.
                If Not hayFecha AndAlso fechaPro.Year > 2000 Then sqlA += ",FECHA_PROD=" & _core.dbE.SQL.A_Fecha(fechaPro, False)
                If fechaEnvasado.Year > 2000 Then sqlA += ",FechaEnvasado=" & _core.dbE.SQL.A_Fecha(fechaEnvasado, False)
                If PAIS_ORIGEN <> "" Then sqlA += ",PAIS_ORIGEN=" & PAIS_ORIGEN.SQL_EntreComillas("'")
                If PAIS_CRIANZA <> "" Then sqlA += ",PAIS_CRIANZA=" & PAIS_CRIANZA.SQL_EntreComillas("'")
                If PAIS_SACRIFICIO <> "" Then sqlA += ",PAIS_SACRIFICIO=" & PAIS_SACRIFICIO.SQL_EntreComillas("'")
                If PAIS_DESPIECE <> "" Then sqlA += ",PAIS_DESPIECE=" & PAIS_DESPIECE.SQL_EntreComillas("'")

                If nrsMatadero <> "" Then sqlA += ",NRS_MATADERO=" & nrsMatadero.SQL_EntreComillas("'")
                If nrsDespiece <> "" Then sqlA += ",NRS_DESPIECE=" & nrsDespiece.SQL_EntreComillas("'")
                ' FECHA_MATANZA arrives as text and is written only if it parses as a date.
                If IsDate(fechaMatanza) Then sqlA += ",FECHA_MATANZA=" & _core.dbE.SQL.A_Fecha(CDate(fechaMatanza), False)

                If sqlA <> "" Then
                    ' Every fragment starts with ",", and Substring(1) drops the first one. For
                    ' example, with only the origin country and slaughterhouse found,
                    ' ",PAIS_ORIGEN=…,NRS_MATADERO=…" becomes "PAIS_ORIGEN=…,NRS_MATADERO=…".
                    sqlA = sqlA.Substring(1)
                    sqlA = "UPDATE " & tabla & " SET " & sqlA & " WHERE ID=" & idStr.SQL_EntreComillas("'")
                    If _core.dbE.EjecutarSql(sqlA, False) Then Return True
                    ' As elsewhere in this method, messages go to fLog when one is given and to
                    ' W_Ko otherwise.
                    Dim linea As String = "Error actualizando " & idStr
                    If fLog Is Nothing Then
                        _core.Utilidades.W_Ko(linea, 0, False)
                    Else
                        fLog.NuevaLinea(linea)
                    End If
                    Return False
                Else
                    ' Nothing to update counts as success.
                    Return True
                End If
            Else
                Dim linea As String = "No encontrado en SGI: Id:" & idStr & " Lote:" & numLote & " CodArticulo:" & codArticulo
                If fLog Is Nothing Then
                    _core.Utilidades.W_Ko(linea, 0, False)
                Else
                    fLog.NuevaLinea(linea)
                End If
                Return False
            End If
        End Function

    End Class

#End Region

End Class
