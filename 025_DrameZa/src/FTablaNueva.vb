''' <summary>Adds a table of the report's data source to its tables (ZI_TABLAS), with alias and relation.</summary>
Public Class FTablaNueva
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The report that receives the table: dbDatos lists its source tables, and db stores the new
    ''' ZI_TABLAS record.
    ''' </summary>
    Private ReadOnly _Informe As __Informe
    Friend WithEvents CoTabla As New ComboBox With {.Dock = DockStyle.Fill}
    Friend WithEvents TAlias As New TextBox With {.Dock = DockStyle.Fill}
    Friend WithEvents TRelacion As New TextBox With {.Dock = DockStyle.Fill}
    Friend WithEvents BAceptar As New Button With {.Text = "Aceptar"}
    ''' <summary>
    ''' This DialogResult closes the modal form on Cancelar without a handler.
    ''' </summary>
    Friend WithEvents BCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal Informe As __Informe)
        _Informe = Informe
        Dim Panel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(6)}
        Panel.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        ' Column 0 sizes to its labels, and column 1 takes the remaining width.
        Panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Panel.Controls.Add(New Label With {.Text = "Tabla", .AutoSize = True}, 0, 0) : Panel.Controls.Add(CoTabla, 1, 0)
        Panel.Controls.Add(New Label With {.Text = "Alias", .AutoSize = True}, 0, 1) : Panel.Controls.Add(TAlias, 1, 1)
        Panel.Controls.Add(New Label With {.Text = "Relación", .AutoSize = True}, 0, 2) : Panel.Controls.Add(TRelacion, 1, 2)
        Dim Botones As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Fill, .AutoSize = True}
        ' With right-to-left flow, BCancelar, added first, sits at the right edge and BAceptar
        ' sits to its left.
        Botones.Controls.AddRange({BCancelar, BAceptar})
        Panel.Controls.Add(Botones, 1, 3)
        Controls.Add(Panel)
        AcceptButton = BAceptar
        CancelButton = BCancelar
        ClientSize = New Size(460, 140)
        StartPosition = FormStartPosition.CenterParent
        Text = "Nueva tabla del informe " & Informe.Informe
    End Sub

    Private Sub FTablaNueva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The list comes from the data connection (dbDatos), while the record is written
            ' through db.
            Dim Dt As DataTable = _Informe.dbDatos.Info.Tablas(True)
            If Dt IsNot Nothing Then
                For Each R As DataRow In Dt.Rows
                    ' The combo keeps its editable style, so a table name missing from the list
                    ' can still be typed.
                    CoTabla.Items.Add(R("TABLE_NAME").ToString)
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' A table is required, while alias and relation may be left empty; on an empty table the
        ' dialog stays open.
        If CoTabla.Text.Trim = "" Then Return
        ' A result of 0 is taken as failure, and the dialog stays open so the user can retry.
        If _Informe.db.NuevoRegistro("ZI_TABLAS", {"INFORME", "TABLA", "ALIAS", "RELACION"}, {_Informe.Informe, CoTabla.Text.Trim, TAlias.Text.Trim, TRelacion.Text.Trim}) = 0 Then
            MsgBox("No se pudo grabar el registro")
            Return
        End If
        ' OK is returned only after the record is written, so the caller can reload the report's
        ' tables.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
