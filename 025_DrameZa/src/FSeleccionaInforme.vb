''' <summary>
''' Chooses one report (or several, with multiSeleccion) of ZI_INFORMES. The filter matches code,
''' name or chapter; to print, the options come too. Configuracion.Formato holds the chosen codes
''' separated by ";", and is empty when the dialog is cancelled.
''' </summary>
Public Class FSeleccionaInforme
    ''' <summary>
    ''' Imprimir shows the options button and the preview check; Abrir hides them.
    ''' </summary>
    Public Enum Acciones
        Abrir
        Imprimir
    End Enum

    Public Configuracion As ControlImpresion.ConfiguracionImpresion
    Private ReadOnly _db As SW.__DB
    Private ReadOnly _Capitulo As String
    Private _Vista As DataView

    ''' <summary>
    ''' MultiSeleccion only sets Grid.MultiSelect; Capitulo, when not empty, fixes the chapter for
    ''' every filter.
    ''' </summary>
    Public Sub New(ByVal db As SW.__DB, ByVal Accion As Acciones, ByVal Filtro As String, Optional ByVal MultiSeleccion As Boolean = False, Optional ByVal Capitulo As String = "")
        InitializeComponent()
        _db = db
        _Capitulo = Capitulo
        Grid.MultiSelect = MultiSeleccion
        TFiltro.Text = Filtro
        BOpciones.Visible = Accion = Acciones.Imprimir
        ChVistaPrevia.Visible = Accion = Acciones.Imprimir
        ' The status display starts on, unless the options dialog changes it.
        Configuracion.MostrarEstado = True
    End Sub

    Private Sub FSeleccionaInforme_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Dt As DataTable = _db.DataTable("SELECT INFORME,NOMBRE,CAPITULO FROM ZI_INFORMES ORDER BY INFORME", Nothing, "Table", False)
            ' A query that returns nothing still binds an empty table, so the grid and _Vista
            ' exist.
            If Dt Is Nothing Then Dt = New DataTable
            _Vista = New DataView(Dt)
            Grid.DataSource = _Vista
            Filtrar()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Text inside a DataView LIKE pattern, its wildcards and quotes escaped.</summary>
    Private Shared Function Literal(ByVal Texto As String) As String
        Dim S As New Text.StringBuilder
        For Each C As Char In Texto
            ' Wildcards are wrapped in brackets and quotes are doubled, e.g. "50%" becomes "50[%]"
            ' and "O'x" becomes "O''x".
            If "[]*%".IndexOf(C) >= 0 Then S.Append("[" & C & "]") Else If C = "'"c Then S.Append("''") Else S.Append(C)
        Next
        Return S.ToString
    End Function

    Private Sub Filtrar()
        ' TextChanged can fire before Load has built the view.
        If _Vista Is Nothing Then Return
        Dim Partes As New List(Of String)
        ' The chapter must match exactly; only its quotes are escaped, because it is not a LIKE
        ' pattern.
        If _Capitulo <> "" Then Partes.Add("CAPITULO = '" & _Capitulo.Replace("'", "''") & "'")
        Dim T As String = Literal(TFiltro.Text.Trim)
        If T <> "" Then Partes.Add("(INFORME LIKE '%" & T & "%' OR NOMBRE LIKE '%" & T & "%' OR CAPITULO LIKE '%" & T & "%')")
        ' With no parts the filter becomes "" and every row shows.
        _Vista.RowFilter = String.Join(" AND ", Partes)
    End Sub

    Private Sub TFiltro_TextChanged(sender As Object, e As EventArgs) Handles TFiltro.TextChanged
        Filtrar()
    End Sub

    Private Sub BOpciones_Click(sender As Object, e As EventArgs) Handles BOpciones.Click
        ControlImpresion.FijarOpcionesImpresion(Configuracion)
        ChVistaPrevia.Checked = Configuracion.VistaPrevia
    End Sub

    ''' <summary>
    ''' A double-click on a cell accepts in the same way as the button.
    ''' </summary>
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click, Grid.CellDoubleClick
        Dim Codigos As New List(Of String)
        For Each R As DataGridViewRow In Grid.SelectedRows
            ' Each code is inserted at the front, so the list ends up in the reverse of the order
            ' SelectedRows yields.
            Codigos.Insert(0, R.Cells("INFORME").Value.ToString)
        Next
        ' When no whole row is selected, the current row's code is used.
        If Codigos.Count = 0 AndAlso Grid.CurrentRow IsNot Nothing Then Codigos.Add(Grid.CurrentRow.Cells("INFORME").Value.ToString)
        If Codigos.Count = 0 Then Return
        Configuracion.Formato = String.Join(";", Codigos)
        ' The preview choice is applied only when printing, because its check is visible only
        ' then.
        If ChVistaPrevia.Visible Then Configuracion.VistaPrevia = ChVistaPrevia.Checked
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        ' Cancelling leaves Formato empty, which the caller reads as no selection.
        Configuracion.Formato = ""
    End Sub
End Class
