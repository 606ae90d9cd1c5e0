' Shared helpers for DevExpress editors: they read field metadata from a control's Tag, validate
' typed text against it, add date entry to ButtonEdit, and fill and position SearchLookUpEdit and
' ComboBoxEdit controls. DimeValoresTag turns a Tag made of key=value lines into type, length and
' nullability settings, and Delegado_Control_Validating uses them to accept or cancel a control's
' Validating event. For lookups, Rellenar binds a DataTable and works out which columns to show
' and return, and Situar then selects a value in that table without regard to case. ComboRellenar
' loads strings or enum names, and ComboBoxEdit.Situar positions the combo on one of them. Every
' member is Shared and keeps no state apart from the event handlers it attaches; exceptions are
' either reported through MostrarError or swallowed, so most failures leave the control unchanged
' rather than propagating.
Option Explicit On
Option Strict On


Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports StrExtensiones

Partial Public Class ClXtraEditors

    ''' <summary>
    ''' Dime valores de un tag asociado a un Control
    ''' </summary>
    Public Shared Function DimeValoresTag(ByVal Tag As Object,
                                    Optional ByRef Indice As Integer = 0,
                                    Optional ByRef Campo As String = "",
                                    Optional ByRef Editor As TiposEditor = TiposEditor.SinDefinir,
                                    Optional ByRef Valor As String = "",
                                    Optional ByRef TipoDato As TiposDatos = TiposDatos.Texto,
                                    Optional ByRef Longitud As Integer = 0,
                                    Optional ByRef AdmiteNulos As Boolean = True,
                                    Optional ByRef SqlSelectId As String = "",
                                    Optional ByRef SqlSelectName As String = ""
                                ) As Boolean
        ' Returns False when Tag is Nothing or empty, or when an exception has been reported.
        ' Otherwise it returns True, even if no key was recognised. ByRef arguments whose key is
        ' absent keep whatever the caller passed in. If a key appears twice, the later line wins.
        ' Unknown keys are ignored.
        Try

            If Tag Is Nothing Then Exit Function
            Dim strTag As String = Tag.ToString

            If strTag = "" Then Exit Function

            ' These two are reset only once the Tag is known to hold text, so a Tag without
            ' SqlSelect keys yields empty strings rather than the caller's old values.
            SqlSelectId = ""
            SqlSelectName = ""

            ' CRLF is folded to LF first, so both Windows and bare-LF line endings split into the
            ' same lines.
            strTag = strTag.Replace(vbCrLf, vbLf)
            Dim vv() As String = strTag.Split(CChar(vbLf))
            For Each v1 In vv
                ' Each line is passed to VCad with "=", and the result is matched against the
                ' known key names. After that call, v1 itself is read as the key's value.
                Dim aCampo = SL.Datos.VCad(v1, "=")
                Select Case aCampo
                    Case "Index", "Indice"
                        Indice = v1.A_Integer
                    Case "Column", "Campo"
                        Campo = v1
                    Case "Editor"
                        Editor = TipoEditor(v1)
                    Case "Value", "Valor"
                        Valor = v1
                    Case "DataType", "TipoDato", "Tipo"
                        ' Type names other than the five listed, including an empty value, fall
                        ' back to Texto.
                        Select Case v1
                            Case "Numerico" : TipoDato = TiposDatos.Numerico
                            Case "Bool" : TipoDato = TiposDatos.Bool
                            Case "Fecha" : TipoDato = TiposDatos.Fecha
                            Case "Hora" : TipoDato = TiposDatos.Hora
                            Case "Memo" : TipoDato = TiposDatos.Memo
                            Case Else : TipoDato = TiposDatos.Texto
                        End Select
                    Case "Length", "Longitud"
                        Longitud = v1.A_Integer
                    Case "Nullable", "Admite nulos"
                        AdmiteNulos = v1.A_Boolean
                    Case "SqlSelectId" : SqlSelectId = v1
                    Case "SqlSelectName" : SqlSelectName = v1
                End Select
            Next
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Validating handler driven by the Tag metadata. Check controls and StrSearchLookupEdit are
    ''' skipped outright. A control without usable Tag text is never cancelled.
    ''' </summary>
    Private Shared Sub Delegado_Control_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Try
            Dim ctrl As Control = CType(sender, Control)


            If TypeOf ctrl Is DevExpress.XtraEditors.CheckEdit Then Exit Sub
            If TypeOf ctrl Is CheckBox Then Exit Sub
            If TypeOf ctrl Is DevExpress.XtraEditors.CheckButton Then Exit Sub
            If TypeOf ctrl Is StrSearchLookupEdit Then Exit Sub


            Dim Indice As Integer = 0
            Dim Editor As TiposEditor = TiposEditor.SinDefinir
            Dim Valor As String = ""
            Dim TipoDato As TiposDatos
            Dim Longitud As Integer = 0
            ' Because this local starts at False and is passed ByRef, the Optional default of True
            ' never applies. A Tag with no Nullable or "Admite nulos" line therefore rejects empty
            ' text.
            Dim AdmiteNulos As Boolean
            Dim Campo As String = ""

            Dim Col As String = ""
            Dim ColNombre As String = ""

            If Not DimeValoresTag(ctrl.Tag, Indice, Campo, Editor, Valor, TipoDato, Longitud, AdmiteNulos, Col, ColNombre) Then Return
            ' Only Numerico, Fecha and Texto are checked when there is text. Bool, Hora and Memo
            ' text always passes.
            If ctrl.Text <> "" Then
                Select Case TipoDato
                    Case TiposDatos.Numerico
                        ' Non-numeric text is rewritten through A_Double rather than rejected, so
                        ' focus can always leave a numeric field.
                        If Not IsNumeric(ctrl.Text) Then
                            ctrl.Text = ctrl.Text.A_Double.ToString
                        End If
                    Case TiposDatos.Fecha
                        If Not IsDate(ctrl.Text) Then
                            e.Cancel = True
                        End If
                    Case TiposDatos.Texto
                        ' Example: with Longitud=5, "abcdef" (6 characters) cancels and "abcde"
                        ' passes. Longitud 0 or less means no limit.
                        If Longitud > 0 Then
                            If ctrl.Text.Length > Longitud Then
                                e.Cancel = True
                            End If
                        End If
                End Select
            Else
                If Not AdmiteNulos Then
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Partial Public Class ButtonEdit

        ''' <summary>
        ''' Each call adds the handlers again, so calling it twice on the same control makes every
        ''' click and validation run twice.
        ''' </summary>
        Public Shared Function CargarFuncionesFecha(ByVal Control As DevExpress.XtraEditors.ButtonEdit) As Boolean
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(Control)
            AddHandler Control.ButtonClick, AddressOf ButtonFecha_ButtonClick
            AddHandler Control.Validating, AddressOf ButtonFecha_Validating
        End Function

        ''' <summary>
        ''' Empty text is accepted and any other non-date text cancels. An exception here is
        ''' swallowed, which lets validation pass.
        ''' </summary>
        Private Shared Sub ButtonFecha_Validating(sender As Object, e As CancelEventArgs)
            Try
                Dim Text As String = CType(sender, DevExpress.XtraEditors.ButtonEdit).Text
                If Text <> "" Then
                    If Not IsDate(Text) Then
                        e.Cancel = True
                    End If
                End If
            Catch ex As Exception
            End Try
        End Sub

        Private Shared Sub ButtonFecha_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
            Try
                Dim Valor As String = CType(sender, DevExpress.XtraEditors.ButtonEdit).Text

                ' Text that does not parse as a date is cleared before it is handed to the
                ' calendar, so the calendar never starts from an invalid value.
                If Not IsDate(Valor) Then Valor = ""

                ' The control's text is replaced only when the calendar call returns True and
                ' Valor then parses as a date. Otherwise the text stays as it was.
                If SW.Util.MostrarCalendario(Valor) Then
                    If IsDate(Valor) Then
                        CType(sender, DevExpress.XtraEditors.ButtonEdit).Text = Valor
                    End If
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

    End Class

    Public Class SearchLookupEdit


        ''' <summary>
        ''' Returns True when the value was set, when it was cleared, or when no row matched. It
        ''' returns False only when an unexpected exception has been reported.
        ''' </summary>
        Public Shared Function Situar(ByVal SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit, ByVal Valor As String) As Boolean
            Try

                If Valor Is Nothing Then
                    Try
                        SearchLookup.EditValue = Nothing
                    Catch ex As Exception
                    End Try
                    Return True
                End If


                ' An all-blank value clears the selection like Nothing does, because after
                ' trimming it is "".
                Valor = Valor.Trim

                If Valor <> "" Then
                    Try

                        ' Tries an exact match first. A non-empty Text afterwards is taken to mean
                        ' the editor found the value.
                        SearchLookup.EditValue = Valor
                    Catch ex As Exception
                    End Try

                    If SearchLookup.Text <> "" Then Return True

                    Try
                        With SearchLookup.Properties
                            Dim dt = TryCast(.DataSource, DataTable)

                            If dt IsNot Nothing Then
                                ' Falls back to a case-insensitive scan of the ValueMember column
                                ' and sets the row's own string. Example: Valor "abc" with a row
                                ' value "ABC" sets EditValue to "ABC". If the source is not a
                                ' DataTable, no scan happens.
                                For Each row As DataRow In dt.Rows
                                    Dim xv = row.Item(.ValueMember).ToString
                                    If xv.ToUpper = Valor.ToUpper Then
                                        SearchLookup.EditValue = xv
                                        Return True
                                    End If
                                Next
                            End If
                        End With
                    Catch ex As Exception
                    End Try
                Else
                    Try
                        SearchLookup.EditValue = Nothing
                    Catch ex As Exception
                    End Try
                    Return True
                End If
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
            Return False
        End Function

        Public Shared Function ValorSeleccionado(ByVal SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit) As String
            If SearchLookup.EditValue Is Nothing Then Return ""
            Return SearchLookup.EditValue.ToString
        End Function

        Public Shared Function FilaSeleccionada(ByVal SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit) As DataRowView
            ' CType throws if the selected row object is not a DataRowView. Nothing is returned
            ' when no row is selected.
            Dim row As Object = SearchLookup.GetSelectedDataRow()
            If row IsNot Nothing Then Return CType(row, DataRowView)
            Return Nothing
        End Function

        ''' <summary>
        ''' Only the data source is dropped. DisplayMember, ValueMember, edit style and EditValue
        ''' stay as they were.
        ''' </summary>
        Public Shared Function Vaciar(ByVal SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit) As Boolean
            Dim p = SearchLookup.Properties
            p.DataSource = Nothing
            Return True
        End Function

        Public Shared Function Rellenar(ByVal SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit, ByVal db As SW.__DB, ByVal iSql As String,
                            Optional ByVal ValorDefecto As String = "",
                            Optional ByVal NoEditable As Boolean = False,
                            Optional ByRef campoIdCodigo As String = "",
                            Optional ByRef campoNombre As String = "",
                            Optional ByRef respDT As DataTable = Nothing
        ) As Boolean

            ' An empty iSql returns True without touching the control, and respDT is left as the
            ' caller passed it. Otherwise the loaded table is returned through respDT, and the
            ' resolved column names come back through the ByRef arguments.
            If iSql <> "" Then
                respDT = db.DataTable(iSql, Nothing, "Table", False)
                Return Rellenar(SearchLookup, respDT, ValorDefecto, NoEditable, campoIdCodigo, campoNombre)
            End If

            Return True
        End Function

        Public Shared Function Rellenar(ByVal SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit, ByVal dt As DataTable,
                            Optional ByVal valorDefecto As String = "",
                            Optional ByVal noEditable As Boolean = False,
                            Optional ByRef campoIdCodigo As String = "",
                            Optional ByRef campoNombre As String = ""
        ) As Boolean

            ' A Nothing table returns False before the control is changed. Any other table is
            ' bound before the columns are resolved.
            If dt Is Nothing Then Return False

            Dim rip = SearchLookup.Properties
            rip.DataSource = dt

            ' Missing column names are inferred from the table's shape. With 1 column, both names
            ' use it. With 2 columns, column 0 is the id and column 1 the name.
            If String.IsNullOrWhiteSpace(campoNombre) Or String.IsNullOrWhiteSpace(campoIdCodigo) Then
                Dim num As Integer = dt.Columns.Count
                If num > 0 Then
                    If num = 1 Then
                        If String.IsNullOrWhiteSpace(campoIdCodigo) Then campoIdCodigo = dt.Columns(0).ColumnName
                        If String.IsNullOrWhiteSpace(campoNombre) Then campoNombre = dt.Columns(0).ColumnName
                    ElseIf num = 2 Then
                        If String.IsNullOrWhiteSpace(campoIdCodigo) Then campoIdCodigo = dt.Columns(0).ColumnName
                        If String.IsNullOrWhiteSpace(campoNombre) Then campoNombre = dt.Columns(1).ColumnName
                    Else
                        ' With 3 or more columns, the id is chosen only when it was not given. If
                        ' __EsNumerico accepts column 2's type, the id is column 2 and the name
                        ' column 1. Otherwise, if it accepts column 0's type, the id is column 0
                        ' and the name column 2. If neither is accepted, or the id was given but
                        ' the name was not, the missing names stay empty.
                        If String.IsNullOrWhiteSpace(campoIdCodigo) Then
                            If SL.Datos.__Tipos.__EsNumerico(dt.Columns(2).DataType) Then
                                campoIdCodigo = dt.Columns(2).ColumnName
                                If String.IsNullOrWhiteSpace(campoNombre) Then campoNombre = dt.Columns(1).ColumnName
                            ElseIf SL.Datos.__Tipos.__EsNumerico(dt.Columns(0).DataType) Then
                                campoIdCodigo = dt.Columns(0).ColumnName
                                If String.IsNullOrWhiteSpace(campoNombre) Then campoNombre = dt.Columns(2).ColumnName
                            End If

                        End If
                    End If
                End If
            End If

            'Comprueba los nombres de los campos que filtran
            Dim EncontradoNombre As Boolean = False
            Dim EncontradoId As Boolean = False

            ' Matches names without regard to case and rewrites them to the table's exact
            ' spelling. Example: "nombre" becomes "Nombre". A name that matches no column leaves
            ' the previous DisplayMember or ValueMember in place.
            For i As Integer = 0 To dt.Columns.Count - 1
                Dim cName = dt.Columns(i).ColumnName
                If cName.ToUpper = campoNombre?.ToUpper Then
                    campoNombre = cName
                    EncontradoNombre = True
                End If
                If cName.ToUpper = campoIdCodigo?.ToUpper Then
                    campoIdCodigo = cName
                    EncontradoId = True
                End If
                If EncontradoId And EncontradoNombre Then Exit For
            Next


            If EncontradoNombre Then rip.DisplayMember = campoNombre
            If EncontradoId Then rip.ValueMember = campoIdCodigo

            ' This can only turn text editing off; noEditable=False never turns it back on.
            If noEditable Then rip.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

            If valorDefecto <> "" Then
                ' The default is assigned directly, not through Situar, so there is no
                ' case-insensitive fallback for it.
                SearchLookup.EditValue = valorDefecto
            End If

            rip = Nothing

            Return True
        End Function


        Public Shared Function CargarFunciones(ByVal SearchLookup As DevExpress.XtraEditors.SearchLookUpEdit) As Boolean
            Try
            Catch ex As Exception
            End Try
        End Function

        Private Shared Sub SearchLookupEdit_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs)
            Try
            Catch ex As Exception
            End Try
        End Sub

        Private Shared Sub SearchLookupEdit_Popup(sender As Object, e As EventArgs)
            Try
            Catch ex As Exception
            End Try
        End Sub

    End Class

    Public Class ComboBoxEdit

        Public Shared Function Situar(ByVal ComboBE As DevExpress.XtraEditors.ComboBoxEdit, ByVal Valor As String) As Boolean
            Try
                ' Nothing returns True and changes nothing. A blank value returns False, also
                ' without changing anything.
                If Valor Is Nothing Then Return True
                Valor = Valor.Trim

                If Valor <> "" Then
                    ' Items are read As String, so a non-string item throws. The error is reported
                    ' and the call returns False.
                    For Each v As String In ComboBE.Properties.Items
                        Dim v1 = v

                        If v1 IsNot Nothing Then v1 = v1.Trim()
                        If UCase(v1) = UCase(Valor) Then
                            ComboBE.SelectedItem = v
                            Return True
                        End If
                        Dim vCOr = v1
                        ' An item that did not match as a whole gets a second comparison on what
                        ' VCad returns for it with an empty separator. In both cases the original
                        ' item v is selected, not the compared string.
                        vCOr = SL.Datos.VCad(vCOr, "")
                        If UCase(vCOr) = UCase(Valor) Then
                            ComboBE.SelectedItem = v
                            Return True
                        End If
                    Next
                    ' With no matching item, the text is set as free text and the call still
                    ' returns False. False therefore means no list item was selected, not that
                    ' nothing was set.
                    ComboBE.Text = Valor
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
            Return False
        End Function

        Public Shared Function Valor(ByVal ComboBE As DevExpress.XtraEditors.ComboBoxEdit) As String
            ' EditValue is read instead of SelectedItem, so free text set by Situar's fallback is
            ' returned as well.
            Return SL.Datos.A_Texto(ComboBE.EditValue)
        End Function


        ''' <summary>
        ''' Only the list is cleared. The current text and EditValue are kept.
        ''' </summary>
        Public Shared Function ComboVaciar(ByVal ComboBE As DevExpress.XtraEditors.ComboBoxEdit) As Boolean
            Dim p = ComboBE.Properties
            p.Items.Clear()
            Return True
        End Function

        Public Shared Function ComboRellenar(ByVal ComboBE As DevExpress.XtraEditors.ComboBoxEdit, ByVal Valores() As String, ByVal Editable As Boolean,
                                Optional ByVal ValorDefecto As String = "",
                                Optional ByVal SoloSiEstaVacio As Boolean = False,
                                Optional ByVal MantenerDatosExistentes As Boolean = False,
                                Optional ByVal ColocarLineaEnBlanco As Boolean = False
        ) As Boolean
            Dim rip = ComboBE.Properties

            ' With SoloSiEstaVacio, a combo that already has items is left exactly as it is,
            ' including its edit style and default value.
            If SoloSiEstaVacio Then If rip.Items.Count > 0 Then Return True

            If Not MantenerDatosExistentes Then
                If rip.Items.Count > 0 Then
                    rip.Items.Clear()
                End If
            End If

            If Not Editable Then rip.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

            Dim ponerBlanco As Boolean

            ' A blank line is added only when the list is empty at this point. When
            ' MantenerDatosExistentes keeps existing items, no blank is added.
            If ColocarLineaEnBlanco And rip.Items.Count = 0 Then
                rip.Items.Add("")
                ponerBlanco = True
            End If

            If Valores IsNot Nothing Then

                Dim cont As Integer = 0

                For Each v In Valores
                    ' Only the first value is checked, so one leading "" is dropped to avoid two
                    ' blanks. Example: {"", "A", "B"} with a blank line gives "", "A", "B". Later
                    ' "" values are still added.
                    If cont = 0 AndAlso ponerBlanco Then
                        If v = "" Then
                            cont += 1
                            Continue For
                        End If
                    End If
                    rip.Items.Add(v)
                    cont += 1
                Next
            End If

            ' Positions the combo through Situar without regard to case. The result of that call
            ' is ignored, and the method still returns True.
            If ValorDefecto <> "" Then
                Situar(ComboBE, ValorDefecto)
            End If

            rip = Nothing

            Return True
        End Function


        Public Shared Function ComboRellenar(ByRef comboBE As DevExpress.XtraEditors.ComboBoxEdit, ByVal GetType_enumeracion As Type, Editable As Boolean, Optional ByVal alfabetico As Boolean = False,
                                Optional ByVal ValorDefecto As String = "",
                                Optional ByVal SoloSiEstaVacio As Boolean = False,
                                Optional ByVal MantenerDatosExistentes As Boolean = False,
                                Optional ByVal colocarLineaEnBlanco As Boolean = False
        ) As Boolean

            Dim rip = comboBE.Properties

            If SoloSiEstaVacio Then If rip.Items.Count > 0 Then Return True

            If Not MantenerDatosExistentes Then
                If rip.Items.Count > 0 Then
                    rip.Items.Clear()
                End If
            End If

            If Not Editable Then
                rip.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            End If

            ' GetValues and GetNames list the members in the same order. Sorting the names with
            ' the values as paired items therefore orders the values by name. Example: Zeta=0,
            ' Alfa=1 gives Alfa, Zeta when alfabetico is set, and Zeta, Alfa otherwise. A non-enum
            ' type throws here, and nothing catches it.
            Dim elementos As Array
            If alfabetico Then
                elementos = System.Enum.GetValues(GetType_enumeracion)
                Dim nombres As String() = System.Enum.GetNames(GetType_enumeracion)
                Array.Sort(nombres, elementos)
            Else
                elementos = [Enum].GetValues(GetType_enumeracion)
            End If
            Dim ponerBlanco As Boolean

            If colocarLineaEnBlanco And rip.Items.Count = 0 Then
                rip.Items.Add("")
                ponerBlanco = True
            End If

            For i = 0 To elementos.Length - 1

                Dim vl As String
                vl = elementos.GetValue(i).ToString

                If i = 0 AndAlso ponerBlanco Then
                    If vl = "" Then
                        Continue For
                    End If
                End If

                ' Items are stored as ToString text, which is the member name for defined values,
                ' so Situar and Valor work with names, not numbers.
                rip.Items.Add(elementos.GetValue(i).ToString)
            Next

            If ValorDefecto <> "" Then Situar(comboBE, ValorDefecto)

            rip = Nothing
            Return True
        End Function

        Public Shared Function CargarFunciones(ByVal Combo As DevExpress.XtraEditors.ComboBoxEdit) As Boolean
            Try
                ' While the list is open, the form stops previewing key presses, so form-level key
                ' handlers don't run before the popup receives them. Calling this twice adds both
                ' handlers twice.
                AddHandler Combo.Popup, AddressOf ComboBoxEdit_Popup
                AddHandler Combo.Closed, AddressOf ComboBoxEdit_Closed
            Catch ex As Exception
            End Try
        End Function

        Private Shared Sub ComboBoxEdit_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs)
            Try
                ' Key preview is switched back on unconditionally, even if the form had it off
                ' before the popup opened. A control with no form throws, and the exception is
                ' swallowed.
                CType(sender, DevExpress.XtraEditors.ComboBoxEdit).FindForm.KeyPreview = True
            Catch ex As Exception
            End Try
        End Sub

        Private Shared Sub ComboBoxEdit_Popup(sender As Object, e As EventArgs)
            Try
                CType(sender, DevExpress.XtraEditors.ComboBoxEdit).FindForm.KeyPreview = False
            Catch ex As Exception
            End Try
        End Sub



    End Class


End Class
