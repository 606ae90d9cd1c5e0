' Edits one row of the label table, either a new label or an existing one chosen by code, with a
' read-only mode that blocks saving. Load fills the printer-type selector, then copies the stored
' row into the text boxes and the label-type check boxes. Grabar builds parallel arrays of field
' names and values from the same controls and then inserts or updates through
' _core.Empresa.Etiquetas. The field _etiqueta links the two: empty means insert, and after a
' successful insert it holds the new code. ChecksTipo is the single list that loading, saving and
' the mark-all and clear-all buttons walk over.
Imports DorraLor
Imports StrLib
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports StrControles
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEtiqueta
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar1 As DevExpress.XtraBars.Bar
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_StrInformes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label80 As Global.System.Windows.Forms.Label
    Friend WithEvents Label79 As Global.System.Windows.Forms.Label
    Friend WithEvents Label78 As Global.System.Windows.Forms.Label
    Friend WithEvents Label68 As Global.System.Windows.Forms.Label
    Friend WithEvents Label65 As Global.System.Windows.Forms.Label
    Friend WithEvents Label64 As Global.System.Windows.Forms.Label
    Friend WithEvents Label34 As Global.System.Windows.Forms.Label
    Friend WithEvents Label22 As Global.System.Windows.Forms.Label
    Friend WithEvents Label23 As Global.System.Windows.Forms.Label
    Friend WithEvents Label24 As Global.System.Windows.Forms.Label
    Friend WithEvents Label21 As Global.System.Windows.Forms.Label
    Friend WithEvents Label20 As Global.System.Windows.Forms.Label
    Friend WithEvents Label19 As Global.System.Windows.Forms.Label
    Friend WithEvents Label18 As Global.System.Windows.Forms.Label
    Friend WithEvents Label17 As Global.System.Windows.Forms.Label
    Friend WithEvents TabArticulo As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label103 As Global.System.Windows.Forms.Label
    Friend WithEvents Label102 As Global.System.Windows.Forms.Label
    Friend WithEvents Label97 As Global.System.Windows.Forms.Label
    Friend WithEvents Label98 As Global.System.Windows.Forms.Label
    Friend WithEvents Label96 As Global.System.Windows.Forms.Label
    Friend WithEvents Label95 As Global.System.Windows.Forms.Label
    Friend WithEvents Label11 As Global.System.Windows.Forms.Label
    Friend WithEvents Label12 As Global.System.Windows.Forms.Label
    Friend WithEvents Label10 As Global.System.Windows.Forms.Label
    Friend WithEvents Label9 As Global.System.Windows.Forms.Label
    Friend WithEvents Label8 As Global.System.Windows.Forms.Label
    Friend WithEvents Label7 As Global.System.Windows.Forms.Label
    Friend WithEvents Label6 As Global.System.Windows.Forms.Label
    Friend WithEvents Label5 As Global.System.Windows.Forms.Label
    Friend WithEvents Label15 As Global.System.Windows.Forms.Label
    Friend WithEvents Label16 As Global.System.Windows.Forms.Label
    Friend WithEvents Label26 As Global.System.Windows.Forms.Label
    Friend WithEvents Label27 As Global.System.Windows.Forms.Label
    Friend WithEvents TabEan As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label87 As Global.System.Windows.Forms.Label
    Friend WithEvents Label58 As Global.System.Windows.Forms.Label
    Friend WithEvents Label57 As Global.System.Windows.Forms.Label
    Friend WithEvents Label56 As Global.System.Windows.Forms.Label
    Friend WithEvents TabPesos As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label44 As Global.System.Windows.Forms.Label
    Friend WithEvents Label45 As Global.System.Windows.Forms.Label
    Friend WithEvents Label42 As Global.System.Windows.Forms.Label
    Friend WithEvents Label43 As Global.System.Windows.Forms.Label
    Friend WithEvents Label41 As Global.System.Windows.Forms.Label
    Friend WithEvents Label40 As Global.System.Windows.Forms.Label
    Friend WithEvents Label39 As Global.System.Windows.Forms.Label
    Friend WithEvents Label38 As Global.System.Windows.Forms.Label
    Friend WithEvents Label37 As Global.System.Windows.Forms.Label
    Friend WithEvents Label36 As Global.System.Windows.Forms.Label
    Friend WithEvents Label35 As Global.System.Windows.Forms.Label
    Friend WithEvents TabCompras As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label33 As Global.System.Windows.Forms.Label
    Friend WithEvents Label30 As Global.System.Windows.Forms.Label
    Friend WithEvents Label29 As Global.System.Windows.Forms.Label
    Friend WithEvents Label28 As Global.System.Windows.Forms.Label
    Friend WithEvents Label46 As Global.System.Windows.Forms.Label
    Friend WithEvents Label47 As Global.System.Windows.Forms.Label
    Friend WithEvents TabTrazabilidad As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label67 As Global.System.Windows.Forms.Label
    Friend WithEvents Label66 As Global.System.Windows.Forms.Label
    Friend WithEvents Label63 As Global.System.Windows.Forms.Label
    Friend WithEvents Label62 As Global.System.Windows.Forms.Label
    Friend WithEvents Label61 As Global.System.Windows.Forms.Label
    Friend WithEvents Label60 As Global.System.Windows.Forms.Label
    Friend WithEvents Label59 As Global.System.Windows.Forms.Label
    Friend WithEvents TabVentas As Global.System.Windows.Forms.TabPage
    Friend WithEvents Label77 As Global.System.Windows.Forms.Label
    Friend WithEvents Label75 As Global.System.Windows.Forms.Label
    Friend WithEvents Label76 As Global.System.Windows.Forms.Label
    Friend WithEvents Label74 As Global.System.Windows.Forms.Label
    Friend WithEvents Label73 As Global.System.Windows.Forms.Label
    Friend WithEvents Label72 As Global.System.Windows.Forms.Label
    Friend WithEvents Label71 As Global.System.Windows.Forms.Label
    Friend WithEvents Label70 As Global.System.Windows.Forms.Label
    Friend WithEvents Label69 As Global.System.Windows.Forms.Label
    Friend WithEvents Label48 As Global.System.Windows.Forms.Label
    Friend WithEvents Label50 As Global.System.Windows.Forms.Label
    Friend WithEvents BBI_ListaEtiquetas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Label2 As Global.System.Windows.Forms.Label
    Friend WithEvents Label1 As Global.System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label107 As Global.System.Windows.Forms.Label
    Friend WithEvents Label106 As Global.System.Windows.Forms.Label
    Friend WithEvents Label105 As Global.System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label94 As Global.System.Windows.Forms.Label
    Friend WithEvents Label104 As Global.System.Windows.Forms.Label
    Friend WithEvents Label4 As Global.System.Windows.Forms.Label
    Friend WithEvents Label3 As Global.System.Windows.Forms.Label
    Friend WithEvents GrId As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChCajaE2 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' The printer type selector is written with the full DorraLor name even though DorraLor is imported.
    ''' Both forms name the same type.
    ''' </summary>
    Friend WithEvents SL_TipoEtiquetadora As DorraLor.StrSearchLookupEdit
    ''' <summary>
    ''' Shared access point used for the database (dbE), the label table (Empresa.Etiquetas) and the
    ''' report selector (Utilidades.Informes).
    ''' </summary>
    Private _core As __Core
    ''' <summary>
    ''' Code of the label being edited; empty while the label is new. Grabar sets it after an
    ''' insert, so a later save on the same form updates that row instead of inserting it again.
    ''' </summary>
    Private _etiqueta As String

    ''' <summary>
    ''' Set only by the constructor; it disables the save button and also stops the save handler,
    ''' which the F3 key reaches directly.
    ''' </summary>
    Private _soloLectura As Boolean

    ''' <summary>
    ''' The columns of TB_ETIQUETAS that hold each label type, in the order of the check boxes.
    ''' </summary>
    Private Function ChecksTipo() As KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)()
        ' A new array is built on every call, so adding a label type needs only one pair here and
        ' loading, saving and both bulk buttons pick it up. Column names do not always follow the
        ' control names, for example ChAgrupCajas maps to CH_AGRUP_CAJA and ChTicket to
        ' CH_TICKETS.
        Return {New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChPrincipal, "CH_PRINCIPAL"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChMatanza, "CH_MATANZA"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChPiezas, "CH_PIEZAS"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChPicking, "CH_PICKING"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChTerceros, "CH_TERCEROS"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChRecepcion, "CH_RECEPCION"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChProdTerminado, "CH_PROD_TERMINADO"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChDireccion, "CH_DIRECCION"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChArticulos, "CH_ARTICULOS"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChDeposito, "CH_DEPOSITO"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChAgrupCajas, "CH_AGRUP_CAJA"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChTicket, "CH_TICKETS"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChDespiece, "CH_DESPIECE"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChPalet, "CH_PALETS"),
                New KeyValuePair(Of DevExpress.XtraEditors.CheckEdit, String)(ChCajaE2, "CH_CAJAE2")}
    End Function

    ''' <summary>
    ''' An empty code opens a new label.
    ''' </summary>
    Public Sub New(core_ As __Core, codigo_ As String, soloLectura_ As Boolean)
        InitializeComponent()
        ' Only stored here; nothing is read until Load, after InitializeComponent has created the
        ' controls.
        _core = core_
        _etiqueta = codigo_
        _soloLectura = soloLectura_
    End Sub

    Private Sub frmEtiqueta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The selector is filled before any stored value is assigned, so the EditValue set
            ' from the row below has rows to match.
            SL_TipoEtiquetadora.CargarFuncionesSeleccion("", "Codigo", "Descripcion", _core.dbE, "SELECT Codigo,Descripcion FROM TB_ETIQ_TIPOS", "", False, "##MantenerValor##", -1, True)
            BBI_GrabarCerrar.Enabled = Not _soloLectura
            ' For a new label the code box is made editable and the remaining controls are left as
            ' the designer created them.
            If _etiqueta = "" Then
                TCodigo.Properties.ReadOnly = False
                Me.Text = "Nueva etiqueta"
                Exit Sub
            End If
            Dim dr As DataRow = _core.Empresa.Etiquetas.DataRow(_etiqueta)
            ' The form stays open with empty fields while _etiqueta still holds the missing code,
            ' so saving then goes to Actualizar with that code rather than to an insert.
            If dr Is Nothing Then
                MsgBox("Etiqueta no encontrada: " & _etiqueta)
                Exit Sub
            End If
            ' An existing code is shown but locked, because Grabar updates by _etiqueta and
            ' ignores any edit to this box.
            TCodigo.Text = _etiqueta
            TCodigo.Properties.ReadOnly = True
            TNombre.Text = dr("DESCRIPCION").ToString
            TArchivo.Text = dr("ARCHIVO").ToString
            TContenido.Text = dr("CONTENIDO").ToString
            TObservaciones.Text = dr("Observacion").ToString
            TUltimoUso.Text = dr("UltimoUso").ToString
            TFechaAnulacion.Text = dr("FechaAnulacion").ToString
            SL_TipoEtiquetadora.EditValue = dr("TipoEtiquetadora").ToString
            For Each ch In ChecksTipo()
                ' Any nonzero stored value checks the box: 1 or 2 gives checked, 0 gives
                ' unchecked.
                ch.Key.Checked = _core.dbE.A_Integer(dr(ch.Value)) <> 0
            Next
            Me.Text = "Etiqueta " & _etiqueta
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the insert or update reports success. Validation failures show a
    ''' message and return False, and so does an exception after it is passed to
    ''' SW.Util.MostrarError. In every case the form stays open for correction.
    ''' </summary>
    Private Function Grabar() As Boolean
        Try
            ' The code is trimmed and apostrophes are removed, so " A'12 " becomes "A12". A code
            ' that is empty after this is rejected.
            Dim codigo As String = TCodigo.Text.Trim.Replace("'", "")
            If codigo = "" Then
                MsgBox("Indique el código de la etiqueta")
                Return False
            End If
            Dim tipoEtiquetadora As String = SL_TipoEtiquetadora.ValorCodigo
            Dim campos() As String = {"DESCRIPCION", "ARCHIVO", "CONTENIDO", "Observacion", "TipoEtiquetadora"}
            ' Empty content and an empty printer type are stored as DBNull. Empty description,
            ' file and remarks are stored as empty text.
            Dim valores() As Object = {TNombre.Text, TArchivo.Text, If(TContenido.Text = "", CObj(DBNull.Value), TContenido.Text), TObservaciones.Text,
                                       If(tipoEtiquetadora = "", CObj(DBNull.Value), tipoEtiquetadora)}
            For Each ch In ChecksTipo()
                ' Each check box's column goes to CV_Incrementar with the field and value arrays,
                ' with 1 when checked and 0 otherwise, so every type column is written on both
                ' insert and update.
                _core.dbE.CV_Incrementar(campos, valores, ch.Value, If(ch.Key.Checked, 1, 0), -1, Nothing, False)
            Next
            If _etiqueta = "" Then
                ' Duplicates are checked only for new labels, and against the cleaned code, so
                ' "A'12" clashes with an existing "A12".
                If _core.Empresa.Etiquetas.Existe(codigo) Then
                    MsgBox("Ya existe la etiqueta " & codigo)
                    Return False
                End If
                ' The key column is added only on insert, after the type columns, so an update
                ' never rewrites the code.
                _core.dbE.CV_Incrementar(campos, valores, "COD_ETIQUETA", codigo, -1, Nothing, False)
                ' A Nothing result from Nuevo counts as failure and leaves _etiqueta empty, so the
                ' next attempt inserts again.
                If _core.Empresa.Etiquetas.Nuevo(campos, valores, Nothing) Is Nothing Then Return False
                _etiqueta = codigo
                Return True
            End If
            Return _core.Empresa.Etiquetas.Actualizar(_etiqueta, campos, valores, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BBI_GrabarCerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_GrabarCerrar.ItemClick
        ' This check repeats the disabled button because the F3 handler calls this method
        ' directly, and a call made that way is not blocked by Enabled.
        If _soloLectura Then Exit Sub
        ' The dialog closes with OK only after a successful save. On failure the user's edits
        ' remain on screen.
        If Grabar() Then
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' F3 works as a shortcut for save and close. It passes Nothing for both arguments, which the
    ''' save handler does not use.
    ''' </summary>
    Private Sub frmEtiqueta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            e.Handled = True
            BBI_GrabarCerrar_ItemClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Writes into the content a label printed through StrInformes: the report chosen, its
    ''' condition and copies, in the lines the label printer reads.
    ''' </summary>
    Private Sub BBI_StrInformes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_StrInformes.ItemClick
        Try
            Dim conf As DrameZa.ControlImpresion.ConfiguracionImpresion = _core.Utilidades.Informes.SeleccionaInformeDX()
            ' An empty Formato is treated as no report chosen and leaves the content as it was.
            If conf.Formato = "" Then Exit Sub
            ' The whole content is replaced. Choosing report X gives four lines: StrInformes,
            ' INFORME=X, an empty CONDICION= and COPIAS=1. Because the content is then no longer
            ' empty, the file caption is disabled.
            TContenido.Text = "StrInformes" & vbCrLf & "INFORME=" & conf.Formato & vbCrLf & "CONDICION=" & vbCrLf & "COPIAS=1"
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TArchivo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TArchivo.ButtonClick
        Try
            Using dlg As New OpenFileDialog
                dlg.Title = "Archivo de contenido"
                ' The dialog starts from the current path when there is one. Cancelling leaves the
                ' path unchanged.
                If TArchivo.Text <> "" Then dlg.FileName = TArchivo.Text
                If dlg.ShowDialog(Me) = DialogResult.OK Then TArchivo.Text = dlg.FileName
            End Using
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Imports the content of the file into the content cell.
    ''' </summary>
    Private Sub BCopiarArchivo_Click(sender As Object, e As EventArgs) Handles BCopiarArchivo.Click
        Try
            ' An empty or mistyped path fails this check and shows the message instead of raising
            ' an error.
            If Not IO.File.Exists(TArchivo.Text) Then
                MsgBox("Archivo no encontrado: " & TArchivo.Text)
                Exit Sub
            End If
            ' The file is read whole with the system's default code page and overwrites any
            ' content already typed. A file that exists but cannot be read falls to the catch.
            TContenido.Text = IO.File.ReadAllText(TArchivo.Text, System.Text.Encoding.Default)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAbrirArchivo_Click(sender As Object, e As EventArgs) Handles BAbrirArchivo.Click
        Try
            If Not IO.File.Exists(TArchivo.Text) Then
                MsgBox("Archivo no encontrado: " & TArchivo.Text)
                Exit Sub
            End If
            ' Passing the file path hands it to the shell, which opens it with the program
            ' associated with its extension.
            Process.Start(TArchivo.Text)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BMarcarTodas_Click(sender As Object, e As EventArgs) Handles BMarcarTodas.Click
        For Each ch In ChecksTipo()
            ' It walks the same list as loading and saving, so it covers all fifteen type boxes.
            ch.Key.Checked = True
        Next
    End Sub

    Private Sub BDesmarcarTodas_Click(sender As Object, e As EventArgs) Handles BDesmarcarTodas.Click
        For Each ch In ChecksTipo()
            ch.Key.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' A label with content is printed from it and its file is not read, so the file caption is
    ''' only active while the content is empty.
    ''' </summary>
    Private Sub TContenido_EditValueChanged(sender As Object, e As EventArgs) Handles TContenido.EditValueChanged
        ' Load, the file import and the report button all set the content, so the caption also
        ' follows changes that are not typed by the user.
        LArchivo.Enabled = TContenido.Text = ""
    End Sub
End Class
