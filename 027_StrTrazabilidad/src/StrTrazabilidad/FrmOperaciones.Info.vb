Namespace StrTrazabilidad

    ' What the first commit's FrmOperaciones uses and lacks: the buttons' hover highlight, the Tab
    ' that moves the focus on, and which cattle slaughter screens are shown.
    Partial Public Class FrmOperaciones

        Private ReadOnly Property VerSacVacunoClasificacion As Boolean
            Get
                Return ChSacVacuno.Checked AndAlso ChSacVacunoClasificacion.Checked
            End Get
        End Property

        Private ReadOnly Property VerSacVacunoCrotales As Boolean
            Get
                Return ChSacVacuno.Checked AndAlso ChSacVacunoCrotales.Checked
            End Get
        End Property

        Private ReadOnly Property VerSacVacunoDespojos As Boolean
            Get
                Return ChSacVacuno.Checked AndAlso ChSacVacunoDespojos.Checked
            End Get
        End Property

        Private Sub B_MouseEnter(sender As Object, e As EventArgs)
            Dim c As Control = TryCast(sender, Control)
            If c IsNot Nothing Then c.Font = New Font(c.Font, FontStyle.Bold)
        End Sub

        Private Sub B_MouseLeave(sender As Object, e As EventArgs)
            Dim c As Control = TryCast(sender, Control)
            If c IsNot Nothing Then c.Font = New Font(c.Font, FontStyle.Regular)
        End Sub

        Private Sub MandarTab()
            SendKeys.Send("{TAB}")
        End Sub

    End Class

End Namespace
