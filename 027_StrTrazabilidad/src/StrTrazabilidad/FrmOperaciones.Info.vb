Namespace StrTrazabilidad

    ' What FrmOperaciones uses: the buttons' hover highlight, the Tab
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

        ' "Clasificador - Asignar destino": the lanes of the classifier PLC (IpModbusClasificador), to choose one.
        Private Sub BDesClasificador_Click(sender As Object, e As EventArgs) Handles BDesClasificador.Click
            Dim c As New StrT.Utilidades.__ClasificadorModBus()
            If c.Iniciar() Then c.AsignarVia(0) Else MsgBox("No hay clasificador definido (IpModbusClasificador)")
        End Sub

    End Class

End Namespace
