''' <summary>
''' Properties of one object (ZE_EXPORT_OBJ row) of a template section, edited in a property grid
''' and written back with Aceptar. Opened by ClGeneradorArchivos.ObjetoNuevo for the object just
''' created and by FMain for the object selected.
''' </summary>
Public Class FObjeto

    Private ReadOnly _db As SW.__DB
    Private ReadOnly _plantilla As String
    Private ReadOnly _seccion As Integer
    Private _ds As DataSet
    Private _adaptador As IDbDataAdapter

    Public Sub New(db As SW.__DB, plantilla As String, seccion As Integer)
        InitializeComponent()
        _db = db
        _plantilla = plantilla
        _seccion = seccion
    End Sub

    ''' <summary>Shows the object's row as a dialog; True when the changes were written.</summary>
    Public Function MostrarPropiedades(objeto As Integer) As Boolean
        _ds = _db.DataSet("SELECT * FROM ZE_EXPORT_OBJ WHERE CODIGO=" & _db.SQL.PonComillas(_plantilla) & " AND SECCION=" & _seccion & " AND OBJETO=" & objeto, _adaptador)
        If _ds Is Nothing OrElse _ds.Tables(0).Rows.Count = 0 Then Return False
        Text = "Objeto " & objeto & " - Sección " & _seccion & " - " & _plantilla
        PGObjeto.SelectedObject = _ds.Tables(0).DefaultView(0)
        Return ShowDialog() = DialogResult.OK
    End Function

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        _ds.Tables(0).DefaultView(0).EndEdit()
        If _db.DataSetAplicarCambios(_ds, _adaptador) Then DialogResult = DialogResult.OK
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        DialogResult = DialogResult.Cancel
    End Sub

End Class
