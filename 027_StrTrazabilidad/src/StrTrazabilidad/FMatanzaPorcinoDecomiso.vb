' Edits the condemnation data of one slaughter record: condemned weight, an observation text and
' up to nine yes/no flags. The constructor picks the table from the slaughter type, Load fills the
' form from that table and sizes the observation box, and F3 or BRepetirEtiquetas saves through
' PulsarAceptar. BCancelar closes with Cancel instead. The public Id must be set before the form
' loads, because both the SELECT and the UPDATE filter on it.
Imports SW
Imports SL
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FMatanzaPorcinoDecomiso
    ''' <summary>
    ''' Key of the record being edited. The caller sets it after construction, since the constructor
    ''' only receives the slaughter type.
    ''' </summary>
    Public Id As String
    Private _TipoMat As String
    ''' <summary>
    ''' Table name resolved in the constructor and concatenated unquoted into every query of this
    ''' form.
    ''' </summary>
    Private _TablaMat As String

    ''' <summary>
    ''' F3 is a shortcut for saving; any exception here is dropped without a message.
    ''' </summary>
    Private Sub FMatanzaPorcinoDecomiso_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3 : PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FMatanzaPorcinoDecomiso_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Tam As Integer

        Try

            RellenaDatos(_TipoMat)

            'Ajustamos la longitud del campo OBSERVACION según la longitud del campo real de la tabla:
            With _Sesion.Db.Info
                ' Tam receives the declared size of OBS_DECOMISO in the resolved table.
                Call .DimeDataType(_TablaMat, "OBS_DECOMISO", (0), Tam, Nothing, "", 0, 0, False, False, False, False)
            End With
            ' Sizes of 10000 or more keep the box's existing limit. If Tam stays 0, a MaxLength of
            ' 0 lifts the limit on a TextBox.
            If Tam < 10000 Then
                TObsDecomiso.MaxLength = Tam
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Captions for ChCheck1 to ChCheck9 come from the type's TextoCheck fields, and an empty
    ''' caption hides its box. PulsarAceptar relies on that visibility to decide which CHECK columns
    ''' it writes. Returns True only when the row is found; Load ignores the result.
    ''' </summary>
    Private Function RellenaDatos(TipoMat As String) As Boolean
        Try
            Dim txt As String

            ' Configuramos los botones
            ' -------------------------
            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck1", False)
            If txt = "" Then ChCheck1.Visible = False : Else : ChCheck1.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck2", False)
            If txt = "" Then ChCheck2.Visible = False : Else : ChCheck2.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck3", False)
            If txt = "" Then ChCheck3.Visible = False : Else : ChCheck3.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck4", False)
            If txt = "" Then ChCheck4.Visible = False : Else : ChCheck4.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck5", False)
            If txt = "" Then ChCheck5.Visible = False : Else : ChCheck5.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck6", False)
            If txt = "" Then ChCheck6.Visible = False : Else : ChCheck6.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck7", False)
            If txt = "" Then ChCheck7.Visible = False : Else : ChCheck7.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck8", False)
            If txt = "" Then ChCheck8.Visible = False : Else : ChCheck8.Text = txt

            txt = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "TextoCheck9", False)
            If txt = "" Then ChCheck9.Visible = False : Else : ChCheck9.Text = txt

            Dim sql As String
            sql = "SELECT M.COD_ARTICULO,A.NOMBRE,M.TARA,M.BRUTO,M.NETO_MODIF"
            sql += ",PESO_DECOMISO,OBS_DECOMISO,CHECK1,CHECK2,CHECK3"
            sql += ",CHECK4,CHECK5,CHECK6"
            sql += ",CHECK7,CHECK8,CHECK9"

            ' The inner join means a record whose article is missing from ARTICULOS returns no
            ' row, and the labels stay empty.
            sql += " FROM " & _TablaMat & " M JOIN ARTICULOS A ON A.COD_ARTICULO=M.COD_ARTICULO"

            sql += " WHERE M.ID=" & _Sesion.Db.SQL.PonComillas(Id)

            Dim v() As Object
            v = _Sesion.Db.DimeValorCampos(sql)
            If Not v Is Nothing Then

                LId.Text = Id
                LCodArticulo.Text = v(0).ToString
                LNombreArticulo.Text = v(1).ToString
                LTara.Text = Format(_Sesion.Db.A_Double(v(2)), _ST.Core.FormatoPeso)
                LBruto.Text = Format(_Sesion.Db.A_Double(v(3)), _ST.Core.FormatoPeso)
                LNeto.Text = Format(_Sesion.Db.A_Double(v(4)), _ST.Core.FormatoPeso)
                ' Oreo is gross minus tare minus net, computed from the formatted label texts. For
                ' example, gross 105, tare 2 and net 100 give 3.
                Dim Oreo As Double = LBruto.Text - LTara.Text - LNeto.Text
                LOreo.Text = Format(Oreo, _ST.Core.FormatoPeso)

                ' The stored weight is shown unformatted so it can be edited and parsed back on
                ' save.
                TPesoDecomiso.Text = v(5).ToString
                TObsDecomiso.Text = v(6).ToString

                ' v(7) to v(15) follow the CHECK1 to CHECK9 order of the SELECT list. Keep both
                ' lists aligned.
                ChCheck1.Checked = _Sesion.Db.A_Boolean(v(7))
                ChCheck2.Checked = _Sesion.Db.A_Boolean(v(8))
                ChCheck3.Checked = _Sesion.Db.A_Boolean(v(9))
                ChCheck4.Checked = _Sesion.Db.A_Boolean(v(10))
                ChCheck5.Checked = _Sesion.Db.A_Boolean(v(11))
                ChCheck6.Checked = _Sesion.Db.A_Boolean(v(12))
                ChCheck7.Checked = _Sesion.Db.A_Boolean(v(13))
                ChCheck8.Checked = _Sesion.Db.A_Boolean(v(14))
                ChCheck9.Checked = _Sesion.Db.A_Boolean(v(15))

                Return True
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        PulsarCancelar()
    End Sub

    ''' <summary>
    ''' Closes with Cancel so the caller knows nothing was saved.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BRepetirEtiquetas_Click(sender As Object, e As EventArgs) Handles BRepetirEtiquetas.Click
        PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try

            ' The dialog refuses to save only when both the weight and the observation are empty;
            ' either one is enough to save.
            If TPesoDecomiso.Text = "" And TObsDecomiso.Text = "" Then
                MsgBox("NO SE HAN INDICADO DATOS")
                Return False
            Else

                Dim sql As String

                sql = "UPDATE " & _TablaMat & " SET PESO_DECOMISO=" & _Sesion.Db.SQL.A_Numero(TPesoDecomiso.Text.A_Double)
                sql += ",OBS_DECOMISO=" & _Sesion.Db.SQL.PonComillas(TObsDecomiso.Text)

                ' CInt(True) is -1 in VB, so Math.Abs stores 1 for checked and 0 for unchecked.
                ' Hidden boxes are skipped, so their columns keep their values.
                If ChCheck1.Visible Then sql += ",CHECK1=" & Math.Abs(CInt(ChCheck1.Checked)).ToString
                If ChCheck2.Visible Then sql += ",CHECK2=" & Math.Abs(CInt(ChCheck2.Checked)).ToString
                If ChCheck3.Visible Then sql += ",CHECK3=" & Math.Abs(CInt(ChCheck3.Checked)).ToString
                If ChCheck4.Visible Then sql += ",CHECK4=" & Math.Abs(CInt(ChCheck4.Checked)).ToString
                If ChCheck5.Visible Then sql += ",CHECK5=" & Math.Abs(CInt(ChCheck5.Checked)).ToString
                If ChCheck6.Visible Then sql += ",CHECK6=" & Math.Abs(CInt(ChCheck6.Checked)).ToString
                If ChCheck7.Visible Then sql += ",CHECK7=" & Math.Abs(CInt(ChCheck7.Checked)).ToString
                If ChCheck8.Visible Then sql += ",CHECK8=" & Math.Abs(CInt(ChCheck8.Checked)).ToString
                If ChCheck9.Visible Then sql += ",CHECK9=" & Math.Abs(CInt(ChCheck9.Checked)).ToString

                sql += " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)

                ' The form closes with OK only when the update reports success; otherwise it stays
                ' open with the user's input.
                If _Sesion.Db.EjecutarSql(sql, False) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If

            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' The table comes from the type's Tabla field, with the company's default slaughter table used
    ''' when that field is empty.
    ''' </summary>
    Public Sub New(TipoMat As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        _TipoMat = TipoMat
        _TablaMat = _Sesion.Matanza.Tipos.ValorCampo_s(_TipoMat, "Tabla", False)
        If _TablaMat = "" Then _TablaMat = _ST.Core.Empresa.MatP.TablaMatanza


    End Sub

End Class
End Namespace
