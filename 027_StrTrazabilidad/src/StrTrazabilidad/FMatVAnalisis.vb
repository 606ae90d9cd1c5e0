Namespace StrTrazabilidad
    ''' <summary>The sale prices of a cattle carcass analysis: the forequarter and the round (bola), and whether lines already priced are calculated again.</summary>
    Public Class FMatVAnalisis
        Inherits FDialogoCampos
        Public z_PrecioDelantero As Double
        Public z_PrecioBola As Double
        Public z_Recalcular As Boolean
        Private ReadOnly TDelantero, TBola As TextBox
        Private ReadOnly ChRecalcular As CheckBox

        Public Sub New()
            Text = "Análisis: precios de venta"
            TDelantero = Campo("Precio delantero", "0", 100)
            TBola = Campo("Precio bola", "0", 100)
            ChRecalcular = Casilla("Recalcular los ya calculados")
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            z_PrecioDelantero = SL.__DB.__A_Double(TDelantero.Text)
            z_PrecioBola = SL.__DB.__A_Double(TBola.Text)
            z_Recalcular = ChRecalcular.Checked
            Return True
        End Function
    End Class
End Namespace
