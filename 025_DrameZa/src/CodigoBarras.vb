Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode

''' <summary>
''' The bar code formats that a report object (type "B", FORMATO) can print, and the generator of
''' each one for the print engine and the editor's preview.
''' </summary>
Public Class __CodigoBarras

    Public Shared ReadOnly Formatos() As String = {"Code128", "EAN13", "EAN8", "Code39"}

    ''' <summary>Fills a combo (Windows Forms or DevExpress) with the formats.</summary>
    Public Shared Sub __RellenaCombo(ByVal Combo As Object)
        Dim Lista As IList = If(TypeOf Combo Is ComboBox, CType(Combo, ComboBox).Items, CType(Combo.Properties.Items, IList))
        Lista.Clear()
        For Each F As String In Formatos
            Lista.Add(F)
        Next
    End Sub

    ''' <summary>Formats whose bars have a wide/narrow ratio (LONG_CM keeps it).</summary>
    Public Shared Function __TieneWideNarrowRatio(ByVal Formato As String) As Boolean
        Return Normaliza(Formato) = "CODE39"
    End Function

    Private Shared Function Normaliza(ByVal Formato As String) As String
        Return If(Formato, "").ToUpper.Replace(" ", "").Replace("-", "").Replace(":", "").Replace("C39", "CODE39")
    End Function

    ''' <summary>The generator of a format; Code 128 when the format is empty or unknown.</summary>
    Public Shared Function __Generador(ByVal Formato As String, ByVal CheckSum As Boolean, Optional ByVal WideNarrowRatio As Single = 0) As BarCodeGeneratorBase
        Dim Generador As BarCodeGeneratorBase
        Select Case Normaliza(Formato)
            Case "EAN13" : Generador = New EAN13Generator
            Case "EAN8" : Generador = New EAN8Generator
            Case "CODE39", "CODE39NORMAL", "CODE39EXTENDED"
                Dim C39 As New Code39Generator
                If WideNarrowRatio > 0 Then C39.WideNarrowRatio = WideNarrowRatio
                Generador = C39
            Case Else : Generador = New Code128Generator
        End Select
        Generador.CalcCheckSum = CheckSum
        Return Generador
    End Function

    Public Shared Sub __AsignarGenerador(ByVal Brick As BarCodeBrick, ByVal Formato As String, ByVal CheckSum As Boolean, Optional ByVal WideNarrowRatio As Single = 0)
        Brick.Generator = __Generador(Formato, CheckSum, WideNarrowRatio)
    End Sub
End Class
