' Partial part of the pallet gross-weight form that keeps its traceability values and dates in
' properties whose setters also write the value into matching editors. The constructor trims the
' SSCC and chooses the pallet type from it. It also builds one tare controller for boxes and one
' for pallets, and hides controls according to the requested action. Load then cancels when no
' SSCC is left for a non-NuevoPalet action, sets up the scale, and calls Rellenar, closing with
' Cancel if that fails. RellenaTrazabilidad later copies the stored traceability values back into
' their editors.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.XtraTreeList.Columns
Imports StrControles
Imports StrExtensiones.Extensiones
Imports StrLib.StrUtils
Imports SW
Imports SW.Form
Imports SW.Util
Imports SL
Imports StrAuth
Imports StrDibal

Partial Public Class XF_PesoBrutoPalet
    Inherits XtraForm

    Dim _tipoCajaInicial As String = ""

    ''' <summary>
    ''' Both dates start as the moment the form instance is created; only assignment through
    ''' FechaProd or FechaEnvasado refreshes the text boxes.
    ''' </summary>
    Private _fechaProd As DateTime = Now
    Private _fechaEnvasado As DateTime = Now

    ''' <summary>
    ''' Copied from the optional constructor arguments; an empty value hides the matching labels.
    ''' </summary>
    Dim _reagrupacion As String = ""
    Dim _loteDefecto As String = ""

    ''' <summary>
    ''' The setter stores the value and shows it in short date ("d") format, so TFechaDes reflects
    ''' the last value set through the property.
    ''' </summary>
    Private Property FechaProd As DateTime
        Get
            Return _fechaProd
        End Get
        Set(value As DateTime)
            _fechaProd = value
            TFechaDes.Text = Format(value, "d")
        End Set
    End Property

    Private Property FechaEnvasado As DateTime
        Get
            Return _fechaEnvasado
        End Get
        Set(value As DateTime)
            _fechaEnvasado = value
            TFechaEnv.Text = Format(value, "d")
        End Set
    End Property

    ''' <summary>
    ''' Like the other Pais and Nrs properties, the setter stores the code and echoes it to its
    ''' button editor.
    ''' </summary>
    Private Property PaisOri As String
        Get
            Return _paisOri
        End Get
        Set(value As String)
            _paisOri = value
            BPaisOri.Text = value
        End Set
    End Property

    Private Property PaisCri As String
        Get
            Return _paisCri
        End Get
        Set(value As String)
            _paisCri = value
            BPaisCri.Text = value
        End Set
    End Property

    Private Property PaisMat As String
        Get
            Return _paisMat
        End Get
        Set(value As String)
            _paisMat = value
            BPaisMat.Text = value
        End Set
    End Property

    Private Property PaisDes As String
        Get
            Return _paisDes
        End Get
        Set(value As String)
            _paisDes = value
            BPaisDes.Text = value
        End Set
    End Property

    Private Property NrsMat As String
        Get
            Return _nrsMat
        End Get
        Set(value As String)
            _nrsMat = value
            BNrsMat.Text = value
        End Set
    End Property

    Private Property NrsDes As String
        Get
            Return _nrsDes
        End Get
        Set(value As String)
            _nrsDes = value
            BNrsDes.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string and shown unformatted by the setter; RellenaTrazabilidad reformats it only
    ''' when IsDate accepts it.
    ''' </summary>
    Private Property FechaMat As String
        Get
            Return _fechaMat
        End Get
        Set(value As String)
            _fechaMat = value
            TFechaMat.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Assigned in the constructor only for the two marker SSCCs.
    ''' </summary>
    Public ReadOnly Property TipoPalet As TiposPalet
        Get
            Return _tipoPalet
        End Get
    End Property

    Public ReadOnly Property SSCC As String
        Get
            Return _SSCC
        End Get
    End Property

#Disable Warning IDE1006
    ''' <summary>
    ''' InitializeComponent must run first, because every later step reads or changes designer
    ''' controls.
    ''' </summary>
    Sub New(core_ As __Core, sscc_ As String, accion_ As Acciones, Optional loteDefecto_ As String = "", Optional reagrupacion_ As String = "")
#Enable Warning IDE1006

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        sscc_ = sscc_.Trim
        ' The trimmed value is stored, so "  {Multilote}" becomes "{Multilote}" and matches the
        ' marker cases.
        _SSCC = sscc_
        _core = core_
        _accion = accion_
        _loteDefecto = loteDefecto_
        _reagrupacion = reagrupacion_

        ' An empty SSCC or the "{Monolote}"/"{Multilote}" markers are accepted only with
        ' NuevoPalet; any other action shows a message and the form closes with Cancel on load.
        Select Case _SSCC
            Case "", "{Monolote}", "{Multilote}"
                If _accion <> Acciones.NuevoPalet Then
                    MsgBox("No se ha indicado el SSCC. Accion:" & _accion.ToString)
                    DialogResult = DialogResult.Cancel
                End If
            Case Else

        End Select

        Dim LbNumCajas As System.Windows.Forms.Control
        ' The box-count label goes to the box tare controller only when _esUnRegistroPL is set or
        ' the action is NuevoPalet.
        If _esUnRegistroPL Or _accion = Acciones.NuevoPalet Then
            LbNumCajas = LNumeroCajas
        Else
            LbNumCajas = Nothing
        End If
        Select Case _accion
            Case Acciones.NuevoPalet
                ' Only NuevoPalet hands the box controller the TTaraCajas total box; the other
                ' actions pass Nothing.
                _controlTarasCJ = New __ControlTaras(_core, BtipoCaja, LTipoCajaNombre, TNumCajas, TTaraCaja, TTaraCajas, False, LbNumCajas, Nothing)
            Case Else
                _controlTarasCJ = New __ControlTaras(_core, BtipoCaja, LTipoCajaNombre, TNumCajas, TTaraCaja, Nothing, False, LbNumCajas, Nothing)
        End Select

        ' The pallet controller always gets the total box TTaraPalets, True and LTaraPalet,
        ' whatever the action.
        _controlTarasPL = New __ControlTaras(_core, BTipoPalet, LTipoPaletNombre, TNumPalets, TTaraPalet, TTaraPalets, True, Nothing, LTaraPalet)

        ' For both markers _SSCC is reset to "", which is the value Load tests; any real SSCC is
        ' kept and the type label is cleared.
        Select Case sscc_
            Case "", "{Monolote}"
                _SSCC = ""
                _tipoPalet = TiposPalet.NuevoMonolote
                LTipoPalet.Text = "Nuevo palet MONOLOTE (Generado desde EAN128//LOTE)"
            Case "{Multilote}"
                _SSCC = ""
                ' A multilot pallet hides the real tare, difference and net weight fields.
                _tipoPalet = TiposPalet.NuevoMultiloteEan128
                LTipoPalet.Text = "Nuevo palet MULTILOTE (Generado desde EAN128)"
                LTaraReal.Visible = False
                TTaraReal.Visible = False
                LDiferencia.Visible = False
                TDiferencia.Visible = False
                LLNeto.Visible = False
                LPesoNeto.Visible = False
            Case Else
                LTipoPalet.Text = ""
        End Select

        If _reagrupacion <> "" Then
            LReagrupacion.Text = _reagrupacion
        Else
            LLReagrupacion.Visible = False
            LReagrupacion.Visible = False
        End If

        If _loteDefecto <> "" Then
            LLoteDefecto.Text = _loteDefecto
        Else
            LLoteDefecto.Text = ""
            LLoteDefecto.Visible = False
            LLLoteDefecto.Visible = False
        End If

        ' AsignarPesoBruto changes nothing here, so it keeps every button as laid out in the
        ' designer.
        Select Case _accion

            Case Acciones.NuevoPalet
                BAjustarTaraPalet.Visible = False
                BAjustarPesoBruto.Visible = False

            ' Editing hides Aceptar and the adjust and change-article buttons, plus the tare,
            ' difference and net fields.
            Case Acciones.EditarPalet
                BAjustarTaraPalet.Visible = False
                BAceptar.Visible = False
                BCambiarArticulo.Visible = False
                BAjustarPesoBruto.Visible = False
                LTaraReal.Visible = False
                TTaraReal.Visible = False
                LDiferencia.Visible = False
                TDiferencia.Visible = False
                LLNeto.Visible = False
                LPesoNeto.Visible = False

            Case Acciones.AsignarPesoBruto

        End Select

    End Sub

    Private Sub XF_PesoBrutoPalet_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Covers both an empty SSCC and the marker values, since the constructor cleared _SSCC
            ' for those.
            If _SSCC = "" AndAlso _accion <> Acciones.NuevoPalet Then
                DialogResult = DialogResult.Cancel
                Close()
                Return
            End If

            ' TPesoBruto is handed to the scale setup first and then cleared below.
            _core.Utilidades.Basculas.CargarBasculaActual(CoBasculas, CoTara, TPesoBruto, Nothing, Nothing, TimerPeso, BPesoBruto, LPesoRecibido, Nothing)

            LInfoCom.Text = ""
            TPesoBruto.Text = ""
            LCodArticuloFinal.Text = ""
            TTaraPalet.Text = Format(18.5, "")

            Posicion.Recuperar(Me, "_PesPalet", True)

            CoTara.Enabled = False

            ' Set before Rellenar runs, so code that checks _formCargado during filling sees the
            ' form as loaded.
            _formCargado = True

            ' The parameter can only turn the piece-tare check on; when it is false the designer
            ' state stays.
            If _core.ParametroConfiguracion("PL_DestararUnidades").A_Boolean Then
                ChTaraPiezas.Checked = True
            End If

            ' A failed fill ends the dialog with Cancel.
            If Not Rellenar() Then
                DialogResult = DialogResult.Cancel
                Close()
            End If

            ' The position is restored a second time once filling has finished.
            Posicion.Recuperar(Me, "", True)

        Catch ex As Exception
            ' The exception is reported and not rethrown, so the steps after the failing one are
            ' skipped.
            MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the stored traceability values into their editors again and always returns True.
    ''' </summary>
    Private Function RellenaTrazabilidad() As Boolean
        BPaisOri.Text = PaisOri
        BPaisCri.Text = PaisCri
        BPaisMat.Text = PaisMat
        BNrsMat.Text = NrsMat
        If IsDate(_fechaMat) Then
            TFechaMat.Text = Format(CDate(_fechaMat), "d")
        End If
        BPaisDes.Text = PaisDes
        BNrsDes.Text = NrsDes
        ' Both dates use the same "d" format as their property setters.
        TFechaDes.Text = Format(FechaProd, "d")
        TFechaEnv.Text = Format(FechaEnvasado, "d")
        Return True
    End Function

End Class
