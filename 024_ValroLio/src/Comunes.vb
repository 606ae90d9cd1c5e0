' Shared helpers for a DevExpress WinForms front end: turning .NET values into SQL literals,
' loosening filter strings, Spanish-labelled message and input dialogs, null-tolerant DataRow
' readers, and filling and positioning ComboBoxEdit controls. The dialog helpers all attach
' DarMensaje_Showing, so every button they show gets Spanish text and a standard icon.
' WinComboRellenar builds ComboItem entries from a DataTable, records the widest display text in
' the control's Tag through ModificaVariableTag, and then calls Situar to select a default. Errors
' in the dialog and combo helpers are passed to MostrarError rather than rethrown.
Imports DorraLor.Extensiones
Imports StrExtensiones
Imports SL
Imports SW
Imports StrConfig

Module Comunes
    Public Const cNuevo = "{Nuevo}"
    Public Const cOmitirAnulados = "{OmitirAnulados}"

    ''' <summary>
    ''' Grows the array by exactly one slot and stores item at the new last index, so each call
    ''' copies the whole array; a three-element array becomes four with item at index 3. arr must
    ''' already exist, because reading Length on Nothing throws.
    ''' </summary>
    Public Sub Add(Of T)(ByRef arr As T(), ByVal item As T)
        Array.Resize(arr, arr.Length + 1)
        arr(arr.Length - 1) = item
    End Sub

    ''' <summary>
    ''' A_SQL: Aumenta a_SQL para trabajar con enteros, decimales, fechas y cadenas en general
    ''' </summary>
    ''' <param name="DB_"></param>
    ''' <param name="obj"></param>
    <Runtime.CompilerServices.Extension>
    Public Function A_SQL(DB_ As SW.__DB, obj As Object) As String
        ' Dispatch is on the runtime type name, so a boxed value reaches its typed branch even
        ' though obj is declared as Object.
        If obj Is Nothing Then Return "NULL"

        Select Case obj.GetType.Name
            Case "String"
                Return SQL_EntreComillas(obj.ToString, "'")
            Case "Int32"
                Dim iValor_ As Integer = obj
                ' Integer.MaxValue is treated as "no value" and written as NULL, so that number
                ' can never be stored through this helper; 42 goes to A_Numero instead.
                If iValor_ = Integer.MaxValue Then Return "NULL"
                Return DB_.SQL.A_Numero(iValor_)
            Case "Decimal"
                Dim Valor_ As Decimal = obj
                If Valor_ = Decimal.MaxValue Then Return "NULL"
                Return DB_.SQL.A_Numero(Valor_)
            Case "Date"
                Dim Valor_ As Date = obj
                ' Both the MaxValue and MinValue dates count as empty; an unset Date variable
                ' equals Date.MinValue and therefore produces NULL.
                If Valor_ = Date.MaxValue Or Valor_ = Date.MinValue Then Return "NULL"
                Return DB_.SQL.A_Fecha(Valor_, False)
            ' Same empty-date rule as above, but A_Fecha receives True as its second argument
            ' instead of False.
            Case "DateTime"
                Dim Valor_ As Date = obj
                If Valor_ = Date.MaxValue Or Valor_ = Date.MinValue Then Return "NULL"
                Return DB_.SQL.A_Fecha(Valor_, True)
            ' Booleans have no NULL sentinel; every value is forwarded to A_Numero.
            Case "Boolean"
                Dim Valor_ As Boolean = obj
                Return DB_.SQL.A_Numero(Valor_)
            ' Any other type, for example Long or Double, is quoted as text from its ToString
            ' result.
            Case Else
                Return SQL_EntreComillas(obj.ToString, "'")
        End Select

    End Function

    ''' <summary>
    ''' Rewrites a filter expression by plain text substitution, so "(A = 1 OR B IS NULL)" becomes
    ''' "A = 1 AND B = ''".
    ''' </summary>
    Public Function FiltroEditar(ByVal Filtro As String) As String

        FiltroEditar = Filtro
        ' Every parenthesis is removed, including any inside quoted values in the filter.
        FiltroEditar = FiltroEditar.Replace("(", "")
        FiltroEditar = FiltroEditar.Replace(")", "")
        ' Only the all-upper and all-lower spellings are replaced; " Or " or " Is Null" in mixed
        ' case pass through unchanged.
        FiltroEditar = FiltroEditar.Replace(" OR ", " AND ")
        FiltroEditar = FiltroEditar.Replace(" or ", " AND ")
        FiltroEditar = FiltroEditar.Replace(" IS NULL", " = ''")
        FiltroEditar = FiltroEditar.Replace(" is null", " = ''")

    End Function

    ''' <summary>
    ''' Showing handler shared by DarMensaje, PedirCadena and PedirFecha; it relabels the dialog's
    ''' buttons according to their DialogResult.
    ''' </summary>
    Friend Sub DarMensaje_Showing(sender As Object, e As DevExpress.XtraEditors.XtraMessageShowingArgs)
        ' Only direct children of the dialog form are scanned, so a button nested inside a panel
        ' would keep its default text.
        For Each ctrl In e.Form.Controls
            If TypeOf ctrl Is DevExpress.XtraEditors.SimpleButton Then
                Dim btn As DevExpress.XtraEditors.SimpleButton = ctrl
                Select Case btn.DialogResult.ToString
                    Case "Yes"
                        btn.Text = "Si"
                        btn.ImageOptions.Image = My.Resources.Ok_16x16
                    Case "OK"
                        btn.Text = "Aceptar"
                        btn.ImageOptions.Image = My.Resources.Ok_16x16
                    Case "No"
                        btn.Text = "No"
                        btn.ImageOptions.Image = My.Resources.Cancel_16x16
                    Case "Cancel"
                        btn.Text = "Cancelar"
                        btn.ImageOptions.Image = My.Resources.Cancel_16x16
                    Case "Abort"
                        btn.Text = "Cancelar"
                        btn.ImageOptions.Image = My.Resources.Cancel_16x16
                    Case "Retry"
                        btn.Text = "Reintentar"
                        btn.ImageOptions.Image = My.Resources.Retry_16x16
                    ' Ignore and None get new text but keep whatever image they already had;
                    ' results not listed below are left untouched.
                    Case "Ignore"
                        btn.Text = "Omitir"
                    Case "None"
                        btn.Text = "Ninguno"
                    Case Else
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows an XtraMessageBox and returns the DialogResult of the button pressed.
    ''' </summary>
    Public Function DarMensaje(Optional Caption_ As String = "", Optional Prompt_ As String = "", Optional Buttons_ As DialogResult() = Nothing, Optional Icon_ As Icon = Nothing) As System.Windows.Forms.DialogResult

        Dim oArgs As New DevExpress.XtraEditors.XtraMessageBoxArgs
        oArgs.Caption = Caption_
        oArgs.Text = Prompt_
        If Icon_ IsNot Nothing Then
            oArgs.Icon = Icon_
        End If
        ' With no buttons given the box shows a single OK button, relabelled "Aceptar" by the
        ' Showing handler.
        If Buttons_ Is Nothing Then
            oArgs.Buttons = {DialogResult.OK}
        Else
            oArgs.Buttons = Buttons_
        End If

        ' The handler must be attached before Show, because Showing fires while the box is being
        ' created.
        AddHandler oArgs.Showing, AddressOf DarMensaje_Showing
        Return DevExpress.XtraEditors.XtraMessageBox.Show(oArgs)

    End Function

    ''' <summary>
    ''' Returns Object rather than String because it passes on whatever XtraInputBox.Show returns;
    ''' callers must convert it themselves.
    ''' </summary>
    Public Function PedirCadena(Optional Caption_ As String = "", Optional Prompt_ As String = "",
                                Optional DefaulValue_ As String = Nothing,
                                Optional Editmask_ As String = Nothing,
                                Optional Owner_ As System.Windows.Forms.IWin32Window = Nothing) As Object

        ' The default is both the initial return value and the response pre-filled in the editor
        ' further down.
        PedirCadena = DefaulValue_

        Try
            Dim Args As New DevExpress.XtraEditors.XtraInputBoxArgs

            If Owner_ IsNot Nothing Then Args.Owner = Owner_
            Args.Caption = Caption_
            Args.Prompt = Prompt_
            Args.DefaultButtonIndex = 0
            AddHandler Args.Showing, AddressOf DarMensaje_Showing

            Dim Editor_ As New DevExpress.XtraEditors.TextEdit
            Editor_.Properties.Mask.EditMask = Editmask_
            Args.Editor = Editor_
            Args.DefaultResponse = PedirCadena

            PedirCadena = DevExpress.XtraEditors.XtraInputBox.Show(Args)

        Catch ex As Exception
            ' On any failure the error is shown with the dialog caption and Nothing is returned,
            ' not the default value.
            MostrarError(ex, Caption_)
            PedirCadena = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as PedirCadena but with a DateEdit; the default mask "g" and the calendar
    ''' options are copied straight onto the editor.
    ''' </summary>
    Public Function PedirFecha(Optional Caption_ As String = "", Optional Prompt_ As String = "",
                               Optional DefaulValue_ As Date = Nothing, Optional Editmask_ As String = "g",
                               Optional DropDownCalendarEditDate_ As Boolean = True,
                               Optional DropDownCalendarEditTime_ As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default,
                               Optional DropDownCalendarView_ As DevExpress.XtraEditors.Repository.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Default,
                               Optional Owner_ As System.Windows.Forms.IWin32Window = Nothing) As Object
        ' An omitted DefaulValue_ is Date.MinValue, so the function never starts out returning
        ' Nothing for a missing default.
        PedirFecha = DefaulValue_

        Try
            Dim Args As New DevExpress.XtraEditors.XtraInputBoxArgs

            If Owner_ IsNot Nothing Then Args.Owner = Owner_
            Args.Caption = Caption_
            Args.Prompt = Prompt_
            Args.DefaultButtonIndex = 0
            AddHandler Args.Showing, AddressOf DarMensaje_Showing

            Dim Editor_ As New DevExpress.XtraEditors.DateEdit
            Editor_.Properties.Mask.EditMask = Editmask_
            Editor_.Properties.CalendarView = DropDownCalendarView_
            Editor_.Properties.CalendarDateEditing = DropDownCalendarEditDate_
            Editor_.Properties.CalendarTimeEditing = DropDownCalendarEditTime_
            ' Comparing with Nothing checks against Date.MinValue, so the editor is pre-filled
            ' only when a real date was supplied.
            If Not DefaulValue_ = Nothing Then Editor_.EditValue = CDate(DefaulValue_)
            Args.Editor = Editor_
            Args.DefaultResponse = PedirFecha

            PedirFecha = DevExpress.XtraEditors.XtraInputBox.Show(Args)

        Catch ex As Exception
            MostrarError(ex, Caption_)
            PedirFecha = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shows TBF_IntervaloFechas for a date range and writes the chosen dates back through the
    ''' ByRef arguments only when the user confirms with OK.
    ''' </summary>
    Function PedirRangoFechas(ByRef fDesde As Date, ByRef fHasta As Date, Optional Title As String = "", Optional Editmask_ As String = "d", Optional DropDownCalendarEditDate_ As Boolean = True, Optional DropDownCalendarEditTime_ As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.False, Optional DropDownCalendarView_ As DevExpress.XtraEditors.Repository.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Default) As Boolean
        Try
            Dim formu As New TBF_IntervaloFechas
            With formu
                If Title <> "" Then .Text = Title
                .DateEditor = New DevExpress.XtraEditors.DateEdit
                .DateEditor.Properties.Mask.EditMask = Editmask_
                .DateEditor.Properties.CalendarView = DropDownCalendarView_
                .DateEditor.Properties.CalendarDateEditing = DropDownCalendarEditDate_
                .DateEditor.Properties.CalendarTimeEditing = DropDownCalendarEditTime_
                .FechaDesde = fDesde
                .FechaHasta = fHasta
                ' Any result other than OK leaves fDesde and fHasta unchanged and returns the
                ' Boolean default, False.
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    fDesde = .FechaDesde
                    fHasta = .FechaHasta
                    PedirRangoFechas = True
                End If
                .Dispose()
                formu = Nothing
            End With
        Catch ex As Exception
            MostrarError(ex, Title)
            PedirRangoFechas = False
        End Try
    End Function

    ''' <summary>
    ''' Multi-choice dialog: Opciones fills the form's list, Seleccionadas carries the indices shown
    ''' as already selected in and the confirmed ones out.
    ''' </summary>
    Function PedirOpcionMultipe(Opciones() As String, ByRef Seleccionadas() As Integer, Optional Title As String = "Opciones") As Boolean
        Try
            Dim formu As New TBF_OpcionesMultiples
            With formu
                .Text = Title
                .Opciones.Clear()
                .Opciones.AddRange(Opciones)
                ' The incoming selection is passed to the form first; the caller's array is then
                ' emptied, so a cancelled or failed dialog returns an empty array, not the
                ' original one.
                .Seleccionadas = Seleccionadas
                Seleccionadas = {}
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Seleccionadas = .Seleccionadas
                    PedirOpcionMultipe = True
                End If
                .Dispose()
                formu = Nothing
            End With
        Catch ex As Exception
            MostrarError(ex, Title)
            PedirOpcionMultipe = False
        End Try
    End Function

    Public Class Campos
        ''' <summary>
        ''' Reads a numeric column, returning vNullValue when the value is DBNull, not numeric, or
        ''' the column does not exist (the indexer throws and the Catch supplies the fallback).
        ''' </summary>
        Public Shared Function nGetValue(rFila As DataRow, sFieldName As String, Optional vNullValue As Decimal = 0) As Decimal

            Try
                nGetValue = vNullValue
                If rFila(sFieldName) IsNot Nothing Then
                    If Not rFila(sFieldName) Is DBNull.Value Then
                        ' IsNumeric also accepts numeric text, so a string column holding "12"
                        ' still yields 12.
                        If IsNumeric(rFila(sFieldName)) Then
                            nGetValue = rFila(sFieldName)
                        End If
                    End If
                End If
            Catch ex As Exception
                nGetValue = vNullValue
            End Try

        End Function

        ''' <summary>
        ''' Returns the column as text; DBNull or an unknown column gives vNullValue, which defaults
        ''' to an empty string.
        ''' </summary>
        Public Shared Function sGetValue(rFila As DataRow, sFieldName As String, Optional vNullValue As String = "") As String

            Try
                sGetValue = vNullValue
                If rFila(sFieldName) IsNot Nothing Then
                    If Not rFila(sFieldName) Is DBNull.Value Then
                        sGetValue = rFila(sFieldName).ToString
                    End If
                End If
            Catch ex As Exception
                sGetValue = vNullValue
            End Try

        End Function

        ''' <summary>
        ''' An omitted vNullValue is Date.MinValue, which A_SQL in turn writes as NULL.
        ''' </summary>
        Public Shared Function fGetValue(rFila As DataRow, sFieldName As String, Optional vNullValue As Date = Nothing) As Date

            Try
                fGetValue = vNullValue
                If rFila(sFieldName) IsNot Nothing Then
                    If Not rFila(sFieldName) Is DBNull.Value Then
                        ' Values that IsDate rejects, such as arbitrary text, give vNullValue
                        ' instead of raising.
                        If IsDate(rFila(sFieldName)) Then
                            fGetValue = CDate(rFila(sFieldName))
                        End If
                    End If
                End If
            Catch ex As Exception
                fGetValue = vNullValue
            End Try

        End Function

    End Class

    Public Class ComboBoxEdit
        ''' <summary>
        ''' Tag holds "name=value" lines; the first line whose name matches Variable_ ignoring case
        ''' is rewritten to name=Valor_. A missing variable is not added, and the result is False
        ''' only when an exception occurs.
        ''' </summary>
        Public Shared Function ModificaVariableTag(ByRef Tag As Object, Optional Variable_ As String = "", Optional ByRef Valor_ As String = "") As Boolean
            ModificaVariableTag = True
            Try
                If Tag IsNot Nothing Then
                    Dim TagStr As String = Tag.ToString
                    If TagStr <> "" Then
                        Dim bEncontrada As Boolean = False
                        ' Line breaks are normalised to LF so that one Split handles both CRLF and
                        ' LF Tags.
                        TagStr = TagStr.Replace(vbNewLine, vbLf)
                        Dim aTagLineas() As String = TagStr.Split(vbLf)

                        ' The name is taken from SL.Datos.VCad with "=" as the separator and
                        ' compared in upper case.
                        For i As Integer = 0 To UBound(aTagLineas)
                            Dim linea = aTagLineas(i)
                            Dim pVariable_ = SL.Datos.VCad(linea, "=")
                            If pVariable_.ToUpper = Variable_.ToUpper Then
                                aTagLineas(i) = String.Format("{0}={1}", pVariable_, Valor_)
                                bEncontrada = True
                                Exit For
                            End If
                        Next

                        ' Tag is replaced only when a line was changed; the lines are then joined
                        ' again with vbNewLine, so an LF-only Tag comes back using CRLF.
                        If bEncontrada Then
                            Dim sTag As String = ""
                            For Each Linea In aTagLineas
                                ' Lines are appended only after sTag becomes non-empty, so empty
                                ' lines at the start of the Tag are dropped from the rebuilt text.
                                If sTag = "" Then
                                    sTag = Linea
                                Else
                                    sTag = String.Format("{0}{1}{2}", sTag, vbNewLine, Linea)
                                End If
                            Next
                            Tag = sTag
                        End If
                    End If
                End If
            Catch ex As Exception
                ModificaVariableTag = False
            End Try
        End Function

        ''' <summary>
        ''' Fills the combo from dtValores, one ComboItem per row, then stores the longest display
        ''' length in the Tag and selects ValorDefecto. It always returns True.
        ''' </summary>
        Public Shared Function WinComboRellenar(ComboBE As DevExpress.XtraEditors.ComboBoxEdit, dtValores As DataTable, Editable As Boolean, Optional DisplayColumn As String = "", Optional ValueColumn As String = "", Optional ValorDefecto As String = "", Optional SoloSiEstaVacio As Boolean = False, Optional MantenerDatosExistentes As Boolean = False, Optional ColocarLineaEnBlanco As Boolean = False) As Boolean

            Dim oCombo = ComboBE.Properties

            ' With SoloSiEstaVacio a combo that already has items is left completely untouched,
            ' including its Tag and selection.
            If SoloSiEstaVacio Then
                If oCombo.Items.Count > 0 Then Return True
            End If

            Dim iLongitud As Integer = -1

            ' Existing items are cleared unless MantenerDatosExistentes is set, in which case the
            ' new rows are appended after them.
            If Not MantenerDatosExistentes Then
                If oCombo.Items.Count > 0 Then oCombo.Items.Clear()
            End If

            If Not Editable Then oCombo.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

            Dim oLineaEnBlancoIn As ComboItem
            Dim bHayLineaEnBlanco As Boolean
            ' The blank first entry is added only when the list is empty at this point, so
            ' appending to existing items never inserts one in the middle.
            If ColocarLineaEnBlanco And oCombo.Items.Count = 0 Then
                oLineaEnBlancoIn = New ComboItem(Nothing, "", "")
                oCombo.Items.Add(oLineaEnBlancoIn)
                bHayLineaEnBlanco = True
            End If

            If dtValores IsNot Nothing Then

                Dim i As Integer = 0
                For Each Row As DataRow In dtValores.Rows

                    Dim oItemOut As New ComboItem(Row, DisplayColumn, ValueColumn)
                    ' If a blank line was added and the first row also displays as empty, that row
                    ' is skipped so the list does not begin with two blank entries.
                    If Not (i = 0 And bHayLineaEnBlanco AndAlso oItemOut.ToString = "") Then
                        oCombo.Items.Add(oItemOut)
                    End If

                    ' Tracks display length plus one; for display values "AB" and "XYZ" iLongitud
                    ' ends at 4. If DisplayColumn is missing or all values are DBNull it stays -1.
                    If dtValores.Columns.Contains(DisplayColumn) AndAlso Not IsDBNull(Row(DisplayColumn)) Then
                        If Row(DisplayColumn).ToString.Length + 1 > iLongitud Then
                            iLongitud = Row(DisplayColumn).ToString.Length + 1
                        End If
                    End If
                    i += 1
                Next

                ' The length is written as "Longitud=n" only if the Tag already has a Longitud
                ' line, because ModificaVariableTag never adds new lines.
                ModificaVariableTag(ComboBE.Tag, "Longitud", iLongitud.ToString)

            End If

            If ValorDefecto <> "" Then
                Situar(ComboBE, ValorDefecto)
            End If

            oCombo = Nothing
            Return True
        End Function

        ''' <summary>
        ''' Selects the first item matching Valor and returns True when one is found; Nothing also
        ''' returns True without changing anything, while an empty or blank string returns False.
        ''' </summary>
        Public Shared Function Situar(ComboBE As DevExpress.XtraEditors.ComboBoxEdit, Valor As String) As Boolean
            Try
                If Valor Is Nothing Then Return True
                Valor = Valor.Trim
                If Valor <> "" Then
                    For Each oEntrada As ComboItem In ComboBE.Properties.Items
                        ' First test: the item's Value, only when it is a String, compared without
                        ' case; the value itself is not trimmed, although Valor is.
                        Dim ValorEntrada As String = TryCast(oEntrada.Value, String)
                        If ValorEntrada IsNot Nothing AndAlso ValorEntrada.ToUpper = Valor.ToUpper Then
                            ComboBE.SelectedItem = oEntrada
                            Return True
                        End If
                        ' Second test: the trimmed display text, compared without case.
                        Dim sItem = oEntrada.ToString
                        If sItem IsNot Nothing Then sItem = sItem.Trim
                        If UCase(sItem) = UCase(Valor) Then
                            ComboBE.SelectedItem = oEntrada
                            Return True
                        End If
                        Dim sItem2 = sItem

                        ' Third test: the display text passed through SL.Datos.VCad with an empty
                        ' separator, compared the same way.
                        sItem2 = SL.Datos.VCad(sItem2, "")
                        If UCase(sItem2) = UCase(Valor) Then
                            ComboBE.SelectedItem = oEntrada
                            Return True
                        End If
                    Next
                End If
            Catch ex As Exception
                ' Any item that is not a ComboItem makes the For Each cast fail; the error is
                ' shown and the function returns False.
                MostrarError(ex, "")
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Combo entry that keeps a DataRow and the values read from it when it is built; the combo
        ''' shows ToString and Situar also matches on Value.
        ''' </summary>
        Public Class ComboItem
            Dim _DisplayColumn As Object = Nothing
            Dim _ValueColumn As Object = Nothing
            Dim _Row As DataRow = Nothing

            ''' <summary>
            ''' A Nothing display value, including the blank entry built from a Nothing row, shows
            ''' as an empty string.
            ''' </summary>
            Public Overrides Function ToString() As String
                Try
                    If _DisplayColumn IsNot Nothing Then
                        Return _DisplayColumn.ToString
                    Else
                        Return ""
                    End If
                Catch ex As Exception
                    Return ""
                End Try
            End Function

            Public ReadOnly Property Value As Object
                Get
                    Try
                        Return _ValueColumn
                    Catch ex As Exception
                        Return Nothing
                    End Try
                End Get
            End Property

            Public ReadOnly Property Row As DataRow
                Get
                    Return _Row
                End Get
            End Property

            ''' <summary>
            ''' The values are read once here, so later changes to the row are not reflected in
            ''' ToString or Value.
            ''' </summary>
            Public Sub New(Row As DataRow, Optional DisplayColumn As String = "", Optional ValueColumn As String = "")
                If Row IsNot Nothing Then
                    Dim dt = Row.Table

                    _Row = Row
                    ' Column 0 supplies both display and value unless a named column exists; an
                    ' unknown or empty name silently falls back to column 0.
                    _DisplayColumn = _Row(0)
                    _ValueColumn = _Row(0)
                    If DisplayColumn <> "" AndAlso dt.Columns.Contains(DisplayColumn) Then
                        _DisplayColumn = _Row(dt.Columns(DisplayColumn).Ordinal)
                    End If
                    If ValueColumn <> "" AndAlso dt.Columns.Contains(ValueColumn) Then
                        _ValueColumn = _Row(dt.Columns(ValueColumn).Ordinal)
                    End If
                End If
            End Sub
        End Class

    End Class


End Module
