''' <summary>
''' Base of the string enumerations (estados, orígenes, tipos...): each value is a shared instance
''' holding its key, the text stored in the tables, which ToString returns.
''' </summary>
Public MustInherit Class EnumStringType

    Protected Key As String

    Protected Sub New(key_ As String)
        Key = key_
    End Sub

    Public Overrides Function ToString() As String
        Return Key
    End Function

End Class
