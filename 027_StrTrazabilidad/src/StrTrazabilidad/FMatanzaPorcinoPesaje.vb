' Records pig-slaughter carcass weighings for the open batches planned for the working date,
' writes one row per carcass into the slaughter table, prints its label and optional reports, and
' closes batches when they are done. On load it resolves the slaughter type, builds one
' classification button per configured article, loads the open batches and shows the first one;
' the type must be known before the articles step, which also fixes the target table and ID
' template that every later query uses. A weighing can start from an operator button click, from
' framed PLC messages that are queued as RegistroPeso items, or from a timer that polls an
' external SQL Server table and replays its rows through the same button. These paths end in
' Clasificar, which builds the ID and inserts the row, and ImprimirEti, which labels it and bumps
' the counter. The counter label's TextChanged handler then drives guide selection, the
' start-of-batch print and the colour warning.
Imports SL.Datos
Imports SL.Datos.XML
Imports StrExtensiones
Imports StrL.Utils.TcpIp
Imports NorsaNia
Imports CalriRia
Imports CalriRia.__Core.__Utilidades
Imports CalriRia.__Core.__Utilidades.__Etiquetado
Imports SW
Imports SW.Form
Namespace StrTrazabilidad
''' <summary>
''' Form state: the current batch is row _OrdenPartida of _DT_Partidas, and the last carcass number
''' handed out is cached in _UltimoId until a delete resets it to 0.
''' </summary>
Public Class FMatanzaPorcinoPesaje
    ''' <summary>
    ''' Slaughter type chosen at load. When it is empty, the articles, table and ID template come
    ''' from general configuration and batches are not filtered by type.
    ''' </summary>
    Private _TipoMatanza As String
    ''' <summary>
    ''' Table that receives the weighings. CargarArticulos sets it from the type or else from the
    ''' company default, and every insert, count, lookup, update and delete here uses it.
    ''' </summary>
    Private _TablaMat As String
    ''' <summary>
    ''' ID template whose date tokens Clasificar replaces; it defaults to "11yyyyJJJ".
    ''' </summary>
    Private _PlantillaId As String
    ''' <summary>
    ''' Open planning rows for the day. ColocaPartida reads them by column position, so their column
    ''' order follows the select list in CargarPartidas.
    ''' </summary>
    Private _DT_Partidas As DataTable
    ''' <summary>
    ''' Index of the batch shown. It is reset to 0 on every reload and moved by the previous and
    ''' next batch buttons.
    ''' </summary>
    Private _OrdenPartida As Integer
    ''' <summary>
    ''' Counter part of the last ID built. A value of 0 means unknown, which makes the next
    ''' Clasificar read the highest existing ID for the current prefix.
    ''' </summary>
    Private _UltimoId As Integer
    ''' <summary>
    ''' Guides of the current batch, sorted by Orden,Linea, or Nothing when the batch has a single
    ''' guide of its own.
    ''' </summary>
    Private _DtMultiguia As DataTable
    ''' <summary>
    ''' PLC listener. It exists only while reading is switched on, and its TextoRecibido event feeds
    ''' Escucha.
    ''' </summary>
    Private WithEvents _Tcp As AgenteEscucha
    ''' <summary>
    ''' True while the PLC listener runs; FormClosing and the toggle button use it to decide whether
    ''' to stop listening.
    ''' </summary>
    Private _TcpActivado As Boolean
    ''' <summary>
    ''' PLC readings accepted but not yet processed. A fresh queue is created each time listening
    ''' starts.
    ''' </summary>
    Private _Cola As Queue
    ''' <summary>
    ''' Last PLC reading taken from the queue; the RP/PP and NP commands work on it.
    ''' </summary>
    Private _RegistroActual As RegistroPeso
    ''' <summary>
    ''' Fatometer TCP client, created at load only when MatPLeerFatomeater is set.
    ''' </summary>
    Private WithEvents _ClienteTcpFatometer As Cliente
    Private _panelEtiquetado As __PanelEtiquetado

    Private _BizerbaActivada As Boolean
    ''' <summary>
    ''' Highest row id already taken from the external table. Each timer tick fetches only rows
    ''' above it.
    ''' </summary>
    Private _BizerbaId As Long
    Private _dbBizerba As __DB
    Private _tablaBizerba As String
    Private _BizerbaPartida As String

    ''' <summary>
    ''' One PLC reading: article, classification code, gross and tare, plus the ID assigned once
    ''' Clasificar saves it.
    ''' </summary>
    Private Class RegistroPeso
        Inherits Object
        Public Property Id As String
        Public Property PesoBruto As Double
        Public Property Tara As Double
        Public Property Clasificacion As String
        Public Property CodArticulo As String
    End Class

    ''' <summary>
    ''' Tare and gross of the last successful insert. BRepetir_Click reuses them to record another
    ''' carcass with the same weights.
    ''' </summary>
    Private _ultimaTara As Double
    Private _ultimoBruto As Double

    ''' <summary>
    ''' LFatometer is made visible only when the fatometer client is created at load, so its
    ''' visibility guards the disconnect; the listener is stopped only if it was started.
    ''' </summary>
    Private Sub FMatanzaPorcinoPesaje_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If LFatometer.Visible = True Then _ClienteTcpFatometer.Desconectar()
            If _TcpActivado Then _Tcp.DetenerEscucha("")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' F1 moves to the next batch, like its button. F7 unlocks the tare box, as double-clicks on
    ''' LTara and PictF7 also do. Any exception here is swallowed.
    ''' </summary>
    Private Sub FMatanzaPorcinoPesaje_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    BPartidaSiguiente_Click(Nothing, Nothing)
                Case Keys.F7
                    CoTara.Enabled = True
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FMatanzaPorcinoPesaje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LLinea.Text = ""
            LGuia.Text = ""
            LExplotacion.Text = ""

            ' The number of slaughter types decides the type. One type is used directly. None
            ' leaves the type empty. Several make the operator pick one on a touch screen, and an
            ' empty choice closes the form.
            Select Case _Sesion.Matanza.Tipos.DT.Rows.Count
                Case 1
                    _TipoMatanza = _Sesion.Matanza.Tipos.DT.Rows(0).Item("Tipo").ToString
                Case 0
                Case Else
                    _TipoMatanza = _Sesion.Matanza.Tipos.WinPantallaSeleccionarTactil
                    If _TipoMatanza = "" Then
                        MsgBox("TIPO INCORRECTO")
                        Me.Close()
                        ' Exit Try skips the rest of the setup once Close has been requested.
                        Exit Try
                    End If
            End Select

            If _TipoMatanza <> "" Then Me.Text &= " " & _TipoMatanza
            LFatometer.Text = ""

            LSiguienteNumero.Text = ""
            LCola.Text = "0"
            ' The PLC reading button and its log list appear only when MatanzaPlc is nonzero.
            BActivarLectura.Visible = _ST.Core.ParametroConfiguracion("MatanzaPlc").A_Integer <> 0
            ListTcp.Visible = BActivarLectura.Visible

            ' CargarArticulos must run before CargarPartidas, because it sets _TablaMat, which
            ' ColocaPartida needs for its per-batch count query.
            CargarArticulos()

            'últimas pesadas
            LCont.Text = ""
            LUdsEvdebex.Text = "0"
            LUltimoId.Text = ""
            LUltimoNumero.Text = ""
            LActualClasificacion.Text = ""
            LActualPeso.Text = ""

            ' Binds the current scale to the tare box, gross box, net label and TimerPeso. Grabar
            ' later reads LPesoNeto as the net weight to validate.
            _ST.Core.Utilidades.Basculas.CargarBasculaActual(CoBasculas, CoTara, TPesoBruto, LPesoNeto, TUd, TimerPeso, LBruto, LPesoRecibido, LTara)

            ' The label panel ties the label-format combo CoEtiqueta to its controls.
            ' SacarEtiqueta and Grabar read the chosen format from CoEtiqueta.
            _panelEtiquetado = New __PanelEtiquetado(_ST.Core, CoEtiqueta, LEtiqueta, BVerEtiqueta, CoEtiquetadora, LKJ)

            TPesoMinimo.Text = _ST.Core.ParametroConfiguracion("MatPPesoMinimo")

            ' Record navigation with BAnterior and BSiguiente is allowed by MatPPermitirNavegar or
            ' for any administrator.
            Dim navegar As Boolean = _ST.Core.ParametroConfiguracion("MatPPermitirNavegar").A_Integer <> 0
            If _ST.Core.Sistema.EsAdministrador Then navegar = True
            BAnterior.Enabled = navegar
            BSiguiente.Enabled = navegar

            Dim Tara As String = _ST.Core.ParametroConfiguracion("MatanzaTaraDefecto")
            If Tara <> "" Then
                ' The configured default tare is written with a dot. The dot is swapped for the
                ' session decimal separator before conversion, so "2.5" becomes "2,5" where the
                ' separator is a comma.
                If _ST.Core.SeparadorDecimal <> "." Then Tara = Tara.Replace(".", _ST.Core.SeparadorDecimal)
                CoTara.Text = Format(Tara.A_Double, _ST.Core.FormatoPeso)
            End If

            CargarPartidas()

            ' Optional fatometer link: a TCP client connects to the configured IP and port, and
            ' its readings arrive in DatosFatometer.
            If _ST.Core.ParametroConfiguracion("MatPLeerFatomeater").A_Boolean = True Then
                _ClienteTcpFatometer = New Cliente
                _ClienteTcpFatometer.IPDelHost = _ST.Core.ParametroConfiguracion("MatPFatomeaterIp")
                _ClienteTcpFatometer.PuertoDelHost = _ST.Core.ParametroConfiguracion("MatPFatomeaterPuerto").A_Integer
                _ClienteTcpFatometer.Conectar()
                LFatometer.Visible = True
            Else
                LFatometer.Visible = False
            End If

            ' At load, the external-table polling mode only shows its button and the shared log
            ' list; polling starts when that button is pressed.
            If _ST.Core.ParametroConfiguracion("MatP_BizerbaST").A_Boolean = True Then
                BActivarBizerbaST.Visible = True
                ListTcp.Visible = True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the latest fatometer reading in LFatometer as "dd/MM/yy HH:mm:ss~data".
    ''' BClasificacion_Click later parses and clears it, so one reading serves only the next
    ''' carcass. Empty data leaves the previous reading in place.
    ''' </summary>
    Private Sub DatosFatometer(ByVal Datos As String) Handles _ClienteTcpFatometer.DatosRecibidos
        Try
            If Datos <> "" Then LFatometer.Text = Format(Now, "dd/MM/yy HH:mm:ss") & "~" & Datos

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the article list is non-empty; otherwise it shows a message and
    ''' returns the default False.
    ''' </summary>
    Private Function CargarArticulos() As Boolean
        Try
            'buscamos en sesión
            Dim Articulos As String
            ' Without a type, the article list and ID template come from ArticulosMatanza and
            ' MatP_PlantillaId. With a type, they come from its Articulos, Tabla and PrefijoId
            ' fields.
            If _TipoMatanza = "" Then
                Articulos = _ST.Core.ParametroConfiguracion("ArticulosMatanza")
                _PlantillaId = _ST.Core.ParametroConfiguracion("MatP_PlantillaId")
            Else
                Articulos = _Sesion.Matanza.Tipos.ValorCampo_s(_TipoMatanza, "Articulos", False)
                _TablaMat = _Sesion.Matanza.Tipos.ValorCampo_s(_TipoMatanza, "Tabla", False)
                _PlantillaId = _Sesion.Matanza.Tipos.ValorCampo_s(_TipoMatanza, "PrefijoId", False)
            End If
            If _TablaMat = "" Then _TablaMat = _ST.Core.Empresa.MatP.TablaMatanza
            If _PlantillaId = "" Then _PlantillaId = "11yyyyJJJ"

            If Articulos = "" Then
                MsgBox("No se ha definido el parámetro ArticulosMatanza o los artículos en los tipos de matanza")
            Else
                ' Articles are separated by ';', and empty entries, such as one left by a trailing
                ' ';', are skipped without taking a button position.
                Dim Lista() As String = Articulos.Split(";"c)
                Dim Top As Integer = BClasificacion.Top
                Dim Left As Integer = BClasificacion.Left
                Dim N As Integer = 0
                Dim but As Button
                For Each i As String In Lista
                    If i <> "" Then
                        N += 1
                        ' The first article reuses the designer's BClasificacion button. Each
                        ' later article gets a new button of the same size with the same click
                        ' handler, so the handler learns the article code from Tag.
                        If N = 1 Then
                            but = BClasificacion
                        Else

                            but = New Button
                            ' Buttons fill two rows, column by column. With "A;B;C", A takes
                            ' BClasificacion's place, B goes one button height plus 10 below it,
                            ' and C returns to the top row one width plus 10 to the right.
                            If Top = BClasificacion.Top Then
                                Top += BClasificacion.Height + 10
                            Else
                                Left += BClasificacion.Width + 10
                                Top = BClasificacion.Top
                            End If
                            GrClasificacion.Controls.Add(but)
                            but.Top = Top
                            but.Left = Left
                            but.Width = BClasificacion.Width
                            but.Height = BClasificacion.Height
                            AddHandler but.Click, AddressOf BClasificacion_Click
                        End If
                        but.Tag = i
                        but.Text = i & " " & _ST.Core.Empresa.Articulos.DimeNombre(i)
                        but.Visible = True
                    End If
                Next
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Stamps FECHA_FIN on the planning rows of the shown provider and batch, and of the line when
    ''' one is shown. Because of the FECHA_FIN IS NULL filter, a second close updates no rows and
    ''' the message reports that. Returns True only when rows were updated, and only then does
    ''' BCerrarPartida_Click move on.
    ''' </summary>
    Private Function CerrarPartida() As Boolean
        Try
            Dim Prov As String = TProveedor.Text
            Dim Par As String = TPartida.Text
            Dim Linea As String = LLinea.Text
            If Prov <> "" And Par <> "" Then
                Dim Sql As String = "UPDATE TB_MATANZA_PLANIF"
                Sql &= " SET FECHA_FIN=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                Sql &= " WHERE PROVEEDOR=" & _Sesion.Db.SQL.PonComillas(Prov)
                Sql &= " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Par)
                If Linea <> "" Then Sql &= " AND Linea=" & _Sesion.Db.SQL.PonComillas(Linea)
                Sql &= " AND FECHA_FIN IS NULL"
                If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then
                    ' The end-of-batch report prints only after the close has updated rows.
                    If ImprimirResumen() Then Util.DarMensaje("IMPRESION OK")
                    Return True
                Else
                    MsgBox("CREO QUE LA PARTIDA YA ESTABA CERRADA")
                End If
            Else
                Util.DarMensaje("¿PARTIDA?")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Loads the planning rows for the working date that are still open and have a batch, filtered
    ''' by type when one is set, and shows the first. An empty or failed query closes the form.
    ''' </summary>
    Private Function CargarPartidas() As Boolean
        Try
            Dim sql As String
            ' ColocaPartida reads columns 0 to 8 by position, so this select list must keep its
            ' order; EXPLOTACION appears at positions 4 and 8.
            sql = "SELECT M.PROVEEDOR,T.NOMBRE,M.PARTIDA,M.N_UDS_EVDEBEX,M.EXPLOTACION,M.LINEA,M.Multiguia,M.Guia,M.Explotacion,EsMaquila"
            sql &= " FROM TB_MATANZA_PLANIF M"
            sql &= " JOIN TB_TERCEROS T ON T.COD_TERCERO=M.PROVEEDOR"
            sql &= " WHERE M.FECHA=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha, False)
            sql &= " AND M.FECHA_FIN IS NULL"
            sql &= " AND M.PARTIDA IS NOT NULL"
            If _TipoMatanza <> "" Then sql &= " AND M.TipoMat=" & _Sesion.Db.SQL.PonComillas(_TipoMatanza)
            sql &= " ORDER BY M.PARTIDA,M.PROVEEDOR,M.LINEA"
            ' A reload always returns to the first batch.
            _OrdenPartida = 0
            _DT_Partidas = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            If _DT_Partidas Is Nothing OrElse _DT_Partidas.Rows.Count = 0 Then
                MsgBox("NO HAY PARTIDAS EN LA PLANIFICACION")
                Me.Close()
            Else
                ColocaPartida()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Shows the batch at _OrdenPartida and counts its saved weighings. Every LCont change fires
    ''' LCont_TextChanged, so _DtMultiguia is cleared first and filled before LCont becomes "0"; the
    ''' handler can then pick the guide for carcass 1.
    ''' </summary>
    Private Function ColocaPartida() As Boolean
        Try
            _DtMultiguia = Nothing
            LCont.Text = ""
            TProveedor.Text = _DT_Partidas.Rows(_OrdenPartida).Item(0).ToString
            LProveedor.Text = _DT_Partidas.Rows(_OrdenPartida).Item(1).ToString & " " & _DT_Partidas.Rows(_OrdenPartida).Item(4).ToString
            TPartida.Text = _DT_Partidas.Rows(_OrdenPartida).Item(2).ToString
            LUdsEvdebex.Text = _DT_Partidas.Rows(_OrdenPartida).Item(3).ToString
            LLinea.Text = _DT_Partidas.Rows(_OrdenPartida).Item(5).ToString
            ' EsMaquila is read by name. Clasificar stores this checkbox as CH_ES_MAQUILA on each
            ' weighing.
            ChMaquila.Checked = A_Boolean_O(_DT_Partidas.Rows(_OrdenPartida).Item("EsMaquila"))

            ' The Multiguia column is converted to a DataSet. With no guide rows, the batch's own
            ' Guia and Explotacion fill the labels; otherwise the guide table is kept, sorted by
            ' Orden,Linea, for ColocaGuiaExplotacion.
            Dim Ds As DataSet = A_DataSet(_DT_Partidas.Rows(_OrdenPartida).Item(6).ToString)
            If Ds Is Nothing OrElse Ds.Tables(0).Rows.Count = 0 Then
                LGuia.Text = _DT_Partidas.Rows(_OrdenPartida).Item(7).ToString
                LExplotacion.Text = _DT_Partidas.Rows(_OrdenPartida).Item(8).ToString
            Else
                Dim Vw As DataView = Ds.Tables(0).DefaultView
                Vw.Sort = "Orden,Linea"
                _DtMultiguia = Vw.ToTable
            End If

            LCont.Text = "0"
            ' The counter is the number of rows already in the weighing table for this provider
            ' and batch, so it carries over when the form is reopened or the batch is shown again.
            Dim Sql As String = "SELECT COUNT(ID) FROM " & _TablaMat
            Sql &= " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TProveedor.Text)
            Sql &= " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(TPartida.Text)
            Dim o() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If Not o Is Nothing Then LCont.Text = o(0).ToString
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Finds the guide covering carcass N by summing animals per guide. With guides of 10 and 15
    ''' animals, carcasses 1–10 take the first and 11–25 the second. Beyond 25 both labels stay
    ''' empty; without multi-guide data they keep the batch's own values. N = 0 just clears them.
    ''' </summary>
    Private Function ColocaGuiaExplotacion(ByVal N As Integer) As Boolean
        Try
            If N <> 0 AndAlso (_DtMultiguia Is Nothing OrElse _DtMultiguia.Rows.Count = 0) Then Return True
            LGuia.Text = ""
            LExplotacion.Text = ""
            If N = 0 Then Return True
            If _DtMultiguia Is Nothing OrElse _DtMultiguia.Rows.Count = 0 Then
                Exit Try
            Else
                Dim Acu As Integer = 0
                ' Each guide row must provide NumeroAnimales, Guia and Explotacion columns.
                For Each Fila As DataRow In _DtMultiguia.Rows
                    Acu += Extensiones.A_Integer_O(Fila("NumeroAnimales"))
                    If Acu >= N Then
                        LGuia.Text = Fila("Guia").ToString
                        LExplotacion.Text = Fila("Explotacion").ToString
                        Return True
                    End If
                Next
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Going back stops at the first batch with a message; unlike PasarSiguientePartida, it does
    ''' not wrap around.
    ''' </summary>
    Private Sub BPartidaAnterior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BPartidaAnterior.Click
        Try
            If _OrdenPartida > 0 Then
                _OrdenPartida -= 1
                ColocaPartida()
            Else
                Util.DarMensaje("NO HAY ANTERIORES")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BPartidaSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPartidaSiguiente.Click
        Try
            PasarSiguientePartida()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the open batches, so batches planned or closed meanwhile are reflected, then selects
    ''' the first row whose PARTIDA matches, in PARTIDA,PROVEEDOR,LINEA order. Returns False when
    ''' nothing matches, leaving the first batch selected by the reload.
    ''' </summary>
    Private Function ColocaPartida(ByVal partida As String) As Boolean
        Try
            CargarPartidas()
            For i As Integer = 0 To _DT_Partidas.Rows.Count - 1
                If _DT_Partidas.Rows(i).Item("PARTIDA").ToString = partida Then
                    _OrdenPartida = i
                    ColocaPartida()
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Past the last batch it reloads the list. That starts again at the first open batch and drops
    ''' any batch closed meanwhile.
    ''' </summary>
    Private Function PasarSiguientePartida() As Boolean
        Try
            If _OrdenPartida < _DT_Partidas.Rows.Count - 1 Then
                _OrdenPartida += 1
                ColocaPartida()
            Else
                CargarPartidas()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Shared by every article button, with the article code in Tag. It takes the fatometer
    ''' percentages and class from the pending reading when there is one, and passes on a forced
    ''' number from LSiguienteNumero.
    ''' </summary>
    Private Sub BClasificacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClasificacion.Click
        Try
            Dim BtnArtículo As Button = sender
            If BtnArtículo.Tag Is Nothing Then
                MsgBox("Clasificación incorrecta")
                Exit Try
            End If
            Dim Art As String = BtnArtículo.Tag.ToString
            Dim s As String = LFatometer.Text
            Dim PorcCarne As Double
            Dim PorcGrasa As Double
            Dim PorcMagro As Double
            ' The text is split at '~', the separator DatosFatometer placed after the receive
            ' time.
            VCad(s, "~")
            Dim Clase As String = ""
            ' Only readings longer than 36 characters are parsed. A shorter or empty reading
            ' leaves the percentages at 0 and Clase empty, and Grabar still saves the carcass.
            If s.Length > 36 Then
                s = s.Substring(1)
                ' Dots in the reading become the session decimal separator before the numeric
                ' conversions.
                s = s.Replace(".", _ST.Core.SeparadorDecimal)
                ' The fields are taken in a fixed order: length, meat %, fat %, three further
                ' values, lean %, and finally the first character of what remains as the class.
                Dim Longitud As Integer = VCad(s, "").A_Integer
                PorcCarne = VCad(s, "").A_Double
                PorcGrasa = VCad(s, "").A_Double
                Dim Punta As Double = VCad(s, "").A_Double
                Dim Concentrado As Double = VCad(s, "").A_Double
                Dim BaconMagro As Double = VCad(s, "").A_Double
                PorcMagro = VCad(s, "").A_Double
                s = s.Trim
                If s <> "" Then Clase = s.Substring(0, 1)
                LFatometer.Text = ""
            End If
            ' A forced number is used once, because it is cleared after a successful save.
            Dim NumeroForzado As Integer = LSiguienteNumero.Text.A_Integer
            If Me.Grabar(Art, PorcCarne, PorcGrasa, PorcMagro, Clase, NumeroForzado) Then
                LSiguienteNumero.Text = ""

                ' With MatP_BorrarPeso, the gross box is emptied after each save, so the next
                ' Grabar reads the scale again unless a new gross above 1 is typed.
                If _ST.Core.ParametroConfiguracion("MatP_BorrarPeso").A_Boolean Then
                    TPesoBruto.Text = ""
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    'añadimos la caja de diálogo para preguntarle al operario si quiere indicarnos 
    'el número de cabezas que vienen
    'hay dos opciones, o simplemente se las vamos a apuntar a una pesada,
    'con lo cual le tenemos que confirmar que esto está correcto
    'la otra opción, es la más depurada, éstas dos cabezas van a tener los mismos rangos
    Private Function Grabar(ByVal CodArticulo As String, Optional PorcCarne As Double = 0, Optional PorcGrasa As Double = 0, Optional PorcMagro As Double = 0, Optional Clase As String = "", Optional NumeroForzado As Integer = 0) As Boolean
        Try
            Dim LeePeso As Boolean
            LeePeso = False
            ' When the polling mode or MatP_BorrarPeso is configured, a gross above 1 already in
            ' TPesoBruto is kept; the polling timer and BRepetir write it there. Otherwise the
            ' current scale is read into TPesoBruto first.
            If _ST.Core.ParametroConfiguracion("MatP_BizerbaST").A_Boolean = True OrElse _ST.Core.ParametroConfiguracion("MatP_BorrarPeso").A_Boolean = True Then
                If TPesoBruto.Text.A_Double > 1 Then LeePeso = True
            End If
            If Not LeePeso Then _ST.Core.Utilidades.Basculas.BasculaActual.LeerPeso(TPesoBruto, LPesoRecibido, False, LPesoRecibido, Nothing, False)
            ' ComprobarFecha must accept the current time before anything is saved.
            If Not _ST.Core.Empresa.Docs.ComprobarFecha(Now, "", False) Then Exit Try

            ' The net comes from LPesoNeto, which the bound scale fills. The checks run in order:
            ' positive net, a label format chosen, and a net at least TPesoMinimo.
            Dim Neto As Double = LPesoNeto.Text.A_Double
            If Neto <= 0 Then
                Util.DarMensaje("PESO!!!")
                Exit Try
            End If

            If CoEtiqueta.Text.Trim = "" Then
                Util.DarMensaje("ETIQUETA!!!")
                Exit Try
            End If

            If Neto < TPesoMinimo.Text.A_Double Then
                Util.DarMensaje("PESO MINIMO!!!")
                Exit Try
            End If

            'ok, controlamos el emnsaje de las unidades y la grabación de las pesadas
            Dim Uds As String
            Dim uds_int As Integer
            Dim Parcial As Double
            ' Head-count mode splits the net evenly, and each head is saved with gross = its share
            ' + the full tare. Example: net 230, tare 5 and 2 heads give Parcial 115 and two rows
            ' with gross 120 each.
            If ChPreguntarUnidades.Checked Then
                Uds = ""
                If Util.StrInputBox("Unidades", Uds, True, False, "", False, False, True, False) Then
                    ' Uds is converted implicitly, so non-numeric input raises an exception that
                    ' the Catch shows. Cancelling the input box saves nothing and returns False.
                    uds_int = Uds
                    If uds_int > 0 Then
                        Parcial = Neto / uds_int
                        Dim Valor As String
                        For i As Integer = 1 To uds_int
                            Valor = Clasificar(CodArticulo, PorcCarne, PorcGrasa, PorcMagro, Clase, NumeroForzado, Parcial)
                            If Valor <> "" Then
                                ' The forced number advances only after a head is saved, so the
                                ' heads get consecutive numbers starting from it.
                                If NumeroForzado <> 0 Then NumeroForzado += 1
                                ' "NULL" suppresses the per-head confirmation; a single summary
                                ' confirmation follows the loop.
                                Me.ImprimirEti(Valor, "NULL")
                            End If
                        Next
                        _ST.Core.Utilidades.W_Ok(uds_int.ToString & " x " & Format(Parcial, _ST.Core.FormatoPeso) & vbCrLf & " OK", 0)
                        Return True
                    Else
                        Util.DarMensaje("Cancelado")
                        Exit Try
                    End If
                End If
            Else
                ' For a single carcass, Clasificar reads tare and gross from the boxes itself, and
                ' the confirmation shows the validated net.
                Dim Valor As String = Clasificar(CodArticulo, PorcCarne, PorcGrasa, PorcMagro, Clase, NumeroForzado, 0)
                If Valor <> "" Then
                    Me.ImprimirEti(Valor, Format(Neto, _ST.Core.FormatoPeso) & vbCrLf & " OK")
                    Return True
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Runs after a save: prints the label, increments LCont (which updates the guide and colour
    ''' through its TextChanged handler), shows the new ID and number, prints the per-weighing
    ''' report, and shows MensajeOk unless it is "NULL". An empty Id does nothing.
    ''' </summary>
    Private Function ImprimirEti(ByVal Id As String, Optional ByRef MensajeOk As String = "OK") As Boolean
        Try
            If Id <> "" Then
                Me.SacarEtiqueta(Id, "")
                ' CInt needs LCont to hold a number; ColocaPartida ensures that by setting it to
                ' "0" or to the database count.
                LCont.Text = Format(CInt(LCont.Text) + 1)
                LUltimoId.Text = Id
                LUltimoNumero.Text = _UltimoId.ToString
                ImprimirPesada(Id)
                If MensajeOk = "NULL" Then
                Else
                    _ST.Core.Utilidades.W_Ok(MensajeOk, 0)
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Prints the carcass label from the saved row, for new weighings and for reprints from
    ''' BRepetirEtiquetas. With an empty CodEtiqueta, the format comes from CoEtiqueta.
    ''' </summary>
    Private Function SacarEtiqueta(ByVal Id As String, Optional CodEtiqueta As String = "") As Boolean
        Try
            If CodEtiqueta = "" Then
                CodEtiqueta = CoEtiqueta.Text
                CodEtiqueta = VCad(CodEtiqueta, "")
            End If

            ' Because the row is read back, the label shows what was stored, including an article
            ' substituted by the weight range in Clasificar.
            Dim Sql As String = "SELECT COD_TERCERO,PARTIDA,COD_ARTICULO,TARA,BRUTO,FECHA,ID_COMPRA,N_ANIMAL FROM " & _TablaMat
            Sql &= " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
            Dim o() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If Not o Is Nothing Then
                Dim Prov As String = o(0).ToString
                Dim Partida As String = o(1).ToString
                Dim Art As String = o(2).ToString
                Dim Tara As Decimal = _Sesion.Db.A_Decimal(o(3))
                Dim Bruto As Decimal = _Sesion.Db.A_Decimal(o(4))
                ' Net is the stored gross minus the stored tare, for example 120 − 5 = 115.
                Dim Neto As Decimal = Bruto - Tara
                Dim Fecha As Date
                If IsDate(o(5)) Then Fecha = CDate(o(5)) Else Fecha = Now
                Dim IdCompra As String = o(6).ToString
                Dim N As Integer = _Sesion.Db.A_Integer(o(7))
                Dim BorrarT As Boolean
                Dim ok As Boolean

                If IdCompra <> "" Then
                    'por qué tengo dudas si hay etiqueta????
                    Try
                    Catch ex As Exception
                    End Try
                End If

                Dim UnE As New Elemento
                BorrarT = False
                ' An ID_COMPRA longer than 12 characters and greater than 0 loads that existing
                ' element. AndAlso tests the length before CLng runs, and a long non-numeric value
                ' throws into the Catch.
                If IdCompra <> "" AndAlso IdCompra.Length > 12 AndAlso CLng(IdCompra) > 0 Then
                    UnE.CargarDatos(IdCompra, "")
                Else
                    ' Otherwise a temporary element is built from the row (article, tare, net, one
                    ' unit, batch, provider, date and animal number) and saved under the weighing
                    ' ID, so the label can be printed from it.
                    Dim Logis As __Logistica = __Logistica.__NuevaLogistica_CT(_ST.Core, Art, Tara, Neto, 1)
                    UnE.AsignarDatosBasicos(Logis, "F", "Matanza", "Almacen", Fecha, Fecha, Partida, "OREO", Partida, "", "", 0, 0, "", Partida, "", "", True)
                    UnE.AsignarDatosCompra(Fecha, Prov, "", 0, 0, Partida, "")
                    UnE.AsignarDatosTrazabilidad_("ES", "ES", "ES", "", "ES", "", "", "", Format(Fecha, "d"), N, "", "", "", "", "")
                    'luego grabarémos y sacaremos etiqueta
                    IdCompra = UnE.GrabarNuevo(Id, "ELEM_RECEPCION")
                    If IdCompra <> "" Then BorrarT = True
                End If
                ok = UnE.SacarEtiqueta(TiposEtiqueta.FechaVentaLote, CodEtiqueta, "", 0, "", Nothing, 0, False)
                'si llegamos aquí es porque ha ido bien
                If BorrarT Then _ST.Core.Empresa.ProduccionElementos.BorrarElemento(IdCompra, False, "", False, False, False, False, "")
                Return ok
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds the next carcass ID, rejects duplicates, resolves the weight range, inserts the
    ''' weighing row and passes it to reception. Returns the ID, or "" on any refusal or failure,
    ''' which every caller treats as nothing saved.
    ''' </summary>
    Private Function Clasificar(ByVal CodArticulo As String, Optional PorcCarne As Double = 0, Optional PorcGrasa As Double = 0, Optional PorcMagro As Double = 0, Optional Clase As String = "", Optional NumeroForzado As Integer = 0, Optional PesoNetoForzado As Double = 0) As String
        Try

            ' Provider code, provider name and batch must all be shown; if any is empty the save
            ' is refused.
            If TProveedor.Text <> "" And LProveedor.Text <> "" And TPartida.Text <> "" Then
                If CodArticulo <> "" Then
                    Dim Sql As String
                    'voy a usar el método que tenemos en el resto de tablas
                    Dim Id As String = _PlantillaId
                    ' The date tokens are filled from the working date: yyyy, then JJJ as the
                    ' three-digit Julian day, then MM and dd. With the default "11yyyyJJJ", the
                    ' prefix is 9 characters long.
                    Id = Id.Replace("yyyy", Format(_ST.Core.Fecha, "yyyy"))
                    Id = Id.Replace("JJJ", Format(SL.Datos.Fecha.DiaJuliano(_ST.Core.Fecha), "000"))
                    Id = Id.Replace("MM", Format(_ST.Core.Fecha, "MM"))
                    Id = Id.Replace("dd", Format(_ST.Core.Fecha, "dd"))

                    Dim Longitud As Integer = Id.Length

                    ' Without a forced number, the counter comes from the cache. When the cache is
                    ' 0, the highest ID starting with the prefix is read, and its digits after the
                    ' prefix become the counter; with no such ID the counter is 0.
                    If NumeroForzado = 0 Then
                        If _UltimoId = 0 Then
                            Sql = "SELECT TOP 1 ID FROM " & _TablaMat & " WHERE ID LIKE " & _Sesion.Db.SQL.PonComillas(Id & "%") & " ORDER BY ID DESC"
                            Dim o() As Object = _Sesion.Db.DimeValorCampos(Sql)
                            If o Is Nothing Then
                                _UltimoId = 0
                            Else
                                _UltimoId = o(0).ToString.Substring(Longitud)
                            End If
                        End If
                        ' The counter is bumped before the ID is checked, so the cache moves even
                        ' when the save is later refused.
                        _UltimoId += 1
                    Else
                        _UltimoId = NumeroForzado
                    End If
                    ' The counter is zero-padded to fill 13 characters. A 9-character prefix
                    ' leaves 4 digits, so counter 37 becomes "0037".
                    Id &= Format(_UltimoId, StrDup(13 - Longitud, "0"))

                    ' An existing ID, such as a forced number already used, stops the save.
                    ' Because _UltimoId has already moved, the next automatic call tries the
                    ' following number.
                    Sql = "SELECT TOP 1 ID FROM " & _TablaMat & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id) & " ORDER BY ID DESC"
                    Dim a() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    If Not a Is Nothing Then
                        MsgBox("Ya existe el ID: " & Id & vbCrLf & "Nº matanza: " & _UltimoId)
                        Return ""
                    End If

                    Dim Tara As Double = CoTara.Text.A_Double
                    Dim Bruto As Double = TPesoBruto.Text.A_Double
                    ' Head-count mode passes each head's share of the net, and the gross is
                    ' rebuilt as share + tare so that TARA and BRUTO stay consistent.
                    If PesoNetoForzado <> 0 Then Bruto = PesoNetoForzado + Tara
                    ' The stored net comes from ClMatanzaPorcino.CalculaNetoModif, not from the
                    ' LPesoNeto label that Grabar validated.
                    Dim Neto As Double = ClMatanzaPorcino.CalculaNetoModif(Tara, Bruto)

                    Dim Rango As String = ""
                    Dim CodRango As String = ""
                    Dim CodArt2 As String = ""
                    ' The range found for the net weight may replace the article with CodArt2; the
                    ' range name and code are stored as well.
                    If StrT.Datos.Articulos.Rangos.DimeRango(CodArticulo, Neto, Rango, CodRango, CodArt2, "") Then
                        If CodArt2 <> "" Then CodArticulo = CodArt2
                    End If
                    Dim Destino As String = _ST.Core.ParametroConfiguracion("MatP_Ubicacion")
                    ' The INSERT starts with empty column and value lists, and ColocarCampoINSERT
                    ' fills them one field at a time. True is passed for plain text fields and
                    ' False for values already formatted by A_Fecha or A_Numero.
                    Sql = "INSERT INTO " & _TablaMat & " () VALUES ()"
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ID", Id, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_TERCERO", TProveedor.Text, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PARTIDA", TPartida.Text, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArticulo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "RANGO", Rango, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_RANGO", CodRango, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA", _Sesion.Db.SQL.A_Fecha(Now, True), False)
                    ' N_ANIMAL holds the counter part of the ID.
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "N_ANIMAL", _UltimoId.ToString, False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TARA", _Sesion.Db.SQL.A_Numero(Tara), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "BRUTO", _Sesion.Db.SQL.A_Numero(Bruto), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NETO_MODIF", _Sesion.Db.SQL.A_Numero(Neto), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DESTINO", Destino, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_CARNE", _Sesion.Db.SQL.A_Numero(PorcCarne), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_GRASA", _Sesion.Db.SQL.A_Numero(PorcGrasa), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "P_MAGRO", _Sesion.Db.SQL.A_Numero(PorcMagro), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CLASE", Clase, True)
                    ' CInt(True) is -1 in Visual Basic, so Abs stores 1 when the box is checked
                    ' and 0 when it is not.
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CH_ES_MAQUILA", Math.Abs(CInt(ChMaquila.Checked)).ToString, False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoMat", _TipoMatanza, True)

                    ' Guide and holding are whatever the labels show, as chosen by
                    ' ColocaGuiaExplotacion for this carcass position.
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Guia", LGuia.Text, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Explotacion", LExplotacion.Text, True)

                    ' The batch code comes from the LoteMatanza template and uses the clock time,
                    ' not the working date. {ss}, {ss-1} and {ss+1} are two-digit week numbers;
                    ' {yyyy} and {yy} are the year; {s} is the weekday number, {S} the weekday
                    ' letter and {jul} the Julian day. Replace is case-sensitive, so {s} and {S}
                    ' differ; in week 1, {ss-1} gives "00".
                    Dim Lote As String
                    Lote = _ST.Core.ParametroConfiguracion("LoteMatanza")
                    Lote = Lote.Replace("{ss}", Format(SL.Datos.Fecha.Semana(Now), "00"))
                    Lote = Lote.Replace("{ss-1}", Format(SL.Datos.Fecha.Semana(Now) - 1, "00"))
                    Lote = Lote.Replace("{ss+1}", Format(SL.Datos.Fecha.Semana(Now) + 1, "00"))
                    Lote = Lote.Replace("{yyyy}", Format(Now, "yyyy"))
                    Lote = Lote.Replace("{yy}", Format(Now, "yy"))
                    Lote = Lote.Replace("{s}", Format(SL.Datos.Fecha.DiaSemanaNumero(Now), "0"))
                    Lote = Lote.Replace("{S}", SL.Datos.Fecha.DiaSemanaLetra(Now))
                    Lote = Lote.Replace("{jul}", SL.Datos.Fecha.DiaJuliano_s(Now))
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "LoteMatanza", Lote, True)
                    ' Tare and gross are remembered, and the row passed to reception, only when
                    ' the insert affected a row.
                    If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then
                        'este proceso solo si se ha podido meter la tara y el bruto
                        _ultimaTara = Tara
                        _ultimoBruto = Bruto
                        ClMatanzaPorcino.PasarARecepcion(Id, _TablaMat, False)
                        'mandamos id si sale bien
                        Return Id
                    Else
                        Return ""
                    End If
                Else
                    MsgBox("Articulo incorrecto")
                    Return ""
                End If
            Else
                MsgBox("Partida incorrecta")
                Return ""
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reprints the label of the shown ID with the selected format; the counter is not touched.
    ''' </summary>
    Private Sub BRepetirEtiquetas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BRepetirEtiquetas.Click
        Try
            If LUltimoId.Text = "" Then
                Util.DarMensaje("ID??")
            Else
                SacarEtiqueta(LUltimoId.Text, "")
                Util.DarMensaje("OK")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrarPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrarPartida.Click
        Try
            If CerrarPartida() Then PasarSiguientePartida()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Start-of-batch report, printed when LCont becomes "1"; an empty FormatoInicioPartida prints
    ''' nothing and returns False.
    ''' </summary>
    Private Function ImprimirInicio() As Boolean
        Try
            Dim Fmt As String = _ST.Core.ParametroConfiguracion("FormatoInicioPartida")
            If Fmt = "" Then Exit Try
            Dim Cond As String = "M.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TProveedor.Text)
            Cond &= " AND M.PARTIDA=" & _Sesion.Db.SQL.PonComillas(TPartida.Text)
            Return Imprimir(Fmt, Cond)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Per-weighing report for one ID; an empty FormatoPesadaMatanza skips it.
    ''' </summary>
    Private Function ImprimirPesada(ByVal Id As String) As Boolean
        Try
            Dim Fmt As String = _ST.Core.ParametroConfiguracion("FormatoPesadaMatanza")
            If Fmt = "" Then Exit Try
            Dim Cond As String = "M.ID=" & _Sesion.Db.SQL.PonComillas(Id)
            Return Imprimir(Fmt, Cond)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Daily summary of the rows whose FECHA falls from the date of Now up to the following day's
    ''' date.
    ''' </summary>
    Private Function ImprimirResumenDiario() As Boolean
        Try
            Dim Fmt As String = _ST.Core.ParametroConfiguracion("FormatoMatResumenDia")
            If Fmt = "" Then
                MsgBox("No se ha definido el formato de impresión (FormatoMatResumenDia)")
                Exit Try
            End If
            Dim Cond As String = "(M.FECHA>=" & _Sesion.Db.SQL.A_Fecha(Now, False)
            Cond &= " AND M.FECHA<" & _Sesion.Db.SQL.A_Fecha(DateAdd(DateInterval.Day, 1, Now), False) & ")"
            Return Imprimir(Fmt, Cond)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' End-of-batch report, which CerrarPartida calls after a successful close.
    ''' </summary>
    Private Function ImprimirResumen() As Boolean
        Try
            Dim Fmt As String = _ST.Core.ParametroConfiguracion("FormatoFinPartida")
            If Fmt = "" Then Exit Try
            Dim Cond As String = "M.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TProveedor.Text)
            Cond &= " AND M.PARTIDA=" & _Sesion.Db.SQL.PonComillas(TPartida.Text)
            Return Imprimir(Fmt, Cond)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' The first character picks the engine. "*" runs the rest as a file-generator template; "+" is
    ''' stripped and the rest printed as a report; any other first character prints the whole string
    ''' as a report. So "*PLAN" runs template PLAN, while "+INF" and "INF" both print report INF.
    ''' Conditions use the alias M.
    ''' </summary>
    Private Function Imprimir(ByVal Fmt As String, ByVal Condicion As String) As Boolean
        Try
            If Fmt <> "" Then
                Select Case Fmt.Substring(0, 1)
                    Case "*"
                        Fmt = Fmt.Substring(1)
                        Dim gen As New StrGeneradorArchivos.ClGeneradorArchivos
                        Return gen.EjecutarPlantilla(_Sesion.Db, Fmt, Condicion, False, "", "", "", "")
                    Case "+"
                        Fmt = Fmt.Substring(1)
                End Select
                Return _ST.Core.Herramientas.StrInformes.ImprimirInforme(Fmt, Condicion, False, Nothing, "")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAnterior.Click
        'visualizar el anterior
        BuscarSiguiente(True)
    End Sub

    ''' <summary>
    ''' Moves the shown record within today's rows of the current batch. With no ID shown it takes
    ''' the newest; otherwise it takes the nearest ID below (Anterior) or above. IDs are compared as
    ''' strings, and those from Clasificar are padded to 13 characters, so string order follows the
    ''' counter. No match clears both labels.
    ''' </summary>
    Private Function BuscarSiguiente(Optional ByVal Anterior As Boolean = False) As Boolean
        Try
            Dim Sql As String = "SELECT TOP 1 ID,N_ANIMAL FROM " & _TablaMat
            Sql &= " WHERE FECHA>=" & _Sesion.Db.SQL.A_Fecha(Now, False)
            Sql &= " AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TProveedor.Text)
            Sql &= " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(TPartida.Text)
            If LUltimoId.Text = "" Then
                Sql &= " ORDER BY ID DESC"
            Else
                If Anterior Then
                    Sql &= " AND ID<" & _Sesion.Db.SQL.PonComillas(LUltimoId.Text)
                    Sql &= " ORDER BY ID DESC"
                Else
                    Sql &= " AND ID>" & _Sesion.Db.SQL.PonComillas(LUltimoId.Text)
                    Sql &= " ORDER BY ID"
                End If
            End If
            Dim o() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If o Is Nothing Then
                LUltimoId.Text = ""
                LUltimoNumero.Text = ""
            Else
                LUltimoId.Text = o(0).ToString
                LUltimoNumero.Text = o(1).ToString
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSiguiente.Click
        'visualizar el siguiente
        BuscarSiguiente(False)
    End Sub

    ''' <summary>
    ''' Opens the shown row in a generic record editor.
    ''' </summary>
    Private Sub LUltimoId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LUltimoId.Click
        Try
            If LUltimoId.Text <> "" Then
                Dim Sql As String = "SELECT * FROM " & _TablaMat
                Sql &= " WHERE ID=" & _Sesion.Db.SQL.PonComillas(LUltimoId.Text)
                Dim fed As New FEdRegistro
                fed.EditarRegistro(_Sesion.Db, Sql, "EDITAR REGISTRO", Nothing)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every counter change: shows the guide for the next carcass (count + 1), prints the
    ''' start report when the count reads "1", and turns the counter red once it reaches the
    ''' expected units, for example 20 of 20. Errors are swallowed.
    ''' </summary>
    Private Sub LCont_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCont.TextChanged
        Try
            ColocaGuiaExplotacion(LCont.Text.A_Integer + 1)
            ' "1" is also reached by showing a batch with one saved row or by deleting down to
            ' one, and the start report then prints again.
            If LCont.Text = "1" Then ImprimirInicio()
            Dim Objetivo As Integer = LUdsEvdebex.Text.A_Integer
            Dim Cont As Integer = LCont.Text.A_Integer
            If Cont >= Objetivo Then
                LCont.ForeColor = Color.Red
            Else
                LCont.ForeColor = LUdsEvdebex.ForeColor
            End If
        Catch
        End Try
    End Sub


    Private Sub BResumenDiario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BResumenDiario.Click
        ImprimirResumenDiario()
    End Sub

    ''' <summary>
    ''' Deletion goes through ClMatanzaPorcino.BorrarRegistro. On success the cached counter is
    ''' cleared, so the next Clasificar re-reads the highest ID and can reuse the deleted number if
    ''' it was the highest. The count then drops by one and the previous row is shown.
    ''' </summary>
    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click
        Try
            If LUltimoId.Text <> "" Then
                If MsgBox("¿Está seguro de que desea borrar el ID=" & LUltimoId.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If ClMatanzaPorcino.BorrarRegistro(LUltimoId.Text, _TablaMat) Then
                        _UltimoId = 0
                        MsgBox("LA PESADA HA SIDO BORRADA")
                        LCont.Text = Format(CInt(LCont.Text) - 1)
                        BuscarSiguiente(True)
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the PLC listener. While it runs, the button's original caption is kept in Tag and
    ''' restored on stop.
    ''' </summary>
    Private Sub BActivarLectura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BActivarLectura.Click
        Try
            If _TcpActivado Then
                _TcpActivado = False
                BActivarLectura.Text = BActivarLectura.Tag.ToString
                _Tcp.DetenerEscucha("")
                _Tcp = Nothing
            Else
                _Tcp = New AgenteEscucha
                _TcpActivado = True
                BActivarLectura.Tag = BActivarLectura.Text
                BActivarLectura.Text = "Desactivar"

                _Tcp.Lista = ListTcp
                If _ST.Core.ParametroConfiguracion("MatanzaPlcNoCerrarSk").A_Integer <> 0 Then _Tcp.NoCerrarSocket = True

                Dim Ip As String = _ST.Core.ParametroConfiguracion("MatanzaPlcIp")
                Dim Puerto As Integer = _ST.Core.ParametroConfiguracion("MatanzaPlcPuerto").A_Integer
                Dim ArchivoRx As String = _ST.Core.ParametroConfiguracion("MatanzaPlcArchivo")
                ' The receive file is deleted before each start, and a fresh queue replaces any
                ' pending readings.
                If System.IO.File.Exists(ArchivoRx) Then System.IO.File.Delete(ArchivoRx)
                _Cola = New Queue
                Dim Err As String = ""
                If _Tcp.IniciarEscucha(Ip, Puerto, ArchivoRx, "", 5, Err) Then
                Else
                    MsgBox("Ha habido errores iniciando el agente de escucha" & vbCrLf & Err)
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Handles text from the PLC listener. A chunk may hold several frames between the configured
    ''' start and end markers, processed in order until no complete frame remains. Seven-character
    ''' frames are weighings and two-character frames are commands. UltimoTexto is Static, so it
    ''' keeps the previous frame across calls.
    ''' </summary>
    Private Sub Escucha(ByVal Texto As String) Handles _Tcp.TextoRecibido
        Static UltimoTexto As String
        'metemos el mecanismo par detectar el texto codigo de barras
        ' ENQ@<se-guido-de-la-información>EOT
        'formatos:
        'de momento:
        'en @< nos llegará el código de barras con el formato siguiente:
        'xxxxxxxxxxxxxx.9 el punto, es el punto de control (ignoraremos los dos últimos caracteres)
        'de momento suponemos que tenemos un artículo fijo, que tenemos definido en el parámetro ArticulosMatanza
        Try
            ListTcp.Items.Add("-> " & Texto)
            ListTcp.SelectedIndex = ListTcp.Items.Count - 1

            Dim CCI As String = _ST.Core.ParametroConfiguracion("MatanzaPlcCharIni")
            CCI = CCI.STR_ReemplazaCodigosAscii("@<", ">")
            Dim CCF As String = _ST.Core.ParametroConfiguracion("MatanzaPlcCharFin")
            CCF = CCF.STR_ReemplazaCodigosAscii("@<", ">")
            Dim IniString As Integer
            Dim FinString As Integer
            Dim TextoInfo As String
            Do
                IniString = InStr(Texto, CCI) ' @< &Hbb + Chr(&Hbb)
                FinString = InStr(Texto, CCF)
                ' A frame needs both markers, with the end after the start. With one-character
                ' markers "<" and ">", the text "<1152303>" gives IniString 1 and FinString 9, so
                ' Substring(1, 7) yields "1152303" and the remaining text starts after the end
                ' marker.
                If IniString <> 0 And FinString <> 0 And FinString > IniString Then
                    TextoInfo = Texto.Substring(IniString, FinString - IniString - 1)
                    Texto = Texto.Substring(FinString)            'si tenemos algún texto sin procesar, debemeos eliminar de nuestra cola, aquellos registros que sean anteriores a este código que hemos llegado
                    If TextoInfo <> "" Then
                        '</enq>21310128592.0<eot>
                        'vamos hacer ya una lectura general para esta prueba
                        '5677869.0
                        Select Case TextoInfo.Length
                            ' Weighing frame: six digits of gross in grams, then one
                            ' classification character. "1152303" gives class "3" and a gross of
                            ' 115230 g, which is 115.23 kg.
                            Case 7
                                Dim CodClasificacion As String = TextoInfo.Substring(6)
                                Dim CodArticulo As String = ""
                                ' The article is the one whose CLASIF_MATANZA equals the class, or
                                ' else MatanzaPlcArticulo. Its LINEA_PR, or "7" when empty, goes
                                ' back in the reply.
                                Dim Sql As String = "SELECT COD_ARTICULO FROM ARTICULOS WHERE CLASIF_MATANZA=" & _Sesion.Db.SQL.PonComillas(CodClasificacion)
                                Dim o() As Object = _Sesion.Db.DimeValorCampos(Sql)
                                If Not o Is Nothing Then CodArticulo = o(0).ToString
                                'si no ha encontrado ninguno seleccionaremos el de defecto
                                Dim Linea As String = ""
                                If CodArticulo = "" Then CodArticulo = _ST.Core.ParametroConfiguracion("MatanzaPlcArticulo")
                                Linea = _ST.Core.Empresa.Articulos.ValorCampo(CodArticulo, "LINEA_PR", False).ToString
                                If Linea = "" Then Linea = "7"

                                'el peso bruto me suelta el mismo formato que el peso neto
                                'siempre lo da en gramos
                                TextoInfo = TextoInfo.Substring(0, 6)
                                If IsNumeric(TextoInfo) Then
                                    'el peso lo vamos a pasar a kilogramos
                                    Dim PesoBruto As Double = CInt(TextoInfo) / 1000
                                    Dim Tara As Double = CoTara.Text.A_Double
                                    ' Only weights that PesoValido accepts are recorded, and the
                                    ' current tare box is taken as the tare.
                                    If _ST.Core.Empresa.Operaciones.PesoValido(PesoBruto - Tara, CodArticulo, False) Then
                                        Dim rp As New RegistroPeso
                                        rp.CodArticulo = CodArticulo
                                        rp.Clasificacion = CodClasificacion
                                        rp.PesoBruto = PesoBruto
                                        rp.Tara = Tara
                                        'vamos a meterlo a la pila
                                        _Cola.Enqueue(rp)
                                        'ponemos el número de la pila
                                        LCola.Text = Format(LCola.Text.A_Integer + 1)
                                        'enviamos la respuesta
                                        EnviarRespuesta(CCI & "OK" & Linea.ToString & CCF)
                                        'sacamos el dato de la cola
                                        _RegistroActual = _Cola.Dequeue
                                        LCola.Text = Format(LCola.Text.A_Integer - 1)
                                        'formato salida peso bruto en kilogramos
                                        TPesoBruto.Text = Format(_RegistroActual.PesoBruto)
                                        ' Clasificar reads the gross from TPesoBruto, which was
                                        ' set just before this call.
                                        _RegistroActual.Id = Clasificar(_RegistroActual.CodArticulo, 0, 0, 0, "", 0, 0)
                                        If _RegistroActual.Id = "" Then
                                            'codigo error
                                        Else
                                            With _RegistroActual
                                                ImprimirEti(.Id, Format(.PesoBruto - .Tara, _ST.Core.FormatoPeso) & vbCrLf & "OK")
                                            End With
                                        End If
                                    Else
                                        'el peso de la pesada no se considera válido
                                        EnviarRespuesta(CCI & "OK7" & CCF)
                                    End If
                                Else
                                    'error numérico
                                    EnviarRespuesta(CCI & "ER" & Linea.ToString & CCF)
                                End If
                            ' Command frames: RP and PP reprint the current record's label and
                            ' reply "O"+command, or reply "E"+command when there is no record yet.
                            Case 2
                                '<RP>: repetir
                                '<NP>: no pesaje
                                Select Case TextoInfo.ToUpper
                                    Case "RP", "PP"
                                        '<RP><enq>REPITENEOT
                                        If _RegistroActual Is Nothing Then
                                            EnviarRespuesta(CCI & "E" & TextoInfo.ToUpper & CCF)
                                        Else
                                            'ponemos el último
                                            With _RegistroActual
                                                ImprimirEti(.Id, Format(.PesoBruto - .Tara, _ST.Core.FormatoPeso) & vbCrLf & "OK")
                                            End With
                                            EnviarRespuesta(CCI & "O" & TextoInfo.ToUpper & CCF)
                                        End If
                                    ' NP takes the next queued reading unless the previous frame
                                    ' was also NP or the queue is empty. It then saves the current
                                    ' record again, with its own tare and gross, under a new ID
                                    ' and replies "ONP"; it replies "ENP" when there is no record
                                    ' or the save fails.
                                    Case "NP"
                                        If UltimoTexto = "NP" OrElse _Cola.Count = 0 Then
                                            'duplicado
                                        Else
                                            'sacamos el dato de la cola
                                            _RegistroActual = _Cola.Dequeue
                                            LCola.Text = Format(LCola.Text.A_Integer - 1)
                                        End If
                                        'formato salida peso bruto en kilogramos
                                        If _RegistroActual Is Nothing Then 'este truco para probar sin pesAjE
                                            EnviarRespuesta(CCI & "ENP" & CCF)
                                        Else
                                            'tenemos que pesar con otra tara distinta
                                            CoTara.Text = Format(_RegistroActual.Tara)
                                            TPesoBruto.Text = Format(_RegistroActual.PesoBruto)
                                            _RegistroActual.Id = Clasificar(_RegistroActual.CodArticulo, 0, 0, 0, "", 0, 0)
                                            If _RegistroActual.Id = "" Then
                                                EnviarRespuesta(CCI & "ENP" & CCF)
                                            Else
                                                With _RegistroActual
                                                    ImprimirEti(.Id, Format(.PesoBruto - .Tara, _ST.Core.FormatoPeso) & vbCrLf & "OK")
                                                End With
                                                EnviarRespuesta(CCI & "ONP" & CCF)
                                            End If
                                        End If
                                    Case Else
                                        ' Unknown two-character commands are logged; frames of any
                                        ' other length are ignored.
                                        ListTcp.Items.Add("Error comunicación: " & TextoInfo)
                                End Select
                        End Select
                        UltimoTexto = TextoInfo
                    End If
                Else
                    Exit Do
                End If
            Loop
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Replies to the PLC after an optional pause of MatanzaPlcMsPausaRes milliseconds. With a
    ''' reply port configured, the message goes over a new TCP connection to MatanzaPlcIpRes (or the
    ''' PLC IP), and the listener's own reply is set to "NULL"; otherwise the listener carries the
    ''' reply. Returns False for an empty reply.
    ''' </summary>
    Private Function EnviarRespuesta(ByVal Respuesta As String) As Boolean
        'comprobamos si hay parámetro de respuesta
        Try
            Dim Respondido As Boolean = False
            Dim MsPausa As String = _ST.Core.ParametroConfiguracion("MatanzaPlcMsPausaRes")
            If IsNumeric(MsPausa) AndAlso CInt(MsPausa) > 0 Then SL.Sistema.Pausa(CInt(MsPausa))
            If Respuesta <> "" Then
                Dim Puerto As String = _ST.Core.ParametroConfiguracion("MatanzaPlcPuertoRes")
                If IsNumeric(Puerto) AndAlso CInt(Puerto) > 0 Then
                    _Tcp.Respuesta = "NULL"
                    Dim Cltcp As New ClienteTcp
                    Dim Host As String = _ST.Core.ParametroConfiguracion("MatanzaPlcIpRes")
                    If Host = "" Then Host = _ST.Core.ParametroConfiguracion("MatanzaPlcIp")
                    Dim SegEspe As String = _ST.Core.ParametroConfiguracion("MatanzaPlcResSegEspe")
                    Dim SegEspe_Int As Integer = SegEspe.A_Integer
                    Respondido = Cltcp.EnviarDatos("STR", Host, CInt(Puerto), Respuesta, SegEspe_Int, "@<", ">", False)
                    ListTcp.Items.Add("<- " & Respuesta & " (" & Host & ":" & Puerto & ")")
                Else
                    _Tcp.Respuesta = Respuesta
                    ListTcp.Items.Add("<- " & Respuesta)
                    Respondido = True
                End If
                ListTcp.SelectedIndex = ListTcp.Items.Count - 1
                Return Respondido
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BRegistrarDecomiso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BRegistrarDecomiso.Click
        Try
            If LUltimoId.Text = "" Then
                Util.DarMensaje("ID??")
            Else
                ' Waste registration for the shown ID, passing the current slaughter type.
                If ClMatanzaPorcino.PantallaRegistrarDecomiso(LUltimoId.Text, _TipoMatanza) Then
                    Util.DarMensaje("OK")
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LTara_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LTara.DoubleClick
        CoTara.Enabled = True
    End Sub

    Private Sub PictF7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictF7.DoubleClick
        CoTara.Enabled = True
    End Sub

    Private Sub FMatanzaPorcinoPesaje_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
    End Sub

    ''' <summary>
    ''' Both weight boxes pass their keystrokes through KeyPress_CorrigeComa.
    ''' </summary>
    Private Sub CoTara_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CoTara.KeyPress
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub TPesoBruto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TPesoBruto.KeyPress
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' Changes the article of the shown row. Only numeric IDs qualify, and errors are swallowed.
    ''' </summary>
    Private Sub LActualClasificacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LActualClasificacion.Click
        Try
            If IsNumeric(LUltimoId.Text) Then
                Dim Cod As String = LActualClasificacion.Text
                If Util.StrInputBox("Cod. artículo:", Cod, False, False, "", False, False, False, False) Then
                    Dim sql As String = "UPDATE " & _TablaMat & " SET COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(Cod) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(LUltimoId.Text)
                    _Sesion.Db.EjecutarSql(sql, False)
                    LActualClasificacion.Text = Cod
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists every row of the current provider and batch in a grid.
    ''' </summary>
    Private Sub LCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LCont.Click
        Try
            Dim Sql As String = "SELECT * FROM " & _TablaMat & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TProveedor.Text) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(TPartida.Text)
            DorraLor.XtraGridManager.MostrarGrid_Listado("PARTIDA", Sql, "", _Sesion.Db, "", "MatP_Partida", "Pesaje", True, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the shown gross and article whenever the shown ID changes, including when
    ''' ImprimirEti or navigation sets it.
    ''' </summary>
    Private Sub LUltimoId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LUltimoId.TextChanged
        'visualizamos el peso
        Try
            LActualPeso.Text = ""
            LActualClasificacion.Text = ""

            Dim Id As String = LUltimoId.Text

            If Id <> "" And _TablaMat <> "" Then
                Dim Sql As String
                Sql = "SELECT BRUTO,COD_ARTICULO FROM " & _TablaMat & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                Dim fila As DataRow = _Sesion.Db.DimeDataRow(Sql)
                If fila IsNot Nothing Then
                    LActualPeso.Text = Format(fila.Item(0), _ST.Core.FormatoPeso)
                    LActualClasificacion.Text = fila.Item(1).ToString
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Corrects the stored gross of the shown row, then calls ClMatanzaPorcino.ActualizarPesos for
    ''' that ID. Only a positive entry is saved, and non-numeric input throws into the Catch.
    ''' </summary>
    Private Sub LActualPeso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LActualPeso.Click
        Try

            Dim Id As String = LUltimoId.Text
            If IsNumeric(Id) Then
                Dim Str As String = LActualPeso.Text
                If Util.StrInputBox("Peso bruto (peso del visor):", Str, False, False, "", False, False, False, False) Then
                    Dim Peso As Double = Str
                    If Peso > 0 Then
                        Dim Sql As String
                        Sql = "UPDATE " & _TablaMat & " SET BRUTO=" & _Sesion.Db.SQL.A_Numero(Peso) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(LUltimoId.Text)
                        _Sesion.Db.EjecutarSql(Sql, False)
                        ClMatanzaPorcino.ActualizarPesos(Id, _TablaMat)
                        LActualPeso.Text = Format(Peso, _ST.Core.FormatoPeso)
                    End If
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sets a forced number for the next save. Zero or a negative number leaves none, and
    ''' non-numeric input throws into the Catch; clicking LSiguienteNumero clears the forced number.
    ''' </summary>
    Private Sub LUltimoNumero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LUltimoNumero.Click, LLUltimoNumero.Click
        Try
            Dim inp As String = ""
            If Util.StrInputBox("Siguiente nº de canal forzado", inp, True, False, "", False, False, False, False) Then
                LSiguienteNumero.Text = ""
                If CInt(inp) > 0 Then LSiguienteNumero.Text = inp
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LSiguienteNumero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSiguienteNumero.Click
        LSiguienteNumero.Text = ""
    End Sub


    ''' <summary>
    ''' Opens the external SQL Server connection from MatP_BizConexionSql and records the highest id
    ''' in MatP_BizTabla (default "Lineas"), so only rows added afterwards are processed. An empty
    ''' connection string or a failed connection returns False.
    ''' </summary>
    Private Function ConectarDbBizerba() As Boolean
        Try
            Dim ConexBizerba As String = _ST.Core.ParametroConfiguracion("MatP_BizConexionSql")
            If ConexBizerba = "" Then
                MsgBox("No se ha definido la conexión con Bizerba")
                Return False
            End If

            _dbBizerba = New __DB(SL.__DB.TiposConexion.SqlServer, ConexBizerba, "BizerbaST", Nothing, "", "", 45, "")
            If _dbBizerba.Conectar Then
                InfoLista("Conectado con Bizerba ST")
                Util.DarMensaje("Buscando ultimo ID")
                'cargamos la última id
                _tablaBizerba = _ST.Core.ParametroConfiguracion("MatP_BizTabla")
                If _tablaBizerba = "" Then _tablaBizerba = "Lineas"
                Dim sql As String = "SELECT TOP 1 id FROM " & _tablaBizerba & " ORDER BY id DESC"
                _BizerbaId = _dbBizerba.DimeValorCampo(sql).A_Long
                InfoLista("Ultimo ID " & _BizerbaId.ToString)
                Util.DarMensaje(_BizerbaId.ToString)

                Return True
            Else
                MsgBox("Error conectando a la base de datos de BIZERBA ST")
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Toggles polling; any error also stops it.
    ''' </summary>
    Private Sub BActivarBizerbaST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BActivarBizerbaST.Click
        Try
            If _BizerbaActivada Then
                DetenerBizerba()
            Else
                IniciarBizerba()
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
            DetenerBizerba()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the last id, connects, and starts the timer with MatP_BizTimer_ms, or 2000 ms when
    ''' that is unset or not positive. While active, the form is coloured light green and BRepetir
    ''' is shown; a failed connection resets the interface through DetenerBizerba.
    ''' </summary>
    Private Function IniciarBizerba() As Boolean
        Try
            _BizerbaId = 0
            Util.DarMensaje("Conectando SQL Bizerba ST")
            If ConectarDbBizerba() Then
                _BizerbaActivada = True
                BActivarBizerbaST.Text = "Detener BIZERBA ST"
                SW.Form.Control.CambiarColor(Me, Me.BackColor, Color.LightGreen)
                Dim x As Integer = _ST.Core.ParametroConfiguracion("MatP_BizTimer_ms").A_Integer
                If x <= 0 Then x = 2000
                TimerBizerbaST.Interval = x
                TimerBizerbaST.Start()
                InfoLista("Timer iniciado")
                BRepetir.Visible = True
            Else
                DetenerBizerba()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stops the timer and restores the caption, colours and buttons. The Finally clears the active
    ''' flag even when restoring fails.
    ''' </summary>
    Private Function DetenerBizerba() As Boolean
        Try
            _BizerbaActivada = False
            TimerBizerbaST.Stop()
            InfoLista("Timer detenido")
            BActivarBizerbaST.Text = "Activar BIZERBA ST"
            SW.Form.Control.CambiarColor(Me, Me.BackColor, Color.FromKnownColor(KnownColor.Control))
            LTimer.Visible = False
            BRepetir.Visible = False
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        Finally
            _BizerbaActivada = False
        End Try
    End Function

    ''' <summary>
    ''' Timer work: blinks LTimer, then records each new external row by writing its tare and gross
    ''' into the boxes and clicking BClasificacion. That runs the normal save with the first
    ''' article, and Grabar keeps the written gross because this mode is configured and the gross
    ''' exceeds 1.
    ''' </summary>
    Private Function GrabarBizerba() As Boolean
        Try
            'control parpadeo cada segundo
            If _BizerbaActivada Then
                LTimer.Visible = Not LTimer.Visible
                LTimer.BringToFront()
                Dim sql As String = "SELECT * FROM " & _tablaBizerba & " WHERE ID>" & _BizerbaId.ToString
                Dim tabla As DataTable = _dbBizerba.DataTable(sql, Nothing, "Table", False)
                If tabla Is Nothing OrElse tabla.Rows.Count = 0 Then Return True
                For Each fila As DataRow In tabla.Rows
                    Dim id As String = fila.Item("id").ToString
                    If IsNumeric(id) Then
                        Dim id_Long As Long = id
                        ' _BizerbaId takes the highest id seen, so rows are not fetched twice even
                        ' if they arrive unordered; a row skipped for an unknown batch is not
                        ' retried.
                        _BizerbaId = Math.Max(_BizerbaId, id_Long)
                        Dim Bruto As String = fila.Item("GD07").ToString
                        Dim Neto As String = fila.Item("GD01").ToString 'revisar
                        Dim Tara As String = fila.Item("GD02").ToString
                        Dim Partida As String = fila.Item("GW04_01").ToString
                        Dim Clase As String = fila.Item("GL0A").ToString
                        Dim Bruto_decimal As Decimal = PesoBizerba(Bruto)
                        Dim Neto_decimal As Decimal = PesoBizerba(Neto)
                        Dim Tara_decimal As Decimal = PesoBizerba(Tara)
                        ' On a batch change, ColocaPartida(Partida) reloads the open batches and
                        ' selects that one; if it is not found, the row is skipped.
                        If Partida <> TPartida.Text Then
                            If ColocaPartida(Partida) Then
                                Util.DarMensaje("Partida " & Partida)
                            Else
                                Util.DarMensaje("ERROR SEL. PARTIDA " & Partida)
                                Continue For
                            End If
                        End If
                        CoTara.Text = Tara_decimal.ToString
                        TPesoBruto.Text = Bruto_decimal.ToString
                        BClasificacion.PerformClick()
                        InfoLista(id & "-" & Partida & "-" & Format(Neto_decimal, "0.00"))
                    Else
                        InfoLista("Error ID " & id)
                    End If
                Next

            End If
            Return True
        Catch ex As Exception
            Util.DarMensaje(ex.ToString)
            Return False
        End Try
    End Function

    Private Sub TimerBizerbaST_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBizerbaST.Tick
        GrabarBizerba()
    End Sub

    ''' <summary>
    ''' Decodes a weight field. "mantissa|exponent", or the same with ';', gives mantissa ×
    ''' 10^exponent, so "1234|-1" becomes 123.4. Plain numbers pass through, and anything else gives
    ''' 0.
    ''' </summary>
    Private Function PesoBizerba(ByVal valor As String) As Decimal
        Try
            valor = valor.Replace("|", ";")
            If InStr(valor, ";") > 0 Then
                Dim valornumero As String = VCad(valor, ";")
                Dim factor As String = VCad(valor, ";")
                Return valornumero.A_Double * Math.Pow(10, factor.A_Double)
            Else
                If IsNumeric(valor) Then
                    Return valor
                Else
                    Return 0
                End If
            End If
        Catch ex As Exception
            Util.DarMensaje(ex.ToString)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a time-stamped line to ListTcp and scrolls to it; the PLC log and the polling log
    ''' share this list.
    ''' </summary>
    Private Function InfoLista(ByVal msg As String) As Boolean
        Try
            ListTcp.Items.Add(Format(Now, "HH:mm:ss") & " - " & msg)
            ListTcp.SelectedIndex = ListTcp.Items.Count - 1
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Records another carcass with the tare and gross of the last insert, through the first
    ''' article's button, so Grabar keeps that gross under the polling or MatP_BorrarPeso
    ''' configuration.
    ''' </summary>
    Private Sub BRepetir_Click(sender As Object, e As EventArgs) Handles BRepetir.Click
        Try
            CoTara.Text = _ultimaTara.ToString
            TPesoBruto.Text = _ultimoBruto.ToString
            BClasificacion.PerformClick()
        Catch ex As Exception
            Util.DarMensaje(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
