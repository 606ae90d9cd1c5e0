''' <summary>
''' Holds a single shared ZalmeLix.ClSesion reference that the whole program can reach.
''' </summary>
Module ModGlobal

    Public Sesion As ZalmeLix.ClSesion

End Module
