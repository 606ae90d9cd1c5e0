Namespace StrOffice
    ''' <summary>
    ''' "Vantix Office" (menu Programas and the main window's office button): the launcher of the
    ''' program's office tools. Its own source is not in this project; this plainest form opens
    ''' the tools that are: Vantix Text, Diagramas and the calculator.
    ''' </summary>
    Public Class FrmMain
        Inherits Form
        Public Sub New()
            Text = "Vantix Office"
            Size = New Size(360, 120)
            Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
            For Each a In __Apps.Aplicaciones
                Dim b As New Button With {.Text = a.Key, .AutoSize = True}
                Dim abrir = a.Value
                AddHandler b.Click, Sub() abrir()
                p.Controls.Add(b)
            Next
            Controls.Add(p)
        End Sub
    End Class

    ''' <summary>The office tools as a drop-down panel under a button.</summary>
    Public Class __Apps
        Private ReadOnly _boton As Control
        Private ReadOnly _menu As New ContextMenuStrip

        Friend Shared Function Aplicaciones() As List(Of KeyValuePair(Of String, Action))
            Return New List(Of KeyValuePair(Of String, Action)) From {
                New KeyValuePair(Of String, Action)("Vantix Text", Sub() Call New StrText.FrmStrText().Show()),
                New KeyValuePair(Of String, Action)("Diagramas", Sub() Call New StrDiagram.FrmDiagrama().Show()),
                New KeyValuePair(Of String, Action)("Calculadora", Sub() SW.App.AbrirCalculadora())}
        End Function

        Public Sub New(boton As Control)
            _boton = boton
            For Each a In Aplicaciones()
                Dim abrir = a.Value
                _menu.Items.Add(a.Key, Nothing, Sub() abrir())
            Next
        End Sub

        Public Sub MostrarPanel()
            _menu.Show(_boton, New Point(0, _boton.Height))
        End Sub
    End Class
End Namespace
