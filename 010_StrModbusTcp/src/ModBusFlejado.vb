''' <summary>
''' Strapping machine at the end of the belt, on its own Modbus PLC (TB_CONFIG IpModbusFlejado).
''' Holding register 20 takes the strap order as its callers send it (the number of straps plus one,
''' as the S7 classifier's "Flejar" variable does), register 21 runs the belt (1) or stops it (0); both
''' stay clear of the classifier's registers (0, 2, 12 in FVias), so one PLC may serve both.
''' </summary>
Public Class ModBusFlejado
    Public Const RegFleje As UShort = 20
    Public Const RegCinta As UShort = 21
    Private _MBmaster As ModbusTCP.Master

    Public Sub New(ByVal MBMaster As ModbusTCP.Master)
        _MBmaster = MBMaster
    End Sub

    ''' <summary>Orders the strap; with verOk (FlejadoVerOk) a dialog shows what was sent.</summary>
    Public Sub Flejar(ByVal valor As Integer, ByVal verOk As Boolean)
        _MBmaster.WriteMultipleRegister(21, 1, RegFleje, Registro(valor))
        If verOk Then
            Dim FMsg As New FOk(True, "FLEJE " & (valor - 1).ToString, "")
            FMsg.ShowDialog()
        End If
    End Sub

    ''' <summary>One register as the master sends it, high byte first.</summary>
    Public Shared Function Registro(ByVal Valor As Integer) As Byte()
        Return {CByte((Valor >> 8) And &HFF), CByte(Valor And &HFF)}
    End Function
End Class
