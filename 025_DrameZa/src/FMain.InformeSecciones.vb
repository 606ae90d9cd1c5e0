' Manages report definitions kept in the ZI_* tables: creating and deleting a report, picking,
' opening and deleting sections, inserting objects, and handling mouse release, painting and copy
' on the PP1 drawing surface. TSeccion's text drives the current section, because its TextChanged
' handler sets _SeccionActual, toggles MeObj and calls SeccionAbrir, which draws it. Nearly every
' query is scoped by Infor.DimeCondicionInforme(""), so Infor must be loaded first. After deletes,
' Infor is rebuilt or closed so the in-memory model matches the tables. Most methods wrap their
' work in Try and report errors through SW.Util.MostrarError, while the paint handler swallows
' them.
Imports SL
Imports StrExtensiones
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enabled by TSeccion_TextChanged only while TSeccion holds a positive section number, and
    ''' disabled otherwise.
    ''' </summary>
    Public WithEvents MeObj As System.Windows.Forms.ToolStripMenuItem

#Region "PP1_..."
    '   https://docs.microsoft.com/es-es/dotnet/visual-basic/developing-apps/programming/computer-resources/how-to-draw-an-image-from-a-file

    '   https://docs.microsoft.com/en-us/previous-versions/dotnet/netframework-4.0/bw33h0y1(v=vs.100)
    '   https://docs.microsoft.com/es-es/dotnet/visual-basic/programming-guide/language-features/objects-and-classes/how-to-define-and-consume-custom-events
#End Region

#Region "Informe"
    ''' <summary>
    ''' Closes the open report, asks for a code and a name, and inserts a ZI_INFORMES row with
    ''' defaults: one copy, origin 0,0, both coefficients 1 and engine "DX". It then opens the new
    ''' report and shows its properties.
    ''' </summary>
    Private Function InformeNuevo() As Boolean
#Disable Warning IDE0059 ' Asignación innecesaria de un valor
        ' Explicit False keeps every early Exit Function reporting failure. The analyzer warning
        ' is silenced because a Boolean result already starts as False.
        InformeNuevo = False
#Enable Warning IDE0059 ' Asignación innecesaria de un valor
        Try
            ' If the open report cannot be closed, nothing is created.
            If Not InformeCerrar() Then Exit Function
            Dim Informe As String = InputBox("Código del informe:")
            ' Spaces become underscores after trimming, e.g. " ventas mes " becomes "ventas_mes".
            ' A blank answer, which is also what InputBox returns on cancel, stops with
            ' "Cancelado".
            Informe = Informe.Trim.Replace(" ", "_")
            If Informe = "" Then
                SW.Util.DarMensaje("Cancelado")
                Exit Function
            End If
            ' The existing row's NOMBRE serves both as the duplicate test and as the text of the
            ' warning.
            Dim Mens As String = _db.DimeValorCampo("SELECT NOMBRE FROM ZI_INFORMES WHERE INFORME=" & _db.SQL.PonComillas(Informe))
            If Mens <> "" Then
                MsgBox("El informe '" & Mens & "' ya tenía el código '" & Informe & "'")
                Exit Function
            End If
            ' The name is not validated, so an empty name is stored as given.
            Mens = InputBox("Nombre del informe")
            Dim Campos() As String = {"INFORME", "NOMBRE", "N_COPIAS", "X_INI", "Y_INI", "COEF_X", "COEF_Y", "MOTOR"}
            ' Paired with Campos by position, so both arrays must keep the same order and length.
            Dim Valores() As Object = {Informe, Mens, 1, 0, 0, 1, 1, "DX"}
            ' A zero result from NuevoRegistro is treated as a failed insert.
            If _db.NuevoRegistro("ZI_INFORMES", Campos, Valores, "", Nothing) = 0 Then
                MsgBox("No se pudo grabar el registro")
                Exit Function
            End If
            ' Success is set before opening, so an error raised by InformeAbrir or
            ' InformePropiedades is shown but the function still returns True.
            InformeNuevo = True
            InformeAbrir(Infor, Informe, "")
            InformePropiedades()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Serves both the menu item and the button. The chosen code is written into TSeccion, whose
    ''' TextChanged handler opens the section; an empty choice leaves the current section untouched.
    ''' </summary>
    Private Sub MeSeccSeleccionar_Click(sender As Object, e As EventArgs) Handles MeSeccSeleccionar.Click, BSeccionAbrir.Click
        Try
            ' Only sections of the open report are offered, in ORDEN_SECCION order.
            Dim Mens As String = _db.WPantalla_SeleccionarUnDato("SELECT SECCION,NOMBRE,ORDEN_SECCION FROM ZI_SECCIONES WHERE " & Infor.DimeCondicionInforme("") & " ORDER BY ORDEN_SECCION", "Seleccione la sección", "")
            If Mens <> "" Then
                TSeccion.Text = Mens
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a section's resources, objects and row, then rebuilds Infor from the database so the
    ''' in-memory sections drop it. Only the delete of the section row decides success.
    ''' </summary>
    Private Function BorrarSeccion(ByRef Seccion As Integer, Optional ByRef NoPedirConfirmacion As Boolean = False) As Boolean
        BorrarSeccion = False
        Try
            If Not NoPedirConfirmacion Then
                If MsgBox("¿Desea borrar la sección '" & Seccion & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Function
                End If
            End If
            ' For section 3 this becomes the report condition followed by " AND SECCION=3".
            Dim Cond As String = Infor.DimeCondicionInforme("") & " AND SECCION=" & Seccion
            ' Borramos los recursos
            If _recursos IsNot Nothing Then
                _recursos.Borrar(Infor.Informe, Seccion, 0, 0)
            End If
            ' Borramos las propias líneas
            _db.EjecutarSql("DELETE FROM ZI_OBJETOS WHERE " & Cond, False)
            ' The object delete's count is ignored, since a section may hold no objects; zero
            ' deleted section rows means failure.
            If _db.EjecutarSql("DELETE FROM ZI_SECCIONES WHERE " & Cond, False) = 0 Then
                MsgBox("Error al borrar sección " & Seccion)
                Exit Function
            End If
            ' Infor is recreated for the same report code so its collections reflect the deleted
            ' rows.
            Infor = New __Informe(_db, Infor.Informe, "", Nothing, False)
            BorrarSeccion = True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Deletes the open report after confirmation: the child tables first, then its resources, and
    ''' the ZI_INFORMES row last. Success requires that last row to be deleted.
    ''' </summary>
    Private Function InformeBorrar() As Boolean
        InformeBorrar = False
        Try
            If Infor Is Nothing Then
                Exit Function
            End If
            If MsgBox("¿Está seguro de que desea borrar el informe '" & Infor.Informe & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Function
            End If
            ' The condition and the report's code are taken before InformeCerrar clears Infor.
            Dim sWhere As String = Infor.DimeCondicionInforme("")
            Dim Informe As String = Infor.Informe
            ' If the report cannot be closed, nothing is deleted.
            If Not InformeCerrar() Then Exit Function
            _db.EjecutarSql("DELETE FROM ZI_VARIABLES WHERE " & sWhere, False)
            _db.EjecutarSql("DELETE FROM ZI_TABLAS WHERE " & sWhere, False)
            _db.EjecutarSql("DELETE FROM ZI_OBJETOS WHERE " & sWhere, False)
            _db.EjecutarSql("DELETE FROM ZI_SECCIONES WHERE " & sWhere, False)
            _db.EjecutarSql("DELETE FROM ZI_ESTILOS WHERE " & sWhere, False)
            If _recursos IsNot Nothing Then
                _recursos.Borrar(Informe, 0, 0, 0)
            End If
            ' The row counts of the child deletes are ignored; only the master row decides the
            ' result.
            If _db.EjecutarSql("DELETE FROM ZI_INFORMES WHERE " & sWhere, False) = 0 Then
                Exit Function
            End If
            InformeBorrar = True
            SW.Util.DarMensaje("Borrado")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Inserts an object of the given type into the section in TSeccion. It derives the end point
    ''' from the scroll position and obtains the value from valor or a prompt, then numbers the
    ''' object after the highest existing one. On success it reloads that section's objects.
    ''' </summary>
    Private Function InsertarObjeto(tipo As String, Optional ByVal valor As String = "") As Boolean
        Dim Alineacion As String
        InsertarObjeto = False
        Dim Orden As Integer
        Try
            ' Validaciones
            Alineacion = ""
            ' Without a section nothing is inserted and the result stays False.
            If TSeccion.Text = "" Then
                '       Pedir la sección
                Exit Function
            End If
            Dim Sql As String
            Dim DatosOb() As Object
            Dim Objeto As Integer
            Dim X2 As Double
            Dim Y2 As Double
            Dim Campos As String
            Dim sValor As String
            ' X1,Y1 is always one unit past the scroll values. For "B" with HS1 at 10 and VS1 at
            ' 4, the object spans 11,5 to 15,7. Types "T", "C" and "S" leave X2 and Y2 at 0.
            Select Case tipo
                Case "B", "G"
                    X2 = 5 + HS1.Value
                    Y2 = 3 + VS1.Value
                Case "L", "M"
                    X2 = 2 + HS1.Value
                    Y2 = 2 + VS1.Value
                Case "T"
                    ' A value passed by the caller skips every prompt below.
                    If valor = "" Then
                        valor = InputBox("Texto:")
                    End If
                Case "I"
                    If valor = "" Then
                        valor = SW.Util.FormAbrirArchivo("Archivo con la imagen", "", "", False)
                    End If
                    X2 = 2 + HS1.Value
                    Y2 = 2 + VS1.Value
                Case "C"
                    If valor = "" Then
                        '       Pedir el campo o su SQL.
                        Dim Tablas As String = ""
                        ' Candidate tables come from ZI_TABLAS, joined with ";", e.g.
                        ' "CLIENTES;PEDIDOS". If there are none, the section's own Tablas is used,
                        ' and failing that the FROM part of its ISql.
                        Sql = "SELECT TABLA FROM ZI_TABLAS WHERE " & Infor.DimeCondicionInforme("") & " ORDER BY TABLA"
                        Dim DT As DataTable = _db.DataTable(Sql, Nothing, "Table", False)
                        Dim ISql As String
                        If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                            Tablas = Infor.ColSecciones("S" & _SeccionActual).Tablas
                            If Tablas = "" Then
                                ISql = Infor.ColSecciones("S" & _SeccionActual).ISql
                                Dim F As String = ""
                                Dim W As String = ""
                                Dim Gr As String = ""
                                Dim O As String = ""
                                ' Only the tables part of the decomposed SQL is kept; the other
                                ' pieces are discarded.
                                _db.SQL.SELECT_Descomponer(ISql, F, Tablas, W, Gr, O)
                            End If
                        Else
                            For Each Fila As DataRow In DT.Rows
                                If Tablas <> "" Then
                                    Tablas &= ";"
                                End If
                                Tablas &= Fila(0).ToString
                            Next
                        End If
                        ' The field picker is used only when a data connection exists. If it
                        ' yields nothing, a free-text prompt follows, and declining it aborts the
                        ' insert.
                        If Infor.dbDatos IsNot Nothing Then
                            valor = Infor.dbDatos.WPantalla_SeleccionarCampos2(Tablas, False)
                        End If
                        If valor = "" Then
                            If SW.Util.StrInputBox("Campo", valor, False, False, "", False, False, False, False) = False Then
                                Exit Function
                            End If
                        End If
                    End If
                Case "S"
                    ' Es un campo calculado. Hay que pasarle lo que calcula
                    If valor = "" Then
                        ' Declining this prompt aborts the insert.
                        If SW.Util.StrInputBox("Instrucción SQL que genera el campo calculado:", valor, False, False, "", False, True, False, False) = False Then
                            Exit Function
                        End If
                    End If
            End Select
            ' Sorting OBJETO descending puts the highest number in the first row, so 7 gives 8 and
            ' an empty section gives 1. A non-numeric TSeccion makes CInt throw, which the Catch
            ' reports.
            Sql = "SELECT OBJETO,ORDEN FROM ZI_OBJETOS WHERE " & Infor.DimeCondicionInforme("") & " AND SECCION=" & CInt(TSeccion.Text) & " ORDER BY OBJETO DESC"
            DatosOb = _db.DimeValorCampos(Sql)
            ' Objeto
            If DatosOb IsNot Nothing Then
                Objeto = _db.A_Integer(DatosOb(0)) + 1
            Else
                Objeto = 1
            End If
            ' Campos alternates field name and SQL literal, separated by tabs, as NuevoRegistro
            ' receives it here.
            Campos = "INFORME" & vbTab & _db.SQL.PonComillas(Infor.Informe)
            Campos &= vbTab & "SECCION" & vbTab & CInt(TSeccion.Text)
            Campos &= vbTab & "OBJETO" & vbTab & Format(Objeto, "")
            ' Orden is never assigned in this method, so new objects get order 0.
            Campos &= vbTab & "ORDEN" & vbTab & Format(Orden, "")
            Campos &= vbTab & "TIPO" & vbTab & _db.SQL.PonComillas(tipo)
            ' An empty value is stored as NULL; anything else as an N-prefixed Unicode string
            ' literal.
            If valor = "" Then
                sValor = "NULL"
            Else
                sValor = "N" & _db.SQL.PonComillas(valor)
            End If
            Campos &= vbTab & "VALOR" & vbTab & sValor
            Campos &= vbTab & "X1" & vbTab & _db.SQL.A_Numero(1 + HS1.Value)
            Campos &= vbTab & "Y1" & vbTab & _db.SQL.A_Numero(1 + VS1.Value)
            Campos &= vbTab & "X2" & vbTab & _db.SQL.A_Numero(X2)
            Campos &= vbTab & "Y2" & vbTab & _db.SQL.A_Numero(Y2)
            ' Alineacion is always empty at this point.
            Campos &= vbTab & "ALINEACION" & vbTab & _db.SQL.PonComillas(Alineacion)
            If _db.NuevoRegistro("ZI_OBJETOS", Campos, False, "") Then
                ' Reloading the section keeps Infor's object collection in step with the new row.
                Infor.LeerDatosObjetos(False, TSeccion.Text, Nothing)
                Return True
            Else
                MsgBox("No se pudo grabar el registro")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSeccion_TextChanged(sender As Object, e As EventArgs) Handles TSeccion.TextChanged
        Try
            ' SeccionAbrir always runs, so a value of 0 closes the section.
            _SeccionActual = TSeccion.Text.A_Integer
            If _SeccionActual > 0 Then
                MeObj.Enabled = True
            Else
                MeObj.Enabled = False
            End If
            SeccionAbrir(_SeccionActual)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selection, then looks up the section name. If found, it updates the status bar,
    ''' enables the section data, refreshes the properties and draws the section. Otherwise it
    ''' closes the section. Returns True only in the found case.
    ''' </summary>
    Private Function SeccionAbrir(ByRef Seccion As Integer) As Boolean
        SeccionAbrir = False
        Try
            AnularSeleccion()
            If Seccion <> 0 Then
                Dim Mens As String = _db.DimeValorCampo("SELECT NOMBRE FROM ZI_SECCIONES WHERE " & Infor.DimeCondicionInforme("") & " AND SECCION=" & Seccion)
                If Mens <> "" Then
                    StatusSeccion.Text = "Sección:" & Format(Seccion, "")
                    StatusNombreSeccion.Text = Mens
                    PermitirDatosSeccion(True)
                    RellenaPropiedadesSeleccion()
                    DibujarInforme(Seccion, DibujarTodo, False)
                    Return True
                Else
                    SeccionCerrar()
                End If
            Else
                SeccionCerrar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' True only when a selection exists, the last object index and the current section are both
    ''' nonzero, and that object is marked selected. PP1_MouseUp uses it to choose between moving
    ''' the whole selection and moving only the last object.
    ''' </summary>
    Private Function ElUltimoObjetoFormaParteDeLaSeleccion() As Boolean
        If _haySeleccion Then
            If _IndiceUltimoObjeto <> 0 And _SeccionActual <> 0 Then
                If Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto).Seleccionado Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function
    Private Sub PP1_MouseUp(sender As Object, e As MouseEventArgs) Handles PP1.MouseUp
        Try
            Dim XF As Single
            Dim YF As Single
            '       Esto es por si se ha movido, modificado el tamaño de un objeto seleccionado
            DimeCoordenadasReales(e.X, e.Y, XF, YF)
            Select Case Accion
                Case "MOVER"
                    ' coef_x Mide los pixels de pantalla en milímetros reales de impresión
                    ' coef_y es para pasar a centímetros luego
                    Dim deltaX As Double = (e.X - X3st) / DpiX * 25.4 / 10 / Infor.Coef_X
                    Dim deltaY As Double = (e.Y - Y3st) / DpiX * 25.4 / 10 / Infor.Coef_Y
                    deltaX = Format(deltaX, "0.0").A_Double
                    deltaY = Format(deltaY, "0.0").A_Double
                    Dim Haysel As Boolean = ElUltimoObjetoFormaParteDeLaSeleccion()
                    If Haysel Then

                        Infor.ColSecciones("S" & _SeccionActual).ColObjetos.DesplazarSeleccion(deltaX, deltaY)
                    Else
                        Dim P As Integer
                        ' "" maps to 0, "X1" to 1 and "X2" to 2; any other value leaves P at 0.
                        Select Case EstoySobrePunto
                            Case ""
                                P = 0
                            Case "X1"
                                P = 1
                            Case "X2"
                                P = 2
                        End Select


                        ' Only this single-object path reloads the objects from the database after
                        ' moving.
                        If Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto).Desplazar(deltaX, deltaY, P) Then
                            Infor.LeerDatosObjetos(False, _SeccionActual, Nothing)
                        Else
                            SW.Util.DarMensaje("Error al mover")
                        End If

                    End If
                    Accion = ""
                    '       Si sólo hay un objeto seleccionado, lo dejamos
                    If _haySeleccion = False OrElse NumeroObjetosSeleccionados() = 1 Then
                        If _IndiceUltimoObjeto > 0 Then
                            AnularSeleccion()
                            With Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto)
                                .Seleccionado = True
                                _haySeleccion = True
                                RellenaPropiedadesSeleccion()
                            End With
                        End If
                    End If
                    DibujarInforme(_SeccionActual, DibujarTodo, True)
                Case "SELECCIONAR"
                    Dim Shift As Boolean
                    ' The Shift state and the rectangle from the press point X3,Y3 to XF,YF are
                    ' handed to SeleccionaObjetos.
                    If ShiftPresionado Then
                        Shift = True
                    End If
                    SeleccionaObjetos(X3, Y3, XF, YF, Shift)
                    Accion = ""
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Without a cached Imagen the whole section is redrawn. Otherwise the image is drawn and
    ''' one-shot red overlays are added: a line, a rubber-band rectangle or an object being placed.
    ''' Each overlay's flag is cleared after drawing, so the next paint shows only the image.
    ''' </summary>
    Private Sub PP1_Paint(sender As Object, e As PaintEventArgs) Handles PP1.Paint
        Try
            If Imagen Is Nothing Then
                DibujarInforme(_SeccionActual, DibujarTodo, True)
            Else
                e.Graphics.DrawImage(Imagen, 0, 0)
                If DibujarLinea Then
                    e.Graphics.DrawLine(Pens.Red, X3st, Y3st, X4st, Y4st)
                    DibujarLinea = False
                End If
                If DibujarRectangulo Then
                    ' Normalizing the corners lets drags go up or left, e.g. 50,40 to 10,20 draws
                    ' at 10,20 with size 40 by 20.
                    Dim Xmin As Single = Math.Min(X3st, X4st)
                    Dim Ymin As Single = Math.Min(Y3st, Y4st)
                    Dim Xmax As Single = Math.Max(X3st, X4st)
                    Dim Ymax As Single = Math.Max(Y3st, Y4st)

                    e.Graphics.DrawRectangle(Pens.Red, Xmin, Ymin, Xmax - Xmin, Ymax - Ymin)
                    DibujarRectangulo = False
                End If
                If _ob.DibujarObjeto Then
                    _ob.DibujarObjeto = False

                    ' Object coordinates are in millimetres, so the page unit is switched before
                    ' drawing the object.
                    e.Graphics.PageUnit = GraphicsUnit.Millimeter
                    Using FuenteOb As New Font("Courier New", 9, FontStyle.Regular)
                        DibujaObjeto(e.Graphics, _ob.Tipo, _ob.X1, _ob.Y1, _ob.X2, _ob.Y2, Color.Red, Color.Red, "...", _ob.Orden, ChVerOrden.Checked, FuenteOb, 1, "", 0, _ob.Giro, True, False, False)
                    End Using
                End If
            End If
        Catch ex As Exception
            ' La primera vez a veces no tiene ni Infor
        End Try
    End Sub

    ''' <summary>
    ''' Builds a DevExpress PrintingSystem document between Begin and End and then shows its
    ''' preview. It contains measured multi-line text, a "page x of y" brick, a styled and centred
    ''' text brick, page breaks, an image and a third-page text. Drawing must happen between Begin
    ''' and End.
    ''' </summary>
    Private Sub test()
        ' La librería hay que generarla así
        Dim PS As New DevExpress.XtraPrinting.PrintingSystem()
        PS.Begin()
        Dim g As DevExpress.XtraPrinting.BrickGraphics = PS.Graph
        g.StringFormat = BrickStringFormat.Create(TextAlignment.TopJustify, True)
        Dim Texto As String = "Hoooola! Esto es una prueba y mola un montón y podemos colocar texto en varias líneas sin tener que calcular cuanto ocupa cada una de esas líneas. Sin más ro"
        Dim sf As New DevExpress.Drawing.DXStringFormat(g.StringFormat.Value)
        Dim size As System.Drawing.SizeF = g.MeasureString(Texto, 200, sf)
        g.DrawString(Texto, System.Drawing.Color.Black, New RectangleF(0, 0, size.Width, size.Height), DevExpress.XtraPrinting.BorderSide.All)
        Dim s As String = "Página {0} de {1}"
        Dim rec As New System.Drawing.RectangleF(300, 0, 1, 20)
        Dim InfoPagina As PageInfoBrick = g.DrawPageInfo(PageInfo.NumberOfTotal, s, Color.Black, rec, BorderSide.None)
        InfoPagina.Alignment = BrickAlignment.Center
        InfoPagina.AutoWidth = True
        g.Modifier = DevExpress.XtraPrinting.BrickModifier.Detail

        g.BackColor = System.Drawing.Color.FromArgb(26, 26, 154)
        g.BorderColor = System.Drawing.Color.FromArgb(254, 202, 2)
        Dim L As String = "XtraPrinting Library"
        Dim Tb As New TextBrick
        Tb = g.DrawString(L, Color.FromArgb(67, 145, 252), New RectangleF(0, 100, 286, 80), BorderSide.All)
        Tb.Font = New Font("Arial", 20, FontStyle.Bold Or FontStyle.Italic)
        Dim SFCentrado As New BrickStringFormat(StringAlignment.Center, StringAlignment.Center)
        Tb.StringFormat = SFCentrado
        ' The break at 201 starts a new page before the image drawn at 202, and the break at 503
        ' does the same for the text at 503.
        PS.InsertPageBreak(201)
        ' No Try surrounds this, so a missing file raises an exception to the caller.
        Dim logo As Image = Image.FromFile("Z:\Documentos\Copia\200803 Mis Doc\Mis imágenes\Logo Ejemplo.bmp")
        Dim IB As New ImageBrick
        IB = g.DrawImage(logo, New RectangleF(0, 202, logo.Width, logo.Height))
        PS.InsertPageBreak(503)

        L = "3ª página"
        Dim Tb2 As New TextBrick
        Tb = g.DrawString(L, Color.FromArgb(67, 145, 252), New RectangleF(0, 503, 286, 80), BorderSide.All)
        PS.End()
        PS.PreviewFormEx.Show()
    End Sub


    ''' <summary>
    ''' Copies to the clipboard, one per line, the report code, the current section and the number
    ''' of each selected object, e.g. "VENTAS", "3", "2", "5". Copied objects are deselected and the
    ''' section is redrawn. With no section, only the code is copied.
    ''' </summary>
    Private Sub MeEdCopiar_Click(sender As Object, e As EventArgs) Handles MeEdCopiar.Click, BCopiar.Click
        Try
            If Infor Is Nothing Then
                Exit Sub
            End If
            Dim Buffer As String = Infor.Informe
            If _SeccionActual > 0 Then
                Buffer &= vbLf & _SeccionActual
                ' ColObjetos is walked from 1 to Count, so it is indexed from 1 here.
                For I As Integer = 1 To Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count
                    With Infor.ColSecciones("S" & _SeccionActual).ColObjetos(I)
                        If .Seleccionado Then
                            Buffer &= vbLf & .Objeto
                            .Seleccionado = False
                        End If
                    End With
                Next
            End If
            My.Computer.Clipboard.SetText(Buffer)
            DibujarInforme(_SeccionActual, DibujarTodo, False)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


#End Region

End Class
