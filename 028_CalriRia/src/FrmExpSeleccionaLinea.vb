' Dialog that shows one production element and the lines of one order, and lets the user pick one
' line, whose number is returned in z_Linea. The caller sets z_Id, z_CodPedido and optionally
' z_Linea before showing it. Load builds the list columns and calls Rellenar, which fills the
' element labels and then calls RellenaPedido to list and preselect the order lines. Accepting
' with F3 or the button stores the chosen line number and closes with OK. Any other close leaves
' z_Linea at 0, so 0 means no choice.
Imports SW.Util
Imports StrExtensiones.Extensiones

Public Class FrmExpSeleccionaLinea
    Private _core As __Core
    Public z_Id As String
    Public z_CodPedido As String
    ''' <summary>
    ''' On entry this is the line to preselect, with 0 meaning none. On exit it is the chosen line
    ''' number, or 0 if the dialog was not accepted.
    ''' </summary>
    Public z_Linea As Integer
    Public Sub New(ByVal core_ As __Core)
        InitializeComponent()
        _core = core_
    End Sub
    Private Sub FExpSeleccionaLinea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Exceptions raised by the key actions are swallowed here without any message.
        Try
            Select Case e.KeyCode

                Case Keys.F3
                    PulsarAceptar()

                Case Keys.Escape
                    PulsarCancelar()

            End Select
        Catch ex As Exception
        End Try

    End Sub

    Private Sub FExpSeleccionaLinea_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Because VB treats Nothing as equal to "", unset fields also hit these checks. They
            ' only warn and clear the labels, so loading continues with the empty values.
            If z_Id = "" Then
                MsgBox("ID NO INDICADO")
                Vaciar()
            End If
            If z_CodPedido = "" Then
                MsgBox("COD PEDIDO NO INDICADO")
                Vaciar()
            End If

            ' The seven columns follow the order of the seven fields selected in RellenaPedido.
            ' The first column holds the line number, which preselection and acceptance read from
            ' each item's Text.
            LV.Columns.Add("LÍNEA", 120)
            LV.Columns.Add("CÓDIGO", 220)
            LV.Columns.Add("CONCEPTO", 220)
            LV.Columns.Add("UD PED", 100, HorizontalAlignment.Right)
            LV.Columns.Add("UD ALB", 100, HorizontalAlignment.Right)
            LV.Columns.Add("KG PED", 100, HorizontalAlignment.Right)
            LV.Columns.Add("KG ALB", 100, HorizontalAlignment.Right)

            Rellenar()

        Catch ex As Exception
            MostrarError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' Vacia el formulario
    ''' </summary>
    Private Function Vaciar() As Boolean

        Try
            LId.Text = ""
            LCodArticulo.Text = ""
            LNombreArticulo.Text = ""
            LKg.Text = ""
            Lud.Text = ""

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False

        End Try

    End Function


    ''' <summary>
    ''' Rellena los datos de un títido
    ''' </summary>
    Private Function Rellenar() As Boolean

        Try
            LId.Text = z_Id

            ' Asks for three values of the element: article code, gross weight minus tare, and
            ' number of packages. They are read below as indices 0, 1 and 2.
            Dim devs() As Object = _core.Empresa.ProduccionElementos.ValorCampos(z_Id, "COD_ARTICULO,PESO_BRUTO-TARA,NUM_BULTOS", False)

            ' Even when the id is not found, execution still reaches the order line listing.
            If devs Is Nothing Then
                MsgBox("ID NO ENCONTRADO " & z_Id)
                Vaciar()
            Else
                Dim CodArticulo As String = devs(0).ToString
                LCodArticulo.Text = CodArticulo
                LNombreArticulo.Text = _core.Empresa.Articulos.DimeNombre(CodArticulo)
                LKg.Text = Format(devs(1), _core.FormatoPeso)
                Lud.Text = Format(devs(2), "#,###,##0.##")
            End If

            ' rellena pedidos
            Return RellenaPedido()

        Catch ex As Exception
            MostrarError(ex, "")
            Return False

        End Try


    End Function

    Private Function RellenaPedido() As Boolean

        Try
            LV.Items.Clear()

            Dim SQL As String

            ' Joins header and line tables on COD_PEDIDO, keeps only the requested order and sorts
            ' by line number.
            SQL = "SELECT L.SIGES_NMLINEA,L.COD_ARTICULO,L.CONCEPTO,L.UDS,L.UD_REAL,L.PESO,L.KG_REAL "
            SQL &= " FROM " & _core.Empresa.Docs.TablaAlbVCab & " AS C," & _core.Empresa.Docs.TablaAlbVLin & " AS L "
            SQL &= " WHERE C.COD_PEDIDO=L.COD_PEDIDO "
            SQL &= " AND C.COD_PEDIDO=" & z_CodPedido.SQL_EntreComillas("'")
            SQL &= " ORDER BY L.SIGES_NMLINEA"

            _core.dbE.LV_Rellenar(LV, SQL, Nothing, Nothing, True, 0, False, False)

            ' Seleccionamos la línea
            If Not z_Linea = 0 Then
                For Each it As ListViewItem In LV.Items

                    ' The match is done on text, so z_Linea 3 matches an item reading "3". Only
                    ' the first match is selected.
                    If it.Text = z_Linea.ToString Then
                        it.Selected = True
                        Exit For
                    End If
                Next

            End If

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False

        End Try


    End Function

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean

        Try
            ' Both a missing selection and a non-numeric first column keep the dialog open and
            ' return False.
            If LV.SelectedItems.Count > 0 Then

                Dim textoLinea As String = LV.SelectedItems(0).Text
                ' Comprobamos que se ha seleccionado
                If IsNumeric(textoLinea) Then
                    z_Linea = CInt(textoLinea)
                Else
                    MsgBox("SELECCIONE LINEA")
                    Return False
                End If

            Else
                MsgBox("SELECCIONE LÍNEA")
                Return False

            End If

            ' DialogResult is set to OK before Close so that FormClosed keeps the chosen z_Linea.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False

        End Try


    End Function

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub

    Private Sub FExpSeleccionaLinea_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing any other way, including the title bar button, clears the choice.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            z_Linea = 0
        End If
    End Sub

    ''' <summary>
    ''' El usuario pulsa cancelar
    ''' </summary>
    Private Function PulsarCancelar() As Boolean

        Try
            ' FormClosed would also reset this, since the result here is Cancel.
            z_Linea = 0
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False

        End Try

    End Function
End Class
