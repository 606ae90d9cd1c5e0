' What 027 calls: a combo filled with a list of values and nothing else said
' (fixed list, not editable).
Partial Public Class ClXtraEditors

    Partial Public Class ComboBoxEdit

        Public Shared Function ComboRellenar(ByVal ComboBE As DevExpress.XtraEditors.ComboBoxEdit, ByVal Valores() As String) As Boolean
            Return ComboRellenar(ComboBE, Valores, False)
        End Function

    End Class

End Class
