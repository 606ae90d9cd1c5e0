' Maintains module activation rows in T_Modulos through the NorsaNia master base class. Each
' module has an activation code computed from its name. On construction, every row marked
' activated whose stored code differs from the computed one is switched off. EstaActivado reads
' one module's flag. CambiarActivacion writes the flag and code, inserting the row when missing,
' but only when the given key matches a fixed literal. WinPantalla opens the module form for one
' specific user name.
Imports NorsaNia.__Maestro
Imports StrExtensiones.Extensiones

Namespace LorvaRa
Public Class ClModulos
    Inherits NorsaNia.__Maestro

    ''' <summary>
    ''' ComprobarActivaciones runs after the base constructor because it reads and writes through
    ''' the base class's table access.
    ''' </summary>
    Public Sub New(cnx As NorsaNia.__Conexion)
        MyBase.New(cnx, "Módulos", Crear_DD("T_Modulos", "Mod", "IdModulo", "Modulo", "Nombre",
               "UsuarioCrea", "FechaCrea",
               "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True,
               25), "Módulos", 300, NorsaNia.__Conexion.BasesDeDatos.SqlServer)
        Me.ComprobarActivaciones()
    End Sub
    ''' <summary>
    ''' A failed load is swallowed and leaves dt as Nothing, so no rows are checked and the result
    ''' is still True. Rows not marked activated are never touched.
    ''' </summary>
    Private Function ComprobarActivaciones() As Boolean
        Dim bResultado As Boolean
        Try
            Dim dt As DataTable = Nothing
            Try
                dt = DataTable("*", "{OmitirAnulados}", "{CampoCodigo}")
            Catch ex As Exception
            End Try
            If dt IsNot Nothing Then
                For Each row As DataRow In dt.Rows
                    Dim modulo = row("Modulo").ToString
                    Dim codigoactivacion = SL.__DB.__A_Integer(row("CodigoActivacion"))
                    Dim activado = SL.__DB.__A_Boolean(row("Activado"))
                    If activado Then
                        ' On a mismatch, only Activado is set to 0, by IdModulo; the stored code
                        ' stays as it was.
                        If codigoactivacion = Me.CodigoActivacion(modulo) Then
                            'correcto
                        Else
                            ' Desactivar
                            Actualizar(SL.__DB.__A_Integer(row("IdModulo")), New String() {"Activado"}, New Object() {0})
                        End If
                    End If
                Next
            End If
            bResultado = True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
        Return bResultado
    End Function
    ''' <summary>
    ''' Starts at 1255, then adds the character codes at odd positions and subtracts those at even
    ''' positions. For example, "AB" gives 1255+65−66=1254, and an empty name gives 1255. Any
    ''' exception returns 0.
    ''' </summary>
    Private Function CodigoActivacion(Modulo As String) As Integer
        Dim bResultado As Integer
        Try
            Dim par As Boolean = False
            Dim suma As Integer = 1255
            Do While Modulo <> ""
                Dim letra As String = Modulo.Substring(0, 1)
                Modulo = Modulo.Substring(1)
                If par Then
                    suma -= Asc(letra)
                Else
                    suma += Asc(letra)
                End If
                par = Not par
            Loop
            bResultado = suma
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
        Return bResultado
    End Function
    Public Function WinPantalla() As Boolean
        Dim bResultado As Boolean
        Try
            ' The user name is upper-cased before comparing, so the match ignores case. Other
            ' users only get a message box.
            If ModGlobal._ST.Usuario.ToUpper = "SYSTEM" Then
                Dim frm As LorvaRa.FModulos
                frm = New LorvaRa.FModulos
                frm.ShowDialog()
            Else
                MsgBox("Acceso exclusivo distribuidor Vexo")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
        Return bResultado
    End Function
    Public Function EstaActivado(Modulo As String) As Boolean
        Dim bResultado As Boolean
        Try
            ' The name is quoted into the filter. Any exception, whether from the lookup or the
            ' conversion, yields False.
            Dim o = Me.ValorCampo_C("Modulo=" & SQL_EntreComillas(Modulo), "Activado")
            bResultado = SL.__DB.__A_Boolean(o)
        Catch ex As Exception
            bResultado = False
        End Try
        Return bResultado
    End Function
    Public Function CambiarActivacion(Modulo As String, Activado As Boolean, Optional Clave As String = "Vexo") As Boolean
        Dim bResultado As Boolean
        Try
            ' A wrong key returns False before any data is read or written.
            If Clave <> "CLAVE_ACTIVACION" Then
                Return False
            End If
            Dim row = Me.Registro_C("Modulo=" & _Sesion.Db.SQL.PonComillas(Modulo))
            Dim campos = {"CodigoActivacion", "Activado"}
            Dim ActivadoI As Integer = IIf(Activado, 1, 0)
            Dim CodigoActivacionI As Integer
            ' Activation stores the computed code, so the constructor's check keeps it.
            ' Deactivation stores 0 along with the cleared flag.
            If Activado Then
                CodigoActivacionI = CodigoActivacion(Modulo)
            Else
                CodigoActivacionI = 0
            End If
            Dim valores() = New Object() {CodigoActivacionI, ActivadoI}
            ' With no existing row, the arrays grow to four entries. Entries 0 and 1 keep the code
            ' and flag, and Modulo and Nombre are both set to the module name.
            If row Is Nothing Then
                ReDim Preserve campos(3)
                ReDim Preserve valores(3)
                campos(2) = "Modulo"
                valores(2) = Modulo
                campos(3) = "Nombre"
                valores(3) = Modulo
                Me.Nuevo(campos, valores)
            Else
                ' An existing row is updated by module name rather than by IdModulo.
                Me.Actualizar(Modulo, campos, valores)
            End If
            bResultado = True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
        Return bResultado
    End Function


End Class
End Namespace
