' Builds one editor control for one database field and returns it as a plain WinForms Control, or
' Nothing if any step throws. It first resolves the editor kind: an explicit TipoEditor is kept,
' while SinDefinir is derived from the lookup SQL, the data type and ValoresPosibles, and the
' result is written back through the ByRef argument. It then creates that DevExpress or custom
' editor and applies read-only state. A shared loading pass fills the text from Valor for an
' existing record or from ValorDefecto for a new one. Finally it names the control, stores a
' metadata text in Tag, applies caller property lines and wires the caller callbacks plus the
' fixed key and validation handlers.
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports System.Runtime.Remoting.Lifetime
Imports StrExtensiones

Partial Public Class ClXtraEditors

#Region "Enumeraciones"

#End Region

#Region "Diccionario"


#End Region


    ''' <summary>
    ''' Dado un tipo de editor y un tipo de dato, nos genera ese tipo de editor con ese tipo de dato, con las validaciones propias del tipo de datos 
    ''' (numérico sólo acepta números, admisión de nulos...se instancia el editor. Si no hay tipo, instanciará un TextEdi normal).
    ''' </summary>
    ''' <param name="TipoEditor">Tipo de editor que queremos crear</param>
    ''' <param name="Tipo">Tipo de datos que queremos que tenga el editor</param>
    ''' <param name="Longitud">Longitus que admite el campo</param>
    ''' <param name="Campo">Campo que representa el control</param>
    ''' <param name="Nombre">Nombre de la tabla</param>
    ''' <param name="Titulo">Titulo del control</param>
    ''' <param name="Valor">Valor oríginal</param>
    ''' <param name="ValoresPosibles">Posible Lista de valores separados por comas sin espacios</param>
    ''' <param name="EsNuevo">Indica si se trata de un registro nuevo</param>
    ''' <param name="ValorDefecto">Posible valor por defecto</param>
    ''' <param name="AdmiteNulos">Indica si admite nulos</param>
    ''' <param name="CondicionSql">Posible codición con la que buscará el valor adecuado</param>
    ''' <param name="Propiedades">Propiedades a asignar</param>
    ''' <param name="DB">Base de datos en la que se trabaja</param>
    ''' <param name="SqlSeleccionValores">Sql que ejecutará para darnos los valores a meter en la lista</param>
    ''' <param name="campoId">Campo Clave</param>
    ''' <param name="campoCodigo">Campo Código</param>
    ''' <param name="campoNombre">Campo Nombre</param>
    ''' <param name="SqlSelectNombre">Sql para el nombre</param>
    ''' <param name="Indice">Indice del campo en la instrcción SQL-SELECT para utilizarla en el grid</param>
    ''' <param name="Subrutina_TextChanged">Subrutina  a ejecutar cuando cambien el contenido del campo</param>
    ''' <param name="Subrutina_Enter">Subrutina para callback cuando entramos en el control</param>
    ''' <param name="Subrutina_Leave">Subrutine para callback cuando salimos del control.</param>
    ''' <param name="soloLectura">Indicamos si será editable el control</param>
    Public Shared Function GeneraControl(ByRef TipoEditor As ClXtraEditors.TiposEditor, Tipo As TiposDatos, Longitud As Integer, Campo As String, Nombre As String, Titulo As String, Valor As Object, ValoresPosibles As String, EsNuevo As Boolean, ValorDefecto As String, AdmiteNulos As Boolean, CondicionSql As String, Optional Propiedades() As String = Nothing, Optional DB As SW.__DB = Nothing, Optional SqlSeleccionValores As String = "", Optional campoId As String = "", Optional campoCodigo As String = "", Optional campoNombre As String = "", Optional SqlSelectNombre As String = "", Optional Indice As Integer = 0, Optional Subrutina_TextChanged As EventHandler = Nothing, Optional Subrutina_Enter As EventHandler = Nothing, Optional Subrutina_Leave As EventHandler = Nothing, Optional soloLectura As Boolean = False) As System.Windows.Forms.Control

        ' The whole body is inside one Try, so any failure in editor creation, data loading or
        ' property assignment reaches the single handler at the end, which returns Nothing instead
        ' of a partly built control.
        Try

            ' This colour marks controls of a new record whose content came from ValorDefecto
            ' rather than from stored data; it is applied per editor and again after loading.
            Dim ColorValorDefecto As Color = Color.BlueViolet

            Dim SinEnterNecesario As Boolean = False
            ' An empty title falls back to the field name, because the title becomes the CheckEdit
            ' and CheckButton caption and the LC_ control name.
            If Titulo = "" Then
                Titulo = Campo
            End If

            ' Only a non-empty default is passed to ReemplazarVariableFecha, together with the
            ' current time, the variable name "Now" and the delimiters "{", "}" and ":".
            If ValorDefecto <> "" Then
                ValorDefecto = SL.Datos.Fecha.ReemplazarVariableFecha(ValorDefecto, "Now", Now, "{", "}", ":")
            End If

            Dim Ctrl As System.Windows.Forms.Control

            ' Buscar valor de la clausula WHERE en los campos del columna
            Dim ValorClausulaWhere As String = ""
            ' A value that __CondicionSql_DimeValor finds for this field in the WHERE condition
            ' replaces any default, and is kept so the control can be disabled further down when
            ' its loaded text matches that value.
            If CondicionSql <> "" And Campo <> "" Then
                ValorClausulaWhere = SL.__DB.__SQL.__CondicionSql_DimeValor(Campo, CondicionSql)
                If ValorClausulaWhere <> "" Then
                    ValorDefecto = ValorClausulaWhere
                End If
            End If


            Dim Instanciado As Boolean = False
            ' Only SinDefinir is resolved here. A lookup SQL with a DB wins over the data type.
            ' Otherwise dates get a DateEdit, booleans a CheckEdit, memos a MemoEdit, and hours
            ' and numbers a TextEdit. Any other type is chosen by ValoresPosibles: for example
            ' "[FILE]" gives a ButtonEdit, "" a TextEdit and "S,N" a ComboBoxEdit.
            If TipoEditor = ClXtraEditors.TiposEditor.SinDefinir Then
                If SqlSeleccionValores <> "" AndAlso Not DB Is Nothing Then
                    TipoEditor = ClXtraEditors.TiposEditor.STR_SearchLookupEdit
                Else
                    If Tipo = TiposDatos.Fecha Then
                        TipoEditor = ClXtraEditors.TiposEditor.DX_DateEdit
                    ElseIf Tipo = TiposDatos.Hora Then
                        TipoEditor = ClXtraEditors.TiposEditor.DX_TextEdit
                    ElseIf Tipo = TiposDatos.[Bool] Then
                        TipoEditor = ClXtraEditors.TiposEditor.DX_CheckEdit
                    ElseIf Tipo = TiposDatos.Numerico Then
                        TipoEditor = ClXtraEditors.TiposEditor.DX_TextEdit
                    ElseIf Tipo = TiposDatos.Memo Then
                        TipoEditor = ClXtraEditors.TiposEditor.DX_MemoEdit
                    Else
                        Select Case ValoresPosibles
                            Case "[FILE]"
                                TipoEditor = ClXtraEditors.TiposEditor.DX_ButtonEdit
                            Case ""
                                TipoEditor = ClXtraEditors.TiposEditor.DX_TextEdit
                            Case Else
                                TipoEditor = ClXtraEditors.TiposEditor.DX_ComboBoxEdit
                        End Select
                    End If
                End If
            End If

            ' The editor kind is captured after resolution, so the Tag records the kind actually
            ' built. Because TipoEditor is ByRef, the caller's variable holds the same resolved
            ' value.
            Dim TipoEditorRetornado As TiposEditor = TipoEditor

            Select Case TipoEditor

                Case TiposEditor.DX_ButtonEdit
                    Dim TextEd As New DevExpress.XtraEditors.ButtonEdit
                    'Estilo de control
                    '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        TextEd.Properties.ReadOnly = True
                    Else
                        ' A read-only ButtonEdit gets no button behaviour at all. An editable one
                        ' loads file selection for "[FILE]", and SQL selection with DB and
                        ' SqlSeleccionValores in every other case.
                        If ValoresPosibles = "[FILE]" Then
                            ButtonEdit.CargarFuncionesSeleccionArchivo(TextEd)
                        Else
                            ButtonEdit.CargarFuncionesSqlSeleccion(TextEd, DB, SqlSeleccionValores)
                        End If
                    End If
                    Ctrl = TextEd
                    Instanciado = True

                Case TiposEditor.DX_DateEdit, TiposEditor.DX_DateTimeEdit, TiposEditor.DX_DateTime_HHMM
                    Dim FechaEd As New DevExpress.XtraEditors.DateEdit
                    ' DX_DateEdit starts with the editor's own format, while DX_DateTimeEdit uses
                    ' "G" and DX_DateTime_HHMM uses "g". A plain DateEdit whose value carries a
                    ' time part is switched to "G" below, because the HHMM flag stays False for
                    ' it.
                    Dim CambiarFormatoDisplay As Boolean = False
                    Dim FormatoDisplayHHMM As Boolean = False
                    If TipoEditor = TiposEditor.DX_DateTimeEdit Then
                        CambiarFormatoDisplay = True
                        FormatoDisplayHHMM = False
                    ElseIf TipoEditor = TiposEditor.DX_DateTime_HHMM Then
                        CambiarFormatoDisplay = True
                        FormatoDisplayHHMM = True
                    End If

                    ' A new record takes its date from ValorDefecto and colours it, and an
                    ' existing one takes it from Valor. Anything IsDate rejects leaves the editor
                    ' empty rather than raising a conversion error.
                    If EsNuevo Then
                        If IsDate(ValorDefecto) Then
                            FechaEd.DateTime = CDate(ValorDefecto)
                            If SL.Datos.Fecha.TieneHora(CDate(ValorDefecto)) Then
                                CambiarFormatoDisplay = True
                            End If
                            FechaEd.ForeColor = ColorValorDefecto
                        Else
                            FechaEd.EditValue = Nothing
                        End If
                    Else
                        If IsDate(Valor) Then
                            FechaEd.DateTime = CDate(Valor)
                            If SL.Datos.Fecha.TieneHora(CDate(Valor)) Then
                                CambiarFormatoDisplay = True
                            End If
                        Else
                            FechaEd.EditValue = Nothing
                        End If
                    End If
                    If CambiarFormatoDisplay Then
                        If FormatoDisplayHHMM Then
                            FechaEd.Properties.DisplayFormat.FormatString = "g"
                            FechaEd.Properties.EditFormat.FormatString = "g"
                            FechaEd.Properties.EditMask = "g"
                        Else
                            FechaEd.Properties.DisplayFormat.FormatString = "G"
                            FechaEd.Properties.EditFormat.FormatString = "G"
                            FechaEd.Properties.EditMask = "G"
                        End If
                    End If
                    If soloLectura Then
                        FechaEd.Properties.ReadOnly = True
                        ' A read-only date editor is also disabled, so its drop-down calendar
                        ' cannot be opened.
                        FechaEd.Enabled = False
                    End If
                    ' Instanciado stays False here, so the shared loading pass does not overwrite
                    ' the DateTime just set with a formatted string.
                    Ctrl = FechaEd

                Case TiposEditor.DX_CheckEdit
                    Dim CheckEd As New DevExpress.XtraEditors.CheckEdit
                    ' For a new record an empty default leaves the box unchecked. For an existing
                    ' record a Nothing value is unchecked and any other value goes through
                    ' A_Boolean on its string form. Instanciado stays False, so the loading pass
                    ' never touches the check state.
                    If EsNuevo Then
                        If ValorDefecto <> "" Then
                            CheckEd.Checked = ValorDefecto.A_Boolean
                            CheckEd.ForeColor = ColorValorDefecto
                        End If
                    Else
                        If Valor Is Nothing Then
                            CheckEd.Checked = False
                        Else
                            CheckEd.Checked = Valor.ToString.A_Boolean
                        End If
                    End If
                    CheckEd.Text = Titulo
                    If Subrutina_TextChanged IsNot Nothing Then
                        ' The text-changed callback is bound to CheckedChanged, because toggling
                        ' does not edit text. The same callback is also added to TextChanged at
                        ' the end, so this control is bound to it through both events.
                        AddHandler CheckEd.CheckedChanged, Subrutina_TextChanged
                    End If


                    'Estilo de control
                    '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        CheckEd.Properties.ReadOnly = True
                    End If

                    Ctrl = CheckEd


                Case TiposEditor.DX_CheckButton
                    Dim CheckButton As New DevExpress.XtraEditors.CheckButton
                    ' A new record with an empty default leaves the button unchecked.
                    If EsNuevo Then
                        If ValorDefecto <> "" Then
                            CheckButton.Checked = ValorDefecto.A_Boolean
                            CheckButton.ForeColor = ColorValorDefecto
                        End If
                    Else
                        If Valor Is Nothing Then
                            CheckButton.Checked = False
                        Else
                            CheckButton.Checked = Valor.ToString.A_Boolean
                        End If
                    End If
                    CheckButton.Text = Titulo
                    If Subrutina_TextChanged IsNot Nothing Then
                        AddHandler CheckButton.CheckedChanged, Subrutina_TextChanged
                    End If

                    'Estilo de control
                    '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        ' A CheckButton is made read-only by disabling it, not through a ReadOnly
                        ' property.
                        CheckButton.Enabled = False
                    End If

                    Ctrl = CheckButton


                Case TiposEditor.DX_MemoEdit
                    Dim MemoEd As New DevExpress.XtraEditors.MemoEdit
                    ' In a memo, Enter must insert a new line. EnterMoveNextControl is turned off,
                    ' and the flag keeps the Enter KeyPress delegate from being attached further
                    ' down.
                    MemoEd.EnterMoveNextControl = False
                    SinEnterNecesario = True
                    'Estilo de control
                    '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        MemoEd.Properties.ReadOnly = True
                    End If

                    Ctrl = MemoEd
                    Instanciado = True

                Case TiposEditor.DX_ComboBoxEdit

                    Dim CtrlCombo As New DevExpress.XtraEditors.ComboBoxEdit
                    If ValoresPosibles <> "" Then
                        ' meter los valores del combo en un Array
                        Dim CadenaDatos As String = ValoresPosibles.Replace(";", ",")
                        Dim ListaDatos() As String = CadenaDatos.Split(","c)
                        For Each Elemento As String In ListaDatos
                            CtrlCombo.Properties.Items.Add(Elemento)
                        Next
                        ' With a fixed list the text box is hidden, so the value can only be
                        ' chosen from the drop-down items.
                        CtrlCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
                    End If

                    'Estilo de control
                    '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        CtrlCombo.Properties.ReadOnly = True
                    End If

                    Ctrl = CtrlCombo
                    Instanciado = True


                Case TiposEditor.DX_SearchLookupEdit

                    Dim CtrlSearchLookupEd As New DevExpress.XtraEditors.SearchLookUpEdit
                    If ValoresPosibles <> "" Then
                        Dim CadenaDatos As String = ValoresPosibles.Replace(";", ",")
                        Dim ListaDatos() As String = CadenaDatos.Split(","c)
                        ' The list is turned into a one-column DataTable, and its first column
                        ' serves as both the value member and the display member of the lookup.
                        Dim Tbl As DataTable = SL.Datos.A_DataTable(CadenaDatos, "Data", False, vbTab, ",", Nothing)
                        CtrlSearchLookupEd.Properties.TextEditStyle = TextEditStyles.HideTextEditor
                        ClXtraEditors.SearchLookupEdit.Rellenar(CtrlSearchLookupEd, Tbl, "", False, Tbl.Columns(0).ColumnName, Tbl.Columns(0).ColumnName)
                    Else
                        Dim CampoClave As String = campoId
                        ' Without an id field, the code field is used as the key of the SQL-filled
                        ' lookup.
                        If campoId = "" Then
                            CampoClave = campoCodigo
                        End If
                        ClXtraEditors.SearchLookupEdit.Rellenar(CtrlSearchLookupEd, DB, SqlSeleccionValores, ValorDefecto, soloLectura, CampoClave, campoNombre, Nothing)
                    End If
                    ' '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        CtrlSearchLookupEd.Properties.ReadOnly = True
                        CtrlSearchLookupEd.Enabled = False
                    End If

                    Ctrl = CtrlSearchLookupEd
                    Instanciado = True


                Case TiposEditor.STR_SearchLookupEdit

                    ' A fixed list builds the same DevExpress SearchLookUpEdit as the
                    ' DX_SearchLookupEdit branch. Only an empty list builds the
                    ' StrSearchLookupEdit below.
                    If ValoresPosibles <> "" Then
                        Dim CtrlSearchLookupEd As New DevExpress.XtraEditors.SearchLookUpEdit
                        Dim CadenaDatos As String = ValoresPosibles.Replace(";", ",")
                        Dim ListaDatos() As String = CadenaDatos.Split(","c)
                        Dim Tbl As DataTable = SL.Datos.A_DataTable(CadenaDatos, "Data", False, vbTab, ",", Nothing)
                        CtrlSearchLookupEd.Properties.TextEditStyle = TextEditStyles.HideTextEditor
                        ClXtraEditors.SearchLookupEdit.Rellenar(CtrlSearchLookupEd, Tbl, "", False, Tbl.Columns(0).ColumnName, Tbl.Columns(0).ColumnName)

                        ' '¿Pasamos el cuadro a sólo lectura?
                        If soloLectura Then
                            CtrlSearchLookupEd.Properties.ReadOnly = True
                            CtrlSearchLookupEd.Enabled = False
                        End If

                        Ctrl = CtrlSearchLookupEd
                        Instanciado = True
                    Else
                        Dim SearchLookupEd As New StrSearchLookupEdit
                        ' The selection fields, DB, SQL, default and read-only flag are handed
                        ' over unchanged, together with the literal "##MantenerValor##", -1 and
                        ' True exactly as written.
                        SearchLookupEd.CargarFuncionesSeleccion(campoId, campoCodigo, campoNombre, DB, SqlSeleccionValores, ValorDefecto, soloLectura, "##MantenerValor##", -1, True)
                        ' With an id field, the value is set through ValorId, and only when it is
                        ' numeric. Instanciado is then False, so the loading pass does not replace
                        ' it with text. Without an id field, the loading pass writes Text instead.
                        If campoId <> "" Then


                            'Establecer el valor original
                            If EsNuevo Then
                                If IsNumeric(ValorDefecto) Then
                                    SearchLookupEd.ValorId = CInt(ValorDefecto)
                                End If
                            Else
                                If IsNumeric(Valor) Then
                                    SearchLookupEd.ValorId = CInt(Valor)
                                End If
                            End If
                            Instanciado = False
                        Else
                            Instanciado = True
                        End If
                        ' '¿Pasamos el cuadro a sólo lectura?
                        If soloLectura Then
                            SearchLookupEd.Enabled = False
                        End If

                        Ctrl = SearchLookupEd
                    End If


                Case TiposEditor.DX_CalcEdit

                    Dim CtrlCalcEd As New DevExpress.XtraEditors.CalcEdit

                    ' '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        ' CalcEdit gets no value here. Because Instanciado is True, its text comes
                        ' from the loading pass according to the data type.
                        CtrlCalcEd.Enabled = False
                    End If

                    Ctrl = CtrlCalcEd
                    Instanciado = True

                Case TiposEditor.DX_LabelControl
                    ' A LabelControl is read-only by nature. Its text is still filled by the
                    ' loading pass, and its name depends on whether Campo is empty.
                    Dim lbl As New DevExpress.XtraEditors.LabelControl
                    Ctrl = lbl
                    Instanciado = True

                Case TiposEditor.DX_TextEdit
                    Dim TextEd As New DevExpress.XtraEditors.TextEdit
                    ' The length limit applies only to text fields with a positive Longitud, so 0
                    ' or a negative value leaves the editor unlimited.
                    If Tipo = TiposDatos.Texto Then
                        If Longitud > 0 Then
                            TextEd.Properties.MaxLength = Longitud
                        End If
                    End If
                    ' Any field name containing PASSWORD or CONTRASEÑA, in any letter case, masks
                    ' the typed characters with "*". For example, "UserPassword" is masked.
                    If Campo.ToUpper Like "*PASSWORD*" Or Campo.ToUpper Like "*CONTRASEÑA*" Then
                        TextEd.Properties.PasswordChar = "*"c
                    End If

                    ' '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        TextEd.Properties.ReadOnly = True
                    End If

                    Ctrl = TextEd
                    Instanciado = True

                Case Else
                    ' Editor kinds without their own branch fall back to a plain TextEdit. Unlike
                    ' the DX_TextEdit branch, it gets no length limit and no password mask.
                    Dim TextEd As New DevExpress.XtraEditors.TextEdit

                    ' '¿Pasamos el cuadro a sólo lectura?
                    If soloLectura Then
                        TextEd.Properties.ReadOnly = True
                    End If
                    Ctrl = TextEd
                    Instanciado = True

            End Select


            ' CARGA DE DATOS EN EL EDITOR.
            If Instanciado Then

                ' The loading pass works by data type, not by editor kind, and runs only for
                ' editors that did not set their own value above.
                Select Case Tipo
                    Case TiposDatos.Fecha
                        If EsNuevo Then

                            If IsDate(ValorDefecto) Then
                                ' A new record shows its default as a short date even when the
                                ' default has a time part. An existing record keeps the time, so
                                ' wrongly stored hours stay visible.
                                Ctrl.Text = Format(CDate(ValorDefecto), "d")
                            End If
                        Else
                            'Modificación
                            If IsDate(Valor) Then
                                ' Cuando cargar el valor en el control de un objeto existente, ponlo siempre completo, tenga hora o no, así vemos las horas cuando se meten mal.
                                If SL.Datos.Fecha.TieneHora(CDate(Valor)) Then
                                    Ctrl.Text = Format(CDate(Valor), "G")
                                Else
                                    Ctrl.Text = Format(CDate(Valor), "d")
                                End If
                            End If
                        End If

                    Case TiposDatos.Numerico
                        If EsNuevo Then

                            If IsNumeric(ValorDefecto) Then
                                ' Round-tripping through Double normalises the text, so a default
                                ' of "007" shows as "7". Anything IsNumeric rejects leaves the
                                ' text unchanged.
                                Ctrl.Text = CDbl(ValorDefecto).ToString

                            End If
                        Else
                            'Modificación
                            If IsNumeric(Valor) Then
                                Ctrl.Text = CDbl(Valor).ToString

                            End If
                        End If
                    Case TiposDatos.Bool
                        If EsNuevo Then
                            If ValorDefecto <> "" Then
                                ' CType(True, Integer) is -1 in Visual Basic, and Math.Abs turns
                                ' it into 1, so true is shown as "1" and false as "0". The same
                                ' conversion is used for the nullable flag in the Tag.
                                Ctrl.Text = Math.Abs(CType(ValorDefecto.A_Boolean, Integer)).ToString
                            End If
                        Else
                            'Modificación
                            If Valor IsNot Nothing AndAlso Valor.ToString <> "" Then
                                Ctrl.Text = Math.Abs(CType(Valor.ToString.A_Boolean, Integer)).ToString
                            Else
                                Ctrl.Text = ""
                            End If
                        End If
                    Case Else
                        If EsNuevo Then

                            If ValorDefecto <> "" Then
                                Ctrl.Text = ValorDefecto
                            End If
                        Else
                            'Modificación
                            If Tipo = TiposDatos.Memo Then
                                ' First CRLF is reduced to LF, then every LF becomes vbNewLine, so
                                ' mixed line ends end up uniform without doubling. For example,
                                ' "a\r\nb\nc" becomes "a\r\nb\r\nc".
                                Ctrl.Text = If(Valor Is Nothing, "", Valor.ToString).Replace(vbCrLf, vbLf).Replace(vbLf, vbNewLine)
                            Else

                                Ctrl.Text = If(Valor Is Nothing, "", Valor.ToString)
                            End If
                        End If
                End Select
            End If


            ' Limitar valores en función de la sentencia WHERE

            If ValorClausulaWhere <> "" Then
                ' The comparison ignores case. When the loaded text equals the value fixed by the
                ' WHERE condition, the control is disabled, so a value that the filter already
                ' determines cannot be edited.
                If Ctrl.Text.ToUpper = ValorClausulaWhere.ToUpper Then
                    Ctrl.Enabled = False
                End If
            End If

            ' For a new record with a default, this colour is applied to every control kind. That
            ' includes those that coloured themselves above and those whose default could not be
            ' parsed.
            If EsNuevo Then
                If ValorDefecto <> "" Then
                    Ctrl.ForeColor = ColorValorDefecto
                End If
            End If
            If Campo <> "" Then
                ' Field controls are named "CC_" + table + "_" + field, so Nombre "Clientes" with
                ' Campo "Codigo" gives "CC_Clientes_Codigo". Only a control without a field gets
                ' "LC_" + title.
                Ctrl.Name = "CC_" & Nombre & "_" & Campo
            Else
                Ctrl.Name = "LC_" & Titulo ' Label
            End If

            Dim TextTag As String

            ' The Tag keys follow the current UI culture: English names for any culture starting
            ' with "en", Spanish names otherwise. Each entry is a key=value pair on its own
            ' CRLF-separated line. For example, Indice 3, Campo "Codigo" and a Nothing Valor start
            ' the English tag with "Index=3", "Column=Codigo" and "Value=".
            If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                'Idioma Ingles
                TextTag = "Index=" & Indice.ToString
                TextTag = TextTag & vbCrLf & "Column=" & Campo
                If Valor Is Nothing Then
                    TextTag = TextTag & vbCrLf & "Value="
                Else
                    TextTag = TextTag & vbCrLf & "Value=" & Valor.ToString
                End If
                TextTag = TextTag & vbCrLf & "DataType=" & Tipo.ToString
                TextTag = TextTag & vbCrLf & "Length=" & Longitud.ToString
                TextTag = TextTag & vbCrLf & "Editor=" & TipoEditorRetornado.ToString
                ' Stored as "1" for nullable and "0" for not nullable, by the same Abs of the
                ' Boolean as in the loading pass.
                TextTag = TextTag & vbCrLf & "Nullable=" & Math.Abs(CType(AdmiteNulos, Integer)).ToString
                If SqlSeleccionValores <> "" Then
                    TextTag = TextTag & vbCrLf & "SqlSelectId=" & SqlSeleccionValores
                End If
                If SqlSelectNombre <> "" Then TextTag = TextTag & vbCrLf & "SqlSelectName=" & SqlSelectNombre
            Else
                'Idioma español
                TextTag = "Indice=" & Indice.ToString
                TextTag = TextTag & vbCrLf & "Campo=" & Campo
                If Valor Is Nothing Then
                    TextTag = TextTag & vbCrLf & "Valor="
                Else
                    TextTag = TextTag & vbCrLf & "Valor=" & Valor.ToString
                End If
                TextTag = TextTag & vbCrLf & "Tipo=" & Tipo.ToString
                TextTag = TextTag & vbCrLf & "Longitud=" & Longitud.ToString
                TextTag = TextTag & vbCrLf & "Editor=" & TipoEditorRetornado.ToString
                TextTag = TextTag & vbCrLf & "Admite nulos=" & Math.Abs(CType(AdmiteNulos, Integer)).ToString
                ' Only the Spanish tag records the id, code and name fields, each only when
                ' non-empty, under the keys written here.
                If campoId <> "" Then
                    TextTag = TextTag & vbCrLf & "CamoId=" & campoId
                End If
                If campoCodigo <> "" Then
                    TextTag = TextTag & vbCrLf & "CamoCodigo=" & campoCodigo
                End If
                If campoNombre <> "" Then
                    TextTag = TextTag & vbCrLf & "CamoNombre=" & campoNombre
                End If
                If SqlSeleccionValores <> "" Then
                    TextTag = TextTag & vbCrLf & "SqlSelectId=" & SqlSeleccionValores
                End If
                If SqlSelectNombre <> "" Then TextTag = TextTag & vbCrLf & "SqlSelectName=" & SqlSelectNombre
            End If

            ' The Tag is overwritten with the metadata text, so any Tag set earlier by the
            ' editor-specific setup is lost.
            Ctrl.Tag = TextTag

            ' Proceso las propiedades para que acepte ejemplos como "BackColor=LightBlue"
            If Propiedades IsNot Nothing Then
                ' Each entry is a full assignment line. Its property name is taken with VCad using
                ' "=" as separator, and the whole line is passed to PropiedadAsignar.
                For Each Linea As String In Propiedades
                    Dim Propiedad As String = SL.Datos.VCad(Linea, "=")
                    ' Each failing property line is ignored on its own, so one bad entry does not
                    ' stop the remaining lines or the control creation.
                    Try
                        SW.Form.Control.PropiedadAsignar(Ctrl, Propiedad, Linea)
                    Catch ex As System.Exception
                    End Try
                Next

            End If


            ' EVENTOS.
            If Subrutina_Enter IsNot Nothing Then
                ' Enter and Leave callbacks are optional and are attached only when given.
                AddHandler Ctrl.Enter, Subrutina_Enter
            End If
            If Subrutina_Leave IsNot Nothing Then
                AddHandler Ctrl.Leave, Subrutina_Leave
            End If


            ' signar eventos keydow, validating  del control
            AddHandler Ctrl.KeyDown, AddressOf Delegado_DesplegarAlPulsarF12_KeyDown
            AddHandler Ctrl.Validating, AddressOf Delegado_Control_Validating

            'añadir el chivatos de corregir las comas
            If Tipo = TiposDatos.Numerico Then
                ' Numeric fields get an extra KeyPress handler, in addition to the Enter handler
                ' below.
                AddHandler Ctrl.KeyPress, New KeyPressEventHandler(AddressOf SW.Form.__Eventos.Delegado_CorrigeComa_KeyPress)
            End If


            ' Every editor except the memo gets the Enter KeyPress delegate, so the memo keeps
            ' Enter for new lines.
            If SinEnterNecesario = False Then

                ' SaltaCampoConEnter
                AddHandler Ctrl.KeyPress, AddressOf SW.Form.__Eventos.Delegado_TabConEnter_KeyPress
            End If


            'Permitir programar la subrutina que se ejecutará cuando cambiemos el valor que contiene
            If Subrutina_TextChanged IsNot Nothing Then
                ' TextChanged is attached last, after all loading, so setting the initial value
                ' above does not run the caller's change callback.
                AddHandler Ctrl.TextChanged, Subrutina_TextChanged
            End If
            Return Ctrl
        Catch ex As Exception
            ' The error is shown and Nothing is returned, so callers must check the result before
            ' adding it to a form or reading its Tag.
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function


End Class
