''' <summary>
''' Wraps table T_BBDD through NorsaNia.__Maestro and also builds connection strings for the stored
''' databases. A caller passes a code, and the row is fetched through the inherited DataRow lookup.
''' The row's fields are then turned into a provider-specific string, unless a literal string is
''' already stored in the row.
''' </summary>
Public Class __BBDD : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "BBDD",
                   NorsaNia.__Maestro.Crear_DD("T_BBDD", "DB", "", "Empresa,Dispositivo,DB", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 25),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
    ''' <summary>
    ''' Looks the row up by its code and hands it to the row overload, so the tipoConexion result is
    ''' not available through this form.
    ''' </summary>
    Public Function DimeCadenaConexion(codigo As String) As String
        Dim dr As DataRow = DataRow(codigo)
        Return DimeCadenaConexion(dr)
    End Function
    Public Function DimeCadenaConexion(dr As DataRow, Optional ByRef tipoConexion As SL.__DB.TiposConexion = SL.__DB.TiposConexion.Ninguno) As String
        Dim cn As String, tipoDeConexion As String
        Dim servidor As String, db As String, usuario As String, pass As String

        ' A stored CadenaConexion other than empty or {Auto} is returned untouched, and
        ' tipoConexion keeps whatever value the caller passed in.
        cn = dr("CadenaConexion").ToString
        If cn = "" OrElse cn = "{Auto}" Then
            tipoDeConexion = dr("TipoConexion").ToString
            servidor = dr("Servidor").ToString
            db = dr("BaseDatos").ToString
            usuario = dr("Usuario").ToString
            pass = dr("Pass").ToString

            ' Example for SqlServer with Servidor srv1, BaseDatos empty and Usuario empty: the
            ' result is Server=srv1;Integrated Security=SSPI;. A type with no matching Case leaves
            ' cn as it was, either empty or {Auto}.
            tipoConexion = SL.__DB.__DimeTipoConexion(tipoDeConexion)
            Select Case tipoConexion
                Case SL.__DB.TiposConexion.SqlServer , SL.__DB.TiposConexion.SqlServerLicenciado 
                    cn = "Server=" & servidor & ";"
                    If db <> "" Then cn = cn & "Database=" & db & ";"
                    If usuario <> "" Then
                        cn = cn & "User=" & usuario & ";Password=" & pass & ";"
                    Else
                        cn = cn & "Integrated Security=SSPI;"
                    End If
                Case SL.__DB.TiposConexion.MySql
                    cn = "server=" & servidor & "; "
                    If db <> "" Then cn = cn & "database=" & db & "; "
                    If usuario <> "" Then cn = cn & "user id=" & usuario & "; password=" & pass & "; "
                Case SL.__DB.TiposConexion.Oracle
                    cn = "Data Source=" & servidor & ";"
                    If usuario <> "" Then cn = cn & "USER=" & usuario & ";PWD=" & pass & ";"
                Case SL.__DB.TiposConexion.Ace
                    cn = "Data Source=" & servidor & ";"
                Case SL.__DB.TiposConexion.Access
                    cn = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & servidor
            End Select
        End If
        Return cn
    End Function
End Class
