' Draws a traceability graph for one business document on a WinForms PictureBox. The document is a
' central circle ("balloon"), and related documents sit in groups to its left, right, above and
' below, found through database queries and joined to it by arrows. The outer class owns the box,
' its event handlers, three overlay buttons and the graph-wide state, which the nested __Globo
' reads directly through its _grafico reference. AsignarDocPrincipal or CambiarGloboCentral picks
' the document and forces a layout. The first MouseEnter loads the relatives and switches to
' detail mode. Each Paint either recomputes all coordinates or redraws from cached ones around the
' hovered balloon, and right-clicking a balloon opens a menu of actions for its type.
Imports DevExpress.Utils.Menu
Imports SW
Imports StrExtensiones

Namespace StrTrazabilidad
''' <summary>
''' One instance serves one PictureBox, and all drawing, hit-testing and menu state for that box
''' lives here, shared with every balloon created for it.
''' </summary>
<CLSCompliant(False)>
Public Class __GraficoTrazabilidadDocs

    ''' <summary>
    ''' Set once by the constructor; the enlarge button later changes its Parent, position and size.
    ''' </summary>
    Public Property PictBox As PictureBox
    ''' <summary>
    ''' Type and id of the document given to AsignarDocPrincipal; CambiarGloboCentral does not touch
    ''' them, so after re-centring they still name the first document, and a non-empty IdDoc is what
    ''' lets MouseEnter start the detail view.
    ''' </summary>
    Public Property TipoDoc As __GraficoTrazabilidadDocs.TiposDoc
    Public Property IdDoc As String
    Public Property InfoDoc As String

    ''' <summary>
    ''' The value chooses a balloon's colours, which relatives CalcularGlobos loads, where its text
    ''' is placed and which menu entries it gets, and its name is printed as the type label.
    ''' </summary>
    Public Enum TiposDoc
        PedC
        AlbC
        FraC
        Pago
        RolMP
        RolPT
        PedV
        AlbV
        FraV
        Cobro
    End Enum
    ''' <summary>
    ''' Canvas rectangle anchored at (0,0) with the box's current size; balloons read it to scale
    ''' their offsets and arrow lengths, so it follows every resize or enlarge.
    ''' </summary>
    Public ReadOnly Property R As RectangleF
        Get
            Return New RectangleF(0, 0, PictBox.Width, PictBox.Height)
        End Get
    End Property

    ''' <summary>
    ''' Root of the balloon tree; Nothing when no document is assigned, in which case painting,
    ''' hover and menus do nothing.
    ''' </summary>
    Private _globoCentral As __Globo
    ''' <summary>
    ''' Starts as basico on each assignment or re-centring and becomes detalle on the first
    ''' MouseEnter; child layout reads it from here rather than from its caller.
    ''' </summary>
    Private _tipoDibujo As __Globo.tiposDibujo
    ''' <summary>
    ''' While True, the next paint recomputes every balloon's coordinates from the canvas centre;
    ''' DibujarGlobos clears it at the end of each paint, so later paints reuse the cached
    ''' coordinates.
    ''' </summary>
    Private _calcular As Boolean

    ''' <summary>
    ''' Wires every box event to this instance, so creating two instances on the same box would
    ''' paint and react twice.
    ''' </summary>
    Public Sub New(pictBox_ As PictureBox)
        PictBox = pictBox_
        AddHandler PictBox.Paint, AddressOf PictBox_Paint
        AddHandler PictBox.MouseEnter, AddressOf PictBox_MouseEnter
        AddHandler PictBox.MouseMove, AddressOf PictBox_MouseMove
        AddHandler PictBox.Click, AddressOf PictBox_Click
        AddHandler PictBox.Resize, AddressOf PictBox_Resize
        AddHandler PictBox.MouseDown, AddressOf PictBox_MouseDown
    End Sub

    ''' <summary>
    ''' An empty id leaves no central balloon, so the box paints nothing; otherwise a fresh balloon
    ''' with no relatives loaded is built, and the view returns to basic mode with a forced layout.
    ''' </summary>
    Public Function AsignarDocPrincipal(tipoDoc_ As TiposDoc, idDoc_ As String, infoDoc_ As String) As Boolean
        TipoDoc = tipoDoc_
        IdDoc = idDoc_
        If idDoc_ <> "" Then
            _globoCentral = New __Globo(Me, tipoDoc_, idDoc_, infoDoc_)
        Else
            _globoCentral = Nothing
        End If
        ' Going back to basic mode lets the next MouseEnter load relatives and switch to detail
        ' again.
        _tipoDibujo = __Globo.tiposDibujo.basico
        _calcular = True
        Redibujar()
    End Function

    ''' <summary>
    ''' Invalidate only queues a repaint, and the actual drawing happens later in PictBox_Paint.
    ''' </summary>
    Public Function Redibujar() As Boolean
        PictBox.Invalidate()
    End Function
    ''' <summary>
    ''' Any exception while drawing is caught here, so a failed paint leaves the box partly drawn
    ''' and never raises an error from the paint event.
    ''' </summary>
    Private Sub PictBox_Paint(sender As Object, e As PaintEventArgs)
        Try
            DibujarGlobos(e.Graphics)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The layout depends on the box size through R and the canvas centre, so a resize only marks
    ''' it stale and the next paint recomputes it.
    ''' </summary>
    Private Sub PictBox_Resize(sender As Object, e As EventArgs)
        _calcular = True
    End Sub

    ''' <summary>
    ''' Makes any balloon the root; relative lists it already loaded are kept, and the view returns
    ''' to basic mode, so hovering again switches to detail without reloading them.
    ''' </summary>
    Public Function CambiarGloboCentral(globo As __Globo) As Boolean
        _globoCentral = globo
        _tipoDibujo = __Globo.tiposDibujo.basico
        _calcular = True
        Redibujar()
    End Function

    ''' <summary>
    ''' Container and rectangle the box had on the first MouseEnter, used by the enlarge button to
    ''' put it back.
    ''' </summary>
    Private _ctrContenedor As Control
    Private _posicion As Rectangle
    ''' <summary>
    ''' True while the box is reparented onto its form and stretched over it.
    ''' </summary>
    Private _ampliado As Boolean
    ''' <summary>
    ''' Runs only when a document with a central balloon is shown and the view is still basic. On
    ''' the first call it also builds the overlay buttons. Then it loads the central balloon's
    ''' relatives, resolves their text and repaints in detail mode. Once detail mode is on, later
    ''' entries do nothing until the document or the central balloon changes.
    ''' </summary>
    Private Sub PictBox_MouseEnter(sender As Object, e As EventArgs)
        Try
            If IdDoc <> "" And _globoCentral IsNot Nothing Then
                If _tipoDibujo = __Globo.tiposDibujo.basico Then
                    ' Buttons are created once per instance and later only repositioned, so their
                    ' handlers are attached a single time.
                    If _botonRefrescar Is Nothing Then
                        ' Captured before any enlarging, so BotonAmpliar_Click always restores to
                        ' the place the box had when first hovered.
                        _ctrContenedor = PictBox.Parent
                        _posicion = New Rectangle(PictBox.Left, PictBox.Top, PictBox.Width, PictBox.Height)

                        _botonRefrescar = New DevExpress.XtraEditors.SimpleButton
                        _botonRefrescar.ImageOptions.Image = My.Resources.Imagenes.Refresh_16x16
                        _botonRefrescar.Text = ""
                        _botonRefrescar.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter
                        ' The refresh button is 1.5 times as wide as it is high, and the other two
                        ' copy its width so the row is even.
                        _botonRefrescar.Width = _botonRefrescar.Height * 1.5

                        _botonCopiar = New DevExpress.XtraEditors.SimpleButton
                        _botonCopiar.ImageOptions.Image = My.Resources.Imagenes.CopyHS
                        _botonCopiar.Text = ""
                        _botonCopiar.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter
                        _botonCopiar.Width = _botonRefrescar.Width

                        _botonAmpliar = New DevExpress.XtraEditors.SimpleButton
                        _botonAmpliar.ImageOptions.Image = My.Resources.Imagenes.ActualSizeHS
                        _botonAmpliar.Text = ""
                        _botonRefrescar.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.TopCenter
                        _botonAmpliar.Width = _botonRefrescar.Width

                        AddHandler _botonRefrescar.Click, AddressOf BotonRefrescar_Click
                        AddHandler _botonAmpliar.Click, AddressOf BotonAmpliar_Click
                        AddHandler _botonCopiar.Click, AddressOf BotonCopiar_Click
                        ' Places the buttons on the box's parent, over its top-left corner.
                        PosicionarBotones()
                    End If
                    ' Loads the relatives only on the first call for this balloon, because
                    ' CalcularGlobos checks its own flag.
                    _globoCentral.CalcularGlobos()
                    _tipoDibujo = __Globo.tiposDibujo.detalle
                    ' Resolves "SQL:" info texts for the whole tree into displayable lines before
                    ' the detail paint.
                    CalcularInfo()
                    _calcular = True
                    Redibujar()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The buttons are parented to the box's parent, not to the box, so they must be re-placed
    ''' whenever the box moves to another parent. For a box at (10,20), refresh goes to (15,25),
    ''' copy starts 5 pixels past refresh's right edge, and enlarge starts 5 pixels past copy's.
    ''' </summary>
    Private Function PosicionarBotones() As Boolean
        _botonRefrescar.Parent = PictBox.Parent
        _botonRefrescar.Left = PictBox.Left + 5
        _botonRefrescar.Top = PictBox.Top + 5
        _botonRefrescar.Visible = True
        ' BringToFront on each button keeps them above the box, which itself is brought to front
        ' when enlarged or restored.
        _botonRefrescar.BringToFront()

        _botonCopiar.Parent = _botonRefrescar.Parent
        _botonCopiar.Left = _botonRefrescar.Left + _botonRefrescar.Width + 5
        _botonCopiar.Top = _botonRefrescar.Top
        _botonCopiar.Visible = True
        _botonCopiar.BringToFront()

        _botonAmpliar.Parent = _botonRefrescar.Parent
        _botonAmpliar.Left = _botonCopiar.Left + _botonCopiar.Width + 5
        _botonAmpliar.Top = _botonRefrescar.Top
        _botonAmpliar.Visible = True
        _botonAmpliar.BringToFront()

        Return True
    End Function

    ''' <summary>
    ''' Toggles between the box filling its form and the box back in its saved container; both
    ''' branches reposition the buttons, and the size change raises Resize, which forces a fresh
    ''' layout.
    ''' </summary>
    Private Sub BotonAmpliar_Click(sender As Object, e As EventArgs)
        Try
            If _ampliado Then
                PictBox.Parent = _ctrContenedor
                PictBox.Left = _posicion.Left
                PictBox.Top = _posicion.Top
                ' On restore the size is not the saved one: the box stretches to the container
                ' edge minus 20 pixels, for example an 800x600 container with a saved corner at
                ' (10,40) gives a 770x540 box.
                PictBox.Width = _ctrContenedor.Width - PictBox.Left - 20
                PictBox.Height = _ctrContenedor.Height - PictBox.Top - 20
                PictBox.BringToFront()
                PosicionarBotones()
                _ampliado = False
            Else
                ' Enlarging reparents the box onto its form at (0,0) and sizes it to the form's
                ' Width and Height.
                PictBox.Parent = Me.PictBox.FindForm
                PictBox.Left = 0
                PictBox.Top = 0
                PictBox.Height = PictBox.Parent.Height - PictBox.Top
                PictBox.Width = PictBox.Parent.Width - PictBox.Left
                PictBox.BringToFront()
                PosicionarBotones()
                _ampliado = True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BotonCopiar_Click(sender As Object, e As EventArgs)
        Try
            ' The picture is drawn again onto a white bitmap the size of the box, instead of being
            ' copied from the screen.
            ' The clipboard keeps the bitmap itself and serves it when it is pasted, so only the
            ' Graphics is released here.
            Dim bmp = New Bitmap(PictBox.Width, PictBox.Height)
            ' When a layout is pending, DibujarGlobos centres the graph on VisibleClipBounds,
            ' which for a bitmap's Graphics is the bitmap area; otherwise it reuses the screen
            ' coordinates. Either way it clears _calcular, so the next screen paint uses cached
            ' coordinates.
            Using g As Graphics = Graphics.FromImage(bmp)
                g.FillRectangle(Brushes.White, 0, 0, PictBox.Width, PictBox.Height)
                DibujarGlobos(g)
                If bmp Is Nothing Then
                    Util.DarMensaje("No hay imagen")
                Else
                    Clipboard.SetImage(bmp)
                    Util.DarMensaje("Ok")
                End If
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Only forces a layout and repaint; relatives already loaded are not queried again.
    ''' </summary>
    Private Sub BotonRefrescar_Click(sender As Object, e As EventArgs)
        Try
            _calcular = True
            Redibujar()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub PictBox_Click(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The balloon under the cursor is already selected by MouseMove, so a right click opens the
    ''' menu for that balloon; on empty space nothing is selected and no menu appears.
    ''' </summary>
    Private Sub PictBox_MouseDown(sender As Object, e As MouseEventArgs)
        Try
            If e.Button = MouseButtons.Right Then
                MostrarMenu()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Delegates to the selected balloon, which builds a menu of actions for its own document type.
    ''' </summary>
    Private Function MostrarMenu() As Boolean
        Try
            Dim globo = GloboSeleccionado()
            If globo IsNot Nothing Then
                globo.MostrarMenu()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Returns False when there is no central balloon, otherwise the result of the recursive
    ''' search, with globo_Seleccionado set to the first selected balloon found.
    ''' </summary>
    Public Function HaySeleccion(Optional ByRef esElCentral As Boolean = False, Optional ByRef globo_Seleccionado As __Globo = Nothing) As Boolean
        esElCentral = False
        If _globoCentral IsNot Nothing Then
            Return _globoCentral.HaySeleccion(esElCentral, globo_Seleccionado)
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when no balloon is selected, since the function then ends without assigning
    ''' a result.
    ''' </summary>
    Public Function GloboSeleccionado() As __Globo
        Dim globo_Seleccionado As __Globo = Nothing
        If HaySeleccion(False, globo_Seleccionado) Then
            Return globo_Seleccionado
        End If
    End Function

    ''' <summary>
    ''' Each move first clears any selection, then hit-tests the central balloon and its direct
    ''' children. A repaint is requested only when something was cleared or found, so moving across
    ''' empty space repaints once and then stays idle.
    ''' </summary>
    Private Sub PictBox_MouseMove(sender As Object, e As MouseEventArgs)
        Try
            Dim cursorCambiado As Boolean = False
            If _globoCentral IsNot Nothing Then
                Dim seleccionadoAnt As Boolean = False
                If HaySeleccion(seleccionadoAnt) Then
                    _globoCentral.QuitarSeleccion()
                    cursorCambiado = True
                End If
                Dim globoConCursor As __Globo = Nothing
                ' Reset before every hit test: it stays Nothing when the central balloon is hit,
                ' and becomes the sibling list when a child is hit.
                _grupoConCursor = Nothing
                ' Passing True lets the search enter the central balloon's four child lists;
                ' deeper balloons are not hit-tested.
                If _globoCentral.CursorSobreGlobo(e.X, e.Y, True, globoConCursor, _grupoConCursor) Then
                    ' Only one balloon is selected at a time, because every selection is cleared
                    ' just before this.
                    globoConCursor.Seleccionado = True
                    cursorCambiado = True
                End If
            End If
            If cursorCambiado Then
                Redibujar()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills in every balloon's info text from the database through the session connection and
    ''' repaints; with no central balloon it does nothing.
    ''' </summary>
    Private Function CalcularInfo() As Boolean
        Try
            If _globoCentral Is Nothing Then
                Return True
            End If
            _globoCentral.CalcularInfo(_Sesion.Db)
            Redibujar()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The balloon drawn as the root is the selected one when there is a selection, otherwise the
    ''' central balloon. Nothing is drawn when neither exists.
    ''' </summary>
    Private Function DibujarGlobos(lienzo As Graphics) As Boolean
        Dim globo As __Globo = GloboSeleccionado()
        If globo Is Nothing Then
            globo = _globoCentral
        End If
        If globo Is Nothing Then
            Return True
        End If
        ' Full path: places the chosen balloon at the canvas centre as zone central and recomputes
        ' coordinates for it and its descendants while drawing.
        If _calcular Then
            ' VisibleClipBounds is the drawable area of this Graphics, so a 600x400 box gives an
            ' origin of (300,200).
            Dim rLienzo = lienzo.VisibleClipBounds
            Dim x = rLienzo.Width / 2
            Dim y = rLienzo.Height / 2
            Dim origen As New PointF(x, y)
            globo.Dibujar(lienzo, origen, __Globo.zonas.central, _tipoDibujo, 1, 1)
        Else
            ' Cheap path: draws the hovered balloon's siblings small, with a forced radius of 3
            ' and no text or children. Then it draws the chosen balloon with its text and
            ' children, using coordinates from the last full layout. The central balloon appears
            ' here only when it is the chosen one or a sibling of it.
            If _grupoConCursor IsNot Nothing Then
                For Each g In _grupoConCursor
                    g.Dibujar(lienzo, False, False, 3)
                Next
            End If
            globo.Dibujar(lienzo, True, True)
        End If
        ' Cleared after either path, so only the first paint after a change pays for the layout.
        _calcular = False
        Return True
    End Function

    ''' <summary>
    ''' The three overlay buttons stay Nothing until the first qualifying MouseEnter.
    ''' </summary>
    Private _botonRefrescar As DevExpress.XtraEditors.SimpleButton
    Private _botonAmpliar As DevExpress.XtraEditors.SimpleButton
    Private _botonCopiar As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Siblings of the hovered child, set by MouseMove and drawn shrunken in the cheap paint path.
    ''' </summary>
    Private _grupoConCursor As List(Of __Globo)
    ''' <summary>
    ''' Last context menu opened by any balloon of this graph, kept so the next one can dispose it.
    ''' </summary>
    Private _menu As ContextMenuStrip




    ''' <summary>
    ''' One node of the graph: a document shown as a circle, with up to four lists of related
    ''' balloons, its own coordinates and a selection flag. Layout, hit-testing, drawing and text
    ''' resolution all recurse through the lists.
    ''' </summary>
    Public Class __Globo

        ''' <summary>
        ''' Back-reference used for the canvas size, the current drawing mode, the central balloon's
        ''' type and the shared menu field.
        ''' </summary>
        Private _grafico As __GraficoTrazabilidadDocs
        Public Sub New(grafico_ As __GraficoTrazabilidadDocs, tipoDoc_ As TiposDoc, idDoc_ As String, infoDoc_ As String)
            _grafico = grafico_
            TipoDoc = tipoDoc_
            IdDoc = idDoc_
            ' Without explicit text the balloon starts with InfoDefecto's text, which for some
            ' types is a "SQL:" query resolved later by CalcularInfo.
            If infoDoc_ = "" Then
                infoDoc_ = InfoDefecto(TipoDoc, IdDoc)
            End If
            InfoDoc = infoDoc_
            fuente = New Font("Calibri Light", 10)
        End Sub
        ''' <summary>
        ''' Centre and radius set by CalcularCoordenadas and read by hit-testing and drawing; until
        ''' a layout runs they are zero.
        ''' </summary>
        Private _x As Single
        Private _y As Single
        Private _radio As Single
        ''' <summary>
        ''' Bounds given to gradient brushes in Dibujar, recomputed with the coordinates.
        ''' </summary>
        Private _R_Relleno As RectangleF
        ''' <summary>
        ''' Same canvas rectangle as the graph's, so every balloon scales to the current box size.
        ''' </summary>
        Public ReadOnly Property R As RectangleF
            Get
                Return _grafico.R
            End Get
        End Property


        Public ReadOnly Property Centro As PointF
            Get
                Return New PointF(_x, _y)
            End Get
        End Property
        ''' <summary>
        ''' True once CalcularGlobos has started for this balloon.
        ''' </summary>
        Public ReadOnly Property GlobosCalculados As Boolean
            Get
                Return _globosCalculados
            End Get
        End Property

        Private _globosCalculados As Boolean
        ''' <summary>
        ''' Each list is Nothing until CalcularGlobos fills it for the document types that have
        ''' relatives on that side. All loops check for Nothing first.
        ''' </summary>
        Public Property GlobosDerecha As List(Of __Globo)
        Public Property GlobosIzquierda As List(Of __Globo)
        Public Property GlobosAbajo As List(Of __Globo)
        Public Property GlobosArriba As List(Of __Globo)
        ''' <summary>
        ''' Set by MouseMove on the hovered balloon; when set, Dibujar enlarges the circle, forces
        ''' text and children, and marks the centre.
        ''' </summary>
        Public Property Seleccionado As Boolean
        Public Enum zonas
            central
            izquierda
            derecha
            abajo
            arriba
        End Enum
        Public Property TipoDoc As __GraficoTrazabilidadDocs.TiposDoc
        Public Property IdDoc As String
        Public Property InfoDoc As String

        Public Enum tiposDibujo
            basico  'Solo círculo y documento
            detalle 'Además información del doc.
        End Enum
        ''' <summary>
        ''' Side of the parent this balloon was last placed on, recorded by CalcularCoordenadas.
        ''' </summary>
        Public Property Zona As zonas


        ''' <summary>
        ''' The hit test is a square of side 2*radius around the centre, not the circle. For a
        ''' centre (100,50) with radius 10, the point (109,59) counts as a hit although it lies
        ''' outside the circle. A hit also loads this balloon's relatives if that has not happened
        ''' yet.
        ''' </summary>
        Public Function CursorSobreGloboPrincipal(x As Single, y As Single) As Boolean
            Try
                If x >= _x - _radio And x <= _x + _radio Then
                    If y >= _y - _radio And y <= _y + _radio Then
                        If Not GlobosCalculados Then
                            CalcularGlobos()
                        End If
                        Return True
                    End If
                End If
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Checks this balloon, then, if asked, its left, right, upper and lower children in that
        ''' order. The first hit wins, and the list the hit child belongs to is returned through
        ''' grupoConCursor. Children are searched with buscarEnHijos False, so the search never goes
        ''' deeper than one level.
        ''' </summary>
        Public Function CursorSobreGlobo(x As Single, y As Single, buscarEnHijos As Boolean, ByRef globoConCursor As __Globo, Optional ByRef grupoConCursor As List(Of __Globo) = Nothing) As Boolean
            If CursorSobreGloboPrincipal(x, y) Then
                globoConCursor = Me
                grupoConCursor = Nothing
                Return True
            Else
                If buscarEnHijos Then
                    If GlobosIzquierda IsNot Nothing Then
                        For Each g In _GlobosIzquierda
                            If g.CursorSobreGlobo(x, y, False, globoConCursor) Then
                                grupoConCursor = GlobosIzquierda
                                Return True
                            End If
                        Next
                    End If
                    If _GlobosDerecha IsNot Nothing Then
                        For Each g In _GlobosDerecha
                            If g.CursorSobreGlobo(x, y, False, globoConCursor) Then
                                grupoConCursor = GlobosDerecha
                                Return True
                            End If
                        Next
                    End If
                    If _GlobosArriba IsNot Nothing Then
                        For Each g In _GlobosArriba
                            If g.CursorSobreGlobo(x, y, False, globoConCursor) Then
                                grupoConCursor = GlobosArriba
                                Return True
                            End If
                        Next
                    End If
                    If _GlobosAbajo IsNot Nothing Then
                        For Each g In _GlobosAbajo
                            If g.CursorSobreGlobo(x, y, False, globoConCursor) Then
                                grupoConCursor = GlobosAbajo
                                Return True
                            End If
                        Next
                    End If
                End If
            End If
            Return False
        End Function

        ''' <summary>
        ''' Places this balloon relative to origen, its parent's centre, by zone. Left and right
        ''' groups sit half of the capped half-width away, and upper and lower groups sit 0.4 of the
        ''' capped half-height away. For a 1000x600 box the half sizes are 500 and 300, so a right
        ''' balloon lands 250 to the right and a lower one 120 below. Both half sizes are capped at
        ''' 600 and 400. Then it lays out its own children around its new centre.
        ''' </summary>
        Public Function CalcularCoordenadas(origen As PointF, zona_ As zonas, tipoDibujo As tiposDibujo, numGlobo As Integer, numGlobos As Integer) As Boolean
            Zona = zona_

            Dim anchoLienzo = R.Width / 2
            Dim altoLienzo = R.Height / 2
            If anchoLienzo > 600 Then
                anchoLienzo = 600
            End If
            If altoLienzo > 400 Then
                altoLienzo = 400
            End If
            ' Upper and lower groups turn their spread a quarter turn, so their members fan out
            ' around a point above or below rather than beside it.
            Dim incrementoAngulo As Double = 0
            Select Case Zona
                Case zonas.central
                    _x = origen.X
                    _y = origen.Y
                Case zonas.derecha
                    _x = origen.X + anchoLienzo / 2
                    _y = origen.Y
                Case zonas.izquierda
                    _x = origen.X - anchoLienzo / 2
                    _y = origen.Y
                Case zonas.abajo
                    incrementoAngulo = Math.PI / 2
                    _x = origen.X
                    _y = origen.Y + altoLienzo * 0.4
                Case zonas.arriba
                    incrementoAngulo = Math.PI / 2
                    _x = origen.X
                    _y = origen.Y - altoLienzo * 0.4
            End Select

            Select Case tipoDibujo
                Case tiposDibujo.basico
                    _radio = 10
                Case tiposDibujo.detalle
                    If Zona = zonas.central Then
                        _radio = 15
                    Else
                        _radio = 10
                    End If
            End Select

            ' Any balloon in a group of more than one shrinks to radius 6, whatever the drawing
            ' mode.
            If numGlobos > 1 Then
                _radio = 6
            End If
            ' The first member of a group stays on the base point, and the others go round a
            ' circle of radius incremento in equal steps of 360/(n-1) degrees. With four members
            ' in a right group, the second gets 120 degrees: x moves by -cos(120°)*60 = +30 and y
            ' by sin(120°)*60 ≈ +52.
            If numGlobos > 1 And numGlobo > 1 Then
                Dim incremento As Integer = 60
                ' Short boxes shrink the spread to a third of the height, for example 50 for a box
                ' 150 high; the division result is stored as an Integer.
                If R.Height < 180 Then
                    incremento = R.Height / 3
                End If
                Dim anguloB = ((360 / (numGlobos - 1)) * (numGlobo - 1)) * (Math.PI / 180) + incrementoAngulo
                _x -= CSng(Math.Cos(anguloB)) * incremento
                _y += CSng(Math.Sin(anguloB)) * incremento
            End If
            ' Recomputed with the coordinates, so the gradient fill follows the balloon's current
            ' position.
            _R_Relleno = New RectangleF(_x - _radio / 2, _y - _radio / 2, _radio * 2, _radio * 2)

            Return CalcularCoordenadasGlobosHijos()
        End Function

        ''' <summary>
        ''' Lays out each non-empty child list around this balloon's Centro, numbering members from
        ''' 1 within each list. It uses the graph's current drawing mode, so parent and children are
        ''' always laid out in the same mode.
        ''' </summary>
        Public Function CalcularCoordenadasGlobosHijos() As Boolean
            Dim tipoDibujo = _grafico._tipoDibujo
            If GlobosIzquierda IsNot Nothing Then
                Dim i As Integer = 0
                Dim n = GlobosIzquierda.Count
                For Each g In GlobosIzquierda
                    i += 1
                    g.CalcularCoordenadas(Centro, zonas.izquierda, tipoDibujo, i, n)
                Next
            End If
            If GlobosDerecha IsNot Nothing Then
                Dim i As Integer = 0
                Dim n = GlobosDerecha.Count
                For Each g In GlobosDerecha
                    i += 1
                    g.CalcularCoordenadas(Centro, zonas.derecha, tipoDibujo, i, n)
                Next
            End If

            If GlobosAbajo IsNot Nothing Then
                Dim i As Integer = 0
                Dim n = GlobosAbajo.Count
                For Each g In GlobosAbajo
                    i += 1
                    g.CalcularCoordenadas(Centro, zonas.abajo, tipoDibujo, i, n)
                Next
            End If
            If GlobosArriba IsNot Nothing Then
                Dim i As Integer = 0
                Dim n = GlobosArriba.Count
                For Each g In GlobosArriba
                    i += 1
                    g.CalcularCoordenadas(Centro, zonas.arriba, tipoDibujo, i, n)
                Next
            End If
            Return True
        End Function
        ''' <summary>
        ''' Recursive search for the selected balloon in the order this balloon, then left, right,
        ''' lower and upper children. Children receive a literal False for the ByRef flag, so
        ''' esElPrincipal is True only when this balloon itself is selected.
        ''' </summary>
        Public Function HaySeleccion(Optional ByRef esElPrincipal As Boolean = False, Optional ByRef globo_Seleccionado As __Globo = Nothing) As Boolean
            esElPrincipal = False
            If Seleccionado Then
                globo_Seleccionado = Me
                esElPrincipal = True
                Return True
            Else
                If _GlobosIzquierda IsNot Nothing Then
                    For Each g In _GlobosIzquierda
                        If g.HaySeleccion(False, globo_Seleccionado) Then
                            Return True
                        End If
                    Next
                End If
                If _GlobosDerecha IsNot Nothing Then
                    For Each g In _GlobosDerecha
                        If g.HaySeleccion(False, globo_Seleccionado) Then
                            Return True
                        End If
                    Next
                End If
                If _GlobosAbajo IsNot Nothing Then
                    For Each g In _GlobosAbajo
                        If g.HaySeleccion(False, globo_Seleccionado) Then
                            Return True
                        End If
                    Next
                End If
                If _GlobosArriba IsNot Nothing Then
                    For Each g In _GlobosArriba
                        If g.HaySeleccion(False, globo_Seleccionado) Then
                            Return True
                        End If
                    Next
                End If
            End If
            Return False
        End Function
        ''' <summary>
        ''' If this balloon is selected it is cleared and the search stops there, since MouseMove
        ''' keeps at most one selection; otherwise every child list is cleared recursively, to any
        ''' depth.
        ''' </summary>
        Public Function QuitarSeleccion() As Boolean
            If Seleccionado Then
                Seleccionado = False
            Else
                If _GlobosIzquierda IsNot Nothing Then
                    For Each g In _GlobosIzquierda
                        g.QuitarSeleccion()
                    Next
                End If
                If _GlobosDerecha IsNot Nothing Then
                    For Each g In _GlobosDerecha
                        g.QuitarSeleccion()
                    Next
                End If
                If _GlobosAbajo IsNot Nothing Then
                    For Each g In _GlobosAbajo
                        g.QuitarSeleccion()
                    Next
                End If
                If _GlobosArriba IsNot Nothing Then
                    For Each g In _GlobosArriba
                        g.QuitarSeleccion()
                    Next
                End If
            End If
            Return True
        End Function
        ''' <summary>
        ''' Layout-and-draw entry used for the root on a full repaint. It recomputes coordinates for
        ''' this balloon and all its descendants, then draws with the new radius. Text is shown only
        ''' when the balloon's group has at most three members.
        ''' </summary>
        Public Function Dibujar(lienzo As Graphics, origen As PointF,
                                zona_ As zonas,
                                 tipoDibujo As tiposDibujo,
                                 numGlobo As Integer, numGlobos As Integer) As Boolean
            ' CalcularCoordenadas assigns the centre again for every zone, so these two
            ' assignments are overwritten.
            _x = origen.X
            _y = origen.Y
            CalcularCoordenadas(origen, zona_, tipoDibujo, numGlobo, numGlobos)
            Dim textoArriba As Single
            Dim textoAbajo As Single
            If tipoDibujo = tiposDibujo.basico Then
                textoArriba = 1
                textoAbajo = _radio
            Else
                textoArriba = 10
                textoAbajo = _radio
            End If
            Dim verdatos = If(numGlobos <= 3, True, False)
            Dibujar(lienzo, verdatos, True, _radio)
            Return True
        End Function

        Private fuente As Font


        ''' <summary>
        ''' Draws this balloon at its cached coordinates and, when asked or when selected, its
        ''' children with arrows. Children are drawn with verHijos False, so a child shows its own
        ''' children only while it is the selected one. A radioForzado of 0 means "use the computed
        ''' radius", while the cheap path forces 3.
        ''' </summary>
        Public Function Dibujar(lienzo As Graphics,
                                mostrarInfo As Boolean,
                                verHijos As Boolean,
                                Optional radioForzado As Single = 0) As Boolean
            If Seleccionado Then
                verHijos = True
            End If
            Dim fondo As Brush
            Dim colorTexto As Brush
            Dim borde As Pen
            ' Purchase delivery notes and invoices are red, sales ones use green gradients, and
            ' every other type is a black-bordered pale circle.
            Select Case TipoDoc
                Case TiposDoc.AlbC
                    borde = Pens.Red
                    fondo = Brushes.Red
                    colorTexto = Brushes.DarkRed
                Case TiposDoc.FraC
                    borde = Pens.DarkRed
                    fondo = Brushes.DarkRed
                    colorTexto = Brushes.DarkRed
                Case TiposDoc.AlbV
                    borde = Pens.LawnGreen
                    fondo = New Drawing2D.LinearGradientBrush(_R_Relleno, Color.Green, Color.LawnGreen, Drawing2D.LinearGradientMode.BackwardDiagonal)
                    colorTexto = Brushes.DarkGreen
                Case TiposDoc.FraV
                    borde = Pens.DarkGreen
                    fondo = New Drawing2D.LinearGradientBrush(_R_Relleno, Color.DarkGreen, Color.SeaGreen, Drawing2D.LinearGradientMode.BackwardDiagonal)
                    colorTexto = Brushes.DarkSeaGreen
                Case Else
                    borde = Pens.Black
                    fondo = Brushes.AliceBlue
                    colorTexto = Brushes.DarkGray
            End Select
            ' Selection makes the circle 5 pixels larger than the radius used, so a computed
            ' radius of 10 becomes 15.
            If radioForzado = 0 Then
                radioForzado = _radio
            End If
            If Seleccionado Then
                radioForzado += 5
                colorTexto = Brushes.Black
                mostrarInfo = True
            End If

            SL.Dibujo.DibujaCirculo(lienzo, borde, _x, _y, radioForzado, fondo)
            ' Only gradient brushes are created per call; the stock red and blue brushes are
            ' shared system objects and are left alone.
            If TypeOf fondo Is Drawing2D.LinearGradientBrush Then
                fondo.Dispose()
            End If
            If verHijos Then
                If GlobosIzquierda IsNot Nothing AndAlso GlobosIzquierda.Count > 0 Then
                    ' Left and right arrows are a sixth of the canvas width long and stop 10
                    ' pixels from the circle edge; a 900-pixel box gives 150-pixel arrows.
                    Dim l As Single = R.Width / 6
                    Dim xa As Single = _x - _radio - 10
                    SL.Dibujo.DibujaFlecha(lienzo, Pens.Blue, xa - l, _y, xa, _y, 10, "", Nothing)
                    Dim verTexto As Boolean = mostrarInfo
                    Dim n As Integer = GlobosIzquierda.Count

                    ' Groups of more than three hide their members' text, so crowded fans show
                    ' only circles unless a member is selected.
                    If n > 3 Then
                        verTexto = False
                    End If

                    For Each g In GlobosIzquierda
                        g.Dibujar(lienzo, verTexto, False)
                    Next
                End If
                If GlobosDerecha IsNot Nothing AndAlso GlobosDerecha.Count > 0 Then
                    Dim l As Single = R.Width / 6
                    Dim xa As Single = _x + _radio + 10
                    SL.Dibujo.DibujaFlecha(lienzo, Pens.Blue, xa, _y, xa + l, _y, 10, "", Nothing)
                    Dim verTexto As Boolean = mostrarInfo
                    Dim n As Integer = GlobosDerecha.Count

                    If n > 3 Then
                        verTexto = False
                    End If

                    For Each g In GlobosDerecha
                        g.Dibujar(lienzo, verTexto, False)
                    Next
                End If

                ' Lower children are skipped when the central balloon is a sales delivery note and
                ' this balloon is one of its sales orders, unless this balloon is selected. An
                ' order's own delivery notes therefore appear only while the order is hovered.
                Dim verHijosAbajo As Boolean
                If GlobosAbajo IsNot Nothing AndAlso GlobosAbajo.Count > 0 Then
                    If _grafico._globoCentral.TipoDoc = TiposDoc.AlbV AndAlso
                        TipoDoc = TiposDoc.PedV Then
                        If Seleccionado Then
                            verHijosAbajo = True
                        Else
                            verHijosAbajo = False
                        End If
                    Else
                        verHijosAbajo = True
                    End If
                End If

                If verHijosAbajo AndAlso GlobosAbajo IsNot Nothing AndAlso GlobosAbajo.Count > 0 Then
                    ' Vertical arrows are a tenth of the canvas height long and start or end at
                    ' the circle's radius.
                    Dim l As Single = R.Height / 10
                    Dim ya As Single = _y + _radio
                    SL.Dibujo.DibujaFlecha(lienzo, Pens.Blue, _x, ya, _x, ya + l, 10, "", Nothing)

                    Dim verTexto As Boolean = mostrarInfo
                    Dim n As Integer = GlobosAbajo.Count

                    If n > 3 Then
                        verTexto = False
                    End If
                    For Each g In GlobosAbajo
                        g.Dibujar(lienzo, verTexto, False)
                    Next
                End If
                Dim verHijosArriba As Boolean
                ' Likewise, a sales invoice shown beside a central sales delivery note shows its
                ' upper children, the delivery notes it bills, only while hovered.
                If _grafico._globoCentral.TipoDoc = TiposDoc.AlbV AndAlso
                    TipoDoc = TiposDoc.FraV Then
                    If Seleccionado Then
                        verHijosArriba = True
                    Else
                        verHijosArriba = False
                    End If
                Else
                    verHijosArriba = True
                End If
                If verHijosArriba AndAlso GlobosArriba IsNot Nothing AndAlso GlobosArriba.Count > 0 Then
                    Dim l As Single = R.Height / 10
                    Dim ya As Single = _y - _radio
                    SL.Dibujo.DibujaFlecha(lienzo, Pens.Blue, _x, ya - l, _x, ya, 10, "", Nothing)
                    Dim verTexto As Boolean = mostrarInfo
                    Dim n As Integer = GlobosArriba.Count
                    If n > 3 Then
                        verTexto = False
                    End If
                    Dim i As Integer = 0
                    For Each g In GlobosArriba
                        i += 1
                        g.Dibujar(lienzo, verTexto, False)
                    Next
                End If

            End If

            ' A small light-green dot at the centre marks the selected balloon on top of its
            ' circle and arrows.
            If Seleccionado Then
                SL.Dibujo.DibujaCirculo(lienzo, Pens.LightGreen, _x, _y, 6, Brushes.LightGreen)
            End If
            If mostrarInfo Then
                ' Line spacing is three quarters of the label's height, so a 16-pixel label gives
                ' 12-pixel steps.
                Dim dtxtAlt = lienzo.MeasureString(TipoDoc.ToString, fuente).Height * 3 / 4
                Select Case TipoDoc
                    ' Sales documents and payments write to the right of the circle. A "Type: id"
                    ' header goes one step above the centre, except for payments, and info lines
                    ' follow from the centre downwards, one step each, skipping empty segments.
                    Case TiposDoc.PedV, TiposDoc.AlbV, TiposDoc.FraV, TiposDoc.Cobro
                        If TipoDoc <> TiposDoc.Cobro Then
                            SL.Dibujo.DibujaTexto(lienzo, colorTexto, fuente, TipoDoc.ToString() + ": " + IdDoc, _x + _radio + 8, _y - dtxtAlt, Nothing, 0)
                        End If
                        If InfoDoc <> "" Then
                            ' Info still beginning with "SQL:" has not been resolved and is not
                            ' drawn. The length check comes first so that a short text such as
                            ' "ab" never reaches Substring(0,4).
                            If InfoDoc.Length <= 3 OrElse InfoDoc.Substring(0, 4) <> "SQL:" Then
                                ' The CRLF-to-LF conversion is stored back, so multi-line info is
                                ' split on bare LF from then on.
                                InfoDoc = InfoDoc.Replace(vbCrLf, vbLf)
                                Dim seg() = InfoDoc.Split(vbLf)
                                Dim i As Integer = 0
                                For Each g In seg
                                    If g <> "" Then
                                        SL.Dibujo.DibujaTexto(lienzo, colorTexto, fuente, g, _x + _radio + 8, _y + dtxtAlt * i, Nothing, 0)
                                        i += 1
                                    End If
                                Next
                            End If
                        End If
                    Case Else
                        'Tipo doc
                        Dim ancho As Single = lienzo.MeasureString(TipoDoc.ToString, fuente).Width / 2
                        SL.Dibujo.DibujaTexto(lienzo, colorTexto, fuente, TipoDoc.ToString, _x - ancho, _y + _radio + 3, Nothing, 0)

                        'Id doc
                        ancho = lienzo.MeasureString(IdDoc, fuente).Width / 2
                        SL.Dibujo.DibujaTexto(lienzo, colorTexto, fuente, IdDoc, _x - ancho, _y + _radio + 3 + dtxtAlt, Nothing, 0)

                        'Info
                        If InfoDoc <> "" Then
                            If InfoDoc.Length <= 3 OrElse InfoDoc.Substring(0, 4) <> "SQL:" Then
                                InfoDoc = InfoDoc.Replace(vbCrLf, vbLf)
                                Dim seg() = InfoDoc.Split(vbLf)
                                Dim i As Integer = 1
                                For Each g In seg
                                    If g <> "" Then
                                        i += 1
                                        ancho = lienzo.MeasureString(g, fuente).Width / 2
                                        SL.Dibujo.DibujaTexto(lienzo, colorTexto, fuente, g, _x - ancho, _y + _radio + 3 + dtxtAlt * i, Nothing, 0)

                                    End If
                                Next
                            End If
                        End If
                End Select
            End If
            Return True
        End Function

        ''' <summary>
        ''' Replaces info that begins with "SQL:" by the values DimeValorCampos returns, joined with
        ''' LF, so values {"A","B"} become "A" and "B" on two lines. The replaced text no longer
        ''' starts with the prefix, so later calls leave it alone. A Nothing result returns False at
        ''' once, before the children are visited.
        ''' </summary>
        Public Function CalcularInfo(db As SW.__DB) As Boolean
            If InfoDoc <> "" Then
                If InfoDoc.Length > 3 AndAlso InfoDoc.Substring(0, 4) = "SQL:" Then
                    Dim valores = db.DimeValorCampos(InfoDoc)
                    If valores Is Nothing Then
                        Return False
                    End If
                    Dim n = valores.GetUpperBound(0)
                    For i = 0 To n
                        If i > 0 Then
                            InfoDoc += vbLf
                        Else
                            InfoDoc = ""
                        End If
                        InfoDoc += valores(i).ToString
                    Next
                End If
            End If
            ' Recurses into every child list, so one call on the central balloon resolves all
            ' loaded descendants.
            If _GlobosIzquierda IsNot Nothing Then
                For Each g In _GlobosIzquierda
                    g.CalcularInfo(db)
                Next
            End If
            If _GlobosDerecha IsNot Nothing Then
                For Each g In _GlobosDerecha
                    g.CalcularInfo(db)
                Next
            End If
            If _GlobosArriba IsNot Nothing Then
                For Each g In _GlobosArriba
                    g.CalcularInfo(db)
                Next
            End If
            If _GlobosAbajo IsNot Nothing Then
                For Each g In _GlobosAbajo
                    g.CalcularInfo(db)
                Next
            End If
            Return True
        End Function

        ''' <summary>
        ''' Loads the related documents once per balloon and sets the wait cursor. Sales orders get
        ''' delivery notes below. Sales delivery notes get lots on the left, invoices below and
        ''' orders above. Sales invoices get payments below and delivery notes above, and purchase
        ''' invoices get payments below. Other types get no lists. Then it lays the lists out and
        ''' resolves their text.
        ''' </summary>
        Public Function CalcularGlobos() As Boolean
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If Not _globosCalculados Then
                ' Set before any query, so a hit test that runs CalcularGlobos again during
                ' loading finds the flag set and does not start a second load.
                _globosCalculados = True
                Select Case TipoDoc
                    Case TiposDoc.PedV
                        _GlobosAbajo = CalcularGlobos_PedV_AlbV(IdDoc)
                    Case TiposDoc.AlbV
                        _GlobosDerecha = Nothing
                        _GlobosIzquierda = CalcularGlobos_AlbV_RolPT(IdDoc)
                        _GlobosAbajo = CalcularGlobos_AlbV_FraV(IdDoc)
                        _GlobosArriba = CalcularGlobos_AlbV_PedV(IdDoc)
                    Case TiposDoc.FraV
                        _GlobosIzquierda = Nothing
                        _GlobosDerecha = Nothing
                        _GlobosAbajo = CalcularGlobos_Fra_Cobro(IdDoc, False)
                        _GlobosArriba = CalcularGlobos_FraV_AlbV(IdDoc)
                    Case TiposDoc.FraC
                        _GlobosIzquierda = Nothing
                        _GlobosDerecha = Nothing
                        _GlobosAbajo = CalcularGlobos_Fra_Cobro(IdDoc, True)
                End Select
                CalcularCoordenadasGlobosHijos()
                CalcularInfo(_Sesion.Db)
                _globosCalculados = True
            End If
            Return True
        End Function

        ''' <summary>
        ''' Asks the delivery-note component whether the note is invoiced, and the invoice id comes
        ''' back through the ByRef argument. The single invoice balloon has its default info
        ''' resolved at once. An empty id, an unbilled note or any exception gives Nothing.
        ''' </summary>
        Private Function CalcularGlobos_AlbV_FraV(idDoc_AlbV As String) As List(Of __Globo)
            Try
                If idDoc_AlbV <> "" Then
                    Dim idDoc_Fra As String = ""
                    If _ST.Core.Empresa.Docs.AlbV.EstaFacturado(idDoc_AlbV, idDoc_Fra) Then
                        Dim gFactura As New __Globo(_grafico, TiposDoc.FraV, idDoc_Fra, "")
                        gFactura.CalcularInfo(_Sesion.Db)
                        Dim l As New List(Of __Globo)
                        l.Add(gFactura)
                        Return l
                    Else
                        Return Nothing
                    End If
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Finds original orders that share the note's non-blank customer order reference and have
        ''' no COD_PEDIDO_ORI, by joining TB_PEDIDOS to itself. Each order's text has two lines: its
        ''' order and delivery dates in CONVERT style 103, and "Referencia:" with the shared
        ''' reference.
        ''' </summary>
        Private Function CalcularGlobos_AlbV_PedV(idDoc_AlbV As String) As List(Of __Globo)
            Try
                If idDoc_AlbV <> "" Then
                    Dim sql As String = "SELECT O.COD_PEDIDO,'F.pedido:' + CONVERT(VARCHAR(10),O.FECHA_PEDIDO,103)+' F.entrega:' + CONVERT(VARCHAR(10),O.FECHA_ENTREGA,103) Fechas, C.REF_PED_CLIENTE REF "
                    sql += " FROM TB_PEDIDOS C"
                    sql += " JOIN TB_PEDIDOS O ON O.REF_PED_CLIENTE =C.REF_PED_CLIENTE AND LTRIM(COALESCE(O.REF_PED_CLIENTE,''))<>'' AND O.COD_PEDIDO_ORI IS NULL"
                    sql += " WHERE C.COD_PEDIDO =" & idDoc_AlbV.SQL_EntreComillas("'")
                    Dim dt = _ST.Core.dbE.DataTable(sql, Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        Return Nothing
                    End If
                    Dim l As New List(Of __Globo)
                    For Each dr As DataRow In dt.Rows
                        Dim id = dr("COD_PEDIDO").ToString
                        Dim ref = "Referencia: " + dr("REF").ToString
                        Dim fechas = dr("Fechas").ToString
                        Dim g As New __Globo(_grafico, TiposDoc.PedV, id, fechas + vbCrLf + ref)
                        l.Add(g)
                    Next
                    Return l
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Every row with the same non-blank customer reference is returned as a delivery-note
        ''' balloon. The self-join also matches the starting row to itself, so its own id is part of
        ''' the result. No rows or an exception give Nothing.
        ''' </summary>
        Private Function CalcularGlobos_PedV_AlbV(idDoc_PedV As String) As List(Of __Globo)
            Try
                If idDoc_PedV <> "" Then
                    Dim sql As String = "SELECT O.COD_PEDIDO"
                    sql += " FROM TB_PEDIDOS C"
                    sql += " JOIN TB_PEDIDOS O ON O.REF_PED_CLIENTE=C.REF_PED_CLIENTE AND LTRIM(COALESCE(O.REF_PED_CLIENTE,''))<>''"
                    sql += " WHERE C.COD_PEDIDO =" & idDoc_PedV.SQL_EntreComillas("'")
                    Dim dt = _ST.Core.dbE.DataTable(sql, Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        Return Nothing
                    End If
                    Dim l As New List(Of __Globo)
                    For Each dr As DataRow In dt.Rows
                        Dim id = dr("COD_PEDIDO").ToString
                        Dim g As New __Globo(_grafico, TiposDoc.AlbV, id, "")
                        l.Add(g)
                    Next
                    Return l
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Delivery notes are the TB_PEDIDOS rows whose COD_FACTURA is this invoice; each gets
        ''' default info, resolved later by CalcularInfo.
        ''' </summary>
        Private Function CalcularGlobos_FraV_AlbV(idDoc_FraV As String) As List(Of __Globo)
            Try
                If idDoc_FraV <> "" Then
                    Dim sql As String = "SELECT COD_PEDIDO FROM TB_PEDIDOS WHERE COD_FACTURA=" & idDoc_FraV.SQL_EntreComillas("'")
                    Dim dt = _ST.Core.dbE.DataTable(sql, Nothing, "Table", False)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        Return Nothing
                    End If
                    Dim l As New List(Of __Globo)
                    For Each dr As DataRow In dt.Rows
                        Dim id = dr("COD_PEDIDO").ToString
                        Dim g As New __Globo(_grafico, TiposDoc.AlbV, id, "")
                        l.Add(g)
                    Next
                    Return l
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Sales orders, sales delivery notes and both kinds of invoice get a "SQL:"-prefixed query
        ''' whose selected columns become lines of text. The delivery-note and invoice queries
        ''' select two columns, so they end up as two lines. Every other type gets a fixed "Tipo de
        ''' documento:" label.
        ''' </summary>
        Public Shared Function InfoDefecto(tipoDoc As TiposDoc, idDocu As String) As String
            Select Case tipoDoc
                Case TiposDoc.PedV
                    Return "SQL:SELECT 'Fecha pedido: ' + CONVERT(VARCHAR(10),FECHA_PEDIDO,103) + ' ' + NOMBRE_TERCERO FROM TB_PEDIDOS WHERE COD_PEDIDO=" & idDocu.SQL_EntreComillas("'")
                Case TiposDoc.AlbV
                    Return "SQL:SELECT CONVERT(VARCHAR(10),FECHA_CIERRE,103) + ' ' + NOMBRE_TERCERO,CAST(CAST(BASE_EUR AS DECIMAL(15,2)) AS VARCHAR)+'€  ' + CAST(CAST(TOTAL_KGS AS DECIMAL(15,2)) AS VARCHAR)+'kg' FROM TB_PEDIDOS WHERE COD_PEDIDO=" & idDocu.SQL_EntreComillas("'")
                Case TiposDoc.FraC, TiposDoc.FraV

                    Return "SQL:SELECT CONVERT(VARCHAR(10),FECHA,103) + ' ' + RAZON_SOCIAL,CAST(CAST(BASE_EUR AS DECIMAL(15,2)) AS VARCHAR)+'€  Total:'+CAST(CAST(TOTAL_EUR AS DECIMAL(15,2)) AS VARCHAR)+'€' FROM TB_CABFACT WITH(NOLOCK) WHERE COD_FACTURA=" & idDocu.SQL_EntreComillas("'")
            End Select
            Return "Tipo de documento: " + tipoDoc.ToString
        End Function

        ''' <summary>
        ''' Builds one payment balloon per portfolio row of the invoice. The amount column read is
        ''' "ImportePagado" for purchases or "ImporteCobrado" for sales. A row's text is its status
        ''' with "Incluido en la " removed, followed by a colon. Paid amounts prefix the effective
        ''' date and append the label and amount. A pending amount is appended last. For example,
        ''' status "Remesa" with 1234.5 collected and nothing pending gives "&lt;date&gt; Remesa:
        ''' Cobrado:1,234.50" with a comma-separated culture.
        ''' </summary>
        Private Function CalcularGlobos_Fra_Cobro(idDoc_Fra As String, esCompra As Boolean) As List(Of __Globo)
            Try
                If idDoc_Fra <> "" Then
                    Dim dt = StrT.Doc.Fra.DimeResumenCartera(idDoc_Fra, esCompra)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        Return Nothing
                    End If
                    Dim sPagado As String
                    If esCompra Then
                        sPagado = "Pagado"
                    Else
                        sPagado = "Cobrado"
                    End If
                    Dim l As New List(Of __Globo)
                    For Each dr As DataRow In dt.Rows
                        Dim id = dr("IdCartera").ToString
                        Dim importeCobrado As Decimal = _Sesion.Db.A_Decimal(dr("Importe" + sPagado))
                        Dim importePendiente As Decimal = _Sesion.Db.A_Decimal(dr("ImportePendiente"))
                        Dim texto = Replace(dr("Situación").ToString + ":", "Incluido en la ", "")
                        If importeCobrado <> 0 Then
                            texto = Format(dr("FechaEfectiva"), "d") + " " + texto + " " + sPagado + ":" + Format(importeCobrado, "#,###,##0.00")
                        End If
                        If importePendiente <> 0 Then
                            texto += " Pendiente:" + Format(importePendiente, "#,###,##0.00")
                        End If
                        Dim g As New __Globo(_grafico, TiposDoc.Cobro, id, texto)
                        l.Add(g)
                    Next
                    Return l
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Groups the reception elements tied to this sales order by origin lot, article and
        ''' article name. The lot becomes the id, and the info has two lines: net weight (gross
        ''' minus tare, two decimals) with "kg" and the article code, then the article name. Unlike
        ''' the other loaders, no rows gives an empty list rather than Nothing.
        ''' </summary>
        Private Function CalcularGlobos_AlbV_RolPT(codPedido As String) As List(Of __Globo)
            Try
                If codPedido <> "" Then
                    Dim sql As String = "SELECT E.LOTE2ORIGEN, CAST(CAST(SUM(E.PESO_BRUTO-E.TARA) AS DECIMAL(12,2)) AS VARCHAR)+'kg  '+E.COD_ARTICULO,A.NOMBRE"
                    sql += " FROM ELEM_RECEPCION E WITH(NOLOCK)"
                    sql += " JOIN ARTICULOS A WITH(NOLOCK) ON A.COD_ARTICULO=E.COD_ARTICULO"
                    sql += " WHERE E.COD_PEDIDO_VENTA=" & codPedido.SQL_EntreComillas("'")
                    sql += " GROUP BY E.LOTE2ORIGEN,E.COD_ARTICULO,A.NOMBRE"
                    Dim dt = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                    If dt Is Nothing Then
                        Return Nothing
                    End If
                    Dim l As New List(Of __Globo)
                    For Each dr As DataRow In dt.Rows
                        Dim g As New __Globo(_grafico, TiposDoc.RolPT, dr(0).ToString, dr(1).ToString + vbCrLf + dr(2).ToString)
                        l.Add(g)
                    Next
                    Return l
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Disposes the previous menu held by the graph before building a new one, so at most one
        ''' menu from this graph exists at a time. Documents get preview and edit, with a weights
        ''' list for delivery notes. Lot types get weights and breakdown. Every type gets "Centrar",
        ''' and the menu opens at the cursor's screen position.
        ''' </summary>
        Public Function MostrarMenu() As Boolean
            Try
                If _grafico._menu IsNot Nothing Then
                    _grafico._menu.Dispose()
                End If
                Dim menu = New ContextMenuStrip
                _grafico._menu = menu
                Select Case TipoDoc
                    Case TiposDoc.PedV, TiposDoc.AlbV, TiposDoc.FraV, TiposDoc.FraC, TiposDoc.AlbC, TiposDoc.PedC
                        Dim it = New ToolStripMenuItem("Vista previa")
                        AddHandler it.Click, AddressOf VistaPrevia_Click
                        menu.Items.Add(it)

                        If TipoDoc = TiposDoc.AlbV OrElse TipoDoc = TiposDoc.AlbC Then
                            Dim it2 = New ToolStripMenuItem("Rol de pesos")
                            AddHandler it2.Click, AddressOf Rol_Click
                            menu.Items.Add(it2)
                        End If

                        Dim it3 = New ToolStripMenuItem("Editar")
                        AddHandler it3.Click, AddressOf Editar_Click
                        menu.Items.Add(it3)

                    Case TiposDoc.RolMP, TiposDoc.RolPT
                        Dim it1 = New ToolStripMenuItem("Rol de pesos")
                        Dim it2 = New ToolStripMenuItem("Escandallo")
                        AddHandler it1.Click, AddressOf Rol_Click
                        AddHandler it2.Click, AddressOf Escandallo_Click
                        menu.Items.Add(it1)
                        menu.Items.Add(it2)
                End Select
                menu.Items.Add(New ToolStripSeparator)
                Dim it4 = New ToolStripMenuItem("Centrar")
                AddHandler it4.Click, AddressOf Centrar_Click
                menu.Items.Add(it4)
                menu.Show(Cursor.Position)
                Return True
            Catch ex As Exception
            End Try
        End Function


        ''' <summary>
        ''' Sales and purchase invoices print through the invoice component with the purchase flag;
        ''' types without a preview here get a "Falta implementar" message.
        ''' </summary>
        Private Sub VistaPrevia_Click(sender As Object, e As EventArgs)
            Try
                Select Case TipoDoc
                    Case TiposDoc.PedC
                        PedC_VistaPrevia(IdDoc)
                    Case TiposDoc.AlbC
                        AlbC_VistaPrevia(IdDoc)
                    Case TiposDoc.AlbV
                        AlbV_VistaPrevia(IdDoc)
                    Case TiposDoc.PedV
                        PedV_VistaPrevia(IdDoc)
                    Case TiposDoc.FraV
                        StrT.Doc.Fra.Imprimir(False, IdDoc, True)
                    Case TiposDoc.FraC
                        StrT.Doc.Fra.Imprimir(True, IdDoc, True)
                    Case Else
                        Util.DarMensaje("Falta implementar " + TipoDoc.ToString)
                End Select
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Sub
        Private Sub Escandallo_Click(sender As Object, e As EventArgs)
            Try
                Select Case TipoDoc
                    Case TiposDoc.RolMP, TiposDoc.RolPT
                        ' The breakdown window opens modally with the lot id already in its lot
                        ' field.
                        Dim ven As New XF_Escandallo
                        ven.TLote2.Text = IdDoc
                        ven.ShowDialog()
                End Select
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Sub
        Private Sub Rol_Click(sender As Object, e As EventArgs)
            Try
                Dim ven As System.Windows.Forms.Form
                Select Case TipoDoc
                    Case TiposDoc.RolMP
                        ven = Nothing
                        ' Lot types open the elements list filtered by this lot, as transformed or
                        ' produced records. Sales delivery notes open their packing list. Purchase
                        ' delivery notes open reception records filtered by "PEDIDOCOMPRA=" plus
                        ' the id.
                        StrT.Doc.Elementos.PantallaLista(ven, FElementosLista.tiposRegistros.Transformado, "", False, "", "", "", "", "", "", "", "", "", IdDoc, "", 0, "", "", "", "", 0, 0, "", "", "")
                    Case TiposDoc.RolPT
                        ven = Nothing
                        StrT.Doc.Elementos.PantallaLista(ven, FElementosLista.tiposRegistros.Producido, "", False, "", "", "", "", "", "", "", "", "", IdDoc, "", 0, "", "", "", "", 0, 0, "", "", "")
                    Case TiposDoc.AlbV
                        ven = Nothing
                        StrT.Doc.AlbV.MostrarPackingList(ven, IdDoc)
                    Case TiposDoc.AlbC
                        ven = Nothing
                        StrT.Doc.Elementos.PantallaLista(ven, FElementosLista.tiposRegistros.Recepcion, "PEDIDOCOMPRA=" + IdDoc, False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
                End Select
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Builds a print configuration with preview turned on and passes it to the purchase
        ''' component's order printing; an empty code returns False.
        ''' </summary>
        Private Function PedC_VistaPrevia(codPedido As String) As Boolean
            If codPedido <> "" Then
                Dim cfg As DrameZa.ControlImpresion.ConfiguracionImpresion
                cfg = New DrameZa.ControlImpresion.ConfiguracionImpresion
                cfg.VistaPrevia = True
                Return StrT.Doc.AlbC.ImprimePedido(codPedido, cfg, False, False, Nothing)
            End If
            Return False
        End Function

        Private Function AlbC_VistaPrevia(codPedido As String) As Boolean
            If codPedido <> "" Then
                Dim cfg As DrameZa.ControlImpresion.ConfiguracionImpresion
                cfg = New DrameZa.ControlImpresion.ConfiguracionImpresion
                cfg.VistaPrevia = True
                ' A purchase delivery note is previewed only once it is closed; otherwise a
                ' message box explains why nothing opens.
                If _ST.Core.Empresa.Docs.AlbC.EstaCerrado(codPedido, Date.MinValue, False) Then
                    Return StrT.Doc.AlbC.ImprimeAlbaran(codPedido, cfg, False, False, Nothing)
                Else
                    MsgBox("El documento no está cerrado todavía")
                End If
            End If
            Return False
        End Function

        Private Function PedV_VistaPrevia(codPedido As String) As Boolean
            If codPedido <> "" Then
                Return _ST.Core.Empresa.Docs.AlbV.ImprimirPedido(codPedido, "", False, True, Nothing)
            End If
            Return False
        End Function
        ''' <summary>
        ''' As with purchases, the sales delivery note is printed for preview only when EstaCerrado
        ''' reports it closed, and a message box is shown otherwise.
        ''' </summary>
        Private Function AlbV_VistaPrevia(codPedido As String) As Boolean
            If codPedido <> "" Then
                If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(codPedido, Date.MinValue, False, False, "", "", "", "") Then
                    Return _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaran(codPedido, True, "")
                Else
                    MsgBox("Todavía no está cerrado el pedido")
                End If
            End If
            Return True
        End Function
        Private Sub Editar_Click(sender As Object, e As EventArgs)
            Try
                Select Case TipoDoc
                    Case TiposDoc.PedC
                        StrT.Doc.AlbC.PantallaEditar(IdDoc, False, "", False)
                    Case TiposDoc.AlbC
                        StrT.Doc.AlbC.PantallaEditar(IdDoc, False, "", False)
                    Case TiposDoc.AlbV
                        _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(IdDoc, Nothing)
                    ' Sales orders open in the same editor as sales delivery notes, using the
                    ' balloon's own id.
                    Case TiposDoc.PedV
                        Dim codAlbV = IdDoc
                        If codAlbV = "" Then
                            Util.DarMensaje("No encontrado")
                        Else
                            _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(codAlbV, Nothing)
                        End If
                    Case TiposDoc.FraV
                        StrT.Doc.Fra.PantallaEditar(Nothing, False, IdDoc)
                    Case TiposDoc.FraC
                        StrT.Doc.Fra.PantallaEditar(Nothing, True, IdDoc)
                    Case TiposDoc.RolMP
                        StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Transformado, "", False, "", "", "", "", "", "", "", "", "", IdDoc, "", 0, "", "", "", "", 0, 0, "", "", "")
                    Case TiposDoc.RolPT
                        StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Producido, "", False, "", "", "", "", "", "", "", "", "", IdDoc, "", 0, "", "", "", "", 0, 0, "", "", "")
                    Case Else
                        Util.DarMensaje("Falta implementar " + TipoDoc.ToString)
                End Select
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Makes this balloon the graph's root through CambiarGloboCentral, which returns to basic
        ''' mode and forces a fresh layout around it.
        ''' </summary>
        Private Sub Centrar_Click(sender As Object, e As EventArgs)
            Try
                If _grafico IsNot Nothing Then
                    _grafico.CambiarGloboCentral(Me)
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Sub
    End Class

End Class
End Namespace
