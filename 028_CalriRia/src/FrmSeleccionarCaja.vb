' Shows up to four box types from TB_TIPOS_CAJA as buttons and returns the chosen row to the
' caller through Z_DR. The constructor stores the core object and the code list, and Load runs
' CargarCajas, which queries the table and then either closes at once or fills the buttons. Each
' button keeps its DataRow in Tag, so a click or its function key copies that row to Z_DR and
' closes with OK. Escape or an empty result closes with Cancel, and Z_DR is not assigned on those
' paths.
Imports System.Windows.Forms
Imports SL

Public Class FrmSeleccionarCaja

    Private _core As __Core
    ''' <summary>
    ''' Box codes to offer; they go into the query filter with ';' as the separator argument and
    ''' appear in the message when nothing matches.
    ''' </summary>
    Private _cajas As String
    ''' <summary>
    ''' Chosen row, assigned only on the paths that close with OK.
    ''' </summary>
    Public Z_DR As DataRow

    Public Sub New(ByVal core_ As __Core,
                   ByVal cajas_ As String)
        InitializeComponent()
        _core = core_
        _cajas = cajas_
    End Sub
    Private Sub FrmSeleccionarCaja_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Call CargarCajas()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmSeleccionarCaja_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F2 and F3 need no visibility check because the form stays open only with two or more
            ' rows, so the first two buttons are always filled; F4 and F5 can point at buttons
            ' left hidden when only two or three rows come back.
            Select Case e.KeyCode
                Case Keys.F2
                    Call BCaja1_Click(Nothing, Nothing)
                Case Keys.F3
                    Call BCaja2_Click(Nothing, Nothing)
                Case Keys.F4
                    If BCaja3.Visible Then Call BCaja3_Click(Nothing, Nothing)
                Case Keys.F5
                    If BCaja4.Visible Then Call BCaja4_Click(Nothing, Nothing)
                Case Keys.Escape
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Function CargarCajas() As Boolean
        Try
            ' Every slot starts hidden, so only slots that receive a row below become visible.
            BCaja1.Visible = False
            LObs1.Visible = False
            LF2.Visible = False
            BCaja2.Visible = False
            LObs2.Visible = False
            LF3.Visible = False
            BCaja3.Visible = False
            LObs3.Visible = False
            LF4.Visible = False
            BCaja4.Visible = False
            LObs4.Visible = False
            LF5.Visible = False

            Dim sql As String
            ' TOP 4 matches the four button slots, so rows past the fourth by Orden are never
            ' offered; COALESCE turns a missing Tara into 0 so the format below gets a number.
            sql = "SELECT TOP 4 Codigo,Nombre,Observacion,COALESCE(Tara,0) Tara,COALESCE(Flejes,0) Flejes,COALESCE(TaraTapa,0) TaraTapa FROM TB_TIPOS_CAJA"
            sql &= " WHERE 0<1 " & _core.dbE.SQL.DimeFiltroSucesivo("", "Codigo", _cajas, False, False, ";")
            sql &= " Order BY Orden"
            Dim dt As DataTable
            dt = _core.dbE.DataTable(sql, Nothing, "Table", False)


            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                SW.Util.DarMensaje("NO HAY CAJAS: " & _cajas)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Return True
            End If

            ' A single match leaves nothing to choose, so that row is returned with OK and no
            ' buttons are shown.
            If dt.Rows.Count = 1 Then
                Z_DR = dt.Rows(0)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            End If

            Dim i As Integer = 0
            For Each dr As DataRow In dt.Rows
                ' Code, name and Tara go on three lines; "0.00##" keeps two to four decimals, so a
                ' Tara of 1.5 shows as 1.50 and 2.125 as 2.125.
                Dim text As String = dr(0).ToString & vbCrLf &
                                     dr(1).ToString & vbCrLf &
                                     Format(dr(3), "0.00##")
                Dim obs As String = dr(2).ToString

                ' i follows row order, so the Orden sort decides which button and function key
                ' each row gets.
                Select Case i
                    Case 0
                        BCaja1.Text = text
                        LObs1.Text = obs
                        BCaja1.Tag = dr
                        BCaja1.Visible = True
                        LObs1.Visible = True
                        LF2.Visible = True
                    Case 1
                        BCaja2.Text = text
                        LObs2.Text = obs
                        BCaja2.Tag = dr
                        BCaja2.Visible = True
                        LObs2.Visible = True
                        LF3.Visible = True
                    Case 2
                        BCaja3.Text = text
                        LObs3.Text = obs
                        BCaja3.Tag = dr
                        BCaja3.Visible = True
                        LObs3.Visible = True
                        LF4.Visible = True
                    Case 3
                        BCaja4.Text = text
                        LObs4.Text = obs
                        BCaja4.Tag = dr
                        BCaja4.Visible = True
                        LObs4.Visible = True
                        LF5.Visible = True
                End Select
                i += 1
            Next

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The four click handlers differ only in their button; the key handler calls them with Nothing
    ''' arguments, which they do not use.
    ''' </summary>
    Private Sub BCaja1_Click(sender As Object, e As EventArgs) Handles BCaja1.Click
        Try
            Z_DR = BCaja1.Tag
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCaja2_Click(sender As Object, e As EventArgs) Handles BCaja2.Click
        Try
            Z_DR = BCaja2.Tag
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCaja3_Click(sender As Object, e As EventArgs) Handles BCaja3.Click
        Try
            Z_DR = BCaja3.Tag
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCaja4_Click(sender As Object, e As EventArgs) Handles BCaja4.Click
        Try
            Z_DR = BCaja4.Tag
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


End Class
