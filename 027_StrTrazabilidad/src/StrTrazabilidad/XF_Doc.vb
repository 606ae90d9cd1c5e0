' Paints the left picture box with a vertical gradient whose colours depend on the document's
' type, writing the type's name over it.
Namespace StrTrazabilidad
Public Class XF_Doc
  ''' <summary>
  ''' Must be set before the first paint; if it is Nothing, the resulting exception is swallowed and
  ''' nothing is drawn.
  ''' </summary>
  Public z_Docu As StrT.Docu

  Private Sub PictIzquierda_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PictIzquierda.Paint
    Try

      Dim ColorSuperior As Color
      Dim ColorInferior As Color

      ' Any type other than the two listed falls back to white over black.
      Select Case z_Docu.Tipo
        Case StrT.Docu.Tipos.DepCli_E
          ColorSuperior = Color.IndianRed
          ColorInferior = Color.Orange
        Case StrT.Docu.Tipos.DepCli_S
          ColorSuperior = Color.SpringGreen
          ColorInferior = Color.DarkGreen
        Case Else
          ColorSuperior = Color.White
          ColorInferior = Color.Black
      End Select

      ' The font is created and disposed on every paint.
      Using fuente As New Font("Arial Black", 30, FontStyle.Bold)

        SL.Dibujo.RellenaEfectoGradiente(e.Graphics, e.Graphics.ClipBounds, ColorSuperior, ColorInferior, Drawing2D.LinearGradientMode.Vertical, z_Docu.NombreTipoDocumento, 0, 0, fuente, Nothing)
      End Using

    Catch ex As Exception

    End Try

  End Sub
End Class
End Namespace
