' Edits one detail row of TB_MATANZA_PLANIFL in a dialog, identified by provider, date, line and
' detail number. The caller sets the four z_ fields before showing the form. Load wires the party
' lookups, and Rellenar shows the key and, when z_Detalle is above zero, loads the row. Aceptar,
' from the toolbar or F3, runs ComprobarDatos and then Grabar, which inserts a new detail when
' z_Detalle is zero and otherwise updates the existing one. After a successful save the dialog
' returns OK, with z_Detalle holding the saved detail number.
Imports NorsaNia.__Maestro
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FMatanzaPorcinoPlanifDetalle
    ''' <summary>
    ''' Key of the row, read in Load, so they must be set before the form is shown. A z_Detalle of
    ''' zero means a new detail.
    ''' </summary>
    Public z_Proveedor As String
    Public z_Fecha As Date
    Public z_Linea As Integer
    Public z_Detalle As Integer

    ''' <summary>
    ''' Created in Load and kept, so that Rellenar calls ColocaTercero on the same instance that was
    ''' given the party controls.
    ''' </summary>
    Private _ClEvT As CalriRia.__Core.__Empresa.__Terceros.__EventosTercero

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub FMatanzaPorcinoPlanifDetalle_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                ' F3 acts as a shortcut for Aceptar; any exception here is swallowed.
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub


    Private Sub FMatanzaPorcinoPlanifDetalle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _ClEvT = New CalriRia.__Core.__Empresa.__Terceros.__EventosTercero(_ST.Core)

        ' Hands the party-type, party and centre buttons, boxes and labels, plus the guide box, to
        ' _ClEvT.
        _ClEvT.AsignarEventos(True, "P", BTipoTercero, LTipoTercero, BTercero, TTercero, BCentro, TCentro, Nothing, Nothing, LTercero, LCentro, TGuia, Nothing, Nothing)

        ' Labels start empty, so a new detail shows no names until a party is chosen;
        ' ComprobarDatos reads an empty LTercero as an unresolved party.
        LTipoTercero.Text = ""
        LTercero.Text = ""
        LCentro.Text = ""

        Rellenar()
    End Sub
    Private Function Rellenar() As Boolean
        Try
            TProveedor.Text = z_Proveedor
            TFecha.Text = Format(z_Fecha, "d")
            TLinea.Text = z_Linea.ToString

            ' Zero means a new detail: only the key is shown, the data boxes stay empty and the
            ' function returns False.
            If z_Detalle > 0 Then
                TDetalle.Text = z_Detalle.ToString

                Dim sql As String = "SELECT Tercero,Centro,Guia,Remo,UDS_PREV,UDS_REAL"
                sql = sql & " FROM TB_MATANZA_PLANIFL"
                sql = sql & " WHERE PROVEEDOR=" & _Sesion.Db.SQL.PonComillas(z_Proveedor)
                sql = sql & " AND FECHA=" & _Sesion.Db.SQL.A_Fecha(z_Fecha, False)
                sql = sql & " AND LINEA=" & z_Linea.ToString
                sql = sql & " AND DETALLE=" & z_Detalle.ToString

                ' Nothing is treated as no matching row, and the form then closes itself during
                ' Load.
                Dim r As Object() = _Sesion.Db.DimeValorCampos(sql)
                If r Is Nothing Then
                    MsgBox("NO ENCONTRADO")
                    Me.Close()
                    Exit Function
                End If

                TTercero.Text = r(0).ToString
                TCentro.Text = r(1).ToString
                TGuia.Text = r(2).ToString
                TRemo.Text = r(3).ToString
                TUdsPrev.Text = r(4).ToString
                TUdsReal.Text = r(5).ToString
                ' The names of the detail's party and centre, as leaving their boxes shows them (Aceptar checks the party's).
                _ClEvT.ColocaTercero(True)

                Rellenar = True
                Exit Function
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub TProveedor_TextChanged(sender As Object, e As EventArgs) Handles TProveedor.TextChanged
        ' Also fires when Rellenar sets the provider, so its name appears beside the code.
        LProveedor.Text = _ST.Core.Empresa.Terceros.DimeNombre(TProveedor.Text)
    End Sub

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub
    Private Function PulsarAceptar() As Boolean
        Try
            ' The dialog closes with OK only when validation and the save both succeed; otherwise
            ' it stays open for correction.
            If ComprobarDatos() Then
                If Grabar() Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function ComprobarDatos() As Boolean
        Try
            ' An empty party passes; a typed party fails only when no name was resolved for it
            ' into LTercero.
            If TTercero.Text <> "" And LTercero.Text = "" Then
                MsgBox("Tercero incorrecto")
            Else
                ComprobarDatos = True
                Exit Function
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function Grabar() As Boolean
        Try
            Dim sql As String = ""
            Dim detalle As Integer = z_Detalle
            ' The next number is one above the highest detail for this provider, date and line.
            ' For example, existing details 1, 2 and 5 give 6, and none gives 1.
            If detalle = 0 Then
                sql = "SELECT DETALLE FROM TB_MATANZA_PLANIFL"
                sql = sql & " WHERE PROVEEDOR=" & _Sesion.Db.SQL.PonComillas(z_Proveedor)
                sql = sql & " AND FECHA=" & _Sesion.Db.SQL.A_Fecha(z_Fecha, False)
                sql = sql & " AND LINEA=" & z_Linea.ToString
                sql = sql & " ORDER BY DETALLE DESC"

                Dim r As Object() = _Sesion.Db.DimeValorCampos(sql)
                If r Is Nothing Then
                    detalle = 1
                Else
                    detalle = _Sesion.Db.A_Integer(r(0)) + 1
                End If

                If detalle > 0 Then
                    sql = "INSERT INTO TB_MATANZA_PLANIFL () VALUES ()"
                    ' The last argument is True for text values and False for values already in
                    ' SQL form, such as the date from A_Fecha and the numbers.
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "PROVEEDOR", z_Proveedor, True)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "FECHA", _Sesion.Db.SQL.A_Fecha(z_Fecha, False), False)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "LINEA", z_Linea.ToString, False)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "DETALLE", detalle.ToString, False)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "TERCERO", TTercero.Text, True)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "CENTRO", TCentro.Text, True)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "GUIA", TGuia.Text, True)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "REMO", TRemo.Text, True)
                    ' Unit counts go through the A_Integer extension, so the column receives a
                    ' number rather than the raw box text.
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "UDS_PREV", TUdsPrev.Text.A_Integer.ToString, False)
                    sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "UDS_REAL", TUdsReal.Text.A_Integer.ToString, False)
                End If
            Else
                ' Only the data columns change; the WHERE key comes from the z_ fields, not from
                ' the boxes.
                sql = "UPDATE TB_MATANZA_PLANIFL SET"
                sql = sql & " TERCERO=" & _Sesion.Db.SQL.PonComillas(TTercero.Text)
                sql = sql & ",CENTRO=" & _Sesion.Db.SQL.PonComillas(TCentro.Text)
                sql = sql & ",GUIA=" & _Sesion.Db.SQL.PonComillas(TGuia.Text)
                sql = sql & ",REMO=" & _Sesion.Db.SQL.PonComillas(TRemo.Text)
                sql = sql & ",UDS_PREV=" & TUdsPrev.Text.A_Integer.ToString
                sql = sql & ",UDS_REAL=" & TUdsReal.Text.A_Integer.ToString
                sql = sql & " WHERE PROVEEDOR=" & _Sesion.Db.SQL.PonComillas(z_Proveedor)
                sql = sql & " AND FECHA=" & _Sesion.Db.SQL.A_Fecha(z_Fecha, False)
                sql = sql & " AND LINEA=" & z_Linea.ToString
                sql = sql & " AND DETALLE=" & z_Detalle.ToString
            End If

            If _Sesion.Db.EjecutarSql(sql, False) Then
                ' On an update detalle already equals z_Detalle; on an insert this passes the new
                ' number back to the caller.
                z_Detalle = detalle
                Grabar = True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
End Class
End Namespace
