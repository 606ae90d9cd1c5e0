' Adds lookup behaviour to DevExpress ButtonEdit editors and holds the state and menu wiring for
' an editor that shows one table record through a LayoutControl. A selection setup call writes two
' matching tags: Properties.Tag holds either "DT:" plus a listing name or the query text, and
' Buttons(0).Tag holds the matching DataTable or __DB. The shared ButtonClick handler reads that
' pair back, opens a selection grid, and writes the first cell of the result into EditValue. The
' Layout class keeps the table, column list and unique condition, and builds the SELECT, the
' window title and the Snap parameters from them. It also builds the bar items that call its
' print, layout and information handlers.
Imports DevExpress.XtraEditors.Repository
Imports System.Windows.Forms
Imports SW.__DB.__Info
Imports SL.__DB.__Info

Imports DevExpress.XtraLayout
Imports SW
Imports SL.__DB
Imports SL.__Type
Imports DevExpress.XtraGrid.Views.Layout
Imports SW.Win
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors.TextEditController
Imports DevExpress.Snap
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports DevExpress.XtraEditors.Controls
Imports DorraLor.ClXtraEditors.ButtonEdit
Imports DorraLor.ClXtraEditors.Layout
Imports System.Drawing.Printing
Imports System.Globalization

Partial Public Class ClXtraEditors

    Partial Public Class ButtonEdit


#Region "Funciones que asignar a ButtonEdit"

        ''' <summary>
        ''' Sets up button 0 to show " F12" and to answer the F12 key, and adds the Enter/Leave pair
        ''' that restyles it while focused. Each call adds one more Enter and Leave handler, because
        ''' nothing removes the earlier ones. Both selection overloads call this, so setting up one
        ''' editor twice attaches the pair twice; each copy assigns the same values.
        ''' </summary>
        Public Shared Function CargarFuncionesMostrarF12(ByVal Control As DevExpress.XtraEditors.ButtonEdit) As Boolean

            ' A control with no buttons makes Buttons(0) throw here, and the error is dropped
            ' without any message.
            Try
                '
                '-- F12  (Mostrar el menú contextual con las funciones disponibles para realizar búsquedas en tabla y seleccionar un valor)
                '
                Control.Properties.Buttons(0).Caption = " F12"
                ' An editor button with a KeyShortcut is clicked when that key is pressed in the
                ' editor. ButtonClick is raised as for a mouse click, so the selection or file
                ' handler runs.
                Control.Properties.Buttons(0).Shortcut = New DevExpress.Utils.KeyShortcut(Keys.F12)
                '
                AddHandler Control.Enter, AddressOf ButtonEdit_Enter
                ' Enter and Leave work as a pair: Enter switches button 0 to Glyph kind with
                ' Office2003 borders, and Leave puts back Close kind with default borders.
                AddHandler Control.Leave, AddressOf ButtonEdit_Leave
                '
            Catch ex As Exception
                '
            End Try

        End Function

        ''' <summary>
        ''' Only editable controls are restyled on Enter, so a ReadOnly editor keeps whatever look
        ''' Leave last gave it.
        ''' </summary>
        Private Shared Sub ButtonEdit_Enter(sender As Object, e As System.EventArgs)
            '
            Try
                '
                Dim C As DevExpress.XtraEditors.ButtonEdit = sender
                '
                If C.ReadOnly Then
                    '
                Else
                    C.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph
                    C.Properties.ButtonsStyle = BorderStyles.Office2003
                End If
                '
                C = Nothing
                '
            Catch ex As Exception
                '
            End Try
            '
        End Sub


        ''' <summary>
        ''' Unlike Enter, this handler does not check ReadOnly. A read-only editor therefore shows
        ''' the Close kind after it first loses focus.
        ''' </summary>
        Private Shared Sub ButtonEdit_Leave(sender As Object, e As System.EventArgs)
            '
            Try
                '
                Dim C As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit = CType(sender, DevExpress.XtraEditors.ButtonEdit).Properties
                '
                C.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close
                C.ButtonsStyle = BorderStyles.Default
                '
                C = Nothing
                '
            Catch ex As Exception
                '
            End Try
            '
        End Sub


        ''' <summary>
        ''' Clicks button 0 through PerformClick when F12 is pressed, which raises ButtonClick and
        ''' so runs the same handlers a mouse click would.
        ''' </summary>
        Private Shared Sub ButtonEdit_KeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
            '
            Try
                '
                If e.KeyCode = Keys.F12 Then
                    '
                    Dim C As DevExpress.XtraEditors.ButtonEdit = sender
                    '
                    C.PerformClick(C.Properties.Buttons(0))
                    '
                    C = Nothing
                    '
                End If
                '
            Catch ex As Exception
                '
            End Try
            '
        End Sub

#End Region


#Region "Seleccionar de Tabla o Archivo"

        ''' <summary>
        ''' A Nothing table attaches nothing and still returns True. This overload replaces any
        ''' earlier selection ButtonClick handler, so it stays attached once.
        ''' </summary>
        Public Shared Function CargarFuncionesSqlSeleccion(ByVal Control As DevExpress.XtraEditors.ButtonEdit, dt As DataTable, Optional nombreListado As String = "") As Boolean
            '
            Try
                '
                If dt IsNot Nothing Then
                    '
                    CargarFuncionesMostrarF12(Control)
                    '
                    Control.Properties.Tag = "DT:" & nombreListado
                    ' The "DT:" prefix in Properties.Tag tells the click handler to read this
                    ' button tag as a DataTable and not as a __DB. For example, nombreListado
                    ' "Clientes" gives the tag "DT:Clientes", and an empty name gives the bare
                    ' "DT:".
                    Control.Properties.Buttons(0).Tag = dt
                    '
                    RemoveHandler Control.ButtonClick, AddressOf Delegado_SeleccionarSql_ButtonClick
                    AddHandler Control.ButtonClick, AddressOf Delegado_SeleccionarSql_ButtonClick
                    '
                End If
                '
                Return True
            Catch ex As Exception
                ' Any failure is shown through MostrarError, and the caller gets False.
                MostrarError(ex, "")
                Return False
            End Try
            '
        End Function

        ''' <summary>
        ''' The file picker handler is added on every call without a RemoveHandler first. Setting up
        ''' the same editor twice therefore opens the dialog twice per click.
        ''' </summary>
        Public Shared Function CargarFuncionesSeleccionArchivo(ByVal Control As DevExpress.XtraEditors.ButtonEdit) As Boolean
            '
            Try
                '
                AddHandler Control.ButtonClick, AddressOf Delegado_SeleccionarArchivo_ButtonClick
                '
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try
            '
        End Function

        ''' <summary>
        ''' Overload that looks values up through a query. An empty SSQL changes nothing and still
        ''' returns True. Otherwise it stores the query text in Properties.Tag and the __DB in
        ''' Buttons(0).Tag.
        ''' </summary>
        Public Shared Function CargarFuncionesSqlSeleccion(ByVal Control As DevExpress.XtraEditors.ButtonEdit, DB As __DB, SSQL As String) As Boolean
            '
            Try
                '
                If SSQL <> "" Then
                    '
                    CargarFuncionesMostrarF12(Control)
                    '
                    If Control.Properties.Tag IsNot Nothing Then
                        ' The old handler is removed only when both tags are already set, which
                        ' either overload leaves behind. An error here is reported but does not
                        ' stop the new setup.
                        Try
                            If Control.Properties.Buttons(0).Tag IsNot Nothing Then
                                '
                                RemoveHandler Control.ButtonClick, AddressOf Delegado_SeleccionarSql_ButtonClick
                                '
                            End If
                        Catch ex As Exception
                            MostrarError(ex, "")
                            '
                        End Try
                    End If
                    '
                    Control.Properties.Tag = SSQL
                    ' The query text and the __DB must be stored together. Replacing an earlier
                    ' "DT:" tag with SQL text makes the click handler take the __DB branch, so a
                    ' DataTable left in this tag would then fail the cast.
                    Control.Properties.Buttons(0).Tag = DB
                    '
                    AddHandler Control.ButtonClick, AddressOf Delegado_SeleccionarSql_ButtonClick
                    '
                End If
                '
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try


        End Function


        ''' <summary>
        ''' Shared click handler for both selection overloads. It does not check which button was
        ''' pressed, so every button of the editor opens the selection. Any error, such as a tag of
        ''' the wrong type, is swallowed without a message.
        ''' </summary>
        Private Shared Sub Delegado_SeleccionarSql_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
            Try

                ' Sender is the ButtonEdit that raised ButtonClick. Both tags are read from this
                ' instance, so each editor keeps its own source.
                Dim C As DevExpress.XtraEditors.ButtonEdit = sender
                '
                If C.Properties.Tag IsNot Nothing Then
                    '
                    Dim S As String = C.Properties.Tag.ToString
                    ' Properties.Tag holds either "DT:" plus a listing name, or the query text. A
                    ' tag of three characters or fewer, other than "DT:", opens nothing.
                    If S <> "" AndAlso (S.Length > 3 OrElse S = "DT:") Then
                        '
                        If C.Properties.Buttons(0).Tag IsNot Nothing Then
                            '
                            Dim Titulo As String = "Seleccion"
                            '
                            Dim dt As DataTable
                            ' The first three characters pick the source. "DT:Clientes" reads a
                            ' DataTable from the button tag, while "SELECT Id FROM Clientes" reads
                            ' a __DB and passes the query text to the grid.
                            Dim NombreListado As String
                            '
                            If S.Substring(0, 3) = "DT:" Then
                                '
                                Dim X As DataTable = C.Properties.Buttons(0).Tag
                                '
                                If S = "DT:" Then
                                    ' The bare "DT:" tag, with no listing name, gets an empty
                                    ' listing name and an empty title.
                                    Titulo = ""
                                    NombreListado = ""
                                Else
                                    ' The listing name comes from STR_Hash over the whole tag,
                                    ' "DT:" prefix included. The query branch below does the same
                                    ' with the SQL text, so the same tag always yields the same
                                    ' name.
                                    NombreListado = S.STR_Hash("5tr")
                                End If
                                '
                                dt = XtraGridManager.MostrarGrid_Seleccion("", X, C.Text, False, "", NombreListado, False, Nothing)
                                '
                            Else
                                '
                                Dim DB As __DB = C.Properties.Buttons(0).Tag
                                '
                                dt = XtraGridManager.MostrarGrid_Seleccion("", DB, S, C.Text, False, Titulo, S.STR_Hash("5tr"), False, Nothing, Nothing)
                                '
                            End If
                            '
                            If dt IsNot Nothing Then
                                ' Only the first column of the first returned row is kept. A
                                ' returned table with no rows throws here, and the outer Catch
                                ' swallows it, leaving EditValue unchanged.
                                C.EditValue = dt.Rows(0)(0)
                                C.Focus()
                                ' The editor is focused first so that the TAB keystroke is sent
                                ' from it. Focus and SelectAll follow to put the caret back on the
                                ' selected value.
                                SendKeys.Send("{TAB}")
                                C.Focus()
                                C.SelectAll()
                            End If
                            '
                        End If
                        '
                    End If
                    '
                End If
                '
                C = Nothing
                '
            Catch ex As Exception

            End Try
        End Sub


        ''' <summary>
        ''' File picker handler. An empty path from FormAbrirArchivo leaves EditValue unchanged, and
        ''' errors are shown through MostrarError.
        ''' </summary>
        Private Shared Sub Delegado_SeleccionarArchivo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
            Try
                '
                Dim C As DevExpress.XtraEditors.ButtonEdit = sender
                '
                Dim Archivo As String = FormAbrirArchivo("Abrir archivo", "", "", False)
                If Archivo <> "" Then
                    ' The same focus, TAB, focus and SelectAll sequence as the selection handler
                    ' follows the assignment of the chosen path.
                    C.EditValue = Archivo
                    C.Focus()
                    SendKeys.Send("{TAB}")
                    C.Focus()
                    C.SelectAll()
                End If
                '
                C = Nothing
                '
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

#End Region

    End Class

#Region "Editor de entidades (layout)"
    Partial Public Class Layout


        Protected Friend _ArchivoLayout As String

        Private _Nombre As String
        Private _SufijoNombre As String
        Private _Descripcion As String

        Protected Friend _Db As __DB
        Protected Friend _Layout As LayoutControl
        Protected Friend _EvdebexCampos() As EvdebexCampos
        ''' <summary>
        ''' Column list copied as-is after SELECT in InstruccionSql and sent to Snap as a parameter.
        ''' </summary>
        Protected Friend _Campos As String
        ''' <summary>
        ''' Table used after FROM. Nombre, and through it Descripcion, fall back to this value when
        ''' they are not set.
        ''' </summary>
        Protected Friend _Tabla As String
        ''' <summary>
        ''' WHERE clause text without the keyword. When it is empty, Titulo reads as a new record
        ''' and InstruccionSql adds no WHERE.
        ''' </summary>
        Protected Friend _CondicionUnica As String
        Protected Friend _FiltroCamposPredefinidos As String
        Private _EsNuevo As Boolean

        ''' <summary>
        ''' Exposed read-only through Rellenando.
        ''' </summary>
        Private _Rellenando As Boolean

        Protected Friend _CamposLayout As String
        Protected Friend _CamposSoloLectura As String
        Private _vinculos As __Vinculos
        Protected Friend _CampoId As String
        Protected Friend _CamposCodigo As String
        Protected Friend _CampoNombre As String
        Protected Friend _CamposLog As String
        Protected Friend _CampoObservaciones As String

        Public Property BarraMenus As __XtraBar
        Private _BSI_Vinculos As DevExpress.XtraBars.BarSubItem

        ''' <summary>
        ''' Snap fills this from Idioma when it is empty. After that the value is kept for later
        ''' Snap calls.
        ''' </summary>
        Public Property IdiomaParametrosSnap As String
        Public Property NoCerrarFormulario As Boolean

        Private _BBI_Aceptar As DevExpress.XtraBars.BarButtonItem
        Private _BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
        Private _BBI_Grabar As DevExpress.XtraBars.BarButtonItem
        Private _BBI_TareaGrabar As DevExpress.XtraBars.BarButtonItem
        Private _BBI_Cerrar As DevExpress.XtraBars.BarButtonItem

        Private _BSI_Imprimir As DevExpress.XtraBars.BarSubItem
        Private _BBI_Imprimir As DevExpress.XtraBars.BarButtonItem
        Private _BBI_VistaPrevia As DevExpress.XtraBars.BarButtonItem
        Private _BBI_Snap As DevExpress.XtraBars.BarButtonItem
        Private _BBI_Impresora As DevExpress.XtraBars.BarButtonItem

        Private _BSI_Informacion As DevExpress.XtraBars.BarSubItem
        Private _BBI_Propiedades As DevExpress.XtraBars.BarButtonItem
        Private _LInfoCampo As DevExpress.XtraBars.BarStaticItem
        Private _LInfo As DevExpress.XtraBars.BarStaticItem

        Private _BSI_Layout As DevExpress.XtraBars.BarSubItem

        Private _ModificandoLayout As Boolean

        Private _Idioma As String


        Public Property DrValores As DataRow
        Public Property SqlActualizacion As String
        Private _soloObtenerValores As Boolean
        Public Property HabilitarTareasGrabar As Boolean


        ''' <summary>
        ''' El driver por el que se imprime.
        ''' </summary>
        ''' <remarks></remarks>
        Private _PSettigns As PrinterSettings
        ''' <summary>
        ''' The PrinterSettings object is created lazily on first read, so the getter never returns
        ''' Nothing unless Nothing is assigned later.
        ''' </summary>
        Public Property PrinterSettings As PrinterSettings
            Get
                If _PSettigns Is Nothing Then _PSettigns = New PrinterSettings
                Return _PSettigns
            End Get
            Set(value As PrinterSettings)
                _PSettigns = value
            End Set
        End Property


        ''' <summary>
        ''' El elemento en el control que actualmente tiene el foco. Lo memorizamos para poder pasarle sus filtros
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ElementoActual As Int32
            Get
                Return _ElementoActual
            End Get
        End Property

        ''' <summary>
        ''' Devuelve el botón Cerrar del menú
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
            Get
                Return _BBI_Cerrar
            End Get
        End Property

        ''' <summary>
        ''' Devuelve el menú Imprimir del menú
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property BSI_Imprimir As DevExpress.XtraBars.BarSubItem
            Get
                Return _BSI_Imprimir
            End Get
        End Property

        Public ReadOnly Property BSI_Informacion As DevExpress.XtraBars.BarSubItem
            Get
                Return _BSI_Informacion
            End Get
        End Property

        Public ReadOnly Property BSI_Layout As DevExpress.XtraBars.BarSubItem
            Get
                Return _BSI_Layout
            End Get
        End Property


        Public ReadOnly Property L_Info As DevExpress.XtraBars.BarStaticItem
            Get
                Return _LInfo
            End Get
        End Property


        ''' <summary>
        ''' El idioma en el que se ha creado el layout de la entidad.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Idioma As String
            Get


                ' The language is computed once and cached. Culture names starting with "en", such
                ' as "en-US", give "en", and any other culture, such as "fr-FR", gives "es".
                If _Idioma = "" Then
                    '
                    If CultureInfo.CurrentUICulture.ToString Like "en*" Then
                        _Idioma = "en"
                    Else
                        _Idioma = "es"
                    End If
                End If
                '
                Return _Idioma
                '
            End Get
        End Property


        Public ReadOnly Property Rellenando As Boolean
            Get
                Return _Rellenando
            End Get
        End Property



        ''' <summary>
        ''' Prints or previews the whole LayoutControl. On failure it shows the error and returns
        ''' False.
        ''' </summary>
        Public Overridable Function Imprimir(ByVal VistaPrevia As Boolean) As Boolean
            '
            Try
                '
                If VistaPrevia Then
                    _Layout.ShowPrintPreview()
                Else
                    _Layout.Print()
                End If
                '
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
                Return False
            End Try
            '
        End Function


        Public Property EsNuevo() As Boolean
            Get
                Return _EsNuevo
            End Get
            Set(ByVal Value As Boolean)
                _EsNuevo = Value
            End Set
        End Property


        ''' <summary>
        ''' El nombre de la entidad tocada. Si no se ha establecido, se entiende que se llama como la tabla.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Nombre As String
            Get
                '
                If _Nombre = "" Then
                    ' The fallback chain is Descripcion, then Nombre, then _Tabla. With only
                    ' _Tabla "Clientes" set, both Nombre and Descripcion return "Clientes".
                    Return _Tabla
                Else
                    Return _Nombre
                End If
                '
            End Get

        End Property


        ''' <summary>
        ''' La descripción legible de la entidad tocada. Si no se ha establecido, se entiende que se llama como el nombre.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Descripcion As String
            Get
                If _Descripcion = "" Then
                    Return Nombre
                Else
                    Return _Descripcion
                End If
            End Get

        End Property


        Public ReadOnly Property Titulo As String
            Get
                '
                Dim T As String
                '
                If _CondicionUnica = "" Then
                    '
                    If CultureInfo.CurrentUICulture.ToString Like "en*" Then
                        ' New and edit are told apart by _CondicionUnica being empty, not by
                        ' EsNuevo. The language comes from the current UI culture read here, not
                        ' from the cached Idioma. Example: Descripcion "Clientes", condition "Id =
                        ' 5" and a Spanish culture give "Edición de registro: Clientes  -  Id =
                        ' 5".
                        T = "New item: " & Descripcion
                    Else
                        T = "Nuevo registro: " & Descripcion
                    End If
                Else
                    '
                    If CultureInfo.CurrentUICulture.ToString Like "en*" Then
                        T = "Edit item: " & Descripcion
                    Else
                        T = "Edición de registro: " & Descripcion
                    End If
                    '
                    T = T & "  -  " & _CondicionUnica
                End If
                '
                Return T

            End Get
        End Property


        ''' <summary>
        ''' Con los datos que llegan en la creación, obtiene la instrucción Sql que le corresponde.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function InstruccionSql() As String
            '
            Dim SSQL As String
            '
            SSQL = "SELECT " & _Campos
            ' The query is plain text joined from the stored fragments. Example: "Id, Nombre",
            ' "Clientes" and "Id = 5" give "SELECT Id, Nombre FROM Clientes WHERE Id = 5". An
            ' empty condition gives a query with no WHERE.
            SSQL = SSQL & " FROM " & _Tabla
            If _CondicionUnica <> "" Then
                SSQL = SSQL & " WHERE " & _CondicionUnica
            End If
            Return SSQL
            '
        End Function


        Public Overridable Function Snap() As Boolean

            ' IdiomaParametrosSnap is set only on the first call that finds it empty, so it stays
            ' fixed after that.
            If IdiomaParametrosSnap = "" Then
                IdiomaParametrosSnap = Idioma
            End If

            ' This local shadows the Titulo property, so M_Title below receives the form caption,
            ' not the generated title. FindForm returning Nothing would throw here, because there
            ' is no Try.
            Dim Titulo As String = _Layout.FindForm.Text

            Dim V As New XF_Snap(_Db)

            ' Type and file path both come from Nombre. For Nombre "Clientes" the type is
            ' "Edit_Clientes" and the file is Edit_Clientes.snx in the application folder.
            V.z_Tipo = "Edit_" & Nombre
            V.z_IdiomaParametros = IdiomaParametrosSnap
            '
            V.z_RutaSnap = My.Application.Info.DirectoryPath & "\Edit_" & Nombre & ".snx"
            '
            If Idioma = "en" Then
                ' The parameter names follow Idioma, not IdiomaParametrosSnap. An English UI
                ' therefore always gets the M_Name/M_Columns set, even if the Snap parameter
                ' language was set to something else.
                V.GenerarParametro("M_Name", GetType(String), Nombre)
                V.GenerarParametro("M_Columns", GetType(String), _Campos)
                V.GenerarParametro("M_Table", GetType(String), _Tabla)
                V.GenerarParametro("M_Condition", GetType(String), _CondicionUnica)
                V.GenerarParametro("M_Title", GetType(String), Titulo)
            Else
                V.GenerarParametro("M_Nombre", GetType(String), Nombre)
                V.GenerarParametro("M_Campos", GetType(String), _Campos)
                V.GenerarParametro("M_Tabla", GetType(String), _Tabla)
                V.GenerarParametro("M_Condicion", GetType(String), _CondicionUnica)
                V.GenerarParametro("M_Titulo", GetType(String), Titulo)
            End If

            ' The "D" parameters come from the row that DimeDataRow returns for InstruccionSql, so
            ' the condition decides which record fills them.
            V.GenerarParametros("D", _Db.DimeDataRow(InstruccionSql))
            V.Show()

        End Function


        Public Function RestaurarLayout() As Boolean

            ' The layout is restored only when the path is non-empty and the file exists.
            ' Otherwise the current layout is left as it is, and the function falls through to its
            ' default False.
            Dim Archivo As String = ArchivoLayout
            '
            If Archivo <> "" AndAlso IO.File.Exists(Archivo) Then
                _Layout.RestoreLayoutFromXml(Archivo)
                Return True
            Else
                '
            End If
            '
        End Function


        ''' <summary>
        ''' Uses the given submenu, or the existing _BSI_Layout, and does nothing when neither is
        ''' set. Each call creates five new items and adds another PopupMenuShowing handler, so
        ''' calling it twice lists every entry twice.
        ''' </summary>
        Public Overridable Function CrearMenuLayout(Optional BSI_MenuLayout As DevExpress.XtraBars.BarSubItem = Nothing) As Boolean
            '
            If BSI_MenuLayout IsNot Nothing Then
                _BSI_Layout = BSI_MenuLayout
            End If
            '
            If _BSI_Layout Is Nothing Then Exit Function
            '
            Dim X As Int32 = 15250

            Dim BBI As DevExpress.XtraBars.BarButtonItem

            BBI = New DevExpress.XtraBars.BarButtonItem
            BBI.Name = "_BBI_LayoutModificar"
            X += 1
            ' Item ids count up from 15250, the id BarraEstado_GeneraControles gives the Layout
            ' submenu, so the five items get 15251 to 15255.
            BBI.Id = X
            '
            Dim BBI_LayoutRestaurar As New DevExpress.XtraBars.BarButtonItem
            BBI_LayoutRestaurar.Name = "_BBI_LayoutRestaurar"
            X += 1
            BBI_LayoutRestaurar.Id = X
            '
            Dim BBI_LayoutLeerArchivo As New DevExpress.XtraBars.BarButtonItem
            BBI_LayoutLeerArchivo.Name = "_BBI_LayoutLeerXML"
            X += 1
            BBI_LayoutLeerArchivo.Id = X
            '
            Dim BBI_LayoutGrabarArchivo As New DevExpress.XtraBars.BarButtonItem
            BBI_LayoutGrabarArchivo.Name = "_BBI_LayoutGrabarXML"
            X += 1
            BBI_LayoutGrabarArchivo.Id = X
            '
            Dim BBI_LayoutArchivo As New DevExpress.XtraBars.BarButtonItem
            BBI_LayoutArchivo.Name = "_BBI_LayoutArchivo"
            X += 1
            BBI_LayoutArchivo.Id = X
            '
            If Idioma = "en" Then
                '
                BBI.Caption = "Modify layout"
                BBI_LayoutRestaurar.Caption = "Restore default layout"
                BBI_LayoutLeerArchivo.Caption = "Read layout from XML file"
                BBI_LayoutGrabarArchivo.Caption = "Save layout to XML file"
                '
                BBI_LayoutArchivo.Caption = "Current layout file"
                '
            Else
                '
                BBI.Caption = "Modificar layout"
                BBI_LayoutRestaurar.Caption = "Restaurar layout por defecto"
                BBI_LayoutLeerArchivo.Caption = "Leer layout de archivo XML"
                BBI_LayoutGrabarArchivo.Caption = "Grabar layout en archivo XML"
                '
                BBI_LayoutArchivo.Caption = "Archivo del layout actual"
                '
            End If
            '
            AddHandler _Layout.PopupMenuShowing, AddressOf LayoutControl_PopupMenuShowing
            '-- Modificar Layout
            AddHandler BBI.ItemClick, AddressOf BBI_LayoutModificar_ItemClick
            ' BSI_Layout returns _BSI_Layout, which the guard above ensured is set.
            BSI_Layout.AddItem(BBI)
            '-- Restaurar Layout
            AddHandler BBI_LayoutRestaurar.ItemClick, AddressOf BBI_LayoutRestaurar_ItemClick
            BSI_Layout.AddItem(BBI_LayoutRestaurar)
            '-- Cargar un layout de archivo xml
            AddHandler BBI_LayoutLeerArchivo.ItemClick, AddressOf BBI_LayoutLeerXML_ItemClick
            ' BeginGroup draws a separator before the XML read/write pair and again before the
            ' current-file entry.
            BSI_Layout.AddItem(BBI_LayoutLeerArchivo).BeginGroup = True
            '-- Grabar layout en archivo xml
            AddHandler BBI_LayoutGrabarArchivo.ItemClick, AddressOf BBI_LayoutGrabarXML_ItemClick
            BSI_Layout.AddItem(BBI_LayoutGrabarArchivo)
            '
            AddHandler BBI_LayoutArchivo.ItemClick, AddressOf BBI_LayoutArchivo_ItemClick
            BSI_Layout.AddItem(BBI_LayoutArchivo).BeginGroup = True
            '
        End Function


        ''' <summary>
        ''' The Información submenu, the Propiedades item and the Layout submenu are created only
        ''' while their fields are Nothing. CrearMenuLayout and the two static items run on every
        ''' call, so calling this twice adds duplicate layout entries and status items. Fixed ids
        ''' 15200, 15210, 15250, 15300 and 15310 keep the items apart within the bar.
        ''' </summary>
        Public Overridable Function BarraEstado_GeneraControles(Bar As DevExpress.XtraBars.Bar) As Boolean
            '
            '-- BSI_Informacion
            If _BSI_Informacion Is Nothing Then
                '
                Dim si_Informacion As DevExpress.Utils.Svg.SvgImage = __Imagenes.__DimeImagenSvgEnCarpeta(__Imagenes.ClavesSvgStr.SvgStrImageDatabase_70x70, "{Images}")
                _BSI_Informacion = __XtraBar.__Crear_BarSubItem_Obj(Bar, "_BSI_Informacion", 15200, "Información", "Information", My.Resources.Info_16x16, My.Resources.Info_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, True, si_Informacion)
                '
            End If
            '
            '
            '-- BBI_Propiedades
            If _BBI_Propiedades Is Nothing Then
                '
                Dim si_Propiedades As DevExpress.Utils.Svg.SvgImage = __Imagenes.__DimeImagenSvgEnCarpeta(__Imagenes.ClavesSvgStr.SvgStrImagePropiedades_68x68, "{Images}")
                ' The Propiedades item is created inside _BSI_Informacion, so it depends on the
                ' block above having created that submenu first.
                _BBI_Propiedades = __XtraBar.__Crear_BarButtonItem_Obj(_BSI_Informacion, "_BBI_Propiedades", 15210, "Propiedades", AddressOf BBI_Propiedades_ItemClick, "Properties", Nothing, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, False, Nothing, si_Propiedades)
                '
            End If
            '
            If _BSI_Layout Is Nothing Then
                Dim si_Layout As DevExpress.Utils.Svg.SvgImage = __Imagenes.__DimeImagenSvgEnCarpeta(__Imagenes.ClavesSvgStr.SvgLayout, "{Images}")
                ' CrearMenuLayout(Nothing), called next, relies on this field, because with no
                ' argument it only uses _BSI_Layout.
                _BSI_Layout = __XtraBar.__Crear_BarSubItem_Obj(Bar, "_BSI_Layout", 15250, "Layout", "Layout", Nothing, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True, si_Layout)
            End If
            '
            CrearMenuLayout(Nothing)
            '
            '-- LInfoCampo
            _LInfoCampo = New DevExpress.XtraBars.BarStaticItem
            _LInfoCampo.Name = "_LInfoCampo"
            _LInfoCampo.Id = 15300
            ' Clicking the field info item runs LInfoCampo_ItemClick.
            AddHandler _LInfoCampo.ItemClick, AddressOf LInfoCampo_ItemClick
            '
            '-- LInfo
            _LInfo = New DevExpress.XtraBars.BarStaticItem
            _LInfo.Name = "_LInfo"
            _LInfo.Id = 15310
            ' The red message item is the one exposed through L_Info.
            _LInfo.Appearance.ForeColor = Color.Red
            '
            Bar.AddItem(_LInfoCampo)
            Bar.AddItem(_LInfo)
            '
            Return True
            '
        End Function


        Public Event Grabar_Antes As Grabar_AntesEventHandler
        Public Event Grabar_Despues As Grabar_DespuesEventHandler


    End Class
#End Region

End Class
