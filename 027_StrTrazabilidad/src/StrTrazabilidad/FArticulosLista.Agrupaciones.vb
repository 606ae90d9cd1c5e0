' Partial form class for the article list, holding the handlers behind its menus, toolbar buttons,
' grids and filter boxes. Most actions start from the main grid `_StrGrid`, using either its
' selected codes or the code on its current row, and pass that code or a SQL condition built from
' it to the shared maestro screens and reports under `ModGlobal._ST`. The materials import reads a
' fixed-width text file line by line. It gathers one article's fields across several segment lines
' and hands each completed article to `GrabarArticuloMatMas05`, which creates the article or
' updates it. The family and type side panels fill the `TFamilia` and `TTipo` filters and then
' refill the list.
Imports NorsaNia
Imports CalriRia
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors

Imports DevExpress.XtraGrid
Imports System.IO
Imports DorraLor
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FArticulosLista
    Inherits System.Windows.Forms.Form

#Region "Seleccion"

    ''' <summary>
    ''' Returns the grid selection only when its first column can be read as the article code. Any
    ''' of the accepted header spellings, compared in upper case, is renamed to `Cod_Articulo`, so a
    ''' header `codigo` becomes `Cod_Articulo`. Any other header shows a message and yields Nothing.
    ''' If the grid returns no table, the final Return passes that Nothing on unchanged.
    ''' </summary>
    Private Function Seleccion() As DataTable
        Try
            Dim T As DataTable
            T = _StrGrid.Seleccion()
            If Not T Is Nothing Then
                Select Case T.Columns(0).ColumnName.ToUpper
                    Case "COD_ARTICULO", "CÓDIGO", "CODIGO", "CODARTICULO", "COD"
                        T.Columns(0).ColumnName = "Cod_Articulo"
                        Return T
                    Case Else
                        MsgBox("La primera columna debería ser el código de artículo")
                        Return Nothing
                End Select
            End If
            Return T
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

#End Region

#Region "Datos KJ"

    ''' <summary>
    ''' Exports each selected article code one at a time and collects the result of each export in a
    ''' message list. Empty codes are skipped and are counted neither as successes nor as failures.
    ''' The same `DB` variable, set to Nothing before the loop, is passed to every export call.
    ''' </summary>
    Private Sub KjExportarArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles KjExportarArticulosMenuItem.Click
        Try
            Dim DB As SW.__DB
            Dim cod As String
            Dim okay As Integer
            Dim ko As Integer
            Dim col As Integer
            DB = Nothing
            Dim F As New SW.FListaMensajes
            Dim Cods() As String = StrT.Datos.Grid.Seleccion(_StrGrid)
            If Not Cods Is Nothing Then
                For Each cod In Cods
                    If cod <> "" Then
                        col += 1
                        If StrT.Datos.Almacen.KJ.Host.ExportarArticulo(cod, DB, F) Then
                            okay += 1
                        Else
                            ko += 1
                        End If
                        ' Pauses 1.1 s after each non-empty code, so exporting 5 articles takes at
                        ' least 5.5 s on top of the export calls themselves.
                        Threading.Thread.Sleep(1100)
                    End If
                Next
            End If
            F.NuevaLinea(okay & " registros actualizados")
            If ko > 0 Then F.NuevaLinea(ko & " fallos ******************")
            F.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Parses a MATMAS05 text file in which each line begins with a 10-character segment name. An
    ''' `EDI_DC40  ` line opens a new message and the segment lines that follow fill `Codigo`,
    ''' `Tipo`, `DCaducidad`, `Descripcion` and `Ean`. The article is saved when the next header
    ''' arrives or the file ends. Any line too short for one of the fixed offsets makes Substring
    ''' throw, and the Catch then ends the whole import before the message list is shown.
    ''' </summary>
    Private Sub ImportarArchivoSAPMatmas05ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarArchivoSAPMatmas05ToolStripMenuItem.Click
        Try
            Dim Archivo As String
            Dim txt As String
            Dim MATMAS05 As Boolean
            Dim Codigo As String
            Dim Descripcion As String
            Dim Ean As String
            Dim Tipo As String
            Dim DiasCad As String
            Dim DCaducidad As Integer
            Archivo = SW.Util.FormAbrirArchivo("Archivo de materiales", "*.txt", "*.TXT|*.txt", False)
            If Archivo <> "" Then
                If File.Exists(Archivo) Then
                    Dim F As New SW.FListaMensajes
                    F.NuevaLinea(Format(Now, "G") & " Importando " & Archivo)
                    txt = File.ReadAllText(Archivo)
                    ' Converts CRLF to LF before splitting on LF, so files with either line ending
                    ' yield the same lines without stray carriage returns.
                    txt = txt.Replace(vbCrLf, vbLf)
                    Dim LIneas() As String = txt.Split(vbLf)
                    MATMAS05 = False
                    Codigo = ""
                    Descripcion = ""
                    Ean = ""
                    Tipo = ""
                    For Each l As String In LIneas
                        ' Lines of 20 characters or fewer, including the empty string after a
                        ' final line break, are ignored.
                        If l.Length > 20 Then
                            Select Case l.Substring(0, 10)
                                Case "EDI_DC40  "
                                    ' A new header ends the previous message, so any article still
                                    ' pending is saved before the state is reset.
                                    If MATMAS05 Then
                                        GrabarArticuloMatMas05(Codigo, Descripcion, Ean, Tipo, DCaducidad, F)
                                        MATMAS05 = False
                                    End If
                                    ' Only headers with `MATMAS05` in the 30 characters starting
                                    ' at offset 39 turn collection on. Segments after any other
                                    ' header still overwrite the fields, but nothing is saved for
                                    ' that message.
                                    If l.Substring(39, 30).Trim = "MATMAS05" Then
                                        MATMAS05 = True
                                        DCaducidad = 0
                                        Codigo = ""
                                        Descripcion = ""
                                        Ean = ""
                                    End If

                                Case "E2MARAM005", "E2MARAM007"
                                    ' Reads the code from 18 characters at offset 66, the type
                                    ' from 4 characters at offset 140, and the shelf-life days
                                    ' from 6 characters at offset 209. A non-numeric days field
                                    ' leaves `DCaducidad` at its previous value, which is 0 right
                                    ' after a `MATMAS05` header.
                                    Codigo = l.Substring(66, 18).Trim
                                    Tipo = l.Substring(140, 4).Trim
                                    DiasCad = l.Substring(209, 6)
                                    If IsNumeric(DiasCad) Then
                                        DCaducidad = CInt(DiasCad)
                                    Else

                                    End If
                                Case "E2MAKTM001"
                                    Descripcion = l.Substring(67, 40).Trim
                                Case "E2MARMM002"
                                    ' Only the unit-of-measure segment with unit `KGM` supplies
                                    ' the EAN. The 13 characters at offset 79 are trimmed and kept
                                    ' only if more than 11 characters remain, so a 12- or 13-digit
                                    ' value is accepted and an 8-digit one is ignored.
                                    Select Case l.Substring(66, 3)
                                        Case "KGM"
                                            With l.Substring(79, 13).Trim
                                                If .ToString <> "" AndAlso .Length > 11 Then
                                                    Ean = .ToString
                                                End If
                                            End With
                                    End Select

                            End Select
                        End If
                    Next
                    ' The file has no header after its last message, so the final article is saved
                    ' here.
                    If MATMAS05 Then
                        GrabarArticuloMatMas05(Codigo, Descripcion, Ean, Tipo, DCaducidad, F)
                    End If
                    F.ShowDialog()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds parallel column-name and value lists (`NCV`, `VCV`) for the article. Each optional
    ''' field is added only when it is non-empty, or non-zero for the shelf-life days, so an update
    ''' leaves those columns untouched. The outcome is written to `FF` as an OK or KO line carrying
    ''' the local code.
    ''' </summary>
    Private Function GrabarArticuloMatMas05(CodigoSap As String, Descripcion As String, Ean As String, Tipo As String, DiasCaducidad As Integer, ByRef FF As SW.FListaMensajes) As Boolean
        Try
            If CodigoSap <> "" And Descripcion <> "" Then
                Dim NCV() As String = Nothing
                Dim VCV() As Object = Nothing
                Dim Existe As Boolean
                Dim MiOK As Boolean
                Dim Cod As String = ""
                If Tipo <> "" Then SL.__DB.__CV_Incrementar(NCV, VCV, "TIPO_ARTICULO", Tipo, -1, Nothing, False)
                If Ean <> "" Then SL.__DB.__CV_Incrementar(NCV, VCV, "COD_EAN", Ean, -1, Nothing, False)
                SL.__DB.__CV_Incrementar(NCV, VCV, "ETI_TEXTO_20", CodigoSap, -1, Nothing, False)
                If DiasCaducidad <> 0 Then SL.__DB.__CV_Incrementar(NCV, VCV, "DIAS_CADUCIDAD_FRESCO", DiasCaducidad, -1, Nothing, False)
                If Descripcion <> "" Then SL.__DB.__CV_Incrementar(NCV, VCV, "NOMBRE", Descripcion, -1, Nothing, False)
                Cod = ""
                ' The local code is "S" plus the last six characters of the incoming code. For
                ' example, "000000000000123456" becomes "S123456" and "1234" becomes "S1234". Two
                ' incoming codes with the same last six characters therefore map to the same
                ' article.
                If CodigoSap.Length < 6 Then
                    Cod = "S" & CodigoSap
                Else
                    Cod = "S" & CodigoSap.Substring(CodigoSap.Length - 6)
                End If
                Existe = ModGlobal._ST.Core.Empresa.Articulos.Existe(Cod, False)
                If Existe Then
                    MiOK = ModGlobal._ST.Core.Empresa.Articulos.Actualizar(Cod, NCV, VCV, Nothing, "", False, False, True)
                Else
                    ' `COD_ARTICULO` is added only when creating an article. An update identifies
                    ' the article through `Cod` and does not send the code column. A non-Nothing
                    ' result from `Nuevo` counts as success.
                    SL.__DB.__CV_Incrementar(NCV, VCV, "COD_ARTICULO", Cod, -1, Nothing, False)
                    Dim nDoc As Object = ModGlobal._ST.Core.Empresa.Articulos.Nuevo(NCV, VCV, Nothing)
                    If Not nDoc Is Nothing Then
                        MiOK = True
                    End If
                End If
                If MiOK Then
                    FF.NuevaLinea(" - OK - " & Cod)
                Else
                    FF.NuevaLinea(" * KO * " & Cod)
                End If
            Else
                FF.NuevaLinea("No se ha indicado el código SAP o la descripción")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Requires edit permission. When the `OmitirRangos` parameter is on, a warning is shown, but
    ''' the weight-range screen still opens.
    ''' </summary>
    Private Sub CalsificacionRangoPesoMenuItem_Click(sender As Object, e As EventArgs) Handles CalsificacionRangoPesoMenuItem.Click
        Try
            If _PermisosEditar Then
                If ModGlobal._ST.Core.ParametroConfiguracion("OmitirRangos").A_Boolean Then
                    MsgBox("Está activado el parámetro 'OmitirRangos'")
                End If
                StrT.Datos.Articulos.PantallaRangosPeso(ParentForm)
            Else
                MsgBox("No tiene permisos")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridArticulos.DoubleClick
        EditarArticulo()
    End Sub

    Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoLista.SelectedIndexChanged
        ' Clears the grid formats before refilling, so the newly chosen list is not shown with the
        ' previous list's column formats.
        _StrGrid.Formatos = Nothing
        RellenaLV()
    End Sub

    Private Sub InformesStrInformesMenuItem_Click(sender As Object, e As EventArgs) Handles InformesStrInformesMenuItem.Click
        Try
            ' Opens the report picker for the `AR` report group, passing the current article
            ' filter built by `DimeFiltroArticulos`.
            ModGlobal._ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("AR", DimeFiltroArticulos("A", False), Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchases report for the article on the current row. The condition keeps lines
    ''' with a non-zero unit or kilogram quantity whose document has a closing date and no
    ''' cancellation date.
    ''' </summary>
    Private Sub TsbCompras_Click(sender As Object, e As EventArgs) Handles TsbCompras.Click
        Try
            Dim CV As String
            Dim W As String
            CV = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            If CV <> "" Then
                W = "(L.UD_REAL<>0 OR L.KG_REAL<>0)"
                W &= " AND C.FECHA_CIERRE IS NOT NULL"
                W &= " AND C.FECHA_ANULACION IS NULL"
                StrT.Doc.AlbC.Informes.ComprasDeUnArticulo(CV, W, 0, False)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Lists the sales of the current article, restricted to documents that have a closing date and
    ''' no cancellation date. Unlike the purchases report, it applies no quantity condition.
    ''' </summary>
    Private Sub TsbVentas_Click(sender As Object, e As EventArgs) Handles TsbVentas.Click
        Try
            Dim CV As String
            Dim W As String
            CV = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            If CV <> "" Then
                W = "C.FECHA_CIERRE IS NOT NULL"
                W &= " AND C.FECHA_ANULACION IS NULL"
                StrT.Doc.AlbV.Lista.ListaVentasUnArticulo(CV, W, "_EUR", True, "", "")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)
    End Sub

    Private Sub GruposMenuItem_Click(sender As Object, e As EventArgs) Handles GruposMenuItem.Click
        Try
            Dim f As New FArticulosGrupos
            f.MdiParent = ParentForm
            f.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TiposMenuItem_Click(sender As Object, e As EventArgs) Handles TiposMenuItem.Click
        ModGlobal._ST.Core.Empresa.ArticulosTipos.WinPantallaMaestro(ParentForm, "")
    End Sub

    Private Sub TiposMateriaPrimaMenuItem_Click(sender As Object, e As EventArgs) Handles TiposMateriaPrimaMenuItem.Click
        Try
            Dim S As String
            S = "SELECT * FROM TB_TIPO_MP ORDER BY TIPO_MP"
            ' The edit-related flags receive `_PermisosTotales` and its negation, so the type list
            ' behaves differently for users with full permissions than for other users.
            With New SW.FGrDatos()
                .MostrarLista(ModGlobal._Sesion.Db, S, "Definición de tipos de materia prima", True, _PermisosTotales, True, Not _PermisosTotales, True, ParentForm)
            End With
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub ClasesMenuItem_Click(sender As Object, e As EventArgs) Handles ClasesMenuItem.Click
        ModGlobal._ST.Core.Empresa.ArticulosClases.WinPantallaMaestro(ParentForm, "")
    End Sub

    Private Sub MarcasMenuItem_Click(sender As Object, e As EventArgs) Handles MarcasMenuItem.Click
        ModGlobal._ST.Core.Empresa.Marcas.WinPantallaMaestro(ParentForm, "")
    End Sub

    Private Sub TFamilia_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TFamilia.ButtonClick
        ' The brace-delimited texts are passed literally as the selector's field and option
        ' arguments, and the chosen family is written into `TFamilia`.
        ModGlobal._ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub TTipo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TTipo.ButtonClick
        ModGlobal._ST.Core.Empresa.ArticulosTipos.WinPantallaSeleccionar(TTipo, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub TClase_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TClase.ButtonClick
        ModGlobal._ST.Core.Empresa.ArticulosClases.WinPantallaSeleccionar(TClase, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub GridFamilias_DoubleClick(sender As Object, e As EventArgs) Handles GridFamilias.DoubleClick
        Try
            ' Double-clicking a family puts its code into the family filter and refills the
            ' article list, so the list is filtered by that family.
            TFamilia.Text = StrT.Datos.Grid.Actual(_StrGridFamilias, Nothing)
            RellenaArticulos()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GridTipos_DoubleClick(sender As Object, e As EventArgs) Handles GridTipos.DoubleClick
        Try
            ' Double-clicking a type works the same way as a family: it sets the type filter and
            ' then refills the article list.
            TTipo.Text = StrT.Datos.Grid.Actual(_StrGridTipos, Nothing)
            RellenaArticulos()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TsbVerFamilias_CheckedChanged(sender As Object, e As EventArgs) Handles TsbVerFamilias.CheckedChanged
        Try
            ' Collapses the family panel while the button is unchecked. Hiding the panel also
            ' clears the family and type filters, so no filter stays active with its panel out of
            ' sight. Exceptions here and in the mirrored checkbox handler are ignored without any
            ' message.
            SplitContainer1.Panel1Collapsed = TsbVerFamilias.Checked = False
            If TsbVerFamilias.Checked Then
                TsbVerFamilias.Text = "Ocultar familias"
            Else
                TsbVerFamilias.Text = "Ver familias"
                TFamilia.Text = ""
                TTipo.Text = ""
            End If
            ' Keeps the checkbox in step with the toolbar button. The checkbox handler copies its
            ' value back to the button, so the two controls always show the same state.
            ChVerFamilias.Checked = TsbVerFamilias.Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChVerFamilias_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerFamilias.CheckedChanged
        Try
            TsbVerFamilias.Checked = ChVerFamilias.Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TsbVerFamilias_Click(sender As Object, e As EventArgs) Handles TsbVerFamilias.Click

    End Sub

    Private Sub TFamilia_EditValueChanged(sender As Object, e As EventArgs) Handles TFamilia.EditValueChanged

    End Sub

    Private Sub TiposAuxMenuItem_Click(sender As Object, e As EventArgs) Handles TiposAuxMenuItem.Click
        ModGlobal._Sesion.TiposAuxiliar.WinPantallaMaestro(ParentForm, "")
    End Sub

    Private Sub BTareasPtes_Click(sender As Object, e As EventArgs) Handles BTareasPtes.Click
        Try
            Dim F As New XF_Tareas(ModGlobal._ST.Core.Empresa.Articulos.Tareas, False, ModGlobal._ST.Core.Empresa.Articulos.NombreMaestro, ModGlobal._ST.Core.Empresa.Articulos)
            F.ShowDialog()
            ' Re-checks pending tasks after the task dialog closes, so any changes made in the
            ' dialog are reflected.
            ComprobarTareasPendientes(True)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TiposArticuloEscandalloMenuItem_Click(sender As Object, e As EventArgs) Handles TiposArticuloEscandalloMenuItem.Click
        Try
            ModGlobal._ST.Core.Empresa.ArticulosTiposEscandallo.WinPantallaMaestro(ParentForm, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ArtSustitutivosMenuItem_Click(sender As Object, e As EventArgs) Handles ArtSustitutivosMenuItem.Click
        Try
            Dim Mns As String
            Mns = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            ' `Mns` starts as the current row's code and is the value tested afterwards. Entering
            ' `*` opens every substitute; any other value is quoted by `SQL_EntreComillas` into a
            ' `COD_ARTICULO` condition. Cancelling the input box shows "Cancelado" and opens
            ' nothing.
            If SW.Util.StrInputBox("Indique * si desea ver TODOS los sustituvos." & vbCrLf & "Indique sino el código de artículo.", Mns, False, False, "", False, False, False, False) Then
                Dim SW2 As String
                If Mns <> "*" Then
                    SW2 = "COD_ARTICULO=" & Mns.SQL_EntreComillas("'")
                Else
                    SW2 = ""
                End If
                ModGlobal._ST.Core.Empresa.ArticulosSustitutivos.WinPantallaMaestro(ParentForm, SW2)
            Else
                SW.Util.DarMensaje("Cancelado")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub SplitCVinculos_SplitGroupPanelCollapsed(sender As Object, e As DevExpress.XtraEditors.SplitGroupPanelCollapsedEventArgs) Handles SplitCVinculos.SplitGroupPanelCollapsed
        Try
            ' Collapsing or expanding the links panel refreshes the links for the current grid
            ' selection.
            ModGlobal._ST.Core.Empresa.Docs.RefrescarVinculos(SplitCVinculos, _StrGrid, ModGlobal._ST.Core.Empresa.Articulos)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        Try
            ' Links are refreshed on every selection change, but only while the links panel is
            ' visible, which avoids the work when the panel is collapsed.
            If Not SplitCVinculos.Collapsed Then
                ModGlobal._ST.Core.Empresa.Docs.RefrescarVinculos(SplitCVinculos, _StrGrid, ModGlobal._ST.Core.Empresa.Articulos)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VariantesArtActualMenuItem_Click(sender As Object, e As EventArgs) Handles VariantesArtActualMenuItem.Click
        Try
            Dim CV As String
            CV = StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            If CV <> "" Then
                Dim W As String
                ' Opens the variants screen filtered on `CodArticulo` for the current row's code,
                ' and with no parent form, unlike most maestro screens opened from this form.
                ' Nothing opens when no row is current.
                W = "CodArticulo=" & CV.SQL_EntreComillas("'")
                ModGlobal._ST.Core.Empresa.ArtVariantes.WinPantallaMaestro(Nothing, W)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VariantesMenuItem_Click(sender As Object, e As EventArgs) Handles VariantesMenuItem.Click
        Try
            ModGlobal._ST.Core.Empresa.ArtVariantes.WinPantallaMaestro(Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
