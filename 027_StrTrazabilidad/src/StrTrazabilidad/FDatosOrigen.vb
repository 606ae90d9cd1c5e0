' Collects origin-traceability data in a dialog: country and NRS selectors for origin, rearing,
' slaughter and cutting, plus lot and date boxes. The constructor fills the six selectors from the
' supplier and a default country, and shows the supplier lot and production date only when a
' supplier is given. Callers read and write the values through the properties. While the "without
' origin traceability" checkbox is ticked, the origin group is hidden and the six origin getters
' return empty strings, though the controls keep their text. MoverControles lets a caller re-host
' the controls elsewhere, and each activation moves them back. F3 or Aceptar closes with OK.
Imports SW.Util

Namespace StrTrazabilidad
Class FDatosOrigen
    Private _proveedor As String
    ''' <summary>
    ''' Created in Load and kept for the life of the form.
    ''' </summary>
    Private _Eventos As SW.Form.__Eventos
    ''' <summary>
    ''' Holds the last non-empty expiry date that FechaCaducidad's setter replaced with an empty
    ''' string. PreguntarFechaCaducidad offers it as the starting date.
    ''' </summary>
    Public Property fechaCaducidadAnterior As String
    ''' <summary>
    ''' Reads and writes the checkbox directly, so setting it fires CheckedChanged when the value
    ''' changes, and the group's visibility follows.
    ''' </summary>
    Public Property SinTrazabilidadDeOrigen As Boolean
        Get
            Return ChSinTrazabilidadOrigen.Checked
        End Get
        Set(value As Boolean)
            ChSinTrazabilidadOrigen.Checked = value
        End Set
    End Property

    Public ReadOnly Property Proveedor As String
        Get
            Return _proveedor
        End Get
    End Property
    Public Property PaisOri As String
        Get
            ' While the box is ticked, the getter returns "" but leaves the selector's text alone,
            ' so unticking brings back the old value. The setter has no such guard and always
            ' writes through. The other five origin properties follow the same rule.
            If ChSinTrazabilidadOrigen.Checked Then
                Return ""
            End If
            Return SL_PaisOrigen.Text
        End Get
        Set(value As String)
            SL_PaisOrigen.Text = value
        End Set
    End Property

    Public Property PaisCri As String
        Get
            If ChSinTrazabilidadOrigen.Checked Then
                Return ""
            End If
            Return SL_PaisCrianza.Text
        End Get
        Set(value As String)
            SL_PaisCrianza.Text = value
        End Set
    End Property

    Public Property PaisMat As String
        Get
            If ChSinTrazabilidadOrigen.Checked Then
                Return ""
            End If
            Return SL_PaisMatanza.Text
        End Get
        Set(value As String)
            SL_PaisMatanza.Text = value
        End Set
    End Property

    Public Property NrsMat As String
        Get
            If ChSinTrazabilidadOrigen.Checked Then
                Return ""
            End If
            Return SL_NrsMatanza.Text
        End Get
        Set(value As String)
            SL_NrsMatanza.Text = value
        End Set
    End Property

    Public Property PaisDes As String
        Get
            If ChSinTrazabilidadOrigen.Checked Then
                Return ""
            End If
            Return SL_PaisDespiece.Text
        End Get
        Set(value As String)
            SL_PaisDespiece.Text = value
        End Set
    End Property

    Public Property NrsDes As String
        Get
            If ChSinTrazabilidadOrigen.Checked Then
                Return ""
            End If
            Return SL_NrsDespiece.Text
        End Get
        Set(value As String)
            SL_NrsDespiece.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The lot and date properties ignore the checkbox and always return what the boxes hold.
    ''' </summary>
    Public Property LoteOrigen As String
        Get
            Return TLoteOri.Text
        End Get
        Set(value As String)
            TLoteOri.Text = value
        End Set
    End Property

    Public Property FechaCongelacion As String
        Get
            Return TFechaCongelacion.Text
        End Get
        Set(value As String)
            TFechaCongelacion.Text = value
        End Set
    End Property

    Public Property FechaProduccion As String
        Get
            Return TFechaProduccion.Text
        End Get
        Set(value As String)
            TFechaProduccion.Text = value
        End Set
    End Property

    Public Property FechaCaducidad As String
        Get
            Return TFechaCad.Text
        End Get
        Set(value As String)
            ' Only a clear over existing text is remembered. If the box holds a date and the value
            ' is "", that date is saved first. If the box is already empty, the saved date is kept
            ' as it was.
            If value = "" AndAlso TFechaCad.Text <> "" Then
                fechaCaducidadAnterior = TFechaCad.Text
            End If
            TFechaCad.Text = value
        End Set
    End Property

    Public Property FechaSacrificio As String
        Get
            Return TFechaSacrificio.Text
        End Get
        Set(value As String)
            TFechaSacrificio.Text = value
        End Set
    End Property

    Sub New(proveedor_ As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _proveedor = proveedor_

        ' The default country is passed to the four country selectors. The two NRS selectors get
        ' "" in its place.
        Dim EvdebexPais As String = _ST.Core.Empresa.Paises.PaisDefecto()

        _ST.Core.Empresa.Paises.RellenaControlesPais(SL_PaisOrigen, "ORI", EvdebexPais, _proveedor, BPaisOri1, BPaisOri2, BPaisOri3)
        _ST.Core.Empresa.Paises.RellenaControlesPais(SL_PaisCrianza, "CRI", EvdebexPais, _proveedor, BPaisCri1, BPaisCri2, BPaisCri3)
        _ST.Core.Empresa.Paises.RellenaControlesPais(SL_PaisMatanza, "MAT", EvdebexPais, _proveedor, BPaisMat1, BPaisMat2, BPaisMat3)
        _ST.Core.Empresa.Paises.RellenaControlesPais(SL_NrsMatanza, "NRS_MAT", "", _proveedor, BNrsMat1, BNrsMat2, BNrsMat3)
        _ST.Core.Empresa.Paises.RellenaControlesPais(SL_PaisDespiece, "DES", EvdebexPais, _proveedor, BPaisDes1, BPaisDes2, BPaisDes3)
        _ST.Core.Empresa.Paises.RellenaControlesPais(SL_NrsDespiece, "NRS_DES", "", _proveedor, BNrsDes1, BNrsDes2, BNrsDes3)

        Dim Visible As Boolean = False
        ' With an empty supplier, the production date, the supplier lot and their buttons stay
        ' hidden. The label text is only replaced when they are shown.
        If _proveedor <> "" Then
            LLoteProveedor.Text = "Lote del proveedor"
            Visible = True
        End If
        LFechaProduccion.Visible = Visible
        TFechaProduccion.Visible = Visible
        BFechaProduccion.Visible = Visible

        LLoteProveedor.Visible = Visible
        TLoteOri.Visible = Visible
        BLoteOri.Visible = Visible
    End Sub

    Private Sub FDatosOrigen_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FDatosOrigen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _Eventos = New SW.Form.__Eventos
            ' The event wiring is done at Load time, after InitializeComponent has created every
            ' control it touches.
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaSacrificio)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaProduccion)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaCad)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaCongelacion)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaSacrificio)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaProduccion)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaCongelacion)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaCad)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TLoteOri)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub

    Private Function PulsarCancelar() As Boolean
        Try
            ' When the form is shown modally, setting DialogResult closes it and hands the value
            ' to the caller.
            Me.DialogResult = DialogResult.Cancel
            Return True
        Catch ex As Exception

        End Try
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            Me.DialogResult = DialogResult.OK
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BFechaProduccion_Click(sender As Object, e As EventArgs) Handles BFechaProduccion.Click
        MostrarCalendario(TFechaProduccion, "")
    End Sub

    Private Sub BFechaCad_Click(sender As Object, e As EventArgs) Handles BFechaCad.Click
        PreguntarFechaCaducidad()
    End Sub

    Public Function PreguntarFechaCaducidad() As Boolean
        Try
            ' If the box is empty, for example after FechaCaducidad was set to "", the calendar
            ' starts from the remembered date instead of being blank.
            Dim fecha = TFechaCad.Text
            If fecha = "" Then
                fecha = fechaCaducidadAnterior
            End If
            Return MostrarCalendario(TFechaCad, fecha)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BLoteOri_Click(sender As Object, e As EventArgs) Handles BLoteOri.Click
        Try
            Dim Lote As String = TLoteOri.Text
            ' The box is only updated when StrInputBox returns True, taking whatever value Lote
            ' then holds. Otherwise the lot text stays unchanged.
            If StrInputBox("Lote origen:", Lote, False, False, "", False, False, True, False) Then
                TLoteOri.Text = Lote
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChSinTrazabilidadOrigen_CheckedChanged(sender As Object, e As EventArgs) Handles ChSinTrazabilidadOrigen.CheckedChanged
        ' Only hides the group. The selectors keep their values, and the origin getters are what
        ' blank them out.
        GrOrigen.Visible = Not ChSinTrazabilidadOrigen.Checked
    End Sub

    Public Function MoverControles(contenedorDestino As Control) As Boolean
        Try
            ' The checkbox's parent stands in for all three controls, so they must always be moved
            ' together. If the target already hosts them, nothing is reparented.
            If contenedorDestino Is ChSinTrazabilidadOrigen.Parent Then
                Exit Function
            End If
            ChSinTrazabilidadOrigen.Parent = contenedorDestino
            GrOrigen.Parent = contenedorDestino
            GrFechasLotes.Parent = contenedorDestino
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub FDatosOrigen_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' On every activation the controls are pulled back into the form, undoing any earlier move
        ' to another container.
        MoverControles(Me)
    End Sub

    Private Sub BFechaSacrificio_Click(sender As Object, e As EventArgs) Handles BFechaSacrificio.Click
        MostrarCalendario(TFechaSacrificio, "")
    End Sub

    Private Sub BFechaCongelacion_Click(sender As Object, e As EventArgs) Handles BFechaCongelacion.Click
        MostrarCalendario(TFechaCongelacion, "")
    End Sub
End Class
End Namespace
