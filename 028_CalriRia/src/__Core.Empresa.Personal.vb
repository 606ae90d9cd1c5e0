' Manages staff master data in table PERSONAL through NorsaNia.__Maestro, with Cod_Personal as the
' code, Nombre as the description, and audit and cancellation columns. On top of the inherited
' behaviour it adds a name lookup and three pickers. The pickers make the same Seleccionar call
' and differ only in the role-flag column they filter on and the columns they show. Each picker
' excludes staff whose FechaAnulacion is set.
Partial Public Class __Core
    Partial Public Class __Empresa
        Public Class __Personal
            Inherits NorsaNia.__Maestro
            Private _core As __Core
            Public Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "Personal",
                           NorsaNia.__Maestro.Crear_DD("PERSONAL", "P", "", "Cod_Personal", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 5),
                           "Personal", 300,
                           NorsaNia.__Conexion.BasesDeDatos.bdSQl)
                _core = core_

            End Sub
            ''' <summary>
            ''' Returns NOMBRE and APELLIDOS joined by a space, with trailing spaces trimmed, so a
            ''' person without a surname yields just the name. An unknown code, for which
            ''' ValorCampos gives Nothing, or an error returns an empty string.
            ''' </summary>
            Public Function DimeNombreApellidos(ByVal Codigo As String, Optional ByVal conApellidos As Boolean = True) As String
                Try
                    Dim Datos() As Object
                    Datos = _core.Empresa.Personal.ValorCampos(Codigo, "NOMBRE,APELLIDOS", False)
                    If Not Datos Is Nothing Then
                        If conApellidos = True Then Return String.Concat(Datos(0).ToString, " ", Datos(1).ToString).TrimEnd Else Return Datos(0).ToString
                    Else
                        Return ""
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function


            Public Function WinPantallaSeleccionarAgente(ByVal CasillaTexto As TextBox, ByVal Multiseleccion As Boolean) As String
                Return _core.Utilidades.Seleccionar(CasillaTexto, "COD_PERSONAL,NOMBRE,APELLIDOS,TELEFONO1", "PERSONAL", "COD_PERSONAL,NOMBRE,APELLIDOS", "CH_AGENTE=1 AND FechaAnulacion IS NULL", "COD_PERSONAL", "Seleccione agente", Multiseleccion, Nothing, "")
            End Function

            Public Function WinPantallaSeleccionarOperario(ByVal CasillaTexto As Control, ByVal Multiseleccion As Boolean) As String
                Return _core.Utilidades.Seleccionar(CasillaTexto, "COD_PERSONAL,NOMBRE,APELLIDOS", "PERSONAL", "COD_PERSONAL,NOMBRE,APELLIDOS", "CH_DESHUESADOR=1 AND FechaAnulacion IS NULL", "COD_PERSONAL", "Seleccione OPERARIO", Multiseleccion, Nothing, "")
            End Function
            ''' <summary>
            ''' Both parameters are optional, so the picker can be opened without a text box and in
            ''' single-selection mode.
            ''' </summary>
            Public Function WinPantallaSeleccionarRepartidor(Optional ByVal CasillaTexto As TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
                Return _core.Utilidades.Seleccionar(CasillaTexto, "COD_PERSONAL,NOMBRE,APELLIDOS,TELEFONO1", "PERSONAL", "COD_PERSONAL,NOMBRE,APELLIDOS", "CH_REPARTIDOR=1 AND FechaAnulacion IS NULL", "COD_PERSONAL", "Seleccione repartidor", Multiseleccion, Nothing, "")
            End Function
        End Class
    End Class
End Class
