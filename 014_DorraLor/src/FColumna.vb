''' <summary>
''' Properties of a grid column (XtraGridManager's column menu and "new column"): its title, its
''' display format and, for an unbound column, the expression that computes it.
''' </summary>
Public Class FColumna

    Private ReadOnly _columna As DevExpress.XtraGrid.Columns.GridColumn

    Public Sub New(columna_ As DevExpress.XtraGrid.Columns.GridColumn)
        InitializeComponent()
        _columna = columna_
        TTitulo.Text = _columna.Caption
        TFormato.Text = _columna.DisplayFormat.FormatString
        TExpresion.Text = _columna.UnboundExpression
        TExpresion.Enabled = (_columna.UnboundType <> DevExpress.Data.UnboundColumnType.Bound)
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        _columna.Caption = TTitulo.Text
        _columna.DisplayFormat.FormatString = TFormato.Text
        If TExpresion.Enabled Then _columna.UnboundExpression = TExpresion.Text
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
