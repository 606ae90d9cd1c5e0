''' <summary>
''' Shows whether each of 14 lanes is full and lets the user mark one, over a Modbus TCP master
''' passed in by the caller. A timer reads one holding register. The reply arrives on the
''' OnResponseData event, is moved to the UI thread, and colours each LVia label red when its bit is
''' set or green when it is clear. A lane can be marked from a label click, from the text box or
''' from a default lane given to the constructor, but only while its label is green; marking it
''' sends two register writes. The marked lane is left in z_Via for the caller, and the form can
''' close itself afterwards.
''' </summary>
Public Class FVias
    ''' <summary>
    ''' Last lane written; it stays 0 if none was.
    ''' </summary>
    Public z_Via As Integer
    Private _ViaDefecto As Integer
    Private _CerrarAlMarcarVia As Boolean
    ''' <summary>
    ''' Set by the first read reply and never cleared, so the default-lane write waits until the
    ''' label colours are current before EscribirVia checks them.
    ''' </summary>
    Private _LecturaRecibida As Boolean

#Region "Eventos de Módbus Maestro"
    Dim _MBmaster As ModbusTCP.Master
#End Region
#Region "Eventos del Formulario"
    Private Sub FVias_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If TVia.Text = "" Then
            TVia.Focus()
        Else
            BEnviar.Focus()
        End If
    End Sub

    Private Sub FVias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Starting the timer here begins polling as soon as the form loads, with one read per
            ' tick.
            Timer1.Enabled = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FVias_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Its callers only hide the dialog (ShowDialog, never disposed), so the poll stops here;
        ' else it reads on, and once the master is replaced it reports the old one's lost link.
        Timer1.Enabled = False
    End Sub
    Public Sub New(ByVal MBMaster As ModbusTCP.Master, Optional Via As Integer = 0, Optional CerrarAlMarcarVia As Boolean = False)
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _MBmaster = MBMaster
        AddHandler _MBmaster.OnResponseData, AddressOf MBmaster_OnResponseData
        _CerrarAlMarcarVia = CerrarAlMarcarVia
        ' A negative lane is only put in the text box. A positive one is written on the first
        ' tick after a read reply, and zero does neither.
        If Via < 0 Then
            TVia.Text = Math.Abs(Via).ToString
        ElseIf Via > 0 Then
            _ViaDefecto = Via
        End If
    End Sub

#End Region

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' Blinks the read indicator once per tick.
            LLectura.Visible = Not LLectura.Visible
            LeerViasLlenas()
            If _ViaDefecto > 0 AndAlso _LecturaRecibida Then
                Dim ViaAMarcar As Integer
                ViaAMarcar = _ViaDefecto
                ' Cleared before the write because EscribirVia shows a modal dialog, and the timer
                ' keeps ticking behind it; without this the same lane would be written again on
                ' later ticks.
                _ViaDefecto = 0
                EscribirVia(ViaAMarcar)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Function LeerViasLlenas() As Boolean
        Dim ID As UInt16
        Dim Unidad As Byte
        Dim Reg As UInt16
        Dim Cant As Byte

        ID = 10
        Unidad = 1
        Reg = 2
        Cant = 1

        ' MBmaster_OnResponseData matches transaction ID 10 to recognise this reply; the function
        ' always returns True.
        _MBmaster.ReadHoldingRegister(ID, Unidad, Reg, Cant)

        Return True
    End Function

    Private Sub MBmaster_OnResponseData(ID As UInt16, unit As Byte, [function] As Byte, values() As Byte)
        If InvokeRequired Then
            ' The event may be raised off the UI thread; re-posting it with the same arguments
            ' runs the handler where the labels can be changed.
            BeginInvoke(New ModbusTCP.Master.ResponseData(AddressOf MBmaster_OnResponseData), New Object() {ID, unit, [function], values})
        Else
            ' Only the read reply is handled; replies to the writes (ID 11) fall through.
            Select Case ID
                Case 10
                    Dim Leido As BitArray
                    ' After the swap, bits 0–7 come from values(1) and bits 8–15 from values(0),
                    ' so bit I-1 gives lane I; bits 14 and 15 are not used.
                    Leido = New BitArray(SwapBytes(values))
                    For I As Integer = 1 To 14
                        If Leido(I - 1) Then
                            Me.Controls.Find("LVia" & I.ToString, True)(0).BackColor = Color.Red
                        Else
                            Me.Controls.Find("LVia" & I.ToString, True)(0).BackColor = Color.Green
                        End If
                    Next
                    _LecturaRecibida = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only the first two bytes are used; a shorter array throws.
    ''' </summary>
    Private Function SwapBytes(ByVal Origen() As Byte) As Byte()
        Dim Primero As Byte
        Dim Segundo As Byte

        Primero = Origen(0)
        Segundo = Origen(1)

        Return {Segundo, Primero}
    End Function

    Private Function EscribirVia(ByVal Via As Integer) As Boolean
        Try
            ' A label that is not green, whether red or not yet coloured, counts as full. Find
            ' throws if no matching label exists, and the Catch below handles it.
            If Me.Controls.Find("LVia" & Via.ToString, True)(0).BackColor = Color.Green Then
                Dim BitsBytes As Integer
                Dim Longitud As Byte
                Dim DatosParaEnviarByte() As Byte
                Dim DatosParaEnviarBit() As Boolean
                Dim Datos As BitArray
                Dim ID As UInt16
                Dim Unidad As Byte
                Dim VINICIAL As UInt16
                Dim VFINAL As UInt16
                Dim Datos2 As BitArray

                BitsBytes = 16
                ' With 16 bits this gives 2 bytes.
                Longitud = CByte((BitsBytes \ 8) + If(BitsBytes Mod 8 > 0, 1, 0))
                ReDim DatosParaEnviarByte(0 To Longitud - 1)
                ReDim DatosParaEnviarBit(0 To BitsBytes - 1)

                For I As Integer = 0 To BitsBytes - 1
                    DatosParaEnviarBit(I) = False
                Next

                ' Lanes 1–8 go to bits 8–15, lanes 9–13 to bits 0–4, and lane 14 to bit 6. For
                ' example, lane 3 sets bit 10, which becomes bit 2 of the second byte: {&H00,
                ' &H04}. Lane 10 gives {&H02, &H00}.
                If Via = 14 Then
                    DatosParaEnviarBit(Via - 9 + 1) = True
                Else
                    If Via > 8 Then
                        DatosParaEnviarBit(Via - 9) = True
                    Else
                        DatosParaEnviarBit(Via + 7) = True
                    End If

                End If

                Datos = New BitArray(DatosParaEnviarBit)
                ' BitArray.CopyTo packs bit 0 into the least significant bit of byte 0.
                Datos.CopyTo(DatosParaEnviarByte, 0)

                ID = 11
                Unidad = 0
                VINICIAL = 0

                ' The first write sends the one-hot lane mask to register 0.
                _MBmaster.WriteMultipleRegister(ID, Unidad, VINICIAL, DatosParaEnviarByte)

                VFINAL = 11

                For I As Integer = 0 To BitsBytes - 1
                    DatosParaEnviarBit(I) = False
                Next
                ' The second write carries only bit 8, that is bytes {&H00, &H01}, to register 12;
                ' VFINAL is passed as the transaction ID, the same 11 as the first write.
                DatosParaEnviarBit(8) = True

                Datos2 = New BitArray(DatosParaEnviarBit)
                Datos2.CopyTo(DatosParaEnviarByte, 0)

                _MBmaster.WriteMultipleRegister(VFINAL, Unidad, 12, DatosParaEnviarByte)


                Dim FMsg As New FOk(True, "VIA " & Via.ToString, "")
                FMsg.ShowDialog()
                ' Set after the confirmation dialog closes and before the optional Close, so the
                ' caller can read it once ShowDialog returns.
                z_Via = Via
                If _CerrarAlMarcarVia Then
                    Me.Close()
                End If

                Return True

            Else
                Dim FMsg As New FOk(False, "VIA " & Via.ToString & " LLENA", "")
                FMsg.ShowDialog()
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    Private Sub BEnviar_Click(sender As Object, e As EventArgs) Handles BEnviar.Click
        Try
            If IsNumeric(TVia.Text) Then
                Dim Via As Integer
                Via = CInt(TVia.Text)
                ' Numbers outside 1–14 are ignored without a message; only non-numeric text gets
                ' one.
                If Via > 0 And Via < 15 Then
                    If EscribirVia(Via) Then
                    End If
                End If
            Else
                MsgBox("Vía incorrecta")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each label click writes its own lane, under the same green check.
    ''' </summary>
    Private Sub LVia1_Click(sender As Object, e As EventArgs) Handles LVia1.Click
        EscribirVia(1)
    End Sub

    Private Sub LVia2_Click(sender As Object, e As EventArgs) Handles LVia2.Click
        EscribirVia(2)
    End Sub

    Private Sub LVia3_Click(sender As Object, e As EventArgs) Handles LVia3.Click
        EscribirVia(3)
    End Sub

    Private Sub LVia4_Click(sender As Object, e As EventArgs) Handles LVia4.Click
        EscribirVia(4)
    End Sub

    Private Sub LVia5_Click(sender As Object, e As EventArgs) Handles LVia5.Click
        EscribirVia(5)
    End Sub

    Private Sub LVia6_Click(sender As Object, e As EventArgs) Handles LVia6.Click
        EscribirVia(6)
    End Sub

    Private Sub LVia7_Click(sender As Object, e As EventArgs) Handles LVia7.Click
        EscribirVia(7)
    End Sub

    Private Sub LVia8_Click(sender As Object, e As EventArgs) Handles LVia8.Click
        EscribirVia(8)
    End Sub

    Private Sub LVia9_Click(sender As Object, e As EventArgs) Handles LVia9.Click
        EscribirVia(9)
    End Sub

    Private Sub LVia10_Click(sender As Object, e As EventArgs) Handles LVia10.Click
        EscribirVia(10)
    End Sub

    Private Sub LVia11_Click(sender As Object, e As EventArgs) Handles LVia11.Click
        EscribirVia(11)
    End Sub

    Private Sub LVia12_Click(sender As Object, e As EventArgs) Handles LVia12.Click
        EscribirVia(12)
    End Sub

    Private Sub LVia13_Click(sender As Object, e As EventArgs) Handles LVia13.Click
        EscribirVia(13)
    End Sub

    Private Sub LVia14_Click(sender As Object, e As EventArgs) Handles LVia14.Click
        EscribirVia(14)
    End Sub

End Class
