' Prints generic labels from a Windows Forms dialog. The print action reads a pause and a label
' code, then works in one of two modes. In count mode it prints N labels numbered from 1 to N. In
' range mode it counts from Desde to Hasta, either up or down. For each number, NuevaEtiqueta
' creates a temporary element for a generic article, saves it, prints its label and deletes it
' again. Load restores the mode, numbers and label code from user settings, and closing saves them
' back.
Imports StrExtensiones
Imports CalriRia

Namespace StrTrazabilidad
Public Class FEtiGen

    Private Sub BEtiquetas_Click(ByVal sender As System.Object, e As System.EventArgs) Handles BEtiquetas.Click
        Dim n As Integer
        Try
            Dim pausa As Integer = TPausa.Text.A_Integer

            Dim codigoEtiqueta As String = StrEtiquetado1.CodigoEtiqueta
            If RaNEti.Checked Then
                n = 1
                ' An empty or non-numeric count falls back to one label, so a value of "3" prints
                ' labels with counters 1, 2 and 3.
                If TNEti.Text <> "" And IsNumeric(TNEti.Text) Then n = CInt(TNEti.Text)
                For i = 1 To n
                    Call NuevaEtiqueta(i, codigoEtiqueta, pausa)
                Next
            Else
                Dim Desde As Integer = TDesde.Text.A_Integer
                Dim Hasta As Integer = THasta.Text.A_Integer
                Dim paso As Integer = 1
                ' The step follows the direction of the bounds, so Desde=10 and Hasta=7 prints 10,
                ' 9, 8, 7, and equal bounds print a single label.
                If Desde > Hasta Then paso = -1
                For i = Desde To Hasta Step paso
                    Call NuevaEtiqueta(i, codigoEtiqueta, pausa)
                Next
            End If
            SW.Util.DarMensaje("OK " & n)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' Saca una nueva etiqueta del articulo genenerico
    Private Function NuevaEtiqueta(contador As Integer, codEtiqueta As String, ByVal pausa As Integer) As Boolean

        ' The element exists only to carry the label's data within this call. Any exception is
        ' shown and returns False, so the calling loop goes on with the next counter.
        Try
            Dim Elem As New Elemento
            Elem.Cont_ET = contador

            Dim CodArtGenerico As String = _ST.Core.ParametroConfiguracion("CodArticuloGenerico")
            ' When the configuration parameter is empty, article code "30000" is used instead.
            If CodArtGenerico = "" Then CodArtGenerico = "30000"
            ' One timestamp is taken so that both date arguments get the same value.
            Dim fec As Date = Now
            Dim LOG As __Logistica = __Logistica.__NuevaLogistica_PZ(_ST.Core, CodArtGenerico, 0, 0)
            Dim ok As Boolean
            Elem.AsignarDatosBasicos(LOG, "", "Matanza", "Almacen", fec, fec, "", "", "0", "", "", 0, 0, "", "", "", "", True)
            Dim IdElemento As String = Elem.GrabarNuevo("", "ELEM_RECEPCION")

            ok = Elem.SacarEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Generica, codEtiqueta, "", 0, "", LInfoCom, 0, False)
            ' The pause comes after printing and before deletion, and a value of zero skips it.
            If pausa <> 0 Then Call SL.Sistema.Pausa(pausa)
            ' The temporary element is deleted whether or not printing reported success.
            _ST.Core.Empresa.ProduccionElementos.BorrarElemento(IdElemento, False, "", False, False, False, False, "")

            Return ok

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Sub FEtiGen_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' If neither radio button is checked, the stored mode is left as it was.
            If RaNEti.Checked Then
                My.Settings.EtiGenTipo = "N"
            ElseIf RaContador.Checked Then
                My.Settings.EtiGenTipo = "C"
            End If
            My.Settings.EtiGenNumero = TNEti.Text.A_Integer
            My.Settings.EtiGenDesde = TDesde.Text.A_Integer
            My.Settings.EtiGenHasta = THasta.Text.A_Integer
            My.Settings.EtiGenPausa = TPausa.Text.A_Integer
            My.Settings.EtiGenCodigo = StrEtiquetado1.CodigoEtiqueta
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FEtiGen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    ' F3 runs the same routine as the print button, passing Nothing for arguments
                    ' that the handler never reads.
                    Call BEtiquetas_Click(Nothing, Nothing)
                Case Keys.F10
                    Call StrEtiquetado1.MostrarPanel()
                Case Keys.F11
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FEtiGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The label control is set up for generic labels first, so the saved code assigned at
            ' the end applies to an initialized control.
            Call StrEtiquetado1.Iniciar(_ST.Core, __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Generica, "", 0)

            Select Case My.Settings.EtiGenTipo
                Case "N"
                    RaNEti.Checked = True
                Case "C"
                    RaContador.Checked = True
            End Select
            TNEti.Text = My.Settings.EtiGenNumero.ToString
            TDesde.Text = My.Settings.EtiGenDesde.ToString
            THasta.Text = My.Settings.EtiGenHasta.ToString
            TPausa.Text = My.Settings.EtiGenPausa.ToString

            Dim cod As String = My.Settings.EtiGenCodigo
            ' An empty saved code leaves the control's own default code in place.
            If cod <> "" Then StrEtiquetado1.CodigoEtiqueta = cod
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This handler serves both radio buttons, so each change shows only the input group for the
    ''' checked mode.
    ''' </summary>
    Private Sub RaContador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaNEti.CheckedChanged, RaContador.CheckedChanged
        Try
            GrContador.Visible = RaContador.Checked
            GrNEti.Visible = RaNEti.Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TSB_Contadores_Click(ByVal sender As System.Object, e As System.EventArgs) Handles TSB_Contadores.Click
        Try
            Dim sql As String = "SELECT * FROM TB_CONTADORES"
            ' Counters are filtered by the current four-digit year, which PonComillas quotes for
            ' the SQL text.
            sql &= " WHERE EJERCICIO=" & _Sesion.Db.SQL.PonComillas(Format(Now, "yyyy"))
            sql &= " AND TIPO='ET'"

            Dim form As New SW.FGrDatos
            form.MostrarLista(_Sesion.Db, sql, "CONTADORES DE ETIQUETAS", False, False, False, False, False, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

End Class
End Namespace
