' Runs a voice or keyboard driven weighing screen that picks an article and triggers recording on
' the owning FOpPesaje form. The recognised or typed text lands in TComando, and each change or
' Enter/F3 runs Procesar, which matches it against the VOZ column of the loaded articles and calls
' PulsarArticulo. Load builds the type buttons, creates the voice engine, and, if the user agrees,
' starts it and loads the grammar and article buttons. An optional spoken prefix word must come
' before each article name; the panel is light blue while waiting for it and light green when an
' article word will be accepted. With a part number set, the article lists come from TB_PARTES_PT
' rows of that part instead of all articles.
Imports SW.Util
Imports DevExpress.XtraEditors
Imports DorraLor.__XtraLayout
Imports SL
Imports StrExtensiones.Extensiones
Imports StrVoz
Imports StrVoz.__StrVoz
Imports DorraLor
Imports DevExpress.XtraLayout
Imports SW
Imports System.Speech
Imports System.Speech.Recognition


Namespace StrTrazabilidad
Friend Class XF_PesajePorVoz

    Dim _FPesaje As FOpPesaje
    Dim _Parte As String
    ''' <summary>
    ''' Size scale factors read from configuration in Load; a zero reading is replaced by 1.
    ''' </summary>
    Dim _CoefW As Double
    Dim _CoefH As Double
    Dim _CoefF As Double
    ''' <summary>
    ''' Count of type buttons named BTipo_0 to BTipo_(n-1); CheckTipo_Click relies on it to find
    ''' them all.
    ''' </summary>
    Dim _NTipos As Integer
    ''' <summary>
    ''' Selected article type; empty means no type filter in RellenaArticulos.
    ''' </summary>
    Dim _Tipo As String = ""
    Dim _prefijoPieza As String
    ''' <summary>
    ''' Set when the prefix word is heard and cleared by the next non-prefix command, so only the
    ''' word right after the prefix is treated as an article.
    ''' </summary>
    Dim _prefijoIniciado As Boolean

    Private Sub XF_PesajePorVoz_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' If Load failed before the engine was created, this call throws on Nothing and the
            ' catch ignores it, so closing still proceeds.
            _StrVoz.Detener()
            _StrVoz = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XF_PesajePorVoz_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            WindowState = FormWindowState.Maximized

            _CoefW = A_Double(_ST.Core.ParametroConfiguracion("PT_Coef_W"))
            _CoefH = A_Double(_ST.Core.ParametroConfiguracion("PT_Coef_H"))
            _CoefF = A_Double(_ST.Core.ParametroConfiguracion("PT_Coef_F"))
            ' A zero factor would make the button cells in RellenaTipos zero-sized, so 1 is used
            ' instead.
            If _CoefW = 0 Then _CoefW = 1
            If _CoefH = 0 Then _CoefH = 1
            If _CoefF = 0 Then _CoefF = 1
            _prefijoPieza = _ST.Core.ParametroConfiguracion("VozPrefijo")

            ' Type buttons are built before the voice engine exists; RellenaArticulos must wait
            ' because it reads _StrVoz.Iniciado.
            RellenaTipos()
            _StrVoz = New __StrVoz(TComando)
            _StrVoz.Pausa_ms = _ST.Core.ParametroConfiguracion("VozPausa_ms").A_Integer

            ' If the user answers No, neither the grammar nor the article buttons are loaded here;
            ' LComando_Click or BIniciarVoz does that later.
            If MsgBox("¿Desea iniciar el control por voz?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                _StrVoz.Iniciar(Nothing, False)
                CargarGramatica()
                RellenaArticulos()
                ' Without a prefix every command is an article word, so the panel starts green;
                ' with one it starts blue until the prefix is heard.
                If _prefijoPieza = "" Then
                    CambiarColor(Color.LightGreen)
                Else
                    _StrVoz.Habla("Bienvenido, diga la palabra " + _prefijoPieza + " antes del nombre del artículo")
                    MsgBox("Diga la palabra: " + _prefijoPieza + " ANTES DEL ARTICULO")
                    CambiarColor(Color.LightBlue)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Function CargarGramatica() As Boolean
        Try
            Dim sql As String = "SELECT DISTINCT A.VOZ FROM ARTICULOS A"
            If _Parte <> "" Then
            End If
            sql += " WHERE A.VOZ IS NOT NULL"
            ' The word array gets one extra slot when a prefix exists: with 3 VOZ rows and a
            ' prefix, palabras has indices 0 to 3 and the prefix sits at index 3, so the
            ' recogniser also accepts it.
            Dim nPrefijos As Integer = 0
            If _prefijoPieza <> "" Then nPrefijos += 1
            Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim palabras(dt.Rows.Count - 1 + nPrefijos) As String
                Dim n As Integer = 0
                For Each dr As DataRow In dt.Rows
                    palabras(n) = dr(0).ToString
                    n += 1
                Next
                If nPrefijos = 1 Then palabras(n) = _prefijoPieza
                Dim gramatica As Grammar = _StrVoz.GeneraGramatica("PIEZAS", palabras)
                If _StrVoz.CargarGramatica(gramatica, True) Then
                    DarMensaje("gramatica OK")
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Fires on every text change, including the ones Procesar and PulsarArticulo make themselves,
    ''' so those writes must leave text that Procesar ignores.
    ''' </summary>
    Private Sub TComando_EditValueChanged(sender As Object, e As EventArgs) Handles TComando.EditValueChanged
        Procesar()
    End Sub

    Private Sub TComando_KeyDown(sender As Object, e As KeyEventArgs) Handles TComando.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter, Keys.F3
                    Procesar()
                Case Else
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Function CambiarColor(colorFondo As Color) As Boolean
        Try
            PictVoz.BackColor = colorFondo
            PanelTop.BackColor = colorFondo
            PanelTop.Refresh()
        Catch ex As Exception
        End Try
    End Function

    Private _NArticulos As Integer

    ''' <summary>
    ''' Splits commands into three cases: the prefix word, the stop word DETENER, and an article
    ''' word accepted only when the prefix was just heard or no prefix is configured.
    ''' </summary>
    Private Function Procesar() As Boolean
        Try
            Dim comando As String = TComando.Text.ToUpper()
            If comando = "" Then
                Exit Function
            ElseIf comando = _prefijoPieza.ToUpper() Then
                CambiarColor(Color.LightGreen)
                _prefijoIniciado = True
                ' Clearing the text re-enters Procesar through EditValueChanged, where the empty
                ' string exits at once.
                TComando.Text = ""
                System.Media.SystemSounds.Asterisk.Play()
                Return True
            ElseIf comando = "DETENER" Then
                LComando_Click(Nothing, Nothing)
                Return True
            ElseIf _prefijoIniciado OrElse _prefijoPieza = "" Then
                ' The prefix is consumed by this one command, so the next article needs the prefix
                ' again.
                _prefijoIniciado = False
                If _prefijoPieza <> "" Then CambiarColor(Color.LightBlue)
                If TComando.Text.Length >= 3 Then
                    ' Text already marked OK- by PulsarArticulo is the echo of the previous
                    ' command and must not trigger another recording.
                    If TComando.Text.Substring(0, 3) = "OK-" Then Return True
                End If
                RegistrarLog(TComando.Text)
                If ChRepetir.Checked Then _StrVoz.Habla(TComando.Text)
                If _dtArticulos IsNot Nothing Then
                    ' Every row is checked and the last VOZ match wins. If none matches, _Articulo
                    ' keeps what RellenaArticulos left, which is the only article code when its
                    ' query returned exactly one row.
                    For Each dr As DataRow In _dtArticulos.Rows
                        Dim CodArticulo As String = dr(0).ToString
                        Dim Voz As String = dr(2).ToString
                        If (Voz.ToUpper = TComando.Text.ToUpper) Then
                            _Articulo = CodArticulo
                        End If
                    Next
                End If
                If _Articulo <> "" Then
                    PulsarArticulo(_Articulo)
                    ' Cleared after use so the next command does not repeat this article.
                    _Articulo = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Function RegistrarLog(Comando As String) As Boolean
        Try
            ' Keeps at most six entries: when six are shown, the oldest is removed before the new
            ' one is added.
            If ListLog.Items.Count > 5 Then ListLog.Items.RemoveAt(0)
            ListLog.Items.Add(Comando)
            ListLog.SelectedIndex = ListLog.Items.Count - 1
            Return True
        Catch ex As Exception
        End Try
    End Function

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Cerrar()
    End Sub

    Private Function Cerrar() As Boolean
        Try
            Close()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub LComando_Click(sender As Object, e As EventArgs) Handles LComando.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Toggles the engine; starting again also reloads the grammar and the article buttons
            ' so they match the current part and type.
            If _StrVoz.Iniciado Then
                _StrVoz.Detener()
            Else
                _StrVoz.Iniciar(Nothing, False)
                CargarGramatica()
                RellenaArticulos()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private WithEvents _StrVoz As __StrVoz

    ''' <summary>
    ''' Shows the voice picture while the engine runs and the start button while it is stopped.
    ''' </summary>
    Private Sub _StrVoz_CambioEstado() Handles _StrVoz.CambioEstado
        Try
            PictVoz.Visible = _StrVoz.Iniciado
            BIniciarVoz.Visible = Not _StrVoz.Iniciado
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private _GrArticulos As LayoutGroup

    Private _Articulo As String

    Private _dtArticulos As DataTable

    ''' <summary>
    ''' Rebuilds the article buttons and _dtArticulos, which Procesar searches by its third column
    ''' (VOZ), so that column must stay at index 2 in both query forms.
    ''' </summary>
    Private Function RellenaArticulos() As Boolean
        Try
            _Articulo = ""
            Dim sql As String = "SELECT A.COD_ARTICULO"
            If _Parte <> "" Then
                sql += ",COALESCE(P.ARTICULO,A.NOMBRE) NOMBRE,A.VOZ,P.LINEA"
                sql += " FROM ARTICULOS A"
                sql += " JOIN TB_PARTES_PT P ON"
                ' Pieces operations join on the pieces code and other operations on the boxes code
                ' of the part row.
                If _FPesaje.Operacion = FOpPesaje.TiposOperacion.Piezas Then
                    sql += " P.COD_PIEZAS=A.COD_ARTICULO"
                Else
                    sql += " P.COD_CAJAS=A.COD_ARTICULO"
                End If
                sql += " WHERE P.PARTE=" + _Sesion.Db.SQL.PonComillas(_Parte)
                ' With the full-part box checked, rows of every workstation are listed; otherwise
                ' only rows with no workstation or the current one.
                If _FPesaje.ChParteCompleto.Checked Then
                Else
                    sql += " AND (P.PUESTO IS NULL OR P.PUESTO=" + _Sesion.Db.SQL.PonComillas(_ST.Core.Puesto) + ")"
                End If
            Else
                sql += ",A.NOMBRE,A.VOZ"
                sql += " FROM ARTICULOS A"
                ' An always-true condition, so the later clauses can all start with AND.
                sql += " WHERE 0<1"
            End If
            If _Tipo <> "" Then sql = sql + " AND A.TIPO_ARTICULO=" + _Sesion.Db.SQL.PonComillas(_Tipo)
            If _StrVoz.Iniciado Then
                ' While voice runs, a pending command narrows the list to the article with that
                ' exact VOZ; OK- text or an empty box falls back to all articles that have a VOZ.
                If TComando.Text <> "" AndAlso Not TComando.Text.StartsWith("OK-") Then
                    sql = sql + " AND A.VOZ=" + _Sesion.Db.SQL.PonComillas(TComando.Text)
                Else
                    sql += " AND A.VOZ IS NOT NULL"
                End If
            End If
            If _Parte <> "" Then
                sql += " ORDER BY P.LINEA"
            Else
                sql += " ORDER BY A.COD_ARTICULO"
            End If
            _dtArticulos = _Sesion.Db.DataTable(sql, Nothing, "Art", False)
            Dim columnaTag As Integer = 0
            ' Column index passed to SH_RellenaBotones: 2 when a part is set, otherwise 0.
            If _Parte <> "" Then columnaTag = 2
            If _dtArticulos IsNot Nothing Then
                ' A single result row pre-selects its article code for Procesar.
                If _dtArticulos.Rows.Count = 1 Then _Articulo = _dtArticulos.Rows(0)(0).ToString
            End If
            Return SH_RellenaBotones(LayoutArticulos, _dtArticulos, AddressOf BArticulo_Click, _CoefW, _CoefH, _CoefF, columnaTag, tiposBotones.Normal)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Replaces every item in LayoutTipos with one check button per article type, limited to the
    ''' part's articles when a part is set.
    ''' </summary>
    Public Function RellenaTipos() As Boolean
        Try
            Dim sql As String = "SELECT DISTINCT A.TIPO_ARTICULO,T.Descripcion FROM ARTICULOS A"
            If _Parte <> "" Then sql += " JOIN TB_PARTES_PT P ON " + If(_FPesaje.Operacion = FOpPesaje.TiposOperacion.Piezas, "P.COD_PIEZAS", "P.COD_CAJAS") + "=A.COD_ARTICULO"
            sql += " JOIN TB_ART_TIPOS T ON T.TIPO=A.TIPO_ARTICULO"
            If _Parte <> "" Then sql += " WHERE P.PARTE=" + _Sesion.Db.SQL.PonComillas(_Parte)
            sql += " ORDER BY A.TIPO_ARTICULO"
            Dim dt As DataTable = _Sesion.Db.DataTable(sql)
            If dt IsNot Nothing Then _NTipos = dt.Rows.Count
            ' When no type is found the existing buttons are left untouched.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Exit Function
            End If
            While LayoutTipos.Root.Items.Count > 0
                LayoutTipos.Root.Items.RemoveAt(0)
            End While
            Dim XBoton As Integer = 0
            Dim i As Integer = 0
            LayoutTipos.BeginUpdate()
            ' Each cell is 105 x 50 units scaled by the factors, e.g. 105 x 50 with both factors
            ' at 1 and 210 x 75 with CoefW 2 and CoefH 1.5.
            Dim Sz As New Size(100 * _CoefW * 1.05, 50 * _CoefH)
            Dim GrTipos As LayoutGroup = LayoutTipos.Root.AddGroup("TIPOS")
            GrTipos.TextLocation = DevExpress.Utils.Locations.Top
            GrTipos.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Regular
            GrTipos.CellSize = Sz
            For Each dr As DataRow In dt.Rows
                Dim Tipo As String = dr(0).ToString
                Dim Diseño As New LayoutControlItem
                Diseño.SizeConstraintsType = SizeConstraintsType.Custom
                Diseño.MaxSize = Sz
                Diseño.MinSize = Sz
                Diseño.Name = "LayoutItem_Tipo_" & i
                Diseño.Text = " "
                Dim B As New DevExpress.XtraEditors.CheckButton
                If _CoefF <> 0 Then B.Font = New Font(B.Font.FontFamily, B.Font.Size * _CoefF)
                ' CheckTipo_Click looks buttons up by this exact name, so the naming pattern must
                ' stay in step with it.
                B.Name = "BTipo_" & i.ToString
                B.Text = Tipo & vbCrLf & dr(1).ToString
                B.Tag = Tipo
                AddHandler B.Click, AddressOf CheckTipo_Click
                Diseño.Control = B
                Diseño.ControlAlignment = ContentAlignment.TopLeft
                XBoton += Sz.Width
                GrTipos.AddItem(Diseño)
                i += 1
            Next
            _NTipos = i
            LayoutTipos.EndUpdate()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Public Sub CheckTipo_Click(sender As Object, e As EventArgs)
        Try
            Try
                ' Unchecks every type button by name; a missing name makes Find return an empty
                ' array, the (0) index throws, and the inner catch shows it and skips the rest of
                ' the loop, while the type is still applied.
                For n As Integer = 0 To _NTipos - 1
                    Dim B As CheckButton = CType(Controls.Find("BTipo_" & n.ToString(), True)(0), CheckButton)
                    B.Checked = False
                Next
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            Dim CB As CheckButton = CType(sender, CheckButton)
            _Tipo = CB.Tag.ToString
            Text = _Tipo
            ' Refilling the articles here applies the new type filter at once.
            RellenaArticulos()
            CB = Nothing
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Selects the article on the owning form, asks for a label count when the string option is
    ''' checked, and records that many times. The article panel turns green for the duration and its
    ''' colour is restored in Finally even on error.
    ''' </summary>
    Private Function PulsarArticulo(CodArticulo As String) As Boolean
        Dim ColorArticulos As Color = LayoutArticulos.BackColor
        Try
            LayoutArticulos.BackColor = Color.Green
            Refresh()
            ' Without a part the code is set directly; with a part the matching list row, whose
            ' fifth column holds the article code, is selected instead.
            If _Parte = "" Then
                _FPesaje.CambiarCodArticulo(CodArticulo)
            Else
                _FPesaje.LVArticulos.SelectedItems.Clear()
                For Each Item As ListViewItem In _FPesaje.LVArticulos.Items
                    If Item.SubItems(4).Text = CodArticulo Then
                        Item.Selected = True
                        _FPesaje.LVArticulos.Refresh()
                    End If
                Next
            End If
            Dim NEtiquetas As Integer = 1
            Dim FSen As FSeleccionBotones
            If ChRistra.Checked Then
                ' The dialog offers the numbers from DtNumero; cancelling sets the count to 0, so
                ' nothing is recorded.
                FSen = New FSeleccionBotones("NUMERO DE ETIQUETAS", DtNumero, 1, 1, 5)
                If FSen.ShowDialog = DialogResult.OK Then
                    NEtiquetas = CInt(FSen.z_SeleccionCodigo)
                Else
                    NEtiquetas = 0
                End If
                FSen.Dispose()
            End If
            For n As Integer = 1 To NEtiquetas
                _FPesaje.PulsarGrabar(True)
            Next
            ' Marks the handled command so that the resulting EditValueChanged and any later Enter
            ' do not record it again.
            If TComando.Text <> "" Then TComando.Text = "OK-" & TComando.Text
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            LayoutArticulos.BackColor = ColorArticulos
            Refresh()
        End Try
    End Function

    Private Sub BArticulo_Click(sender As Object, e As EventArgs)
        Try
            Dim Art As String = CType(sender, SimpleButton).Tag.ToString
            PulsarArticulo(Art)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private _DTNumero As DataTable

    ''' <summary>
    ''' Builds the 1 to 15 choice table once and reuses it on later calls.
    ''' </summary>
    Private Function DtNumero() As DataTable
        Try
            If _DTNumero Is Nothing Then
                _DTNumero = New DataTable("Numero")
                _DTNumero.Columns.Add("Numero")
                _DTNumero.Columns.Add("Nombre")
                For I As Integer = 1 To 15
                    _DTNumero.Rows.Add(I.ToString, "")
                Next
            End If
            Return _DTNumero
        Catch ex As Exception
            MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' An empty part means every article may be chosen; a part limits the lists to that part's
    ''' rows.
    ''' </summary>
    Public Sub New(FPesaje As FOpPesaje, Optional Parte As String = "")
        InitializeComponent()
        _FPesaje = FPesaje
        _Parte = Parte
    End Sub

    Private Sub BBorrar_Click(sender As Object, e As EventArgs) Handles BBorrar.Click
        ' Clearing the text runs Procesar through EditValueChanged, which exits on the empty
        ' string.
        TComando.Text = ""
    End Sub

    Private Sub BIniciarVoz_Click(sender As Object, e As EventArgs) Handles BIniciarVoz.Click
        LComando_Click(Nothing, Nothing)
    End Sub
End Class
End Namespace
