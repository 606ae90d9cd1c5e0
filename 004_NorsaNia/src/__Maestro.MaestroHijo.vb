''' <summary>
''' What masters built on __Maestro call from their list screens (022 __Plantillas): the code of a
''' row, and the list screen of a child master opened by a button added to this master's bar.
''' </summary>
Partial Public Class __Maestro

    ''' <summary>The code of a record (code fields joined by commas) from its row.</summary>
    Public Function DimeCodigo(dr As DataRow) As String
        Return String.Join(",", CamposCodigo.Select(Function(c) Texto(dr(c))))
    End Function

    ''' <summary>
    ''' Opens the list screen of a child master (its code fields begin with this master's), showing
    ''' the children of the record selected in the list screen whose bar raised the click.
    ''' </summary>
    Protected Function Bar_WinPantallaMaestroHijo(sender As Object, hijo As __Maestro) As Form
        Dim formPadre As Form = Nothing
        Dim f As FMaestro = DimeFormMaestro(sender, Nothing, formPadre)
        If f Is Nothing Then Return Nothing
        Dim codigo As String = f.DimeCodigoSeleccionado(True)
        If codigo = "" Then Return Nothing
        Return hijo.WinPantallaMaestro(formPadre, Condicion(codigo, ""))
    End Function

End Class
