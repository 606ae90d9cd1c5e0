' Two shared adapters that hold no state: each takes an older parameter list, reorders or converts
' it, and returns the result of one call to a member of the same name, so old callers get the same
' controls and layout items as new ones.
Imports DevExpress.XtraLayout

' The earlier form of two calls that __Maestro.WinRellenaLayout_OLD (004) still makes: GeneraControl
' with its parameters by name, and NuevoItem without a Tag. Both hand on to the current members.
Partial Public Class ClXtraEditors

    Public Shared Function GeneraControl(TipoEditor As TiposEditor, Tipo As TiposDatos, iTamaño_label As Integer, ValorDefecto As String, Campo As String,
                                         MaestroRelacionado As String, Value As Object, DisplayMember As String, Readonly_ As Boolean, ONValues As String,
                                         AllowNulls As Boolean, Formato As String, listValues As Object, _db As SW.__DB, Tabla_ As String, SelectFields_ As String,
                                         TablasFk As String, PKfk As String, Frase As String, Labels As String, n As Integer) As System.Windows.Forms.Control
        ' Campo fills both the fourth and fifth positions, ValorDefecto follows a literal False,
        ' an empty string follows AllowNulls, and _db, n and Readonly_ go by name as DB, Indice
        ' and soloLectura.
        Return GeneraControl(TipoEditor, Tipo, iTamaño_label, Campo, Campo, Labels, Value, ONValues, False, ValorDefecto, AllowNulls, "",
                             DB:=_db, Indice:=n, soloLectura:=Readonly_)
    End Function

    Partial Public Class Layout

        Public Shared Function NuevoItem(Padre As BaseLayoutItem, Texto As String, Nombre As String, Control As System.Windows.Forms.Control,
                                         Optional Tag As Object = Nothing,
                                         Optional BaseItem As LayoutControlItem = Nothing,
                                         Optional Posicion As DevExpress.XtraLayout.Utils.InsertType = DevExpress.XtraLayout.Utils.InsertType.Left,
                                         Optional SizeConstraintsType As SizeConstraintsType = SizeConstraintsType.Default,
                                         Optional TextVisible As Boolean = True) As LayoutControlItem
            ' The cast sends the call to the NuevoItem whose first parameter is a
            ' LayoutControlGroup instead of back into this one; a Padre that is not a group makes
            ' CType throw an InvalidCastException.
            Return NuevoItem(CType(Padre, LayoutControlGroup), Texto, Nombre, Control, Tag, BaseItem, Posicion, SizeConstraintsType, TextVisible)
        End Function

    End Class

End Class
