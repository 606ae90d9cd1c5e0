''' <summary>
''' The connection the utility works on: FMain sets it (command line or Conectar) and every screen
''' of the program reads it.
''' </summary>
Public Module ModStrDbSchema
    Public StrDB As SW.__DB
End Module
