' Builds Windows Forms windows at run time from form definitions held in four tables
' (FORM_Formularios, FORM_Controles, FORM_Propiedades, FORM_Eventos), and runs the small actions
' those definitions attach to events. A StrForm stands for one form row; its nested __Controles
' object reads and caches the control, property and event rows, and also edits, reorders, clones
' and deletes them. FormularioGenerar walks the control tree through GeneraControles, which
' creates each object, applies its property rows and then its event rows, and writes each event
' action as a line in the object's Tag. When an event fires, EjecutarEvento reads the action back
' from that Tag. User edits are marked by a LightYellow background that Aceptar later collects
' into CamposValores, while Rellenar fills controls from SQL lines in the Variables array.
' Construction loads the form row; the event actions, lookups, filling and collection all start
' from z_FormGenerado, so they need FormularioGenerar to have run first.
Imports StrControles
Imports SL
Imports SW
Imports StrExtensiones.Extensiones

''' <summary>
''' Holds one form definition, the two connections used for definitions and data, the window built
''' from it, and the variable lines that drive conditions and filling.
''' </summary>
Public Class StrForm

#Region "VARIABLES"

    ''' <summary>
    ''' Key of the FORM_Formularios row, set by Iniciar and used by every per-form query, by Clonar,
    ''' Borrar and Actualizar. Changing it through Id does not reach Controles, which keeps the id
    ''' it was given in Iniciar.
    ''' </summary>
    Private _Id As Integer
    ''' <summary>
    ''' Connection holding the definition tables; all reads and writes of forms, controls,
    ''' properties and events go through it.
    ''' </summary>
    Private _DB_Forms As SW.__DB
    ''' <summary>
    ''' Connection for fill queries and instance condition checks; Iniciar sets it to _DB_Forms when
    ''' no data connection is passed.
    ''' </summary>
    Private _DB_Datos As SW.__DB

    ''' <summary>
    ''' Row access for this form's controls, created in Iniciar; it loads its tables only when first
    ''' read.
    ''' </summary>
    Public Controles As __Controles
    ''' <summary>
    ''' Window built by the last FormularioGenerar call. Control lookups, event actions, filling and
    ''' field collection all start from it.
    ''' </summary>
    Public z_FormGenerado As System.Windows.Forms.Form

    ''' <summary>
    ''' Caller lines such as "Nivel:1" or "SQL:1:SELECT ...", read with DimeValorVariable,
    ''' substituted into conditions and scanned by _Evt_Rellenar. May be Nothing, which lookups
    ''' treat as an empty list.
    ''' </summary>
    Private _Variables() As String
    ''' <summary>
    ''' Two-row table built by ObtenerCamposValores: row 0 holds field names, row 1 their values,
    ''' one column per changed control. The field index is the second dimension because ReDim
    ''' Preserve can only grow the last one.
    ''' </summary>
    Private _CamposValores(,) As String
    ''' <summary>
    ''' Number of columns of _CamposValores actually filled; the array keeps one empty column when
    ''' nothing changed.
    ''' </summary>
    Private _NCampos As Integer
    ''' <summary>
    ''' True while _Evt_Rellenar writes into controls, so Campo_TextChanged does not mark those
    ''' writes as user edits.
    ''' </summary>
    Private _Rellenando As Boolean
    ''' <summary>
    ''' Set by the first edit of a tracked field and cleared after every fill.
    ''' </summary>
    Private _HayCambios As Boolean
    ''' <summary>
    ''' Timer built from a TIMER row. It is never placed in a container, so it is kept here for
    ''' Control_Tick and for "Timer" targets in Propiedad: actions; with several TIMER rows only the
    ''' last one built stays.
    ''' </summary>
    Private _Timer As System.Windows.Forms.Timer

#End Region 'VARIABLES

    ''' <summary>
    ''' Exposes the array as last built by _Evt_Aceptar; it lists only fields the user changed.
    ''' </summary>
    Public ReadOnly Property CamposValores As String(,)
        Get
            Return _CamposValores
        End Get
    End Property

    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            _Id = value
        End Set
    End Property

    ''' <summary>
    ''' Loads the form row by id, then stores Variables. Iniciar throws when the row is missing, so
    ''' an unknown id never yields an object.
    ''' </summary>
    Public Sub New(DB_Forms As SW.__DB, DB_Datos As SW.__DB, DatoId As Integer, Optional Variables() As String = Nothing)
        Iniciar(DB_Forms, DB_Datos, DatoId)
        _Variables = Variables
    End Sub

    ''' <summary>
    ''' Resolves Codigo to the IdForm of the first matching row, then loads it like the id
    ''' constructor but without variables, so conditions see an empty list and every {name} becomes
    ''' empty.
    ''' </summary>
    Public Sub New(DB_Forms As SW.__DB, DB_Datos As SW.__DB, DatoCodigo As String)
        Dim Sql As String
        Dim DT As DataTable
        Dim DR As DataRow
        Dim IdRegistro As Integer

        Sql = "SELECT IdForm FROM FORM_Formularios WHERE Codigo=" & DB_Forms.SQL.PonComillas(DatoCodigo)
        DT = DB_Forms.DataTable(Sql, Nothing, "Table", False)
        ' Both a failed query and an empty result end here with the same exception.
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Throw New Exception("Registro no encontrado Codigo=" & DatoCodigo.ToString)
        DR = DT.Rows(0)
        IdRegistro = DB_Forms.A_Integer(DR(0))
        Iniciar(DB_Forms, DB_Datos, IdRegistro)
        DR = Nothing
    End Sub

    ''' <summary>
    ''' Only checks that the row exists; none of its columns are read. DB_Datos falls back to
    ''' DB_Forms. Controles gets the id and connection and loads its rows lazily. Returns True or
    ''' throws.
    ''' </summary>
    Private Function Iniciar(DB_Forms As SW.__DB, DB_Datos As SW.__DB, DatoId As Integer) As Boolean
        Dim Sql As String
        Dim DT As DataTable
        Dim DR As DataRow

        Sql = "SELECT * FROM FORM_Formularios WHERE IdForm=" & DatoId.ToString
        DT = DB_Forms.DataTable(Sql, Nothing, "Table", False)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Throw New Exception("Registro no encontrado IdForm=" & DatoId.ToString)
        DR = DT.Rows(0)

        _DB_Forms = DB_Forms
        If DB_Datos Is Nothing Then
            _DB_Datos = DB_Forms
        Else
            _DB_Datos = DB_Datos
        End If

        _Id = DatoId

        Controles = New __Controles
        Controles.Id = DatoId
        Controles.DB_Forms = _DB_Forms

        Return True
    End Function

    ''' <summary>
    ''' Looks up one of this form's variables. With the default "=" a name "Nivel" matches a line
    ''' "Nivel=2"; FormularioGenerar passes ":" to read "Nivel:2".
    ''' </summary>
    Public Function DimeValorVariable(Variable As String, Optional Operador As String = "=") As String
        Return DimeValorVariable(_Variables, Variable, Operador)
    End Function

    ''' <summary>
    ''' Same lookup over the lines of an object's Tag, e.g. Tag line "Campo:Nombre" with Variable
    ''' "Campo" and ":" gives "Nombre".
    ''' </summary>
    Public Function DimeValorVariableTag(Ctl As Object, Variable As String, Optional Operador As String = ":") As String
        Return DimeValorVariable(DimeVariablesTag(Ctl), Variable, Operador)
    End Function

    ''' <summary>
    ''' Returns the text after "name+operator" on the first matching line, ignoring letter case.
    ''' Example: lines {"Nivel:1"}, Variable "Nivel", ":" give Longitud 6, "NIVEL:" matches and "1"
    ''' is returned. The prefix length counts one character for the operator, so only a
    ''' single-character Operador can match. A Nothing list, an empty name or no match give an empty
    ''' string.
    ''' </summary>
    Public Shared Function DimeValorVariable(Variables() As String, Variable As String, Optional Operador As String = "=") As String
        If Variables Is Nothing Then Return ""
        Dim Valor As String
        Dim Longitud As Integer

        If Variable <> "" Then
            Longitud = Variable.Length + 1
            For Each Valor In Variables
                ' Lines shorter than the prefix are skipped so Substring cannot run past their
                ' end.
                If Valor.Length >= Longitud Then
                    If Valor.Substring(0, Longitud).ToUpper = Variable.ToUpper & Operador Then
                        Return Valor.Substring(Longitud)
                    End If
                End If
            Next
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Splits a Control's or ToolStripItem's Tag into lines, accepting CRLF and LF alike. Any other
    ''' object, such as a Timer, and an empty Tag give Nothing, which DimeValorVariable treats as no
    ''' variables.
    ''' </summary>
    Public Shared Function DimeVariablesTag(Ctl As Object) As String()
        Dim Str As String = ""

        If TypeOf Ctl Is Control Then
            Dim Ctrl As Control = Ctl
            If Ctrl.Tag IsNot Nothing Then Str = Ctrl.Tag.ToString
            Ctrl = Nothing
        ElseIf TypeOf Ctl Is ToolStripItem Then
            Dim TSI As ToolStripItem = Ctl
            If TSI.Tag IsNot Nothing Then Str = TSI.Tag.ToString
            TSI = Nothing
        End If

        If Str <> "" Then
            Str = Str.Replace(vbCrLf, vbLf)
            Dim Vars() As String = Str.Split(vbLf)
            Return Vars
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Campos is inserted as the column list, e.g. "Codigo,Nombre", and the values of this form's
    ''' row are returned; errors are rethrown.
    ''' </summary>
    Public Function DimeValorCampos(Campos As String) As Object()
        Dim Sql As String
        Dim Valores() As Object

        Try

            'Leer datos del formulario
            Sql = "SELECT " & Campos & " FROM FORM_Formularios "
            Sql &= " WHERE IdForm=" & _Id.ToString
            Valores = _DB_Forms.DimeValorCampos(Sql)
            Return Valores
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Click handler of the context-menu entry that FormularioGenerar adds for low Nivel values.
    ''' </summary>
    Private Sub ModificarFormulario_Click(sender As Object, e As EventArgs)
        WinPantallaEditar()
    End Sub

    ''' <summary>
    ''' F1 opens the designer; any error raised on the way is discarded.
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            Select Case e.KeyCode
                Case Keys.F1 : WinPantallaEditar()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the window from scratch on every call; the previous one is closed first, so its
    ''' handlers and field colours are not carried over. Top-level control rows, those with a NULL
    ''' parent, are generated with the new Form as parent, and a top-level FORM row styles that
    ''' window itself.
    ''' </summary>
    Public Function FormularioGenerar(Optional Mostrar As Boolean = False, Optional X As Integer = -1, Optional Y As Integer = -1) As System.Windows.Forms.Form

        If z_FormGenerado IsNot Nothing Then
            z_FormGenerado.Close()
            z_FormGenerado = Nothing
        End If

        z_FormGenerado = New System.Windows.Forms.Form

        GeneraControles(z_FormGenerado, 0)

        ' Nivel comes from a "Nivel:n" variable. "Nivel:0" or "Nivel:1" add a right-click entry
        ' that opens the designer; "Nivel:2", a non-numeric value or no such variable add nothing.
        Dim Nivel As String = DimeValorVariable("Nivel", ":")

        If IsNumeric(Nivel) AndAlso CInt(Nivel) <= 1 Then
            Dim CtxMenu As New System.Windows.Forms.ContextMenuStrip
            Dim CtxItem As ToolStripItem
            CtxItem = CtxMenu.Items.Add("Modificar formulario")
            AddHandler CtxItem.Click, New System.EventHandler(AddressOf ModificarFormulario_Click)
            z_FormGenerado.ContextMenuStrip = CtxMenu
        End If

        If Mostrar Then
            ' Either coordinate switches to manual placement and both are used, so X=100 with Y
            ' left at -1 places the window at (100, -1).
            If X <> -1 Or Y <> -1 Then
                z_FormGenerado.Location = New Point(X, Y)
                z_FormGenerado.StartPosition = FormStartPosition.Manual
            End If
            ' Show is modeless and returns at once; the same form is returned whether or not it
            ' was shown.
            z_FormGenerado.Show()
        End If

        Return z_FormGenerado

    End Function

    ''' <summary>
    ''' Maps a type name, in any letter case, to a new strip item; unknown names give Nothing. A
    ''' Nothing Tipo fails in ToUpper, the error is shown through MostrarError and Nothing is
    ''' returned as well.
    ''' </summary>
    Public Shared Function CrearToolStripItem(Tipo As String) As ToolStripItem
        Try
            Dim TSI As ToolStripItem
            Select Case Tipo.ToUpper
                Case "TOOLSTRIPMENUITEM" : TSI = New ToolStripMenuItem
                Case "TOOLSTRIPBUTTON" : TSI = New ToolStripButton
                Case "TOOLSTRIPLABEL" : TSI = New ToolStripLabel
                Case "TOOLSTRIPSPLITBUTTON" : TSI = New ToolStripSplitButton
                Case "TOOLSTRIPDROPDOWNBUTTON" : TSI = New ToolStripDropDownButton
                Case "TOOLSTRIPSEPARATOR" : TSI = New ToolStripSeparator
                Case "ToolStripComboBox".ToUpper : TSI = New ToolStripComboBox
                Case "ToolStripTextBox".ToUpper : TSI = New ToolStripTextBox
                Case "ToolStripProgressBar".ToUpper : TSI = New ToolStripProgressBar
                Case Else
                    Return Nothing
            End Select
            Return TSI
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a type name, in any letter case, to a new control or component. For strip containers
    ''' the same object also comes back through TS typed as ToolStrip. "TAB" is another name for
    ''' TABCONTROL; TIMER gives a component that is not a Control; empty and unknown names give
    ''' Nothing. Errors are rethrown.
    ''' </summary>
    Public Shared Function CrearControl(Tipo As String, Optional ByRef TS As ToolStrip = Nothing) As Object
        Try
            Dim Ctl As Object
            Select Case Tipo.ToUpper
                Case "FORM" : Ctl = New System.Windows.Forms.Form
                Case "BUTTON" : Ctl = New Button
                Case "TEXTBOX" : Ctl = New TextBox
                Case "LABEL" : Ctl = New Label
                Case "RADIOBUTTON" : Ctl = New RadioButton
                Case "CHECKBOX" : Ctl = New CheckBox
                Case "COMBOBOX" : Ctl = New ComboBox
                Case "LISTBOX" : Ctl = New ListBox
                Case "LISTVIEW" : Ctl = New ListView
                Case "TREEVIEW" : Ctl = New TreeView
                Case "STRGRID" : Ctl = New StrGrid
                Case "PICTUREBOX" : Ctl = New PictureBox
                Case "GROUPBOX" : Ctl = New GroupBox
                Case "PANEL" : Ctl = New Panel
                Case "TABCONTROL", "TAB" : Ctl = New TabControl
                Case "TABPAGE" : Ctl = New TabPage
                Case "TOOLSTRIP"
                    Ctl = New ToolStrip
                    TS = Ctl
                Case "STATUSSTRIP"
                    Ctl = New StatusStrip
                    TS = Ctl
                Case "MENUSTRIP"
                    Ctl = New MenuStrip
                    TS = Ctl
                Case "CONTEXTMENUSTRIP"
                    Ctl = New System.Windows.Forms.ContextMenuStrip
                    TS = Ctl
                Case "TOOLSTRIPDROPDOWN"
                    Ctl = New ToolStripDropDown
                    TS = Ctl
                Case "TIMER" : Ctl = New System.Windows.Forms.Timer
                Case "" : Ctl = Nothing
                Case Else : Ctl = Nothing
            End Select
            Return Ctl
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Decides by name alone: any name longer than nine characters that starts with "TOOLSTRIP" is
    ''' an item, except ToolStripDropDown, which is a container. "ToolStrip" has exactly nine
    ''' characters, so it and every non-matching name reach the end, where the function returns its
    ''' default False.
    ''' </summary>
    Private Shared Function TipoEsToolStripItem(Tipo As String) As Boolean
        Try
            If Tipo <> "" Then
                If Tipo.Length > 9 Then
                    If Tipo.Substring(0, 9).ToUpper = "TOOLSTRIP" Then
                        Select Case Tipo.ToUpper
                            Case "TOOLSTRIPDROPDOWN", "TOOLSTRIP"
                                Return False
                            Case Else : Return True
                        End Select
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Recursively builds the children of ControlPadre. IdForm 0 reads this form's cached rows; a
    ''' non-zero IdForm reads another form's rows fresh, which happens when a FORM row embeds one
    ''' form in another. Rows come ordered by IdPadre and Orden, so siblings are created in Orden
    ''' order. Always returns True.
    ''' </summary>
    Private Function GeneraControles(ControlPadre As Object, IdPadre As Integer, Optional IdForm As Integer = 0) As Boolean
        Dim DV As DataView

        If IdForm = 0 Then
            DV = Controles.DV(IdPadre)
        Else
            DV = Controles.DV(IdForm, IdPadre)
        End If

        If DV IsNot Nothing Then
            ' ToTable copies the filtered rows, so the loop works on a snapshot even if a cache is
            ' reset while it runs.
            For Each DR As DataRow In DV.ToTable.Rows
                Dim IdControl As Integer = _DB_Forms.A_Integer(DR("IdControl"))
                Dim Tipo As String = DR("Tipo").ToString
                ' A row with an empty Tipo is skipped together with its whole subtree.
                If Tipo <> "" Then
                    ' The initial Tag records the row's ids, type, condition and order as
                    ' "name=value" lines. A Tag property row replaces it in AsignaPropiedades, and
                    ' AsignarEvento then appends "Evento:..." lines, so event actions survive
                    ' whatever the Tag property sets.
                    Dim TagControl As String = "IdPadre=" & IdPadre
                    TagControl &= vbCrLf & "IdControl=" & IdControl
                    TagControl &= vbCrLf & "Tipo=" & Tipo
                    Dim Condicion As String = DR("Condicion").ToString
                    TagControl &= vbCrLf & "Condicion=" & Condicion
                    Dim Orden As Integer = _DB_Forms.A_Integer(DR("Orden"))
                    TagControl &= vbCrLf & "Orden=" & Orden.ToString

                    ' A Timer has no parent control, so it is only tagged, stored in _Timer and
                    ' configured; its Tick action reaches EjecutarEvento through Control_Tick.
                    If Tipo.ToUpper = "TIMER" Then
                        Dim Ctl As Object
                        Ctl = CrearControl(Tipo)
                        Dim Tmr As System.Windows.Forms.Timer = Ctl
                        Tmr.Tag = TagControl
                        Tmr = Nothing
                        _Timer = Ctl
                        AsignaPropiedades(Ctl, IdControl)
                        AsignaEventos(Ctl, IdControl)
                    ElseIf Tipo.ToUpper = "FORM" And IdPadre <> 0 Then
                        Dim DVForm As DataView = Controles.DvPropiedades(IdControl, "Propiedad='IdForm'")
                        If DVForm IsNot Nothing Then
                            Dim IdFormHijo As Integer = A_Integer(DVForm(0)("Valor").ToString)
                            GeneraControles(ControlPadre, 0, IdFormHijo)
                        End If
                    ElseIf TipoEsToolStripItem(Tipo) Then
                        Dim TSI As ToolStripItem = CrearToolStripItem(Tipo)
                        If TSI Is Nothing Then
                            SW.Util.DarMensaje(Tipo)
                        Else
                            TSI.Tag = TagControl
                            If TypeOf ControlPadre Is MenuStrip Then
                                CType(ControlPadre, MenuStrip).Items.Add(TSI)
                            ElseIf TypeOf ControlPadre Is StatusStrip Then
                                CType(ControlPadre, StatusStrip).Items.Add(TSI)
                            ElseIf TypeOf ControlPadre Is ToolStrip Then
                                CType(ControlPadre, ToolStrip).Items.Add(TSI)
                            ElseIf TypeOf ControlPadre Is ToolStripDropDown Then
                                CType(ControlPadre, ToolStripDropDown).Items.Add(TSI)
                            ElseIf TypeOf ControlPadre Is System.Windows.Forms.ContextMenuStrip Then
                                CType(ControlPadre, System.Windows.Forms.ContextMenuStrip).Items.Add(TSI)
                            ElseIf TypeOf ControlPadre Is ToolStripComboBox Then
                                CType(ControlPadre, ToolStripComboBox).Items.Add(TSI)
                            ElseIf TypeOf ControlPadre Is ToolStripMenuItem Then
                                CType(ControlPadre, ToolStripMenuItem).DropDownItems.Add(TSI)
                            ElseIf TypeOf ControlPadre Is ToolStripDropDownItem Then
                                CType(ControlPadre, ToolStripDropDownItem).DropDownItems.Add(TSI)
                            ElseIf TypeOf ControlPadre Is ToolStripSplitButton Then
                                CType(ControlPadre, ToolStripSplitButton).DropDownItems.Add(TSI)
                            End If
                            AsignaPropiedades(TSI, IdControl)
                            AsignaEventos(TSI, IdControl)
                            ' Recursing with the item as parent lets nested menu rows attach to
                            ' its DropDownItems; no IdForm is passed, so these children are read
                            ' from this form's rows.
                            GeneraControles(TSI, IdControl)
                        End If
                    Else
                        Dim Ctl As Object = Nothing
                        Dim TS As ToolStrip = Nothing
                        Select Case Tipo.ToUpper
                            Case "FORM"
                                ' A top-level FORM row describes the generated window itself.
                                ' Its properties, events and children apply to ControlPadre
                                ' rather than to a new control. An embedded form (IdForm set)
                                ' only brings its controls; its window keeps the host's look.
                                If IdForm <> 0 Then
                                    GeneraControles(ControlPadre, IdControl, IdForm)
                                    Continue For
                                End If
                                Ctl = ControlPadre
                            Case Else
                                ' For strip containers CrearControl also fills TS; the container
                                ' is still added to Controls like any control, and its item rows
                                ' attach to it in the recursive call below.
                                Dim NuevoCtl As Object = CrearControl(Tipo, TS)
                                If NuevoCtl Is Nothing Then
                                    MsgBox("Error creando control tipo: " & Tipo)
                                Else
                                    Dim Ctrl As Control = NuevoCtl
                                    ' The Tag and parent are set before AsignaPropiedades so that
                                    ' property rows can replace the default Name and Tag
                                    ' afterwards.
                                    Ctrl.Tag = TagControl
                                    CType(ControlPadre, Control).Controls.Add(Ctrl)
                                    ' BringToFront puts each new control at the top of the
                                    ' z-order, so later siblings (higher Orden) cover earlier
                                    ' ones. WinForms docks from the back of the z-order, so with
                                    ' Dock the first rows take the outer edges.
                                    Ctrl.BringToFront()
                                    Ctl = NuevoCtl
                                End If
                        End Select
                        ' Properties first, events second and children last: event lines are
                        ' appended after any Tag property, and children are created inside a
                        ' parent that already carries its properties.
                        AsignaPropiedades(Ctl, IdControl)
                        AsignaEventos(Ctl, IdControl)
                        ' IdForm is passed on so an embedded form's subtree keeps reading that
                        ' form's rows.
                        GeneraControles(Ctl, IdControl, IdForm)
                    End If
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Change tracker for fields whose Tag starts with "Campo:". The first edit paints the field
    ''' LightYellow and sets _HayCambios; the colour is the only record of which fields changed, and
    ''' ObtenerCamposValores reads it back. ToolStripTextBox and ToolStripComboBox are not Controls,
    ''' so they are tested before the Control case.
    ''' </summary>
    Private Sub Campo_TextChanged(sender As Object, e As EventArgs)
        ' Writes made by _Evt_Rellenar are not edits.
        If _Rellenando Then Exit Sub

        If TypeOf sender Is ToolStripTextBox Then
            Dim TB As ToolStripTextBox = sender
            If TB.BackColor <> Color.LightYellow Then
                TB.BackColor = Color.LightYellow
                _HayCambios = True
            End If
            TB = Nothing
        ElseIf TypeOf sender Is ToolStripComboBox Then
            Dim CB As ToolStripComboBox = sender
            If CB.BackColor <> Color.LightYellow Then
                CB.BackColor = Color.LightYellow
                _HayCambios = True
            End If
            CB = Nothing
        ElseIf TypeOf sender Is Control Then
            Dim Ctrl As Control = sender
            If Ctrl.BackColor <> Color.LightYellow Then
                Ctrl.BackColor = Color.LightYellow
                _HayCambios = True
            End If
            Ctrl = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each handler is named "Control_" plus an event name, because AsignarEvento binds them by
    ''' that exact name; a new event needs a handler with the matching name and delegate signature.
    ''' All of them pass the event name to EjecutarEvento, which finds the action in the sender's
    ''' Tag.
    ''' </summary>
    Private Sub Control_TextChanged(sender As Object, e As EventArgs)
        EjecutarEvento(sender, "TextChanged")
    End Sub

    Private Sub Control_Load(sender As Object, e As EventArgs)
        EjecutarEvento(sender, "Load")
    End Sub

    Private Sub Control_Click(sender As Object, e As EventArgs)
        EjecutarEvento(sender, "Click")
    End Sub

    ''' <summary>
    ''' Checks the stored _Timer, not the sender, before running the Tick action.
    ''' </summary>
    Private Sub Control_Tick(sender As Object, e As EventArgs)
        If _Timer.Enabled Then EjecutarEvento(sender, "Tick")
    End Sub

    Private Sub Control_DoubleClick(sender As Object, e As EventArgs)
        EjecutarEvento(sender, "DoubleClick")
    End Sub

    Private Sub Control_MouseDown(sender As Object, e As MouseEventArgs)
        EjecutarEvento(sender, "MouseDown")
    End Sub

    Private Sub Control_MouseUp(sender As Object, e As MouseEventArgs)
        EjecutarEvento(sender, "MouseUp")
    End Sub

    Private Sub Control_MouseEnter(sender As Object, e As EventArgs)
        EjecutarEvento(sender, "MouseEnter")
    End Sub

    Private Sub Control_MouseLeave(sender As Object, e As EventArgs)
        EjecutarEvento(sender, "MouseLeave")
    End Sub

    Private Sub Control_MouseMove(sender As Object, e As MouseEventArgs)
        EjecutarEvento(sender, "MouseMove")
    End Sub

    Private Sub Control_Paint(sender As Object, e As PaintEventArgs)
        EjecutarEvento(sender, "Paint")
    End Sub

    ''' <summary>
    ''' Returns the rest of the first Tag line that starts with Prefijo, ignoring letter case;
    ''' unlike DimeVariablesTag it also reads a Timer's Tag. Example: line "Evento:Click:Cerrar"
    ''' with prefix "Evento:Click:" gives "Cerrar"; line "DR1:Nombre" with prefix "DR1:" gives
    ''' "Nombre". An empty prefix, an untagged sender or no match give an empty string.
    ''' </summary>
    Private Function TAG_DimeValor(Sender As Object, Prefijo As String) As String
        If Prefijo = "" Then Return ""

        Dim Longitud As Integer = Prefijo.Length
        Dim Str As String
        Dim Vars() As String

        If TypeOf Sender Is Control Then
            Dim Ctrl As Control = Sender
            If Ctrl.Tag Is Nothing Then Str = "" Else Str = Ctrl.Tag.ToString
            Ctrl = Nothing
        ElseIf TypeOf Sender Is ToolStripItem Then
            Dim TSI As ToolStripItem = Sender
            If TSI.Tag Is Nothing Then Str = "" Else Str = TSI.Tag.ToString
            TSI = Nothing
        ElseIf TypeOf Sender Is System.Windows.Forms.Timer Then
            Dim Tmr As System.Windows.Forms.Timer = Sender
            If Tmr.Tag Is Nothing Then Str = "" Else Str = Tmr.Tag.ToString
            Tmr = Nothing
        Else
            Str = ""
        End If

        Str = Str.Replace(vbCrLf, vbLf)
        Vars = Str.Split(vbLf)
        For Each Valor As String In Vars
            If Valor <> "" AndAlso Valor.Length >= Longitud Then
                If Valor.Substring(0, Longitud).ToUpper = Prefijo.ToUpper Then Return Valor.Substring(Longitud)
            End If
        Next

        Return ""
    End Function

    ''' <summary>
    ''' Builds the same "Evento:&lt;name&gt;:" prefix that AsignarEvento writes, so only the first
    ''' line for that event is returned.
    ''' </summary>
    Public Function TAG_DimeValorEvento(Sender As Object, Evento As String) As String
        Dim Prefijo As String = "Evento:" & Evento & ":"
        Return TAG_DimeValor(Sender, Prefijo)
    End Function

    ''' <summary>
    ''' Finds the generated object of a control row by name. NombreControl returns the Name property
    ''' row or else the id as text, which matches the default Name that AsignaPropiedades gives
    ''' every object.
    ''' </summary>
    Public Function FormBuscarControl(IdControl As Integer) As Object
        Dim Nombre As String = Controles.NombreControl(IdControl)
        Return FormBuscarControl(Nombre, Nothing)
    End Function

    ''' <summary>
    ''' Depth-first search from the generated window, comparing names without regard to case; the
    ''' first match wins. Strips are tested before Control because a ToolStrip is a Control whose
    ''' items are not in Controls. Inside a ToolStripMenuItem only menu items are searched.
    ''' </summary>
    Private Function FormBuscarControl(NombreControl As String, Optional Padre As Object = Nothing) As Object
        If Padre Is Nothing Then
            If z_FormGenerado.Name.ToUpper = NombreControl.ToUpper Then Return z_FormGenerado
            Padre = z_FormGenerado
        End If

        Dim Encontrado As Object

        If TypeOf Padre Is ToolStripMenuItem Then
            For Each TSI As ToolStripItem In CType(Padre, ToolStripMenuItem).DropDownItems
                If TypeOf TSI Is ToolStripMenuItem Then
                    Dim TSMI As ToolStripMenuItem = TSI
                    If TSMI.Name.ToUpper = NombreControl.ToUpper Then Return TSI
                    Encontrado = FormBuscarControl(NombreControl, TSMI)
                    If Encontrado IsNot Nothing Then Return Encontrado
                End If
            Next
        ElseIf TypeOf Padre Is ToolStrip Then
            For Each TSI As ToolStripItem In CType(Padre, ToolStrip).Items
                If TSI.Name.ToUpper = NombreControl.ToUpper Then Return TSI
                Encontrado = FormBuscarControl(NombreControl, TSI)
                If Encontrado IsNot Nothing Then Return Encontrado
            Next
        ElseIf TypeOf Padre Is MenuStrip Then
            For Each Item As Object In CType(Padre, MenuStrip).Items
                If TypeOf Item Is ToolStripMenuItem Then
                    Dim TSMI As ToolStripMenuItem = Item
                    If TSMI.Name.ToUpper = NombreControl.ToUpper Then Return Item
                    Encontrado = FormBuscarControl(NombreControl, TSMI)
                    If Encontrado IsNot Nothing Then Return Encontrado
                End If
            Next
        ElseIf TypeOf Padre Is Control Then
            For Each Ctrl As Control In CType(Padre, Control).Controls
                If Ctrl.Name.ToUpper = NombreControl.ToUpper Then Return Ctrl
                Dim Hijo As Object = FormBuscarControl(NombreControl, Ctrl)
                If Hijo IsNot Nothing Then Return Hijo
            Next
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads a public property by exact name through reflection; Type.GetProperty is
    ''' case-sensitive, so "visible" does not find Visible. Used by the "!" and "@" forms of
    ''' Propiedad: actions.
    ''' </summary>
    Private Function PropiedadLeer(Ctl As Object, Propiedad As String, Optional ByRef PropInfo As System.Reflection.PropertyInfo = Nothing) As Object
        If Propiedad = "" Then Return Nothing
        Dim Info As System.Reflection.PropertyInfo = Ctl.GetType.GetProperty(Propiedad)
        Return Info.GetValue(Ctl, Nothing)
    End Function

    ''' <summary>
    ''' Copies this form's row under a new Codigo, plus its whole control tree with properties and
    ''' events, and returns a StrForm for the copy. DT_Form leaves IdForm out, so the new row gets
    ''' its own key from NuevoRegistro. Returns Nothing if the row is missing, the insert gives 0 or
    ''' control cloning reports failure.
    ''' </summary>
    Public Function Clonar() As StrForm
        Dim DT As DataTable = DT_Form
        If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then
            Dim DR As DataRow = DT.Rows(0)
            Dim NumCampos As Integer = DT.Columns.Count
            Dim Campos(NumCampos - 1) As String
            Dim Valores(NumCampos - 1) As Object
            Dim IdNuevo As Integer

            For i As Integer = 0 To NumCampos - 1
                Dim Campo As String = DT.Columns(i).ColumnName
                Dim Valor As Object = DR(i)
                Select Case DT.Columns(i).ColumnName.ToUpper
                    Case "Codigo".ToUpper
                        ' The prompt repeats until StrInputBox returns True, starting from the
                        ' original code, so the copy only proceeds with a code entered through the
                        ' box.
                        Do
                            Dim Codigo As String = Valor.ToString
                            If SW.Util.StrInputBox("Código del nuevo formulario", Codigo, False, False, "", False, False, False, False) Then
                                Valor = Codigo
                                Exit Do
                            End If
                        Loop
                    Case "IdForm".ToUpper
                        Campo = ""
                End Select
                If Campo <> "" Then
                    Campos(i) = Campo
                    Valores(i) = Valor
                End If
            Next

            IdNuevo = GrabarNuevo(Campos, Valores)
            If IdNuevo = 0 Then Return Nothing
            ' Cloning starts from the top-level rows (parent 0) and each clone recurses into its
            ' own children.
            If Controles.ClonarControles(0, 0, IdNuevo) Then
                Return New StrForm(_DB_Forms, _DB_Datos, IdNuevo)
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Runs the action stored for Evento on the sender. Aceptar/Accept, Cerrar, Cancelar/Cancel and
    ''' Rellenar/Actualizar, in any case, call the built-in actions; otherwise the text must start
    ''' with "Propiedad:" in exactly that case, followed by "target:property:value". Other text
    ''' shows a message and returns False. Property actions end without a Return and so yield False;
    ''' errors are shown, not thrown.
    ''' </summary>
    Private Function EjecutarEvento(Sender As Object, Evento As String) As Boolean
        Try
            Dim Valor As String = TAG_DimeValorEvento(Sender, Evento)

            Select Case Valor.ToUpper
                Case ""
                    Return True
                Case "Aceptar".ToUpper, "Accept".ToUpper
                    Return _Evt_Aceptar()
                Case "Cerrar".ToUpper
                    Return _Evt_Cerrar()
                Case "Cancelar".ToUpper, "Cancel".ToUpper
                    Return _Evt_Cancelar()
                Case "Rellenar".ToUpper, "Actualizar".ToUpper
                    Return _Evt_Rellenar()
            End Select

            ' Example: "Propiedad:5:Text:{{NOW,dd/MM/yyyy}}" becomes "5:Text:" plus today's date,
            ' and the object of control 5 gets that Text.
            If Valor.Length > 10 AndAlso Valor.Substring(0, 10) = "Propiedad:" Then
                Valor = Valor.Substring(10)
                ' A {{NOW,fmt}} token is replaced before splitting, so the date never shifts the
                ' target or property. SQL and SQLH use A_Fecha of the definitions connection with
                ' False and True; any other fmt goes to Format(Now, fmt). Every copy of the same
                ' token is replaced.
                Dim Pos As Integer = InStr(Valor, "{{NOW,")
                Dim IdCtl As String
                If Pos > 0 Then
                    Dim Formato As String = STR_TextoEntreTexto(Valor, "{{NOW,", "}}", 0)
                    If Formato <> "" Then
                        Select Case Formato
                            Case "SQL"
                                Valor = Valor.Replace("{{NOW," & Formato & "}}", _DB_Forms.SQL.A_Fecha(Now, False))
                            Case "SQLH"
                                Valor = Valor.Replace("{{NOW," & Formato & "}}", _DB_Forms.SQL.A_Fecha(Now, True))
                            Case Else
                                Valor = Valor.Replace("{{NOW," & Formato & "}}", Format(Now, Formato))
                        End Select
                    End If
                End If

                ' Successive VCad calls on Valor take the target and then the property, leaving
                ' the value text. A target that converts to 0, such as "0", means the sender;
                ' "Timer" means _Timer; another number is the control with that id. Any other
                ' target is skipped without a message.
                IdCtl = SL.Datos.VCad(Valor, ":")
                If IsNumeric(IdCtl) Or IdCtl = "" Or IdCtl = "Timer" Then
                    Dim Ctl As Object
                    If IdCtl = "Timer" Then
                        Ctl = _Timer
                    Else
                        Dim NumControl As Integer = A_Integer(IdCtl)
                        If NumControl = 0 Then
                            Ctl = Sender
                        Else
                            Ctl = FormBuscarControl(NumControl)
                        End If
                    End If

                    If Ctl IsNot Nothing Then
                        Dim Propiedad As String = SL.Datos.VCad(Valor, ":")
                        If Valor.Length > 0 Then
                            ' A value starting with "!" toggles a Boolean property:
                            ' "Propiedad:0:Visible:!" hides a visible sender. "@n" adds n to an
                            ' integer property: "Propiedad:Timer:Interval:@100" turns 1000 into
                            ' 1100. Anything else is assigned as text.
                            Select Case Valor.Substring(0, 1)
                                Case "!"
                                    Dim Actual As Object = PropiedadLeer(Ctl, Propiedad)
                                    Valor = (Not CBool(Actual)).ToString
                                Case "@"
                                    Dim Actual As Object = PropiedadLeer(Ctl, Propiedad)
                                    Valor = (CInt(Actual) + A_Integer(Valor.Substring(1))).ToString
                            End Select
                        End If
                        SW.Form.Control.PropiedadAsignar(Ctl, Propiedad, Valor)
                    End If
                End If
            Else
                MsgBox("Error lanzando evento: " & Valor)
                Return False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function _Evt_CambiarPropiedad(Ctl As Object, Propiedad As String, Valor As String) As Boolean
        Try
            SW.Form.Control.PropiedadAsignar(Ctl, Propiedad, Valor)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Closes the generated window with DialogResult OK, which a caller that used ShowDialog
    ''' receives.
    ''' </summary>
    Private Function _Evt_Cerrar() As Boolean
        Try
            z_FormGenerado.DialogResult = DialogResult.OK
            z_FormGenerado.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' For tab-separated combo text each VCad call drops the leading column until no tab is left,
    ''' so the last column is returned, e.g. "Madrid&lt;tab&gt;28" gives "28". Text without tabs
    ''' goes through VCad with an empty separator.
    ''' </summary>
    Private Function TomarValorDelCombo(Valor As String) As String
        If InStr(Valor, vbTab) > 0 Then
            While InStr(Valor, vbTab) > 0
                SL.Datos.VCad(Valor, vbTab)
            End While
        Else
            Valor = SL.Datos.VCad(Valor, "")
        End If
        Return Valor
    End Function

    ''' <summary>
    ''' Collects the fields the user changed. A call without Padre starts at the generated window
    ''' and resets the array to one empty column and the count to 0; recursive calls add to it. A
    ''' control counts when its Tag has a "Campo:name" line and its background is LightYellow.
    ''' Example: changed TextBoxes tagged "Campo:Nombre" with "Ana" and "Campo:Edad" left empty give
    ''' names {Nombre, Edad}, values {Ana, NULL} and _NCampos 2.
    ''' </summary>
    Private Function ObtenerCamposValores(Optional Padre As Object = Nothing) As Boolean
        If Padre Is Nothing Then
            Padre = z_FormGenerado
            ReDim _CamposValores(1, 0)
            _NCampos = 0
        End If

        Dim Campo As String = DimeValorVariableTag(Padre, "Campo", ":")

        If Campo <> "" Then
            Dim Cambiado As Boolean = False
            Dim Valor As String = ""

            If TypeOf Padre Is TextBox Then
                Dim TB As TextBox = Padre
                If TB.BackColor = Color.LightYellow Then
                    Cambiado = True
                    Valor = TB.Text
                End If
                TB = Nothing
            ElseIf TypeOf Padre Is ComboBox Then
                Dim CB As ComboBox = Padre
                If CB.BackColor = Color.LightYellow Then
                    Valor = CB.Text
                    Valor = TomarValorDelCombo(Valor)
                    Cambiado = True
                End If
                CB = Nothing
            ElseIf TypeOf Padre Is ToolStripComboBox Then
                Dim TCB As ToolStripComboBox = Padre
                If TCB.BackColor = Color.LightYellow Then
                    Valor = TCB.Text
                    Valor = TomarValorDelCombo(Valor)
                    Cambiado = True
                End If
                TCB = Nothing
            ElseIf TypeOf Padre Is Control Then
                Dim Ctrl As Control = Padre
                If Ctrl.BackColor = Color.LightYellow Then
                    Cambiado = True
                    Valor = Ctrl.Text
                End If
                Ctrl = Nothing
            ElseIf TypeOf Padre Is ToolStripTextBox Then
                Dim TTB As ToolStripTextBox = Padre
                If TTB.BackColor = Color.LightYellow Then
                    Valor = TTB.Text
                    Cambiado = True
                End If
                TTB = Nothing
            End If

            If Cambiado Then
                ' An emptied field is reported as the text NULL.
                If Valor = "" Then Valor = "NULL"
                ReDim Preserve _CamposValores(1, _NCampos)
                _CamposValores(0, _NCampos) = Campo
                _CamposValores(1, _NCampos) = Valor
                _NCampos += 1
            End If
        End If

        ' ToolStrip is tested first because it is also a Control whose items are not in Controls.
        ' Items inside drop-downs are not visited, since a ToolStripItem is neither a ToolStrip
        ' nor a Control.
        If TypeOf Padre Is ToolStrip Then
            For Each TSI As ToolStripItem In CType(Padre, ToolStrip).Items
                ObtenerCamposValores(TSI)
            Next
        ElseIf TypeOf Padre Is Control Then
            For Each Ctrl As Control In CType(Padre, Control).Controls
                ObtenerCamposValores(Ctrl)
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Selects the columns that Clonar copies; IdForm is left out so the copy gets a new key.
    ''' </summary>
    Private ReadOnly Property DT_Form As DataTable
        Get
            Dim Sql As String = "SELECT Codigo,Nombre,Tipo,Observacion,Accion,Condicion,Orden "
            Sql &= " FROM FORM_Formularios"
            Sql &= " WHERE IdForm=" & _Id.ToString
            Return _DB_Forms.DataTable(Sql, Nothing, "Formulario", False)
        End Get
    End Property

    ''' <summary>
    ''' Collects the changed fields and stores the array in the window's Tag, where a caller can
    ''' read it after the window closes; the window itself stays open.
    ''' </summary>
    Private Function _Evt_Aceptar() As Boolean
        Try
            ObtenerCamposValores(Nothing)
            z_FormGenerado.Tag = _CamposValores
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Closes the generated window with DialogResult Cancel; no fields are collected.
    ''' </summary>
    Private Function _Evt_Cancelar() As Boolean
        Try
            z_FormGenerado.DialogResult = DialogResult.Cancel
            z_FormGenerado.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Runs every "SQL:n:query" variable against _DB_Datos and writes the first row into controls
    ''' whose Tag has "DRn:column" lines. Example: "SQL:1:SELECT Nombre FROM Clientes" fills a
    ''' TextBox tagged "DR1:Nombre". A query with no rows still calls RellenaCampos with Nothing,
    ''' which blanks those controls. Entries whose n is not numeric are skipped, and the flags are
    ''' reset in Finally so filled values never count as edits.
    ''' </summary>
    Private Function _Evt_Rellenar() As Boolean
        Try
            If _Variables Is Nothing Then Return False

            _Rellenando = True
            For Each Variable As String In _Variables
                ' More than four characters excludes a bare "SQL:" line.
                If Variable.Length > 4 Then
                    If Variable.Substring(0, 4).ToUpper = "SQL:" Then
                        Variable = Variable.Substring(4)
                        Dim IdSql As String = SL.Datos.VCad(Variable, ":")
                        If IsNumeric(IdSql) Then
                            Dim NumSql As Integer = CInt(IdSql)
                            Dim DT As DataTable = _DB_Datos.DataTable(Variable, Nothing, "Table", False)
                            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                                RellenaCampos(NumSql, Nothing)
                            Else
                                RellenaCampos(NumSql, DT.Rows(0))
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            _Rellenando = False
            _HayCambios = False
        End Try
    End Function

    ''' <summary>
    ''' Walks the tree under the generated window, filling each object from the row through its
    ''' "DRn:" Tag line. MenuStrip is tested before ToolStrip so only its menu items are visited;
    ''' other strips visit every item, and menu items recurse into their DropDownItems.
    ''' </summary>
    Private Function RellenaCampos(IdSql As Integer, DR As DataRow, Optional Padre As Object = Nothing) As Boolean
        Dim Prefijo As String
        Try
            Prefijo = "DR" & IdSql.ToString & ":"
            If Padre Is Nothing Then Padre = z_FormGenerado

            If TypeOf Padre Is MenuStrip Then
                For Each TSI As ToolStripItem In CType(Padre, MenuStrip).Items
                    If TypeOf TSI Is ToolStripMenuItem Then
                        Dim Campo As String = TAG_DimeValor(TSI, Prefijo)
                        RellenaCampo(DR, TSI, Campo)
                        RellenaCampos(IdSql, DR, TSI)
                    End If
                Next
            ElseIf TypeOf Padre Is ToolStrip Then
                For Each TSI As ToolStripItem In CType(Padre, ToolStrip).Items
                    If TypeOf TSI Is ToolStripItem Then
                        Dim Campo As String = TAG_DimeValor(TSI, Prefijo)
                        RellenaCampo(DR, TSI, Campo)
                        RellenaCampos(IdSql, DR, TSI)
                    End If
                Next
            ElseIf TypeOf Padre Is ToolStripMenuItem Then
                For Each TSI As ToolStripItem In CType(Padre, ToolStripMenuItem).DropDownItems
                    If TypeOf TSI Is ToolStripMenuItem Then
                        Dim Campo As String = TAG_DimeValor(TSI, Prefijo)
                        RellenaCampo(DR, TSI, Campo)
                        RellenaCampos(IdSql, DR, TSI)
                    End If
                Next
            ElseIf TypeOf Padre Is Control Then
                For Each Ctrl As Control In CType(Padre, Control).Controls
                    Dim Campo As String = TAG_DimeValor(Ctrl, Prefijo)
                    RellenaCampo(DR, Ctrl, Campo)
                    RellenaCampos(IdSql, DR, Ctrl)
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Campo is "column" or "column:format", optionally with a qualifier before a dot. The loop
    ''' strips everything up to the last dot in the whole text, then the part before ":" is the
    ''' column and the rest the format: "C.FechaAlta:dd/MM/yyyy" gives column FechaAlta shown as a
    ''' date. A Nothing row or DBNull writes an empty string; a column missing from the row throws
    ''' and is shown by MostrarError.
    ''' </summary>
    Private Function RellenaCampo(DR As DataRow, Ctl As Object, Campo As String) As Boolean
        Try
            If Campo <> "" Then
                While InStr(Campo, ".") > 0
                    SL.Datos.VCad(Campo, ".")
                End While
                Dim Formato As String = Campo
                Campo = SL.Datos.VCad(Formato, ":")
                If Campo <> "" Then
                    Dim Valor As String
                    If DR Is Nothing Then
                        Valor = ""
                    ElseIf IsDBNull(DR(Campo)) Then
                        Valor = ""
                    ElseIf Formato = "" Then
                        Valor = DR(Campo).ToString
                    Else
                        Valor = Format(DR(Campo), Formato)
                    End If

                    If TypeOf Ctl Is ToolStripItem Then
                        CType(Ctl, ToolStripItem).Text = Valor
                    ElseIf TypeOf Ctl Is Control Then
                        CType(Ctl, Control).Text = Valor
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Registers one event row. The event name is checked by reflection and an unknown name throws;
    ''' the action is appended to the Tag as "Evento:name:value"; then the "Control_" handler of
    ''' that name is bound to this instance. Only EventHandler, MouseEventHandler and
    ''' PaintEventHandler events are bound; others, such as KeyDown with KeyEventHandler, only show
    ''' a message, though their Tag line is still added.
    ''' </summary>
    Private Function AsignarEvento(Ctl As Object, Evento As String, Valor As String) As Boolean
        If Evento <> "" Then
            Dim Info As System.Reflection.EventInfo = Ctl.GetType.GetEvent(Evento)
            If Info Is Nothing And Evento <> "" Then Throw New Exception("Evento incorrecto: " & Evento & vbCrLf & "Control: " & Ctl.ToString)

            Dim TagEvento As String = "Evento:" & Evento & ":" & Valor
            Dim Delegado As [Delegate]

            If TypeOf Ctl Is Control Then
                Dim Ctrl As Control = Ctl
                ' Appending keeps earlier lines, including those from GeneraControles and from a
                ' Tag property row.
                If Ctrl.Tag Is Nothing Then Ctrl.Tag = TagEvento Else Ctrl.Tag = Ctrl.Tag.ToString & vbCrLf & TagEvento
                Ctrl = Nothing
            ElseIf TypeOf Ctl Is ToolStripItem Then
                Dim TSI As ToolStripItem = Ctl
                If TSI.Tag Is Nothing Then TSI.Tag = TagEvento Else TSI.Tag = TSI.Tag.ToString & vbCrLf & TagEvento
                TSI = Nothing
            ElseIf TypeOf Ctl Is System.Windows.Forms.Timer Then
                Dim Tmr As System.Windows.Forms.Timer = Ctl
                If Tmr.Tag Is Nothing Then Tmr.Tag = TagEvento Else Tmr.Tag = Tmr.Tag.ToString & vbCrLf & TagEvento
                Tmr = Nothing
            End If

            Delegado = Nothing
            Select Case Info.EventHandlerType.FullName
                Case "System.Windows.Forms.MouseEventHandler"
                    ' CreateDelegate binds by method name and throws when no Control_ method with
                    ' that name and signature exists; Click, for example, binds
                    ' Control_Click(Object, EventArgs).
                    Delegado = [Delegate].CreateDelegate(Info.EventHandlerType, Me, "Control_" & Evento)
                Case "System.EventHandler"
                    Delegado = [Delegate].CreateDelegate(Info.EventHandlerType, Me, "Control_" & Evento)
                Case "System.Windows.Forms.PaintEventHandler"
                    Delegado = [Delegate].CreateDelegate(Info.EventHandlerType, Me, "Control_" & Evento)
                Case Else
                    MsgBox("Tipo de evento no contemplado: " & vbCrLf & Info.EventHandlerType.FullName)
            End Select
            If Delegado IsNot Nothing Then Info.AddEventHandler(Ctl, Delegado)
        End If
    End Function

    ''' <summary>
    ''' Replaces each {name} with the value of the "name:value" variable and evaluates the result
    ''' through ValidarExpresion on db; an empty condition passes. A missing variable becomes an
    ''' empty string: "{Nivel}&lt;=1" with "Nivel:0" becomes "0&lt;=1", but with no Nivel it becomes
    ''' "&lt;=1". The loop stops after 200 rounds, so a placeholder that never disappears cannot
    ''' hang it.
    ''' </summary>
    Public Shared Function CumpleCondicion(Condicion As String, Variables() As String, db As SL.__DB) As Boolean
        If Condicion = "" Then Return True
        Dim PosVariable As Integer
        Dim NombreVariable As String
        Dim ValorVariable As String
        Dim ii As Integer

        While InStr(Condicion, "{") > 0
            PosVariable = InStr(Condicion, "{")
            NombreVariable = STR_TextoEntreTexto(Condicion, "{", "}", 0)

            ValorVariable = DimeValorVariable(Variables, NombreVariable, ":")

            Condicion = Condicion.Replace("{" & NombreVariable & "}", ValorVariable)

            ii += 1
            If ii > 200 Then
                Exit While
            End If
        End While

        Return SL.Datos.ValidarExpresion(Condicion, db)

    End Function

    ''' <summary>
    ''' Uses this form's variables and the data connection; FormularioCargar instead evaluates
    ''' against the definitions connection.
    ''' </summary>
    Public Function CumpleCondicion(Condicion As String) As Boolean
        Return CumpleCondicion(Condicion, _Variables, _DB_Datos)
    End Function

    ''' <summary>
    ''' Applies, from the cached event table, each event row of the control whose Condicion holds.
    ''' </summary>
    Private Function AsignaEventos(Ctl As Object, IdControl As Integer) As Boolean

        Dim DV As DataView
        Dim Evento As String
        Dim Valor As String
        Dim Condicion As String

        DV = Controles.DvEventos(IdControl)

        For Each DR As DataRow In DV.ToTable.Rows
            Evento = DR("Evento").ToString
            Valor = DR("Valor").ToString
            Condicion = DR("Condicion").ToString
            If CumpleCondicion(Condicion) Then
                AsignarEvento(Ctl, Evento, Valor)
            End If
        Next

    End Function

    ''' <summary>
    ''' Hooks Campo_TextChanged so edits mark the field; combo boxes also hook SelectedIndexChanged
    ''' so a pick from the list counts. Other types get no tracking.
    ''' </summary>
    Private Function AsignarEventoCambioBackColor(Ctl As Object) As Boolean

        If TypeOf Ctl Is TextBox Then
            Dim TB As TextBox = Ctl
            AddHandler TB.TextChanged, AddressOf Campo_TextChanged
        ElseIf TypeOf Ctl Is ComboBox Then
            Dim TB As ComboBox = Ctl
            AddHandler TB.SelectedIndexChanged, AddressOf Campo_TextChanged
            AddHandler TB.TextChanged, AddressOf Campo_TextChanged
        ElseIf TypeOf Ctl Is ToolStripTextBox Then
            Dim TB As ToolStripTextBox = Ctl
            AddHandler TB.TextChanged, AddressOf Campo_TextChanged
        ElseIf TypeOf Ctl Is ToolStripComboBox Then
            Dim TB As ToolStripComboBox = Ctl
            AddHandler TB.SelectedIndexChanged, AddressOf Campo_TextChanged
            AddHandler TB.TextChanged, AddressOf Campo_TextChanged
        End If
    End Function

    ''' <summary>
    ''' Gives the object its id as Name first, so FormBuscarControl can find controls without a Name
    ''' row, then applies the property rows whose Condicion holds in table order, so a later row for
    ''' the same property wins. A Tag value starting "Campo:" (any case, more than six characters)
    ''' also turns on change tracking.
    ''' </summary>
    Private Function AsignaPropiedades(Ctl As Object, IdControl As Integer) As Boolean

        Dim DV As DataView
        Dim Propiedad As String
        Dim Valor As String
        Dim Condicion As String

        DV = Controles.DvPropiedades(IdControl)

        If TypeOf Ctl Is System.Windows.Forms.Timer Then
            'No cambiar el nombre, lo debe hacer el usuario si quiere
        Else
            SW.Form.Control.PropiedadAsignar(Ctl, "Name", IdControl.ToString)
        End If

        For Each DR As DataRow In DV.ToTable.Rows
            Propiedad = DR("Propiedad").ToString
            Valor = DR("Valor").ToString
            Condicion = DR("Condicion").ToString
            If CumpleCondicion(Condicion) Then
                SW.Form.Control.PropiedadAsignar(Ctl, Propiedad, Valor)
                If Propiedad.ToUpper = "TAG" AndAlso Valor.Length > 6 AndAlso Valor.Substring(0, 6).ToUpper = "CAMPO:" Then
                    AsignarEventoCambioBackColor(Ctl)
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Declares the four definition tables and their columns, checks them through SL.__Estructura,
    ''' and then adds foreign keys linking controls to forms and to parent controls, and properties
    ''' and events to controls. Each ALTER runs in its own Try so one error, such as a constraint
    ''' that already exists, does not stop the rest. Returns True after a passing check; otherwise
    ''' the function ends with its default False.
    ''' </summary>
    Public Shared Function ComprobarEstructura(DB As SW.__DB) As Boolean

        Try

            Dim Estructura As New SL.__Estructura
            Dim TC As SL.__DB.TiposConexion
            Dim Esquema As String

            TC = DB.TipoConexion

            Esquema = ""
            ' SQL Server gets the dbo schema; other connection types keep an empty schema.
            If Esquema = "" AndAlso TC = SL.__DB.TiposConexion.SQLSERVER Then Esquema = "dbo"

            Dim Base As String = DB.Info.Database

            With Estructura
                With .IncrementarTablas(Base, Esquema, "FORM_Formularios", "IdForm", "", Nothing, "")
                    .IncrementarCampos(TC, "IdForm", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                    .IncrementarCampos(TC, "Codigo", "VARCHAR", 20, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Nombre", "VARCHAR", 20, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Tipo", "VARCHAR", 30, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Accion", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Condicion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Observacion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With

                With .IncrementarTablas(Base, Esquema, "FORM_Controles", "IdControl", "", Nothing, "")
                    .IncrementarCampos(TC, "IdControl", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                    .IncrementarCampos(TC, "IdForm", "INT", 0, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "IdPadre", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Tipo", "VARCHAR", 50, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Condicion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With

                With .IncrementarTablas(Base, Esquema, "FORM_Propiedades", "IdPropiedad", "", Nothing, "")
                    .IncrementarCampos(TC, "IdPropiedad", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                    .IncrementarCampos(TC, "IdControl", "INT", 0, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Propiedad", "VARCHAR", 120, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Valor", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Condicion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With

                With .IncrementarTablas(Base, Esquema, "FORM_Eventos", "IdEvento", "", Nothing, "")
                    .IncrementarCampos(TC, "IdEvento", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                    .IncrementarCampos(TC, "IdControl", "INT", 0, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Evento", "VARCHAR", 120, 0, 0, False, "", False, False, False, "", "", "")
                    .IncrementarCampos(TC, "Valor", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Condicion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(TC, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With


                If .ComprobarEstructura(DB, Nothing) Then

                    'Añadir relaciones
                    Dim Sql As String
                    Sql = "ALTER TABLE FORM_Controles ADD CONSTRAINT FK_FORM_Controles_Formularios FOREIGN KEY (IdForm) REFERENCES FORM_Formularios(IdForm)"
                    Try
                        DB.EjecutarSql(Sql, False)
                    Catch ex As Exception
                    End Try

                    Sql = "ALTER TABLE FORM_Controles ADD CONSTRAINT FK_FORM_Controles_Controles FOREIGN KEY (IdPadre) REFERENCES FORM_Controles(IdControl)"
                    Try
                        DB.EjecutarSql(Sql, False)
                    Catch ex As Exception
                    End Try

                    Sql = "ALTER TABLE FORM_Propiedades ADD CONSTRAINT FK_FORM_Propiedades_Controles FOREIGN KEY (IdControl) REFERENCES FORM_Controles(IdControl)"
                    Try
                        DB.EjecutarSql(Sql, False)
                    Catch ex As Exception
                    End Try

                    Sql = "ALTER TABLE FORM_Eventos ADD CONSTRAINT FK_FORM_Eventos_Controles FOREIGN KEY (IdControl) REFERENCES FORM_Controles(IdControl)"
                    Try
                        DB.EjecutarSql(Sql, False)
                    Catch ex As Exception
                    End Try

                    Return True

                End If

            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Lists all forms ordered by Accion, Orden and Codigo and returns a StrForm for the chosen
    ''' row; the first selected column is IdForm. Cancel, a non-numeric or zero id and any error,
    ''' which is shown, give Nothing.
    ''' </summary>
    Public Shared Function WinPantallaSeleccionar(DB_Forms As SW.__DB, Optional DB_Datos As SW.__DB = Nothing) As StrForm
        Try
            Dim DT As DataTable
            Dim Sql As String

            Sql = "SELECT IdForm,Codigo,Nombre,Tipo,Accion,Condicion,Orden"
            Sql &= " FROM FORM_Formularios"
            Sql &= " ORDER BY Accion,Orden,Codigo"
            DT = DB_Forms.DataTable(Sql, Nothing, "Table", False)
            If DT Is Nothing Then
                MsgBox("No hay formularios")
            Else
                Dim F As New FLvSeleccionar(DT, "Seleccione formulario", "Codigo,Nombre", "", False, 1, "~", ";", 0, 0, 20000, False)
                If F.ShowDialog() = DialogResult.OK Then
                    Dim O As String
                    O = F.z_DtSeleccion.Rows(0)(0).ToString

                    If IsNumeric(O) Then
                        Dim Id As Integer = CInt(O)
                        If Id <> 0 Then
                            Return New StrForm(DB_Forms, DB_Datos, Id)
                        End If
                    End If
                End If
            End If
            Return Nothing
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Passes this instance and the definitions connection to FMain and shows it modeless, so this
    ''' returns True before any editing ends.
    ''' </summary>
    Public Function WinPantallaEditar() As Boolean
        Try
            Dim F As New FMain
            F._DB = _DB_Forms
            F._StrForm = Me
            F.Show()
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens FFormulario modally for this form and reports whether it closed with OK.
    ''' </summary>
    Public Function WinPantallaPropiedades() As Boolean
        Try
            Dim F As New FFormulario
            F.z_DB = _DB_Forms
            F.z_Form = Me
            If F.ShowDialog = DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows FFormulario without an existing form and, on OK, returns the StrForm that the dialog
    ''' left in z_Form.
    ''' </summary>
    Public Shared Function WinPantallaNuevo(DB As SW.__DB) As StrForm
        Try
            Dim f As New FFormulario
            f.z_DB = DB
            If f.ShowDialog = DialogResult.OK Then
                Return f.z_Form
            Else
                Return Nothing
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts a FORM_Formularios row and returns the new IdForm from NuevoRegistro.
    ''' </summary>
    Public Function GrabarNuevo(Campos() As String, Valores() As Object) As Integer
        Return _DB_Forms.NuevoRegistro("FORM_Formularios", Campos, Valores, "IdForm", Nothing)
    End Function

    Public Shared Function GrabarNuevo(DB As SL.__DB, Campos() As String, Valores() As Object) As Integer
        Return DB.NuevoRegistro("FORM_Formularios", Campos, Valores, "IdForm", Nothing)
    End Function

    ''' <summary>
    ''' Tipo is stored by its enum name, e.g. Tipos.MostrarDatos as "MostrarDatos", which DimeTipo
    ''' maps back.
    ''' </summary>
    Public Shared Function GrabarNuevo(DB As SL.__DB, Codigo As String, Nombre As String, Tipo As Tipos, Optional Accion As String = "", Optional Condicion As String = "", Optional Orden As Integer = 0, Optional Observacion As String = "") As Integer
        Dim Campos() As String = {"Codigo", "Nombre", "Tipo", "Accion", "Condicion", "Orden", "Observacion"}
        Dim Valores() As Object = {Codigo, Nombre, Tipo.ToString, Accion, Condicion, Orden, Observacion}
        Return DB.NuevoRegistro("FORM_Formularios", Campos, Valores, "IdForm", Nothing)
    End Function

    ''' <summary>
    ''' Deletes the control tree first, each top-level control recursively, and only then the form
    ''' row, the order the foreign keys added by ComprobarEstructura require. Returns True only when
    ''' the final DELETE reports success.
    ''' </summary>
    Public Function Borrar() As Boolean
        Dim DT As DataTable
        Dim DR As DataRow
        Dim Sql As String
        Dim IdControl As Integer

        DT = Controles.DV(0).ToTable
        For Each DR In DT.Rows
            IdControl = _DB_Forms.A_Integer(DR(0))
            Controles.Borrar(IdControl)
        Next
        Sql = "DELETE FROM FORM_Formularios WHERE IdForm=" & _Id.ToString
        If _DB_Forms.EjecutarSql(Sql, False) Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Updates columns of this form's row; Campos and Valores pair up by position.
    ''' </summary>
    Public Function Actualizar(Campos() As String, Valores() As Object) As Boolean
        Return _DB_Forms.Actualizar("FORM_Formularios", "IdForm=" & _Id.ToString, Campos, Valores, Nothing, "", False, 0)
    End Function

    ''' <summary>
    ''' Case-insensitive; Nothing, empty and unknown text fall back to EditarRegistro.
    ''' </summary>
    Public Shared Function DimeTipo(Tipo As String) As Tipos
        If Tipo Is Nothing Then Tipo = ""
        Select Case Tipo.ToUpper
            Case "EDITARREGISTRO"
                Return Tipos.EditarRegistro
            Case "MOSTRARDATOS"
                Return Tipos.MostrarDatos
            Case Else
                Return Tipos.EditarRegistro
        End Select
    End Function

    ''' <summary>
    ''' Picks the form for Accion and builds its window, showing it when Mostrar is set; the
    ''' exception FormularioCargar throws for an unknown Accion is not caught.
    ''' </summary>
    Public Shared Function FormularioIniciar(DB_Form As SW.__DB, Accion As String, Variables() As String, Mostrar As Boolean, Optional DB_Datos As SW.__DB = Nothing) As StrForm
        Dim Formulario As StrForm
        Formulario = FormularioCargar(DB_Form, Accion, Variables, DB_Datos)
        If Formulario IsNot Nothing Then
            Formulario.FormularioGenerar(Mostrar)
            Return Formulario
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Reads every form with this Accion ordered by Orden and returns the first whose Condicion
    ''' holds for Variables. Example: Orden 1 with "{Nivel}&lt;=1" and Orden 2 with no condition;
    ''' for "Nivel:3" the first fails and the second is chosen. Throws when no form has the Accion;
    ''' returns Nothing when every condition fails.
    ''' </summary>
    Public Shared Function FormularioCargar(DB_Forms As SW.__DB, Accion As String, Variables() As String, Optional DB_Datos As SW.__DB = Nothing) As StrForm
        Dim SQL As String
        Dim DT As DataTable
        Dim Condicion As String
        Dim DR As DataRow

        SQL = "SELECT * FROM FORM_Formularios"
        SQL &= " WHERE ACCION=" & DB_Forms.SQL.PonComillas(Accion)
        SQL &= " ORDER BY ORDEN"

        DT = DB_Forms.DataTable(SQL, Nothing, "Table", False)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then
            Throw New Exception("NO TIENE ACCESO AL FORMULARIO" & vbCrLf & "Acción:" & Accion)
        End If

        For Each DR In DT.Rows
            Condicion = DR("Condicion").ToString
            If CumpleCondicion(Condicion, Variables, DB_Forms) Then
                Dim IdForm As Integer = DB_Forms.A_Integer(DR("IdForm"))
                Return New StrForm(DB_Forms, DB_Datos, IdForm, Variables)
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Inserts a new form row and loads it. When the insert returns 0, Iniciar is skipped and
    ''' Controles and the connections stay unset.
    ''' </summary>
    Public Sub New(DB_Forms As SW.__DB, Codigo As String, Nombre As String, Tipo As Tipos, Optional Accion As String = "", Optional Condicion As String = "", Optional Orden As Integer = 0, Optional Observacion As String = "", Optional DB_Datos As SW.__DB = Nothing)
        Dim _IdBoton As Integer
        _IdBoton = GrabarNuevo(DB_Forms, Codigo, Nombre, Tipo, Accion, Condicion, Orden, Observacion)
        If _IdBoton <> 0 Then
            Iniciar(DB_Forms, DB_Datos, _IdBoton)
        End If
    End Sub

    ''' <summary>
    ''' Same as the typed constructor, with Tipo given as text and mapped through DimeTipo.
    ''' </summary>
    Public Sub New(DB_Forms As SW.__DB, Codigo As String, Nombre As String, Tipo As String, Optional Accion As String = "", Optional Condicion As String = "", Optional Orden As Integer = 0, Optional Observacion As String = "", Optional DB_Datos As SW.__DB = Nothing)
        Dim Tip As Tipos
        Tip = DimeTipo(Tipo)
        Dim _IdBoton As Integer
        _IdBoton = GrabarNuevo(DB_Forms, Codigo, Nombre, Tip, Accion, Condicion, Orden, Observacion)
        If _IdBoton <> 0 Then
            Iniciar(DB_Forms, DB_Datos, _IdBoton)
        End If
    End Sub


    ''' <summary>
    ''' Reads and edits the control, property and event rows of one form. _DT caches this form's
    ''' controls, while _DtPropiedades and _DtEventos cache rows for the controls of every form,
    ''' which is why GeneraControles can read an embedded form's properties from the same cache.
    ''' Inserts, deletes and the property and event updates clear the matching cache;
    ''' ActualizarControl does not, so its callers reset _DT themselves.
    ''' </summary>
    Public Class __Controles

        Friend WriteOnly Property Id As Integer
            Set(value As Integer)
                _Id = value
            End Set
        End Property
        Private _Id As Integer

        Friend WriteOnly Property DB_Forms As SL.__DB
            Set(value As SL.__DB)
                _DB_Forms = value
            End Set
        End Property
        Private _DB_Forms As SL.__DB


        ''' <summary>
        ''' Copies one control row and its subtree. A non-zero NuevoIdForm or NuevoIdPadre replaces
        ''' the copied IdForm or IdPadre, while 0 keeps the original, so top-level rows keep a NULL
        ''' parent. Example: cloning control 5 with child 6 into form 20 inserts, say, 101 in form
        ''' 20 with no parent, then 102 under 101. Returns the new id, 0 when the row is missing or
        ''' the insert fails.
        ''' </summary>
        Public Function Clonar(IdControl As Integer, Optional NuevoIdPadre As Integer = 0, Optional NuevoIdForm As Integer = 0) As Integer
            Dim Campos As String = "IdForm,IdPadre,Tipo,Condicion,Orden"
            Dim Valores() As Object = DimeValorCampos(IdControl, Campos)
            If Valores Is Nothing Then Return 0
            If NuevoIdForm <> 0 Then Valores(0) = NuevoIdForm
            If NuevoIdPadre <> 0 Then Valores(1) = NuevoIdPadre
            Dim Nombres() As String = Campos.Split(",")
            Dim IdNuevo As Integer = GrabarNuevo(Nombres, Valores)

            If IdNuevo <> 0 Then
                ClonarPropiedades(IdControl, IdNuevo)
                ClonarEventos(IdControl, IdNuevo)
            End If

            ClonarControles(IdControl, IdNuevo, NuevoIdForm)

            Return IdNuevo
        End Function

        ''' <summary>
        ''' Reads the children of IdPadre from this form's cached rows, 0 meaning top-level, and
        ''' clones each with its subtree. ToTable makes a copy, so the cache resets done by inserts
        ''' do not disturb the loop.
        ''' </summary>
        Public Function ClonarControles(IdPadre As Integer, Optional NuevoIdPadre As Integer = 0, Optional NuevoIdForm As Integer = 0) As Boolean
            Dim DT As DataTable
            Dim IdControl As Integer
            DT = [DV](IdPadre).ToTable
            For Each DR As DataRow In DT.Rows
                IdControl = _DB_Forms.A_Integer(DR("IdControl"))
                Clonar(IdControl, NuevoIdPadre, NuevoIdForm)
            Next
            Return True
        End Function

        ''' <summary>
        ''' Copies columns 1 to 4 by position from each row into one reused array whose slot 0 holds
        ''' the new control id, so the SELECT list must stay in the order of Campos. No rows is
        ''' success.
        ''' </summary>
        Private Function ClonarPropiedades(IdControl As Integer, NuevoIdControl As Integer) As Boolean
            Dim Campos As String = "IdControl,Propiedad,Valor,Condicion,Orden"
            Dim Sql As String = "SELECT " & Campos & " FROM FORM_Propiedades"
            Sql &= " WHERE IdControl=" & IdControl
            Dim DTAux As DataTable
            DTAux = _DB_Forms.DataTable(Sql, Nothing, "Table", False)
            If DTAux Is Nothing OrElse DTAux.Rows.Count = 0 Then Return True

            Dim Nombres() As String = Campos.Split(",")
            Dim Num As Integer = Nombres.GetUpperBound(0)
            Dim Valores(Num) As Object
            Dim i As Integer
            Valores(0) = NuevoIdControl
            For Each DR As DataRow In DTAux.Rows
                For i = 1 To Num
                    Valores(i) = DR(i)
                Next
                GrabarNuevaPropiedad(Nombres, Valores)
            Next
            Return True
        End Function

        ''' <summary>
        ''' Same positional copy as ClonarPropiedades, for event rows.
        ''' </summary>
        Private Function ClonarEventos(IdControl As Integer, NuevoIdControl As Integer) As Boolean
            Dim Campos As String = "IdControl,Evento,Valor,Condicion,Orden"
            Dim Sql As String = "SELECT " & Campos & " FROM FORM_Eventos"
            Sql &= " WHERE IdControl=" & IdControl
            Dim DTAux As DataTable
            DTAux = _DB_Forms.DataTable(Sql, Nothing, "Table", False)
            If DTAux Is Nothing OrElse DTAux.Rows.Count = 0 Then Return True

            Dim Nombres() As String = Campos.Split(",")
            Dim Num As Integer = Nombres.GetUpperBound(0)
            Dim Valores(Num) As Object
            Dim i As Integer
            Valores(0) = NuevoIdControl
            For Each DR As DataRow In DTAux.Rows
                For i = 1 To Num
                    Valores(i) = DR(i)
                Next
                GrabarNuevoEvento(Nombres, Valores)
            Next
            Return True
        End Function

        Public Function DimeValorCampos(IdControl As Integer, Campos As String) As Object()
            Dim Sql As String
            Dim Valores() As Object

            Try

                'Leer datos del control
                Sql = "SELECT " & Campos & " FROM FORM_Controles "
                Sql &= " WHERE IdControl=" & IdControl.ToString
                Valores = _DB_Forms.DimeValorCampos(Sql)
                Return Valores
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        '-----------------------------------------------------------------------------------------------------------


        Public Overloads ReadOnly Property DT(IdForm As Integer) As DataTable
            Get
                Dim SQL As String

                SQL = "SELECT IdControl,IdPadre,Tipo,Condicion,Orden "
                SQL &= " FROM FORM_Controles"
                SQL &= " WHERE IdForm=" & IdForm.ToString
                SQL &= " ORDER BY IdPadre,Orden"
                Return _DB_Forms.DataTable(SQL, Nothing, "Controles", False)
            End Get
        End Property

        Private _DT As DataTable
        ''' <summary>
        ''' This form's rows, loaded on first access and reloaded after writes set _DT to Nothing.
        ''' </summary>
        Public Overloads ReadOnly Property DT As DataTable
            Get
                If _DT Is Nothing Then
                    _DT = [DT](_Id)
                End If
                Return _DT
            End Get
        End Property


        ''' <summary>
        ''' Renumbers Orden as 1, 2, 3 within each run of rows sharing an IdPadre, writing only rows
        ''' whose value differs. Example: siblings stored as 0, 5, 5 become 1, 2, 3. The cache is
        ''' dropped only if something changed.
        ''' </summary>
        Private Function ColocarOrden() As Boolean
            Dim Orden As Integer = 0
            Dim Padre As Integer
            Dim k As Integer
            Dim Cambios As Boolean = False
            For Each DR As DataRow In DT.Rows
                k = _DB_Forms.A_Integer(DR("IdPadre"))
                Dim O As Integer
                O = _DB_Forms.A_Integer(DR("Orden"))

                ' The rows are sorted by IdPadre, so a change of parent starts a new sibling
                ' group.
                If k <> Padre Then Orden = 0

                Orden += 1
                If O <> Orden Then
                    Dim IdControl As Integer
                    IdControl = _DB_Forms.A_Integer(DR("IdControl"))
                    Dim Campos() As String = {"Orden"}
                    Dim Valores() As Object = {Orden}

                    ActualizarControl(IdControl, Campos, Valores)
                    Cambios = True
                End If
                Padre = k
            Next
            If Cambios Then
                _DT = Nothing
            End If
            Return True
        End Function

        ''' <summary>
        ''' Swaps a control with its neighbour in Orden. Numbering is normalised first so neighbours
        ''' differ by one; then the sibling at the target takes this control's number and this
        ''' control takes the target. Example: moving up from 3 sets the sibling at 2 to 3 and this
        ''' control to 2.
        ''' </summary>
        Private Function Mover(IdControl As Integer, Subir As Boolean) As Boolean
            'Comprobar orden
            ColocarOrden()

            Dim DR As DataRow
            ' ColocarOrden drops the cache when it renumbers, so this row shows the new numbers.
            DR = DrControl(IdControl)

            Dim IdPadre As Integer
            Dim Orden As Integer
            IdPadre = _DB_Forms.A_Integer(DR("IdPadre"))
            Orden = _DB_Forms.A_Integer(DR("Orden"))

            Dim NewOrden As Integer
            If Subir Then NewOrden = Orden - 1 Else NewOrden = Orden + 1

            ' Top-level siblings have a NULL parent, so they are matched within this form by
            ' IdForm instead of by parent.
            If _DB_Forms.EjecutarSql("UPDATE FORM_Controles SET Orden=" & Orden.ToString & " WHERE " & If(IdPadre = 0, "IdPadre IS NULL AND IdForm=" & _Id.ToString, "IdPadre=" & IdPadre.ToString) & " AND Orden=" & NewOrden.ToString, False) Then
                Dim Campos() As String = {"Orden"}
                Dim Valores() As Object = {NewOrden}
                If ActualizarControl(IdControl, Campos, Valores) Then
                    _DT = Nothing
                    ColocarOrden()
                    Return True
                End If
            End If
            DR = Nothing
        End Function

        ''' <summary>
        ''' Finds a property row of the control in the cached table and returns its key, passing its
        ''' value out through RespValor; 0 and an empty value mean no such row. A zero id and an
        ''' empty name throw.
        ''' </summary>
        Public Function DimeIdPropiedad(IdControl As Integer, Propiedad As String, Optional ByRef RespValor As String = "") As Integer
            RespValor = ""

            If IdControl = Nothing Then Throw New Exception("Seleccione control")

            If Propiedad = "" Then Throw New Exception("Propiedad incorrecta")

            Dim DV As DataView

            DV = New DataView
            With DV
                .Table = DtPropiedades
                .RowFilter = "IdControl=" & IdControl.ToString & " AND Propiedad='" & Propiedad & "'"
            End With
            Dim Id As Integer = 0

            If DV.ToTable.Rows.Count > 0 Then
                RespValor = DV.ToTable.Rows(0)("Valor").ToString
                Id = _DB_Forms.A_Integer(DV.ToTable.Rows(0)("IdPropiedad"))
            End If
            Return Id
        End Function

        ''' <summary>
        ''' Updates the property row when one exists, otherwise inserts it. With Relativo and a
        ''' numeric stored value, Valor is added to it: Left "120" with -15 becomes 105; Double or
        ''' Single inputs add as Double, others as Integer. With no stored value Valor is written as
        ''' given.
        ''' </summary>
        Public Function ActualizarPropiedad(IdControl As Integer, Propiedad As String, Valor As Object, Optional Relativo As Boolean = False) As Boolean
            'Proceso seguro para actualizar una propiedad
            Dim EstadoActual As String = ""
            Dim IdPropiedad As Integer
            IdPropiedad = DimeIdPropiedad(IdControl, Propiedad, EstadoActual)
            If Relativo And IsNumeric(EstadoActual) Then
                If TypeOf Valor Is Double Or TypeOf Valor Is Single Then
                    Valor = CDbl(Valor) + CDbl(EstadoActual)
                Else
                    Valor = CInt(Valor) + CInt(EstadoActual)
                End If
            End If
            If IdPropiedad <> 0 Then
                Dim Campos() As String = {"Valor"}
                Dim Valores() As Object = {Valor}
                ActualizarPropiedad = ActualizarPropiedades(IdPropiedad, Campos, Valores)
            Else
                Dim Campos() As String = {"IdControl", "Propiedad", "Valor"}
                Dim Valores() As Object = {IdControl, Propiedad, Valor}
                If GrabarNuevaPropiedad(Campos, Valores) <> 0 Then
                    Return True
                End If
            End If
        End Function


        ''' <summary>
        ''' Turns a designer drag into position and size changes: MM moves; MR, ML, UM and DM drag
        ''' one edge; UL, DL, UR and DR drag a corner. Dragging the left or top side changes Left or
        ''' Top and the opposite amount on Width or Height, so the far side stays put: UL with 10
        ''' and 5 adds 10 to Left and 5 to Top and takes 10 from Width and 5 from Height. Unknown
        ''' codes return False; no movement does nothing.
        ''' </summary>
        Public Function Mover(IdControl As Integer, Accion As String, IncX As Integer, IncY As Integer) As Boolean

            If IncX = 0 And IncY = 0 Then
                Return True
            Else
                Select Case Accion
                    Case "MM" 'Mover arrastrar ratón
                        ' Each update clears the property cache, so the next relative change
                        ' reloads the stored value before adding.
                        ActualizarPropiedad(IdControl, "Left", IncX, True)
                        ActualizarPropiedad(IdControl, "Top", IncY, True)
                    Case "MR" 'Mover por la derecha
                        ActualizarPropiedad(IdControl, "Width", IncX, True)
                    Case "ML" 'Mover por la izquierda
                        ActualizarPropiedad(IdControl, "Left", IncX, True)
                        ActualizarPropiedad(IdControl, "Width", -IncX, True)
                    Case "UM" 'Mover por arriba
                        ActualizarPropiedad(IdControl, "Top", IncY, True)
                        ActualizarPropiedad(IdControl, "Height", -IncY, True)
                    Case "DM" 'Mover por abajo
                        ActualizarPropiedad(IdControl, "Height", IncY, True)
                        'Esquinas
                    Case "UL" 'Mover por la izquierda
                        ActualizarPropiedad(IdControl, "Left", IncX, True)
                        ActualizarPropiedad(IdControl, "Top", IncY, True)
                        ActualizarPropiedad(IdControl, "Width", -IncX, True)
                        ActualizarPropiedad(IdControl, "Height", -IncY, True)
                    Case "DL" 'Mover por la izquierda
                        ActualizarPropiedad(IdControl, "Left", IncX, True)
                        ActualizarPropiedad(IdControl, "Width", -IncX, True)
                        ActualizarPropiedad(IdControl, "Height", IncY, True)
                    Case "UR" 'Mover por arriba
                        ActualizarPropiedad(IdControl, "Top", IncY, True)
                        ActualizarPropiedad(IdControl, "Width", IncX, True)
                        ActualizarPropiedad(IdControl, "Height", -IncY, True)
                    Case "DR" 'Mover por abajo
                        ActualizarPropiedad(IdControl, "Width", IncX, True)
                        ActualizarPropiedad(IdControl, "Height", IncY, True)
                    Case Else
                        Return False
                End Select
                _DtPropiedades = Nothing
            End If


            Return True
        End Function

        ''' <summary>
        ''' Moves a control under another parent with Orden 0, which sorts before the existing
        ''' siblings; ColocarOrden then makes it 1 and shifts the rest, so siblings 1, 2 become 2,
        ''' 3. A non-zero parent must be a control of this form.
        ''' </summary>
        Public Function CambiarPadre(IdControl As Integer, IdNuevoPadre As Integer) As Boolean
            Dim Campos() As String = {"IdPadre", "Orden"}
            Dim Valores() As Object = {IdNuevoPadre, 0}

            If IdNuevoPadre <> 0 Then
                If DrControl(IdNuevoPadre) Is Nothing Then Throw New Exception("No se ha encontrado el control con ID " & IdNuevoPadre.ToString)
            End If

            If ActualizarControl(IdControl, Campos, Valores) Then
                _DT = Nothing
                ColocarOrden()
                Return True
            End If
        End Function

        Public Function Subir(IdControl As Integer) As Boolean
            Return Mover(IdControl, True)
        End Function

        Public Function Bajar(IdControl As Integer) As Boolean
            Return Mover(IdControl, False)
        End Function


#Region "Obtener data/view"

        Private _DtEventos As DataTable
        ''' <summary>
        ''' Event rows for controls of every form, ordered by control and Orden; the inner join
        ''' leaves out rows whose control no longer exists.
        ''' </summary>
        Public ReadOnly Property DtEventos As DataTable
            Get
                If _DtEventos Is Nothing Then
                    Dim SQL As String
                    SQL = "SELECT P.IdControl,P.IdEvento,P.Evento,P.Valor,P.Condicion,P.Orden "
                    SQL &= " FROM FORM_Eventos P JOIN FORM_Controles C ON C.IdControl=P.IdControl "
                    SQL &= " ORDER BY P.IdControl,P.Orden"
                    _DtEventos = _DB_Forms.DataTable(SQL, Nothing, "Eventos", False)
                End If
                Return _DtEventos
            End Get
        End Property


        Private _DtPropiedades As DataTable
        ''' <summary>
        ''' Property rows for controls of every form, ordered by control and Orden, with the same
        ''' join as DtEventos.
        ''' </summary>
        Public ReadOnly Property DtPropiedades As DataTable
            Get
                If _DtPropiedades Is Nothing Then
                    Dim SQL As String
                    SQL = "SELECT P.IdControl,P.IdPropiedad,P.Propiedad,P.Valor,P.Condicion,P.Orden "
                    SQL &= " FROM FORM_Propiedades P JOIN FORM_Controles C ON C.IdControl=P.IdControl "
                    SQL &= " ORDER BY P.IdControl,P.Orden"
                    _DtPropiedades = _DB_Forms.DataTable(SQL, Nothing, "Propiedades", False)
                End If
                Return _DtPropiedades
            End Get
        End Property

        '--------------------------------------------------------------

        Public Overloads Function DV(IdForm As Integer, IdPadre As Integer) As DataView
            Try
                Dim DVAux As New DataView
                With DVAux
                    .Table = [DT](IdForm)
                    If IdPadre = 0 Then
                        .RowFilter = "IdPadre IS NULL"
                    Else
                        .RowFilter = "IdPadre=" & IdPadre.ToString
                    End If
                End With
                Return DVAux
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Same filter over this form's cached rows.
        ''' </summary>
        Public Overloads Function DV(IdPadre As Integer) As DataView
            Try
                Dim DVAux As New DataView
                With DVAux
                    .Table = [DT]
                    If IdPadre = 0 Then
                        .RowFilter = "IdPadre IS NULL"
                    Else
                        .RowFilter = "IdPadre=" & IdPadre.ToString
                    End If
                End With
                Return DVAux
            Catch ex As Exception
                Throw ex
            End Try
        End Function


        '-----------------------------------

        Public Function DvEventos(IdControl As Integer) As DataView
            Dim DV As DataView
            Try
                DV = New DataView
                With DV
                    .Table = [DtEventos]
                    .RowFilter = "IdControl=" & IdControl.ToString
                End With
                Return DV
            Catch ex As Exception
                Throw ex
            End Try
        End Function


        ''' <summary>
        ''' FiltroAdicional is wrapped in parentheses so an OR inside it cannot widen the match
        ''' beyond the control.
        ''' </summary>
        Public Function DvPropiedades(IdControl As Integer, Optional FiltroAdicional As String = "") As DataView
            Dim DV As DataView
            Try
                DV = New DataView
                With DV
                    .Table = DtPropiedades
                    Dim Campo As String
                    Campo = "IdControl=" & IdControl.ToString
                    If FiltroAdicional.Trim <> "" Then Campo &= " AND (" & FiltroAdicional & ")"
                    .RowFilter = Campo
                End With
                Return DV
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Looks only at this form's cached rows, so an id of another form gives Nothing.
        ''' </summary>
        Public Function DrControl(IdControl As Integer) As DataRow
            Try
                Dim DV As New DataView
                Dim DTAux As DataTable
                Dim DRs As DataRowCollection

                With DV
                    .Table = Me.DT
                    .RowFilter = "IdControl=" & IdControl.ToString
                End With

                DTAux = DV.ToTable
                DRs = DTAux.Rows
                If DRs.Count > 0 Then
                    Return DRs(0)
                Else
                    Return Nothing
                End If

            Catch ex As Exception
                Throw ex
            End Try
        End Function

        '------------------------

        Public Function NombreControl(IdControl As Integer) As String
            If IdControl <= 0 Then Return ""

            Dim DV As New DataView
            Dim DTAux As DataTable
            Dim DRs As DataRowCollection

            With DV
                .Table = DtPropiedades
                .RowFilter = "Propiedad='Name' AND IdControl=" & IdControl.ToString
            End With

            DTAux = DV.ToTable
            DRs = DTAux.Rows
            If DRs.Count > 0 Then
                Return DRs(0)("Valor").ToString
            Else
                Return IdControl.ToString
            End If
        End Function

        ''' <summary>
        ''' Reverse of NombreControl over the properties of every form: returns the control of the
        ''' first Name row with that value and its IdPropiedad. It does not accept the id as text,
        ''' and gives 0 when no row matches.
        ''' </summary>
        Public Function IdControl(NombreControl As String, Optional ByRef IdPropiedad As Integer = 0) As Integer
            If NombreControl = "" Then Return 0

            Dim DV As New DataView
            Dim DTAux As DataTable
            Dim DRs As DataRowCollection

            With DV
                .Table = DtPropiedades
                .RowFilter = "Propiedad='Name' AND Valor=" & _DB_Forms.SQL.PonComillas(NombreControl)
            End With

            DTAux = DV.ToTable
            DRs = DTAux.Rows
            If DRs.Count > 0 Then
                IdPropiedad = _DB_Forms.A_Integer(DRs(0)("IdPropiedad"))
                Return _DB_Forms.A_Integer(DRs(0)("IdControl"))
            End If
        End Function


#End Region 'Obtener DataTable/DataView

#Region "Actualizar"

        ''' <summary>
        ''' Does not clear _DT; ColocarOrden, Mover and CambiarPadre drop it themselves after
        ''' calling this.
        ''' </summary>
        Public Function ActualizarControl(IdControl As Integer, Campos() As String, Valores() As Object) As Boolean
            Return _DB_Forms.Actualizar("FORM_Controles", "IdControl=" & IdControl.ToString, Campos, Valores, Nothing, "", False, 0)
        End Function


        ''' <summary>
        ''' The cache is cleared before the write, so the next read reloads whatever the update
        ''' left.
        ''' </summary>
        Public Function ActualizarEventos(IdEvento As Integer, Campos() As String, Valores() As Object) As Boolean

            _DtEventos = Nothing

            Return _DB_Forms.Actualizar("FORM_Eventos", "IdEvento=" & IdEvento.ToString, Campos, Valores, Nothing, "", False, 0)
        End Function


        ''' <summary>
        ''' The cache is cleared before the write, so the next read reloads whatever the update
        ''' left.
        ''' </summary>
        Public Function ActualizarPropiedades(IdPropiedad As Integer, Campos() As String, Valores() As Object) As Boolean

            _DtPropiedades = Nothing

            Return _DB_Forms.Actualizar("FORM_Propiedades", "IdPropiedad=" & IdPropiedad.ToString, Campos, Valores, Nothing, "", False, 0)
        End Function

        ''' <summary>
        ''' An id of 0 counts as nothing to delete; a failed DELETE throws.
        ''' </summary>
        Public Function BorrarEvento(IdEvento As Integer) As Boolean

            If IdEvento = Nothing Then Return True
            Dim Sql As String
            Sql = "DELETE FROM FORM_Eventos WHERE IdEvento=" & IdEvento
            If _DB_Forms.EjecutarSql(Sql, False) Then
                _DtEventos = Nothing
                Return True
            Else
                Throw New Exception("Error borrando evento " & IdEvento)
            End If

        End Function

        ''' <summary>
        ''' An id of 0 counts as nothing to delete; a failed DELETE throws.
        ''' </summary>
        Public Function BorrarPropiedad(IdPropiedad As Integer) As Boolean

            If IdPropiedad = Nothing Then Return True
            Dim Sql As String
            Sql = "DELETE FROM FORM_Propiedades WHERE IdPropiedad=" & IdPropiedad
            If _DB_Forms.EjecutarSql(Sql, False) Then
                _DtPropiedades = Nothing
                Return True
            Else
                Throw New Exception("Error borrando propiedad " & IdPropiedad)
            End If
        End Function


        ''' <summary>
        ''' Deletes children first, found by querying the database directly, then the control's
        ''' properties and events, then the control, the order the foreign keys need. Returns True
        ''' only when the last DELETE succeeds; only _DT is cleared, not the property or event
        ''' caches.
        ''' </summary>
        Public Function Borrar(IdControl As Integer) As Boolean
            Dim Sql As String
            Dim DT As DataTable
            Dim DR As DataRow

            Try

                'Borrar recursivo de los hijos
                Sql = "SELECT IdControl FROM FORM_Controles WHERE IdPadre=" & IdControl
                DT = _DB_Forms.DataTable(Sql, Nothing, "Table", False)
                If DT Is Nothing OrElse DT.Rows.Count = 0 Then

                Else
                    For Each DR In DT.Rows
                        Borrar(_DB_Forms.A_Integer(DR(0)))
                    Next
                End If

                'Borrar las propiedades
                Sql = "DELETE FROM FORM_Propiedades"
                Sql &= " WHERE IdControl=" & IdControl.ToString
                _DB_Forms.EjecutarSql(Sql, False)

                'Borrar los eventos
                Sql = "DELETE FROM FORM_Eventos"
                Sql &= " WHERE IdControl=" & IdControl.ToString
                _DB_Forms.EjecutarSql(Sql, False)

                'Borrar el control
                Sql = "DELETE FROM FORM_Controles"
                Sql &= " WHERE IdControl=" & IdControl.ToString
                If _DB_Forms.EjecutarSql(Sql, False) Then
                    _DT = Nothing
                    Return True
                End If

            Catch ex As Exception
                Throw ex
            End Try

        End Function
#End Region 'Actualizar

#Region "Grabar nuevo"

        ''' <summary>
        ''' Adds a control to this form and returns its new IdControl. IdPadre 0 is passed as the
        ''' text NULL, and top-level rows are later read with the filter IdPadre IS NULL.
        ''' </summary>
        Public Function GrabarNuevo(IdPadre As Integer, TipoControl As String, Optional Condicion As String = "", Optional Orden As Integer = 0) As Integer
            Try
                Dim Padre As String = ""
                If IdPadre = 0 Then
                    Padre = "NULL"
                Else
                    Padre = IdPadre.ToString
                End If

                Dim Campos() As String = {"IdForm", "IdPadre", "Tipo", "Condicion", "Orden"}
                Dim Valores() As Object = {_Id, Padre, TipoControl, Condicion, Orden}
                _DT = Nothing
                Return _DB_Forms.NuevoRegistro("FORM_Controles", Campos, Valores, "IdControl", Nothing)
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Insert with caller-supplied columns, used by Clonar; clears _DT so the new row is seen
        ''' on the next read.
        ''' </summary>
        Public Function GrabarNuevo(Campos As String(), Valores As Object()) As Integer
            _DT = Nothing
            Return _DB_Forms.NuevoRegistro("FORM_Controles", Campos, Valores, "IdControl", Nothing)
        End Function

        Public Function GrabarNuevaPropiedad(Campos As String(), Valores As Object()) As Integer
            _DtPropiedades = Nothing
            Return _DB_Forms.NuevoRegistro("FORM_Propiedades", Campos, Valores, "IdPropiedad", Nothing)
        End Function

        Public Function GrabarNuevoEvento(Campos As String(), Valores As Object()) As Integer
            _DtEventos = Nothing
            Return _DB_Forms.NuevoRegistro("FORM_Eventos", Campos, Valores, "IdEvento", Nothing)
        End Function

#End Region 'Grabando registros

        ''' <summary>
        ''' Shows the property picker for a control type, listing events instead when MostrarEventos
        ''' is set, and returns the chosen name or an empty string on cancel or error.
        ''' </summary>
        Public Shared Function WinPantallaSeleccionarPropiedad(TipoControl As String, Optional MostrarEventos As Boolean = False) As String
            Try
                Dim F As New FListaPropiedades
                With F
                    .z_Tipo = TipoControl
                    .z_MostrarEventos = MostrarEventos
                    If .ShowDialog = DialogResult.OK Then
                        Return .z_Propiedad
                    Else
                        Return ""
                    End If
                End With
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

    End Class

    Public Enum Eventos
        Editar
        Rellenar
        Grabar
        GrabarCerrar
        Cancelar
        Cerrar
    End Enum

    ''' <summary>
    ''' Form kinds stored by name in FORM_Formularios.Tipo; DimeTipo maps unknown text to
    ''' EditarRegistro.
    ''' </summary>
    Public Enum Tipos
        EditarRegistro
        MostrarDatos
    End Enum

End Class
