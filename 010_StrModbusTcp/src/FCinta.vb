''' <summary>
''' Belt and strapping machine (FOpPesaje, Datos › "Conexión Mod Bus a cinta y flejadora"): starts and
''' stops the belt, orders a strap, and reads both registers back into the status line after each order.
''' </summary>
Public Class FCinta
    Private _MBmaster As ModbusTCP.Master
    Private _Flejado As ModBusFlejado

    Public Sub New(ByVal MBMaster As ModbusTCP.Master)
        InitializeComponent()
        _MBmaster = MBMaster
        _Flejado = New ModBusFlejado(MBMaster)
        AddHandler _MBmaster.OnResponseData, AddressOf MBmaster_OnResponseData
    End Sub

    Private Sub FCinta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Ejecutar(Nothing)
    End Sub

    Private Sub FCinta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler _MBmaster.OnResponseData, AddressOf MBmaster_OnResponseData
    End Sub

    Private Sub BArrancar_Click(sender As Object, e As EventArgs) Handles BArrancar.Click
        Ejecutar(Sub() _MBmaster.WriteMultipleRegister(21, 1, ModBusFlejado.RegCinta, ModBusFlejado.Registro(1)))
    End Sub

    Private Sub BParar_Click(sender As Object, e As EventArgs) Handles BParar.Click
        Ejecutar(Sub() _MBmaster.WriteMultipleRegister(21, 1, ModBusFlejado.RegCinta, ModBusFlejado.Registro(0)))
    End Sub

    Private Sub BFlejar_Click(sender As Object, e As EventArgs) Handles BFlejar.Click
        ' Sent as FOpPesaje sends it: one more than the number of straps.
        Ejecutar(Sub() _Flejado.Flejar(CInt(NFlejes.Value) + 1, False))
    End Sub

    ''' <summary>Sends the order, then reads the strap and belt registers; an error (no connection,
    ''' an order the PLC refuses) is shown in red in the status line.</summary>
    Private Sub Ejecutar(ByVal Orden As Action)
        Try
            If Orden IsNot Nothing Then Orden()
            _MBmaster.ReadHoldingRegister(20, 1, ModBusFlejado.RegFleje, 2)
        Catch ex As Exception
            LEstado.BackColor = Color.Red
            LEstado.Text = ex.Message
        End Try
    End Sub

    Private Sub MBmaster_OnResponseData(ID As UInt16, unit As Byte, [function] As Byte, values() As Byte)
        If InvokeRequired Then
            BeginInvoke(New ModbusTCP.Master.ResponseData(AddressOf MBmaster_OnResponseData), New Object() {ID, unit, [function], values})
        ElseIf ID = 20 Then
            Dim Fleje = values(0) * 256 + values(1)
            Dim Cinta = values(2) * 256 + values(3)
            LEstado.BackColor = If(Cinta <> 0, Color.Lime, Color.Silver)
            LEstado.Text = If(Cinta <> 0, "Cinta en marcha", "Cinta parada") & If(Fleje > 0, vbCrLf & "Flejes pedidos: " & (Fleje - 1).ToString, "")
        End If
    End Sub
End Class
