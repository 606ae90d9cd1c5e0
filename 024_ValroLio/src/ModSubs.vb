' Entry point builds the application object and runs the main form only after successful
' authentication.
Imports StrAuth

Module ModSubs

    Public Sub main()
        Dim App As New __Fichajes

        If App.Auth IsNot Nothing Then
            If App.Auth.Autenticado Then
                Dim frm As FrmMain = New FrmMain(App)
                Application.Run(frm)
            End If
        End If
        End
    End Sub

End Module
