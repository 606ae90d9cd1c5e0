' Creates the global _ST trazabilidad instance, connects it first to the system and then to a
' company, and later hands out its core and connection. Inicializar must run first, because until
' _ST exists both accessors return Nothing instead of failing.
Imports NorsaNia
Imports SL
Imports SL.Datos
Imports SW
Imports SW.Wait
Imports StrTrazabilidad.ModGlobal
Imports CalriRia

Namespace StrTrazabilidad
Public Class ClAuth
    Public Function Inicializar(Optional usuario_ As String = "", Optional empleado_ As String = "") As Boolean
        MsgBox("Se va a instanciar StrTrazabilidad. Pongase en contacto con Mateo.")
        ' Each call replaces any earlier _ST, so the accessors then see the new instance.
        _ST = New __StrTrazabilidad(False)
        _ST.ColocaUsuarioDado(usuario_, empleado_)
        ' The company connection is tried only after the system connection succeeds. True results
        ' only when both succeed, and any failure returns False.
        If _ST.ConectarSistema(usuario_, "", _ST.ConexionActual) Then
            If _ST.ConectarEmpresa("{EmpresaDefecto}") Then

            Else
                Return False
            End If
            Return True
        End If
        Return False
    End Function

    Public Function DameConexionStrTrazabilidad() As __Conexion
        If _ST IsNot Nothing AndAlso _ST.Core IsNot Nothing Then
            Return _ST.Core.Conexion
        End If
        Return Nothing
    End Function

    Public Function DameCoreStrTrazabilidad() As __Core
        If _ST IsNot Nothing Then
            Return _ST.Core
        End If
        Return Nothing
    End Function
End Class
End Namespace
