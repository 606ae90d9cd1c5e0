' Splits one warehouse deposit element into two. The form loads the element's lot, article,
' location, bundles, tare and gross by ID, and the user enters the bundles and weights to split
' off, either typed by hand or scaled from the bundle count. Every edit reruns ColocaDatosPeso,
' which shows the net weights and what will remain on the original element. Accept, by button or
' F3, calls DivideElemDepo and then writes secondary weights onto the new element. DialogResult is
' OK, and z_NuevoId holds the new ID, only when the split returned a non-empty ID.
Option Explicit On
Imports DevExpress.XtraEditors
Imports StrExtensiones.Extensiones
Namespace StrTrazabilidad
Public Class FDepoDividir
    Inherits XtraForm

    ''' <summary>
    ''' ID of the element being split; set once by the constructor and used by both the load query
    ''' and the split call.
    ''' </summary>
    Private _Id As String
    ''' <summary>
    ''' Holds the ID returned by the split, so the caller can read it after an OK result.
    ''' </summary>
    Public z_NuevoId As String

    Public Sub New(ByVal Id As String)
        InitializeComponent()
        _Id = Id
    End Sub

    Private Sub FDepoDividir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            ' Focus moves only while the bundles field is empty, so activating the form again does
            ' not pull focus away once the user has typed.
            If TBultos.Text = "" Then TBultos.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FDepoDividir_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode

                Case Keys.F3 : PulsarAceptar()

            End Select
        Catch ex As Exception

        End Try
    End Sub


    Private Sub FDepoDividir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Rellenar()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function Rellenar() As Boolean
        Try
            Dim sql As String = "SELECT * FROM TB_DEPO_ELEM WHERE ID=" & _Sesion.Db.SQL.PonComillas(_Id)
            Dim R As DataRow = _Sesion.Db.DimeDataRow(sql)
            ' If no row is found, the initial fields stay blank, so every later calculation treats
            ' the initial amounts as zero.
            If R Is Nothing Then
                MsgBox("NO ENCONTRADO " & _Id)
                Exit Function
            End If
            TId.Text = _Id
            TIdCorto.Text = R("COD_ALMACEN").ToString
            TLote.Text = R("LOTE").ToString
            TLote2.Text = R("LOTE2").ToString
            TCodArticulo.Text = R("COD_ARTICULO").ToString
            TNombre.Text = _ST.Core.Empresa.Articulos.DimeNombre(TCodArticulo.Text)
            TUbicacion.Text = R("UBICACION").ToString
            TBultosIni.Text = R("N_BULTOS").ToString
            TTaraIni.Text = R("TARA").ToString
            TBrutoIni.Text = R("BRUTO").ToString
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try

            ' TBultosFin holds initial minus split bundles, computed by ColocaDatosPeso. For
            ' example, 10 initial and 10 split gives 0, which is rejected, so the original element
            ' always keeps at least one bundle.
            Dim B_Nuevos As Double = TBultosFin.Text.A_Double
            If B_Nuevos <= 0 Then
                MsgBox("Los bultos finales no pueden ser <=0")
                Return False
            End If

            Dim bultos As Double = TBultos.Text.A_Double
            Dim tara As Double = TTara.Text.A_Double
            Dim bruto As Double = TBruto.Text.A_Double
            Dim peso_neto As Double = bruto - tara


            Me.z_NuevoId = StrT.Doc.Depo.DivideElemDepo(_Id, peso_neto, bultos, tara)

            ' An empty ID means the split did not happen: the form stays open and the function
            ' returns its default False.
            If Me.z_NuevoId <> "" Then
                Dim peso_neto_S As Double = TPesoNeto_S.Text.A_Double
                ' Setting secondary tare to 0 and secondary gross to the entered value makes the
                ' new element's secondary net equal TPesoNeto_S.
                Dim sql As String = "UPDATE TB_DEPO_ELEM SET TARA_S=0,BRUTO_S=" & _Sesion.Db.SQL.A_Numero(peso_neto_S) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Me.z_NuevoId)
                _Sesion.Db.EjecutarSql(sql, False)

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Return True
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        Try

            ' Cancelar
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    Private Sub TBrutoIni_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBrutoIni.EditValueChanged, TTaraIni.TextChanged, TBultos.TextChanged, TTara.TextChanged, TBruto.TextChanged
        ColocaDatosPeso()
    End Sub

    Private Function ColocaDatosPeso() As Boolean
        Try

            Dim b1 As Double = TBultosIni.Text.A_Double
            Dim b2 As Double = TBultos.Text.A_Double
            Dim t1 As Double = TTaraIni.Text.A_Double
            Dim bt1 As Double = TBrutoIni.Text.A_Double
            Dim n1 As Double = bt1 - t1
            TNetoIni.Text = Format(n1, _ST.Core.FormatoPeso)

            ' This line only ever enables the check box; it never disables it.
            If b2 <> 0 Then ChPesoProporcional.Enabled = True

            ' Scales the initial weights by split/initial bundles. With 10 bundles, tare 5 and
            ' gross 105, splitting 4 gives tare 2, gross 42 and net 40, leaving 6, 3, 63 and 60.
            ' Writing these fields fires their change handlers, so this method runs again.
            If ChPesoProporcional.Checked And b1 > 0 Then
                TTara.Text = Format(t1 * b2 / b1, _ST.Core.FormatoPeso)
                TBruto.Text = Format(bt1 * b2 / b1, _ST.Core.FormatoPeso)
            End If

            Dim t2 As Double = TTara.Text.A_Double
            Dim bt2 As Double = TBruto.Text.A_Double
            Dim n2 As Double = bt2 - t2
            TNeto.Text = Format(n2, _ST.Core.FormatoPeso)

            ' The empty format string gives a plain number for bundles, without the weight format.
            TBultosFin.Text = Format(b1 - b2, "") ' bultos
            TTaraFin.Text = Format(t1 - t2, _ST.Core.FormatoPeso)
            TBrutoFin.Text = Format(bt1 - bt2, _ST.Core.FormatoPeso)
            TNetoFin.Text = Format(n1 - n2, _ST.Core.FormatoPeso)

            Return True

        Catch ex As Exception
        End Try
    End Function

    Private Sub BAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAceptar.Click
        PulsarAceptar()
    End Sub

    Private Sub ChPesoProporcional_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChPesoProporcional.CheckedChanged
        Try
            ' In proportional mode tare and gross are derived values, so typing into them is
            ' blocked.
            TTara.Enabled = Not ChPesoProporcional.Checked
            TBruto.Enabled = Not ChPesoProporcional.Checked

            ColocaDatosPeso()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TPesoNeto_S_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TPesoNeto_S.KeyPress
        SW.Form.__Eventos.KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' TTara and TBruto are also wired to the TextChanged handler above, so one edit can trigger
    ''' the recalculation twice.
    ''' </summary>
    Private Sub TBruto_EditValueChanged(sender As Object, e As EventArgs) Handles TBruto.EditValueChanged, TTara.EditValueChanged
        ColocaDatosPeso()
    End Sub
End Class
End Namespace
