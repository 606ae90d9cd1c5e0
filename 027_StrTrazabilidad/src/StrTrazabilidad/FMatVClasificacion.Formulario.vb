' Sets up a classification form that takes weights from a scale, and gives it keyboard shortcuts.
' On load, configuration parameters decide which panels are visible, the media label texts, the
' default tare and the scale polling interval. The current scale, the labelling panel and the
' location are then set up before ColocaSiguiente is called with zeros. After loading, the F keys
' pick visible radio options, save through the same handler as the save button, or close the form.
Imports System.Threading
Imports DevExpress.XtraEditors
Imports SW
Imports SW.Util
Imports StrExtensiones
Imports CalriRia.__Core.__Utilidades.__Etiquetado
Namespace StrTrazabilidad
Partial Public Class FMatVClasificacion
    Inherits System.Windows.Forms.Form

    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents LRito As System.Windows.Forms.Label


    ''' <summary>
    ''' F1 to F9 map to RaB1 to RaB9 and only check a button that is visible, so hidden options
    ''' can't be chosen by key. F10 passes Nothing as sender and args, so BGrabar_Click must not
    ''' rely on them. Any exception is swallowed, so a failed shortcut never shows an error.
    ''' </summary>
    Private Sub FMatVClasificacion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F1
                    If RaB1.Visible Then RaB1.Checked = True
                Case Keys.F2
                    If RaB2.Visible Then RaB2.Checked = True
                Case Keys.F3
                    If RaB3.Visible Then RaB3.Checked = True
                Case Keys.F4
                    If RaB4.Visible Then RaB4.Checked = True
                Case Keys.F5
                    If RaB5.Visible Then RaB5.Checked = True
                Case Keys.F6
                    If RaB6.Visible Then RaB6.Checked = True
                Case Keys.F7
                    If RaB7.Visible Then RaB7.Checked = True
                Case Keys.F8
                    If RaB8.Visible Then RaB8.Checked = True
                Case Keys.F9
                    If RaB9.Visible Then RaB9.Checked = True
                Case Keys.F10
                    BGrabar_Click(Nothing, Nothing)
                Case Keys.F11
                    Me.Close()

            End Select
        Catch ex As Exception
        End Try

    End Sub

    Private Sub FMatVClasificacion_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            LRito.Text = ""

            TBruto1.Text = ""
            TBruto2.Text = ""
            LAnimalesPartida.Text = ""
            ' The A_Integer value acts as a Boolean here and in the Ifs below: zero means false,
            ' any other value means true.
            SolicitarCanalMenuItem.Checked = _ST.Core.ParametroConfiguracion("MatVSolicitarNumero").A_Integer

            ' Ocultar elementos indicados en parametros
            If _ST.Core.ParametroConfiguracion("MatVOcultarListaPtes").A_Integer Then
                LVP.Visible = False
            End If

            ' Asignar textos medias
            Dim textoMedia1 = _ST.Core.ParametroConfiguracion("MatV_TextoMedia1")
            ' An empty parameter keeps the label text set in the designer.
            If textoMedia1 <> "" Then LMedia1.Text = textoMedia1

            Dim textoMedia2 = _ST.Core.ParametroConfiguracion("MatV_TextoMedia2")
            If textoMedia2 <> "" Then LMedia2.Text = textoMedia2

            ' A nonzero value hides GrClasificacion, GrGrasa and the crotal, pelo, tratante and
            ' ganadero labels, and shows GrMasDatos in their place.
            If _ST.Core.ParametroConfiguracion("MatVOcultarClTactil").A_Integer Then
                GrClasificacion.Visible = False
                GrGrasa.Visible = False
                GrMasDatos.Visible = True
                LCrotal.Visible = False
                LPelo.Visible = False
                LLTratante.Visible = False
                LTratante.Visible = False
                LLGanadero.Visible = False
                LGanadero.Visible = False
            End If
            ' Polling only starts for a positive interval in milliseconds. Zero or a negative
            ' value leaves TimerPeso as designed.
            Dim intervalo As Integer = _ST.Core.ParametroConfiguracion("MatVClasifMsBascula").A_Integer
            If intervalo > 0 Then
                TimerPeso.Interval = intervalo
                TimerPeso.Enabled = True
            End If


            TClasificacion.Text = ""
            LInfoClasificacion.Text = ""

            _ST.Core.Utilidades.Basculas.CargarBasculaActual(CoBasculas, CoTara, TPesoBruto, LPesoNeto, Nothing,
                                                             TimerPeso, LBruto, LPesoRecibido, LTara)

            Dim tara As String = _ST.Core.ParametroConfiguracion("MatVTaraDefecto")
            If tara <> "" Then
                ' The tare is stored with a dot. For example, "12.5" with a comma separator
                ' becomes "12,5" before A_Double parses it, and is then shown in FormatoPeso.
                If _ST.Core.SeparadorDecimal <> "." Then tara = tara.Replace(".", _ST.Core.SeparadorDecimal)
                CoTara.Text = Format(tara.A_Double, _ST.Core.FormatoPeso)
            End If

            _panelEtiquetado = New __PanelEtiquetado(_ST.Core, CoEtiqueta, LEtiqueta, BVerEtiqueta, CoEtiquetadora,
                                                     LKJ, TiposEtiqueta.Generica)

            ' A failure here only shows a message and does not stop the rest of the load.
            Try
                CoUbicacion.Text = _ST.Core.ParametroConfiguracion("UbicacionMat")
            Catch ex As Exception
                SW.Util.DarMensaje("Error seleccionando etiqueta - EtiMatVCodFormato")
            End Try
            ColocaSiguiente(0, 0, False)

            ' The interval is applied again after CargarBasculaActual, which also receives
            ' TimerPeso, and after ColocaSiguiente, so the configured interval is the one in force
            ' when loading ends.
            If intervalo > 0 Then
                TimerPeso.Interval = intervalo
                TimerPeso.Enabled = True
            End If


        Catch ex As Exception
            ' Any other failure skips the remaining setup and is reported through MostrarError.
            MostrarError(ex, "")
        End Try

    End Sub


End Class
End Namespace
