' Imports pasted or CSV-loaded document data into a company through the `__NE` connection that the
' constructor opens, and enables processing only when both connections succeed. BProcesar_Click
' either hands the text to `__OkTicket`, when the ticket check box is set, or builds an
' `__Importacion` from the header and data boxes. That import receives RegistrarLog as a callback,
' so each processed record becomes a coloured row in LvLog. Lines that failed are put back into
' TDatos for another attempt. Log rows can then be copied, cleared, or used to open the matching
' document through `_NXE.StrNax`.
Imports PelvoTra.__NE
Imports SW
Imports DevExpress.XtraEditors
Imports StrExtensiones

Public Class FImportarDocsExcel

    ''' <summary>
    ''' Created in the constructor and shared by both import paths and by BAbrirDoc_Click.
    ''' </summary>
    Private _NXE As __NE

    Private Function ProcesarOkTicket() As Boolean
        Try
            ' TDatos holds the CSV text loaded by BImportarCSV_Click, and it is parsed again here
            ' at processing time.
            Dim Tickets As List(Of __OkTicket.Str_OkTicket) = __OkTicket.__LeerContenidoCSV(TDatos.Text)
            If Tickets Is Nothing Then
                SW.Util.DarMensaje("No hay tickets")
                Return False
            End If

            ' Only a successful import clears TDatos, so a failed run keeps the text for another
            ' try.
            If __OkTicket.__ImportarTickets(_NXE, Tickets, Me) Then
                SW.Util.DarMensaje("PROCESO FINALIZADO OK")
                TDatos.Text = ""
                Return True
            End If

            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Passed by BProcesar_Click as a callback into `__Importacion.Procesar`; its subitem order
    ''' fixes the column positions that BAbrirDoc_Click reads back.
    ''' </summary>
    Public Function RegistrarLog(ByVal Ok As Boolean, ByVal Tipo As String, ByVal Codigo As String, ByVal Nombre As String, ByVal Fecha As String, ByVal Referencia As String, ByVal Serie As String, ByVal Numero As Integer, ByVal Importe As Double, ByVal Asiento As Long, ByVal FechaPago As String, ByVal AsientoPago As Long, ByVal Observacion As String, ByVal IdA3 As Long) As Boolean

        Try
            ' Failed rows keep every field but get a marked observation, so they stay readable
            ' after being copied from the log.
            If Not Ok Then
                Observacion = "*** ERROR *** " & Observacion
            End If

            Dim LvItm As New ListViewItem
            ' The first column is the time of logging, not the document date.
            LvItm.Text = Format(Now, "G")
            LvItm.SubItems.Add(Tipo)
            LvItm.SubItems.Add(Codigo)
            LvItm.SubItems.Add(Nombre)
            LvItm.SubItems.Add(Fecha)
            LvItm.SubItems.Add(Referencia)
            LvItm.SubItems.Add(Serie)
            LvItm.SubItems.Add(Format(Numero, ""))
            LvItm.SubItems.Add(Format(Importe, ""))
            LvItm.SubItems.Add(Format(Asiento, ""))
            LvItm.SubItems.Add(FechaPago)
            LvItm.SubItems.Add(Format(AsientoPago, ""))
            LvItm.SubItems.Add(Observacion)
            ' The last subitem is IdA3, which BAbrirDoc_Click reads from the last column as the
            ' document number.
            LvItm.SubItems.Add(Format(IdA3, ""))

            ' Green for rows that were imported and red for rows that failed.
            If Ok Then
                LvItm.ForeColor = Color.DarkGreen
            Else
                LvItm.ForeColor = Color.Red
            End If

            LvLog.Items.Add(LvItm)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    Public Sub New(ByVal VersionA3 As Integer, ByVal ServidorSql As String, ByVal BaseDatosSistema As String, ByVal Usuario As String, ByVal Password As String, ByVal SolicitarPassword As Boolean, ByVal EmpresaDefecto As String, ByVal EsContable As Boolean, ByVal CampoArtDefecto As String, ByVal PedirDescripcionArticuloCero As Boolean, ByVal BuscarPrimeraReferencia As Boolean, ByVal ForzarEjercicioActual As Boolean)
        InitializeComponent()
        Try
            ' Any exception while connecting leaves BProcesar disabled.
            _NXE = New __NE(VersionA3, ServidorSql, BaseDatosSistema, Usuario, Password, SolicitarPassword, EmpresaDefecto, EsContable, CampoArtDefecto, PedirDescripcionArticuloCero, BuscarPrimeraReferencia, ForzarEjercicioActual)
            ' Both connections are attempted, because ConectarEmpresa is evaluated before the
            ' AndAlso test. The button is enabled only when both return True.
            Dim Conectado As Boolean = _NXE.ConectarSistema(True)
            Conectado = _NXE.ConectarEmpresa(EmpresaDefecto, False) AndAlso Conectado
            ' Without both connections there is nothing to import into.
            BProcesar.Enabled = Conectado
            Text = _NXE.NAX_Empresa & " - Importar documentos"
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            BProcesar.Enabled = False
        End Try
    End Sub

    Private Sub FImportarDocsExcel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChOkTicket_CheckedChanged(sender As Object, e As EventArgs) Handles ChOkTicket.CheckedChanged

        ' Ticket mode needs no header line, so the header box is hidden and the CSV load button is
        ' shown in its place.
        TCabecera.Visible = Not ChOkTicket.Checked
        LCabecera.Visible = Not ChOkTicket.Checked
        BImportarCSV.Visible = ChOkTicket.Checked

    End Sub

    Private Sub BImportarCSV_Click(sender As Object, e As EventArgs) Handles BImportarCSV.Click
        Try

            ' This keeps a loaded file from overwriting data that has not been processed yet.
            If TDatos.Text <> "" Then
                MsgBox("Elimine antes el contenido del listado")
                Exit Sub
            End If

            Dim Contenido As String = __OkTicket.__LeerArchivoCSV("")
            TDatos.Text = Contenido

            If Contenido <> "" Then
                SW.Util.DarMensaje("Archivo leído")
            Else
                SW.Util.DarMensaje("No hay datos")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FImportarDocsExcel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub BProcesar_Click(sender As Object, e As EventArgs) Handles BProcesar.Click

        Try

            Dim Cabecera As String = TCabecera.Text
            Dim Datos As String = TDatos.Text

            ' An empty or whitespace-only box stops both modes before any import is attempted.
            If Datos.Trim = "" Then
                MsgBox("¡No hay datos!")
                Exit Sub
            End If

            ' Ticket mode bypasses the header and `__Importacion`, so no wait cursor is set and no
            ' record counts are shown.
            If ChOkTicket.Checked Then
                ProcesarOkTicket()
                Exit Sub
            End If

            ' The Finally block also restores this cursor when Procesar throws.
            Cursor.Current = Cursors.WaitCursor

            Dim Fallos As Integer = 0
            Dim DatosFallos As String = ""

            Dim Importacion As New __Importacion(_NXE, Cabecera, Datos)
            ' Fallos and DatosFallos are read after this call for the summary and for the retry
            ' text.
            Dim Importados As Integer = Importacion.Procesar(Fallos, DatosFallos, ListBoxError, PBC, AddressOf RegistrarLog)
            Cursor.Current = Cursors.Default
            MsgBox(Importados.ToString & " registros procesados" & vbCrLf & Fallos.ToString & " fallos")

            ' When lines failed and no header was typed, the header is copied from the import so
            ' the remaining lines can be reprocessed as they are.
            If DatosFallos <> "" Then
                If TCabecera.Text = "" Then
                    TCabecera.Text = Importacion.LineaCabecera
                End If
            End If
            ' After a fully successful run this empties the box, because it now holds only the
            ' lines that failed.
            TDatos.Text = DatosFallos

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub BCopiarLog_Click(sender As Object, e As EventArgs) Handles BCopiarLog.Click
        Try
            ' Copies the log grid to the clipboard.
            SW.Form.Control.LV.Copiar(LvLog, True, False)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBorrarLog_Click(sender As Object, e As EventArgs) Handles BBorrarLog.Click
        Try
            ' Clearing asks for confirmation first, because the log entries cannot be restored.
            If MsgBox("¿Está seguro de que desea borrar el log?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                LvLog.Items.Clear()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAbrirDoc_Click(sender As Object, e As EventArgs) Handles BAbrirDoc.Click
        Try

            If LvLog.SelectedItems.Count = 0 Then
                MsgBox("Seleccione antes el documento en la lista")
                Exit Sub
            End If

            ' Only the first selected row is used when several are selected.
            Dim LvItm As ListViewItem = LvLog.SelectedItems(0)
            Dim TipoDocumento As String = LvItm.SubItems(1).Text
            Dim NumeroDocumentoStr As String = LvItm.SubItems(LvLog.Columns.Count - 1).Text

            If IsNumeric(NumeroDocumentoStr) Then

                Dim NumeroDocumento As Integer = NumeroDocumentoStr.A_Integer

                Dim Contabilidad As Boolean
                ' Everything after the first character picks the ledger. For example, "FC" gives
                ' "C", so Contabilidad is True, while "FV" gives "V", so it is False.
                If TipoDocumento.Substring(1).ToUpper = "C" Then
                    Contabilidad = True
                Else
                    Contabilidad = False
                End If

                ' The first letter chooses the editor: O for offers, F for invoices, A for
                ' delivery notes and P for orders. Other types pass through without opening
                ' anything.
                Select Case TipoDocumento

                    Case "OC", "OV"
                        _NXE.StrNax.OfeNexusEditar(NumeroDocumento, Contabilidad)
                    Case "FC", "FV"
                        _NXE.StrNax.FraNexusEditar(NumeroDocumento, Contabilidad, _NXE.CFG_EsContable)
                    Case "AC", "AV"
                        _NXE.StrNax.AlbNexusEditar(NumeroDocumento, Contabilidad)
                    Case "PC", "PV"
                        _NXE.StrNax.PedNexusEditar(NumeroDocumento, Contabilidad)

                End Select

            Else
                MsgBox("No existe número de documento " & NumeroDocumentoStr & vbCrLf & "Tipo: " & TipoDocumento)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChWordWrap_CheckedChanged(sender As Object, e As EventArgs) Handles ChWordWrap.CheckedChanged
        ' Controls word wrap in the data box.
        TDatos.Properties.WordWrap = ChWordWrap.Checked
    End Sub

End Class
