' Helpers that open data grids: one edits any table with an optional filter and order, the other
' picks a unit from TB_UNIDADES.
Imports SW.Utilidades
Imports SW.Util
Imports DorraLor.XtraGridManager


Namespace StrTrazabilidad
Module ModSeleccionarDatos
    ''' <summary>
    ''' Condicion and Orden are appended verbatim after WHERE and ORDER BY. Returns True once the
    ''' grid is shown; on an exception it shows the error and returns False.
    ''' </summary>
    Public Function DefinirDatos(ByVal Tabla As String, Optional Condicion As String = "", Optional Orden As String = "") As Boolean
        Try

            Dim CMD As String = "SELECT * FROM " & Tabla
            If Condicion <> "" Then CMD = CMD & " WHERE " & Condicion
            If Orden <> "" Then CMD = CMD & " ORDER BY " & Orden
            MostrarGrid_Edicion("Definición de datos: " & Tabla, CMD, _Sesion.Db, False, Tabla, "Defecto", Nothing)
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' Selection over TB_UNIDADES, ordered by ORDEN then UD.
    ''' </summary>
    Public Function SeleccionarUd(ByRef CasillaTexto As TextBox) As String
        Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "UD,DESCRIPCION", "TB_UNIDADES", "", "", "ORDEN,UD", "Seleccione unidad", False, Nothing, "")
    End Function

End Module
End Namespace
