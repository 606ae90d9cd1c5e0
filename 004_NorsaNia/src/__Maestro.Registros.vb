''' <summary>
''' Counting, deleting by condition, the id of a listed row and the identification of the master's
''' connection, as the administration masters of 023 (StrAuth) call them.
''' </summary>
Partial Public Class __Maestro

    ''' <summary>How many records meet the condition (all of them when it is empty).</summary>
    Public Function NumeroRegistros(Optional condicion As String = "") As Integer
        Dim dt As DataTable = CalculaDT("COUNT(*)", Tabla & " " & AliasTabla(False), _ReemplazaCamposMaestro(condicion))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return SL.__DB.__A_Integer(dt.Rows(0)(0))
    End Function

    ''' <summary>Deletes every record that meets the condition (Borrar_C).</summary>
    Public Function Borrar_Condicion(condicion As String) As Boolean
        Return Borrar_C(condicion)
    End Function

    ''' <summary>The id of a row of the master's list; 0 for no row.</summary>
    Public Function DimeId(fila As DataRow) As Integer
        If fila Is Nothing OrElse CampoId = "" Then Return 0
        Return SL.__DB.__A_Integer(fila(CampoId))
    End Function

    ''' <summary>The identification of the master's connection; Nothing without one.</summary>
    Public ReadOnly Property Identificacion As __Identificacion
        Get
            If Conexion Is Nothing Then Return Nothing
            Return Conexion.Identificacion
        End Get
    End Property

End Class
