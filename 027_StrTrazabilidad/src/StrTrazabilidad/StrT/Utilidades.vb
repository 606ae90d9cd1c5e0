' Collects shared desktop helpers for the traceability screens: building field editors from the
' company data dictionary, scrolling them, email and shell launching, database backup, menu-action
' dispatch and runtime expression evaluation. Generated editors go below the container's lowest
' control, and a vertical scroll bar is added whose Tag keeps the last scroll offset, so the
' scroll and resize handlers can move every other control by the difference. Nested classes group
' Modbus connections that reconnect on every eleventh call, document signatures through the
' provider returned by _ST.Core.Pin, grid presets, saved filters in D_Filtros whose @<...>
' placeholders prompt the user and become SQL literals, barcode and code-equivalence lookups, and
' launchers for menus and other screens. Most methods catch exceptions and pass them to
' MostrarError, so on failure they return their type's default value.
Imports SW.Util
Imports CalriRia
Imports StrExtensiones
Namespace StrTrazabilidad.StrT
''' <summary>
''' Its top-level helpers are Shared, BFecha_Click aside, so callers use them without an instance;
''' the nested classes group related helpers, and two of them keep a Modbus connection per instance.
''' </summary>
Friend Class Utilidades

    ''' <summary>
    ''' With a non-empty Tipo, the master screen is limited by a clause comparing the events type
    ''' field with the quoted value; with an empty Tipo the clause stays empty and every event is
    ''' listed. The modal help box shows first, so the screen opens only after the user closes it.
    ''' </summary>
    Public Shared Function WinPantallaEventos(Optional ByVal Tipo As String = "", Optional ByVal FormPadre As Windows.Forms.Form = Nothing) As Windows.Forms.Form
        Dim Clausula As String = ""
        If Tipo <> "" Then
            ' PonComillas turns Tipo into a quoted SQL value, so the clause has the shape
            ' CampoTipo=<quoted Tipo> and is passed on as the screen's filter.
            Clausula = _ST.Eventos.CampoTipo & "=" & _Sesion.Db.SQL.PonComillas(Tipo)
        End If
        ' Help text only: it lists the event types, triggers and action prefixes (SQL:, MSG:,
        ' LIST:, SHELL:, OPEN:) with {{Campo}} placeholders, and nothing in this method parses
        ' them.
        Dim Mensaje As String = "Tipos"
        Mensaje += vbCrLf & "·Doc_PedV"
        Mensaje += vbCrLf & "·Elem:  PaletDespues, ExpIdAntes, ExpIdDespues"
        Mensaje += vbCrLf & "Desencadenadores:"
        Mensaje += vbCrLf & "·CrearAntes / Despues"
        Mensaje += vbCrLf & "·Actualizar"
        Mensaje += vbCrLf & "Acciones:"
        Mensaje += vbCrLf & "·SQL:Instrucción SQL {{Campo}}"
        Mensaje += vbCrLf & "·MSG:Mensaje {{Campo}}"
        Mensaje += vbCrLf & "·LIST:Instrucción SQL {{Campo}}"
        Mensaje += vbCrLf & "·SHELL:Programa {{Campo}}"
        Mensaje += vbCrLf & "·OPEN:Documento {{Campo}}"

        MsgBox(Mensaje)
        ' Returns whatever form WinPantallaMaestro creates, opened under FormPadre when one is
        ' given.
        Return _ST.Eventos.WinPantallaMaestro(FormPadre, Clausula)

    End Function

    ''' <summary>
    ''' For each name in the comma-separated Campos, in that order, finds the matching field of
    ''' Tabla in the company dictionary and stacks a label and a text box below the container's
    ''' existing controls, then adds the scroll bar. A name with no matching field adds nothing, and
    ''' a repeated name adds a second pair with the same control names.
    ''' </summary>
    Public Shared Function GeneraControles(ByVal Contenedor As Windows.Forms.Control, ByVal Tabla As String, ByVal Campos As String) As Boolean
        Try
            Dim DT As SL.__Diccionario.DiccTabla
            ' An unknown table gives Nothing, so no editors are created, although GeneraScroll
            ' below still runs.
            DT = _Sesion.DiccionarioEmpresa.DimeTabla(Tabla)
            If Not DT Is Nothing Then
                'Scroll

                Dim IniTop As Integer = 0
                ' Placement starts under the lowest existing control, ignoring any scroll bar.
                ' Example: controls ending at 100 and 140 give IniTop 140, and 160 after the
                ' 20-pixel gap below.
                For Each Ctl As Windows.Forms.Control In Contenedor.Controls
                    If TypeOf Ctl Is VScrollBar Then Continue For
                    IniTop = Math.Max(IniTop, Ctl.Top + Ctl.Height)
                Next
                IniTop = IniTop + 20
                ' Names are split on commas and not trimmed, so Campos must list them without
                ' spaces; " Precio" would not match a field called Precio.
                Dim ArrayCampos() As String = Campos.Split(CChar(","))
                For Each Campo As String In ArrayCampos
                    For Each DC As SL.__Diccionario.DiccTabla.DiccCampo In DT.Campos
                        ' The comparison ignores case, so "precio" in Campos matches a dictionary
                        ' field "PRECIO".
                        If DC.Campo.ToUpper <> Campo.ToUpper Then Continue For
                        'Tipo
                        Dim TipoControl As String = DC.TipoEditor
                        If TipoControl = "" Then
                            'Resuelve tipo control
                            Dim Tipo As String = DC.Tipo
                        End If
                        ' A date check comes before numeric and numeric before text, so TipoC gets
                        ' one letter, F, N or T, or stays empty when no check matches; the letter
                        ' is stored in the text box Tag.
                        Dim EsFecha As Boolean = SL.Datos.EsFecha(DC.Tipo)
                        Dim EsTexto As Boolean = SL.Datos.EsTexto(DC.Tipo)
                        Dim EsNumerico As Boolean = SL.Datos.EsNumerico(DC.Tipo)

                        Dim TipoC As String = ""
                        If EsFecha Then
                            TipoC = "F"
                        ElseIf EsNumerico Then
                            TipoC = "N"
                        ElseIf EsTexto Then
                            TipoC = "T"
                        End If
                        ' The label sits at x=12 and IniTop moves past it by its height plus 6
                        ' pixels, so the next field starts below this one.
                        Dim l__Campo As New Windows.Forms.Label
                        l__Campo.Name = "l__" & Campo
                        l__Campo.Text = DC.Descripcion
                        l__Campo.Visible = True
                        l__Campo.Left = 12
                        l__Campo.Top = IniTop
                        l__Campo.AutoSize = True
                        IniTop = IniTop + l__Campo.Height + 6
                        Contenedor.Controls.Add(l__Campo)

                        Dim t__Campo As New Windows.Forms.TextBox
                        t__Campo.Name = "t__" & Campo
                        t__Campo.Text = DC.ValorDefecto
                        ' The box is one pixel higher than its label and starts at least 140
                        ' pixels to the right of it. Example: a label 90 wide gives Left
                        ' 12+140=152; a label 200 wide gives 12+202=214.
                        t__Campo.Top = l__Campo.Top - 1
                        t__Campo.Left = l__Campo.Left + Math.Max(140, l__Campo.Width + 2)
                        t__Campo.Width = 150
                        t__Campo.Visible = True
                        ' A TEXT field gets MaxLength 0, which for a TextBox means no set limit;
                        ' other text fields take their dictionary length only when it is between 7
                        ' and 999, otherwise the TextBox default of 32767 stays. Example: Longitud
                        ' 50 gives 50, Longitud 4 keeps 32767.
                        If DC.Tipo.ToUpper = "TEXT" Then
                            t__Campo.MaxLength = 0
                        Else
                            If EsTexto Then
                                If DC.Longitud > 6 And DC.Longitud < 1000 Then
                                    t__Campo.MaxLength = DC.Longitud
                                End If
                            End If
                        End If
                        ' The Tag keeps the field metadata as tab-separated Key=Value pairs
                        ' (Tabla, Campo, Tipo, Longitud, AdmiteNulos, ValoresPosibles, TipoC).
                        ' Code reading it must split on tabs and then on the first '=', and a tab
                        ' inside any value would split that value in two.
                        t__Campo.Tag = "Tabla=" & Tabla & vbTab & _
                            "Campo=" & Campo & vbTab & _
                            "Tipo=" & DC.Tipo & vbTab & _
                            "Longitud=" & DC.Longitud & vbTab & _
                            "AdmiteNulos=" & DC.AdmiteNulos & vbTab & _
                            "ValoresPosibles=" & DC.ValoresPosibles & vbTab & _
                            "TipoC=" & TipoC

                        Contenedor.Controls.Add(t__Campo)
                        ' Date fields get a "..." button 33 wide, as tall as the text box and 2
                        ' pixels to its right, at Left = box left + 150 + 2.
                        If EsFecha Then
                            Dim BFecha As New Windows.Forms.Button
                            BFecha.Width = 33
                            BFecha.Height = t__Campo.Height
                            BFecha.Left = t__Campo.Left + t__Campo.Width + 2
                            BFecha.Top = t__Campo.Top
                            BFecha.Text = "..."

                        End If

                    Next

                Next
            End If
            ' Each call adds one more scroll bar and one more Resize handler to the container, so
            ' this method is meant to run once per container.
            GeneraScroll(Contenedor)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Creates a hidden scroll bar 40 wide, 15 pixels in from the right, top and bottom, and
    ''' anchors it so it keeps that place on resize. Example: a 400x300 container gives Left 345,
    ''' Top 15, Height 270. ColocarScroll then decides whether it shows and its range.
    ''' </summary>
    Public Shared Function GeneraScroll(ByVal Contenedor As Windows.Forms.Control) As Boolean
        Try
            Const Ancho = 40
            Const EspacioSup = 15
            Dim V As New Windows.Forms.VScrollBar
            V.Width = Ancho
            V.LargeChange = 25
            V.SmallChange = 10
            V.Left = Contenedor.Width - Ancho - EspacioSup
            V.Top = EspacioSup
            V.Height = Contenedor.Height - EspacioSup * 2
            V.Visible = False
            ' A Nothing Tag makes VS_Scroll ignore events until ColocarScroll gives the Tag a
            ' number.
            V.Tag = Nothing
            Contenedor.Controls.Add(V)

            V.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right

            ' Shared handlers: one method serves every container, finding its controls through the
            ' sender.
            AddHandler V.Scroll, AddressOf VS_Scroll
            AddHandler Contenedor.Resize, AddressOf Contenedor_Resize
            ColocarScroll(Contenedor, V)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' The Tag holds the Value at the previous scroll, so each event moves every other control of
    ''' the parent by the difference. Example: Tag 0 and Value 25 move each control up 25 and store
    ''' 25; going back to Value 10 then moves them down 15.
    ''' </summary>
    Private Shared Sub VS_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        Try
            Dim Scroll As Windows.Forms.VScrollBar = CType(sender, Windows.Forms.VScrollBar)
            ' Nothing (not yet set up) or 999999 (set by ColocarScroll while it measures, or when
            ' no scrolling is needed) turns the scroll off.
            If Scroll.Tag Is Nothing Then Exit Sub
            If CInt(Scroll.Tag) = 999999 Then Exit Sub

            Dim top As Integer = Scroll.Value
            Dim Desplazamiento As Integer = CInt(Scroll.Tag) - top
            ' The parent is the container, because GeneraScroll added the scroll bar to it.
            For Each Ctl As Windows.Forms.Control In Scroll.Parent.Controls
                If TypeOf Ctl Is Windows.Forms.VScrollBar Then Continue For
                Ctl.Top += Desplazamiento
            Next
            Scroll.Tag = top
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' On resize, the first scroll bar found is put back to 0 and VS_Scroll is called by hand,
    ''' because setting Value in code does not raise the Scroll event. This moves the controls back
    ''' to their unscrolled places before ColocarScroll measures them again. Errors are dropped
    ''' without any message.
    ''' </summary>
    Private Shared Sub Contenedor_Resize(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim Contenedor As Windows.Forms.Control = CType(sender, Windows.Forms.Control)
            For Each Ctl As Windows.Forms.Control In Contenedor.Controls
                If TypeOf Ctl Is Windows.Forms.VScrollBar Then
                    Dim VS As Windows.Forms.VScrollBar = CType(Ctl, Windows.Forms.VScrollBar)
                    VS.Value = 0

                    ' VS_Scroll does not read its event args, so Nothing is fine here.
                    VS_Scroll(VS, Nothing)
                    ColocarScroll(Contenedor, VS)
                    Exit Sub
                End If
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Measures the lowest control bottom plus a 30-pixel margin and shows the scroll bar only when
    ''' that passes the container height. Example: height 300 and lowest bottom 350 give 380, so
    ''' Maximum is 80. Returns False for a Nothing scroll bar or after a reported error.
    ''' </summary>
    Public Shared Function ColocarScroll(ByVal Contenedor As Windows.Forms.Control, ByVal VScroll As Windows.Forms.VScrollBar) As Boolean
        Try
            If VScroll Is Nothing Then Return False
            ' The sentinel makes VS_Scroll ignore the bar while it is measured and changed; when
            ' no scrolling is needed it stays, so a hidden bar never moves controls.
            VScroll.Tag = 999999
            Dim IniTop As Integer = 0
            For Each Ctl As Windows.Forms.Control In Contenedor.Controls
                If TypeOf Ctl Is Windows.Forms.VScrollBar Then Continue For
                Dim Bajo As Integer = Ctl.Top + Ctl.Height
                If Bajo > IniTop Then IniTop = Bajo
            Next
            ' The controls are measured as they stand, so they must already be unscrolled
            ' (Contenedor_Resize does this) or the range is computed from moved positions.
            IniTop = IniTop + 30
            If IniTop < Contenedor.Height Then
                VScroll.Visible = False
            Else
                'Se necesita scroll
                VScroll.Maximum = IniTop - Contenedor.Height
                VScroll.Value = 0
                ' Tag 0 matches Value 0 and starts offset tracking for VS_Scroll.
                VScroll.Tag = 0
                VScroll.Visible = True
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BFecha_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim Boton As Windows.Forms.Button = CType(sender, Windows.Forms.Button)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens Comando through SW.Sistema.EjecutarArchivo with the "open" verb and a normal window,
    ''' and returns that call's result, or False after an exception.
    ''' </summary>
    Public Shared Function EjecutarComando(ByVal Comando As String) As Boolean
        Try
            EjecutarComando = SW.Sistema.EjecutarArchivo(Comando, "", "", ProcessWindowStyle.Normal, "open", 0)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Looks up the recipient in the configuration parameter named by parametroPara, and sends
    ''' nothing when it is empty. The subject reports the result and the body is the log text.
    ''' Example: Tipo "Import", contOk 5, contKo 0 gives "OK: Import 5"; contKo 2 gives "ERROR:
    ''' Import 2".
    ''' </summary>
    Public Shared Function EnviarEmail(ByVal Tipo As String, ByVal parametroPara As String, ByVal contOk As Integer, ByVal contKo As Integer, ByVal fLog As SW.FListaMensajes, Optional ByVal usarCuentaComun As Boolean = False) As Boolean
        Try
            Dim toEmail As String = _ST.Core.ParametroConfiguracion(parametroPara)
            If toEmail <> "" Then
                Dim todoOk As Boolean
                ' Only contKo exactly zero counts as success; a non-zero count, negative too,
                ' gives an ERROR subject, and a contOk of zero leaves the count out of an OK
                ' subject.
                If contKo = 0 Then todoOk = True
                Dim textoEmail As String
                If todoOk Then
                    textoEmail = "OK: " & Tipo
                    If contOk > 0 Then textoEmail = textoEmail & " " & contOk.ToString
                Else
                    textoEmail = "ERROR: " & Tipo & " " & contKo.ToString
                End If
                ' The log's own text becomes the message body and is sent through the shared Core
                ' email helper, with usarCuentaComun passed on.
                Dim texto As String = fLog.TextoLineas(True)

                _ST.Core.Utilidades.EnviarEmail(toEmail, textoEmail, texto, "", "", "", usarCuentaComun)
            End If

        Catch ex As Exception
            MostrarError(ex, "Enviando email")
        End Try
    End Function
    ''' <summary>
    ''' FormularioStr opens the internal send form. Otherwise the ComandoNuevoEmail setting chooses:
    ''' empty opens the system mail handler with a mailto URI, "StrMail" calls again with
    ''' FormularioStr True, and any other value is run as a command.
    ''' </summary>
    Public Shared Function NuevoEmail(Optional ByVal Destinatario As String = "", Optional ByVal FormularioStr As Boolean = False) As Boolean
        Try
            If FormularioStr Then
                FormEnviarEmail("", "", Destinatario, "", "", "", "", "")
            Else
                Dim Comando As String = _ST.Core.ParametroConfiguracion("ComandoNuevoEmail")
                If Comando = "" Then
                    ' Process.Start needs UseShellExecute to pass a URI such as mailto: to the
                    ' shell's registered handler.
                    Process.Start(New ProcessStartInfo("mailto:" & Destinatario) With {.UseShellExecute = True})
                    Return True
                ElseIf Comando = "StrMail" Then
                    Return NuevoEmail(Destinatario, True)
                End If
                ' Destinatario is joined to the command with no separator, so the configured
                ' command must end with its own space or argument prefix.
                Shell(Comando & Destinatario, AppWinStyle.MinimizedFocus)
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' With no log the message is shown in a box; with one it is added as a new line, so batch
    ''' processes can collect messages instead of stopping at dialogs. FLog is ByRef but never
    ''' reassigned.
    ''' </summary>
    Public Shared Function DarMensaje(ByVal Mensaje As String, ByRef FLog As SW.FListaMensajes) As Boolean
        Try
            If FLog Is Nothing Then
                MsgBox(Mensaje)
            Else
                FLog.NuevaLinea(Mensaje)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Backs up the SQL Server company database to a path on the server entered by the user.
    ''' Returns True only when the BACKUP statement runs; a missing connection, an Access database,
    ''' a cancelled prompt or a failed statement give False. The outer Finally puts the wait cursor
    ''' back on every path.
    ''' </summary>
    Public Shared Function CopiaSeguridad() As Boolean
        Try
            Try
                ' Without a company connection nothing else runs.
                If _ST.Core.dbE Is Nothing Then
                    MsgBox("No está conectado a la empresa")
                    Return False
                End If
                ' There is no Case Else, so any connection type other than Access goes on to the
                ' backup.
                Select Case _Sesion.Db.TipoConexion
                    Case SL.__DB.TiposConexion.Access
                        Dim Texto As String
                        Texto = "Esta usted trabajando en Access. Le aconsejamos que trabaje conectado a un servidor SQL."
                        Texto += vbCrLf & "Esta opción de copia de seguridad está pensada para bases de datos SQL."
                        Texto += vbCrLf & "Para realizar una copia de seguridad de Access, simplemente realice una copia del archivo (extensión .MDB) cuando no esté en uso."
                        MsgBox(Texto)
                        ' Exit Try leaves only the inner Try, so the Finally still resets the
                        ' cursor and the function ends returning False.
                        Exit Try
                    Case SL.__DB.TiposConexion.SQLServer
                End Select
                Dim BaseDeDatos As String = _Sesion.Db.Info.Database
                Dim RutaCopia As String
                ' InputBox returns an empty string when cancelled, so an empty path means cancel.
                ' The path is on the server because SQL Server writes the file itself; the default
                ' is C:\<database>.bak.
                RutaCopia = InputBox("Ruta (dentro del servidor) para la copia", , "C:\" & BaseDeDatos & ".bak")
                If RutaCopia <> "" Then
                    ' Single quotes in the path are doubled for the N'' literal and the database
                    ' name is in brackets. In T-SQL, NOINIT adds this backup set to an existing
                    ' file instead of overwriting it, SKIP skips expiry checks, and STATS = 10
                    ' reports progress every 10 percent.
                    Dim Sql As String = "BACKUP DATABASE [" & BaseDeDatos & "] TO  DISK = N'" & RutaCopia.Replace("'", "''") & "'" & _
                    " WITH NOFORMAT, NOINIT,  NAME = N'" & BaseDeDatos & "-Completa Base de datos Copia de seguridad', SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
                    Cursor.Current = Cursors.WaitCursor
                    ' A failed statement shows no message here; the cursor is reset by the Finally
                    ' and False is returned.
                    If _Sesion.Db.EjecutarSql(Sql, False) Then
                        Cursor.Current = Cursors.Default
                        MsgBox("Copia finalizada" & vbCrLf & RutaCopia)
                        Return True
                    End If
                Else
                    MsgBox("Copia de seguridad cancelada")
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Maps action strings from menu items to screens. Matching is exact and case-sensitive, so
    ''' "_st.core..." must be written in lowercase just as here. An empty or unknown action does
    ''' nothing and returns True; only an exception gives False.
    ''' </summary>
    Private Shared Function EjecutarAccion(ByVal Accion As String) As Boolean
        Try
            If Accion = "" Then Return True
            Select Case Accion
                Case "StrT.Datos.Articulos.PantallaLista"
                    Datos.Articulos.PantallaLista(_ST.FrmMain, False)
                Case "StrT.Utilidades.CodigosBarras.PantallaComprobarDC"
                    WinPantallaCodigosEan()
                Case "_st.core.Sistema.TiposOperacion.PantallaDefinir"
                    _ST.Core.Sistema.TiposOperacion.WinPantallaMaestro(Nothing, "")
                Case "StrT.DatosComunes.TiposIva.PantallaDefinir"
                    _ST.Core.Sistema.TiposIva.WinPantallaMaestro(Nothing, "")
                Case "StrT.DatosComunes.TiposIva.Correspondencia.PantallaDefinir"
                    _ST.Core.Sistema.TiposIva.CorrespondenciaIva.WinPantallaMaestro(Nothing, "")
                Case "StrT.Info.PantallaAcercaDe"
                    Info.PantallaAcercaDe()

            End Select


            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    '''<summary>
    ''' Funcion que compila y evalua una expresion
    '''</summary>
    '''<param name="Expresion">Una cadena que representa la expresion a compilar y evaluar</param>
    '''<returns>Un Object con el resultado de la evaluacion</returns>
    Private Shared Function CompilaEvaluaExpresion(ByVal Expresion As String) As Object
        Try
            If Expresion.Trim = "" Then
                Return Nothing
            End If
            ' Wraps Expresion in Return (...) inside a generated class, compiles it in memory with
            ' only System and Microsoft.VisualBasic referenced, then creates the class and calls
            ' its method by reflection. Example: "2 * 3 + 1" returns 7 boxed as Object. Each call
            ' compiles a new assembly.
            Dim VbProvider As CodeDom.Compiler.CodeDomProvider = New Microsoft.VisualBasic.VBCodeProvider
            Dim Parametros As New System.CodeDom.Compiler.CompilerParameters
            Parametros.ReferencedAssemblies.Add("system.dll")
            Parametros.ReferencedAssemblies.Add("Microsoft.VisualBasic.dll")
            Parametros.GenerateExecutable = False
            ' GenerateInMemory lets the result be used through CompiledAssembly without writing a
            ' file.
            Parametros.GenerateInMemory = True

            Dim CodigoFuente As New System.Text.StringBuilder
            CodigoFuente.Append("Imports System" & vbLf)
            CodigoFuente.Append("Imports Microsoft.VisualBasic" & vbLf)
            CodigoFuente.Append("Namespace dotNetStr" & vbLf)
            CodigoFuente.Append(" Public Class ClaseComodin" & vbLf)
            CodigoFuente.Append(" Public Function MetodoComodin() As object" & vbLf)
            ' Expresion is placed as it stands inside the parentheses, so it must be one VB
            ' expression on a single line that uses only the referenced assemblies.
            CodigoFuente.AppendFormat("Return ({0})" & vbLf, Expresion)
            CodigoFuente.Append("End Function" & vbLf)
            CodigoFuente.Append("End Class" & vbLf)
            CodigoFuente.Append("End Namespace")
            Dim Resultado As CodeDom.Compiler.CompilerResults = VbProvider.CompileAssemblyFromSource(Parametros, CodigoFuente.ToString)

            ' All compiler messages are joined into one exception that the Catch below shows; the
            ' caller then gets Nothing.
            If Resultado.Errors.HasErrors Then
                Dim sbErrors As New System.Text.StringBuilder
                sbErrors.Append("La compilación ha producido los siguientes errores:" & vbLf)
                For Each CompErr As CodeDom.Compiler.CompilerError In Resultado.Errors
                    sbErrors.AppendFormat("{0}" & vbLf, CompErr.ErrorText)
                Next
                Throw New Exception(sbErrors.ToString)
            End If
            ' This name must match the namespace and class in the generated source, or
            ' CreateInstance returns Nothing and the next line throws.
            Dim Objeto As Object = Resultado.CompiledAssembly.CreateInstance("dotNetStr.ClaseComodin")
            Dim TipoObjeto As Type = Objeto.GetType()
            Return (TipoObjeto.GetMethod("MetodoComodin").Invoke(Objeto, Nothing))
        Catch ex As Exception
            MostrarError(ex, "")
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Holds one Modbus TCP master for the configured classifier IP. Unlike __FlejadoModBus, the
    ''' constructor does not call Iniciar, so callers must call it before AsignarVia.
    ''' </summary>
    Public Class __ClasificadorModBus

        Dim _ModBusTCP As StrModbusTcp.ModbusTCP.Master
        Property Iniciado As Boolean

        ''' <summary>
        ''' Connects to port 502, the standard Modbus TCP port, then does one holding-register read
        ''' as a probe. Iniciado turns True only when both succeed; an empty IP returns False and
        ''' leaves the current master in place.
        ''' </summary>
        Public Function Iniciar() As Boolean
            Try
                Iniciado = False
                Dim Ip = _ST.Core.ParametroConfiguracion("IpModbusClasificador")
                If Ip <> "" Then
                    _ModBusTCP = New StrModbusTcp.ModbusTCP.Master
                    _ModBusTCP.connect(Ip, CUShort(502))
                    ' If the probe read throws, the Catch reports it and Iniciado stays False.
                    _ModBusTCP.ReadHoldingRegister(CType(3, UInt16), System.Convert.ToByte("1"), System.Convert.ToUInt16("0"), System.Convert.ToByte("32"))
                    Iniciado = True
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                MostrarError(ex, "ERROR INICIANDO CLASIFICADOR")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Counts AsignarVia calls since the last reconnect.
        ''' </summary>
        Dim _cont As Integer

        Public Function AsignarVia(ByVal via As Integer) As Integer
            Try
                ' Calls 1 to 10 use the current connection; on call 11 the counter passes 10, goes
                ' back to 0 and the connection is rebuilt before that call continues, so
                ' reconnects happen on calls 11, 22, 33 and so on.
                _cont += 1
                If _cont > 10 Then
                    _cont = 0
                    Try
                        ' Disconnect errors, including a Nothing master when Iniciar never
                        ' connected, are dropped so the reconnect still runs.
                        _ModBusTCP.disconnect()
                        _ModBusTCP = Nothing
                    Catch
                    End Try
                    If Iniciar() Then
                        SW.Util.DarMensaje("ModBus OK")
                    Else
                        MsgBox("Error iniciando conexión con el clasificador")
                    End If
                End If

                ' The modal FVias dialog gets the master, the requested via and True, and z_Via is
                ' read after it closes. An exception returns 0.
                Dim F As New StrModbusTcp.FVias(_ModBusTCP, via, True)
                F.ShowDialog()
                Return F.z_Via
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
    End Class

    ''' <summary>
    ''' The constructor calls Iniciar, so the instance tries to connect as soon as it is created.
    ''' The master is exposed read-only and wrapped in a ModBusFlejado that Flejar works through.
    ''' </summary>
    Public Class __FlejadoModBus
        Property Iniciado As Boolean
        Public ReadOnly Property ModBusTCP As StrModbusTcp.ModbusTCP.Master
            Get
                Return _ModBusTCP
            End Get
        End Property


        Dim _ModBusTCP As StrModbusTcp.ModbusTCP.Master
        Dim _ModBusFlejado As StrModbusTcp.ModBusFlejado

        Sub New()
            Iniciar()
        End Sub
        Public Function Iniciar() As Boolean
            Try
                Iniciado = False
                Dim Ip = _ST.Core.ParametroConfiguracion("IpModbusFlejado")
                If Ip <> "" Then
                    _ModBusTCP = New StrModbusTcp.ModbusTCP.Master
                    _ModBusTCP.connect(Ip, CUShort(502))
                    _ModBusTCP.ReadHoldingRegister(CType(3, UInt16), System.Convert.ToByte("1"), System.Convert.ToUInt16("0"), System.Convert.ToByte("32"))
                    ' Rebuilt on each successful Iniciar, so after a reconnect it wraps the new
                    ' master.
                    _ModBusFlejado = New StrModbusTcp.ModBusFlejado(_ModBusTCP)
                    Iniciado = True
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                MostrarError(ex, "ERROR INICIANDO FLEJADO MODBUS")
                Return False
            End Try
        End Function
        Dim _cont As Integer
        ''' <summary>
        ''' Uses the same cadence as AsignarVia, rebuilding the connection on calls 11, 22, 33 and
        ''' so on, then hands valor to the wrapper.
        ''' </summary>
        Public Function Flejar(ByVal valor As Integer) As Integer
            Try
                _cont += 1
                If _cont > 10 Then
                    _cont = 0
                    Try
                        _ModBusTCP.disconnect()
                        _ModBusTCP = Nothing
                    Catch
                    End Try
                    If Iniciar() Then
                    Else
                        MsgBox("Error iniciando conexión con el clasificador")
                    End If
                End If

                ' FlejadoVerOk is read on every call, not kept in a field.
                Dim verOk As Boolean = _ST.Core.ParametroConfiguracion("FlejadoVerOk").A_Boolean
                _ModBusFlejado.Flejar(valor, verOk)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Tracks signatures of PedC and AlbC documents through the provider returned by _ST.Core.Pin.
    ''' When it returns Nothing the signature methods treat the document as having nothing to do.
    ''' Enum names go to the provider as text through ToString, so renaming a member changes the
    ''' keys it receives.
    ''' </summary>
    Public Class Firma
        Public Enum Operaciones
            Aprobacion
        End Enum

        Public Enum TiposDoc
            PedC
            AlbC
        End Enum

        ''' <summary>
        ''' With no provider it returns True; otherwise the provider's result for this document.
        ''' </summary>
        Public Shared Function Borrar(ByVal TipoDoc As StrT.Utilidades.Firma.TiposDoc, ByVal Doc As String) As Boolean

            Dim d = _ST.Core.Pin(False)
            If d Is Nothing Then Return True

            Return d.Borrar(TipoDoc.ToString, Doc)

        End Function

        ''' <summary>
        ''' An empty Doc returns False. No provider or no signatures return True. When asked, the
        ''' user can cancel with No (False). Otherwise the action is logged as "BorrarFirma" and the
        ''' signatures are annulled with ". Usuario:&lt;user&gt;" added to the motive; for example
        ''' "Price change" by user U1 becomes "Price change. Usuario:U1".
        ''' </summary>
        Public Shared Function Anular(ByVal operacion As Utilidades.Firma.Operaciones, ByVal tipoDoc As Utilidades.Firma.TiposDoc, ByVal Doc As String, ByVal Preguntar As Boolean, ByVal Motivo As String) As Boolean
            If Doc = "" Then Exit Function

            Dim d = _ST.Core.Pin(False)
            If d Is Nothing Then Return True

            ' TieneFirmas gives False without a provider, but that case has already returned
            ' above.
            If Not TieneFirmas(tipoDoc, Doc) Then Return True

            If Preguntar Then
                If MsgBox("El documento tiene firmas que quedarán invalidadas al actualizar tras grabar los cambios. ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
            End If
            _ST.Log.Registrar(tipoDoc.ToString, Doc, "BorrarFirma", _ST.Usuario, Doc)
            Return d.AnularFirma(operacion.ToString, tipoDoc.ToString, Doc, Motivo & ". Usuario:" & _ST.Usuario)

        End Function

        ''' <summary>
        ''' Returns False when there is no provider, otherwise the provider's answer.
        ''' </summary>
        Public Shared Function TieneFirmas(ByVal tipoDoc As Utilidades.Firma.TiposDoc, ByVal Doc As String) As Boolean
            Dim d = _ST.Core.Pin(False)
            If d Is Nothing Then Exit Function

            Return d.TieneFirmas(tipoDoc.ToString, Doc)
        End Function

        ''' <summary>
        ''' Writes the three signature columns of the document; Campos and Valores must stay in the
        ''' same order. PedC and AlbC both go through the AlbC update; any other type shows "No
        ''' disponible" and returns False.
        ''' </summary>
        Private Shared Function GrabarFirmasPendientes(ByVal tipoDoc As Utilidades.Firma.TiposDoc, ByVal Doc As String, ByVal FirmasValidas As String, ByVal FirmasPtesApr As String, ByVal FirmasPtesFra As String) As Boolean
            Dim Campos() As String = {"FIRMAS_VALIDAS", "FIRMAS_PTES_APR", "FIRMAS_PTES_FRA"}
            Dim Valores() As Object = {FirmasValidas, FirmasPtesApr, FirmasPtesFra}

            Select Case tipoDoc
                Case TiposDoc.PedC, TiposDoc.AlbC
                    Return StrT.Doc.AlbC.Actualizar(Doc, Campos, Valores, True)
                Case Else
                    MsgBox("No disponible")
            End Select
        End Function

        ''' <summary>
        ''' Reads the approval and invoicing profiles still pending on the document, asks the
        ''' provider which profiles have signed, works out which remain, saves all three columns and
        ''' returns the pending approval profiles, with the pending invoicing profiles in
        ''' PerfilesPtesFra. The document is written on every call.
        ''' </summary>
        Public Shared Function FirmasPendientes(ByVal tipoDoc As Utilidades.Firma.TiposDoc, _
                                                ByVal Doc As String, _
                                                Optional ByRef PerfilesQueHanFirmado As String = "", _
                                                Optional ByRef PerfilesPtesFra As String = "") As String
            ' Cleared first, so an exception further down leaves the caller with an empty value.
            PerfilesPtesFra = ""

            Dim ttApr As String = ""
            Dim ttFac As String = ""


            'Traer perfiles de ese documento
            Select Case tipoDoc
                Case TiposDoc.PedC, TiposDoc.AlbC

                    ttApr = StrT.Doc.AlbC.DimeValorCampo(Doc, "FIRMAS_PTES_APR")
                    ttFac = StrT.Doc.AlbC.DimeValorCampo(Doc, "FIRMAS_PTES_FRA")
            End Select
            'Comprobar que han firmado y meter una actualización por aquí para que actualice el doc y grabe los estados correctamente
            'Cruzando con los perfiles calculados anteriormente que han firmado, calculamos los que quedan.
            Dim PerfilesPtes As String = ""
            Dim Perfilesfra As String = ""


            ' Without a provider, or when ComprobarDoc fails, the stored pending lists are kept as
            ' they are.
            Dim d = _ST.Core.Pin(False)
            If Not d Is Nothing Then
                'Cargar todos los pdf y leer sus estados
                If d.ComprobarDoc(tipoDoc.ToString, Doc, False, PerfilesQueHanFirmado) Then
                    ' Both lists are checked against the same signed profiles filled in by
                    ' ComprobarDoc.
                    PerfilesPtes = d.DimePerfilesPendientes(ttApr, PerfilesQueHanFirmado)
                    Perfilesfra = d.DimePerfilesPendientes(ttFac, PerfilesQueHanFirmado)
                Else
                    PerfilesPtes = ttApr
                    Perfilesfra = ttFac
                End If
            Else
                PerfilesPtes = ttApr
                Perfilesfra = ttFac
            End If

            ' Without a provider, the PerfilesQueHanFirmado value passed in (empty by default) is
            ' what gets saved as FIRMAS_VALIDAS.
            GrabarFirmasPendientes(tipoDoc, Doc, PerfilesQueHanFirmado, PerfilesPtes, Perfilesfra)

            PerfilesPtesFra = Perfilesfra
            Return PerfilesPtes
        End Function

        ''' <summary>
        ''' Single-document form: wraps Doc in a one-item array for the batch overload.
        ''' </summary>
        Public Shared Function Firmar(ByVal tipoDoc As Utilidades.Firma.TiposDoc, ByVal operacion As Utilidades.Firma.Operaciones, ByVal Doc As String) As Boolean
            Try
                Return Firmar(tipoDoc, operacion, {Doc})
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Needs a user profile. Each closed document is confirmed through Conformar before
        ''' signing. An unsupported type stops the whole call at once, so nothing is signed. Then
        ''' all documents are signed in one PIN screen, their pending-signature columns are
        ''' recalculated, and the collected messages are shown.
        ''' </summary>
        Public Shared Function Firmar(ByVal tipoDoc As Utilidades.Firma.TiposDoc, ByVal Operacion As Utilidades.Firma.Operaciones, ByVal Documentos() As String) As Boolean
            Try
                If _ST.Core.Identificacion.Perfil = "" Then
                    MsgBox("Perfil de usuario no definido")
                    Exit Function
                End If
                ' Counts every entry, empty strings too, so only an empty array reaches the "No se
                ' han indicado" message.
                Dim cont As Integer
                For Each Doc As String In Documentos
                    Select Case tipoDoc
                        Case TiposDoc.PedC, TiposDoc.AlbC
                            If _ST.Core.Empresa.Docs.AlbC.EstaCerrado(Doc, Date.MinValue, False) Then
                                StrT.Doc.AlbC.Conformar(Doc)
                            End If
                        Case Else
                            MsgBox("No disponible")
                            Exit Function
                    End Select
                    cont += 1

                Next
                If cont > 0 Then
                    ' Note that Pin is called with True here, while the other signature methods
                    ' pass False.
                    Dim d = _ST.Core.Pin(True)
                    If Not d Is Nothing Then
                        Dim F As New SW.FListaMensajes
                        d.PantallaFirmarMediantePin(Operacion.ToString, tipoDoc.ToString, Documentos, _ST.Core.Identificacion.Perfil, "", F)

                        ' Recalculation runs before the message list is shown, so the stored
                        ' columns already match the new signatures when the user reads it; empty
                        ' entries are skipped.
                        For Each Doc As String In Documentos
                            If Doc = "" Then Continue For
                            FirmasPendientes(tipoDoc, Doc)
                        Next

                        F.ShowDialog()
                    End If
                Else
                    MsgBox("No se han indicado los documentos a firmar")
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Presets for DorraLor.XtraGridManager grids, applied through their DevExpress view GridV.
    ''' </summary>
    Public Class Grid
        ''' <summary>
        ''' Makes the view read-only and turns off adding and deleting rows.
        ''' </summary>
        Public Shared Function PrepararSoloLectura(ByVal Grid As DorraLor.XtraGridManager) As Boolean
            Grid.GridV.OptionsBehavior.ReadOnly = True 'Realmente tambien es para TreeListView, pero no tengo mas.
            Grid.GridV.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
            Grid.GridV.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
            Return True
        End Function

        ''' <summary>
        ''' Read-only by default, with the find panel and filter panel always shown, an auto-filter
        ''' row and no group panel.
        ''' </summary>
        Public Shared Function PrepararParaLista(ByVal Grid As DorraLor.XtraGridManager, _
                                            Optional SoloLectura As Boolean = True, _
                                            Optional ByVal MostrarPanelBusqueda As Boolean = True, _
                                            Optional ByVal MostrarFilaFiltrado As Boolean = True, _
                                            Optional ByVal MostrarPanelAgrupacion As Boolean = False) As Boolean
            If SoloLectura Then
                PrepararSoloLectura(Grid)
            End If

            ' False leaves the find-panel settings unchanged instead of turning them off.
            If MostrarPanelBusqueda Then
                Grid.GridV.OptionsFind.AllowFindPanel = True
                Grid.GridV.OptionsFind.AlwaysVisible = True
                Grid.GridV.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
            End If

            Grid.GridV.OptionsView.ShowAutoFilterRow = MostrarFilaFiltrado
            Grid.GridV.OptionsView.ShowGroupPanel = MostrarPanelAgrupacion
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Saved filters live in D_Filtros in the common database, keyed by Id and grouped by table
    ''' name. Combo items start with the Id in their first six characters; DimeId reads it back, and
    ''' DimeFiltro loads the Filtro text and resolves its @&lt;...&gt; placeholders. Combos filled
    ''' with RellenaCombo(ComboBox) get a context menu to add, edit or delete filters, which refills
    ''' the combo afterwards.
    ''' </summary>
    Public Class Filtros
        Public Enum Tablas
            Articulos
            Terceros
        End Enum

        ''' <summary>
        ''' Matching is exact and case-sensitive; an unknown name returns the enum's zero value,
        ''' Articulos.
        ''' </summary>
        Public Shared Function DimeTabla(ByVal sTabla As String) As Tablas
            Try
                Select Case sTabla
                    Case "Articulos"
                        Return Tablas.Articulos
                    Case "Terceros"
                        Return Tablas.Terceros
                End Select
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Needs at least six characters; a shorter or empty text gives 0, and a non-numeric prefix
        ''' throws inside the Try, is reported and also gives 0.
        ''' </summary>
        Private Shared Function DimeId(ByVal FiltroSeleccionado As String) As Integer
            'El Id se saca de los 6 primeros caracteres del filtro seleccionado. Quitando blancos
            Try
                If FiltroSeleccionado = "" Then Exit Try
                If FiltroSeleccionado.Length <= 5 Then Exit Try
                ' Example: "    12-Clientes" gives "    12", trimmed to "12", so Id 12.
                FiltroSeleccionado = FiltroSeleccionado.Substring(0, 6).Trim
                Return CInt(FiltroSeleccionado)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Id 0 (no valid selection) gives an empty filter; otherwise the stored Filtro text is
        ''' loaded and its variables replaced.
        ''' </summary>
        Public Shared Function DimeFiltro(ByVal FiltroSeleccionado As String) As String
            Try
                Dim Filtro As String = ""
                Dim Id As Integer = DimeId(FiltroSeleccionado)
                If Id > 0 Then
                    Filtro = DimeValorCampo(Id, "Filtro")
                    Filtro = ReemplazaVariables(Filtro)
                End If
                Return Filtro
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Replaces each placeholder @&lt;K?Campo:Texto:Formato&gt;, where K is T, F or N and the
        ''' second character is skipped, with a SQL literal. Segments are split on ':', so they
        ''' cannot contain one. If the Campo segment is "SQL", the next segment is the field and the
        ''' value comes from Seleccionar; otherwise StrInputBox asks for it. Example:
        ''' "@&lt;T:Nombre:abc&gt;" gives Campo "Nombre", Texto "abc" and an empty Formato, then a
        ''' quoted text value.
        ''' </summary>
        Public Shared Function ReemplazaVariables(ByVal Filtro As String) As String
            Try
                Dim Ctr As Integer = 0
                While 1 = 1 'Tantos como filtros con @< haya.
                    Ctr += 1
                    ' Stops after 1000 passes, so a value that itself contains "@<" cannot loop
                    ' forever; the filter is returned as it stands then.
                    If Ctr > 1000 Then
                        MsgBox("Error filtro. Más de 1000 iteraciones" & vbCrLf & Filtro)
                        Exit While
                    End If
                    ' InStr is 1-based, so 0 means no placeholder is left and the loop ends.
                    Dim i As Integer = InStr(Filtro, "@<")
                    If i > 0 Then 'Se ha encontrado una variable
                        ' An empty name between @< and > stops the loop with a message, and the
                        ' filter is returned only partly replaced.
                        Dim Variable As String = Extensiones.STR_TextoEntreTexto(Filtro, "@<", ">", 0)

                        If Variable = "" Then
                            MsgBox("Filtro incorrecto" & vbCrLf & Filtro)
                            Exit While
                        End If
                        Dim VariableOriginal As String = Variable
                        'Tipo
                        Dim Tipo As String = Variable.Substring(0, 1).ToUpper
                        Dim Texto As Boolean
                        Dim Numerico As Boolean
                        Dim Fecha As Boolean
                        Select Case Tipo
                            Case "T"
                                Texto = True
                            Case "F"
                                Fecha = True
                            Case "N"
                                Numerico = True
                        End Select
                        ' Drops the type letter and the character after it, so "N:Precio:100:0"
                        ' becomes "Precio:100:0".
                        Variable = Variable.Substring(2)
                        'Campo
                        i = InStr(Variable, ":")
                        Dim Campo As String
                        If i = 0 Then
                            Campo = Variable
                            Variable = ""
                        Else
                            Campo = Variable.Substring(0, i - 1)
                            Variable = Variable.Substring(i)
                        End If
                        'Es SQL?
                        Dim EsSQl As Boolean = False
                        ' Compared without case, so "sql" also marks a SQL-chosen value.
                        If Campo.ToUpper = "SQL" Then
                            EsSQl = True
                            'Campo
                            i = InStr(Variable, ":")
                            If i = 0 Then
                                Campo = Variable
                                Variable = ""
                            Else
                                Campo = Variable.Substring(0, i - 1)
                                Variable = Variable.Substring(i)
                            End If
                        End If
                        'Texto
                        i = InStr(Variable, ":")
                        Dim Texto_ As String
                        If i = 0 Then
                            Texto_ = Variable
                            Variable = ""
                        Else
                            Texto_ = Variable.Substring(0, i - 1)
                            Variable = Variable.Substring(i)
                        End If
                        'Formato
                        i = InStr(Variable, ":")
                        Dim Formato As String
                        If i = 0 Then
                            Formato = Variable
                            Variable = ""
                        Else
                            Formato = Variable.Substring(0, i - 1)
                            Variable = Variable.Substring(i)
                        End If
                        ' Both paths take Campo and Texto_; the SQL path puts Seleccionar's result
                        ' into Texto_.
                        If EsSQl Then
                            Dim _Utilidades As CalriRia.__Core.__Utilidades = _ST.Core.Utilidades
                            Texto_ = _Utilidades.Seleccionar(Nothing, Texto_, Campo, "", "", "", "Filtro", False, Nothing, "")
                        Else
                            StrInputBox(Campo, Texto_, Numerico, Fecha, "Filtro", True, False, Numerico, False)
                        End If


                        ' Text is wrapped in single quotes by SQL_EntreComillas.
                        If Texto Then
                            Texto_ = Texto_.SQL_EntreComillas("'")
                        ElseIf Numerico Then
                            ' A number is formatted with Formato and read back, so Formato "0"
                            ' turns 12.3 into 12; non-numeric input becomes 0.
                            Dim n As Double
                            If IsNumeric(Texto_) Then
                                n = CDbl(Format(CDbl(Texto_), Formato))
                            Else
                                n = CDbl(0)
                            End If
                            Texto_ = _Sesion.Db.SQL.A_Numero(n)
                        ElseIf Fecha Then
                            ' An unreadable date leaves DateTime's default value; Formato "H" asks
                            ' A_Fecha to include the time.
                            Dim f As DateTime
                            If IsDate(Texto_) Then
                                f = CDate(Texto_)
                            End If
                            Dim HoraSQL As Boolean
                            If Formato.ToUpper = "H" Then HoraSQL = True
                            Texto_ = _Sesion.Db.SQL.A_Fecha(f, HoraSQL)
                        End If

                        ' Replaces every copy of this exact placeholder, so one prompt serves a
                        ' variable that appears more than once.
                        Filtro = Filtro.Replace("@<" & VariableOriginal & ">", Texto_)
                    Else
                        Exit While
                    End If
                End While
                Return Filtro
            Catch ex As Exception
                MostrarError(ex, "")
                Return Filtro
            End Try
        End Function

        ''' <summary>
        ''' Returns "A" for Articulos, "T" for Terceros and an empty string for anything else.
        ''' </summary>
        Public Shared Function DimeAlias(ByVal Tabla As Tablas) As String
            Try
                Select Case Tabla
                    Case Tablas.Articulos
                        Return "A"
                    Case Tablas.Terceros
                        Return "T"
                    Case Else
                        Return ""
                End Select
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        Public Shared Function DimeNombre(ByVal Id As Integer) As String
            Return DimeValorCampo(Id, "Nombre")
        End Function

        ''' <summary>
        ''' Campo is inserted into the SELECT as it stands, so it can be a column list or an
        ''' expression; an empty Campo returns an empty string without a query.
        ''' </summary>
        Public Shared Function DimeValorCampo(ByVal Id As Integer, ByVal Campo As String) As String
            Try
                If Campo = "" Then Return ""
                Dim Sql As String = "SELECT " & Campo & " FROM D_Filtros WHERE Id=" & Id.ToString
                Return _ST.Core.dbComunes.DimeValorCampo(Sql)
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Same query with several columns, returned as the row's values; an empty Campos or an
        ''' error gives Nothing.
        ''' </summary>
        Public Shared Function DimeValorCampos(ByVal Id As Integer, ByVal Campos As String) As Object()
            Try
                If Campos = "" Then Return Nothing
                Dim Sql As String = "SELECT " & Campos & " FROM D_Filtros WHERE Id=" & Id.ToString
                Return _ST.Core.dbComunes.DimeValorCampos(Sql)
            Catch ex As Exception
                MostrarError(ex, "")
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' The ToolStrip overload only fills the combo and adds no context menu.
        ''' </summary>
        Public Shared Function RellenaCombo(ByRef Combo As Windows.Forms.ToolStripComboBox, ByVal Tabla As Tablas, Optional ByVal PonerLineaEnBLanco As Boolean = False) As Boolean
            Try
                Dim Sql As String = SqlCombo(Tabla)
                Return _ST.Core.dbComunes.Combo_Rellenar(Sql, Combo, 6, PonerLineaEnBLanco)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Adds the filter context menu first, then fills the combo from D_Filtros for the given
        ''' table.
        ''' </summary>
        Public Shared Function RellenaCombo(ByRef Combo As Windows.Forms.ComboBox, ByVal Tabla As Tablas, Optional ByVal PonerLineaEnBLanco As Boolean = False) As Boolean
            Try
                'Menu contextual 
                ColocarMenuContextual(Combo, Tabla)
                'Rellenar
                Dim Sql As String = SqlCombo(Tabla)
                Return _ST.Core.dbComunes.Combo_Rellenar(Sql, Combo, 10, PonerLineaEnBLanco)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


        'Menu contextual
        Private Shared Function ColocarMenuContextual(ByRef Combo As Windows.Forms.ComboBox, ByVal Tabla As Tablas) As Boolean
            Try
                'Crear el menú contextual
                Dim mnuCliente As New Windows.Forms.ContextMenu
                ' The menu Tag holds the combo and each item Tag holds the table; the click
                ' handlers read both back through mnu.Parent.Tag. Each call makes a new menu, so
                ' refilling replaces the old one.
                mnuCliente.Tag = Combo
                Dim mnu_Nuevo As New Windows.Forms.MenuItem("Nuevo filtro", New System.EventHandler(AddressOf NuevoFiltro_Click))
                mnu_Nuevo.Tag = Tabla
                mnuCliente.MenuItems.Add(mnu_Nuevo)

                Dim mnu_Editar As New Windows.Forms.MenuItem("Editar filtro", New System.EventHandler(AddressOf EditarFiltro_Click))
                mnu_Editar.Tag = Tabla
                mnuCliente.MenuItems.Add(mnu_Editar)

                Dim mnu_Borrar As New Windows.Forms.MenuItem("Borrar filtro", New System.EventHandler(AddressOf BorrarFiltro_Click))
                mnu_Borrar.Tag = Tabla
                mnuCliente.MenuItems.Add(mnu_Borrar)

                'Asignar el ContextMenu al combo
                Combo.ContextMenu = mnuCliente
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' If the sender is not a MenuItem tagged with a table, the table defaults to Articulos and
        ''' the combo stays Nothing. After the editor closes, the combo is refilled with a blank
        ''' first line.
        ''' </summary>
        Private Shared Sub NuevoFiltro_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Dim Combo As Windows.Forms.ComboBox = Nothing
                Dim Tabla As Tablas = Tablas.Articulos
                If TypeOf sender Is Windows.Forms.MenuItem Then
                    Dim mnu As Windows.Forms.MenuItem = CType(sender, Windows.Forms.MenuItem)
                    If Not mnu.Tag Is Nothing Then
                        If TypeOf (mnu.Tag) Is Tablas Then
                            Tabla = CType(mnu.Tag, Tablas)
                            Combo = CType(mnu.Parent.Tag, Windows.Forms.ComboBox)
                        End If
                    End If
                End If
                PantallaDefinir(Tabla)
                RellenaCombo(Combo, Tabla, True)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Takes the Id from the selected combo text; Id 0 opens nothing. The combo is refilled
        ''' with a blank first line after editing.
        ''' </summary>
        Private Shared Sub EditarFiltro_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Dim Combo As Windows.Forms.ComboBox = Nothing
                Dim Tabla As Tablas = Tablas.Articulos
                If TypeOf sender Is Windows.Forms.MenuItem Then
                    Dim mnu As Windows.Forms.MenuItem = CType(sender, Windows.Forms.MenuItem)
                    If Not mnu.Tag Is Nothing Then
                        If TypeOf (mnu.Tag) Is Tablas Then
                            Tabla = CType(mnu.Tag, Tablas)
                            Combo = CType(mnu.Parent.Tag, Windows.Forms.ComboBox)
                            Dim Id As Integer = DimeId(Combo.Text)
                            If Id > 0 Then
                                PantallaDefinir(Tabla, Id)
                                RellenaCombo(Combo, Tabla, True)
                            End If
                        End If
                    End If
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Only an administrator can delete. With Preguntar, the prompt shows "Id-Name" and No
        ''' returns False. Returns True only when the DELETE runs.
        ''' </summary>
        Private Shared Function BorrarFiltro(ByVal Id As Integer, Optional ByVal Preguntar As Boolean = True) As Boolean
            Try
                If _ST.Core.Sistema.EsAdministrador(False, "") Then
                    If Preguntar Then
                        If MsgBox("¿Está seguro de que desea borrar el filtro " & vbCrLf & Id.ToString & "-" & DimeNombre(Id) & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Function
                    End If
                    ' Deletes only the filter row with this Id.
                    Dim Sql As String = "DELETE FROM D_Filtros WHERE ID=" & Id.ToString
                    If _ST.Core.dbComunes.EjecutarSql(Sql, False) Then Return True
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' The combo is refilled only after a successful delete.
        ''' </summary>
        Private Shared Sub BorrarFiltro_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Dim Combo As Windows.Forms.ComboBox = Nothing
                Dim Tabla As Tablas = Tablas.Articulos
                If TypeOf sender Is Windows.Forms.MenuItem Then
                    Dim mnu As Windows.Forms.MenuItem = CType(sender, Windows.Forms.MenuItem)
                    If Not mnu.Tag Is Nothing Then
                        If TypeOf (mnu.Tag) Is Tablas Then
                            Tabla = CType(mnu.Tag, Tablas)
                            Combo = CType(mnu.Parent.Tag, Windows.Forms.ComboBox)
                            Dim Id As Integer = DimeId(Combo.Text)
                            If Id > 0 Then
                                If BorrarFiltro(Id) Then RellenaCombo(Combo, Tabla, True)
                            End If
                        End If
                    End If
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Lists the filters whose Tabla column equals the enum name, for example 'Articulos',
        ''' sorted by Orden.
        ''' </summary>
        Private Shared Function SqlCombo(ByVal Tabla As Tablas) As String
            'Formato Sql de campos para el combo: <Id> (6 caracteres)-<Nombre>
            Try

                Dim Sql As String = "SELECT Id,Nombre FROM D_Filtros"
                Sql += " WHERE Tabla=" & _ST.Core.dbComunes.SQL.PonComillas(Tabla.ToString)
                Sql += " ORDER BY Orden"
                Return Sql
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Fixed list whose texts match DimeTabla and Tablas.ToString, so a selected item maps back
        ''' to the enum.
        ''' </summary>
        Public Shared Function RellenaComboTablas(ByRef Combo As Windows.Forms.ToolStripComboBox, Optional ByVal PonerLineaEnBLanco As Boolean = False) As Boolean
            Try
                Combo.Items.Clear()
                If PonerLineaEnBLanco Then Combo.Items.Add("")
                Combo.Items.Add("Articulos")
                Combo.Items.Add("Terceros")
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        Public Shared Function RellenaComboTablas(ByVal Combo As Windows.Forms.ComboBox, Optional ByVal PonerLineaEnBLanco As Boolean = False) As Boolean
            Try
                Combo.Items.Clear()
                If PonerLineaEnBLanco Then Combo.Items.Add("")
                Combo.Items.Add("Articulos")
                Combo.Items.Add("Terceros")
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' Only administrators get the FUtilidadesFiltros dialog. NuevoFiltro_Click passes no Id,
        ''' so 0 is used, and EditarFiltro_Click passes the selected Id. Returns True after the
        ''' dialog closes and False for other users.
        ''' </summary>
        Public Shared Function PantallaDefinir(ByVal TablaPorDefecto As Tablas, Optional ByVal Id As Integer = 0) As Boolean
            Try
                If _ST.Core.Sistema.EsAdministrador(False, "") Then
                    Dim F As New FUtilidadesFiltros
                    F.z_TablaPorDefecto = TablaPorDefecto
                    F.z_Id = Id
                    F.ShowDialog()
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

    End Class

    Public Class MensajesInternos
        ''' <summary>
        ''' Opens the message form modally with z_Id set to 0.
        ''' </summary>
        Public Shared Function NuevoMensaje() As Boolean
            Try
                Dim F As New FMensaje
                F.z_Id = 0
                F.ShowDialog()

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

    End Class

    Public Class CodigosBarras
        'Devuelve el Valor del índice concreto dentro de un código Ean128
        Public Shared Function DimeValorEan128(ByVal Codigo As String, ByVal IA_ConParentesis As String) As String
            Try
                Dim ia As String = IA_ConParentesis
                ' Finds the first copy of the application identifier, parentheses included, and
                ' copies the characters after it until the next "(" or the end, then trims.
                ' Example: "(01)12345(10)L7" with "(10)" gives "L7", and with "(01)" gives
                ' "12345". A missing identifier gives an empty string.
                Dim inicio As Integer = InStr(Codigo, ia)
                If inicio > 0 Then
                    inicio = inicio + Len(ia)
                    Dim Valor As String = ""
                    For i As Integer = inicio To Len(Codigo)
                        Dim Car As String
                        Car = Mid(Codigo, i, 1)
                        ' A value that itself contains "(" is cut at that point.
                        If Car = "(" Then Exit For
                        Valor += Car
                    Next
                    Valor = Valor.Trim
                    Return Valor
                End If
                Return ""

            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function
    End Class

    Public Class Bizerba

        ''' <summary>
        ''' Resolves an external code to an article code: the mapped code in the equivalence table
        ''' if any, else the code itself if the article exists, else with a leading "0" when it has
        ''' four characters, else the configured generic article. Example: "1234" unmapped but
        ''' "01234" existing gives "01234". An error returns the input code.
        ''' </summary>
        Public Shared Function DimeCodArticulo(ByVal CodBizerba As String) As String
            Try
                Dim Sql As String = "SELECT COD_ARTICULO FROM TB_BIZERBA_EQUIV WHERE COD_BIZERBA=" & CodBizerba.SQL_EntreComillas("'")
                Dim Codigos() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If Codigos Is Nothing Then
                    'No hay equivalencia
                    'El código de Bizerba debe ser el Excel directamente
                    If _ST.Core.Empresa.Articulos.Existe(CodBizerba, False) Then Return CodBizerba
                    'Si sólo tiene 4 caracteres le añadimos el primer cero
                    If CodBizerba.Length = 4 Then
                        If _ST.Core.Empresa.Articulos.Existe("0" & CodBizerba, False) Then Return "0" & CodBizerba
                    End If
                    'No lo ha encontrado el de Bizerba en Excel. Saldrá el generico
                    Return _ST.Core.ParametroConfiguracion("BizerbaArtGenerico")
                End If
                ' Only the first value returned by the query is used.
                Return Codigos(0).ToString

            Catch ex As Exception
                MostrarError(ex, "")
                Return CodBizerba
            End Try
        End Function

        ''' <summary>
        ''' Opens the import form modally and passes PulsarPlay to it through z_PulsarPlay.
        ''' </summary>
        Public Shared Function MostrarPantallaImportarRegistros(Optional ByVal PulsarPlay As Boolean = False) As Boolean
            Try
                Dim F As New FBizerbaImportarRegistros
                F.z_PulsarPlay = PulsarPlay
                F.ShowDialog()

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

    End Class

    Public Class StrMenus
        ''' <summary>
        ''' Opens the menu designer screen; returns False only after an error.
        ''' </summary>
        Public Shared Function Mostrar() As Boolean
            Try

                StrMenuDesign.ClStrMenuDesign.MostrarPantalla()
                Return True

            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Fills Menu from the configured menu whose Nombre equals NombreMenu and wires every item
        ''' to MI_Click. Without configured menus, or with no matching name, the strip is left as it
        ''' was and True is returned.
        ''' </summary>
        Public Shared Function CargarMenus(ByRef Menu As Windows.Forms.MenuStrip, ByVal NombreMenu As String) As Boolean
            Try
                If Not _Sesion.StrConf.StrMenus Is Nothing Then
                    For Each Me_ As StrMenuDesign.ClStrMenu In _Sesion.StrConf.StrMenus.Menus.Values
                        If Me_.Nombre = NombreMenu Then
                            _Sesion.StrConf.StrMenus.Menus.Item(NombreMenu).RellenaMenu(Menu, "", "")
                            Me_.RellenaMenu(Menu, "", "")
                            Me_.ColocaEventosMenu(AddressOf MI_Click, Menu, Nothing)
                        End If
                    Next
                End If


                Return True
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Items without a Tag are ignored; otherwise DimeAccion turns the Tag into an action
        ''' string that EjecutarAccion carries out.
        ''' </summary>
        Private Shared Sub MI_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Dim MI As Windows.Forms.ToolStripItem = CType(sender, Windows.Forms.ToolStripItem)
                If Not MI.Tag Is Nothing Then
                    Dim DefinicionOperacion As String = MI.Tag.ToString
                    Dim Accion As String = StrMenuDesign.ClStrMenu.DimeAccion(DefinicionOperacion, "", "", "", "")
                    EjecutarAccion(Accion)
                End If

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub
    End Class

    Public Class DalteTix
        ''' <summary>
        ''' Launches BelleTor.exe from the application folder and returns True unless an exception
        ''' occurs, whatever EjecutarArchivo reports.
        ''' </summary>
        Public Shared Function Mostrar(Optional ByRef Padre As Windows.Forms.Form = Nothing) As Boolean
            Try
                SW.Sistema.EjecutarArchivo(My.Application.Info.DirectoryPath & "\BelleTor.exe", "", "", ProcessWindowStyle.Normal, "open", 0)
                Return True

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
    End Class

    Public Class Snap
        ''' <summary>
        ''' Creates the snapshot form on the session database with the given type and path. With a
        ''' parent it opens as an MDI child and Modal is ignored; without one, Modal chooses between
        ''' ShowDialog and Show.
        ''' </summary>
        Public Shared Function Mostrar(ByVal Tipo As String, Optional ByVal Ruta As String = "", Optional ByRef Padre As Windows.Forms.Form = Nothing, Optional ByVal Modal As Boolean = False) As Boolean
            Try
                Dim F As New DorraLor.XF_Snap(_Sesion.Db)
                F.z_Tipo = Tipo
                F.z_RutaSnap = Ruta
                If Padre Is Nothing Then
                    If Modal Then
                        F.ShowDialog()
                    Else
                        F.Show()
                    End If
                Else
                    ' WinForms throws when the form given as MdiParent is not an MDI container, so
                    ' Padre must be one.
                    F.MdiParent = Padre
                    F.Show()
                End If

                Return True

            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

    End Class

End Class
End Namespace
