' A modal form built on FDialogoCampos that creates one third-party row. The constructor lays out
' four fields, OnLoad prefills code and type from the public fields the caller sets before showing
' it, and Aceptar validates the input, refuses a code already in use and inserts the row.
Namespace StrTrazabilidad
    ''' <summary>A new third party: its code (the one given, or typed), name, tax id and default type; _CodTercero returns the code created.</summary>
    Public Class FTerceroNuevo
        Inherits FDialogoCampos
        Public _TipoCorto As String = ""
        Public _TipoTercero As String = ""
        Public _CodTercero As String = ""
        Private ReadOnly TCodigo, TNombre, TNif, TTipo As TextBox

        Public Sub New()
            Text = "Nuevo tercero"
            TCodigo = Campo("Código", "", 120)
            TNombre = Campo("Nombre", "", 260)
            TNif = Campo("NIF", "", 120)
            TTipo = Campo("Tipo", "", 60)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            TCodigo.Text = _CodTercero
            ' _TipoTercero wins over _TipoCorto; e.g. _TipoTercero "" and _TipoCorto "C" shows
            ' "C".
            TTipo.Text = If(_TipoTercero <> "", _TipoTercero, _TipoCorto)
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            Dim tabla = _ST.Core.Empresa.TablaTerceros
            ' A code or name of only spaces counts as empty; NIF and type may stay blank.
            If TCodigo.Text.Trim = "" OrElse TNombre.Text.Trim = "" Then MsgBox("Indique el código y el nombre") : Return False
            ' An existing code makes ConsultaValor return a value, and Aceptar returns False
            ' before any insert.
            If ConsultaValor(_Sesion.Db, "SELECT COD_TERCERO FROM " & tabla & " WHERE COD_TERCERO=@p0", TCodigo.Text.Trim) IsNot Nothing Then
                MsgBox("Ya existe el tercero " & TCodigo.Text) : Return False
            End If
            ' The one name fills both NOMBRE and RAZON_SOCIAL (@p1 twice); SITUACION starts as
            ' 'A', stamped with the current user and time.
            EjecutarParam(_Sesion.Db, "INSERT INTO " & tabla & " (COD_TERCERO,NOMBRE,RAZON_SOCIAL,NIF,COD_TIPO_DEFECTO,SITUACION,Usuario_Alta,Fecha_Alta) VALUES (@p0,@p1,@p1,@p2,@p3,'A',@p4,@p5)",
                          TCodigo.Text.Trim, TNombre.Text.Trim, TNif.Text.Trim, TTipo.Text.Trim, _ST.Usuario, Now)
            ' Assigned only after the insert, so a rejected entry leaves the caller's value
            ' untouched.
            _CodTercero = TCodigo.Text.Trim
            Return True
        End Function
    End Class
End Namespace
