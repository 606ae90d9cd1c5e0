' Sends codes, typed and confirmed with Enter or read from a serial scanner, one by one to the
' core's EntradaEnTransformacion. Each call uses the numeric lot box and the caller-set second lot
' and regrouping. After every attempt the grid lists today's transformation and regrouping entries
' again. The caller sets _Lote2, _Reagrupacion and _Puerto before the form loads, since OnLoad
' reads them. FEntradaTransformacionPalets overrides Entrar to expand a pallet code into its
' pending elements and feed each one through the base Entrar.
Namespace StrTrazabilidad
    ''' <summary>
    ''' Entry of raw material into cutting (INICIAR:TRANSFORMACION:ENTRADA, operations hub "Id
    ''' Completo"): each element scanned or typed enters transformation with the lot shown (core
    ''' EntradaEnTransformacion), or the regrouping when one is given; the day's entries are listed.
    ''' With a serial port number, the scanner on that port fills the code.
    ''' </summary>
    Partial Public Class FEntradaTransformacion
        Inherits Form
        Friend _Lote2 As String = ""
        Friend _Reagrupacion As String = ""
        Friend _Puerto As Integer
        ''' <summary>
        ''' These controls are Protected so the pallet subclass can write the status label and reuse
        ''' the same boxes.
        ''' </summary>
        Protected ReadOnly TId As New TextBox With {.Width = 220, .Font = New Font("Tahoma", 14)}
        Protected ReadOnly TLote As New TextBox With {.Width = 120, .Font = New Font("Tahoma", 14)}
        Protected ReadOnly LEstado As New Label With {.AutoSize = True, .Font = New Font("Tahoma", 12, FontStyle.Bold)}
        Protected ReadOnly Lista As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                           .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
        Private WithEvents _puertoSerie As IO.Ports.SerialPort

        Public Sub New()
            Text = "Entrada a transformación"
            Size = New Size(800, 560)
            ' The default lot is today's date as yyyyMMdd digits, which Entrar's Long.TryParse
            ' accepts.
            TLote.Text = Format(Now, "yyyyMMdd")
            Dim cab As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 80}
            cab.Controls.AddRange({New Label With {.Text = "ID", .AutoSize = True}, TId, New Label With {.Text = "Lote", .AutoSize = True}, TLote})
            Dim bCerrar As New Button With {.Text = "Cerrar", .AutoSize = True}
            AddHandler bCerrar.Click, Sub() Close()
            cab.Controls.Add(bCerrar)
            cab.SetFlowBreak(bCerrar, True)
            cab.Controls.Add(LEstado)
            Controls.Add(Lista)
            Controls.Add(cab)
            AddHandler TId.KeyDown, Sub(s, e)
                                        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : Entrar(TId.Text.Trim)
                                    End Sub
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            If _Reagrupacion <> "" Then Text &= " (reagrupación " & _Reagrupacion & ")"
            If _Puerto > 0 Then
                Try
                    ' With NewLine set to a carriage return, each ReadLine in the DataReceived
                    ' handler returns one scanned code.
                    _puertoSerie = New IO.Ports.SerialPort("COM" & _Puerto) With {.NewLine = vbCr}
                    _puertoSerie.Open()
                Catch ex As Exception
                    ' A port that fails to open is reported in the status label; codes can still
                    ' be typed.
                    LEstado.Text = "Puerto COM" & _Puerto & ": " & ex.Message
                End Try
            End If
            RellenaLista()
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            If _puertoSerie IsNot Nothing AndAlso _puertoSerie.IsOpen Then _puertoSerie.Close()
            MyBase.OnFormClosed(e)
        End Sub

        ''' <summary>
        ''' DataReceived runs on a port worker thread, so the code is read there, and the box and
        ''' Entrar run on the UI thread through BeginInvoke.
        ''' </summary>
        Private Sub _puertoSerie_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles _puertoSerie.DataReceived
            Dim codigo = _puertoSerie.ReadLine().Trim
            BeginInvoke(Sub()
                            TId.Text = codigo
                            Entrar(codigo)
                        End Sub)
        End Sub

        ''' <summary>Enters the element in transformation; True when the core accepted it.</summary>
        Protected Overridable Function Entrar(id As String) As Boolean
            If id = "" Then Return False
            Dim lote As Long
            ' A lot box that is not a whole number stops the entry before the core is called.
            If Not Long.TryParse(TLote.Text, lote) Then LEstado.Text = "Lote no válido" : Return False
            Dim fecha As Date = Now, fEscaner As Date = Now, personal As String = "", serie As String = "{FichaArticulo}", parte As String = "", coste As Double = 0
            ' The lot goes both as a number and as its text; the remaining arguments are fixed
            ' values.
            Dim ok = _ST.Core.Empresa.ProduccionElementos.EntradaEnTransformacion(id, fecha, lote, _Lote2, lote.ToString, personal, serie, "", "", fEscaner, parte, "", coste,
                                                                                  "", True, "", 0, 0, _Reagrupacion, "", "", False)
            LEstado.ForeColor = If(ok, Color.DarkGreen, Color.Red)
            LEstado.Text = If(ok, "ENTRADA: " & id, "NO ENTRA: " & id)
            ' The box is cleared and refocused whatever the result, ready for the next code.
            TId.Clear()
            TId.Focus()
            RellenaLista()
            Return ok
        End Function

        Protected Overridable Sub RellenaLista()
            ' @p0 is Today, so the grid shows entries whose FECHA_ENTRADA is from midnight on,
            ' newest first.
            Lista.DataSource = ConsultaDT(_Sesion.Db, "SELECT ID,COD_ARTICULO,LoteDestino,Lote2Destino,Cantidad,FECHA_ENTRADA FROM ELEM_RECEPCION" &
                                          " WHERE Destino IN ('Transformacion','Reagrupacion') AND FECHA_ENTRADA>=@p0 ORDER BY FECHA_ENTRADA DESC", Today)
        End Sub
    End Class

    ''' <summary>
    ''' Entry into cutting by pallets (INICIAR:TRANSFORMACION:ENTRADA:PALETS): the code scanned is a
    ''' pallet, and every element on it enters transformation.
    ''' </summary>
    Public Class FEntradaTransformacionPalets
        Inherits FEntradaTransformacion

        Public Sub New()
            Text = "Entrada a transformación por palets"
        End Sub

        Protected Overrides Function Entrar(id As String) As Boolean
            If id = "" Then Return False
            ' Only the pallet's elements whose Destino is null or is not yet transformation or
            ' regrouping are taken.
            Dim dt = ConsultaDT(_Sesion.Db, "SELECT ID FROM ELEM_RECEPCION WHERE COD_PALET=@p0 AND (Destino IS NULL OR Destino NOT IN ('Transformacion','Reagrupacion'))", id)
            If dt.Rows.Count = 0 Then LEstado.ForeColor = Color.Red : LEstado.Text = "Palet sin elementos pendientes: " & id : Return False
            Dim n = 0
            For Each r As DataRow In dt.Rows
                ' Each base Entrar overwrites the status and refreshes the grid, and the summary
                ' below replaces the last element's message; for example, 4 of 5 accepted gives
                ' "Palet X: 4 de 5 elementos en transformación" and returns True.
                If MyBase.Entrar(r(0).ToString) Then n += 1
            Next
            LEstado.Text = "Palet " & id & ": " & n & " de " & dt.Rows.Count & " elementos en transformación"
            Return n > 0
        End Function
    End Class
End Namespace
