Namespace LorvaRa
    ''' <summary>
    ''' The optional modules (T_Modulos) and their state. A module is switched on or off only
    ''' through ClModulos.CambiarActivacion with the distributor's key typed here; the key is
    ''' checked there.
    ''' </summary>
    Public Class FModulos
        Inherits StrTrazabilidad.FListaDatos

        Public Sub New()
            MyBase.New("Módulos", "SELECT Modulo,Nombre,Activado FROM T_Modulos WHERE FechaAnulacion IS NULL ORDER BY Modulo")
            Dim bActivar As New Button With {.Text = "Activar", .AutoSize = True}
            Dim bDesactivar As New Button With {.Text = "Desactivar", .AutoSize = True}
            AddHandler bActivar.Click, Sub() Cambiar(True)
            AddHandler bDesactivar.Click, Sub() Cambiar(False)
            Barra.Controls.AddRange({bActivar, bDesactivar})
        End Sub

        Protected Overrides Sub Preparar()
            Db = _ST.Core.dbComunes
        End Sub

        Private Sub Cambiar(activar As Boolean)
            Dim modulo As String = If(FilaActual Is Nothing, "", FilaActual(0).ToString)
            If Not SW.Util.StrInputBox("Módulo", modulo) OrElse modulo = "" Then Return
            Dim clave As String = ""
            If Not SW.Util.StrInputBox("Clave de activación", clave, False, False, "", False, False, False, True) Then Return
            If Not _ST.Modulos.CambiarActivacion(modulo, activar, clave) Then MsgBox("No se ha cambiado la activación de " & modulo)
            Rellenar()
        End Sub
    End Class
End Namespace
