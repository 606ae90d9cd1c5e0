' Drives the controls for choosing a box or pallet type and entering the count and tara. Clicking
' the type button runs PreguntarTipo, which opens a selection screen (the touch variant for
' pallets) and writes the chosen code into the button text; ColocaTara then reads that type's tara
' from the box or pallet catalogue. When a name label is supplied, the button's text change also
' looks up the type's name and calls ColocaTara again. Any change to the count or tara recomputes
' the total as count times tara, and clicking a title label opens a prompt to type the count or
' tara directly.
Imports SL.Datos
Imports SW.Util
Imports StrExtensiones

''' <summary>
''' Clase para manejar los controles de seleccion de tipo de caja (o palet) y Nº de cajas
''' </summary>
Public Class __ControlTaras
    Dim _core As __Core

    Dim _BTipo As Control
    Dim _labelNombreTipo As Control 'si no es nothing, se actualizará con el nombre del tipo
    Dim _TNumero As DevExpress.XtraEditors.TextEdit
    Dim _TTara As DevExpress.XtraEditors.TextEdit
    Dim _TTaraTotal As DevExpress.XtraEditors.TextEdit
    Dim _labelTituloNumero As Control 'pulsar sobre el titulo permite introducir el numero de cajas
    Dim _labelTituloTara As Control 'pulsar sobre el titulo permite introducir la tara
    ''' <summary>
    ''' Chooses which catalogue is queried (pallet or box types), and whether a nonzero tara locks
    ''' the tara field.
    ''' </summary>
    Dim _esPalet As Boolean
    ''' <summary>
    ''' Taken from the core once at construction and used only for the total written on value
    ''' changes; the other methods read _core.FormatoPeso each time.
    ''' </summary>
    Dim _fmtPeso As String

    ''' <summary>
    ''' Each handler is attached only when its control is given, and the count/tara handlers only
    ''' when all three edits are given; core_ is used without a check, so it must be set.
    ''' </summary>
    Public Sub New(core_ As __Core, BTipo_ As Control, labelNombreTipo_ As Control, TNumero_ As DevExpress.XtraEditors.TextEdit, TTara_ As DevExpress.XtraEditors.TextEdit, TTaraTotal_ As DevExpress.XtraEditors.TextEdit, esPalet_ As Boolean, Optional labelTituloNumero_ As Control = Nothing, Optional labelTituloTara_ As Control = Nothing)
        _core = core_

        _BTipo = BTipo_
        _TNumero = TNumero_
        _TTara = TTara_
        _TTaraTotal = TTaraTotal_
        _labelTituloTara = labelTituloTara_
        _labelTituloNumero = labelTituloNumero_
        _labelNombreTipo = labelNombreTipo_

        If Not _BTipo Is Nothing Then
            AddHandler _BTipo.Click, AddressOf BTipo_Click
            If Not _labelNombreTipo Is Nothing Then AddHandler _BTipo.TextChanged, AddressOf BTipo_TextChanged
            ' Clears any text the button had, so no type starts selected; if that changes the
            ' text, the name-label handler blanks the label.
            _BTipo.Text = ""
        End If
        If Not _TNumero Is Nothing AndAlso Not _TTara Is Nothing AndAlso Not _TTaraTotal Is Nothing Then
            SW.Form.__Eventos.__KeyPress_CorrigeComa(_TNumero, False)
            SW.Form.__Eventos.__KeyPress_CorrigeComa(_TTara, False)
            AddHandler _TNumero.Enter, AddressOf TextBox_Enter
            AddHandler _TTara.Enter, AddressOf TextBox_Enter
            AddHandler _TNumero.EditValueChanged, AddressOf TNumero_EditValueChanged
            ' Count and tara share one handler, so editing either one recomputes the total.
            AddHandler _TTara.EditValueChanged, AddressOf TNumero_EditValueChanged
        End If
        If Not _labelTituloNumero Is Nothing Then AddHandler _labelTituloNumero.Click, AddressOf LTituloNumeroCajas_Click
        If Not _labelTituloTara Is Nothing Then AddHandler _labelTituloTara.Click, AddressOf LTituloTara_Click

        _esPalet = esPalet_
        _fmtPeso = _core.FormatoPeso
    End Sub

    Private Sub TextBox_Enter(sender As Object, e As EventArgs)
        Try
            Dim tb = TryCast(sender, DevExpress.XtraEditors.TextEdit)
            If tb IsNot Nothing Then
                tb.SelectAll()
            Else
                Dim tbIn = TryCast(sender, TextBox)
                If tbIn IsNot Nothing Then tbIn.SelectAll()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' si solo hay uno, no pregunta, lo asigna a la caja, si hay varios, pregunta cual
    ''' </summary>
    Public Function PreguntarTipo() As Boolean
        Try
            Dim tipo As String
            Dim filtroAnuladas = "{OmitirAnulados}"

            If _esPalet Then
                tipo = _core.Empresa.ProduccionTiposPalet.WinPantallaSeleccionarTactil(Nothing, filtroAnuladas, "", "{CampoCodigo}", "", "")
            Else
                tipo = _core.Empresa.ProduccionTiposCaja.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, filtroAnuladas, "{CampoCodigo}", False, "")
            End If
            tipo = VCad(tipo, vbTab)
            ' Returns True even when nothing was chosen; False only after an exception.
            If tipo <> "" Then
                ' With a name label present, this assignment fires BTipo_TextChanged, which
                ' already calls ColocaTara, so the tara is set twice.
                _BTipo.Text = tipo
                ColocaTara()
            Else
                ' An empty pick clears a pallet type and unlocks tara for manual entry, but leaves
                ' a box type unchanged.
                If _esPalet Then
                    DarMensaje("No hay tipo de palet")
                    _BTipo.Text = ""
                    _TTara.Enabled = True
                End If
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Coloca la tara en función del tipo seleccionado
    ''' </summary>
    Private Function ColocaTara() As Boolean
        Try
            Dim tipo = _BTipo.Text
            Dim tara As Double
            If _esPalet Then
                tara = A_Double_O(_core.Empresa.ProduccionTiposPalet.ValorCampo(tipo, "Tara"))
            Else
                tara = A_Double_O(_core.Empresa.ProduccionTiposCaja.ValorCampo(tipo, "Tara"))
            End If
            _TTara.Text = Format(tara, _core.FormatoPeso)
            ' Nonzero box taras are locked to the catalogue value, while pallets stay editable; a
            ' zero tara (e.g. a type without one) is always unlocked for typing.
            If _TTara.Text.A_Decimal <> 0 Then
                If Not _esPalet Then _TTara.Enabled = False
            Else
                _TTara.Enabled = True
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function


    Private Sub BTipo_Click(sender As Object, e As EventArgs)
        PreguntarTipo()
    End Sub

    Private Sub TNumero_EditValueChanged(sender As Object, e As EventArgs)
        Try
            If _TNumero Is Nothing OrElse _TTara Is Nothing OrElse _TTaraTotal Is Nothing Then Exit Sub
            ' Count is read as an integer, e.g. "3" boxes at tara "1.5" gives 4.5, written in the
            ' weight format.
            Dim NoCajas = _TNumero.Text.A_Integer
            Dim taraCaja = _TTara.Text.A_Double
            Dim taraTotal = NoCajas * taraCaja
            _TTaraTotal.Text = Format(taraTotal, _fmtPeso)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LTituloTara_Click(sender As Object, e As EventArgs)
        Try
            Dim tara = ""
            ' The prompt starts empty rather than with the current tara; writing the tara text
            ' fires its value-change handler, which updates the total.
            If StrInputBox("Tara de palet", tara, True, False, "", False, False, True, False) Then
                _TTara.Text = tara
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BTipo_TextChanged(sender As Object, e As EventArgs)
        Try
            Dim txt = _BTipo.Text.Trim
            ' Blank or "..." counts as no type selected: the name label is cleared and no tara
            ' lookup happens.
            If Not (txt = "" OrElse txt = "...") Then
            Else
                _labelNombreTipo.Text = ""
                Exit Sub
            End If
            If Me._esPalet Then
                _labelNombreTipo.Text = _core.Empresa.ProduccionTiposPalet.DimeNombre(txt)
            Else
                _labelNombreTipo.Text = _core.Empresa.ProduccionTiposCaja.DimeNombre(txt)
            End If

            ColocaTara()
        Catch ex As Exception
            ' A failed lookup leaves the name label blank instead of showing a stale name.
            _labelNombreTipo.Text = ""
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LTituloNumeroCajas_Click(sender As Object, e As EventArgs)
        Try
            If _TNumero Is Nothing OrElse _TTara Is Nothing Then Exit Sub
            Dim ValorInicial = _TNumero.Text
            If StrInputBox("Nº de cajas", ValorInicial, True, False, "", False, False, True, False) Then
                ' CInt rounds a decimal to the nearest integer, with halves going to the even one,
                ' so "3.7" becomes 4 and "2.5" becomes 2; non-numeric input throws and is
                ' swallowed by the empty Catch.
                _TNumero.Text = CInt(ValorInicial).ToString 'por si acaso mete un decimal
                ' Setting the count text already fires the value-change handler; this
                ' recomputation repeats it using the core's current format.
                Dim NoCajas = _TNumero.Text.A_Integer
                Dim taraCaja = _TTara.Text.A_Double
                Dim taraTotal = NoCajas * taraCaja
                If _core IsNot Nothing Then
                    _TTaraTotal.Text = Format(taraTotal, _core.FormatoPeso)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
