' Exposes the invoice objects FraC and FraV on the shared __Docs object, each created on first
' access and then cached. Both are __Fra instances that differ only in the name passed and the
' header table, TB_CABFACTC or TB_CABFACT.
Partial Class __Core
    Partial Class __Empresa
        Partial Class __Docs


            Public ReadOnly Property FraC As __Fra
                Get
                    If _fraC Is Nothing Then
                        _fraC = New __Fra(_core, "FraC", "TB_CABFACTC")
                    End If
                    Return _fraC
                End Get
            End Property

            Public ReadOnly Property FraV As __Fra
                Get
                    If _fraV Is Nothing Then
                        _fraV = New __Fra(_core, "FraV", "TB_CABFACT")
                    End If
                    Return _fraV
                End Get
            End Property


        End Class
    End Class
End Class
