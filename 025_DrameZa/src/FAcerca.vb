''' <summary>About the program: its name and version.</summary>
Public Class FAcerca
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The version text is read from the assembly information when the form is built.
        Dim Texto As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
            .Text = "DrameZa (StrInformes)" & vbCrLf & "Diseñador e impresión de informes" & vbCrLf & vbCrLf & "Versión " & My.Application.Info.Version.ToString}
        Dim BAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
        Controls.Add(Texto)
        ' The Bottom-docked button is added after the Fill label, so it docks first and the label
        ' takes only the remaining space.
        Controls.Add(BAceptar)
        AcceptButton = BAceptar
        ClientSize = New Size(320, 160)
        StartPosition = FormStartPosition.CenterParent
        Text = "Acerca de DrameZa"
    End Sub
End Class
