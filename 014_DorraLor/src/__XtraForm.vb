' Saves and restores a form's layout and control values, and binds form controls to DataRow
' columns. GuardarEstado walks the control tree into a four-column DataTable of control name, type
' label, property and value. AplicarEstado writes such rows back by finding controls by name, so
' both sides must agree on the property names Text, Checked, Width, Height, Left and Top. The
' nested __Datos class links controls to columns through their Tag, written as prefix, dot,
' column. Rellenar copies row values into matching controls while the shared Rellenando flag is
' raised. AsignarValores later gathers only the controls whose ForeColor is red into an assignment
' string and into the Campos and Valores arrays.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports DevExpress
Imports DevExpress.XtraEditors
Imports StrExtensiones

''' <summary>
''' Holds only shared members plus the nested __Datos class, so none of the state helpers need an
''' instance.
''' </summary>
Public Class __XtraForm

    ''' <summary>Obtiene una tabla con el estado de los controles del formulario</summary>
    Public Shared Function GuardarEstado(ByVal Formulario As Form) As DataTable
        ' Columns added by name only are string columns, so every saved value is text and
        ' AplicarEstado converts it back.
        Dim DT As New DataTable

        DT.TableName = "Estado"
        With DT.Columns
            .Add("Control")
            .Add("Tipo")
            .Add("Propiedad")
            .Add("Valor")
        End With

        ' These rows use the form's own Name, which AplicarEstado recognises in order to send size
        ' and position to the form instead of searching its children.
        GuardarPropiedad(DT, Formulario.Name, "Form", "Width", Formulario.Width.ToString)
        GuardarPropiedad(DT, Formulario.Name, "Form", "Height", Formulario.Height.ToString)
        GuardarPropiedad(DT, Formulario.Name, "Form", "Left", Formulario.Left.ToString)
        GuardarPropiedad(DT, Formulario.Name, "Form", "Top", Formulario.Top.ToString)

        ' Child controls are added after the four form rows, in the order of the control tree.
        GuardarControles(Formulario, DT)

        Return DT
    End Function

    Private Shared Function GuardarPropiedad(ByVal DT As DataTable, ByVal NombreControl As String, _
                                                     ByVal Tipo As String, ByVal Propiedad As String, _
                                                     ByVal Valor As String) As Boolean
        ' ----------------------------------------------------------------------------
        ' Objeto  : Grabar Propiedades
        ' Objetivo: Guarda una propiedad en la tabla
        ' ----------------------------------------------------------------------------
        DT.Rows.Add(New Object() {NombreControl, Tipo, Propiedad, Valor})
        ' The result carries no information; the callers here discard it.
        Return True
        ' ----------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Walks the tree depth first and adds at most one row per leaf control.
    ''' </summary>
    Private Shared Function GuardarControles(ByVal Padre As Control, ByVal DT As DataTable) As Boolean
        ' ----------------------------------------------------------------------------
        ' Objeto  : Grabar Propiedades
        ' Objetivo: Guarda las propiedades de los controles
        ' ----------------------------------------------------------------------------
        For Each C_Control As Control In Padre.Controls
            ' A control that has children is only descended into, so its own Text is never
            ' recorded and only its descendants contribute rows.
            If C_Control.HasChildren Then
                GuardarControles(C_Control, DT)
            Else
                ' The order of checks matters. In DevExpress, CalcEdit, DateEdit and ComboBoxEdit
                ' derive from ButtonEdit, which derives from TextEdit, so the specific types come
                ' first or they would be labelled DX.ButtonEdit or DX.TextEdit.
                If TypeOf C_Control Is TextBox Then
                    GuardarPropiedad(DT, C_Control.Name, "TextBox", "Text", C_Control.Text)

                ElseIf TypeOf C_Control Is ComboBox Then
                    GuardarPropiedad(DT, C_Control.Name, "ComboBox", "Text", C_Control.Text)

                ElseIf TypeOf C_Control Is CalcEdit Then
                    GuardarPropiedad(DT, C_Control.Name, "DX.CalcEdit", "Text", C_Control.Text)
                ElseIf TypeOf C_Control Is DateEdit Then
                    GuardarPropiedad(DT, C_Control.Name, "DX.DateEdit", "Text", C_Control.Text)
                ElseIf TypeOf C_Control Is ComboBoxEdit Then
                    GuardarPropiedad(DT, C_Control.Name, "DX.ComboBoxEdit", "Text", C_Control.Text)
                ElseIf TypeOf C_Control Is Button Then

                ElseIf TypeOf C_Control Is Label Then
                    GuardarPropiedad(DT, C_Control.Name, "Label", "Text", C_Control.Text)

                ElseIf TypeOf C_Control Is CheckBox Then
                    ' In Visual Basic, True converts to -1, so Math.Abs turns Checked into "1",
                    ' and False into "0".
                    GuardarPropiedad(DT, C_Control.Name, "CheckBox", "Checked", Math.Abs(CType(CType(C_Control, CheckBox).Checked, Integer)).ToString)
                ElseIf TypeOf C_Control Is CheckEdit Then
                    GuardarPropiedad(DT, C_Control.Name, "DX.CheckEdit", "Checked", Math.Abs(CType(CType(C_Control, CheckEdit).Checked, Integer)).ToString)
                ElseIf TypeOf C_Control Is ButtonEdit Then
                    GuardarPropiedad(DT, C_Control.Name, "DX.ButtonEdit", "Text", C_Control.Text)
                ElseIf TypeOf C_Control Is TextEdit Then
                    GuardarPropiedad(DT, C_Control.Name, "DX.TextEdit", "Text", C_Control.Text)
                End If
            End If
        Next
        ' ----------------------------------------------------------------------------
    End Function

    ''' <summary>Aplica el estado guardado con GuardarEstado</summary>
    Public Shared Function AplicarEstado(ByVal Formulario As Form, ByVal DT As DataTable) As Boolean
        ' The outer Try only catches failures outside the per-row handling, such as DT being
        ' Nothing.
        Try
            Dim DR As DataRow

            ' Each row is applied on its own, so a bad row does not stop the rows after it.
            For Each DR In DT.Rows
                Try
                    Dim NombreControl As String = DR(0).ToString
                    Dim Tipo As String = DR(1).ToString
                    Dim Propiedad As String = DR(2).ToString
                    Dim Valor As String = DR(3).ToString

                    Dim Control As Control

                    ' A row carrying the form's name is applied to the form itself, which is how
                    ' the Width, Height, Left and Top rows reach it.
                    If NombreControl = Formulario.Name Then
                        Control = Formulario
                    Else
                        ' Find with searchAllChildren set to True searches the whole tree and the
                        ' first match is used. If no control has that name, indexing the empty
                        ' array throws, the row's Catch swallows it, and the row is skipped.
                        Control = Formulario.Controls.Find(NombreControl, True)(0)
                    End If

                    If Not (Control Is Nothing) Then
                        ' Text is applied to any control found, whatever its saved type label.
                        If Propiedad = "Text" Then
                            Control.Text = Valor
                        ElseIf Propiedad = "Checked" Then
                            ' Checked is applied only when both the saved type label and the
                            ' actual control type are check controls.
                            If Tipo = "CheckBox" OrElse Tipo = "DX.CheckEdit" Then
                                If TypeOf Control Is CheckBox Then
                                    CType(Control, CheckBox).Checked = Valor.A_Boolean
                                ElseIf TypeOf Control Is CheckEdit Then
                                    CType(Control, CheckEdit).Checked = Valor.A_Boolean
                                End If
                            End If
                        ElseIf Propiedad = "Width" Then
                            ' The position and size branches work on any control, though
                            ' GuardarEstado writes these properties only for the form.
                            Control.Width = Valor.A_Integer
                        ElseIf Propiedad = "Height" Then
                            Control.Height = Valor.A_Integer
                        ElseIf Propiedad = "Left" Then
                            Control.Left = Valor.A_Integer
                        ElseIf Propiedad = "Top" Then
                            Control.Top = Valor.A_Integer
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next

            Return True
        Catch ex As Exception
            ' A failure outside the row loop is reported as False, while failed rows inside it
            ' still allow True.
            Return False
        End Try
    End Function

    ''' <summary>Clase de Datos para formularios</summary>
    Public Class __Datos
        ''' <summary>
        ''' Owns the Rellenando flag that Rellenar raises and CheckEdit_Rojo_EditValueChanged reads.
        ''' </summary>
        Private _Eventos As SW.Form.__Eventos
        ''' <summary>
        ''' The root control given to the constructor, which it fills and passes to the event
        ''' helpers.
        ''' </summary>
        Private _Formulario As Control
        ''' <summary>
        ''' When empty, each Tag is used whole as the column name. Otherwise only tags beginning
        ''' with this prefix and a dot are bound.
        ''' </summary>
        Private _Prefijo As String
        ''' <summary>
        ''' The source row. Rellenar returns False while it is Nothing.
        ''' </summary>
        Private _DR As DataRow

        ''' <summary>Si está en el proceso de rellenar (no se lanza el evento change)</summary>
        Public ReadOnly Property Rellenando As Boolean
            Get
                Return _Eventos.Rellenando
            End Get
        End Property

        ''' <summary>Rellena una forma desde un DataRow, es recursivo</summary>
        ''' <param name="ControlPadre">Control propietario de los controles o el formulario propiamente dicho (For Each Control In This.Controls)</param>
        ''' <returns>Devuelve verdadero si no ha originado ningún error</returns>
        Public Function Rellenar(ByRef ControlPadre As Control) As Boolean
            ' The previous value is kept so a nested call restores True on exit, and only the
            ' outermost call restores the original state.
            Dim RellenandoPrevio As Boolean = _Eventos.Rellenando
            Try
                Dim Campo As String
                Dim Valor As String
                Dim TipoControlOK As Boolean

                ' The early return happens before the flag is changed, although Finally still
                ' restores it.
                If _DR Is Nothing Then Return False

                ' Change handlers read this flag so that values written by the fill are not
                ' marked as edits. Finally restores its previous value on every exit.
                _Eventos.Rellenando = True

                For Each Cnt As Control In ControlPadre.Controls
                    Campo = ""
                    TipoControlOK = False

                    ' The set of text-like controls handled here. In DevExpress, SearchLookUpEdit
                    ' is also a ButtonEdit and a TextEdit, so it is tested before them.
                    If TypeOf Cnt Is TextBox Then : TipoControlOK = True
                    ElseIf TypeOf Cnt Is ComboBox Then : TipoControlOK = True
                    ElseIf TypeOf Cnt Is StrSearchLookupEdit Then : TipoControlOK = True
                    ElseIf TypeOf Cnt Is SearchLookUpEdit Then : TipoControlOK = True
                    ElseIf TypeOf Cnt Is ButtonEdit Then : TipoControlOK = True
                    ElseIf TypeOf Cnt Is TextEdit Then : TipoControlOK = True
                    End If

                    If TipoControlOK Then
                        ' A text-like control with no Tag is left alone and not descended into.
                        If Cnt.Tag IsNot Nothing Then
                            Valor = ""
                            Campo = Cnt.Tag.ToString

                            If Campo <> "" Then
                                'Sólo asignamos los campos donde el prefijo corresponda a esta tabla (Ver clase datos)
                                If _Prefijo <> "" Then
                                    Dim LenPref As Integer = _Prefijo.Length
                                    ' The tag is expected as prefix, dot, field. With prefix
                                    ' "CLI" and tag "cli.Nombre", RefPrefijo is "cli." and
                                    ' matches case-insensitively, and Campo becomes "Nombre".
                                    ' A tag shorter than the prefix plus one character is
                                    ' skipped, and the fill goes on with the next control.
                                    If Campo.Length < LenPref + 1 Then Continue For
                                    Dim RefPrefijo As String = Campo.Substring(0, LenPref + 1)

                                    Campo = Campo.Substring(LenPref + 1)

                                    ' A tag with another prefix is skipped, so the control
                                    ' keeps its current value.
                                    If RefPrefijo.ToUpper <> _Prefijo.ToUpper & "." Then Continue For
                                    ' DataRow.Item with an unknown column name throws. The outer
                                    ' Catch then shows the error and abandons the rest of this
                                    ' level.
                                    Valor = _DR.Item(Campo).ToString
                                Else 'Asignamos todos los valores
                                    ' With no prefix, the whole tag must be a column name of the
                                    ' row.
                                    Valor = _DR.Item(Campo).ToString
                                End If

                                'Si el tipo de dato es DateTime, quitamos la hora 0:00:00
                                If InStr(Valor, "0:00:00") > 0 Then
                                    ' Finding the text alone is not enough, because "10:00:00"
                                    ' also contains "0:00:00". The column must be DateTime and the
                                    ' time must be exactly midnight before the text is removed.
                                    ' The space before it stays in Valor.
                                    Dim TipoCampo = _DR.Table.Columns(Campo).DataType

                                    If TipoCampo = Type.GetType("System.DateTime") AndAlso CDate(_DR.Item(Campo)).TimeOfDay = TimeSpan.Zero Then
                                        Valor = Valor.Replace("0:00:00", "")
                                    Else
                                        'Si es otro tipo de datos, no hay que hacer nada
                                    End If
                                End If

                                If TypeOf Cnt Is TextBox Then
                                    CType(Cnt, TextBox).Text = Valor

                                ElseIf TypeOf Cnt Is ComboBox Then
                                    Dim Combo As ComboBox = CType(Cnt, ComboBox)

                                    ' Situar reports whether it could select the value. If it
                                    ' could not, the text is written directly and any error from
                                    ' that is ignored.
                                    If Not SW.Form.Control.Combo.Situar(Combo, Valor) Then
                                        Try : Cnt.Text = Valor : Catch : End Try
                                    End If
                                ElseIf TypeOf Cnt Is StrSearchLookupEdit Then
                                    ' The value is given as a string, not converted to the
                                    ' column's type.
                                    CType(Cnt, StrSearchLookupEdit).EditValue = Valor
                                ElseIf TypeOf Cnt Is SearchLookUpEdit Then
                                    ClXtraEditors.SearchLookupEdit.Situar(CType(Cnt, SearchLookUpEdit), Valor)
                                ElseIf TypeOf Cnt Is ButtonEdit Then
                                    Cnt.Text = Valor
                                ElseIf TypeOf Cnt Is TextEdit Then
                                    Cnt.Text = Valor
                                Else
                                    Throw New Exception("Control incorrecto")
                                End If
                            End If
                        End If
                    ElseIf TypeOf Cnt Is CheckBox Then
                        ' Check boxes follow the same tag and prefix rules as text controls. A tag
                        ' with another prefix leaves the box unchanged.
                        If Cnt.Tag IsNot Nothing Then
                            ' Se rellena como un TextBox normal, pero aquí leemos el Checked
                            Campo = Cnt.Tag.ToString

                            If Campo <> "" Then
                                'Sólo asignamos los campos donde el prefijo corresponda a esta tabla (Ver clase datos)
                                If _Prefijo <> "" Then
                                    Dim LenPref As Integer = _Prefijo.Length
                                    If Campo.Length < LenPref + 1 Then Continue For
                                    Dim RefPrefijo As String = Campo.Substring(0, LenPref + 1)

                                    Campo = Campo.Substring(LenPref + 1)

                                    If RefPrefijo.ToUpper = _Prefijo.ToUpper & "." Then
                                        CType(Cnt, CheckBox).Checked = SL.__DB.__A_Boolean(_DR.Item(Campo))
                                    End If
                                Else 'Asignamos todos los valores
                                    CType(Cnt, CheckBox).Checked = SL.__DB.__A_Boolean(_DR.Item(Campo))
                                End If
                            End If
                        End If
                    ElseIf TypeOf Cnt Is CheckEdit Then
                        ' CheckEdits are bound like check boxes, and the colouring handler is
                        ' attached even when the prefix does not match.
                        If Cnt.Tag IsNot Nothing Then
                            ' Se rellena como un TextBox normal, pero aquí leemos el Checked
                            Campo = Cnt.Tag.ToString

                            If Campo <> "" Then
                                'Sólo asignamos los campos donde el prefijo corresponda a esta tabla (Ver clase datos)
                                If _Prefijo <> "" Then
                                    Dim LenPref As Integer = _Prefijo.Length
                                    If Campo.Length < LenPref + 1 Then Continue For
                                    Dim RefPrefijo As String = Campo.Substring(0, LenPref + 1)

                                    Campo = Campo.Substring(LenPref + 1)

                                    If RefPrefijo.ToUpper = _Prefijo.ToUpper & "." Then
                                        CType(Cnt, CheckEdit).Checked = SL.__DB.__A_Boolean(_DR.Item(Campo))
                                    End If
                                Else 'Asignamos todos los valores
                                    CType(Cnt, CheckEdit).Checked = SL.__DB.__A_Boolean(_DR.Item(Campo))
                                End If

                                ' The handler is attached only to tagged CheckEdits, and it is
                                ' removed first so each control keeps a single one.
                                RemoveHandler CType(Cnt, CheckEdit).EditValueChanged, AddressOf CheckEdit_Rojo_EditValueChanged
                                AddHandler CType(Cnt, CheckEdit).EditValueChanged, AddressOf CheckEdit_Rojo_EditValueChanged
                            End If
                        End If
                    Else
                        ' Any other control, such as a panel, label or button, is descended into.
                        ' The nested result is ignored, and its own Catch reports its errors.
                        Rellenar(Cnt)
                    End If
                Next

                Return True

            Catch ex As Exception
                ' The error is shown to the user and filling stops at this level. Controls already
                ' filled keep their new values.
                SW.Util.MostrarError(ex, "")
                Return False
            Finally
                _Eventos.Rellenando = RellenandoPrevio
            End Try
        End Function

        ''' <summary>Obtiene el string de asociación de valores y opcionalmente asigna cada uno a una tabla de Datos Foreign</summary>
        Public Function AsignarValores(ByRef ControlPadre As Control, ByVal Tabla As String, ByVal Base As SW.__DB, Optional ByRef Campos As String() = Nothing, Optional ByRef Valores As Object() = Nothing) As String
            ' Local to each call, it decides whether the next item is preceded by a space (first
            ' item) or a comma.
            Dim HayValores As Boolean

            Try
                Dim CadFinal As String, Tag As String

                CadFinal = ""

                For Each Cnt As Control In ControlPadre.Controls
                    ' Controls with no Tag are treated as containers and searched recursively in
                    ' the Else branch below.
                    If Cnt.Tag IsNot Nothing Then
                        Tag = Cnt.Tag.ToString

                        ' A control whose Tag is an empty string is neither collected nor
                        ' searched.
                        If Tag <> "" Then
                            ' Prefijo del Tag
                            Dim Campo As String = "", Valor As String

                            ' A tag without a dot leaves Campo empty, so it matches only when
                            ' _Prefijo is empty.
                            If InStr(Tag, ".") <> 0 Then
                                Campo = SL.Datos.VCad(Tag, ".")
                            End If

                            ' The comparison ignores case.
                            If (_Prefijo.ToUpper = Campo.ToUpper) Then
                                ' Red marks a changed value. CheckEdit_Rojo_EditValueChanged sets
                                ' it on changes made outside a fill.
                                If Cnt.ForeColor = Color.Red Then ' Sólo si ha sido modificado el valor:
                                    Valor = ""

                                    If TypeOf Cnt Is TextBox Then
                                        Valor = Cnt.Text

                                    ElseIf TypeOf Cnt Is ComboBox Then
                                        Valor = Cnt.Text
                                        Valor = SL.Datos.VCad(Valor, "")

                                    ElseIf TypeOf Cnt Is CheckBox Then
                                        ' Checked becomes "1" or "0", the same encoding that
                                        ' GuardarControles uses.
                                        Valor = Format(Math.Abs(CType(CType(Cnt, CheckBox).Checked, Integer)), "")

                                    ElseIf TypeOf Cnt Is CheckEdit Then
                                        Valor = Format(Math.Abs(CType(CType(Cnt, CheckEdit).Checked, Integer)), "")

                                    ElseIf TypeOf Cnt Is StrSearchLookupEdit Then
                                        Valor = CType(Cnt, StrSearchLookupEdit).ValorCodigo

                                    ElseIf TypeOf Cnt Is SearchLookUpEdit Then
                                        Valor = ClXtraEditors.SearchLookupEdit.ValorSeleccionado(CType(Cnt, SearchLookUpEdit))

                                    ElseIf TypeOf Cnt Is RadioButton Then
                                        ' The marker stops the generic append below. A checked
                                        ' radio button adds its bare tag with no "=value".
                                        Valor = "~rb001~"

                                        If CType(Cnt, RadioButton).Checked Then
                                            If Not HayValores Then
                                                CadFinal += " " : HayValores = True
                                            Else
                                                CadFinal += ","
                                            End If

                                            CadFinal += Cnt.Tag.ToString
                                        End If

                                    ElseIf TypeOf Cnt Is ButtonEdit Then
                                        Valor = Cnt.Text

                                    ElseIf TypeOf Cnt Is TextEdit Then
                                        Valor = Cnt.Text
                                    End If

                                    ' Separators work like this: the first item gives " tag=value
                                    ' " and each later item adds a comma first, giving " a=1 , b=2
                                    ' ".
                                    If Valor <> "~rb001~" Then
                                        If Not HayValores Then
                                            CadFinal += " " : HayValores = True
                                        Else
                                            CadFinal += ","
                                        End If

                                        Dim TipoCampo As SL.Datos.TiposBasicos, TamañoCampo As Integer
                                        ' FormateaValor receives the table, the full tag and the
                                        ' text, and its result becomes the right side of the
                                        ' assignment. TipoCampo, as passed through this call,
                                        ' decides how Valor2 is typed below.
                                        Dim FormatoSQL = CType(Base.Info, SL.__DB.__Info).FormateaValor(Tabla, Tag, Valor, True, True, Nothing, TipoCampo, TamañoCampo)
                                        CadFinal += Tag & "=" & FormatoSQL & " "

                                        ' Incrementar Campos y Valores
                                        Dim Valor2

                                        ' Numbers and booleans are converted with the
                                        ' StrExtensiones helpers. Any type not listed here keeps
                                        ' the text.
                                        If TipoCampo = SL.Datos.TiposBasicos.Numero Then

                                            Valor2 = Valor.A_Double

                                        ElseIf TipoCampo = SL.Datos.TiposBasicos.Booleano Then
                                            Valor2 = Valor.A_Boolean()

                                        ElseIf TipoCampo = SL.Datos.TiposBasicos.Fecha Then
                                            If IsDate(Valor) Then
                                                Valor2 = CDate(Valor)
                                            Else
                                                ' Text that is not a date is passed on as the string
                                                ' "NULL", not as a date.
                                                Valor2 = "NULL"
                                            End If
                                        Else
                                            Valor2 = Valor
                                        End If

                                        ' Campos and Valores are ByRef at every level, so nested
                                        ' calls add to the same arrays the caller sees.
                                        SL.__DB.__CV_Incrementar(Campos, Valores, Tag, Valor2, -1, Nothing, False)

                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' The nested call starts with its own HayValores, so a non-empty result
                        ' already begins with a space.
                        Dim Str As String = AsignarValores(Cnt, Tabla, Base, Campos, Valores)

                        If Str <> "" Then
                            If Not HayValores Then
                                CadFinal += Str : HayValores = True
                            Else
                                ' Joined results look like " a=1 , b=2 ". The comma sits before
                                ' the nested string's leading space.
                                CadFinal += "," & Str
                            End If
                        End If
                    End If
                Next

                Return CadFinal

            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                ' On error the partial string is dropped. A parent call then sees "" and adds
                ' nothing for this branch.
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Attached only by Rellenar, to tagged CheckEdits.
        ''' </summary>
        Private Sub CheckEdit_Rojo_EditValueChanged(sender As Object, e As EventArgs)
            Try
                Dim Chk As CheckEdit = CType(sender, CheckEdit)

                ' Values written during a fill leave the colour unchanged, so they are not
                ' collected as edits by AsignarValores.
                If Not Rellenando Then
                    Chk.ForeColor = Color.Red
                End If

                ' The tooltip is updated on every change, whether or not a fill is running.
                If Chk.EditValue Is Nothing Then
                    Chk.ToolTip = "No se ha seleccionado ningún valor"
                Else
                    Chk.ToolTip = Chk.EditValue.ToString & " - " & Chk.Text
                End If

                Chk = Nothing
            Catch
            End Try
        End Sub

        ''' <summary>Constructor</summary>
        ''' <param name="Prefijo_">Prefijo para la localización de los controles (Tabla.)</param>
        ''' <param name="DR_">DataRow</param>
        Public Sub New(ByVal Formulario_ As Control, ByVal Prefijo_ As String, _
                       Optional ByVal DR_ As DataRow = Nothing, Optional ByVal LabelTag As Windows.Forms.ToolStripStatusLabel = Nothing, _
                       Optional ByVal OmitirRellenar As Boolean = False, Optional ByVal OmitirEventos As Boolean = False)
            ' The constructor stores the settings, optionally fills from the row, then wires the
            ' event helpers in that order.
            _Formulario = Formulario_
            _Prefijo = Prefijo_
            _DR = DR_

            ' This must exist before Rellenar, which reads and writes its Rellenando flag.
            _Eventos = New SW.Form.__Eventos

            ' The fill runs only when a row was given and OmitirRellenar is False.
            If Not OmitirRellenar Then
                If _DR IsNot Nothing Then
                    Rellenar(_Formulario)
                End If
            End If

            ' Eventos y configuración
            If Not OmitirEventos Then
                With _Eventos
                    .EtiquetaTag = LabelTag
                    ' The flag is cleared explicitly before the helpers are wired, whatever state
                    ' the fill left it in.
                    .Rellenando = False

                    ' The helpers receive the root control after the fill has run, so the values
                    ' written by the fill come before this wiring.
                    .ColocarRojoAlCambiar(_Formulario, True)
                    .Enter_SelectAll(_Formulario)
                    .Enter_ColocaTextoCampo(_Formulario)
                    .KeyDown_TabConEnter(_Formulario)
                End With
            End If

        End Sub

    End Class

End Class
