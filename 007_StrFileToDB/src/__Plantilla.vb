' Writes a template's field values to ZF_Plantilla, inserting a row when the object was built as
' new, otherwise updating the row whose Plantilla column equals the code.
Imports SW
Imports SL


Public Class __Plantilla
    Private _tablaCab As String = "ZF_Plantilla"

#Region "Propiedades"

    Public Property db As SW.__DB

    Public Property codPlantilla As String

    Public Property esNueva As Boolean

#End Region

#Region "Metodos"

    'Descripcion:
    '    Crear o actualizar una plantilla en la DB
    '    Recibe los datos a guardar en la DB
    '
    Public Function Grabar(Datos() As SL.__DB.CampoValor) As Boolean

        ' In Visual Basic a Nothing string also equals "", so a missing code throws too, before
        ' any database call is made.
        If codPlantilla = "" Then Throw New Exception("No se ha definido código para la plantilla")
        If db Is Nothing Then Throw New Exception("No se ha definido la conexión a la base de datos de plantillas")

        If esNueva Then
            ' A nonzero result from NuevoRegistro counts as success; zero returns False.
            If Me.db.NuevoRegistro(_tablaCab, Datos, "", Nothing) <> 0 Then
                Return True
            Else
                Return False
            End If
        Else
            ' The code goes through PonComillas before it is joined into the condition.
            Dim Condicion = "Plantilla=" & db.SQL.PonComillas(codPlantilla)
            Return Me.db.Actualizar(_tablaCab, Condicion, Datos, Nothing)
        End If
    End Function

#End Region

    Public Sub New(db_ As SW.__DB, codPlantilla_ As String, esNueva_ As Boolean)
        Me.db = db_
        Me.codPlantilla = codPlantilla_
        Me.esNueva = esNueva_
    End Sub
End Class
