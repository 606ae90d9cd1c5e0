' A dialog that records one incident line against an ID. The caller sets the public z_ fields
' before the form loads. On load, the form checks the ID, then either fills in the given incident
' code or opens the selection screen. Accepting with F3 or the button checks the inputs, works out
' a line number if needed, inserts one TB_INCIDEN row and closes with OK. Escape or the cancel
' button closes with Cancel.
Imports DevExpress.XtraEditors

Public Class FrmIncidencia

    Private _core As __Core

    ''' <summary>
    ''' Must not be empty: the load handler closes the form with Cancel when it is.
    ''' </summary>
    Public z_Id As String
    ''' <summary>
    ''' Zero means the next free line number for z_Id is worked out on accept.
    ''' </summary>
    Public z_Linea As Integer
    Public z_Tipo As String
    ''' <summary>
    ''' When set, the code is filled in and focus moves to the value; when empty, the selection
    ''' screen opens instead.
    ''' </summary>
    Public z_Incidencia As String


    Public Sub New(core_ As __Core)
        'Llamada necesaria para el diseñador.
        InitializeComponent()

        _core = core_

    End Sub


    ''' <summary>
    ''' F3 accepts and Escape cancels; any exception here is swallowed.
    ''' </summary>
    Private Sub FIncidencia_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case (e.KeyCode)
                Case Keys.F3
                    PulsarAceptar()
                Case Keys.Escape
                    PulsarCancelar()

            End Select

        Catch ex As Exception
        End Try

    End Sub

    Private Function PulsarAceptar() As Boolean
        Try
            'RECOGEMOS LOS DATOS DE LA PANTALLA

            Dim codigo = TIncidencia.Text
            ' The label is filled by the code box's change handler, so it is empty while the typed
            ' code does not resolve to a name.
            Dim nombre = LIncidencia.Text

            If nombre = "" Then
                SW.Util.DarMensaje("Incidencia incorrecta")
                Return False
            End If

            Dim valor = TValor.Text


            ' The number is worked out before the other checks, so if accept fails later it stays
            ' set and is reused on the next try.
            If Me.z_Linea = 0 Then
                ' Sorting descending puts the highest line first: if it is 3, the new line is 4;
                ' if no rows exist, the new line is 1.
                Dim SQL As String = "SELECT LINEA FROM TB_INCIDEN WHERE ID=" + z_Id.SQL_EntreComillas("'") + " ORDER BY LINEA DESC"
                Dim drw As DataRow = _core.dbE.DimeDataRow(SQL)
                If drw Is Nothing Then
                    Me.z_Linea = 1
                Else
                    Me.z_Linea = _core.dbE.A_Integer(drw(0)) + 1
                End If
            End If

            If codigo = "" Or nombre = "" Then
                SW.Util.DarMensaje("INDIQUE INCIDENCIA")
                TIncidencia.Focus()
                TIncidencia.SelectAll()
                Return False
            End If


            If valor = "" Then
                SW.Util.DarMensaje("INDIQUE VALOR")
                TValor.Focus()
                Return False
            End If


            ' Each ColocarCampoINSERT call adds one column and value to this template. True is
            ' passed for the text columns, False for the line number and the date.
            Dim sql2 = "INSERT INTO TB_INCIDEN () VALUES ()"

            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "ID", Me.z_Id, True)
            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "LINEA", Format(Me.z_Linea, ""), False)
            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "TIPO", Me.z_Tipo, True)
            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "CODIGO", codigo, True)
            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "INCIDENCIA", nombre, True)
            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "VALOR", valor, True)
            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "FECHA", _core.dbE.SQL.A_Fecha(Now, True), False)
            sql2 = _core.dbE.SQL.ColocarCampoINSERT(sql2, "OBSERVACION", TObservacion.Text, True)

            ' On failure the dialog stays open so the user can correct the input and try again.
            If _core.dbE.EjecutarSql(sql2, False) Then
                SW.Util.DarMensaje("INCIDENCIA GRABADA")
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            Else
                MsgBox("NO SE HA GRABADO LA INCIDENCIA. COMPRUEBE QUE NO ESTÉ REPETIDA.")
                Return False
            End If


        Catch ex As Exception
            ' Returns False so the form stays open after an unexpected error.
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function 'PULSAR ACEPTAR

    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function 'PULSAR CANCELAR


    Private Sub FIncidencia_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            DorraLor.ClXtraEditors.ButtonEdit.CargarFuncionesMostrarF12(TIncidencia)

            ' Cleared so that accept is refused until a code resolves to a name.
            LIncidencia.Text = ""

            If Me.z_Id = "" Then
                MsgBox("ID INCORRECTO")
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Return
            End If

            If Me.z_Incidencia = "" Then
                ' The code box, the name label and z_Tipo are passed to the selection screen.
                _core.Empresa.Produccion.Incidencias.WinPantallaSeleccionarIncidencia(TIncidencia, z_Tipo, False, LIncidencia, "")
            Else
                TIncidencia.Text = Me.z_Incidencia
                Me.TValor.Focus()
                Me.TValor.SelectAll()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub 'LOAD


    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub 'BCANCELAR

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub 'BACEPTAR


    Private Sub TIncidencia_EditValueChanged(sender As Object, e As EventArgs) Handles TIncidencia.EditValueChanged
        Try
            ' If the lookup throws, the label keeps its previous text.
            LIncidencia.Text = _core.Empresa.Produccion.Incidencias.DimeNombre(TIncidencia.Text)
        Catch
        End Try
    End Sub 'TINCIDENCIA EDIT VALUE CHANGED

End Class 'CLASS
