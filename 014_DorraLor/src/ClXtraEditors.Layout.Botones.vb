' Drives the button and keyboard actions of a data-entry layout and builds its layout groups.
' Accept, Save and task-Save all reach Grabar. Accept and Save first pass through GrabarCambios,
' which only proceeds when the given bar button is enabled and always visible. Accept, task-Save
' and Cancel then set the form's DialogResult and close it unless NoCerrarFormulario is set.
' Shared state is the hosting LayoutControl in _Layout, the field definitions in _EvdebexCampos,
' and the cached layout file path in _ArchivoLayout. The shared helpers resolve ";"-separated
' group paths into nested DevExpress layout groups, creating missing ones by name so that repeated
' calls reuse them.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports SL.Datos
Imports SW.Util
Imports SL.Sistema
Imports StrExtensiones
Imports System.IO
Imports DevExpress.XtraBars

Partial Public Class ClXtraEditors

    Partial Public Class Layout

#Region "Variables"
#End Region

        ''' <summary>
        ''' Loads one editor's value from the query stored in field definition Indice. "{{name}}"
        ''' placeholders are filled with current field values before the query runs, and the result
        ''' is written into the form control named "CC_" &amp; Nombre &amp; "_" &amp; campo. Returns
        ''' True even when the inner lookup or query fails, because that failure is only shown in a
        ''' message box. An empty query does nothing and returns True.
        ''' </summary>
        Private Function ColocaValorCampo(Indice As Integer) As Boolean
            Try

                ' Colocar valor en editor

                Dim baseItem As System.Windows.Forms.Control
                Dim SQL As String


                ' Me(Indice) goes through the default property DefinicionCampo, so Indice must be
                ' a valid index into _EvdebexCampos.
                SQL = Me(Indice).sql

                If SQL <> "" Then

                    ' Sustituir valores
                    Dim Cont As Integer = 0
                    ' Each pass replaces one placeholder name, including all of its occurrences.
                    ' For example, "WHERE id='{{cliente}}'" with a current value of O'Neil becomes
                    ' "WHERE id='O''Neil'".
                    While True
                        Cont += 1
                        ' Caps the loop at 100 passes. A placeholder whose value brings back "{{"
                        ' cannot loop forever; it ends the method with False instead.
                        If Cont > 100 Then
                            Return False
                        End If
                        Dim Campo As Integer = InStr(SQL, "{{")
                        If Campo > 0 Then
                            Dim CampoConValor As String = SQL.STR_TextoEntreTexto("{{", "}}", 0)
                            Dim Valor As String = DimeValorActualCampo(CampoConValor)
                            If Valor IsNot Nothing Then
                                ' Doubling single quotes keeps the value inside the SQL string
                                ' literal the template wraps it in.
                                Valor = Valor.Replace("'", "''")
                            End If
                            ' When Valor is Nothing, String.Replace removes the placeholder
                            ' entirely, leaving nothing between the quotes.
                            SQL = SQL.Replace("{{" & CampoConValor & "}}", Valor)
                        Else
                            Exit While
                        End If
                    End While

                    Try
                        Dim NCampo As String = Me(Indice).campo
                        ' Controls.Find with True searches every nested control of the form, not
                        ' just its direct children. If nothing matches, the array is empty, Cc(0)
                        ' throws, and the catch below shows the error together with the expanded
                        ' SQL.
                        Dim Cc() As System.Windows.Forms.Control = Me._Layout.FindForm().Controls.Find("CC_" & Me.Nombre & "_" & NCampo, True)
                        baseItem = Cc(0)
                        If Not baseItem Is Nothing Then
                            Dim Valor As String = Me._Db.DimeValorCampo(SQL)
                            ' Check-style editors receive the text converted to a Boolean. All
                            ' other editors receive the text unchanged, except memo editors.
                            If TypeOf (baseItem) Is System.Windows.Forms.CheckBox Then
                                CType(baseItem, System.Windows.Forms.CheckBox).Checked = Valor.A_Boolean
                            ElseIf TypeOf (baseItem) Is DevExpress.XtraEditors.CheckButton Then
                                CType(baseItem, DevExpress.XtraEditors.CheckButton).Checked = Valor.A_Boolean
                            ElseIf TypeOf (baseItem) Is DevExpress.XtraEditors.CheckEdit Then
                                CType(baseItem, DevExpress.XtraEditors.CheckEdit).Checked = Valor.A_Boolean
                            ElseIf TypeOf (baseItem) Is DevExpress.XtraEditors.MemoEdit Then
                                ' Memo editors need CR LF to show line breaks, so bare LF
                                ' characters from the database are widened.
                                baseItem.Text = Valor.Replace(Chr(10), Chr(13) + Chr(10))
                            Else
                                baseItem.Text = Valor
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox(ex.ToString & Chr(13) & Chr(10) & SQL)
                    End Try

                End If

                Return True

            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' Shows a message box describing the definition of the current field (_ElementoActual),
        ''' but only when the properties bar item is set to always visible. The text is in English
        ''' when _Idioma is "en" and in Spanish for any other value.
        ''' </summary>
        Public Overridable Function PulsarInfoCampo() As Boolean
            Try
                If Me._BBI_Propiedades.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then
                    ' _ElementoActual indexes _EvdebexCampos directly. An index outside 0 to
                    ' NumeroCampos - 1 throws, and the error is shown.
                    Dim Evdebex = Me.DefinicionCampo(Me._ElementoActual)
                    Dim Msg As String
                    Select Case Me._Idioma
                        Case "en"
                            Msg = "Column: " & Evdebex.campo
                            Msg = Msg & Chr(13) & Chr(10) & "Title: " & Evdebex.titulo
                            Msg = Msg & Chr(13) & Chr(10) & "Description: " & Evdebex.descripcion
                            Msg = Msg & Chr(13) & Chr(10) & "Identity: " & Evdebex.esIdentidad.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Primary: " & Evdebex.esClave.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Nullable: " & Evdebex.admiteNulos.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Type: " & Evdebex.tipoBasico.ToString & ": " & Evdebex.dataType
                            Msg = Msg & Chr(13) & Chr(10) & "Lenght: " & Evdebex.longitud.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Precision: " & Evdebex.precision.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Scale: " & Evdebex.escala.ToString

                            Msg = Msg & Chr(13) & Chr(10) & "Editor: " & Evdebex.tipoEditor

                            Msg = Msg & Chr(13) & Chr(10) & "Solo lectura: " & Evdebex.soloLectura.ToString

                            ' The foreign-key block lists the master table columns: id and code,
                            ' the description column, the table and the filter used for lookups.
                            Msg = Msg & Chr(13) & Chr(10) & "Foreingn key:"
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Column: " & Evdebex.maestroCampoId & " // " & Evdebex.maestroCampoCodigo
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Description column: " & Evdebex.maestroCampoDescripcion
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Table: " & Evdebex.maestroTabla
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Condition: " & Evdebex.maestroFiltro

                            Msg = Msg & Chr(13) & Chr(10) & "Posible values: " & Evdebex.valoresPosibles
                            Msg = Msg & Chr(13) & Chr(10) & "Default value: " & Evdebex.valorDefecto

                        Case Else
                            Msg = "Campo: " & Evdebex.campo
                            Msg = Msg & Chr(13) & Chr(10) & "Título: " & Evdebex.titulo
                            Msg = Msg & Chr(13) & Chr(10) & "Descripción: " & Evdebex.descripcion
                            Msg = Msg & Chr(13) & Chr(10) & "Es identidad: " & Evdebex.esIdentidad.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Es clave: " & Evdebex.esClave.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Admite nulos: " & Evdebex.admiteNulos.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Tipo: " & Evdebex.tipoBasico.ToString & ": " & Evdebex.dataType
                            Msg = Msg & Chr(13) & Chr(10) & "Longitud: " & Evdebex.longitud.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Precisión: " & Evdebex.precision.ToString
                            Msg = Msg & Chr(13) & Chr(10) & "Escala: " & Evdebex.escala.ToString

                            Msg = Msg & Chr(13) & Chr(10) & "Editor: " & Evdebex.tipoEditor

                            Msg = Msg & Chr(13) & Chr(10) & "Solo lectura: " & Evdebex.soloLectura.ToString

                            Msg = Msg & Chr(13) & Chr(10) & "Clave externa:"
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Campo: " & Evdebex.maestroCampoId & " // " & Evdebex.maestroCampoCodigo
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Campo descripción: " & Evdebex.maestroCampoDescripcion
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Tabla: " & Evdebex.maestroTabla
                            Msg = Msg & Chr(13) & Chr(10) & "               ·Filtro: " & Evdebex.maestroFiltro

                            Msg = Msg & Chr(13) & Chr(10) & "Valores posibles: " & Evdebex.valoresPosibles
                            Msg = Msg & Chr(13) & Chr(10) & "Valor defecto: " & Evdebex.valorDefecto
                    End Select
                    MsgBox(Msg)
                    ' Only clears the local reference; the entry in _EvdebexCampos is untouched.
                    Evdebex = Nothing
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Private Sub LInfoCampo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            PulsarInfoCampo()
        End Sub


        ''' <summary>
        ''' Shows a summary of the whole layout: table, column list, field count, new-row state and
        ''' pending changes. Unlike PulsarInfoCampo, it does not check the properties button's
        ''' visibility itself.
        ''' </summary>
        Public Overridable Function PulsarPropiedades() As Boolean
            Try
                Dim Msg As String
                Dim EsNuevoRegistro As Boolean
                Msg = Me.Nombre

                ' With no unique condition to locate an existing row, the layout is treated as
                ' editing a new record.
                If Me._CondicionUnica = "" Then
                    EsNuevoRegistro = True
                End If

                Select Case Me._Idioma
                    Case "en"
                        Msg = Msg & Chr(13) & Chr(10) & "·Table: " & Me._Tabla
                        Msg = Msg & Chr(13) & Chr(10) & "·Columns: " & Me._Campos
                        Msg = Msg & Chr(13) & Chr(10) & "·Number of columns: " & Me.NumeroCampos.ToString
                        Msg = Msg & Chr(13) & Chr(10) & "·Is new row: " & EsNuevoRegistro.ToString
                        Msg = Msg & Chr(13) & Chr(10) & "·Has changes: " & Me.HayCambios.ToString

                    Case Else
                        Msg = Msg & Chr(13) & Chr(10) & "·Tabla: " & Me._Tabla
                        Msg = Msg & Chr(13) & Chr(10) & "·Campos: " & Me._Campos
                        Msg = Msg & Chr(13) & Chr(10) & "·Nºcampos: " & Me.NumeroCampos.ToString
                        Msg = Msg & Chr(13) & Chr(10) & "·Es nuevo registro: " & EsNuevoRegistro.ToString
                        Msg = Msg & Chr(13) & Chr(10) & "·Hay cambios: " & Me.HayCambios.ToString
                End Select

                MsgBox(Msg)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Private Sub BBI_Propiedades_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            PulsarPropiedades()
        End Sub

#Region "Pantalla de datos"

        Private Sub BBI_Snap_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            PulsarSnap()
        End Sub

        ''' <summary>
        ''' Wraps Snap so that any exception it raises is shown through MostrarError instead of
        ''' propagating to the bar item click.
        ''' </summary>
        Public Function PulsarSnap() As Boolean
            Try
                Snap()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

#End Region

        ''' <summary>
        ''' F3 acts as a shortcut. It accepts when the Accept button is visible and enabled;
        ''' otherwise it falls back to cancelling when the Close button is visible and enabled. Any
        ''' exception is swallowed without a message.
        ''' </summary>
        Private Sub FEdicion_KeyDown(sender As Object, e As KeyEventArgs)
            Try
                Select Case e.KeyCode
                    Case Keys.F3
                        If Not Me._BBI_Aceptar Is Nothing Then
                            If Me._BBI_Aceptar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always And Me._BBI_Aceptar.Enabled Then
                                Me.PulsarAceptar()
                                ' Exit Sub stops a successful accept from also running the cancel
                                ' path.
                                Exit Sub
                            End If
                        End If
                        If Not Me._BBI_Cerrar Is Nothing Then
                            If Me._BBI_Cerrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always And Me._BBI_Cerrar.Enabled Then
                                Me.PulsarCancelar()
                            End If
                        End If

                End Select

            Catch ex As Exception
            End Try
        End Sub

#Region "Boton Aceptar"
        Private Sub BBI_Aceptar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            PulsarAceptar()
        End Sub

        ''' <summary>
        ''' Saves through the Accept button and, on success, closes the form with DialogResult.OK
        ''' unless NoCerrarFormulario is set. It returns True after a successful save even when the
        ''' form stays open.
        ''' </summary>
        Public Function PulsarAceptar() As Boolean
            Try
                If Me.GrabarCambios(Me._BBI_Aceptar) Then
                    If Not Me.NoCerrarFormulario Then
                        Me._Layout.FindForm.DialogResult = System.Windows.Forms.DialogResult.OK
                        Me._Layout.FindForm.Close()
                    End If
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
#End Region

        ''' <summary>
        ''' Saves only when Boton is enabled and always visible, so keyboard and programmatic calls
        ''' cannot save through a hidden or disabled button. It also returns False when no
        ''' LayoutControl is attached.
        ''' </summary>
        Private Function GrabarCambios(Boton As DevExpress.XtraBars.BarButtonItem) As Boolean
            Try
                If Boton.Enabled And Boton.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then
                    If Not Me._Layout Is Nothing Then
                        Return Me.Grabar(Nothing, False)
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Saves with the second Grabar argument set to True, unlike GrabarCambios. It first
        ''' requires pending changes and HabilitarTareasGrabar, reporting each unmet condition with
        ''' a message. It does not check any button's state.
        ''' </summary>
        Private Sub BBI_TareasGrabar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

            Try
                If Not Me.HayCambios Then
                    SW.Util.DarMensaje("No hay cambios")
                    Exit Sub
                End If
                If Not Me.HabilitarTareasGrabar Then
                    SW.Util.DarMensaje("Error: No está habilitada la generación de tareas")
                    Exit Sub
                End If
                If Not Me._Layout Is Nothing Then
                    If Me.Grabar(Nothing, True) Then
                        If Not Me.NoCerrarFormulario Then
                            Dim F As System.Windows.Forms.Form = Me._Layout.FindForm
                            ' FindForm returns Nothing when the layout is not placed on a form, so
                            ' the close is skipped in that case.
                            If Not F Is Nothing Then
                                F.DialogResult = System.Windows.Forms.DialogResult.OK
                                F.Close()
                            End If
                        End If
                    End If
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

#Region "Boton Grabar"
        Private Sub BBI_Grabar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            PulsarGrabar()
        End Sub

        ''' <summary>
        ''' Same save path as Accept, but it is gated on the Save button and never closes the form.
        ''' </summary>
        Public Function PulsarGrabar() As Boolean
            Try
                Return Me.GrabarCambios(Me._BBI_Grabar)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
#End Region

#Region "Boton Cancelar"

        Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            PulsarCancelar()
        End Sub

        ''' <summary>
        ''' Closes the form with DialogResult.Cancel without saving. It returns True even when
        ''' NoCerrarFormulario keeps the form open or there is no form to close.
        ''' </summary>
        Public Function PulsarCancelar() As Boolean
            Try
                If Not Me.NoCerrarFormulario Then
                    If Not Me._Layout Is Nothing Then
                        Dim F As System.Windows.Forms.Form = Me._Layout.FindForm
                        If Not F Is Nothing Then
                            F.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            F.Close()
                        End If
                    End If
                End If
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
#End Region

        ''' <summary>
        ''' Resolves and caches the full path of this layout's XML file. The user data folder is
        ''' checked first, then the program folder, then the executable's folder, and the first
        ''' existing file wins.
        ''' </summary>
        Public ReadOnly Property ArchivoLayout As String
            Get
                ' "{No}" is a cached marker meaning the layout has no name and therefore no file,
                ' so later calls skip the search.
                If Me._ArchivoLayout = "{No}" Then
                    Return ""

                ElseIf Me._ArchivoLayout = "" Then
                    Dim Archivo As String
                    Archivo = Me.ArchivoLayoutSinruta
                    If Archivo = "" Then
                        Me._ArchivoLayout = "{No}"
                        Return ""
                    End If

                    ' Usuario
                    Me._ArchivoLayout = SL.Sistema.Carpeta.datosUsuario(True) & "\" & Archivo

                    If File.Exists(Me._ArchivoLayout) Then
                        Return Me._ArchivoLayout
                    End If

                    ' Programa
                    Me._ArchivoLayout = SL.Sistema.Programa.carpeta & "\" & Archivo
                    If File.Exists(Me._ArchivoLayout) Then
                        Return Me._ArchivoLayout
                    End If
                    ' Ejecutable
                    Me._ArchivoLayout = My.Application.Info.DirectoryPath & "\" & Archivo
                    If File.Exists(Me._ArchivoLayout) Then
                        Return Me._ArchivoLayout
                    End If

                    ' Nothing was found; resetting to "" makes the next access search all three
                    ' folders again, so a file saved later is picked up.
                    Me._ArchivoLayout = ""
                    Return ""

                Else
                    Return Me._ArchivoLayout
                End If

            End Get
        End Property


        ''' <summary>
        ''' Builds the bare file name from the layout name and suffix. For example, Nombre
        ''' "Clientes" with suffix "_B" gives "Layout_Clientes_B.xml". An empty name yields "",
        ''' which ArchivoLayout turns into the "{No}" marker.
        ''' </summary>
        Public ReadOnly Property ArchivoLayoutSinruta As String
            Get
                If Me._Nombre = "" Then
                    Return ""
                Else
                    Return "Layout_" & Me._Nombre & Me._SufijoNombre & ".xml"
                End If

            End Get
        End Property

        ''' <summary>
        ''' Counts field definitions as upper bound plus one. An array with upper bound 4 gives 5,
        ''' and an unset array gives 0.
        ''' </summary>
        Public ReadOnly Property NumeroCampos As Integer
            Get
                If Me._EvdebexCampos Is Nothing Then
                    Return 0
                End If

                Return Me._EvdebexCampos.GetUpperBound(0) + 1
            End Get
        End Property

        ''' <summary>
        ''' Set and read outside the methods shown here. It gates the task-Save path and is reported
        ''' by PulsarPropiedades.
        ''' </summary>
        Public Property HayCambios As Boolean

#Region "Campos de la tabla"
        ''' <summary>
        ''' Default property, so Me(i) returns field definition i. An index outside the array
        ''' throws.
        ''' </summary>
        Default Public ReadOnly Property DefinicionCampo(I As Integer) As SL.__DB.__Info.EvdebexCampos
            Get
                Return Me._EvdebexCampos(I)
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Prefixes a tab name onto a group path. Tab "Datos" with Grupo "Dir" gives
        ''' "_Tab;Datos;Dir", Tab "Datos" alone gives "_Tab;Datos", and an empty Tab leaves Grupo
        ''' unchanged.
        ''' </summary>
        Public Shared Function DimeGrupo(Padre As DevExpress.XtraLayout.BaseLayoutItem, Tab As String, Grupo As String) As DevExpress.XtraLayout.BaseLayoutItem
            If Tab <> "" Then
                Tab = "_Tab;" & Tab
                If Grupo <> "" Then
                    Grupo = Tab & ";" & Grupo
                Else
                    Grupo = Tab
                End If
            End If
            Return DimeGrupo(Padre, Grupo)
        End Function
        ''' <summary>
        ''' Returns the group for a ";"-separated path under Padre, creating any missing level. An
        ''' empty path, "ROOT" or "_ROOT" (in any case) returns Padre itself.
        ''' </summary>
        Public Shared Function DimeGrupo(Padre As DevExpress.XtraLayout.BaseLayoutItem, Grupo As String) As DevExpress.XtraLayout.BaseLayoutItem


            ' Puede contener varios grupos separados por ";"


            If Grupo = "" Then
                Return Padre
            ElseIf Grupo.ToUpper = "ROOT" Or Grupo.ToUpper = "_ROOT" Then
                Return Padre
            ElseIf InStr(Grupo, ";") > 0 Then
                ' Tiene varios grupos
                Dim Gr1 As String = Grupo
                ' Gr1 is a separate copy handed to VCadR along with Grupo. Whatever VCadR leaves
                ' in Gr1 is resolved recursively as the parent path, and Gr becomes the display
                ' text. The full Grupo string stays the item name, so the same path finds the same
                ' group next time.
                Dim Gr As String = SL.Datos.VCadR(Gr1, ";")
                Dim Padre2 As DevExpress.XtraLayout.BaseLayoutItem = DimeGrupo(Padre, Gr1)
                Return DimeItem_CrearSiNoExiste(Padre2, Grupo, Gr)
            Else
                ' Tiene un solo grupo
                Return DimeItem_CrearSiNoExiste(Padre, Grupo, Grupo)
            End If
        End Function
        ''' <summary>
        ''' Returns the child of Padre named Nombre, creating it when absent. Under an ordinary
        ''' group, the new child is a tabbed group when the text starts with "TAB_" and a plain
        ''' group otherwise. Under a tabbed group, it is always a new tab page. Any other parent
        ''' type yields Nothing.
        ''' </summary>
        Public Shared Function DimeItem_CrearSiNoExiste(Padre As DevExpress.XtraLayout.BaseLayoutItem, Nombre As String, Texto As String) As DevExpress.XtraLayout.BaseLayoutItem

            ' Crea un grupo dentro del contenedor indicado
            ' Se puede crear:
            '· Grupo       Texto=Grupo
            '· Tabulación. Nombre del grupo toma un valor de TAB_GrupoPerteneciente_GrupoTextoLabel

            Dim Encontrado As DevExpress.XtraLayout.BaseLayoutItem

            ' Verificar si existe
            Encontrado = DimeItem(Padre, Nombre)
            If Not Encontrado Is Nothing Then
                Return Encontrado
            End If


            'CrearGrupos
            Dim EsTabulacion As Boolean = False
            ' Requiring more than four characters keeps Substring(0, 4) in range and excludes a
            ' bare "TAB_" with no title.
            If Texto.Length > 4 Then
                If Texto.Substring(0, 4).ToUpper = "TAB_" Then
                    Texto = Texto.Substring(4)
                    SL.Datos.VCad(Texto, "_")
                    EsTabulacion = True
                End If
            End If

            ' TypeName is the DevExpress short type name of the layout item, so the cast that
            ' follows matches the branch.
            Select Case Padre.TypeName
                Case "LayoutGroup", "LayoutControlGroup"
                    Dim LPadre = CType(Padre, DevExpress.XtraLayout.LayoutControlGroup)
                    If EsTabulacion Then
                        Dim LNuevo As DevExpress.XtraLayout.TabbedControlGroup = LPadre.AddTabbedGroup()
                        LNuevo.Text = Texto
                        LNuevo.Name = Nombre
                        Return LNuevo
                    Else
                        Dim LNuevo As DevExpress.XtraLayout.LayoutControlGroup = LPadre.AddGroup(Texto)
                        LNuevo.Name = Nombre
                        Return LNuevo
                    End If
                Case "TabbedGroup", "TabbedControlGroup"
                    Dim LPadre = CType(Padre, DevExpress.XtraLayout.TabbedControlGroup)
                    If EsTabulacion Then
                        Dim LNuevo As DevExpress.XtraLayout.LayoutControlGroup = LPadre.AddTabPage(Texto)
                        LNuevo.Name = Nombre
                        Return LNuevo
                    Else
                        Dim LNuevo As DevExpress.XtraLayout.LayoutControlGroup = LPadre.AddTabPage(Texto)
                        LNuevo.Name = Nombre
                        Return LNuevo
                    End If
                Case Else
                    Return Nothing
            End Select


        End Function

        ''' <summary>
        ''' Looks up Nombre among a group's Items or a tabbed group's TabPages. Any other kind of
        ''' layout item returns Nothing.
        ''' </summary>
        Public Shared Function DimeItem(Padre As DevExpress.XtraLayout.BaseLayoutItem, Nombre As String) As DevExpress.XtraLayout.BaseLayoutItem
            Select Case Padre.TypeName
                Case "DevExpress.XtraLayout.LayoutGroup", "LayoutGroup", "LayoutControlGroup"
                    Dim LPadre = CType(Padre, DevExpress.XtraLayout.LayoutGroup)
                    Return LPadre.Items.FindByName(Nombre)

                Case "DevExpress.XtraLayout.TabbedGroup", "TabbedGroup", "TabbedControlGroup"
                    Dim LPadre = CType(Padre, DevExpress.XtraLayout.TabbedControlGroup)
                    Return LPadre.TabPages.FindByName(Nombre)

                Case Else
                    Return Nothing

            End Select
        End Function

        ''' <summary>
        ''' Wraps Control in a new labelled layout item and places it in the group that the Grupo
        ''' path resolves to under Padre, creating that group if needed. With a BaseItem, the item
        ''' is inserted beside it at Posicion; otherwise it is appended.
        ''' </summary>
        Public Shared Function NuevoItem(Layout As LayoutControl, Padre As DevExpress.XtraLayout.LayoutControlGroup, Grupo As String, Texto As String, Nombre As String, Control As System.Windows.Forms.Control,
                                         Tag As Object,
                                         Optional BaseItem As DevExpress.XtraLayout.LayoutControlItem = Nothing,
                                         Optional Posicion As DevExpress.XtraLayout.Utils.InsertType = DevExpress.XtraLayout.Utils.InsertType.Left,
                                         Optional SizeConstraintsType As DevExpress.XtraLayout.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Default,
                                         Optional TextVisible As Boolean = True) As LayoutControlItem

            Dim Nuevo As New LayoutControlItem
            Nuevo.Text = Texto
            Nuevo.Name = Nombre
            Nuevo.Tag = Tag
            Nuevo.Control = Control

            Nuevo.TextVisible = TextVisible
            ' The size constraint is set only when the argument is non-zero; otherwise the new
            ' item keeps its own setting.
            If SizeConstraintsType <> 0 Then
                Nuevo.SizeConstraintsType = SizeConstraintsType
            End If


            Dim Padre2 As DevExpress.XtraLayout.LayoutControlGroup = DimeGrupo(Padre, Grupo)
            If BaseItem Is Nothing Then
                Padre2.AddItem(Nuevo)
            Else
                Padre2.AddItem(Nuevo, BaseItem, Posicion)
            End If
            Return Nuevo

        End Function

        ''' <summary>
        ''' Same as the path-based overload, but it places the item directly in the given group
        ''' without resolving or creating any groups.
        ''' </summary>
        Public Shared Function NuevoItem(Grupo As LayoutControlGroup, Texto As String, Nombre As String, Control As System.Windows.Forms.Control,
                                         Tag As Object,
                                         Optional BaseItem As DevExpress.XtraLayout.LayoutControlItem = Nothing,
                                         Optional Posicion As DevExpress.XtraLayout.Utils.InsertType = DevExpress.XtraLayout.Utils.InsertType.Left,
                                         Optional SizeConstraintsType As DevExpress.XtraLayout.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Default,
                                         Optional TextVisible As Boolean = True) As LayoutControlItem

            Dim Nuevo As New LayoutControlItem
            Nuevo.Text = Texto
            Nuevo.Name = Nombre
            Nuevo.Tag = Tag
            Nuevo.Control = Control

            Nuevo.TextVisible = TextVisible
            If SizeConstraintsType <> 0 Then
                Nuevo.SizeConstraintsType = SizeConstraintsType
            End If


            If BaseItem Is Nothing Then
                Grupo.AddItem(Nuevo)
            Else
                Grupo.AddItem(Nuevo, BaseItem, Posicion)
            End If
            Return Nuevo


        End Function

        ''' <summary>
        ''' Creates the standard skeleton on the layout root: an "_Id" header group plus a tabbed
        ''' group "_Tab" holding three pages, main, notes and log. These are returned through the
        ''' ByRef arguments.
        ''' </summary>
        Public Shared Function GeneraGruposPorDefecto(Layout As LayoutControl, Nombre As String, ByRef GrupoId As LayoutControlGroup, ByRef Tab As TabbedControlGroup, ByRef GrupoPrincipal As LayoutControlGroup, ByRef GrupoObs As LayoutControlGroup, ByRef GrupoLog As LayoutControlGroup) As Boolean

            Layout.Root.GroupBordersVisible = True
            Layout.Root.Name = Nombre


            ' Crear grupo cabecera
            GrupoId = New LayoutControlGroup
            GrupoId.Name = "_Id"
            Layout.Root.AddGroup(GrupoId)

            Tab = New TabbedControlGroup
            Tab.Name = "_Tab"
            Layout.Root.AddTabbedGroup(Tab)

            ' Grupo principal
            GrupoPrincipal = New LayoutControlGroup
            ' Page names use the full "_Tab;..." path form that DimeGrupo builds, so a later
            ' lookup of tab "_Main" can find this page instead of creating a duplicate.
            GrupoPrincipal.Name = "_Tab;_Main"
            Tab.AddTabPage(GrupoPrincipal)

            ' Grupo observaciones
            GrupoObs = New LayoutControlGroup
            GrupoObs.Name = "_Tab;_Obs"
            Tab.AddTabPage(GrupoObs)

            ' Grupo log
            GrupoLog = New LayoutControlGroup
            GrupoLog.Name = "_Tab;_Log"
            Tab.AddTabPage(GrupoLog)


            ' Like "en*" matches any English UI culture, such as "en" or "en-US". Every other
            ' culture gets Spanish titles, while the log tab is titled "Log" in both.
            If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                GrupoId.Text = "Id"
                GrupoPrincipal.Text = "Main"
                GrupoObs.Text = "Note"
            Else
                GrupoId.Text = "Datos básicos"
                GrupoPrincipal.Text = "Principal"
                GrupoObs.Text = "Observaciones"
            End If
            GrupoLog.Text = "Log"
            Return True
        End Function

    End Class

End Class
