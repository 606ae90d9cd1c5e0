' Runs an automatic palletizing screen on top of a FrmOpLector. Each scan typed into TId and
' confirmed with Enter is forwarded to that reader through ProcesarId, while this form tracks how
' many boxes the current pallet holds against a target. The LNumeroTotal label is the shared
' state: when it is empty, no pallet is open and the next scan opens one, either from an existing
' grouping or through ComenzarPale. Once it is set, each scan is counted from the reader's
' LContPalet. FinalizarPale closes the pallet when the target is reached or when "87" is scanned.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports SW
Imports StrExtensiones

Public Class FrmOpLectorPaletizadoAutomatico
    Private _core As __Core
    ''' <summary>
    ''' Reader form that actually processes every id; this form only feeds it values and reads back
    ''' its pallet counter.
    ''' </summary>
    Private _fExp As FrmOpLector
    Public Sub New(core_ As __Core, fExp_ As FrmOpLector)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_
        _fExp = fExp_
    End Sub
    ''' <summary>
    ''' Restores the saved window position only on the first activation, while focus returns to TId
    ''' on every activation.
    ''' </summary>
    Private _formActivado As Boolean
    Private Sub FrmOpLectorPaletizadoAutomatico_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try

            TId.Focus()
            TId.SelectAll()
            If Not _formActivado Then
                _formActivado = True
                Form.Posicion.Recuperar(Me, "PA", True)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmOpLectorPaletizadoAutomatico_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            LNumero.Text = ""
            LDe.Text = ""
            LNumeroTotal.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the error and returns False if closing throws.
    ''' </summary>
    Private Function PulsarCerrar() As Boolean
        Try
            Close()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.Enter
                    ProcesarLectura()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Trims the scan, and blank input is ignored. The Finally block refocuses and selects TId so
    ''' the next scan overwrites the previous one, even when processing failed.
    ''' </summary>
    Private Function ProcesarLectura() As Boolean
        Try

            Dim lectura As String = TId.Text.Trim()
            If lectura <> "" Then
                Select Case lectura
                    Case "87"
                        FinalizarPale()
                    Case Else
                        ProcesarIdElemento(lectura)
                End Select
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        Finally
            Try
                TId.Focus()
                TId.SelectAll()

            Catch ex As Exception

            End Try

        End Try
    End Function
    ''' <summary>
    ''' Mirrors the value into the reader's own text box before asking the reader to process it with
    ''' fixed default arguments.
    ''' </summary>
    Private Function ProcesarId(valor As String) As Boolean
        _fExp.TId.Text = valor
        Return _fExp.ProcesarId(valor, False, 0, False, "")
    End Function
    ''' <summary>
    ''' Recursive: LNumeroTotal decides whether a pallet is open, and both start paths call this
    ''' again once their state is set.
    ''' </summary>
    Private Function ProcesarIdElemento(id As String) As Boolean
        If LNumeroTotal.Text = "" Then
            'no está comenzada la paletización
            Select Case id.Length
                Case 18, 20
                    ' A 20-character scan starting with "00" is reduced to its last 18 characters
                    ' before the grouping lookup.
                    If id.Length = 20 And id.Substring(0, 2) = "00" Then id = id.Substring(2)
                    Dim idtmp As String = ""
                    If _core.Empresa.ProduccionAgrupaciones.Existe(id, False, idtmp) Then
                        Dim c As Integer = _core.Empresa.ProduccionAgrupaciones.NumeroElementos(id, False)
                        ProcesarId(id)
                        LDe.Text = "de"
                        LNumero.Text = "0"
                        LNumeroTotal.Text = ""
                        ' LNumeroTotal is still empty here, so the id returned by Existe goes
                        ' through the not-started branch again.
                        Return ProcesarIdElemento(idtmp)
                    Else
                        _core.Utilidades.W_Ko("No existe el palé " & id, 0, False)
                        Return False
                    End If
                Case Else
                    ' ComenzarPale fills LNumeroTotal, so the recursive call counts this same id
                    ' in the started branch.
                    If ComenzarPale(id) Then Return ProcesarIdElemento(id)
                    Return False
            End Select
        Else
            'pista iniciada
            'forzamos el uso de palé
            ProcesarId(id)
            ' The count is taken from the reader's LContPalet rather than incremented here;
            ' reaching or passing the target closes the pallet.
            LNumero.Text = _fExp.LContPalet.Text
            Dim numero As Integer = LNumero.Text.A_Integer
            Dim numeroTotal As Integer = LNumeroTotal.Text.A_Integer
            LNumero.Text = numero.ToString

            If numero >= numeroTotal Then
                FinalizarPale()
            End If
            Return True

        End If
    End Function
    Private Function ComenzarPale(id As String) As Boolean
        Try

            Dim articulo As String
            ' Long scans beginning with "00" are read as concatenated segments. The first 20
            ' characters are skipped, and an optional "17" segment of 8 characters is dropped. A
            ' "310" segment of 10 characters must then follow, and a "240" prefix precedes the
            ' article code. If "310" or "240" is missing, articulo stays empty and the scan is
            ' rejected.
            If id.Length > 33 AndAlso id.Substring(0, 2) = "00" Then
                ' formato [00][PALE][17][FEC][240][UD?]
                articulo = ""
                Dim resto As String = id.Substring(20)
                If resto.Substring(0, 2) = "17" Then
                    resto = resto.Substring(8)
                End If
                If resto.Substring(0, 3) = "310" Then
                    resto = resto.Substring(10)
                    If resto.Substring(0, 3) = "240" Then
                        resto = resto.Substring(3)
                        ' Example: "0012345" (7 characters) loses its leading zero and becomes
                        ' "012345", while "123" is left-padded to "000123".
                        If resto.Length = 7 Then
                            If resto.Substring(0, 1) = "0" Then
                                resto = resto.Substring(1)
                            End If
                        End If
                        If resto.Length < 6 Then
                            resto = StrDup(6 - resto.Length, "0") & resto
                        End If
                        articulo = resto
                    End If
                End If
            Else
                articulo = _core.Empresa.ProduccionElementos.DimeCodArticulo(id, "")
            End If
            If articulo = "" Then
                _core.Utilidades.W_Ko("ID: " & id & " NO ENCONTRADO", 0, False)
                Return False
            End If
            ' datosArticulo(0) and datosArticulo(1) follow the order of this field list.
            Dim datosArticulo As Object() = _core.Empresa.Articulos.ValorCampos(articulo, "CAJAS_PALET,EtiquetaPale", False)
            If datosArticulo Is Nothing Then
                _core.Utilidades.W_Ko("ARTICULO: " & articulo & " NO ENCONTRADO", 0, False)
                Return False
            End If
            ' The box target falls back from the article's CAJAS_PALET to the NumeroCajasPale
            ' parameter and then to 48, each time the previous source gives zero.
            Dim numeroCajasPale As Integer = Extensiones.A_Integer_O(datosArticulo(0))

            If numeroCajasPale = 0 Then
                numeroCajasPale = _core.ParametroConfiguracion("NumeroCajasPale").A_Integer
            End If
            If numeroCajasPale = 0 Then
                numeroCajasPale = 48
            End If
            Dim etiquetaPale As String = datosArticulo(1).ToString
            ' This tests the scanned text in TId, not the id argument, so a pallet opened from an
            ' 18 to 20 character grouping scan does not send "77" to the reader.
            If TId.Text.Length >= 18 AndAlso TId.Text.Length < 21 Then
            Else
                ProcesarId("77")
            End If
            LDe.Text = "de"
            LNumero.Text = "0"
            LNumeroTotal.Text = numeroCajasPale.ToString
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Private Function FinalizarPale() As Boolean
        Try
            ' "87" is also the close code accepted in ProcesarLectura. With format "A4", the id
            ' becomes "87FMTA4".
            Dim id As String = "87"
            Dim formato As String = TFormato.Text.Trim
            If formato <> "" Then
                id &= "FMT" & formato
            End If
            ' Clearing LNumeroTotal marks no pallet as open, so the next scan starts a new one;
            ' the format box is also emptied so a format applies to one close only.
            TFormato.Text = ""
            LNumero.Text = ""
            LDe.Text = ""
            LNumeroTotal.Text = ""
            Return ProcesarId(id)

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub FrmOpLectorPaletizadoAutomatico_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            ' The window position is saved under the same "PA" key it is restored from on first
            ' activation.
            Form.Posicion.Guardar(Me, "PA", True, Nothing, Nothing, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TFormato_EditValueChanged(sender As Object, e As EventArgs) Handles TFormato.EditValueChanged

    End Sub

    ''' <summary>
    ''' Enter in the format box hands focus back to TId so scanning can continue.
    ''' </summary>
    Private Sub TFormato_KeyDown(sender As Object, e As KeyEventArgs) Handles TFormato.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.Enter
                    TId.Focus()
                    TId.SelectAll()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' F11 closes the form the same way as BCerrar.
    ''' </summary>
    Private Sub FrmOpLectorPaletizadoAutomatico_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F11
                    PulsarCerrar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        PulsarCerrar()
    End Sub
End Class
