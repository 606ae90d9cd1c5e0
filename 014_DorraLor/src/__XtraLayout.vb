Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

''' <summary>
''' What 027's weighing screens call: a layout filled with one button per row of a
''' table (touch screens), the buttons of a previous fill taken away first.
''' </summary>
Public Class __XtraLayout

    Public Enum tiposBotones
        Normal = 0
        Grande = 1
    End Enum

    Private Const PrefijoBoton As String = "SH_Boton_"

    ''' <summary>
    ''' A SimpleButton per row: text column 1 (column 0 when there is no other), Tag the column
    ''' columnaTag (0 the code), its click goes to alPulsar. Size 120x60 and font 10 scaled by the
    ''' coefficients (0 counts as 1), twice the size for Grande.
    ''' </summary>
    Public Shared Function SH_RellenaBotones(layout As LayoutControl, dt As DataTable, alPulsar As EventHandler, coefW As Double, coefH As Double, coefF As Double,
                                             columnaTag As Integer, tipo As tiposBotones) As Boolean
        If layout Is Nothing Then Return False
        For Each it In layout.Root.Items.OfType(Of LayoutControlItem).Where(Function(i) i.Control IsNot Nothing AndAlso i.Control.Name.StartsWith(PrefijoBoton)).ToList
            layout.Root.Items.Remove(it)
            it.Control.Dispose()
        Next
        If dt Is Nothing Then Return False
        Dim f As Double = If(tipo = tiposBotones.Grande, 2, 1)
        Dim w As Integer = CInt(120 * If(coefW = 0, 1, coefW) * f), h As Integer = CInt(60 * If(coefH = 0, 1, coefH) * f)
        Dim fuente As Single = CSng(10 * If(coefF = 0, 1, coefF) * f)
        Dim n As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim b As New SimpleButton With {
                .Name = PrefijoBoton & n,
                .Text = r(If(dt.Columns.Count > 1, 1, 0)).ToString,
                .Tag = r(If(columnaTag < dt.Columns.Count, columnaTag, 0)).ToString,
                .Size = New Drawing.Size(w, h),
                .Font = New Drawing.Font(layout.Font.FontFamily, fuente)}
            If alPulsar IsNot Nothing Then AddHandler b.Click, alPulsar
            Dim item = layout.Root.AddItem("", b)
            item.TextVisible = False
            n += 1
        Next
        Return True
    End Function

End Class
