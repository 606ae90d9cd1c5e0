' A dialog that adds a contact to a third party's centre or renames an existing one. Before
' showing it, the caller sets the four public key fields. OnLoad copies the keys into the boxes;
' when a contact code is set it also locks the key boxes and reads the stored name. Aceptar either
' inserts the new contact and copies the typed keys back into the fields, so the caller can read
' the new key, or updates only NOMBRE through parameters.
Namespace StrTrazabilidad
    ''' <summary>A contact of a third party's centre: a new one (no contact code given) or the one given, its name edited.</summary>
    Public Class FContacto
        Inherits FDialogoCampos
        Public _CodTercero As String = ""
        Public _CodCentro As String = ""
        Public _TipoTercero As String = ""
        Public _CodContacto As String = ""
        ''' <summary>
        ''' The four key boxes and the name box, all created by Campo in the constructor.
        ''' </summary>
        Private ReadOnly TTercero, TCentro, TTipo, TCodigo, TNombre As TextBox

        Public Sub New()
            Text = "Contacto"
            TTercero = Campo("Tercero", "", 120)
            TCentro = Campo("Centro", "", 80)
            TTipo = Campo("Tipo de tercero", "", 60)
            TCodigo = Campo("Código", "", 80)
            TNombre = Campo("Nombre", "", 260)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            TTercero.Text = _CodTercero : TCentro.Text = _CodCentro : TTipo.Text = _TipoTercero : TCodigo.Text = _CodContacto
            ' A non-empty contact code means editing, so the key can no longer be changed.
            If _CodContacto <> "" Then
                For Each t In {TTercero, TCentro, TTipo, TCodigo}
                    t.ReadOnly = True
                Next
                ' Convert.ToString gives "" for a null or DBNull result, so a missing name shows
                ' as an empty box.
                TNombre.Text = Convert.ToString(ConsultaValor(_Sesion.Db, "SELECT NOMBRE FROM " & TablaContactos & " WHERE TERCERO=@p0 AND CENTRO=@p1 AND TIPO_TER=@p2 AND CODIGO=@p3",
                                                              _CodTercero, _CodCentro, _TipoTercero, _CodContacto))
            End If
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            ' Only the third party and the code are required; the centre and the type may stay
            ' empty.
            If TTercero.Text = "" OrElse TCodigo.Text = "" Then MsgBox("Indique el tercero y el código del contacto") : Return False
            If _CodContacto = "" Then
                ' GrabarNuevo hands its values to Db.NuevoRegistro, which takes them as SQL literals.
                Dim q = Function(t As TextBox) _Sesion.Db.SQL.PonComillas(t.Text)
                ' On failure the public fields keep their old values and False is returned.
                If Not StrT.Datos.Terceros.Contactos.GrabarNuevo(q(TTercero), q(TCentro), q(TTipo), q(TCodigo), q(TNombre)) Then Return False
                _CodTercero = TTercero.Text : _CodCentro = TCentro.Text : _TipoTercero = TTipo.Text : _CodContacto = TCodigo.Text
            Else
                ' The new name is the last value and binds to @p4, while the four key values bind
                ' to @p0 through @p3.
                EjecutarParam(_Sesion.Db, "UPDATE " & TablaContactos & " SET NOMBRE=@p4 WHERE TERCERO=@p0 AND CENTRO=@p1 AND TIPO_TER=@p2 AND CODIGO=@p3",
                              _CodTercero, _CodCentro, _TipoTercero, _CodContacto, TNombre.Text)
            End If
            Return True
        End Function
    End Class
End Namespace
