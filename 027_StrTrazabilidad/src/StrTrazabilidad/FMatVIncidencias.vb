' Edits one row of MV_Incidencias for the animal given by z_Id and z_Linea. The caller sets the
' public fields before showing the dialog. Load checks them and, when z_Incidencia is set, fills
' the boxes from the stored row. Grabar validates the entered values, builds an INSERT or an
' UPDATE, and on success closes with OK after copying the saved code back into z_Incidencia. The
' incidence picker is scoped by the process passed to the constructor.
Imports SL
Imports SW
Imports StrExtensiones
Imports StrTrazabilidad.StrT.Doc.MatV

Namespace StrTrazabilidad
Class FMatVIncidencias
    ''' <summary>
    ''' z_Id and z_Linea must both be positive, or the dialog closes on load. An empty z_Incidencia
    ''' means a new row. After a successful save it holds the code just written.
    ''' </summary>
    Public z_Id As Integer
    Public z_Linea As Integer
    Public z_Incidencia As String
    ''' <summary>
    ''' Passed to Incidencias.Seleccionar so the picker offers the incidences of this process.
    ''' </summary>
    Private _Proceso As StrTrazabilidad.StrT.Doc.MatV.Procesos

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FMatVIncidencias_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F3 saves like the toolbar button, and Escape cancels. Any exception here is
            ' swallowed silently.
            Select Case e.KeyCode
                Case Keys.F3
                    Grabar()

                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FMatVIncidencias_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Or evaluates both sides, so an Id of 5 with a Linea of 0 still closes the dialog.
            If z_Id <= 0 Or z_Linea <= 0 Then
                MsgBox("No se ha indicado el animal")
                Me.Close()
            Else
                LId.Text = z_Id.ToString
                LLinea.Text = z_Linea.ToString

                RellenaIncidencia()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a row matching the Id, Linea and code is found. A blank code or a
    ''' missing row leaves the boxes empty, and VB's default False is returned.
    ''' </summary>
    Private Function RellenaIncidencia() As Boolean
        Try
            If z_Incidencia = "" Then
                Exit Try
            End If
            Dim Sql As String

            Sql = "SELECT Descripcion,NetoDecomisado,Observacion"
            Sql = Sql & " FROM MV_Incidencias"
            Sql = Sql & " WHERE " & StrTrazabilidad.StrT.Doc.MatV.Incidencias.DimeCondicion(z_Id, z_Linea, z_Incidencia)

            ' The three values come back in the SELECT order: description, net kilos, observation.
            Dim Cajas As Object() = _Sesion.Db.DimeValorCampos(Sql)
            If Cajas IsNot Nothing Then
                Me.TIncidencia.Text = z_Incidencia
                Me.TDescripcion.Text = Cajas(0).ToString
                Me.TNetoDecomisado.Text = Cajas(1).ToString
                Me.TObservacion.Text = Cajas(2).ToString
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
        Grabar()
    End Sub

    Private Function Grabar() As Boolean
        Try
            Dim Sql As String
            Dim Incidencia = TIncidencia.Text
            ' A code counts as valid only if DimeDescripcion finds a non-empty description for it.
            If StrTrazabilidad.StrT.Doc.MatV.Incidencias.DimeDescripcion(Incidencia, "") = "" Then
                MsgBox("La incidencia no es correcta")
                Exit Try
            End If
            If Me.TDescripcion.Text = "" Then
                MsgBox("Falta descripción")
                Exit Try
            End If

            ' An empty z_Incidencia means insert. Otherwise the row is found by the code the
            ' dialog was opened with, and the code, description, kilos and notes are rewritten.
            If Me.z_Incidencia = "" Then
                ' Insert
                Sql = "INSERT INTO MV_Incidencias () VALUES ()"

                ' The last argument tells ColocarCampoINSERT whether to quote the value. Id, Linea
                ' and the kilos are written unquoted, and the text fields are quoted.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Id", Me.z_Id.ToString, False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Linea", Me.z_Linea.ToString, False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Incidencia", Me.TIncidencia.Text, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Descripcion", Me.TDescripcion.Text, True)
                ' The kilos text goes through A_Double and then A_Numero, so the statement gets a
                ' numeric literal instead of the raw box text.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NetoDecomisado", _Sesion.Db.SQL.A_Numero(Me.TNetoDecomisado.Text.A_Double), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Observacion", Me.TObservacion.Text, True)
            Else
                ' Update
                Sql = "UPDATE MV_Incidencias SET"
                Sql = Sql & " Incidencia=" & _Sesion.Db.SQL.PonComillas(Me.TIncidencia.Text)
                Sql = Sql & ",Descripcion=" & _Sesion.Db.SQL.PonComillas(Me.TDescripcion.Text)
                Sql = Sql & ",NetoDecomisado=" & _Sesion.Db.SQL.A_Numero(Me.TNetoDecomisado.Text.A_Double)
                Sql = Sql & ",Observacion=" & _Sesion.Db.SQL.PonComillas(Me.TObservacion.Text)
                ' The WHERE clause uses the original z_Incidencia, not the edited code, so
                ' changing the code renames the existing row.
                Sql = Sql & " WHERE " & StrTrazabilidad.StrT.Doc.MatV.Incidencias.DimeCondicion(Me.z_Id, Me.z_Linea, Me.z_Incidencia)

            End If


            ' Any nonzero result from EjecutarSql counts as success. Only then is the dialog
            ' closed with OK.
            If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then
                Me.z_Incidencia = Me.TIncidencia.Text
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            End If
            MsgBox("Error grabando")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BIncidencia_Click(sender As Object, e As EventArgs) Handles BIncidencia.Click
        Try
            ' An empty return means the picker was dismissed, and the boxes are left unchanged.
            Dim i = StrTrazabilidad.StrT.Doc.MatV.Incidencias.Seleccionar(Me.TIncidencia, Me._Proceso, False, "")
            If i = "" Then
                Exit Sub
            End If
            Me.TIncidencia.Text = i
            ' Choosing from the picker always replaces the description.
            Me.TDescripcion.Text = StrTrazabilidad.StrT.Doc.MatV.Incidencias.DimeDescripcion(i, "")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TIncidencia_Leave(sender As Object, e As EventArgs) Handles TIncidencia.Leave
        Try
            ' Leaving the code box fills the description only when it is empty, so text the user
            ' typed is kept.
            If Me.TDescripcion.Text = "" Then
                Me.TDescripcion.Text = StrTrazabilidad.StrT.Doc.MatV.Incidencias.DimeDescripcion(Me.TIncidencia.Text, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BNeto_Click(sender As Object, e As EventArgs) Handles BNeto.Click
        Try
            Dim kilos = Me.TNetoDecomisado.Text
            ' The box is updated only when StrInputBox returns True.
            If SW.Util.StrInputBox("NETO DECOMISADO:", kilos, True, False, "", False, False, True, False) Then
                Me.TNetoDecomisado.Text = kilos
            End If

        Catch ex As Exception
        End Try
    End Sub


    Public Sub New(Proceso As StrTrazabilidad.StrT.Doc.MatV.Procesos)

        ' This call is required by the designer.
        InitializeComponent()

        ' The process is stored after InitializeComponent and is read later by BIncidencia_Click.
        Me._Proceso = Proceso

        ' Add any initialization after the InitializeComponent() call.
    End Sub

End Class
End Namespace
