' An input dialog whose caller sets the question, the title and the flags before showing it. Load
' then builds the optional keypad and grows the window to fit. Aceptar closes with OK only once
' Validar returns no warning. Respuesta evens out line ends each time it is read.
Namespace SW
''' <summary>
''' Asks the user for one value. Numeric answers must be numbers, date answers dates, and an
''' empty answer is accepted only when SePuedeAceptarEnBlanco. VerBotones shows an on-screen
''' keypad for touch screens.
''' </summary>
Friend Class XF_Inputbox
    Public Property EsNumerico As Boolean
    Public Property EsFecha As Boolean
    Public Property VerBotones As Boolean
    Public Property SePuedeAceptarEnBlanco As Boolean

    Public Property Pregunta As String
        Get
            Return LPregunta.Text
        End Get
        Set(value As String)
            LPregunta.Text = value
        End Set
    End Property

    Public Property Titulo As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    ''' <summary>The answer; its lines end in CR LF, as the caller splits them (Mono's text box gives LF alone).</summary>
    Public Property Respuesta As String
        Get
            ' CR LF is first turned into LF so the second replace does not double the CR:
            ' "a\r\nb\nc" becomes "a\nb\nc" and then "a\r\nb\r\nc".
            Return TRespuesta.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        End Get
        Set(value As String)
            TRespuesta.Text = value
        End Set
    End Property

    Public Property Multilinea As Boolean
        Get
            Return TRespuesta.Multiline
        End Get
        Set(value As Boolean)
            TRespuesta.Multiline = value
            TRespuesta.AcceptsReturn = value
            TRespuesta.ScrollBars = If(value, System.Windows.Forms.ScrollBars.Vertical, System.Windows.Forms.ScrollBars.None)
            If value Then
                TRespuesta.Height = 160
                ' With no accept button, Enter types a line break in the multiline box instead of
                ' pressing Aceptar.
                Me.AcceptButton = Nothing
            End If
        End Set
    End Property

    Private Sub XF_Inputbox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If VerBotones Then
            ' The twelve keys fill a 3 × 4 grid row by row, key i going to column i Mod 3 and row
            ' i \ 3, so "0" (index 10) lands in column 1 of row 3. The key left of it is the
            ' decimal separator for numeric answers and "-" otherwise, and "<" deletes.
            Dim teclas = {"7", "8", "9", "4", "5", "6", "1", "2", "3", If(EsNumerico, SL.Sistema.SeparadorDecimal, "-"), "0", "<"}
            For i As Integer = 0 To teclas.Length - 1
                Dim b As New System.Windows.Forms.Button With {.Text = teclas(i), .Dock = System.Windows.Forms.DockStyle.Fill, .Font = New Font(Me.Font.FontFamily, 16)}
                AddHandler b.Click, AddressOf Tecla_Click
                PanelTeclado.Controls.Add(b, i Mod 3, i \ 3)
            Next
            For i As Integer = 0 To 2
                PanelTeclado.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3F))
            Next
            For i As Integer = 0 To 3
                PanelTeclado.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0F))
            Next
            PanelTeclado.Visible = True
            ' The window grows by 260 for the keypad and then by the box's height beyond 20, so a
            ' multiline box of 160 adds another 140.
            Me.Height += 260
        End If
        Me.Height += TRespuesta.Height - 20
        TRespuesta.SelectAll()
        TRespuesta.Focus()
    End Sub

    Private Sub Tecla_Click(sender As Object, e As EventArgs)
        Dim t = CType(sender, System.Windows.Forms.Button).Text
        If t = "<" Then
            ' "<" drops the last character; on an empty box it does nothing.
            If TRespuesta.Text.Length > 0 Then TRespuesta.Text = TRespuesta.Text.Substring(0, TRespuesta.Text.Length - 1)
        Else
            TRespuesta.Text &= t
        End If
        ' The caret goes to the end so the next key, pressed or typed, appends.
        TRespuesta.SelectionStart = TRespuesta.Text.Length
        TRespuesta.Focus()
    End Sub

    ''' <summary>Why the answer cannot be accepted, or "" when it can.</summary>
    Friend Function Validar() As String
        Dim r = TRespuesta.Text
        ' Empty or only spaces counts as blank; when a blank answer is allowed it passes at once,
        ' skipping the number and date checks.
        If r.Trim = "" Then Return If(SePuedeAceptarEnBlanco, "", "Debe indicar una respuesta")
        ' A numeric answer fails only when IsNumeric rejects it, A_Double gives 0 and the text is
        ' not "0" itself, so any text A_Double turns into a nonzero value passes as well.
        If EsNumerico AndAlso Not IsNumeric(r) AndAlso StrExtensiones.A_Double(r) = 0 AndAlso r.Trim <> "0" Then Return "La respuesta debe ser un número"
        If EsFecha AndAlso Not IsDate(r) Then Return "La respuesta debe ser una fecha válida"
        Return ""
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        Dim aviso = Validar()
        ' DialogResult is left unset, so the dialog stays open and shows why.
        If aviso <> "" Then
            LAviso.Text = aviso
            TRespuesta.Focus()
            Return
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
End Namespace
