' Keeps a list of lines, rectangles, circles and text, each with an optional tooltip, and renders
' them into an off-screen bitmap through a __Dibujo object bound to a __Vista view. Dibujar makes
' a fresh white bitmap the size of PictLienzo and passes its Graphics to Dibujar_, which rebuilds
' _dib and draws every object with DibujarObjeto; the Paint handler only copies that bitmap to the
' screen. The pan and zoom buttons change _vista and redraw, and CentrarVista fits the view to the
' bounding box of all objects. Mouse moves convert screen to world coordinates and list the
' tooltips under the cursor, and the search box draws matching objects with a green pen.
Imports SL.Dibujo
Imports SW

Public Class XF_Lienzo
    ''' <summary>
    ''' One drawable item. The meaning of incX and incY depends on tipo: for lines and rectangles
    ''' they are the second pair of values given to LineaRW2D or RectanguloRW2D, for circles both
    ''' hold the radius, and text leaves them at zero.
    ''' </summary>
    Public Class __Objeto
        Public tipo As tipoObjeto
        Public Enum tipoObjeto
            linea
            rectangulo
            circulo
            texto
        End Enum
        Public X, Y, incX, incY As Single
        Public pluma As Pen
        Public brocha As Brush
        Public fuente As Font
        Public texto As String
        Public toolTip As String

        ''' <summary>
        ''' General constructor that leaves fuente and texto as Nothing, so it suits lines and
        ''' rectangles.
        ''' </summary>
        Public Sub New(ByVal tipo_ As tipoObjeto, ByVal X_ As Single, ByVal Y_ As Single, ByVal incX_ As Single, ByVal incY_ As Single, _
                       ByVal pluma_ As Pen, Optional ByVal brocha_ As Brush = Nothing, Optional ByVal toolTip_ As String = "")
            tipo = tipo_
            X = X_
            Y = Y_
            incX = incX_
            incY = incY_
            pluma = pluma_
            brocha = brocha_
            toolTip = toolTip_
        End Sub
        Public Sub New(ByVal X_ As Single, ByVal Y_ As Single, ByVal radio_ As Single, _
                      ByVal pluma_ As Pen, Optional ByVal brocha_ As Brush = Nothing, Optional ByVal toolTip_ As String = "")
            tipo = tipoObjeto.circulo
            X = X_
            Y = Y_
            ' The radius goes into both extents, so Rect_W2D and InfoPosicion treat a circle as
            ' the box from (X,Y) to (X+r,Y+r).
            incX = radio_
            incY = radio_
            pluma = pluma_
            brocha = brocha_
            toolTip = toolTip_
        End Sub

        'TEXTO
        Public Sub New(ByVal texto_ As String, ByVal X_ As Single, ByVal Y_ As Single, ByVal fuente_ As Font, ByVal brocha_ As Brush, Optional ByVal toolTip_ As String = "")
            ' incX and incY stay zero here, so bounding box and hover tests see a text object as
            ' the single point (X,Y).
            texto = texto_
            X = X_
            Y = Y_
            fuente = fuente_
            brocha = brocha_
            tipo = tipoObjeto.texto
            toolTip = toolTip_
        End Sub
    End Class
    ''' <summary>
    ''' ArrayList of __Objeto, created by Load or NuevoObjeto, whichever runs first, so objects
    ''' added before the form loads are kept.
    ''' </summary>
    Private _objetos As ArrayList

    Private Sub XF_Lienzo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            _vista = New __Vista("Planta", __Vista.TiposVista.Linea, 0, 0)
            If _objetos Is Nothing Then
                _objetos = New ArrayList
            End If
            ' Restores the saved window position, and any error is ignored.
            SW.Form.Posicion.Recuperar(Me, "", True)
        Catch ex As Exception
        End Try
    End Sub
    Private _dib As SL.Dibujo.__Dibujo
    Private _imagen As Bitmap
    Private _vista As __Vista
    Private _plumaBuscar As New Pen(Color.Green, 5)

    Public Function Dibujar() As Boolean
        Dim g As Graphics = Nothing
        Try
            ' The previous bitmap is disposed only after _imagen already refers to the new one.
            Dim anterior As Bitmap = _imagen
            ' A zero-sized client area makes the Bitmap constructor throw; the catch then returns
            ' False and _imagen keeps the old image.
            _imagen = New Bitmap(PictLienzo.ClientRectangle.Width, PictLienzo.ClientRectangle.Height)
            If anterior IsNot Nothing Then anterior.Dispose()
            g = Graphics.FromImage(_imagen)
            ' screen returns PictLienzo.ClientRectangle, which has the same size as the new
            ' bitmap, so the whole image is cleared.
            g.FillRectangle(Brushes.White, screen)
            Me.Dibujar_(g)
            ' Invalidate raises Paint, which copies _imagen onto the control.
            PictLienzo.Invalidate()
            Return True
        Catch ex As Exception
            Return False
        Finally
            If g IsNot Nothing Then g.Dispose()
        End Try
    End Function

#Region "HILO: Dibujar"
    ''' <summary>
    ''' Given a Graphics, this recreates _dib around it; given Nothing, it reuses the existing _dib,
    ''' and it returns False if none exists yet.
    ''' </summary>
    Private Function Dibujar_(ByVal sd As Graphics) As Boolean
        Try
            If sd IsNot Nothing Then
                _dib = New SL.Dibujo.__Dibujo(sd, _vista, __Dibujo.Dispositivos.Lienzo)
            End If
            If _dib IsNot Nothing Then
                ' Objects are drawn in list order, so later ones cover earlier ones. DibujarObjeto
                ' catches its own errors, so one bad object does not stop the loop.
                For Each objeto As __Objeto In _objetos
                    DibujarObjeto(objeto)
                Next
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The search text becomes a Like pattern, so characters such as ? # * [ act as wildcards; a
    ''' malformed pattern like an unclosed "[" raises ArgumentException and counts as no match.
    ''' </summary>
    Private Function Coincide(ByVal texto As String, ByVal patron As String) As Boolean
        Try
            Return texto Like patron
        Catch ex As ArgumentException
            Return False
        End Try
    End Function

    Private Function DibujarObjeto(ByVal obj As __Objeto) As Boolean
        Try
            With obj
                Dim pluma As Pen
                ' Case-insensitive substring match: the search "pil" becomes "*PIL*", which
                ' matches the tooltip "Pilar 3". An empty search or an empty tooltip keeps the
                ' object's own pen.
                If Me.TBuscar.Text <> "" AndAlso _
                   .toolTip <> "" AndAlso _
                   Coincide(.toolTip.ToUpper, "*" & Me.TBuscar.Text.ToUpper & "*") Then
                    pluma = _plumaBuscar
                Else
                    pluma = .pluma
                End If

                Select Case .tipo
                    Case __Objeto.tipoObjeto.rectangulo
                        ' The fill is drawn before the outline, so the outline stays on top;
                        ' without a brush only the outline is drawn.
                        If .brocha Is Nothing Then

                        Else
                            _dib.RellenaRectanguloRW2D(.X, .Y, .incX, .incY, .brocha)
                        End If
                        _dib.RectanguloRW2D(.X, .Y, .incX, .incY, pluma)
                    Case __Objeto.tipoObjeto.linea
                        _dib.LineaRW2D(.X, .Y, .incX, .incY, pluma, "")
                    Case __Objeto.tipoObjeto.circulo
                        _dib.CirculoW2D(.X, .Y, .incX, pluma)
                    ' Text uses only brocha and fuente and ignores pluma, so search matches are
                    ' never highlighted on text objects.
                    Case __Objeto.tipoObjeto.texto

                        _dib.TextoW2D(.texto, .X, .Y, .brocha, .fuente, Nothing, 0, "")
                End Select
            End With

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region
    Private Sub PictLienzo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictLienzo.Paint
        Try
            ' Before the first Dibujar, _imagen is Nothing, so DrawImage throws and nothing is
            ' painted.
            e.Graphics.DrawImage(_imagen, 0, 0)
        Catch ex As Exception
        End Try
    End Sub
#Region "Buttons"
    Private Sub BActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BActualizar.Click
        Me.Dibujar()
    End Sub

    Private Sub BSubir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSubir.Click
        ' Moves the view's screen origin by 5 and redraws; the same step is used by the other
        ' arrow buttons.
        _vista.YsOrigen -= 5
        Dibujar()
    End Sub

#Region "CENTRAR"
    Private ReadOnly Property screen() As RectangleF
        Get
            ' Reads _imagen.Width, so this property throws while no bitmap exists yet, even though
            ' it returns the client rectangle.
            Dim sc As New RectangleF(0, 0, _imagen.Width, _imagen.Height)
            Return PictLienzo.ClientRectangle
        End Get
    End Property

    ''' <summary>
    ''' World bounding box of all objects. Each extent is put in order, so a line with X=10 and
    ''' incX=-4 spans 6 to 10. The ±9999999 start values are replaced by the first object.
    ''' </summary>
    Private ReadOnly Property Rect_W2D() As RectangleF
        Get
            Dim x_min As Single = 9999999
            Dim x_max As Single = -9999999
            Dim y_min As Single = 9999999
            Dim y_max As Single = -9999999
            Dim n As Integer = 0
            For Each obj As __Objeto In _objetos
                n += 1
                With obj
                    Dim t As Single = .X
                    Dim s As Single = .X + .incX
                    If s < t Then
                        Dim aux As Single = t
                        t = s
                        s = aux
                    End If
                    Dim t1 As Single = .Y
                    Dim s1 As Single = .Y + .incY
                    If s1 < t1 Then
                        Dim aux As Single = t1
                        t1 = s1
                        s1 = aux
                    End If
                    If n = 0 Then
                        x_min = t
                        x_max = s
                        y_min = t1
                        y_max = s1
                    Else
                        If t < x_min Then x_min = t
                        If s > x_max Then x_max = s
                        If t1 < y_min Then y_min = t1
                        If s1 > y_max Then y_max = s1
                    End If
                End With
            Next
            ' An empty list returns a 20 by 20 box at the origin, so centering still has a
            ' non-empty target.
            If n = 0 Then
                Return New RectangleF(0, 0, 20, 20)
            Else
                Return New RectangleF(x_min, y_min, x_max - x_min, y_max - y_min)
            End If
        End Get
    End Property
    Public Function CentrarVista() As Boolean
        Try
            ' Centrar runs only after an earlier Dibujar has created _dib, for example one from
            ' Resize; otherwise this call only draws.
            If _dib IsNot Nothing AndAlso _dib.vista IsNot Nothing Then
                _vista.Centrar(Rectangle.Round(screen), Rect_W2D, False, 3, False, False)
            End If
            ' Redraws so the bitmap reflects the new view.
            Me.Dibujar()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Sub BCentrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCentrar.Click
        Me.CentrarVista()
    End Sub
#End Region

    Private Sub BBajar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBajar.Click
        _vista.YsOrigen += 5
        Me.Dibujar()
    End Sub

    Private Sub BIzq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIzq.Click
        _vista.XsOrigen -= 5
        Me.Dibujar()
    End Sub

    Private Sub BDer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDer.Click
        _vista.XsOrigen += 5
        Me.Dibujar()
    End Sub

    Private Sub BZoomMas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZoomMas.Click
        _vista.ZoomMas(Rectangle.Round(screen), 10)
        Me.Dibujar()
    End Sub

    Private Sub BZoomMenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZoomMenos.Click
        _vista.ZoomMenos(Rectangle.Round(screen), 10)
        Me.Dibujar()
    End Sub
#End Region

    ''' <summary>
    ''' Only appends the object. Nothing is drawn until Dibujar or CentrarVista runs.
    ''' </summary>
    Public Function NuevoObjeto(ByVal obj As __Objeto) As Boolean
        If _objetos Is Nothing Then
            _objetos = New ArrayList
        End If
        _objetos.Add(obj)
        Return True
    End Function

    ''' <summary>
    ''' Set on the first activation so the automatic centering happens once; later activations keep
    ''' the user's pan and zoom.
    ''' </summary>
    Private _formActivado As Boolean
    Private Sub XF_Lienzo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            If Not (_formActivado) Then
                _formActivado = True
                CentrarVista()
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "Info posicion"
    Private Function InfoPosicion(ByVal e As System.Windows.Forms.MouseEventArgs) As Boolean
        Try
            Dim X_ As Single, Y_ As Single
            LInfo.Text = ""
            Dim mensaje As String = ""
            ' Converts the cursor to world coordinates through _dib's view. If no drawing exists
            ' yet, the exception text is shown in LInfo.
            Me._dib.vista.Tr_SCREEN_W2D(e.X, e.Y, X_, Y_)
            If L_X.Visible Then
                L_X.Text = e.X & " (" & X_ & ")"
                L_Y.Text = e.Y & " (" & Y_ & ")"
            End If
            Dim encontrado As Boolean = False
            For Each obj As __Objeto In _objetos
                ' Same box as Rect_W2D, but without reordering, so an object with a negative incX
                ' or incY can never pass this test.
                If obj.X <= X_ AndAlso obj.X + obj.incX >= X_ Then
                    If obj.Y <= Y_ AndAlso obj.Y + obj.incY >= Y_ Then
                        If mensaje <> "" Then mensaje &= vbCrLf
                        mensaje &= obj.toolTip
                        encontrado = True
                    End If
                End If
            Next
            ' Hits whose tooltips are all empty leave mensaje as "", and "*" then shows that
            ' something lies under the cursor.
            If mensaje = "" And encontrado Then mensaje = "*"
            LInfo.Text = mensaje
            Return True
        Catch ex As Exception
            LInfo.Text = ex.ToString
            Return False
        End Try
    End Function
    Private Sub PictLienzo_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictLienzo.MouseMove
        Me.InfoPosicion(e)
    End Sub

#End Region

    ''' <summary>
    ''' Redraws on every edit so the highlight follows the search text.
    ''' </summary>
    Private Sub TBuscar_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBuscar.EditValueChanged
        Me.Dibujar()
    End Sub

    Private Sub BCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCopiar.Click
        Try
            If _imagen Is Nothing Then
                Util.DarMensaje("No hay imagen!")
            Else
                ' Passing True keeps the image on the clipboard after the application exits.
                Clipboard.SetDataObject(_imagen, True)
                Util.DarMensaje("ok")
            End If
        Catch ex As Exception
            Util.DarMensaje("Error copiando")
        End Try
    End Sub
    Private Sub BGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGuardar.Click
        Try
            If _imagen Is Nothing Then
                Util.DarMensaje("No hay imagen!")
            Else
                Dim file As String = SW.Util.FormGuardarArchivo("", "", "(Archivos de imagen)|*.jpg;*.png;*.bmp")
                ' A cancelled dialog returns "", which skips Save but still shows "ok".
                If file <> "" Then
                    _imagen.Save(file)
                End If
                Util.DarMensaje("ok")
            End If
        Catch ex As Exception
            Util.DarMensaje("Error guardando")
        End Try
    End Sub

    Private Sub XF_Lienzo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each resize recenters and redraws, so the bitmap is rebuilt at the new client size.
        CentrarVista()
    End Sub

    Private Sub XF_Lienzo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Saves the window position for the next Load; errors are ignored.
            SW.Form.Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LabelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelControl1.Click
        ' The coordinate labels stay hidden until this label is clicked, and InfoPosicion fills
        ' L_X and L_Y only while they are visible.
        LL_x.Visible = True
        L_X.Visible = True
        LL_Y.Visible = True
        L_Y.Visible = True
    End Sub

    Private Sub PictLienzo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictLienzo.EditValueChanged

    End Sub

    Private Sub PictLienzo_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictLienzo.MouseCaptureChanged
        Try
            ' While visible, the X label switches between "X" and "X:" each time mouse capture
            ' changes.
            If LL_x.Visible Then
                Select Case LL_x.Text
                    Case "X"
                        LL_x.Text = "X:"
                    Case Else
                        LL_x.Text = "X"
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LL_Y_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LL_Y.Click
        ' Shows how many child controls PictLienzo contains.
        MsgBox(PictLienzo.Controls.Count)
    End Sub
End Class
