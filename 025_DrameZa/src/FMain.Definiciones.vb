' Declares, within the FMain form, a record for a selectable object that holds Seccion, Indice, a
' draw flag, two X/Y coordinate pairs, Tipo, Giro and Orden, plus two public WithEvents labels.
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region " Definiciones "

    Structure ObjetoSeleccionable
        Dim Seccion As Integer
        Dim Indice As Integer
        Dim DibujarObjeto As Boolean
        Dim X1 As Double
        Dim Y1 As Double
        Dim X2 As Double
        Dim Y2 As Double
        Dim Tipo As String
        Dim Giro As Double
        Dim Orden As Integer
    End Structure

#End Region

    Public WithEvents LColor_1 As System.Windows.Forms.Label
    Public WithEvents LColor_0 As System.Windows.Forms.Label

End Class
