''' <summary>
''' Opens the XF_SqlQuery form for a database and an optional log, modally when no parent form is
''' given and otherwise as an MDI child.
''' </summary>
Public Class __UtilidadesDB

    ''' <summary>
    ''' Iniciar la ventana de ejecucion de SQL
    ''' </summary>
    Public Shared Function __WPantalla_EjecutarSql(db As SW.__DB, Optional log As __Log = Nothing, Optional formPadre As System.Windows.Forms.Form = Nothing) As Boolean
        Try

            Dim f As New XF_SqlQuery(db, log)
            If formPadre Is Nothing Then
                f.ShowDialog()
                ' Disposed only in the modal branch, because the MDI child is shown without
                ' waiting and stays open.
                f.Dispose()
            Else
                f.Tag = SW.Form.MDI.DimeNuevoTag(formPadre, "SQL")
                f.MdiParent = formPadre
                f.Show()
            End If

            __WPantalla_EjecutarSql = True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            __WPantalla_EjecutarSql = False
        End Try
    End Function

End Class
