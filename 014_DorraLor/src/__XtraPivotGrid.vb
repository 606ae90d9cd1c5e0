''' <summary>
''' Opens a table or the result of a query in the pivot table window FTablaDinamica. The window is
''' modal, or an MDI child of formPadre when one is given. With recuperarLayout the pivot layout
''' saved for the list type and code is restored, and with guardarLayout it is saved on closing.
''' </summary>
Public Class __XtraPivotGrid

    Public Shared Function __MostrarPivotGrid(titulo As String, sql As String, tipoConexion As SL.__DB.TiposConexion, cadenaConexion As String,
                                              Optional tipoListado As String = "", Optional codigoListado As String = "", Optional formPadre As Form = Nothing,
                                              Optional recuperarLayout As Boolean = False, Optional guardarLayout As Boolean = False) As Boolean
        Try
            Dim db As New SW.__DB(tipoConexion, cadenaConexion)
            Dim dt As DataTable = db.DataTable(sql, Nothing, "Table", False)
            If dt Is Nothing Then Return False
            Return __MostrarPivotGrid(titulo, dt, tipoListado, codigoListado, formPadre, recuperarLayout, guardarLayout)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Shared Function __MostrarPivotGrid(titulo As String, dt As DataTable, Optional tipoListado As String = "", Optional codigoListado As String = "",
                                              Optional formPadre As Form = Nothing, Optional recuperarLayout As Boolean = False, Optional guardarLayout As Boolean = False) As Boolean
        Try
            Dim f As New FTablaDinamica(titulo, dt, If(recuperarLayout OrElse guardarLayout, XtraGridManager.sh_DimeArchivoLayout(tipoListado, codigoListado), ""), recuperarLayout, guardarLayout)
            If formPadre Is Nothing Then
                f.ShowDialog()
            Else
                f.MdiParent = formPadre
                f.Show()
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

End Class
