' Hosts a ClFicha inside a container control by creating a DevExpress LayoutControl that the ficha
' fills. The ficha can optionally be refreshed on a timer, and the layout hidden after mouse
' inactivity. The constructor stores the settings and calls Activar, which tears down any earlier
' layout and timers before building new ones, so Activar can be called again to rebuild. _Oculto
' is flipped only by Ocultar and Mostrar and gates refresh ticks. _UltimoMovimiento is set by
' mouse movement and Mostrar, and read by the hide timer. On an MDI parent form, activating a
' child hides the layout.
Namespace LorvaRa
Public Class ClFichaContenedor

    Private _Layout As DevExpress.XtraLayout.LayoutControl
    Private _TimerActualizar As Timer
    Private _Contenedor As Control
    Private _Ficha As ClFicha
    Private _SegundosActualizar As Integer
    Private _UltimoMovimiento As DateTime
    Private _TimerOcultar As Timer
    Private _SegundosOcultar As Integer
    Private _Ancho As Integer
    Private _Alto As Integer
    Private _Backcolor As Color
    Private _Oculto As Boolean
    Private _EsFormMDI As Boolean

    Public ReadOnly Property Ficha As ClFicha
        Get
            Return _Ficha
        End Get
    End Property
    Public ReadOnly Property LayoutControl As DevExpress.XtraLayout.LayoutControl
        Get
            Return _Layout
        End Get
    End Property
    ''' <summary>
    ''' Old timers are disabled before being dropped, so their handlers stop firing against a layout
    ''' that is about to be discarded.
    ''' </summary>
    Public Function Activar() As Boolean

        If _Layout IsNot Nothing Then
            If _TimerActualizar IsNot Nothing Then
                _TimerActualizar.Enabled = False
                _TimerActualizar = Nothing
            End If
            If _TimerOcultar IsNot Nothing Then
                _TimerOcultar.Enabled = False
                _TimerOcultar = Nothing
            End If
            ' The previous layout is removed before the new one is added, so repeated calls leave
            ' one layout in the container rather than stacking them.
            _Contenedor.Controls.Remove(_Layout)
            _Layout = Nothing
        End If

        If _Ficha IsNot Nothing Then
            _Layout = New DevExpress.XtraLayout.LayoutControl
            _Oculto = False
            _Contenedor.Controls.Add(_Layout)
            _Ficha.ActualizarControles(_Layout)
            ' Any nonzero value creates the refresh timer, and the interval is converted to
            ' milliseconds (for example, 5 becomes 5000).
            If _SegundosActualizar <> 0 Then
                _TimerActualizar = New Timer
                AddHandler _TimerActualizar.Tick, AddressOf TimerActualizar_Tick
                _TimerActualizar.Interval = _SegundosActualizar * 1000
                _TimerActualizar.Enabled = True
            End If
            ' The value is used as the tick interval unchanged. The inactivity threshold itself is
            ' the fixed 10 seconds checked in TimerOcultar_Tick.
            If _SegundosOcultar > 0 Then
                _TimerOcultar = New Timer
                _TimerOcultar.Interval = _SegundosOcultar
                AddHandler _TimerOcultar.Tick, AddressOf TimerOcultar_Tick
                _TimerOcultar.Enabled = True
                ' The inactivity clock starts now, so the first hide tick does not hide the layout
                ' immediately.
                _UltimoMovimiento = Now
                AddHandler _Layout.Click, AddressOf Layout_Click
                AddHandler _Layout.MouseMove, AddressOf Layout_MouseMove
            End If
            If TypeOf _Contenedor Is Form Then
                If CType(_Contenedor, Form).IsMdiContainer Then
                    _EsFormMDI = True
                    AddHandler CType(_Contenedor, Form).MdiChildActivate, AddressOf Form_MdiChildActivate
                    ' GetUpperBound(0) >= 0 means at least one MDI child is already open, so the
                    ' layout starts hidden.
                    If CType(_Contenedor, Form).MdiChildren.GetUpperBound(0) >= 0 Then
                        Ocultar()
                    End If
                End If

            End If
        End If
    End Function
    Private Sub Form_MdiChildActivate(sender As Object, e As EventArgs)

        Ocultar()
    End Sub
    ''' <summary>
    ''' Refreshes are skipped while hidden, and Mostrar refreshes on reappearing instead. Exceptions
    ''' are swallowed so a failing refresh raises nothing from the tick.
    ''' </summary>
    Private Sub TimerActualizar_Tick(sender As Object, e As EventArgs)
        Try
            If Not _Oculto Then
                _Ficha.ActualizarControles(_Layout)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TimerOcultar_Tick(sender As Object, e As EventArgs)
        Try
            If Not _Oculto Then
                ' DateDiff counts elapsed second boundaries. For example, a last move at t=0 and a
                ' tick at t=11 gives 11, which is greater than 10, so the layout is hidden.
                If DateDiff(DateInterval.Second, _UltimoMovimiento, Now) > 10 Then
                    Ocultar()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the layout was already hidden; a call that actually hides it returns
    ''' False.
    ''' </summary>
    Public Function Ocultar() As Boolean
        Dim bResultado As Boolean
        If _Oculto Then
            bResultado = True
        Else
            _Layout.Visible = False
            _Oculto = True
        End If
        Return bResultado
    End Function
    ''' <summary>
    ''' Returns True only when already visible. Resetting _UltimoMovimiento gives a full 10 seconds
    ''' before the hide timer acts again.
    ''' </summary>
    Public Function Mostrar() As Boolean
        Dim bResultado As Boolean
        If Not _Oculto Then
            bResultado = True
        Else
            _Layout.Visible = True
            _UltimoMovimiento = Now
            _Oculto = False
            If _Ficha IsNot Nothing Then
                _Ficha.ActualizarControles(_Layout)
            End If
        End If
        Return bResultado
    End Function


    ''' <summary>
    ''' Each mouse move over the layout postpones hiding.
    ''' </summary>
    Private Sub Layout_MouseMove(sender As Object, e As MouseEventArgs)
        Try
            _UltimoMovimiento = Now
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Layout_Click(sender As Object, e As EventArgs)

        Mostrar()
    End Sub

    ''' <summary>
    ''' Fields must be assigned before Activar runs because it reads all of them. With the default
    ''' zeros, no timers are created.
    ''' </summary>
    Public Sub New(Contenedor As Control, FichaMostrada As ClFicha, Optional SegundosActualizar As Integer = 0, Optional SegundosOcultar As Integer = 0)
        _Contenedor = Contenedor
        _SegundosActualizar = SegundosActualizar
        _SegundosOcultar = SegundosOcultar
        _Ficha = FichaMostrada
        Activar()
    End Sub
End Class
End Namespace
