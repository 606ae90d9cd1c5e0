' Reprints piece labels for one element, identified by the ID typed or scanned into Tid. On load,
' the label count combo is filled with 1 to 100, and the label selector StrEtiquetado1 is
' initialised for the piece type. Pressing Enter in Tid drives the whole flow: it loads the
' element, and if the date box holds a valid date it first rewrites the reception date and reloads
' the element. It then asks the element to produce the chosen number of labels using the selected
' label code. The other handlers only move focus between the count, date and ID fields, or select
' their text.
Imports CalriRia
Imports StrExtensiones
Imports SW

Namespace StrTrazabilidad
Public Class FOpDuplicarEtiquetas

#Region "Carga del formulario."

    ' #######################################################################################
    '
    '   FUNCION : FOpDuplicarEtiquetas_Load.
    '   DESCRIPCION : Carga inicial de la ventana.
    '
    ' #######################################################################################
    Private Sub FOpDuplicarEtiquetas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Format(i, "") yields plain digits, so the items are "1" to "100", and Tid_KeyDown
            ' later turns the chosen text back into a number.
            For i As Integer = 1 To 100
                CoNumeroEtiquetas.Items.Add(Format(i, ""))
            Next i

            ' Index 0 is "1", so a single copy is printed unless the user picks more.
            CoNumeroEtiquetas.SelectedIndex = 0

            ' Must run before any Enter in Tid, because Tid_KeyDown reads
            ' StrEtiquetado1.CodigoEtiqueta as the label code to print.
            StrEtiquetado1.Iniciar(_ST.Core, CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Pieza, "", 0)

        Catch excepcion As Exception
            Util.MostrarError(excepcion, "")
        End Try

    End Sub

#End Region

    Private Sub BCerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub FOpDuplicarEtiquetas_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F2, F3 and F4 jump to the ID, count and date fields, F10 opens the label selector
            ' panel, and F11 closes the form; other keys are ignored.
            Select Case e.KeyCode
                Case = Keys.F2
                    Tid.Focus()
                    Exit Sub
                Case = Keys.F3
                    CoNumeroEtiquetas.Focus()
                    Exit Sub
                Case = Keys.F4
                    TFecha.Focus()
                    Exit Sub
                Case = Keys.F10
                    StrEtiquetado1.MostrarPanel()
                    Exit Sub
                Case = Keys.F11
                    Me.Close()
                    Exit Sub
            End Select

        Catch excepcion As Exception

        End Try
    End Sub

    Private Sub Tid_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tid.TextChanged

    End Sub

    Private Sub BFecha_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFecha.Click
        Dim sHora As String = ""
        Try

            Util.MostrarCalendario(TFecha, sHora)
            ' After picking a date, focus returns to the ID field so the next scan can follow at
            ' once.
            Tid.Focus()

        Catch excepcion As Exception

        End Try
    End Sub

    Private Sub CoNumeroEtiquetas_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CoNumeroEtiquetas.SelectedIndexChanged

    End Sub

    Private Sub CoNumeroEtiquetas_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CoNumeroEtiquetas.KeyDown
        Try
            ' Enter chains the count and date fields into the ID field, which is where printing is
            ' triggered.
            If e.KeyCode = Keys.Enter Then
                Tid.Focus()
            End If
            Exit Sub
        Catch excepcion As Exception

        End Try
    End Sub

    Private Sub TFecha_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TFecha.TextChanged

    End Sub

    Private Sub TFecha_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TFecha.Enter
        Try
            ' Selecting all the text lets new typing replace the old date instead of appending to
            ' it.
            TFecha.SelectAll()

        Catch excepcion As Exception

        End Try
    End Sub

    Private Sub TFecha_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TFecha.Click
        Try
            TFecha.SelectAll()

        Catch excepcion As Exception

        End Try
    End Sub

    Private Sub TFecha_KeyDown(sender As Object, e As KeyEventArgs) Handles TFecha.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Tid.Focus()
            End If
            Exit Sub

        Catch excepcion As Exception

        End Try
    End Sub

    Private Sub Tid_Enter(sender As Object, e As EventArgs) Handles Tid.Enter
        Try
            ' Clears the result message of the previous scan when the user returns to the ID
            ' field.
            LInfo.Text = ""
            Tid.SelectAll()

        Catch excepcion As Exception

        End Try

    End Sub

    Private Sub Tid_Click(sender As Object, e As EventArgs) Handles Tid.Click
        Try
            Tid.SelectAll()

        Catch excepcion As Exception

        End Try
    End Sub

    Private Sub Tid_KeyDown(sender As Object, e As KeyEventArgs) Handles Tid.KeyDown
        Dim ilEtiquetado As Integer
        Dim slCodigoEtiqueta As String
        Dim objElemento As Elemento

        Dim dlFecha As Date

        Try
            If e.KeyCode = Keys.Enter Then
                If Tid.Text <> "" Then

                    objElemento = New Elemento
                    If objElemento.CargarDatos(Tid.Text, "") Then
                        ' The date is optional; only text that parses as a date overwrites the
                        ' element's reception date, and the reload makes the labels use the new
                        ' value.
                        If IsDate(TFecha.Text) Then
                            dlFecha = DateValue(TFecha.Text)
                            _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET FECHA=" & _Sesion.Db.SQL.A_Fecha(dlFecha, False) & " WHERE ID=" & Tid.Text.SQL_EntreComillas("'"), False)
                            objElemento.CargarDatos(Tid.Text, "")
                        End If

                        ' The combo text, for example "3", converts to 3 labels.
                        ilEtiquetado = CoNumeroEtiquetas.Text.A_Integer
                        slCodigoEtiqueta = StrEtiquetado1.CodigoEtiqueta
                        If objElemento.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Pieza, slCodigoEtiqueta, "", ilEtiquetado, "", Nothing, 0, False) Then
                            ' On success the ID is cleared for the next scan; on failure it stays
                            ' so the user can retry.
                            Tid.Text = ""
                            LInfo.Text = ""
                        Else
                            LInfo.Text = "Error obteniendo etiquetas"
                        End If

                    Else
                        LInfo.Text = "Error cargando datos ID:" & Tid.Text
                    End If

                End If
                ' Runs for every Enter, including an empty ID, so the field is always ready for
                ' the next scan.
                Tid.Focus()
                Tid.SelectAll()

            End If
        Catch excepcion As Exception
            Util.MostrarError(excepcion, "")
        End Try
    End Sub
End Class
End Namespace
