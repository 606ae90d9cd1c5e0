Partial Class __Core
    Partial Class __Empresa

        Partial Class __Docs
        End Class
    End Class
End Class
