' Main form of the report designer. On load it reads the configuration and parses command-line
' switches. The buffer, print and select-and-print modes open the database, do their work and end
' the process with End, so the window is never shown for them. Otherwise it connects to the
' database, opens any report named by -I:, measures the screen DPI and restores the saved settings
' and window position, which closing saves again. RellenaPropiedadesSeleccion fills the property
' panel from the objects of the current section in Infor, using _SeccionActual, _haySeleccion and
' _IndiceUltimoObjeto. When a property differs among several selected objects, it is shown as a
' mixed value.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DorraLor
Imports SL
Imports SL.Extensiones
Imports SW
Imports System.Drawing.Printing
Imports System.Security.Cryptography

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The report is closed first, then settings are saved, then the window position is stored
    ''' under "SIDX", the same key that FMain_Load restores from. Any exception is only shown;
    ''' e.Cancel is never set, so the form still closes.
    ''' </summary>
    Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            InformeCerrar()
            GuardarSettings()
            Form.Posicion.Guardar(Me, "SIDX")
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub FMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' F3 acts only while the save button is both visible and enabled, so the
                    ' shortcut is available exactly when the button is.
                    ' RellenaPropiedadesSeleccion hides that button after every refill.
                    If BPropiedadesGuardar.Visible AndAlso BPropiedadesGuardar.Enabled Then GuardarPropiedadesSeleccion()
                Case Keys.ShiftKey
                    ' ShiftPresionado is shared form state that stays True until the next KeyUp.
                    ShiftPresionado = True
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FMain_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Any key release clears the flag, not only the Shift key itself.
        ShiftPresionado = False
    End Sub


    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The status bar labels start empty.
            StatusInforme.Text = ""
            StatusSeccion.Text = ""
            StatusNombreSeccion.Text = ""
            StatusObjeto.Text = ""
            StatusCoordenadasObjeto.Text = ""
            StatusX.Text = ""
            StatusY.Text = ""

            DibujarTodo = True

            'Parámetros de la línea de comandos
            If _db Is Nothing Then 'Si no hay _db, mostramos el interface
                Dim sTipo As String = "" 'Buffer
                Dim sP1 As String = "" 'Producto
                Dim sP2 As String = "" 'Condición

                ' The configuration is read before the switches are handled, because every mode
                ' below passes Gl_Configuracion to IniciarBaseDatos.
                LeerConfiguracion()

                ' Each argument is checked against every switch. A later mode switch overwrites
                ' sTipo, so with "-P -S:X" the mode ends up as "S". The plain switches are
                ' compared after ToUpper, so "-pm" also selects "PM".
                For i = 0 To My.Application.CommandLineArgs.Count - 1 Step 1
                    Dim unP As String = My.Application.CommandLineArgs(i)
                    Select Case unP.ToUpper
                        Case "/B", "-B", "B", "\B" : sTipo = "B"
                        Case "-?" : sTipo = "?"
                        Case "-P" : sTipo = "P"
                        Case "-PM" : sTipo = "PM"
                    End Select
                    ' -S: and -I: both write sP1, so whichever comes last supplies it. The -S:
                    ' text is the argument to SeleccionaInforme_Imprimir.
                    If InStr(unP, "-S:") > 0 Then
                        sTipo = "S"
                        sP1 = unP.Replace("-S:", "").Trim
                    End If
                    ' Besides setting sP1, -I: records _InformeInicial. That report is only opened
                    ' after the switch handling, so it is never opened when a mode ends the
                    ' process first.
                    If InStr(unP, "-I:") > 0 Then
                        'Inicio informe
                        sP1 = unP.Replace("-I:", "").Trim
                        ' The designer opens it when no print mode ends the program first.
                        _InformeInicial = sP1
                    End If
                    ' After the prefix is removed, one leading and one trailing double quote are
                    ' stripped. For example, -C:"CLIENTE=5" gives sP2 = CLIENTE=5, which is the
                    ' condition passed to NuevoDocumento.
                    If InStr(unP, "-C:") > 0 Then
                        'Condición de impresión
                        sP2 = unP.Replace("-C:", "").Trim
                        If sP2 <> "" Then
                            If sP2.Substring(0, 1) = Chr(34) Then sP2 = sP2.Substring(1)
                            If sP2.Substring(sP2.Length - 1, 1) = Chr(34) Then sP2 = sP2.Substring(0, sP2.Length - 1)
                        End If
                    End If
                Next

                'Buffer:
                Select Case sTipo
                    ' Buffer mode: the database is opened into _db and _recursos, the form is
                    ' hidden, and MostrarBuffer runs. End then terminates the process without
                    ' raising FormClosing, so settings and position are not saved. If the database
                    ' fails to start, execution falls through to the normal designer.
                    Case "B"
                        If Gl_Configuracion <> "" Then
                            If IniciarBaseDatos(_db, Gl_Configuracion, _recursos) Then
                                Me.Visible = False
                                Call MostrarBuffer(_db, True)
                                End
                            End If
                        Else
                            MsgBox("Configuración sin definir")
                        End If

                    ' Print mode needs both a report (sP1) and a condition (sP2). Without either,
                    ' nothing is printed and the designer opens normally. When both are given, the
                    ' process ends whether or not the database started.
                    Case "P"
                        'Informe a imprimir
                        If sP1 <> "" And sP2 <> "" Then
                            Me.Visible = False
                            If IniciarBaseDatos(_db, Gl_Configuracion, _recursos) Then
                                Dim liImpresion As New ControlImpresion(_db)
                                liImpresion.NuevoDocumento(sP1, sP2)
                                Dim liCi As New ControlImpresion.ConfiguracionImpresion
                                ' MostrarEstado False is the only difference from the -PM branch,
                                ' which sets it True.
                                liCi.MostrarEstado = False
                                liImpresion.ImprimeDocumentos(liCi)
                            Else
                                MsgBox("Error iniciando base de datos")
                            End If
                            End
                        End If

                    ' Same as -P, but the print configuration asks for status to be shown.
                    Case "PM"
                        'Informe a imprimir
                        If sP1 <> "" And sP2 <> "" Then
                            Me.Visible = False
                            If IniciarBaseDatos(_db, Gl_Configuracion, _recursos) Then
                                Dim liImpresion As New ControlImpresion(_db)
                                liImpresion.NuevoDocumento(sP1, sP2)
                                Dim liCi As New ControlImpresion.ConfiguracionImpresion
                                liCi.MostrarEstado = True
                                liImpresion.ImprimeDocumentos(liCi)
                            Else
                                MsgBox("Error iniciando base de datos")
                            End If
                            End
                        End If

                    ' Select mode needs no condition; sP2 may be empty. The configuration returned
                    ' by SeleccionaInforme_Imprimir is reused for printing, and an empty Formato
                    ' means nothing is printed. This branch always ends the process.
                    Case "S"
                        Me.Visible = False
                        If IniciarBaseDatos(_db, Gl_Configuracion, _recursos) Then
                            Dim liImpresion As New ControlImpresion(_db)
                            Dim cinf = liImpresion.SeleccionaInforme_Imprimir(sP1)
                            If cinf.Formato <> "" Then
                                cinf.MostrarEstado = True
                                liImpresion.NuevoDocumento(cinf.Formato, sP2)
                                liImpresion.ImprimeDocumentos(cinf)
                            End If
                        Else
                            MsgBox("Error iniciando base de datos")
                        End If
                        End

                    ' The help text is shown, and then loading continues into the normal designer.
                    Case "?"
                        Dim sText As String
                        sText = "StrInformes"
                        sText += vbCrLf + " -B              Inicia el buffer de impresión"
                        sText += vbCrLf + " -P              Imprime el informe y finaliza"
                        sText += vbCrLf + " -PM             Imprime el informe, mostrando el estado y finaliza"
                        sText += vbCrLf + " -S:Tipo         Permite seleccionar el informe a imprimir"
                        sText += vbCrLf + " -I:Informe      Inicia el informe indicado"
                        sText += vbCrLf + " -C:Condicion    Condición de impresión"
                        MsgBox(sText)

                End Select

            Else
                ' A connection was passed in, so the global configuration string is rebuilt from
                ' its full connection string and connection type.
                Gl_Configuracion = FormaCadenaConexion(_db.CnxCadenaCompleta, _db.TipoConexion)
            End If


            ' This point is reached only on the interactive path or when a mode fell through.
            ConectarBaseDeDatos()


            If _InformeInicial <> "" Then
                ' The report named by -I: is loaded into Infor.
                InformeAbrir(Infor, _InformeInicial)
            End If

            ' The DPI of the PP1 drawing surface is stored in DpiX and DpiY. The Graphics object
            ' is disposed right away because it is only used for measuring.
            Dim gr As Graphics = PP1.CreateGraphics() 'Para averigar la densidad de pixels en la pantalla
            DpiX = gr.DpiX
            DpiY = gr.DpiY
            gr.Dispose()

            LeerSettings()

            ' Restores the window position stored under "SIDX" by FMain_FormClosing.
            Form.Posicion.Recuperar(Me, "SIDX")

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Function LeerSettings() As Boolean
        Try
            If My.Settings.Version <> My.Application.Info.Version.ToString Then
                My.Settings.Upgrade()
                My.Settings.Version = My.Application.Info.Version.ToString
            End If
            Return True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Fills the property panel from the selected objects of the current section, or from the last
    ''' object when nothing is selected. Returns False when panel updates are switched off in the
    ''' menu. Returns True after clearing or filling the panel.
    ''' </summary>
    Private Function RellenaPropiedadesSeleccion() As Boolean
        Dim mSeleccionados As Integer
        Try
            If DesactivarInfoControlesMenuItem.Checked Then Return False

            ' The panel is cleared when there is no current section (zero or negative), or when
            ' there is neither a selection nor a positive last-object index. Panel2 is also
            ' disabled so nothing can be edited.
            If _SeccionActual <= 0 OrElse (Not _haySeleccion AndAlso (Not _IndiceUltimoObjeto > 0)) Then
                LTipoObjeto.Text = ""
                TOrden.Text = ""
                TX1.Text = ""
                TX2.Text = ""
                TY1.Text = ""
                TY2.Text = ""
                TIncrementoY.Text = ""
                TYmax.Text = ""
                TLongitud.Text = ""
                TGiro.Text = ""
                ChAjustar.Visible = False
                ChMultilinea.Visible = False
                ChNoIncrementarY.Visible = False
                LAlineacion.Text = ""
                LColor_0.Visible = False
                LColor_1.Visible = False
                TGrosor.Text = ""
                TEstilo.Text = ""
                TCondicion.Text = ""
                TCopia.Text = ""
                ChOmitirCero.Visible = False
                ChDespuesSubseccion.Visible = False
                ChPrimeraLinea.Visible = False
                ChPrimeraTrasSaltoLinea.Visible = False
                ChUltimaLinea.Visible = False
                TValor.Text = ""
                TFormato.Text = ""
                TVariable.Text = ""
                BPropiedadesGuardar.Visible = False
                SplitC.Panel2.Enabled = False
                Return True
            End If

            ' Controls hidden by the clearing branch are shown again before they are filled.
            ChAjustar.Visible = True
            ChMultilinea.Visible = True
            ChNoIncrementarY.Visible = True
            LColor_0.Visible = True
            LColor_1.Visible = True
            ChOmitirCero.Visible = True
            ChDespuesSubseccion.Visible = True
            ChPrimeraLinea.Visible = True
            ChPrimeraTrasSaltoLinea.Visible = True
            ChUltimaLinea.Visible = True
            SplitC.Panel2.Enabled = True


            Dim iconta As Integer
            'Valores por defecto
            Dim sTipo As String = "" : Dim sTipoObj As String = ""
            ' -9999998 marks a numeric property whose values differ among the selected objects,
            ' and "@@VARIOS@@" does the same for text. For check boxes, Indeterminate plays that
            ' role. Every field starts as the marker and each box starts unchecked.
            Dim _Orden As Integer = -9999998
            Dim _X1 As Double = -9999998
            Dim _Y1 As Double = -9999998
            Dim _X2 As Double = -9999998
            Dim _Y2 As Double = -9999998
            Dim _IncY As Double = -9999998
            Dim _Ymax As Double = -9999998
            Dim _Longitud As Double = -9999998
            Dim _Giro As Double = -9999998
            Dim _Ajustar As Boolean = False : ChAjustar.CheckState = CheckState.Unchecked
            Dim _Multilinea As Boolean = False : ChMultilinea.CheckState = CheckState.Unchecked
            Dim _NoIncrementarY As Boolean = False : ChNoIncrementarY.CheckState = CheckState.Unchecked
            Dim _Alineacion As String = "@@VARIOS@@"
            Dim _Color As Integer = -9999998
            Dim _Color_Neg As Integer = -9999998
            Dim _Grosor As Double = -9999998
            Dim _Estilo As String = "@@VARIOS@@"
            Dim _CondIm As String = "@@VARIOS@@"
            Dim _Copia As String = "@@VARIOS@@"
            Dim _OmitirCero As Boolean = False : ChOmitirCero.CheckState = CheckState.Unchecked
            Dim _DespuesSubSeccion As Boolean = False : ChDespuesSubseccion.CheckState = CheckState.Unchecked
            Dim _PrimeraLinea As Boolean = False : ChPrimeraLinea.CheckState = CheckState.Unchecked
            Dim _PrimeraTrasSalto As Boolean = False : ChPrimeraTrasSaltoLinea.CheckState = CheckState.Unchecked
            Dim _UltimaLinea As Boolean = False : ChUltimaLinea.CheckState = CheckState.Unchecked
            Dim _Valor As String = "@@VARIOS@@"
            Dim _Formato As String = "@@VARIOS@@"
            Dim _Variable As String = "@@VARIOS@@"


            'Preparamos los datos de los objetos seleccionados para mostrarlos
            If _haySeleccion Then
                ' Objects are read by 1-based index from the section keyed "S" plus its number.
                ' The first selected object seeds every field, and each later one turns a field
                ' into its marker when it differs. For example, X1 values of 2.5 and 4 give the
                ' marker for TX1, while Y1 values of 1 and 1 keep 1.
                For iconta = 1 To Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count
                    Dim Obj As __Objeto = Infor.ColSecciones("S" & _SeccionActual).ColObjetos(iconta)
                    With Obj
                        If .Seleccionado Then
                            mSeleccionados += 1
                            If mSeleccionados = 1 Then
                                sTipo = .Tipo : sTipoObj = sTipo

                                _Orden = .Orden
                                _X1 = .X1
                                _Y1 = .Y1
                                _X2 = .X2
                                _Y2 = .Y2
                                _IncY = .IncYpantalla
                                _Ymax = .Ymax
                                _Longitud = .Long_cm
                                _Giro = .Giro
                                _Ajustar = .Ajustar
                                _Multilinea = .MultiLinea
                                _NoIncrementarY = .NoIncrementaY
                                _Alineacion = .Alineacion
                                _Color = .ColorObjeto
                                _Color_Neg = .Color_Neg
                                _Grosor = .Grosor
                                _Estilo = .Estilo
                                _CondIm = .Cond_Impr
                                _Copia = .Copia
                                _OmitirCero = .Omitir_Cero
                                _DespuesSubSeccion = .Desp_SubSeccion
                                _PrimeraLinea = .SoloPrimeraLinea
                                _PrimeraTrasSalto = .PrimeraLineaDeLaPagina
                                _UltimaLinea = .SoloUltimaLinea
                                _Valor = .Valor
                                _Formato = .Formato
                                _Variable = .Variable
                            Else
                                If .Tipo <> sTipo Then sTipo = "(Varios)"
                                If _Orden <> .Orden Then _Orden = -9999998
                                If _X1 <> .X1 Then _X1 = -9999998
                                If _Y1 <> .Y1 Then _Y1 = -9999998
                                If _X2 <> .X2 Then _X2 = -9999998
                                If _Y2 <> .Y2 Then _Y2 = -9999998
                                If _IncY <> .IncYpantalla Then _IncY = -9999998
                                If _Ymax <> .Ymax Then _Ymax = -9999998
                                If _Longitud <> .Long_cm Then _Longitud = -9999998
                                If _Giro <> .Giro Then _Giro = -9999998
                                ' The box is compared with the first object's value held in the
                                ' local. Once a box is Indeterminate it stays so for the rest of
                                ' the loop.
                                If ChAjustar.CheckState <> CheckState.Indeterminate Then
                                    If _Ajustar <> .Ajustar Then ChAjustar.CheckState = CheckState.Indeterminate
                                End If
                                If ChMultilinea.CheckState <> CheckState.Indeterminate Then
                                    If _Multilinea <> .MultiLinea Then ChMultilinea.CheckState = CheckState.Indeterminate
                                End If
                                If ChNoIncrementarY.CheckState <> CheckState.Indeterminate Then
                                    If _NoIncrementarY <> .NoIncrementaY Then ChNoIncrementarY.CheckState = CheckState.Indeterminate
                                End If
                                ' Alineacion checks for the marker explicitly before comparing.
                                If _Alineacion <> "@@VARIOS@@" AndAlso _Alineacion <> .Alineacion Then _Alineacion = "@@VARIOS@@"
                                If _Color <> .ColorObjeto Then _Color = -9999998
                                If _Color_Neg <> .Color_Neg Then _Color_Neg = -9999998
                                If _Grosor <> .Grosor Then _Grosor = -9999998
                                If _Estilo <> .Estilo Then _Estilo = "@@VARIOS@@"
                                If _CondIm <> .Cond_Impr Then _CondIm = "@@VARIOS@@"
                                If _Copia <> .Copia Then _Copia = "@@VARIOS@@"
                                If ChOmitirCero.CheckState <> CheckState.Indeterminate Then
                                    If _OmitirCero <> .Omitir_Cero Then ChOmitirCero.CheckState = CheckState.Indeterminate
                                End If
                                If ChDespuesSubseccion.CheckState <> CheckState.Indeterminate Then
                                    If _DespuesSubSeccion <> .Desp_SubSeccion Then ChDespuesSubseccion.CheckState = CheckState.Indeterminate
                                End If
                                If ChPrimeraLinea.CheckState <> CheckState.Indeterminate Then
                                    If _PrimeraLinea <> .SoloPrimeraLinea Then ChPrimeraLinea.CheckState = CheckState.Indeterminate
                                End If
                                If ChPrimeraTrasSaltoLinea.CheckState <> CheckState.Indeterminate Then
                                    If _PrimeraTrasSalto <> .PrimeraLineaDeLaPagina Then ChPrimeraTrasSaltoLinea.CheckState = CheckState.Indeterminate
                                End If
                                If ChUltimaLinea.CheckState <> CheckState.Indeterminate Then
                                    If _UltimaLinea <> .SoloUltimaLinea Then ChUltimaLinea.CheckState = CheckState.Indeterminate
                                End If
                                If _Valor <> .Valor Then _Valor = "@@VARIOS@@"
                                If _Formato <> .Formato Then _Formato = "@@VARIOS@@"
                                If _Variable <> .Variable Then _Variable = "@@VARIOS@@"

                            End If
                        End If
                    End With
                Next
            Else
                ' With no selection, the last object is used only if its index is within the
                ' section's object count. If it is not, all fields keep their markers and the
                ' boxes stay unchecked.
                If _IndiceUltimoObjeto > 0 AndAlso Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count >= _IndiceUltimoObjeto Then
                    Dim Obj As __Objeto = Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto)
                    With Obj
                        sTipo = .Tipo : sTipoObj = sTipo

                        _Orden = .Orden
                        _X1 = .X1
                        _Y1 = .Y1
                        _X2 = .X2
                        _Y2 = .Y2
                        _IncY = .IncYpantalla
                        _Ymax = .Ymax
                        _Longitud = .Long_cm
                        _Giro = .Giro
                        _Ajustar = .Ajustar
                        _Multilinea = .MultiLinea
                        _NoIncrementarY = .NoIncrementaY
                        _Alineacion = .Alineacion
                        _Color = .ColorObjeto
                        _Color_Neg = .Color_Neg
                        _Grosor = .Grosor
                        _Estilo = .Estilo
                        _CondIm = .Cond_Impr
                        _Copia = .Copia
                        _OmitirCero = .Omitir_Cero
                        _DespuesSubSeccion = .Desp_SubSeccion
                        _PrimeraLinea = .SoloPrimeraLinea
                        _PrimeraTrasSalto = .PrimeraLineaDeLaPagina
                        _UltimaLinea = .SoloUltimaLinea
                        _Valor = .Valor
                        _Formato = .Formato
                        _Variable = .Variable
                    End With
                End If
            End If

            ' The one-letter type code becomes a display name. Unknown codes and "(Varios)" are
            ' shown as they are.
            Select Case sTipo
                Case "L" : sTipoObj = "Línea"
                Case "M" : sTipoObj = "Marco"
                Case "B" : sTipoObj = "Cod.barras"
                Case "C" : sTipoObj = "Campo"
                Case "T" : sTipoObj = "Texto"
                Case "F" : sTipoObj = "Fecha"
                Case "S" : sTipoObj = "Sql"
                Case "I" : sTipoObj = "Imagen"
                Case "G" : sTipoObj = "Gráfico"
                Case Else : sTipoObj = sTipo
            End Select
            ' The count prefix appears only for the selection path, for example three selected
            ' texts give "(3) Texto". The last-object path leaves mSeleccionados at 0, so it has
            ' no prefix.
            If mSeleccionados > 0 Then sTipoObj = "(" & mSeleccionados & ") " & sTipoObj
            LTipoObjeto.Text = sTipoObj

            ' Each field is passed its text together with a flag saying whether it holds the
            ' marker. "0.##" keeps up to two decimals, so 1.456 shows as 1.46 and 3 shows as 3.
            MostrarControl(TOrden, _Orden.ToString, _Orden = -9999998)
            MostrarControl(TX1, Format(_X1, "0.##"), _X1 = -9999998)
            MostrarControl(TX2, Format(_X2, "0.##"), _X2 = -9999998)
            MostrarControl(TY1, Format(_Y1, "0.##"), _Y1 = -9999998)
            MostrarControl(TY2, Format(_Y2, "0.##"), _Y2 = -9999998)
            MostrarControl(TIncrementoY, Format(_IncY, "0.##"), _IncY = -9999998)
            MostrarControl(TYmax, Format(_Ymax, "0.##"), _Ymax = -9999998)
            ' A zero Ymax is shown as an empty box.
            If TYmax.Text = "0" Then TYmax.Text = ""
            MostrarControl(TLongitud, Format(_Longitud, "0.##"), _Longitud = -9999998)
            MostrarControl(TGiro, Format(_Giro, "0.##"), _Giro = -9999998)
            ' The check boxes were already set to Indeterminate above where values differed. Only
            ' the first object's value is passed here.
            MostrarControlCheck(ChAjustar, _Ajustar)
            MostrarControlCheck(ChMultilinea, _Multilinea)
            MostrarControlCheck(ChNoIncrementarY, _NoIncrementarY)
            MostrarControl(LAlineacion, _Alineacion, _Alineacion = "@@VARIOS@@")
            ' A mixed colour shows as a transparent swatch. Otherwise DimeColor converts the
            ' stored integer into a Color.
            If _Color = -9999998 Then
                LColor_0.BackColor = Color.Transparent
            Else : LColor_0.BackColor = __Objeto.DimeColor(_Color)
            End If
            LColor.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.ActiveCaptionText)
            If _Color_Neg = -9999998 Then
                LColor_1.BackColor = Color.Transparent
            Else : LColor_1.BackColor = __Objeto.DimeColor(_Color_Neg)
            End If
            LRelleno.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.ActiveCaptionText)
            MostrarControl(TGrosor, Format(_Grosor, "0.##"), _Grosor = -9999998)
            MostrarControl(TEstilo, _Estilo, _Estilo = "@@VARIOS@@")
            MostrarControl(TCondicion, _CondIm, _CondIm = "@@VARIOS@@")
            MostrarControl(TCopia, _Copia, _Copia = "@@VARIOS@@")
            MostrarControlCheck(ChOmitirCero, _OmitirCero)
            MostrarControlCheck(ChDespuesSubseccion, _DespuesSubSeccion)
            MostrarControlCheck(ChPrimeraLinea, _PrimeraLinea)
            MostrarControlCheck(ChPrimeraTrasSaltoLinea, _PrimeraTrasSalto)
            MostrarControlCheck(ChUltimaLinea, _UltimaLinea)
            MostrarControl(TValor, _Valor, _Valor = "@@VARIOS@@")
            MostrarControl(TFormato, _Formato, _Formato = "@@VARIOS@@")
            MostrarControl(TVariable, _Variable, _Variable = "@@VARIOS@@")

            ' The save button is hidden after every refill, and the F3 handler checks this
            ' visibility, so saving stays unavailable until the button is shown again.
            BPropiedadesGuardar.Visible = False

            Return True
        Catch ex As Exception
            ' After an error is shown, the function returns the default value False.
            Util.MostrarError(ex)
        End Try
    End Function

End Class
