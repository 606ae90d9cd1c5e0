' Declares a public class that has no members, so it carries no fields, behavior or state.
Namespace StrTrazabilidad
Public Class FPassword

End Class
End Namespace
