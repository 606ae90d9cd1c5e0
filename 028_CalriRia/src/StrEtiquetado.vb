' A user control for choosing a label code and a labelling machine, wired to a core object passed
' in through Iniciar. Iniciar fills the machine combo and sets the default code. Clicking the code
' button opens a flyout grid of labels; accepting copies the selected row's code into BEtiqueta.
' That text change looks up the label's name and format and raises EtiquetaCambiada. Changing the
' machine loads and checks its data, then forces a grid reload. Most members return early or fail
' while _core is Nothing, so Iniciar must run first.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DorraLor.ClXtraEditors
Imports StrExtensiones

Public Class StrEtiquetado
    ''' <summary>
    ''' Set only by Iniciar; the handlers test it for Nothing so that events raised before
    ''' initialisation do nothing.
    ''' </summary>
    Private _core As __Core
    ''' <summary>
    ''' Built on first use by RellenaEtiquetas and kept for the life of the control.
    ''' </summary>
    Private _StrGridEtiquetas As DorraLor.XtraGridManager
    Private _tipo As __Core.__Utilidades.__Etiquetado.TiposEtiqueta

    Private _etiquetaDefecto As String
    ''' <summary>
    ''' Snapshot of LEtiquetadora.Text taken when the flyout opens, so Cancelar can restore the
    ''' machine chosen before it.
    ''' </summary>
    Private _etiquetadoraAnterior As String
    ''' <summary>
    ''' Raised at the end of every handled change of BEtiqueta once _core is set, including when the
    ''' code becomes empty.
    ''' </summary>
    Public Event EtiquetaCambiada()

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Public Property Caption() As String
        Get
            Return LEtiqueta.Text
        End Get
        Set(ByVal value As String)
            LEtiqueta.Text = value
        End Set
    End Property


    ''' <summary>
    ''' When no default code is passed, it is asked of EtiquetaPorDefecto for the given type. The
    ''' combo is filled before the machine is selected because Situar needs its items. Any exception
    ''' is shown to the user and reported as False.
    ''' </summary>
    Public Function Iniciar(ByVal core_ As __Core, ByVal tipo_ As __Core.__Utilidades.__Etiquetado.TiposEtiqueta, Optional ByVal codEtiquetaDefecto As String = "", Optional ByVal numEtiquetadoraDefecto As Integer = 0) As Boolean
        Try
            _core = core_
            _tipo = tipo_
            If codEtiquetaDefecto = "" Then
                With _core.Utilidades.Etiquetado
                    codEtiquetaDefecto = .EtiquetaPorDefecto(_tipo)
                End With
            End If
            _etiquetaDefecto = codEtiquetaDefecto
            ' Clearing first makes the assignment below change the text even when the same code
            ' was already shown. That way the TextChanged handler reloads the name and format.
            BEtiqueta.Text = ""
            _core.Utilidades.Etiquetado.RellenaComboEtiquetadoras(Me.CoEtiquetadora)
            ' Zero or negative numbers leave the combo selection as the fill left it.
            If numEtiquetadoraDefecto > 0 Then Me.Etiquetadora = numEtiquetadoraDefecto
            If _etiquetaDefecto <> "" Then BEtiqueta.Text = _etiquetaDefecto
            Return True

        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the number from LEtiquetadora, not the combo. "3" gives 3, while "abc" or an empty
    ''' text gives 0. The setter ignores values of 0 or less and wraps a failed Situar with the
    ''' requested number.
    ''' </summary>
    Public Property Etiquetadora() As Integer
        Get
            Dim codigo As String
            codigo = LEtiquetadora.Text
            If IsNumeric(codigo) Then
                Return CInt(codigo)
            Else
                ' No hay número de etiquetadora
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            If value > 0 Then
                Try
                    DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEtiquetadora, value.ToString())
                Catch ex As Exception
                    Throw New System.Exception("No se pudo seleccionar la etiquetadora nº " & value, ex)
                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds "F", "C" or "", as set by _CargarFormato from the label format.
    ''' </summary>
    Public ReadOnly Property Estado() As String
        Get
            Return LEstado.Text
        End Get
    End Property

    Private Sub BCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Try
            Cancelar()
        Catch ex As System.Exception
            Call SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the first column of the grid's current row into BEtiqueta, which triggers the
    ''' TextChanged lookup. With no current row the code becomes "".
    ''' </summary>
    Private Function Aceptar() As Boolean
        Try
            BEtiqueta.Text = Grid_CodEtiquetaActual()
            FlyoutPanel1.HideBeakForm()
            Return True
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only the machine selection is undone; the label code is untouched because grid choices reach
    ''' BEtiqueta only through Aceptar. Restoring the combo fires its SelectedIndexChanged, which
    ''' reloads the machine and the grid.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            If LEtiquetadora.Text <> _etiquetadoraAnterior Then
                DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEtiquetadora, _etiquetadoraAnterior)
            End If

            FlyoutPanel1.HideBeakForm()
            Return True
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Passing forzar False means the grid is loaded only the first time. After that it keeps
    ''' whatever the last machine change loaded. The machine is snapshotted before showing so
    ''' Cancelar has something to return to.
    ''' </summary>
    Public Function MostrarPanel() As Boolean
        Try
            Call RellenaEtiquetas(False, BEtiqueta.Text)
            _etiquetadoraAnterior = LEtiquetadora.Text
            Me.FlyoutPanel1.ShowBeakForm()
            Me.GridEtiquetas.Focus()
            Return True
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BEtiqueta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEtiqueta.Click
        MostrarPanel()
    End Sub

    ''' <summary>
    ''' Toggles the edit button and copies its new visibility to the master button, so both stay
    ''' shown or hidden together.
    ''' </summary>
    Private Sub LSeleccioneEtiqueta_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSeleccioneEtiqueta.DoubleClick
        BEditarEtiqueta.Visible = Not (BEditarEtiqueta.Visible)
        BMaestroEtiquetas.Visible = BEditarEtiqueta.Visible
    End Sub

    ''' <summary>
    ''' Creating the grid manager forces a load, so the first call always fills the grid. Later
    ''' calls with forzar False return True without touching the data. For example, MostrarPanel →
    ''' (False) loads once, while a machine change → (True) reloads every time.
    ''' </summary>
    Private Function RellenaEtiquetas(Optional ByVal forzar As Boolean = False, Optional ByVal etiquetaDefecto As String = "") As Boolean
        Try
            If _core Is Nothing Then Return False
            If _StrGridEtiquetas Is Nothing Then
                _StrGridEtiquetas = New DorraLor.XtraGridManager(GridEtiquetas, _core.dbE, "CtrlSelEtiqueta", "Evdebex", "")
                forzar = True
            End If
            If forzar Then
                Return _core.Utilidades.Etiquetado.RellenaListaEtiquetas(_StrGridEtiquetas, _tipo, etiquetaDefecto)
            Else
                Return True
            End If

        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Setting this goes through BEtiqueta, so it triggers the same name and format lookup and the
    ''' EtiquetaCambiada event as a grid choice.
    ''' </summary>
    Public Property CodigoEtiqueta() As String
        Get
            Return BEtiqueta.Text
        End Get
        Set(ByVal value As String)
            BEtiqueta.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Cleared on every code change and refilled by _CargarFormato.
    ''' </summary>
    Private _formatoEtiqueta As String
    Public ReadOnly Property FormatoEtiqueta() As String
        Get
            Return _formatoEtiqueta
        End Get
    End Property

    ''' <summary>
    ''' Returns "" when the grid was never built, has no current row, or reading fails. Callers
    ''' treat "" as "no label".
    ''' </summary>
    Private Function Grid_CodEtiquetaActual() As String
        Try
            If _StrGridEtiquetas Is Nothing Then Return ""

            Dim fila As DataRow = _StrGridEtiquetas.FilaActual
            If fila Is Nothing Then Return ""
            Return fila(0).ToString

        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Only a positive answer is cached; a negative one is asked of _core.Sistema again on each
    ''' use.
    ''' </summary>
    Private _soyAdministrador As Boolean
    Private ReadOnly Property SoyAdministrador As Boolean
        Get
            If _soyAdministrador Then Return True
            If _core Is Nothing Then Return False
            If _core.Sistema.EsAdministrador(False) Then
                _soyAdministrador = True
            End If
            Return _soyAdministrador

        End Get
    End Property

    ''' <summary>
    ''' Requires a selected grid row and an administrator. After editing, the format is reloaded
    ''' with forzar True for the code in BEtiqueta, which may differ from the row just edited.
    ''' </summary>
    Private Sub BEditarEtiqueta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEditarEtiqueta.Click
        Try
            Dim etiqueta = Grid_CodEtiquetaActual()
            If etiqueta = "" Then
                SW.Util.DarMensaje("No hay etiqueta")
                Exit Sub
            End If

            If SoyAdministrador Then
                _core.Empresa.Etiquetas.WinPantallaEditar(etiqueta)
                _CargarFormato(True)
            Else
                SW.Util.DarMensaje("Cancelado")
            End If
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The format is cleared before the lookup so a failed or empty lookup never leaves the
    ''' previous label's format in place.
    ''' </summary>
    Private Sub BEtiqueta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BEtiqueta.TextChanged
        Try
            If _core Is Nothing Then Exit Sub

            _formatoEtiqueta = ""
            Dim etiqueta = BEtiqueta.Text
            If etiqueta <> "" Then
                LNombreEtiqueta.Text = _core.Empresa.Etiquetas.DimeNombre(etiqueta)
                _CargarFormato()

            Else
                LNombreEtiqueta.Text = "--Seleccione etiqueta--"
                ' The red prompt colour set here is replaced by green or red in _CargarFormato
                ' once a code is entered.
                LNombreEtiqueta.ForeColor = System.Drawing.Color.DarkRed
            End If
            RaiseEvent EtiquetaCambiada()
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The state letter comes from markers in the format text. "...{FCONG..." gives "C". A format
    ''' containing "{FFRESCO" gives "F" even if "{FCONG" is also present, because it is tested
    ''' first. An empty format turns the name red and clears the state; any other format turns it
    ''' dark green.
    ''' </summary>
    Private Function _CargarFormato(Optional ByVal forzar As Boolean = False) As Boolean
        Try
            If _core Is Nothing Then Return False
            Dim etiqueta = BEtiqueta.Text
            Me._formatoEtiqueta = _core.Utilidades.Etiquetado.DimeFormatoEtiqueta(etiqueta, "", forzar)
            If _formatoEtiqueta = "" Then
                LNombreEtiqueta.ForeColor = System.Drawing.Color.Red
                LEstado.Text = ""
            Else
                If InStr(_formatoEtiqueta, "{FFRESCO") > 0 Then
                    LEstado.Text = "F"
                ElseIf InStr(_formatoEtiqueta, "{FCONG") > 0 Then
                    LEstado.Text = "C"

                Else
                    LEstado.Text = ""
                End If
                LNombreEtiqueta.ForeColor = System.Drawing.Color.DarkGreen
            End If
            Return True
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BMaestroEtiquetas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BMaestroEtiquetas.Click
        Try
            If SoyAdministrador Then
                Call _core.Empresa.Etiquetas.WinPantallaMaestro()
            Else
                SW.Util.DarMensaje("Cancelado")
                Exit Sub
            End If
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Aceptar()
    End Sub

    Private Sub GridEtiquetas_Click(sender As Object, e As EventArgs) Handles GridEtiquetas.Click

    End Sub

    ''' <summary>
    ''' Enter in the grid accepts the current row. Exceptions here are swallowed without a message.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    Aceptar()
            End Select

        Catch ex As System.Exception
        End Try

    End Sub


#Region "Etiquetadora"

    ''' <summary>
    ''' An empty combo text shows machine 0 in red. Otherwise the code derived by SL.Datos.VCad
    ''' decides between loading the machine and flagging it as invalid. The grid is reloaded at the
    ''' end of every path except the early exit when _core is Nothing.
    ''' </summary>
    Private Sub CoEtiquetadora_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEtiquetadora.SelectedIndexChanged
        Try
            LMaquinaOk.Visible = False
            Dim nombre = CoEtiquetadora.Text
            If nombre = "" Then
                LEtiquetadora.Text = "0"
                LEtiquetadora.ForeColor = System.Drawing.Color.Red
                LEtiquetadora.ToolTip = "NO HAY ETIQUETADORA"
                LNombreMaquina.Text = "(No hay etiquetadora)"
                LMaquinaOk.Visible = False
                LMaquinaOk.BackColor = System.Drawing.Color.Red

            Else
                If _core Is Nothing Then Exit Sub
                Dim info = ""
                Dim codigo = SL.Datos.VCad(nombre)
                If IsNumeric(codigo) Then
                    ' Loading must precede ComprobarEtiquetadora, which reads EtiquetadoraActual
                    ' from the same utility object.
                    _core.Utilidades.Etiquetado.CargarDatoEtiquetadora(CInt(codigo))
                    Call ComprobarEtiquetadora(False, info)
                    LEtiquetadora.ForeColor = Color.DarkGreen
                    LEtiquetadora.Text = codigo
                Else
                    LEtiquetadora.Text = codigo
                    LEtiquetadora.ForeColor = System.Drawing.Color.Red
                    info = "Nº etiquetadora INCORRECTO: " & codigo
                    LMaquinaOk.Visible = True
                    LMaquinaOk.BackColor = System.Drawing.Color.Red
                    LMaquinaOk.ToolTip = info
                End If
                LNombreMaquina.Text = nombre
                LEtiquetadora.ToolTip = "ETIQUETADORA: " & codigo & vbCrLf & nombre & vbCrLf & info
                LNombreMaquina.ToolTip = LEtiquetadora.ToolTip
            End If
            ' Forced reload with no default label, so the grid is rebuilt on each machine change.
            Call RellenaEtiquetas(True)
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Paints LMaquinaOk from EtiquetadoraActual. Number 0 gives red. Connection "T" is pinged:
    ''' green on success, orange on failure. Any other connection turns green without a test. info
    ''' is filled only for a nonzero number. The result is True whenever no exception occurs,
    ''' whatever the machine state; with _core Nothing the exception is shown and False returned.
    ''' </summary>
    Public Function ComprobarEtiquetadora(ByVal darMensaje As Boolean, Optional ByRef info As String = "") As Boolean
        Try
            With _core.Utilidades.Etiquetado.EtiquetadoraActual
                If .NumeroEtiquetadora = 0 Then
                    LMaquinaOk.Visible = True
                    LMaquinaOk.ToolTip = "No hay etiquetadora"
                    LMaquinaOk.BackColor = System.Drawing.Color.Red
                    If darMensaje Then
                        SW.Util.DarMensaje("No hay etiquetadora")
                    End If
                Else
                    info = "Tipo:" & .TipoEtiquetadora
                    info &= vbCrLf & "Conexión: " & .Conexion_SPA & _
                        If(.ArchivoDestino = "", "", ": " & .ArchivoDestino) & _
                        If(.ArchivoPrograma = "", "", ": " & .ArchivoPrograma)
                    info &= vbCrLf & "Configuración: " & .ConfiguracionPuerto & " Puerto:" & .NumeroPuerto
                    If .Conexion_SPA = "T" Then
                        ' ConfiguracionPuerto is used as the host name or address. The ping blocks
                        ' the UI thread until a reply or timeout.
                        Dim pingOk = My.Computer.Network.Ping(.ConfiguracionPuerto)
                        If pingOk Then
                            LMaquinaOk.Visible = True
                            LMaquinaOk.ToolTip = "Ping OK:" & .ConfiguracionPuerto
                            LMaquinaOk.BackColor = System.Drawing.Color.Green
                            If darMensaje Then
                                SW.Util.DarMensaje("Ping OK")
                            End If
                        Else
                            LMaquinaOk.Visible = True
                            LMaquinaOk.ToolTip = "Ping KO:" & .ConfiguracionPuerto
                            LMaquinaOk.BackColor = System.Drawing.Color.Orange
                            If darMensaje Then
                                SW.Util.DarMensaje("FALLO Ping :(")
                            End If

                        End If
                    ElseIf .Conexion_SPA = "S" Then
                        LMaquinaOk.Visible = True
                        LMaquinaOk.ToolTip = info
                        LMaquinaOk.BackColor = System.Drawing.Color.Green
                        If darMensaje Then
                            SW.Util.DarMensaje("Etiquetadora Ok")
                        End If
                    Else
                        LMaquinaOk.Visible = True
                        LMaquinaOk.ToolTip = info
                        LMaquinaOk.BackColor = System.Drawing.Color.Green
                        If darMensaje Then
                            SW.Util.DarMensaje("Etiquetadora Ok")
                        End If
                    End If
                End If
            End With


            Return True
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Function ColocarControles() As Boolean
        Try

            Return True
        Catch ex As System.Exception
            Return False
        End Try
    End Function

#End Region

    Private Sub LEtiqueta_Click(sender As Object, e As EventArgs) Handles LEtiqueta.Click

    End Sub

    Private Sub LEstado_TextChanged(sender As Object, e As EventArgs) Handles LEstado.TextChanged

    End Sub

    Private Sub LEtiqueta_TextChanged(sender As Object, e As EventArgs) Handles LEtiqueta.TextChanged

    End Sub

    ''' <summary>
    ''' With one item or none it returns True without asking. Otherwise the touch picker is filtered
    ''' by this workstation's Puesto, quoted with single quotes. An empty answer shows "Cancelado"
    ''' and returns False. A numeric one returns whether Situar found it. Anything else returns
    ''' False silently.
    ''' </summary>
    Public Function SeleccionarEtiquetadoraTactil() As Boolean
        Try
            If CoEtiquetadora.Properties.Items.Count > 1 Then
                Dim msg = ""
                Dim codigo = _core.Utilidades.Etiquetado.Etiquetadoras.WinPantallaSeleccionarTactil(Nothing, "Puesto=" & _core.Puesto.SQL_EntreComillas("'"), msg, "{CampoCodigo}", "Numero,Descripcion")

                If codigo = "" Then
                    SW.Util.DarMensaje("Cancelado")
                ElseIf IsNumeric(codigo) Then
                    Return DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoEtiquetadora, codigo)
                End If
                Return False
            Else
                Return True
            End If
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One handler for the machine number, caption and name labels, so clicking any of them opens
    ''' the touch picker.
    ''' </summary>
    Private Sub LNombreMaquina_Click(sender As Object, e As EventArgs) Handles LEtiquetadora.Click, LLMaquina.Click, LNombreMaquina.Click

        SeleccionarEtiquetadoraTactil()

    End Sub

    ''' <summary>
    ''' Same check as after a machine change, but with message boxes reporting the outcome.
    ''' </summary>
    Private Sub LMaquinaOk_Click(sender As Object, e As EventArgs) Handles LMaquinaOk.Click
        Try
            Const darMensaje = True
            Dim info = ""
            Call ComprobarEtiquetadora(darMensaje, info)
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub
End Class
