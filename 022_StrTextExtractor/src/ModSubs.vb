''' <summary>
''' Opens the __TextExtractor window, then End stops the whole process once that call returns.
''' </summary>
Module ModSubs
    Sub Main()
        Dim _te As __TextExtractor = New __TextExtractor(Nothing)
        _te.WinPantallaTextExtractor(True)
        End
    End Sub


End Module
