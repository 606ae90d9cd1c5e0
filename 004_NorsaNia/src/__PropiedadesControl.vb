Imports System.ComponentModel

''' <summary>
''' Properties of the controls of the screens kept in the database (UT_PropiedadesControl): a
''' value of a property (Visible, Enabled, Text ...) of a control of a form, for everyone or for a
''' user or profile. IniciarFormulario gives a form's controls their values when it opens.
''' </summary>
Public Class __PropiedadesControl
    Inherits __Maestro

    Private ReadOnly _usuario As String
    Private ReadOnly _perfil As String

    Public Sub New(cnx As __Conexion, usuario As String, perfil As String, Optional tabla As String = "UT_PropiedadesControl", Optional aliasTabla As String = "CTR",
                   Optional campoId As String = "", Optional campoNombre As String = "Nombre", Optional usuarioCrea As String = "UsuarioCrea", Optional fechaCrea As String = "FechaCrea",
                   Optional usuarioAnulacion As String = "UsuarioAnulacion", Optional fechaAnulacion As String = "FechaAnulacion",
                   Optional usuarioModifica As String = "UsuarioModifica", Optional fechaModifica As String = "FechaModifica",
                   Optional observaciones As String = "Observaciones", Optional descripcion As String = "Propiedades de controles")
        MyBase.New(cnx, "PropiedadesControl", Crear_DD(tabla, aliasTabla, campoId, "Formulario,Control,Propiedad,Usuario,Perfil", campoNombre, usuarioCrea, fechaCrea,
                                                      usuarioModifica, fechaModifica, usuarioAnulacion, fechaAnulacion, observaciones, True, 100), descripcion, 0)
        _usuario = If(usuario, "")
        _perfil = If(perfil, "")
    End Sub

    Public Function ComprobarEstructura(Optional listaLog As ListBox = Nothing) As Boolean
        Dim est As New SL.__Estructura
        Dim tc = Database.TipoConexion
        Dim t = est.IncrementarTablas(Database.Info.Database, If(tc = SL.__DB.TiposConexion.SqlServer, "dbo", ""), Tabla, CampoCodigo, "", Nothing, "")
        For Each c As String In CamposCodigo
            t.IncrementarCampos(tc, c, "VARCHAR", 100, 0, 0, True, "", False, False, False, "", "", "")
        Next
        t.IncrementarCampos(tc, "Valor", "VARCHAR", 250)
        If CampoNombre <> "" Then t.IncrementarCampos(tc, CampoNombre, "VARCHAR", 100)
        For Each c As String In {CampoUsuarioCrea, CampoUsuarioModifica, CampoUsuarioAnulacion}
            If c <> "" Then t.IncrementarCampos(tc, c, "VARCHAR", 25)
        Next
        For Each c As String In {CampoFechaCrea, CampoFechaModifica, CampoFechaAnulacion}
            If c <> "" Then t.IncrementarCampos(tc, c, "DATETIME")
        Next
        If CampoObservaciones <> "" Then t.IncrementarCampos(tc, CampoObservaciones, "TEXT")
        Return Database.ComprobarEstructura(est, listaLog)
    End Function

    ''' <summary>
    ''' Gives the controls of a form the values kept for it (the user's over the profile's over
    ''' everyone's). A control or property that does not exist is skipped. Then shows the form, as
    ''' the parent's MDI child or modally when there is no parent. Returns how many were set.
    ''' </summary>
    Public Function IniciarFormulario(f As Form, Optional ventanaPadre As Form = Nothing) As Integer
        If f Is Nothing Then Return 0
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT Control,Propiedad,Valor,Usuario,Perfil FROM " & Tabla & " WHERE Formulario=@p0 AND COALESCE(Usuario,'') IN ('',@p1) AND COALESCE(Perfil,'') IN ('',@p2)" &
                                                         If(CampoFechaAnulacion <> "", " AND " & CampoFechaAnulacion & " IS NULL", "") &
                                                         " ORDER BY CASE WHEN COALESCE(Usuario,'')<>'' THEN 2 WHEN COALESCE(Perfil,'')<>'' THEN 1 ELSE 0 END", f.Name, _usuario, _perfil)
        If dt Is Nothing Then dt = New DataTable
        Dim n As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim nombre As String = SL.__DB.__A_Texto(r("Control"))
            Dim objetivo As Object = If(nombre = "" OrElse nombre = f.Name, CObj(f), f.Controls.Find(nombre, True).FirstOrDefault)
            If objetivo Is Nothing Then Continue For
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(objetivo)(SL.__DB.__A_Texto(r("Propiedad")))
            If p Is Nothing OrElse p.IsReadOnly Then Continue For
            Try
                p.SetValue(objetivo, p.Converter.ConvertFromInvariantString(SL.__DB.__A_Texto(r("Valor"))))
                n += 1
            Catch ex As Exception
                Trace.WriteLine("PropiedadesControl " & f.Name & "." & nombre & ": " & ex.Message)
            End Try
        Next
        If ventanaPadre Is Nothing Then
            f.ShowDialog()
        Else
            If ventanaPadre.IsMdiContainer Then f.MdiParent = ventanaPadre
            f.Show()
        End If
        Return n
    End Function

End Class
