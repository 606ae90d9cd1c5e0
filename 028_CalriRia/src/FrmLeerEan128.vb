''' <summary>
''' Reads a GS1-128 code (scanned, or given in z_Lectura) through Produccion.Ean128.DimeDatos and
''' hands its fields back in the z_ fields on OK.
''' </summary>
Public Class FrmLeerEan128
    Private _core As __Core

    ''' <summary>
    ''' The caller may preset z_CodTercero and z_Lectura before showing the form; z_CodTercero is
    ''' also handed to DimeDatos. The other z_ fields are what the caller reads back after OK.
    ''' </summary>
    Public z_CodTercero As String = ""
    Public z_Lectura As String = ""
    Public z_Ean128SSCC As String = ""
    Public z_Ean128Id As String = ""
    Public z_Ean128CodArticulo As String = ""
    Public z_Ean128Lote As String = ""
    Public z_Ean128Fecha As String = ""
    Public z_Ean128FechaCad As String = ""
    Public z_Ean128Peso As Decimal
    Public z_Ean128Uds As Double
    Public z_92 As String = ""
    Public z_PaisOri As String = ""
    Public z_PaisCri As String = ""

    ''' <summary>
    ''' Records whether the current text of TLectura has been decoded successfully. Any edit to the
    ''' text clears it.
    ''' </summary>
    Private _leido As Boolean

    Public Sub New(core_ As __Core)
        InitializeComponent()
        _core = core_
    End Sub

    Private Sub FrmLeerEan128_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting the text raises TextChanged, which clears _leido, before Leer runs on the preset
        ' reading.
        TLectura.Text = z_Lectura
        If z_Lectura <> "" Then Leer()
    End Sub

    Private Function Leer() As Boolean
        Try
            ' DimeDatos takes a consumption date, but this form neither shows it nor hands it
            ' back.
            Dim fechaConsumo As String = ""
            ' The z_ fields are passed positionally, and resp92, respPaisOri and respPaisCri by
            ' name. Their values after the call are what the summary below shows and the caller
            ' reads.
            _leido = _core.Empresa.Produccion.Ean128.DimeDatos(TLectura.Text.Trim, z_Ean128SSCC, z_Ean128Id, z_Ean128CodArticulo, z_Ean128Lote,
                                                              z_Ean128Fecha, z_Ean128FechaCad, fechaConsumo, z_Ean128Peso, z_Ean128Uds, z_CodTercero,
                                                              resp92:=z_92, respPaisOri:=z_PaisOri, respPaisCri:=z_PaisCri)
            ' An invalid code returns False, so BAceptar will not close the form on it.
            If Not _leido Then
                TDatos.Text = "Código no válido"
                Return False
            End If
            TDatos.Text = "SSCC: " & z_Ean128SSCC & vbCrLf & "ID: " & z_Ean128Id & vbCrLf &
                "Artículo: " & z_Ean128CodArticulo & vbCrLf & "Lote: " & z_Ean128Lote & vbCrLf &
                "Fecha: " & z_Ean128Fecha & vbCrLf & "Caducidad: " & z_Ean128FechaCad & vbCrLf &
                "Peso: " & z_Ean128Peso.ToString & vbCrLf & "Uds: " & z_Ean128Uds.ToString & vbCrLf &
                "País origen/crianza: " & z_PaisOri & " / " & z_PaisCri
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub TLectura_KeyDown(sender As Object, e As KeyEventArgs) Handles TLectura.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops the Enter key from being processed further by the text box.
            e.SuppressKeyPress = True
            ' Focus moves to OK only after a good read, so a second Enter then accepts.
            If Leer() Then BAceptar.Focus()
        End If
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' A text that has already been read is not decoded again. For example, if a scan is typed
        ' and OK is pressed without Enter, Leer runs here, and the form closes only if the code is
        ' valid.
        If Not _leido AndAlso Not Leer() Then Exit Sub
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub FrmLeerEan128_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 accepts the same way the OK button does.
        If e.KeyCode = Keys.F3 Then BAceptar_Click(BAceptar, EventArgs.Empty)
    End Sub
    Private Sub TLectura_TextChanged(sender As Object, e As EventArgs) Handles TLectura.TextChanged
        ' Any change to the text invalidates the last read, so OK decodes the current text rather
        ' than reusing stale fields.
        _leido = False
    End Sub
End Class
