' Entry point: builds an __Auth, opens FrmMain modally only if its user is authenticated, shows
' any exception's message, then always ends the process through the Finally block.
Imports SW
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors.ButtonEdit
Imports System.Reflection
Imports StrTextExtractor.__TextExtractor

Module ModSubs


    Sub Main()
        Try

            Dim Auth_ As New __Auth

            If Auth_.Identificacion.Usuario.Autenticado = True Then
                Dim formulario As New FrmMain(Auth_)
                formulario.ShowDialog()
            End If

        Catch ex As Exception
            Util.DarMensaje(ex.Message)
        Finally
            End
        End Try

    End Sub

End Module
