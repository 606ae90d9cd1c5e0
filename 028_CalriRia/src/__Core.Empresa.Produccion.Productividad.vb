' Records productivity rows in PR_Productividad through the inherited Nuevo insert, one row per
' operator for each action. The first Registrar splits units and weight evenly among the operators
' set in Operarios and OperariosPerfiles, or books everything to the logged-in user when none are
' set. The second Registrar builds the row, stamps it with machine, post and session, and then
' sets FechaSql from the database clock. Callers set the operator arrays before calling, and the
' two arrays are read by the same index.
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Public Class __Productividad
                Inherits NorsaNia.__Maestro

                Private _core As __Core

                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "Productividad", Crear_DD("PR_Productividad", "PRTVD", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "", True, 0), "Productividad", 0)
                    Me.CamposFecha = "Fecha,FechaSql"
                    _core = core_
                End Sub
                Public Function Registrar(Proceso As ProcesosBasicos, IdElemento As String, CodArticulo As String, Ud As Decimal, PesoKg As Decimal) As Boolean
                    Try
                        ' An empty article code writes nothing and reports failure.
                        If CodArticulo = "" Then Return False
                        If Operarios Is Nothing OrElse Operarios.GetUpperBound(0) < 0 Then
                            Return Registrar(_core.Identificacion.Usuario.Codigo, _core.Conexion.Identificacion.Perfil, Proceso, IdElemento, CodArticulo, Ud, PesoKg)
                        Else

                            ' Example: 3 operators with Ud 10 and PesoKg 25 each get Ud 3.333… and
                            ' PesoKg 8.333…; Decimal division keeps the fraction.
                            Dim numOperarios As Integer = Operarios.GetUpperBound(0) + 1
                            Dim ok As Boolean = True
                            For n As Integer = 0 To numOperarios - 1
                                ' Every operator is attempted even after an earlier one fails, and
                                ' the result is False if any of them failed.
                                If Not Registrar(Operarios(n), OperariosPerfiles(n), Proceso, IdElemento, CodArticulo, Ud / numOperarios, PesoKg / numOperarios) Then ok = False
                            Next
                            Return ok
                        End If
                        Return True
                    Catch ex As Exception
                        Call SW.Util.MostrarError(ex, "")
                        Return False
                    End Try
                End Function
                Public Function Registrar(Usuario As String, Perfil As String, Proceso As ProcesosBasicos, IdElemento As String, Optional CodArticulo As String = "", Optional Ud As Decimal = 0, Optional PesoKg As Decimal = 0) As Boolean
                    Dim cpos(11) As String
                    Dim vals(11) As Object

                    cpos(0) = "Fecha" : vals(0) = Now()
                    cpos(1) = "IdElemento" : vals(1) = IdElemento
                    cpos(2) = "Usuario" : vals(2) = Usuario
                    cpos(3) = "Perfil" : vals(3) = Perfil

                    cpos(4) = "Equipo" : vals(4) = Environment.MachineName
                    cpos(5) = "Puesto" : vals(5) = _core.Puesto
                    cpos(6) = "IdSesion" : vals(6) = _core.IdSesion
                    cpos(7) = "Proceso" : vals(7) = Proceso
                    cpos(8) = "Ud" : vals(8) = Ud
                    cpos(9) = "Peso" : vals(9) = PesoKg
                    cpos(10) = "CodArticulo" : vals(10) = CodArticulo
                    ' The family is read from the article master at insert time, so the row keeps
                    ' the family the article had when it was written.
                    cpos(11) = "Familia" : vals(11) = _core.Empresa.Articulos.ValorCampo(CodArticulo, "FAMILIA").ToString

                    Dim id As Object = Me.Nuevo(cpos, vals)
                    ' Nothing from Nuevo counts as a failed insert.
                    If id Is Nothing Then Return False

                    Dim idi As Integer = SL.__DB.__A_Integer(id)
                    If idi <> 0 Then
                        ' Fecha holds this machine's local Now(), while FechaSql gets the database
                        ' server's GETDATE(), so the two can differ by the clock difference
                        ' between them.
                        Dim sql As String = "UPDATE PR_Productividad SET FechaSql=GETDATE() WHERE Id=" + idi.ToString
                        _DB.EjecutarSql(sql)
                        Return True
                    Else
                        Return False
                    End If

                End Function

                ''' <summary>
                ''' Index n of Operarios pairs with index n of OperariosPerfiles.
                ''' </summary>
                Public Property Operarios As String()
                Public Property OperariosPerfiles As String()

            End Class
        End Class
    End Class
End Class
