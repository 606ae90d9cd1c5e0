' Lists the companies of the system database's T_Empresas and returns the code of the one picked.
' The constructor builds the list, the buttons and a title that depends on the action; OnLoad
' fills the list and selects the first row. Aceptar is reached through the Aceptar button, Enter
' or a double click. It copies the selected code into z_Empresa and closes the dialog with OK.
Namespace StrTrazabilidad
    ''' <summary>
    ''' Choice of a company (T_Empresas of the system database): to change the current company, or
    ''' as the target of a data transfer. z_Empresa holds the code chosen when it closes with OK.
    ''' </summary>
    Public Class FEmpresaSeleccionar
        Inherits Form

        Public Enum AccionesSeleccionEmpresa
            CambioEmpresa
            TraspasarDatos
        End Enum

        Public z_Empresa As String = ""
        Public ReadOnly Property Accion As AccionesSeleccionEmpresa
        ''' <summary>
        ''' MultiSelect off keeps at most one selected item, the one Aceptar reads.
        ''' </summary>
        Private ReadOnly Lista As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False}

        Public Sub New(accion As AccionesSeleccionEmpresa)
            Me.Accion = accion
            Text = If(accion = AccionesSeleccionEmpresa.TraspasarDatos, "Empresa de destino", "Seleccione empresa")
            Size = New Size(420, 360)
            StartPosition = FormStartPosition.CenterScreen
            Lista.Columns.Add("Empresa", 100)
            Lista.Columns.Add("Nombre", 280)
            Dim pie As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
            Dim bCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            Dim bAceptar As New Button With {.Text = "Aceptar"}
            AddHandler bAceptar.Click, Sub() Aceptar()
            AddHandler Lista.DoubleClick, Sub() Aceptar()
            pie.Controls.AddRange({bCancelar, bAceptar})
            AcceptButton = bAceptar
            CancelButton = bCancelar
            Controls.Add(Lista)
            Controls.Add(pie)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Dim dt = _ST.Core.dbComunes.DataTable("SELECT Empresa,Nombre FROM T_Empresas ORDER BY Orden,Empresa")
            ' With no table the list stays empty and Aceptar does nothing, so only Cancelar closes
            ' the dialog.
            If dt Is Nothing Then Return
            For Each r As DataRow In dt.Rows
                Lista.Items.Add(New ListViewItem({r(0).ToString, r(1).ToString}))
            Next
            If Lista.Items.Count > 0 Then Lista.Items(0).Selected = True
        End Sub

        Private Sub Aceptar()
            If Lista.SelectedItems.Count = 0 Then Return
            z_Empresa = Lista.SelectedItems(0).Text
            ' Setting DialogResult closes a modal dialog; Cancelar closes it through its own
            ' DialogResult and leaves z_Empresa empty.
            DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace
