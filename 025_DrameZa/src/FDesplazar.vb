' Moves report objects by increments the user types in cm. The form is built with a report, a
' section number and a position. On OK, Indice 0 moves every selected object of that section
' through ColObjetos.DesplazarSeleccion, and any other value moves only the object at that
' position. A move that fails shows a message, but the dialog still returns OK.
Imports StrExtensiones

''' <summary>
''' Moves the selected objects of a section (Indice 0) or the object at that position, by the
''' given increments in cm.
''' </summary>
Public Class FDesplazar
    Inherits System.Windows.Forms.Form

    Private ReadOnly _Informe As __Informe
    Private ReadOnly _Seccion As Integer
    Private ReadOnly _Indice As Integer
    Friend WithEvents TIncX As New TextBox With {.Text = "0", .Width = 80}
    Friend WithEvents TIncY As New TextBox With {.Text = "0", .Width = 80}
    Friend WithEvents BAceptar As New Button With {.Text = "Aceptar"}
    Friend WithEvents BCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal Informe As __Informe, ByVal Seccion As Integer, ByVal Indice As Integer)
        _Informe = Informe
        _Seccion = Seccion
        _Indice = Indice
        Dim Panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .Padding = New Padding(8)}
        Panel.Controls.AddRange({New Label With {.Text = "X (cm)", .AutoSize = True}, TIncX, New Label With {.Text = "Y (cm)", .AutoSize = True}, TIncY, BAceptar, BCancelar})
        Controls.Add(Panel)
        AcceptButton = BAceptar
        CancelButton = BCancelar
        ClientSize = New Size(320, 80)
        StartPosition = FormStartPosition.CenterParent
        Text = "Desplazar"
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' The section is looked up by its key "S" followed by its number. A number with no section
        ' throws here.
        Dim Objetos As ColObjetos = _Informe.ColSecciones("S" & _Seccion).ColObjetos
        Dim Correcto As Boolean
        ' A nonzero Indice is a position in the section's objects, such as the one
        ' ColObjetos.DimeObjeto returns.
        If _Indice = 0 Then
            Correcto = Objetos.DesplazarSeleccion(TIncX.Text.A_Double, TIncY.Text.A_Double)
        Else
            Correcto = Objetos(_Indice).Desplazar(TIncX.Text.A_Double, TIncY.Text.A_Double, 0)
        End If
        If Not Correcto Then MsgBox("No se pudieron desplazar los objetos")
        ' OK is returned even after a failed move, so the caller redraws in both cases.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
