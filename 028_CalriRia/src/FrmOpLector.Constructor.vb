' Code for a DevExpress operator form that accumulates units and kilograms per article while an
' order or pallet is active. The constructor stores the shared core object and the startup options
' for use elsewhere in the partial class. A keyboard handler reloads the current order on F5 and
' closes the form on F11. Switching pallet clears the accumulated list before other lines are
' added.
Imports StrConfig
Imports CalriRia.Interlocutor
Imports StrExtensiones
Imports DevExpress.XtraEditors

Partial Public Class FrmOpLector
    Inherits XtraForm

    Public WithEvents Timer1 As Timer

    Public Sub New(ByVal core_ As __Core, Optional ByVal lecturaInicial_ As String = "", Optional iniciarMini_ As Boolean = False)
        InitializeComponent()
        _core = core_
        _iniciarMini = iniciarMini_
        _lecturaInicial = lecturaInicial_
        LIdCorto.Text = ""
        LOperacion.Text = ""
    End Sub

    ''' <summary>
    ''' Stopping the timer here keeps its ticks from touching controls while the form closes.
    ''' </summary>
    Private Sub FrmOpLector_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Timer1.Stop()
            LPedido.Text = ""
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub FrmOpLector_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F5
                    'recargo el pedido actual
                    If _CodPedidoActual <> "" Then Me.RellenaPTPedido(_CodPedidoActual)
                Case Keys.F11

                    Me.Close()
            End Select
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Returns False, and changes nothing, when neither an order code nor a pallet label is set.
    ''' </summary>
    Private Function IncrementaLinea(CodArticulo As String, Uds As Double, Kgs As Decimal) As Boolean


        Try
            If _CodPedidoActual <> "" Or LPalet.Text <> "" Then
                Dim Index As Integer
                Dim encontrado As Boolean
                ' Rows are matched on their first column, so at most one row per article code is
                ' updated.
                For Contador As Integer = 0 To LVP.Items.Count - 1
                    If LVP.Items(Contador).Text = CodArticulo Then
                        Index = Contador
                        encontrado = True
                        Exit For
                    End If
                Next
                If Not encontrado Then

                    ' A new row gets the article name plus four zero columns, so subitems 3
                    ' (units) and 5 (kilograms) can always be read below.
                    Dim dr = LVP.Items.Add(CodArticulo)
                    dr.SubItems.Add(_core.Empresa.Articulos.DimeNombre(CodArticulo))
                    dr.SubItems.Add("0")
                    dr.SubItems.Add("0")
                    dr.SubItems.Add("0")
                    dr.SubItems.Add("0")
                    Index = LVP.Items.Count - 1
                End If
                'incremento
                Dim uds_linea As Double = LVP.Items(Index).SubItems(3).Text.A_Double
                Dim Kgs_linea As Decimal = LVP.Items(Index).SubItems(5).Text.A_Decimal
                'si estamos aqui, incrementamos.
                uds_linea += Uds
                Kgs_linea += Kgs
                LVP.Items(Index).SubItems(3).Text = uds_linea.ToString
                LVP.Items(Index).SubItems(5).Text = Format(Kgs_linea, _core.FormatoPeso)
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Resets the counter and both lists so the previous pallet's lines do not carry over to the
    ''' new one.
    ''' </summary>
    Private Function CambiarPalet(CodPalet As String) As Boolean
        'vacio los controles relacionados con palets.
        Try
            LPalet.Text = CodPalet
            LCont.Text = "0"
            LId.Items.Clear()
            LVP.Items.Clear()
            'calculo palets

            LContPalet.Text = _core.Empresa.ProduccionAgrupaciones.NumeroElementos(CodPalet, False).ToString
            DarInfo(True, "EDITAR PALET")
            LOperacion.Text = "Asignar mercancía a palé existente"

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


End Class
