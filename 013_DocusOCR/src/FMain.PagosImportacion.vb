' Event handlers of the main form, all working through the shared _nexusSession object, its StrNax
' helper and its StrDb database. CambiaGramatica builds the voice grammars once and then loads one
' of them according to which entry box has focus. The generic-supplier boxes look up the latest
' header with the typed tax ID and fill the name, payment and bank fields, and the Co* editors
' then resolve their codes into name labels. Menu items run mailbox imports, open other screens,
' start helper executables from the program folder and switch the company, showing errors through
' SW.Util.MostrarError.
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private Function CambiaGramatica() As Boolean
        Try
            If _voiceInput IsNot Nothing Then
                ' All three grammars are built together in this block, so testing only
                ' _GramaticaAlfabeto is enough to know whether they exist; the supplier grammar is
                ' therefore read from PROVEED once and is not refreshed later.
                If _GramaticaAlfabeto Is Nothing Then
                    ' Every NOMPRO value from PROVEED is turned into one tab/CrLf-delimited text,
                    ' which GeneraGramatica receives as the vocabulary of the supplier-name
                    ' grammar.
                    Dim txt As String = SL.Datos.A_Texto(_nexusSession.StrDb.DataTable("SELECT NOMPRO FROM PROVEED", Nothing, "Table", False), False, vbTab, vbCrLf, False, "__", "<CrLf>")
                    _GramaticaGeneral = _voiceInput.GeneraGramatica("PROVEEDORES", txt)
                    ' The number grammar holds digits, the decimal point and spoken edit or
                    ' navigation commands; the alphabet grammar below is this same list plus the
                    ' letters A to Z.
                    _GramaticaNumeros = _voiceInput.GeneraGramatica("Números", {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "borra", "cancela", "anterior", "siguiente", "guion", "coma", "menos", "procesar"})
                    _GramaticaAlfabeto = _voiceInput.GeneraGramatica("Alfabeto", {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", ".", "borra", "cancela", "anterior", "siguiente", "guion", "coma", "menos", "procesar", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
                End If

                ' The grammar follows the focused control: supplier name gets words, reference
                ' gets digits and letters, and the three date and amount boxes get digits only. If
                ' none of these has focus, the label is still shown but no grammar is loaded here,
                ' so the previous one stays active.
                LGramatica.Visible = True
                If Me.TProveedor.Focused Then
                    _voiceInput.CargarGramatica(_GramaticaGeneral, True)
                    LGramatica.Text = "Palabras"
                ElseIf Me.TFecha.Focused Then
                    _voiceInput.CargarGramatica(_GramaticaNumeros, True)
                    LGramatica.Text = "Números"
                ElseIf Me.TReferencia.Focused Then
                    _voiceInput.CargarGramatica(_GramaticaAlfabeto, True)
                    LGramatica.Text = "Números y letras"
                ElseIf Me.TTotal.Focused Then
                    _voiceInput.CargarGramatica(_GramaticaNumeros, True)
                    LGramatica.Text = "Números"
                ElseIf Me.TFechaPago.Focused Then
                    _voiceInput.CargarGramatica(_GramaticaNumeros, True)
                    LGramatica.Text = "Números"
                End If

            End If
        Catch ex As Exception

        End Try

    End Function

    Private Sub ActivarControlPorVozToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivarControlPorVozToolStripMenuItem.Click
        Try

            LVoz.Visible = True
            ' The click handler is called directly with Nothing as sender and event arguments, so
            ' LVoz_Click must not depend on either.
            LVoz_Click(Nothing, Nothing)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CarteraMenuItem_Click(sender As Object, e As EventArgs) Handles CarteraMenuItem.Click
        Try
            ' OrElse stops the check when _nexusSession is Nothing, so NAX_EstoyConectado is read
            ' only on an existing session.
            If _nexusSession Is Nothing OrElse Not _nexusSession.NAX_EstoyConectado Then
                MsgBox("No conectado!!")

            ElseIf _nexusSession.StrDb Is Nothing Then
                MsgBox("Conexión a la base de datos incorrecta")

            Else
                Dim f As New PelvoTra.FormStrCartera(_nexusSession.StrNax, _nexusSession.StrDb, "", False)
                f.Show()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TGenericoCif_EditValueChanged(sender As Object, e As EventArgs) Handles TGenericoCif.EditValueChanged

    End Sub
    ''' <summary>
    ''' Picks the purchase header table from the checked document-type menu item. If several are
    ''' checked, albarán wins over factura, and factura over oferta. When none is checked the user
    ''' is warned and "" is returned, and callers must test for that before building SQL.
    ''' </summary>
    Private Function TablaCab() As String
        If ALBARANMenuItem.Checked Then
            Return "CabeAlbC"
        ElseIf FACTURAMenuItem.Checked Then
            Return "CabeFacC"
        ElseIf OfertaMenuItem.Checked Then
            Return "CabeOfeC"
        Else
            MsgBox("Marque el tipo de documento")
            Return ""
        End If
    End Function

    Private Sub TGenericoCif_Leave(sender As Object, e As EventArgs) Handles TGenericoCif.Leave
        Try
            ' The lookup runs only when the name is still empty and a tax ID was typed, so a name
            ' the user has already entered is never overwritten.
            If TGenericoNombre.Text = "" AndAlso Me.TGenericoCif.Text <> "" Then
                Dim tabla As String = TablaCab()
                If tabla <> "" Then
                    ' Apostrophes in the typed ID are doubled before the value is put into the
                    ' literal, and LIKE with a trailing % matches by prefix: typing B12 matches
                    ' any NIFPRO starting with B12. Only rows whose trimmed CODPRO is '0' are
                    ' considered, and ORDER BY FECHA DESC with TOP 1 takes the most recent one.
                    Dim SQL As String = "SELECT TOP 1 NOMPRO,DTOPRO,DOCPAG,CODBAN FROM " & tabla & " WHERE LTRIM(CODPRO)='0' AND NIFPRO LIKE '" & Me.TGenericoCif.Text.Replace("'", "''") & "%' ORDER BY FECHA DESC"
                    Dim row As DataRow = Me._nexusSession.StrDb.DimeDataRow(SQL)
                    If row IsNot Nothing Then
                        ' Columns are read by position, so the order of the four fields in the
                        ' SELECT must match these four assignments.
                        TGenericoNombre.Text = row(0).ToString
                        TGenericoCodPostal.Text = row(1).ToString
                        CoDocPago.Text = row(2).ToString
                        CoBanco.Text = row(3).ToString
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub CoDocPago_EditValueChanged(sender As Object, e As EventArgs) Handles CoDocPago.EditValueChanged
        ' EsRemesable starts as False on every call, so LEnviar shows NO unless the name lookup
        ' sets the flag to True.
        Dim EsRemesable As Boolean
        Try
            If _nexusSession IsNot Nothing Then
                LDocPagoNombre.Text = _nexusSession.StrNax.DB_DocPagoDimeNombre(_nexusSession.StrDb, Me.CoDocPago.Text, EsRemesable)
                If EsRemesable Then
                    LEnviar.Text = "SI"
                Else
                    LEnviar.Text = "NO"
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoDocPago_Popup(sender As Object, e As EventArgs) Handles CoDocPago.Popup
        Try
            ' The combo is filled from the database only the first time it opens empty; later
            ' popups reuse the loaded items.
            If CoDocPago.Properties.Items.Count > 0 Then

            Else
                _nexusSession.StrNax.DB_DocPagRellenaCombo(_nexusSession.StrDb, CoDocPago)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoFormaPago_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles CoFormaPago.EditValueChanging
        Try
            If _nexusSession IsNot Nothing Then
                ' EditValueChanging fires before the editor holds the new value, so the new code
                ' is read from e.NewValue; Convert.ToString turns a Nothing value into an empty
                ' string.
                LFormaPagoNombre.Text = _nexusSession.StrNax.DB_FormaPagoDimeNombre(_nexusSession.StrDb, Convert.ToString(e.NewValue))
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoBanco_EditValueChanged(sender As Object, e As EventArgs) Handles CoBanco.EditValueChanged
        Try
            If _nexusSession IsNot Nothing Then
                LNombreBanco.Text = _nexusSession.StrNax.DB_BancoDimeNombre(_nexusSession.StrDb, CoBanco.Text, "")
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This one handler serves the three generic-supplier boxes.
    ''' </summary>
    Private Sub TGenericoCif_KeyDown(sender As Object, e As KeyEventArgs) Handles TGenericoCodPostal.KeyDown, TGenericoNombre.KeyDown, TGenericoCif.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter is turned into a Tab keystroke, which moves focus to the next control in
                ' tab order.
                SendKeys.Send(vbTab)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TSL_Usuario_TextChanged(sender As Object, e As EventArgs) Handles TSL_Usuario.TextChanged
        Try
            ' "" and "..." both count as no user, and in that case the company submenu is emptied;
            ' any other text rebuilds it.
            Select Case TSL_Usuario.Text
                Case "", "..."
                    SeleccionarEmpresaMenuItem.DropDownItems.Clear()
                Case Else
                    RellenaMenuEmpresas()

            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSL_Usuario_Click(sender As Object, e As EventArgs) Handles TSL_Usuario.Click
        Try
            ReconectarNax()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub AsientoDeLiquidacionMenuItem_Click(sender As Object, e As EventArgs) Handles AsientoDeLiquidacionMenuItem.Click
        Try
            Me._nexusSession.StrNax.PantallaAsientoLiquidacion(_nexusSession.StrDb)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ExpedicionesMenuItem_Click(sender As Object, e As EventArgs) Handles ExpedicionesMenuItem.Click
        Try
            _nexusSession.WinPantallaExpedicion()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub ImportarDesdeExcelMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarDesdeExcelMenuItem.Click
        Try
            Dim _f As New PelvoTra.FImportarDocsExcel(My.Settings.VersionA3, My.Settings.Servidor, My.Settings.BaseDatosSistema, My.Settings.Usuario, My.Settings.Password, My.Settings.SolicitarPassword, TSL_Empresa.Text, My.Settings.EsContable, My.Settings.CampoArtDefecto, False, My.Settings.ReferenciaProveedor, My.Settings.ForzarEjercicio)
            _f.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try


    End Sub

    Private Sub ImportarBuzonArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarBuzonArticulosMenuItem.Click
        Dim soloNuevos As Boolean
        Try
            ' Yes imports only new articles, No imports all of them and overwrites existing data,
            ' and Cancel leaves before any import runs.
            Select Case MsgBox("¿Sólo nuevos artículos?" & vbCrLf & "·Pulse SI para importar sólo nuevos artículos" & vbCrLf & "·Pulse NO para importar todos los artículos, sobreescribiendo datos", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    soloNuevos = False
                Case MsgBoxResult.Yes
                    soloNuevos = True
            End Select
            _nexusSession.ImportarBuzonArticulos(soloNuevos)
            SW.Util.DarMensaje("Finalizado Ok")


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImportarBuzonClientesMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarBuzonClientesMenuItem.Click
        Dim soloNuevos As Boolean
        Try
            Select Case MsgBox("¿Sólo nuevos clientes?" & vbCrLf & "·Pulse SI para importar sólo nuevos clientes" & vbCrLf & "·Pulse NO para importar todos los clientes, sobreescribiendo datos", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    soloNuevos = False
                Case MsgBoxResult.Yes
                    soloNuevos = True
            End Select

            ' A first argument of False is used by the clients item here and True by the suppliers
            ' item below; the second argument carries the Yes/No choice.
            _nexusSession.ImportarBuzonTerceros(False, soloNuevos)
            SW.Util.DarMensaje("Finalizado Ok")


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub AgruparEfectosPtesEntregarMenuItem_Click(sender As Object, e As EventArgs) Handles AgruparEfectosPtesEntregarMenuItem.Click
        Try
            _nexusSession.WinPantallaAgruparEfectosPtesEntregar()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImportarBuzonProveedoresMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarBuzonProveedoresMenuItem.Click
        Dim soloNuevos As Boolean
        Try
            Select Case MsgBox("¿Sólo nuevos proveedores?" & vbCrLf & "·Pulse SI para importar sólo nuevos proveedores" & vbCrLf & "·Pulse NO para importar todos los proveedores, sobreescribiendo datos", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    soloNuevos = False
                Case MsgBoxResult.Yes
                    soloNuevos = True
            End Select

            _nexusSession.ImportarBuzonTerceros(True, soloNuevos)
            SW.Util.DarMensaje("Finalizado Ok")


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub ImoportarTodosLosBuzonesMenuItem_Click(sender As Object, e As EventArgs) Handles ImoportarTodosLosBuzonesMenuItem.Click
        Try
            ' Clients, then suppliers, then articles are imported, each in overwrite mode and
            ' without a confirmation prompt. All three calls share one Try, so an exception in one
            ' stops the ones after it.
            _nexusSession.ImportarBuzonTerceros(False, False)
            _nexusSession.ImportarBuzonTerceros(True, False)
            _nexusSession.ImportarBuzonArticulos(False)

            SW.Util.DarMensaje("Finalizado Ok")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub ImportarAsientosMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarAsientosMenuItem.Click
        Try
            _nexusSession.WinPantallaImportarAsientos()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImportarCarteraMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarCarteraMenuItem.Click
        Try
            _nexusSession.WinPantallaImportarCartera()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub

    Private Sub ImportarFacturasMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarFacturasMenuItem.Click
        Try
            _nexusSession.WinPantallaImportarFacturas()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub

    Private Sub StrSquareMenuItem_Click(sender As Object, e As EventArgs) Handles StrSquareMenuItem.Click
        Try
            ' The executable is expected in the folder the program runs from; Ejecutar checks that
            ' it exists before starting it.
            Dim archivo As String = My.Application.Info.DirectoryPath & "\StrSquare.exe"
            Ejecutar(archivo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True once the file exists and has been handed to SW.Sistema.EjecutarArchivo with the
    ''' "open" verb and a normal window. Returns False after telling the user that the file is
    ''' missing, or after showing an exception. The menu handlers that call it ignore this result.
    ''' </summary>
    Private Function Ejecutar(archivo As String) As Boolean
        Try
            If IO.File.Exists(archivo) Then
                SW.Sistema.EjecutarArchivo(archivo, "", "", ProcessWindowStyle.Normal, "open", 0)
                Ejecutar = True
            Else
                SW.Util.DarMensaje("No encontrado " & archivo)
                Ejecutar = False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub StrTextMenuItem_Click(sender As Object, e As EventArgs) Handles StrTextMenuItem.Click
        Try
            Dim archivo As String = My.Application.Info.DirectoryPath & "\StrText.exe"
            Ejecutar(archivo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub STRPdfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles STRPdfToolStripMenuItem.Click
        Try
            Dim archivo As String = My.Application.Info.DirectoryPath & "\StrVisorPDF.exe"
            Ejecutar(archivo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub STRVNCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles STRVNCToolStripMenuItem.Click
        Try
            Dim archivo As String = My.Application.Info.DirectoryPath & "\StrVnc.exe"
            Ejecutar(archivo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ArchivoSeleccionarEmpresaMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivoSeleccionarEmpresaMenuItem.Click
        Try
            ' An empty string from the list means that no company was chosen, and then nothing
            ' changes.
            Dim empresa As String = _nexusSession.StrNax.EmpresaMostrarLista(Me._nexusSession.DbSistema)
            If empresa <> "" Then
                Me.ConectarTodo(empresa, False)
                ' Success is judged by the company shown in the status label after ConectarTodo,
                ' compared without regard to case. On a mismatch the connections are closed and
                ' the status display is reset.
                If Me.TSL_Empresa.Text.ToUpper <> empresa.ToUpper Then
                    MsgBox("No se ha podido conectar a la empresa " & empresa)
                    Me.CerrarConexiones()
                    Me.ColocarEstado()
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is released only on explicit disposal, before the base form
        ' disposes itself.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
