' Shared helpers for DevExpress and WinForms editors. They open the record dialog (FEdicion) for a
' new, edited or shown row, and map editor-type strings to TiposEditor values. They also walk a
' container's controls recursively to attach change handlers, per-type setup and an F12 key
' action. A description label can be tied to a code control: CargarFuncionesSqlMostrarNombre
' stores the database on the label and hooks the control's TextChanged and Leave. TextChanged
' clears the label named "LC_" plus the control's tag name, and Leave fills it again with the
' result of an SQL lookup.
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports StrExtensiones
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Linq.Expressions
Imports SL

Partial Public Class ClXtraEditors

    ''' <summary>
    ''' Edit mode with the "{Nuevo}" condition, so the dialog starts on a new record; the view and
    ''' update permissions are forced to True.
    ''' </summary>
    Public Shared Function PantallaNuevoRegistro(DB As SW.__DB, Titulo As String, Nombre As String, Campos As String, Tabla As String,
                                                     Optional PermisoCrear As Boolean = True,
                                                     Optional ByVal PSetting As PrinterSettings = Nothing) As DialogResult

        Return PantallaEditarRegistro(DB, Titulo, Nombre, Campos, Tabla, "{Nuevo}", PermisoCrear, True, True, PSetting)

    End Function

    Public Shared Function PantallaEditarRegistro(DB As SW.__DB, Titulo As String, Nombre As String, Campos As String, Tabla As String,
                                                     Optional CondicionUnica As String = "{Nuevo}",
                                                     Optional PermisoCrear As Boolean = True,
                                                     Optional PermisoVer As Boolean = True,
                                                     Optional PermisoActualizar As Boolean = True,
                                                     Optional ByVal PSetting As PrinterSettings = Nothing) As DialogResult
        ' If FEdicion throws, the error is shown and the function returns the default DialogResult
        ' (None), because the result is never assigned.
        Try

            Dim F = New DorraLor.FEdicion(DB, Titulo, Nombre, Campos, Tabla, CondicionUnica, PermisoCrear, PermisoVer, PermisoActualizar, PSetting, "", "")
            PantallaEditarRegistro = F.ShowDialog()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Same dialog, built from an existing DataRow instead of a table and condition; by default it
    ''' only allows viewing.
    ''' </summary>
    Public Shared Function PantallaMostrarRegistro(DB As SW.__DB, Titulo As String, Nombre As String, dr As DataRow,
                                Optional PSetting As PrinterSettings = Nothing,
                                Optional permisoVer_ As Boolean = True,
                                Optional permisoCrear_ As Boolean = False,
                                Optional permisoActualizar_ As Boolean = False) As DialogResult
        Try

            Dim F = New DorraLor.FEdicion(DB, Titulo, Nombre, dr, "", "", Nothing, PSetting, "", permisoVer_, permisoCrear_, permisoActualizar_)

            PantallaMostrarRegistro = F.ShowDialog()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Matching ignores case because both sides are upper-cased, so "calcedit" and "CALCEDIT" both
    ''' give DX_CalcEdit. Nothing is treated as an empty string, and any unknown or empty text gives
    ''' SinDefinir.
    ''' </summary>
    Public Shared Function TipoEditor(TipoDeEditor As String) As ClXtraEditors.TiposEditor
        If TipoDeEditor Is Nothing Then TipoDeEditor = ""

        Select Case TipoDeEditor.ToUpper
            Case "Dx_CalcEdit".ToUpper, "CalcEdit".ToUpper
                Return TiposEditor.DX_CalcEdit

            Case "Dx_DateEdit".ToUpper, "DateEdit".ToUpper, "DATE"
                Return TiposEditor.DX_DateEdit

            Case "Dx_DateTimeEdit".ToUpper, "DateTimeEdit".ToUpper, "DATETIME", "HHMMSS"
                Return TiposEditor.DX_DateTimeEdit

            Case "DX_DateTime_HHMM".ToUpper, "DateTime_HHMM".ToUpper, "HHMM"
                Return TiposEditor.DX_DateTime_HHMM

            Case "Dx_TextEdit".ToUpper, "TextEdit".ToUpper, "TEXT", "TEXTO"
                Return TiposEditor.DX_TextEdit

            Case "DX_ButtonEdit".ToUpper, "ButtonEdit".ToUpper
                Return TiposEditor.DX_ButtonEdit

            Case "DX_MemoEdit".ToUpper, "MemoEdit".ToUpper, "MEMO"
                Return TiposEditor.DX_MemoEdit

            Case "DX_CheckEdit".ToUpper, "CheckEdit".ToUpper, "CheckBox".ToUpper, "CheckBoxEdit".ToUpper
                Return TiposEditor.DX_CheckEdit

            Case "DX_ComboBoxEdit".ToUpper, "ComboBoxEdit".ToUpper, "ComboBox".ToUpper, "COMBO"
                Return TiposEditor.DX_ComboBoxEdit

            Case "DX_CheckButton".ToUpper, "CheckButton".ToUpper, "CHECK"
                Return TiposEditor.DX_CheckButton

            Case "DX_LabelControl".ToUpper, "LabelControl".ToUpper, "Label".ToUpper
                Return TiposEditor.DX_LabelControl

            Case "DX_LookupEdit".ToUpper, "LookupEdit".ToUpper, "Lookup".ToUpper
                Return TiposEditor.DX_LookupEdit

            Case "DX_SearchLookupEdit".ToUpper, "SearchLookupEdit".ToUpper, "SearchLookup".ToUpper
                Return TiposEditor.DX_SearchLookupEdit

            Case "STR_SearchLookupEdit".ToUpper
                Return TiposEditor.STR_SearchLookupEdit

            Case Else
                Return TiposEditor.SinDefinir
        End Select
    End Function

    ''' <summary>
    ''' Returns "" for a Nothing EditValue, so callers never get Nothing; the control itself must
    ''' not be Nothing.
    ''' </summary>
    Public Shared Function Valor(ControlDX As DevExpress.XtraEditors.BaseEdit) As String
        If ControlDX.EditValue Is Nothing Then
            Return ""
        Else
            Return ControlDX.EditValue.ToString
        End If
    End Function

    ''' <summary>
    ''' Attaches one handler to every recognised editor under Padre, at any depth. Controls not
    ''' recognised are searched only if they have children, so panels and group boxes are walked. A
    ''' recognised editor's own children are not searched, and the first matching type in the list
    ''' decides which event is used. Always returns True.
    ''' </summary>
    Public Shared Function Sub_TextChanged(Padre As Control, Subrutina_TextChanged As EventHandler) As Boolean

        For Each c As Control In Padre.Controls

            If TypeOf c Is System.Windows.Forms.TextBox Then
                AddHandler DirectCast(c, System.Windows.Forms.TextBox).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is System.Windows.Forms.ComboBox Then
                AddHandler DirectCast(c, System.Windows.Forms.ComboBox).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.TextEdit Then
                AddHandler DirectCast(c, DevExpress.XtraEditors.TextEdit).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.CalcEdit Then
                AddHandler DirectCast(c, DevExpress.XtraEditors.CalcEdit).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.DateEdit Then
                AddHandler DirectCast(c, DevExpress.XtraEditors.DateEdit).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.ComboBoxEdit Then
                AddHandler DirectCast(c, DevExpress.XtraEditors.ComboBoxEdit).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.CheckEdit Then
                ' Check controls have no useful text change, so CheckedChanged is hooked instead
                ' and the same handler fires on toggling.
                AddHandler DirectCast(c, DevExpress.XtraEditors.CheckEdit).CheckedChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.CheckButton Then
                AddHandler DirectCast(c, DevExpress.XtraEditors.CheckButton).CheckedChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.LookUpEdit Then
                AddHandler DirectCast(c, DevExpress.XtraEditors.LookUpEdit).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is DevExpress.XtraEditors.SearchLookUpEdit Then
                AddHandler DirectCast(c, DevExpress.XtraEditors.SearchLookUpEdit).TextChanged, Subrutina_TextChanged

            ElseIf TypeOf c Is StrSearchLookupEdit Then
                ' The custom control is hooked through its inner ButtonEdit, whose text is what
                ' changes.
                AddHandler DirectCast(c, StrSearchLookupEdit).ButtonEdit.TextChanged, Subrutina_TextChanged

            Else
                If c.HasChildren Then
                    Sub_TextChanged(c, Subrutina_TextChanged)

                End If

            End If

        Next

        Return True

    End Function

    ''' <summary>
    ''' Runs the per-type setup on every editor under FF, recursing into other containers.
    ''' ComboBoxEdit and SearchLookUpEdit are tested before ButtonEdit because DevExpress derives
    ''' them from ButtonEdit, so they would otherwise get the ButtonEdit F12 setup.
    ''' </summary>
    Public Shared Function CargarFunciones(FF As Control) As Boolean
        Try
            Dim HayError As Boolean = False

            For Each Control As Control In FF.Controls
                If TypeOf Control Is DevExpress.XtraEditors.ComboBoxEdit Then
                    ClXtraEditors.ComboBoxEdit.CargarFunciones(DirectCast(Control, DevExpress.XtraEditors.ComboBoxEdit))

                ElseIf TypeOf Control Is DevExpress.XtraEditors.SearchLookUpEdit Then
                    ClXtraEditors.SearchLookupEdit.CargarFunciones(DirectCast(Control, DevExpress.XtraEditors.SearchLookUpEdit))

                ElseIf TypeOf Control Is DevExpress.XtraEditors.ButtonEdit Then
                    ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(DirectCast(Control, DevExpress.XtraEditors.ButtonEdit))

                Else
                    ' A False from a nested container is recorded, but the loop goes on so the
                    ' remaining controls are still set up.
                    If CargarFunciones(Control) = False Then HayError = True
                End If

            Next

            If HayError Then Return False

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' On F12, opens the popup of the sender's editor, or selects all text in a plain TextEdit.
    ''' Popup editors are tested before TextEdit because they derive from it. Other keys are
    ''' ignored, and any exception, such as a sender that is not a Control, is swallowed.
    ''' </summary>
    Public Shared Sub Delegado_DesplegarAlPulsarF12_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        Try

            Select Case e.KeyCode
                Case Keys.F12
                    Dim Ctrl As Control = sender

                    If TypeOf sender Is CalcEdit Then
                        DirectCast(sender, CalcEdit).ShowPopup()
                    ElseIf TypeOf sender Is DevExpress.XtraEditors.DateEdit Then
                        DirectCast(sender, DevExpress.XtraEditors.DateEdit).ShowPopup()
                    ElseIf TypeOf sender Is DevExpress.XtraEditors.ComboBoxEdit Then
                        DirectCast(sender, DevExpress.XtraEditors.ComboBoxEdit).ShowPopup()
                    ElseIf TypeOf sender Is DevExpress.XtraEditors.LookUpEdit Then
                        DirectCast(sender, DevExpress.XtraEditors.LookUpEdit).ShowPopup()
                    ElseIf TypeOf sender Is DevExpress.XtraEditors.SearchLookUpEdit Then
                        DirectCast(sender, DevExpress.XtraEditors.SearchLookUpEdit).ShowPopup()
                    ElseIf TypeOf sender Is DevExpress.XtraEditors.TextEdit Then
                        DirectCast(sender, DevExpress.XtraEditors.TextEdit).SelectAll()
                    ElseIf TypeOf sender Is StrSearchLookupEdit Then
                        DirectCast(sender, StrSearchLookupEdit).SearchLookupEdit.ShowPopup()
                    End If

                    Ctrl = Nothing
                Case Else

            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The DB goes into the label's Tag because ControlSql_Leave reads it back from there. Leave
    ''' finds its label by the name "LC_" plus the control's tag name, so the label passed here is
    ''' expected to carry that name. The Leave call fills the label at once with the current value.
    ''' Returns False if an exception occurs.
    ''' </summary>
    Public Shared Function CargarFuncionesSqlMostrarNombre(ByVal Control As Control, ByVal Label As Control, ByVal DB As SW.__DB) As Boolean
        Try
            Label.Tag = DB

            AddHandler Control.TextChanged, AddressOf ControlSql_TextChanged
            AddHandler Control.Leave, AddressOf ControlSql_Leave
            ControlSql_Leave(Control, New EventArgs)
            Return True

        Catch ex As Exception
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Looks up a description for the code typed in the control and shows it in its LC_ label.
    ''' </summary>
    Public Shared Sub ControlSql_Leave(sender As Object, e As EventArgs)
        Try
            Dim ControlActual As Control = sender
            Dim LabelConNombre As Control
            Dim tagSql As String = ""
            Dim tagNom As String = ""
            ' tagNom and tagSql are filled from the control's Tag by DimeValoresTag and are then
            ' used as the field name and the SQL template.
            DimeValoresTag(ControlActual.Tag, Nothing, tagNom, TiposEditor.SinDefinir, "", TiposDatos.Texto, 0, True, "", tagSql)

            ' Searches the whole form, nested containers included. If no LC_ label exists,
            ' indexing (0) throws, the catch ends the handler and nothing changes.
            LabelConNombre = ControlActual.FindForm.Controls.Find("LC_" & tagNom, True)(0)

            ' An empty code or a missing SQL template clears the label instead of querying.
            If ControlActual.Text = "" Or tagSql = "" Then
                LabelConNombre.Text = ""
            Else
                ' The placeholder "{{name}}" is replaced by the typed text, with single quotes
                ' doubled so the text stays inside a quoted SQL literal. For example, with name
                ' Cliente and text O'Neil, "Cod='{{Cliente}}'" becomes "Cod='O''Neil'".
                tagSql = tagSql.Replace("{{" & tagNom & "}}", ControlActual.Text.Replace("'", "''"))
                LabelConNombre.Text = DirectCast(LabelConNombre.Tag, SW.__DB).DimeValorCampo(tagSql)
            End If


            ControlActual = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' While the user types, the label is cleared so it never shows the description of an older
    ''' code; Leave fills it again.
    ''' </summary>
    Public Shared Sub ControlSql_TextChanged(sender As Object, e As EventArgs)
        Try
            Dim ControlActual As Control = sender
            Dim LabelConNombre As Control
            Dim tagSql As String = ""

            ' tagSql takes the same argument position that ControlSql_Leave uses for tagNom, so
            ' here it holds the control's name and is used to find "LC_" plus that name.
            DimeValoresTag(ControlActual.Tag, Nothing, tagSql, TiposEditor.SinDefinir, "", TiposDatos.Texto, 0, True, "", "")

            LabelConNombre = ControlActual.FindForm.Controls.Find("LC_" & tagSql, True)(0)
            LabelConNombre.Text = ""

            ControlActual = Nothing
        Catch ex As Exception
        End Try
    End Sub



End Class
