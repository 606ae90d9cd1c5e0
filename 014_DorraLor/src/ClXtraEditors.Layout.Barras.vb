' Builds the main toolbar of a layout-driven edit form and handles its print, save, close and
' layout-customization commands. The two BarraPrincipal_ methods create each bar item only while
' its field is still Nothing, so repeated calls reuse the items already on the bar, and then set
' visibility from the new-record flag, the value-only mode and the permission flags passed in.
' Control_Enter records the focused field's index in _ElementoActual and shows its description.
' Control_Leave then reads the current element to refresh fields whose SQL contains a {{FIELD}}
' placeholder. Captions and messages switch between English and Spanish on _Idioma.
Imports SW.Util
Partial Public Class ClXtraEditors
    Partial Public Class Layout

        ''' <summary>
        ''' Creates the print submenu and its four child items (print, preview, Snap, printer
        ''' setup), then hides all of them for a new record. Each item is guarded by its own Nothing
        ''' check, so calling this again after a rebuild does not add duplicates.
        ''' </summary>
        Public Overridable Function BarraPrincipal_GeneraControlesImpresion(Bar As DevExpress.XtraBars.Bar) As Boolean
            If _BSI_Imprimir Is Nothing Then
                Dim ImagenP As DevExpress.Utils.Svg.SvgImage = SW.__Imagenes.__DimeImagenSvgEnCarpeta(SW.__Imagenes.ClavesSvgStr.ImprimirDocSvg, "{Images}")
                _BSI_Imprimir = __XtraBar.__Crear_BarSubItem_Obj(Bar, "_BSI_Imprimir", 15000, "&Imprimir", "&Print", My.Resources.Print_16x16, My.Resources.Print_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, False, ImagenP)
            End If

            ' Checked again because the creator may not return an item; the children are attached
            ' to the submenu, not to the bar. The tooltip is refreshed on every call, even when
            ' the items already exist, so it shows the printer currently held in PrinterSettings.
            If Not _BSI_Imprimir Is Nothing Then
                ColocaToolTipImpresora()
                If _BBI_Imprimir Is Nothing Then
                    Dim ImagenP As DevExpress.Utils.Svg.SvgImage = SW.__Imagenes.__DimeImagenSvgEnCarpeta(SW.__Imagenes.ClavesSvgStr.ImprimirDocSvg, "{Images}")
                    _BBI_Imprimir = __XtraBar.__Crear_BarButtonItem_Obj(_BSI_Imprimir, "_BBI_Imprimir", 15010, "Imprimir ficha", AddressOf Me.BBI_Imprimir_ItemClick, "Print", My.Resources.Print_16x16, My.Resources.Print_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, False, Nothing, ImagenP)
                End If
                If _BBI_VistaPrevia Is Nothing Then
                    Dim ImagenP As DevExpress.Utils.Svg.SvgImage = SW.__Imagenes.__DimeImagenSvgEnCarpeta(SW.__Imagenes.ClavesSvgStr.VistaValeSvg, "{Images}")
                    _BBI_VistaPrevia = __XtraBar.__Crear_BarButtonItem_Obj(_BSI_Imprimir, "_BBI_VistaPrevia", 15011, "Vista previa ficha", AddressOf Me.BBI_VistaPrevia_ItemClick, "Print preview", My.Resources.Preview_16x16, My.Resources.Preview_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, False, Nothing, ImagenP)
                End If
                ' Snap and printer setup are created with no bitmap or SVG image, unlike print and
                ' preview.
                If _BBI_Snap Is Nothing Then
                    _BBI_Snap = __XtraBar.__Crear_BarButtonItem_Obj(_BSI_Imprimir, "_BBI_Snap", 15020, "Snap", AddressOf Me.BBI_Snap_ItemClick, "", Nothing, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True, Nothing, Nothing)
                End If

                If _BBI_Impresora Is Nothing Then
                    _BBI_Impresora = __XtraBar.__Crear_BarButtonItem_Obj(_BSI_Imprimir, "_BBI_Impresora", 15030, "Impresora", AddressOf Me.BBI_Impresora_ItemClick, "Printer properties", Nothing, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True, Nothing, Nothing)
                End If

            End If


            ' These visibility writes have no Nothing checks, so they assume the creation block
            ' above produced every print item.
            If _EsNuevo Then
                _BSI_Imprimir.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                _BBI_Snap.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                _BBI_Imprimir.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                _BBI_VistaPrevia.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                _BBI_Impresora.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If
        End Function

        ''' <summary>
        ''' Creates the link menu and the save, accept, cancel and close buttons, then applies the
        ''' permission rules. In value-only mode, only Aceptar and Cancelar are shown and
        ''' permissions are not checked. A new record requires PermisoCrear, otherwise an exception
        ''' is thrown. An existing record with PermisoActualizar is editable. With only PermisoVer
        ''' it becomes read-only. With neither, an exception is thrown. It returns True whenever it
        ''' does not throw.
        ''' </summary>
        Public Overridable Function BarraPrincipal_GeneraControlesBotones(Bar As DevExpress.XtraBars.Bar, PermisoCrear As Boolean, PermisoActualizar As Boolean, PermisoVer As Boolean) As Boolean
            ' The link submenu is built only for an existing record that has a _vinculos object.
            ' Both operands are plain field reads, so the non-short-circuit And evaluates nothing
            ' that can fail.
            If Not _vinculos Is Nothing And Not _EsNuevo Then
                If _BSI_Vinculos Is Nothing Then
                    _BSI_Vinculos = _vinculos.BarraPrincipal_GeneraMenuVinculos(Bar, 14900)
                End If
            End If
            If _BBI_TareaGrabar Is Nothing Then
                _BBI_TareaGrabar = __XtraBar.__Crear_BarButtonItem_Obj(Bar, "_BBI_TareaGrabar", 15099, "&Planificar cambios", AddressOf Me.BBI_TareasGrabar_ItemClick, "&Program changes", My.Resources.saveto_16x16, My.Resources.saveto_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True, Nothing, Nothing)
            End If
            If _BBI_Grabar Is Nothing Then
                Dim ImagenP As DevExpress.Utils.Svg.SvgImage = SW.__Imagenes.__DimeImagenSvgEnCarpeta(SW.__Imagenes.ClavesSvgStr.DisqueteSvg, "{Images}")
                _BBI_Grabar = __XtraBar.__Crear_BarButtonItem_Obj(Bar, "_BBI_Grabar", 15100, "&Grabar", AddressOf Me.BBI_Grabar_ItemClick, "&Save", My.Resources.Save_16x16, My.Resources.Save_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True, Nothing, ImagenP)
            End If
            If _BBI_Aceptar Is Nothing Then
                Dim ImagenP As DevExpress.Utils.Svg.SvgImage = SW.__Imagenes.__DimeImagenSvgEnCarpeta(SW.__Imagenes.ClavesSvgStr.OkSvg, "{Images}")
                _BBI_Aceptar = __XtraBar.__Crear_BarButtonItem_Obj(Bar, "_BBI_Aceptar", 15110, "(F3) &Aceptar", AddressOf Me.BBI_Aceptar_ItemClick, "(F3) &Accept", My.Resources.Ok_16x16, My.Resources.Ok_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True, Nothing, ImagenP)
            End If
            If _BBI_Cancelar Is Nothing Then
                Dim ImagenP As DevExpress.Utils.Svg.SvgImage = SW.__Imagenes.__DimeImagenSvgEnCarpeta(SW.__Imagenes.ClavesSvgStr.CancelSvg, "{Images}")
                _BBI_Cancelar = __XtraBar.__Crear_BarButtonItem_Obj(Bar, "_BBI_Cancelar", 15111, "Cancelar", AddressOf Me.BBI_Cancelar_ItemClick, "Cancel", My.Resources.Cancel_16x16, My.Resources.Cancel_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, False, Nothing, ImagenP)
            End If
            ' Cerrar is wired to the same click handler as Cancelar, so closing and cancelling run
            ' the same code. Both captions advertise F3, as Aceptar does.
            If _BBI_Cerrar Is Nothing Then
                Dim ImagenP As DevExpress.Utils.Svg.SvgImage = SW.__Imagenes.__DimeImagenSvgEnCarpeta(SW.__Imagenes.ClavesSvgStr.cerrarperiodo, "{Images}")
                _BBI_Cerrar = __XtraBar.__Crear_BarButtonItem_Obj(Bar, "_BBI_Cerrar", 15120, "(F3) Cerrar", AddressOf Me.BBI_Cancelar_ItemClick, "(F3) Close", My.Resources.Close_16x16, My.Resources.Close_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True, Nothing, ImagenP)
            End If

            ' Requires _Layout to already sit on a form. FindForm returns Nothing otherwise, and
            ' this line then throws before any visibility is set.
            AddHandler _Layout.FindForm().KeyDown, AddressOf FEdicion_KeyDown
            ' Value-only mode hides every save path (Grabar and the scheduled-changes button) and
            ' Cerrar, leaving the Aceptar/Cancelar pair, then returns early.
            If _soloObtenerValores Then
                Me._BBI_Cerrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                _BBI_Aceptar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                _BBI_Cancelar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                _BBI_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                _BBI_TareaGrabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Return True
            End If
            ' For a new record without PermisoCrear, the exception is thrown with the message plus
            ' Nombre on a second line. The bar items created above remain on the bar.
            If _EsNuevo Then
                If PermisoCrear Then
                    _BBI_Cerrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Else
                    Select Case _Idioma
                        Case "en"
                            Throw New Exception("You don't have access for creating new rows: " & vbCrLf & Nombre)
                        Case Else
                            Throw New Exception("No tiene permisos para crear registros" & vbCrLf & Nombre)
                    End Select
                End If
                _BBI_TareaGrabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Else

                ' When editing is allowed, Cerrar is hidden in favour of Grabar/Aceptar/Cancelar.
                ' The scheduled-changes button appears only if _HabilitarTareasGrabar is set.
                If PermisoActualizar Then
                    _BBI_Cerrar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    If _HabilitarTareasGrabar Then
                        _BBI_TareaGrabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                    Else
                        _BBI_TareaGrabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    End If

                ElseIf PermisoVer Then
                    _BBI_TareaGrabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

                    _BBI_Grabar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    _BBI_Aceptar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                    _BBI_Cancelar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Else
                    Select Case _Idioma
                        Case "en"
                            Throw New Exception("You don't have access to see the row: " & vbCrLf & Nombre)
                        Case Else
                            Throw New Exception("No tiene permisos para ver el registro" & vbCrLf & Nombre)
                    End Select
                End If
            End If

            Return True
        End Function

        ''' <summary>
        ''' Puts the selected printer name in the print submenu's tooltip, e.g. "Imprimir
        ''' (&lt;printer name&gt;)". It returns True once the tooltip is set. It falls through with
        ''' the default False when the submenu does not exist or after an error has been shown.
        ''' </summary>
        Private Function ColocaToolTipImpresora() As Boolean
            Try
                If Not _BSI_Imprimir Is Nothing Then
                    Dim sti As New DevExpress.Utils.SuperToolTip
                    Select Case _Idioma
                        Case "en"
                            sti.Items.Add("Print (" & PrinterSettings.PrinterName & ")")
                        Case Else
                            sti.Items.Add("Imprimir (" & PrinterSettings.PrinterName & ")")
                    End Select
                    _BSI_Imprimir.SuperTip = sti
                    Return True
                End If
            Catch ex As Exception
                Call SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Opens the printer setup on the shared PrinterSettings, then rebuilds the tooltip so a
        ''' newly chosen printer appears straight away.
        ''' </summary>
        Private Sub BBI_Impresora_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Try
                Call SW.Impresora.Mostrar(PrinterSettings)
                ColocaToolTipImpresora()
            Catch ex As Exception
                Call SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Preview and print share Imprimir; the Boolean argument True selects preview.
        ''' </summary>
        Private Sub BBI_VistaPrevia_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Call Imprimir(True)
        End Sub

        Private Sub BBI_Imprimir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Call Imprimir(False)
        End Sub

        ''' <summary>
        ''' Blocks the layout control's right-click menu unless customization was started from
        ''' BBI_LayoutModificar, which sets _ModificandoLayout. Nothing in this code clears that
        ''' flag again.
        ''' </summary>
        Private Sub LayoutControl_PopupMenuShowing(sender As Object, e As DevExpress.XtraLayout.PopupMenuShowingEventArgs)
            If Not _ModificandoLayout Then e.Allow = False
        End Sub

        ''' <summary>
        ''' Shows which layout file is loaded (an empty ArchivoLayout means the built-in default)
        ''' and lists where a layout file is searched for, in priority order.
        ''' </summary>
        Private Sub BBI_LayoutArchivo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Try
                Dim msg As String
                Select Case Idioma
                    Case "en"
                        If ArchivoLayout = "" Then
                            msg = "Loaded default layout."
                        Else
                            msg = "Layout file: " & ArchivoLayout
                        End If
                        msg &= vbCrLf
                        msg &= vbCrLf & "Priority for layout files definition:"
                    Case Else
                        If ArchivoLayout = "" Then
                            msg = "Está cargado el layout por defecto."
                        Else
                            msg = "Archivo leído: " & ArchivoLayout
                        End If
                        msg &= vbCrLf
                        msg &= vbCrLf & "Las rutas posibles, por orden de prioridad son:"
                End Select

                ' Candidate paths are built by plain concatenation with a backslash. They are the
                ' user data folder, then the program folder, then the application directory, each
                ' joined with the file name without path.
                msg &= vbCrLf & "1·- " & SL.Sistema.Carpeta.datosUsuario & "\" & ArchivoLayoutSinruta
                msg &= vbCrLf & "2·- " & SL.Sistema.Programa.carpeta & "\" & ArchivoLayoutSinruta
                msg &= vbCrLf & "3·- " & My.Application.Info.DirectoryPath & "\" & ArchivoLayoutSinruta
                MsgBox(msg)
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Sub

        Private Sub BBI_LayoutGrabarXML_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Try
                ' An empty return from the save dialog is taken as cancel, and nothing is written.
                Dim Archivo As String = SW.Util.FormGuardarArchivo("Guardar archivo", ArchivoLayoutSinruta, "Archivos XML|*.xml")
                If Archivo <> "" Then
                    _Layout.SaveLayoutToXml(Archivo)
                End If
            Catch ex As Exception
                Call SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BBI_LayoutLeerXML_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Try
                Dim Archivo As String = SW.Util.FormAbrirArchivo("Abrir archivo", ArchivoLayoutSinruta, "Archivos XML|*.xml", False)
                If Archivo <> "" Then
                    ' A name that does not exist on disk is ignored silently instead of raising an
                    ' error.
                    If IO.File.Exists(Archivo) Then
                        _Layout.RestoreLayoutFromXml(Archivo)
                    End If
                End If
            Catch ex As Exception
                Call SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Resets the layout to the designer default at once. If a saved layout file exists, it
        ''' offers to delete that file and restores the default again after deleting. An empty
        ''' ArchivoLayout skips the file step entirely.
        ''' </summary>
        Private Sub BBI_LayoutRestaurar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Try
                _Layout.RestoreDefaultLayout()

                Select Case ArchivoLayout
                    Case ""
                    Case Else
                        If IO.File.Exists(ArchivoLayout) Then
                            If MsgBox("¿Desea borrar el archivo de layout?" & vbCrLf & ArchivoLayout, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                IO.File.Delete(ArchivoLayout)
                                _Layout.RestoreDefaultLayout()
                            End If
                        End If
                End Select

            Catch ex As Exception
                Call SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BBI_LayoutModificar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
            Try
                ' Set before the customization form opens, so the layout control's context menu is
                ' allowed from now on (see LayoutControl_PopupMenuShowing).
                _ModificandoLayout = True
                _Layout.ShowCustomizationForm()
            Catch ex As Exception
                Call SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Runs when an editor gains focus. Its Tag is decoded by DimeValoresTag into a field
        ''' index. A failed decode or a negative index does nothing. Otherwise the index becomes
        ''' _ElementoActual, which Control_Leave relies on. Any exception is swallowed, so focus
        ''' changes never raise an error message.
        ''' </summary>
        Protected Friend Overridable Sub Control_Enter(sender As Object, e As EventArgs)
            Try
                'marcamos el control activo, el campo correspondiente
                Dim Tag As Object = CType(sender, Control).Tag
                Dim Campo As Integer = -1
                If DimeValoresTag(Tag, Campo) Then
                    If Campo >= 0 Then
                        _ElementoActual = Campo
                        If Not _LInfoCampo Is Nothing Then
                            Dim InfoCampo As String
                            ' Builds the status caption from the field's metadata. Example in
                            ' Spanish: field 3 named CLIENTE, text of length 50, description
                            ' "Cliente" differs from the name. The result is "[3] CLIENTE (texto
                            ' 50) Cliente". A text length of 4000, being over 1000, drops the
                            ' number and gives "(texto)".
                            With Me(Campo)
                                InfoCampo = "[" & Campo.ToString & "] " & .campo
                                If .tipoBasico = SL.Datos.TiposBasicos.Bool Then
                                    InfoCampo &= " (bool)"
                                ElseIf .tipoBasico = SL.Datos.TiposBasicos.Fecha Then
                                    Select Case _Idioma
                                        Case "en"
                                            InfoCampo &= " (date)"
                                        Case Else
                                            InfoCampo &= " (fecha)"
                                    End Select
                                ElseIf .tipoBasico = SL.Datos.TiposBasicos.Numerico Then
                                    Select Case _Idioma
                                        Case "en"
                                            InfoCampo &= " (numeric)"
                                        Case Else
                                            InfoCampo &= " (numérico)"
                                    End Select
                                ElseIf .tipoBasico = SL.Datos.TiposBasicos.Text Then
                                    If .longitud > 1000 Then
                                        Select Case _Idioma
                                            Case "en"
                                                InfoCampo &= " (text)"
                                            Case Else
                                                InfoCampo &= " (texto)"
                                        End Select
                                    Else
                                        Select Case _Idioma
                                            Case "en"
                                                InfoCampo &= " (text " & .longitud.ToString & ")"
                                            Case Else
                                                InfoCampo &= " (texto " & .longitud.ToString & ")"
                                        End Select
                                    End If
                                ElseIf .tipoBasico = SL.Datos.TiposBasicos.TextUnicode Then
                                    If .longitud > 1000 Then
                                        Select Case _Idioma
                                            Case "en"
                                                InfoCampo &= " (unicode)"
                                            Case Else
                                                InfoCampo &= " (unicode)"
                                        End Select
                                    Else
                                        Select Case _Idioma
                                            Case "en"
                                                InfoCampo &= " (unicode " & .longitud.ToString & ")"
                                            Case Else
                                                InfoCampo &= " (unicode " & .longitud.ToString & ")"
                                        End Select
                                    End If
                                ElseIf .tipoBasico = SL.Datos.TiposBasicos.Time Then
                                    Select Case _Idioma
                                        Case "en"
                                            InfoCampo &= " (time)"
                                        Case Else
                                            InfoCampo &= " (hora)"
                                    End Select
                                End If
                                ' The description is appended only when it differs from the field
                                ' name, which avoids "NOMBRE NOMBRE".
                                If .descripcion <> .campo Then
                                    InfoCampo &= " " & .descripcion
                                End If
                            End With
                            _LInfoCampo.Caption = InfoCampo

                        End If
                        ' Selects all the text on entry, so typing replaces the current value
                        ' instead of inserting into it.
                        If TypeOf sender Is DevExpress.XtraEditors.TextEdit Then
                            CType(sender, DevExpress.XtraEditors.TextEdit).SelectAll()
                        ElseIf TypeOf sender Is DevExpress.XtraEditors.CalcEdit Then
                            CType(sender, DevExpress.XtraEditors.CalcEdit).SelectAll()
                        ElseIf TypeOf sender Is DevExpress.XtraEditors.DateEdit Then
                            CType(sender, DevExpress.XtraEditors.DateEdit).SelectAll()
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' When focus leaves an editor, it takes the current field's name in upper case and scans
        ''' every field's SQL for "{{NAME}}", ignoring case. Each field that matches is recomputed
        ''' with ColocaValorCampo. Example: the current field is CLIENTE and field 5 has SQL
        ''' containing {{cliente}}, so ColocaValorCampo(5) runs. This depends on Control_Enter
        ''' having set a valid current index. An out-of-range index ends in the error message.
        ''' </summary>
        Protected Friend Overridable Sub Control_Leave(sender As Object, e As EventArgs)
            Try
                'si hay un {{}} en el sql, semejante a un control actual -> lo realizamos
                Dim Campo As String = Me(ElementoActual).campo.ToUpper
                For i As Integer = 0 To NumeroCampos - 1
                    Dim s As String = Me(i).sql
                    If s <> "" Then
                        ' InStr is 1-based and returns 0 only when the placeholder is absent.
                        ' Fields with an empty SQL are skipped before this test.
                        If InStr(s.ToUpper, "{{" & Campo & "}}") <> 0 Then
                            ColocaValorCampo(i)
                        End If
                    End If
                Next
            Catch ex As Exception
                Call SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Reads a field's current value straight from its editor, as a string. It finds the
        ''' control named "CC_" &amp; Nombre &amp; "_" &amp; Campo anywhere in the form's control
        ''' tree, e.g. "CC_CLI_ACTIVO". It returns "" when no such control exists or when an error
        ''' has been shown.
        ''' </summary>
        Private Function DimeValorActualCampo(Campo As String) As String
            Try
                Dim Encontrados As Control() = Me._Layout.FindForm.Controls.Find("CC_" & Nombre & "_" & Campo, True)
                Dim c As Control = Nothing
                ' When several controls share the name, only the first one found is used.
                If Encontrados.Length > 0 Then c = Encontrados(0)
                If Not c Is Nothing Then
                    If TypeOf c Is CheckBox Then
                        ' CInt(True) is -1 in Visual Basic, so Math.Abs turns a checked box into
                        ' "1" and an unchecked one into "0". The same applies to the two
                        ' DevExpress check editors below.
                        Return Math.Abs(CInt(CType(c, CheckBox).Checked)).ToString
                    ElseIf TypeOf c Is DevExpress.XtraEditors.CheckEdit Then
                        Return Math.Abs(CInt(CType(c, DevExpress.XtraEditors.CheckEdit).Checked)).ToString
                    ElseIf TypeOf c Is DevExpress.XtraEditors.CheckButton Then
                        Return Math.Abs(CInt(CType(c, DevExpress.XtraEditors.CheckButton).Checked)).ToString
                    ElseIf TypeOf c Is StrSearchLookupEdit Then
                        With CType(c, StrSearchLookupEdit)
                            ' A lookup editor returns its Id when the requested field is its id
                            ' field, compared without case. For any other field it returns the
                            ' displayed text.
                            If .campoId.ToUpper = Campo.ToUpper Then
                                Return .ValorId.ToString
                            Else
                                Return .Text
                            End If
                        End With
                    Else
                        Return c.Text
                    End If
                Else
                    Return ""
                End If

            Catch ex As Exception
                Call SW.Util.MostrarError(ex, "")
                Return ""
            End Try

        End Function
    End Class
End Class
