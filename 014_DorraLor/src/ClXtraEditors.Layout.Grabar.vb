' The nested Layout class turns a comma-separated list of table fields into generated editors
' inside a LayoutControl and saves what the user changes. The constructor joins the per-tab field
' lists, records the record condition, generates the editors, and restores the saved layout and
' the menu and status bars, while _Rellenando keeps that filling from counting as an edit.
' Control_TextChanged marks an edited editor by giving it _ColorModificado and setting HayCambios.
' Grabar then reads only the recoloured fields through _valorCampo, which validates and converts
' each one, and inserts or updates through _Db. After a successful save, MarcarNoHayCambios clears
' the colours and the flag. ClXtraList holds shared helpers that fill, copy, replace and search
' the text lines of a ListBoxControl.
Imports System.Runtime.CompilerServices
Imports DevExpress.Utils.Drawing.Helpers
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.ViewInfo
Imports SL.__DB
Imports SL.Datos
Imports StrExtensiones.Extensiones
Imports SW

Partial Public Class ClXtraEditors

    Partial Public Class Layout

        '-Almaceno las cadenas de caracteres de la nomenclatura de los campos separados por comas

        '/17/06/2021: Creo y mantengo la variable _vinculos hecha DataTable para mantener los vinculos a los controles que contengan información y que no vayan a estar dentro del layout

        '-Barra Menú

        '-Valor actual para desplazarse entre los elementos en mantenimientos y formularios uno a uno

        Public Sub New(DB_ As SW.__DB, nombre_ As String, layout_ As DevExpress.XtraLayout.LayoutControl, camposLayout_ As String, camposSoloLectura_ As String, tabs_() As String, camposTab_() As String, tabla_ As String, Optional ByVal CondicionUnica As String = "{Nuevo}", Optional ByVal FiltroCamposPredefinidos As String = "", Optional Subrutina_TextChanged As EventHandler = Nothing, Optional Subrutina_Enter As EventHandler = Nothing, Optional Subrutina_Leave As EventHandler = Nothing, Optional ByVal Descripcion As String = "", Optional ByVal campoId_ As String = "", Optional ByVal camposCodigo_ As String = "", Optional ByVal campoNombre_ As String = "", Optional campoObservaciones_ As String = "", Optional camposLog_ As String = "", Optional ByVal BarraMenu As DevExpress.XtraBars.Bar = Nothing, Optional ByVal BarraEstado As DevExpress.XtraBars.Bar = Nothing, Optional ByVal PSettings As System.Drawing.Printing.PrinterSettings = Nothing, Optional ByVal IdiomaSnap As String = "", Optional ByVal PermisoCrear As Boolean = True, Optional ByVal PermisoEditar As Boolean = True, Optional ByVal PermisoVer As Boolean = True, Optional ByVal RestauraLayout As Boolean = True, Optional ByVal RestauraBarra As Boolean = True, Optional ByVal SufijoNombre As String = "", Optional ByVal CamposExcluir As String = "", Optional MaxNumeroCamposMain As Integer = 60, Optional dt_schema As DataTable = Nothing, Optional habilitarTareaGrabar_ As Boolean = False, Optional vinculos_ As __Vinculos = Nothing)
            _Db = DB_
            _vinculos = vinculos_
            _Nombre = nombre_
            _SufijoNombre = SufijoNombre
            _Descripcion = Descripcion
            _Layout = layout_

            _CamposLayout = camposLayout_
            _CamposSoloLectura = camposSoloLectura_

            ' Joins the non-empty entries of camposTab_ with commas, so {"A,B", "", "C"} gives
            ' "A,B,C" without doubled commas.
            Dim camposTab As String = ""
            For Each linea In camposTab_
                If linea <> "" Then
                    If camposTab <> "" Then camposTab += ","
                    camposTab += linea
                End If
            Next
            _Campos = camposTab

            _Tabla = tabla_
            ' The "{Nuevo}" marker is removed wherever it appears, so the default value or an
            ' empty argument leaves an empty condition, which puts the form in new-record mode.
            _CondicionUnica = CondicionUnica.Replace("{Nuevo}", "")
            If _CondicionUnica = "" Then _EsNuevo = True

            _FiltroCamposPredefinidos = FiltroCamposPredefinidos

            ' Save tasks can only be enabled for an existing record; a new record always leaves
            ' them off.
            _HabilitarTareasGrabar = habilitarTareaGrabar_ And Not _EsNuevo

            _CampoId = campoId_
            _CamposCodigo = camposCodigo_
            _CampoNombre = campoNombre_
            _CamposLog = camposLog_
            _CampoObservaciones = campoObservaciones_

            ' Stays True until the end of the constructor, so text set while building the controls
            ' and bars is not taken as an edit when editing an existing record.
            _Rellenando = True
            ' Receives the unstripped CondicionUnica, and both the caller's handlers and this
            ' class's own change, enter and leave handlers. Later methods index _EvdebexCampos and
            ' look up editors named "CC_" & Nombre & "_" & campo.
            GeneraControles(DB_, Nombre, layout_, tabs_, camposTab_, tabla_,
                            CondicionUnica, _FiltroCamposPredefinidos,
                            Subrutina_TextChanged, Subrutina_Enter, Subrutina_Leave,
                            AddressOf Control_TextChanged, AddressOf Control_Enter, AddressOf Control_Leave,
                            _EvdebexCampos,
                            _CampoId,
                            _CamposCodigo,
                            _CampoNombre,
                            _CampoObservaciones,
                            _CamposLog,
                            CamposExcluir,
                                    camposLayout_, camposSoloLectura_,
                            MaxNumeroCamposMain,
                            dt_schema
                            )


            ' Runs after GeneraControles, because restoring a layout needs the generated items to
            ' exist.
            If RestauraLayout Then RestaurarLayout()

            IdiomaParametrosSnap = IdiomaSnap
            PrinterSettings = PSettings

            ' The bar id depends on mode and permission, so each case keeps its own saved bar
            ' layout. With Nombre "Clientes" and no suffix, a new record with PermisoCrear gives
            ' "R_New_Clientes", and an existing record without PermisoEditar gives
            ' "R_Row_Clientes".
            If BarraMenu IsNot Nothing Then
                Dim IdBarraLayout As String
                If EsNuevo And PermisoCrear Then
                    IdBarraLayout = "R_New_" & Nombre & SufijoNombre
                ElseIf Not EsNuevo And PermisoEditar Then
                    IdBarraLayout = "R_Edit_" & Nombre & SufijoNombre
                Else
                    IdBarraLayout = "R_Row_" & Nombre & SufijoNombre
                End If

                BarraMenus = New __XtraBar(BarraMenu.Manager, IdBarraLayout, "{UserProgramData}", False, False, True)

                '-Comienzo la actualización de la barra
                BarraMenu.Manager.BeginUpdate()

                BarraPrincipal_GeneraControlesImpresion(BarraMenu)
                BarraPrincipal_GeneraControlesBotones(BarraMenu, PermisoCrear, PermisoEditar, PermisoVer)

                If BarraEstado IsNot Nothing Then BarraEstado_GeneraControles(BarraEstado)

                BarraMenu.Manager.EndUpdate()

                If RestauraBarra Then BarraMenus.RecuperarLayout()
            End If

            _Rellenando = False
            ' Cleared last so that nothing done during construction counts as a pending change.
            HayCambios = False

        End Sub

        ''' <summary>
        ''' Uses dark blue as the default colour. The return value is never assigned, so it is
        ''' always False.
        ''' </summary>
        Protected Friend Function ColocaInfo(Texto As String) As Boolean
            ColocaInfo(Texto, Color.DarkBlue)
        End Function

        ''' <summary>
        ''' Does nothing when there is no info item. Any error is shown through Util.MostrarError
        ''' rather than rethrown, and the result is always False.
        ''' </summary>
        Protected Friend Function ColocaInfo(Texto As String, ForeColor As Color) As Boolean
            Try
                If _LInfo IsNot Nothing Then
                    _LInfo.ItemAppearance.Normal.ForeColor = ForeColor
                    _LInfo.Caption = Texto
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' In new-record mode every text change counts, even during filling; for an existing record
        ''' only changes after filling count. The editor's ForeColor becomes the marker Grabar uses
        ''' to pick modified fields. Any exception is swallowed.
        ''' </summary>
        Private Sub Control_TextChanged(sender As Object, e As EventArgs)
            Try
                If EsNuevo Or Not _Rellenando Then
                    HayCambios = True

                    Dim edt As Control = sender
                    edt.ForeColor = _ColorModificado
                    edt = Nothing

                    ColocaInfo("")
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Resets the change flag, makes the print-related bar items visible again, and returns
        ''' edited editors to the default text colour. A missing editor throws inside the Try and is
        ''' swallowed, so the fields after it keep their modified colour.
        ''' </summary>
        Public Function MarcarNoHayCambios() As Boolean
            Try
                HayCambios = False

                If _BSI_Imprimir IsNot Nothing Then _BSI_Imprimir.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                If _BBI_Snap IsNot Nothing Then _BBI_Snap.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                If _BBI_Imprimir IsNot Nothing Then _BBI_Imprimir.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                If _BBI_VistaPrevia IsNot Nothing Then _BBI_VistaPrevia.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                If _BBI_Impresora IsNot Nothing Then _BBI_Impresora.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

                '-Recorro todos los campos para quitar el color modificado
                Dim ub As Integer = _EvdebexCampos.GetUpperBound(0)
                For i As Integer = 0 To ub
                    Dim edt As Control = Nothing
                    Dim campo As String = _EvdebexCampos(i).campo

                    ' Searches nested containers too (searchAllChildren True) and uses the first
                    ' control found with that name.
                    Dim ls() As Control = _Layout.Controls.Find("CC_" & Nombre & "_" & campo, True)
                    If ls IsNot Nothing AndAlso ls.GetLength(0) > 0 Then
                        edt = ls(0)
                    Else
                        Throw New Exception("Control no encontrado CC_" & Nombre & "_" & campo)
                    End If
                    If edt IsNot Nothing Then
                        If edt.ForeColor = _ColorModificado Then edt.ForeColor = SystemColors.ControlText
                    End If
                Next

            Catch ex As Exception

            End Try
        End Function

        ''' <summary>
        ''' Reads field numeroCampo from its editor and returns a typed value. Through the ByRef
        ''' excluir it reports when the field was skipped: either it is in camposExcluir
        ''' (case-insensitive), or soloSiHaSidoModificado is set and the editor is not recoloured. A
        ''' skipped field returns Nothing.
        ''' </summary>
        Private Function _valorCampo(ByVal numeroCampo As Integer, Optional camposExcluir As String() = Nothing, Optional ByRef excluir As Boolean = False, Optional soloSiHaSidoModificado As Boolean = False) As Object
            Dim edt As Control = Nothing
            Dim campo As String = _EvdebexCampos(numeroCampo).campo

            excluir = False
            If camposExcluir IsNot Nothing Then
                For Each c As String In camposExcluir
                    If campo.ToUpper = c.ToUpper Then
                        excluir = True
                        Return Nothing
                    End If
                Next
            End If

            ' A missing editor throws, which aborts the whole read or save that called this
            ' method.
            Dim ls() As Control = _Layout.Controls.Find("CC_" & Nombre & "_" & campo, True)
            If ls IsNot Nothing AndAlso ls.GetLength(0) > 0 Then
                edt = ls(0)
            Else
                Throw New Exception("Control no encontrado CC_" & Nombre & "_" & campo)
            End If

            If soloSiHaSidoModificado = False OrElse edt.ForeColor = _ColorModificado Then
                ' Non-nullable fields that are not identity columns must have text, or an
                ' exception is thrown. The language test matches against "en", a pattern with no
                ' wildcards, so a culture name such as "en-US" gets the Spanish message.
                If _EvdebexCampos(numeroCampo).admiteNulos = False And _EvdebexCampos(numeroCampo).esIdentidad = False Then
                    If edt.Text = "" Then
                        If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en" Then
                            Throw New Exception("Value missing in column " & campo)
                        Else
                            Throw New Exception("Debe indicar algún valor para el campo " & campo)
                        End If
                    End If
                End If

                Dim valor As String
                ' In VB, CInt(True) is -1, so Math.Abs turns a checked state into "1" and an
                ' unchecked one into "0".
                If TypeOf (edt) Is DevExpress.XtraEditors.CheckEdit Then
                    valor = Math.Abs(CInt(CType(edt, DevExpress.XtraEditors.CheckEdit).Checked)).ToString
                ElseIf TypeOf (edt) Is DevExpress.XtraEditors.CheckButton Then
                    valor = Math.Abs(CInt(CType(edt, DevExpress.XtraEditors.CheckButton).Checked)).ToString
                Else
                    valor = edt.Text
                End If

                ' Semicolons become commas and the list is wrapped in commas, so only whole items
                ' match. With "A;B" the list becomes ",A,B," and "A" passes, while "AB" throws. An
                ' empty value skips the check.
                Dim _valoresPosibles As String = _EvdebexCampos(numeroCampo).valoresPosibles
                If _valoresPosibles <> "" And valor <> "" Then
                    _valoresPosibles = _valoresPosibles.Replace(";", ",")
                    _valoresPosibles = "," & _valoresPosibles & ","
                    If InStr(_valoresPosibles, "," & valor & ",") = 0 Then
                        If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en" Then
                            Throw New Exception(campo & ": Invalid actual value. Check: " & _valoresPosibles)
                        Else
                            Throw New Exception(campo & ": Valor no válido. Coloque: " & _valoresPosibles)
                        End If
                    End If
                End If

                Dim dataType As String = _EvdebexCampos(numeroCampo).dataType

                ' A parsable date is returned as a Date, blank text returns Nothing, and any other
                ' text throws. Numeric and boolean fields go through the A_Double and A_Boolean
                ' extensions, and every other type is returned as the raw text.
                If EsFecha(dataType) Then
                    If IsDate(valor) Then
                        Return CDate(valor)
                    Else
                        If edt.Text.Trim <> "" Then
                            If System.Globalization.CultureInfo.CurrentUICulture.ToString Like "en" Then
                                Throw New Exception(campo & ": Invalid date " & valor)
                            Else
                                Throw New Exception(campo & ": Fecha incorrecta " & valor)
                            End If
                        Else
                            Return Nothing
                        End If
                    End If
                ElseIf EsNumerico(dataType) Then
                    Return valor.A_Double
                ElseIf EsBoolean(dataType) Then
                    Return valor.A_Boolean
                Else
                    Return valor
                End If
            Else
                ' An untouched field in modified-only mode is reported as excluded, so it is left
                ' out of the save.
                excluir = True
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Builds a one-row table with one typed column per field, in _EvdebexCampos order. Every field
        ''' is read regardless of its colour, so all required-value and allowed-value checks apply.
        ''' </summary>
        Public Overridable Function grabarDrValores() As Boolean
            Dim DT As New DataTable
            If _Tabla <> "" Then DT.TableName = _Tabla

            ' The array has one slot per field so that valores(i) lines up with column i. An
            ' exception from _valorCampo escapes before any row is added, and DrValores keeps its
            ' previous value.
            Dim valores(_EvdebexCampos.GetUpperBound(0)) As Object

            Dim i As Integer = 0
            For Each d As SL.__DB.__Info.EvdebexCampos In _EvdebexCampos
                DT.Columns.Add(d.campo, SL.__DB.__Info.__DimeDataTypeDadoTipoCampo(d.dataType))
                valores(i) = _valorCampo(i)
                i += 1
            Next
            DrValores = DT.Rows.Add(valores)

            Return True
        End Function

        ''' <summary>
        ''' When _soloObtenerValores is set, this only collects values and writes nothing. Otherwise
        ''' Grabar_Antes subscribers can veto the save through the ByRef Cancelar. With no pending
        ''' changes it returns True without touching the database.
        ''' </summary>
        Public Overridable Function Grabar(Optional ByVal CamposExcluir() As String = Nothing, Optional noEjecutar As Boolean = False) As Boolean

            If _soloObtenerValores Then
                Return grabarDrValores()
            End If

            Dim Cancelar As Boolean = False
            RaiseEvent Grabar_Antes(_CondicionUnica, HayCambios, CamposExcluir, Cancelar)
            If Cancelar Then Return False

            If HayCambios Then
                Dim ub As Integer = _EvdebexCampos.GetUpperBound(0)

                Dim Campos() As String
                Dim Valores() As Object
                ReDim Campos(ub)
                ReDim Valores(ub)

                Dim excluir As Boolean
                For i As Integer = 0 To ub
                    ' Campos and Valores stay index-aligned with _EvdebexCampos. A skipped field
                    ' leaves Campos(i) as Nothing and Valores(i) as Nothing.
                    Valores(i) = _valorCampo(i, CamposExcluir, excluir, True)
                    If excluir = False Then Campos(i) = _EvdebexCampos(i).campo
                Next

                Dim Grabado As Boolean = False
                ' _CondicionUnica was already stripped of "{Nuevo}" in the constructor, so an
                ' empty condition is what selects the insert.
                If _CondicionUnica = "" Or _CondicionUnica = "{Nuevo}" Then
                    ' Skipped fields reach the insert as Nothing entries in both Campos and
                    ' Valores.
                    If _Db.NuevoRegistro(_Tabla, Campos, Valores, "", Nothing) Then Grabado = True
                Else
                    ' noEjecutar is passed only on this update path; the insert above ignores it.
                    Grabado = _Db.Actualizar(_Tabla, _CondicionUnica, Campos, Valores, Nothing, SqlActualizacion, noEjecutar, 0)
                End If
                ' Only a successful save clears the modified colours and raises Grabar_Despues,
                ' which receives the same arrays, including the Nothing entries.
                If Grabado Then
                    MarcarNoHayCambios()
                    RaiseEvent Grabar_Despues(_CondicionUnica, Campos, Valores)
                End If
                Return Grabado
            Else
                Return True
            End If

        End Function

        Public Delegate Sub EventHandler(Of sender, e)(ByVal p0 As Object, ByVal p1 As System.EventArgs)
        ''' <summary>
        ''' Cancelar is ByRef so that any subscriber can stop the save by setting it to True.
        ''' </summary>
        Public Delegate Sub Grabar_AntesEventHandler(ByVal CondicionUnica As String, ByVal HayCambios As Boolean, ByVal CamposExcluir() As String, ByRef Cancelar As Boolean)
        Public Delegate Sub Grabar_DespuesEventHandler(ByVal CondicionUnica As String, ByVal Campos() As String, ByVal Valores() As Object)

    End Class

    Class ClXtraList

        ''' <summary>
        ''' Builds one string per row by joining its columns. Widths and alignments come as
        ''' tab-separated lists, with alignment 0 meaning left. For example, widths "10\t5" and
        ''' alignments "0\t1" turn the row ("Ana", 7) into "Ana" padded to 10 followed by "7"
        ''' right-aligned in 5.
        ''' </summary>
        Public Shared Function Rellenar(ByRef Lista As DevExpress.XtraEditors.ListBoxControl, DT As DataTable, Optional ByVal LongCampo0_Tab_LongCampo1 As String = "", Optional ByVal Alineacion01Campo0_Tab_Alineacion01Campo1 As String = "") As Boolean
            Try
                Lista.Items.Clear()

                ' A missing table or a table without columns leaves the list cleared and still
                ' counts as success.
                If DT Is Nothing Then Return True

                Dim NumColumnas As Integer = DT.Columns.Count
                If NumColumnas <= 0 Then Return True

                Dim LongCampos() As String = LongCampo0_Tab_LongCampo1.Split(ControlChars.Tab)
                Dim Alineaciones() As String = Alineacion01Campo0_Tab_Alineacion01Campo1.Split(ControlChars.Tab)

                For Each DR As DataRow In DT.Rows
                    Dim Dato As String = ""
                    For col As Integer = 0 To NumColumnas - 1
                        Dim Valor As String = DR(col).ToString
                        Dim aa_Align As Integer = 0
                        Dim response As Integer = 0
                        ' The width and alignment text is converted implicitly to Integer, so
                        ' non-numeric text throws and ends in the catch. A missing or empty entry
                        ' means no padding, and padding never truncates longer values.
                        If LongCampos.GetUpperBound(0) >= col AndAlso LongCampos(col) <> "" Then response = LongCampos(col)
                        If Alineaciones.GetUpperBound(0) >= col AndAlso Alineaciones(col) <> "" Then aa_Align = Alineaciones(col)
                        If response > 0 Then
                            If aa_Align = 0 Then
                                Dato &= Valor.PadRight(response)
                            Else
                                Dato &= Valor.PadLeft(response)
                            End If
                        Else
                            Dato &= Valor
                        End If
                    Next
                    Lista.Items.Add(Dato)
                Next
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "Error rellenando lista")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Joins every item with a trailing CRLF, copies the text through Sistema.CopiarTexto, and
        ''' returns the item count, or 0 on error.
        ''' </summary>
        Public Shared Function CopiaListado(ByRef Lista As DevExpress.XtraEditors.ListBoxControl) As Integer
            Try
                Dim indice As Integer
                Dim cadena As String = ""
                Dim totalElementos As Integer = Lista.Items.Count
                For indice = 0 To totalElementos - 1
                    cadena += Lista.Items(indice).ToString + vbCrLf
                Next
                Sistema.CopiarTexto(cadena)
                Util.DarMensaje("OK")
                Return totalElementos
            Catch ex As Exception
                Util.MostrarError(ex)
                Return 0
            End Try
        End Function

        Public Shared Function ReemplazarLinea(ByRef Lista As DevExpress.XtraEditors.ListBoxControl, ByVal Texto As String, ByVal Indice As Integer) As Boolean
            Try
                ' Inserting after Indice first and then removing Indice leaves the new text at
                ' position Indice. An index out of range is caught and returns False.
                Lista.Items.Insert(Indice + 1, Texto)
                Lista.Items.RemoveAt(Indice)
                Return True
            Catch ex As Exception
                Util.MostrarError(ex)
                Return False
            End Try
        End Function

        Public Shared Function BuscarTexto(ByRef Lista As DevExpress.XtraEditors.ListBoxControl, ByRef Texto_a_buscar As String) As Boolean
            ' The Static variable keeps the last searched text across calls, and it is shared by
            ' every list this method is used on.
            Static CTexto_a_buscar As String
            Dim PosSeleccion As Integer
            Try
                Dim Texto As String
                ' When no text is passed the user is prompted, with the previous search text
                ' offered as the default.
                If Texto_a_buscar = "" Then
                    Texto = InputBox("Cadena de caracteres a buscar", , CTexto_a_buscar)
                Else
                    Texto = Texto_a_buscar
                End If
                Texto_a_buscar = Texto
                ' Searching again for the same text continues after the last selected item; new
                ' text starts from the top.
                If Texto = CTexto_a_buscar Then
                    If Lista.SelectedItems.Count > 0 Then
                        PosSeleccion = Lista.SelectedIndices(Lista.SelectedItems.Count - 1)
                    End If
                Else
                    PosSeleccion = -1
                End If
                CTexto_a_buscar = Texto
                For col As Integer = PosSeleccion + 1 To Lista.Items.Count - 1
                    Dim L As String = Lista.Items(col).ToString
                    If InStr(L, Texto) Then
                        Lista.SelectedIndex = col
                        Return True
                    End If
                Next
                ' When nothing more matches, the user is told and Texto_a_buscar is cleared, so
                ' the next call prompts again. The result is True whether or not a match was
                ' found.
                MsgBox("No hay mas registros que cumplan la condición")
                Texto_a_buscar = ""
                Return True
            Catch ex As Exception
                Util.MostrarError(ex)
                Return False
            End Try
        End Function

    End Class

    Public Delegate Sub EventHandler(Of sender, e)(ByVal p0 As Object, ByVal p1 As System.EventArgs)

    ''' <summary>
    ''' Explicit values keep each member's integer fixed, whatever order the members are listed in.
    ''' </summary>
    Public Enum TiposDatos As Integer
        Bool = 0
        Numerico = 1
        Fecha = 2
        Texto = 3
        Memo = 4
        Hora = 5
    End Enum

    ''' <summary>
    ''' Explicit values fix each editor kind's integer, with 0 reserved for an undefined kind.
    ''' </summary>
    Public Enum TiposEditor As Integer
        SinDefinir = 0
        DX_TextEdit = 1
        DX_CalcEdit = 2
        DX_DateEdit = 3
        DX_DateTimeEdit = 4
        DX_DateTime_HHMM = 5
        DX_ButtonEdit = 6
        DX_MemoEdit = 7
        DX_CheckEdit = 8
        DX_ComboBoxEdit = 9
        DX_CheckButton = 10
        DX_LabelControl = 11
        DX_LookupEdit = 12
        DX_SearchLookupEdit = 13
        STR_SearchLookupEdit = 14
    End Enum

End Class
