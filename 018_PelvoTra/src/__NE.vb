''' <summary>
''' A working session with A3ERP: the settings it was opened with, the link (StrNax), A3's system
''' database (DbSistema) and the selected company's database (StrDb), and a cache of the
''' company's customers and suppliers for the lookups of third parties.
''' </summary>
Partial Public Class __NE

    Public ReadOnly CFG_VersionA3 As Integer
    Public ReadOnly CFG_ServidorSql As String
    Public ReadOnly CFG_BaseDatosSistema As String
    Public ReadOnly CFG_Usuario As String
    Public CFG_Password As String
    Public ReadOnly CFG_SolicitarPassword As Boolean
    Public CFG_Empresa As String
    Public ReadOnly CFG_EsContable As Boolean
    Public ReadOnly CFG_CampoArtDefecto As String
    Public ReadOnly CFG_PedirDescripcionArticuloCero As Boolean
    Public ReadOnly CFG_BuscarPrimeraReferenciaProveedor As Boolean
    Public ReadOnly CFG_ForzarEjercicioActual As Boolean

    Public StrNax As CnxNax
    Public DbSistema As SW.__DB
    Public StrDb As SW.__DB
    Public NAX_Empresa As String = ""

    Private _proveedores As DataTable
    Private _clientes As DataTable

    Public Sub New(versionA3 As Integer, servidorSql As String, baseDatosSistema As String, usuario As String, password As String, solicitarPassword As Boolean,
                   empresaDefecto As String, esContable As Boolean, campoArtDefecto As String, pedirDescripcionArticuloCero As Boolean,
                   buscarPrimeraReferencia As Boolean, forzarEjercicioActual As Boolean)
        CFG_VersionA3 = versionA3
        CFG_ServidorSql = servidorSql
        CFG_BaseDatosSistema = baseDatosSistema
        CFG_Usuario = usuario
        CFG_Password = password
        CFG_SolicitarPassword = solicitarPassword
        CFG_Empresa = empresaDefecto
        CFG_EsContable = esContable
        CFG_CampoArtDefecto = campoArtDefecto
        CFG_PedirDescripcionArticuloCero = pedirDescripcionArticuloCero
        CFG_BuscarPrimeraReferenciaProveedor = buscarPrimeraReferencia
        CFG_ForzarEjercicioActual = forzarEjercicioActual
    End Sub

    Private Function Cadena(baseDatos As String) As String
        Return "server=" & CFG_ServidorSql & ";database=" & baseDatos & ";user id=" & CFG_Usuario & ";password=" & CFG_Password
    End Function

    ''' <summary>Opens A3's system database (asking for the password when so configured) and starts the link.</summary>
    Public Function ConectarSistema(Optional mostrarError As Boolean = True) As Boolean
        If CFG_SolicitarPassword Then CFG_Password = InputBox("Contraseña de " & CFG_Usuario & " en " & CFG_ServidorSql, "A3ERP")
        DbSistema = New SW.__DB(SL.__DB.TiposConexion.SqlServer, Cadena(CFG_BaseDatosSistema), "A3ERP " & CFG_BaseDatosSistema)
        If Not DbSistema.Conectar() Then
            If mostrarError Then MsgBox("No se puede conectar con la base de datos " & CFG_BaseDatosSistema & " de " & CFG_ServidorSql)
            Return False
        End If
        StrNax = New CnxNax(CFG_VersionA3)
        Return StrNax.Iniciar()
    End Function

    ''' <summary>
    ''' Selects the company in the link and opens its database. With no company, or with
    ''' elegir, the user chooses it (FEmpresaSeleccionar).
    ''' </summary>
    Public Function ConectarEmpresa(empresa As String, Optional elegir As Boolean = False) As Boolean
        If StrNax Is Nothing Then Return False
        If empresa = "" OrElse elegir Then
            Dim f As New FEmpresaSeleccionar(StrNax, DbSistema)
            If f.ShowDialog() <> DialogResult.OK OrElse String.IsNullOrEmpty(f.Empresa) Then Return False
            empresa = f.Empresa
        ElseIf Not StrNax.EmpresaSeleccionar(empresa, Nothing) Then
            MsgBox("No se puede conectar con la empresa " & empresa)
            Return False
        End If
        Dim bd As String = CnxNax.Valor(DbSistema, "SELECT DATABASENAME FROM EMPRESAS WHERE DESCRIPCION=@p0", empresa)
        StrDb = New SW.__DB(SL.__DB.TiposConexion.SqlServer, Cadena(bd), empresa)
        If bd = "" OrElse Not StrDb.Conectar() Then Return False
        NAX_Empresa = empresa
        CFG_Empresa = empresa
        ActualizarCache()
        Return True
    End Function

    ''' <summary>Reloads the customers and suppliers after one is created or changed.</summary>
    Public Sub ActualizarCache()
        _proveedores = StrDb.DataTable("SELECT * FROM PROVEED")
        _clientes = StrDb.DataTable("SELECT * FROM CLIENTES")
    End Sub

    ''' <summary>
    ''' Looks the supplier up by its code (esCodigo) or else by what dato may be: code, tax id, name,
    ''' phone, fax, web or e-mail. Returns how many match; the first one fills the rest.
    ''' </summary>
    Public Function DimeProveedor(dato As String, ByRef codPro As String, ByRef nomPro As String, ByRef tipIva As String, ByRef formaPago As String,
                                  ByRef docPago As String, ByRef tarifa As String, ByRef banco As String, esCodigo As Boolean) As Integer
        Return Tercero(_proveedores, "PRO", dato, esCodigo, codPro, nomPro, tipIva, formaPago, docPago, tarifa, banco)
    End Function

    Public Function DimeCliente(dato As String, ByRef codCli As String, ByRef nomCli As String, ByRef tipIva As String, ByRef formaPago As String,
                                ByRef docPago As String, ByRef tarifa As String, esCodigo As Boolean) As Integer
        Return Tercero(_clientes, "CLI", dato, esCodigo, codCli, nomCli, tipIva, formaPago, docPago, tarifa, "")
    End Function

    Private Shared Function Tercero(tabla As DataTable, sufijo As String, dato As String, esCodigo As Boolean, ByRef codigo As String, ByRef nombre As String,
                                    ByRef tipIva As String, ByRef formaPago As String, ByRef docPago As String, ByRef tarifa As String, ByRef banco As String) As Integer
        If tabla Is Nothing Then Return 0
        Dim buscado As String = If(dato, "").Trim.ToUpper
        If buscado = "" Then Return 0
        Dim columnas() As String = If(esCodigo, {"COD" & sufijo}, {"COD" & sufijo, "NIF" & sufijo, "NOM" & sufijo, "TEL" & sufijo, "FAX" & sufijo, "WEB", "EMAIL"})
        Dim filas = tabla.Rows.Cast(Of DataRow).Where(Function(r) columnas.Any(Function(c) r(c).ToString.Trim.ToUpper = buscado)).ToList
        If filas.Count = 0 Then Return 0
        Dim f As DataRow = filas(0)
        codigo = f("COD" & sufijo).ToString.Trim
        nombre = f("NOM" & sufijo).ToString
        tipIva = f("TIPIVA").ToString
        formaPago = f("FORPAG").ToString
        docPago = f("DOCPAG").ToString
        tarifa = f("TARIFA").ToString
        banco = f("CODBAN").ToString
        Return filas.Count
    End Function

    ''' <summary>
    ''' The date in dd/MM/yyyy form; also from ddMMyyyy or ddMMyy digits. With
    ''' CFG_ForzarEjercicioActual it is moved into the current year. "" when it is no date.
    ''' </summary>
    Public Function ValidarFecha(fecha As String) As String
        Dim s As String = If(fecha, "").Trim
        If s.Length = 8 AndAlso IsNumeric(s) Then s = s.Substring(0, 2) & "/" & s.Substring(2, 2) & "/" & s.Substring(4)
        If s.Length = 6 AndAlso IsNumeric(s) Then s = s.Substring(0, 2) & "/" & s.Substring(2, 2) & "/" & s.Substring(4)
        If Not IsDate(s) Then Return ""
        Dim d As Date = CDate(s)
        If CFG_ForzarEjercicioActual AndAlso d.Year <> Now.Year Then d = New Date(Now.Year, d.Month, Math.Min(d.Day, Date.DaysInMonth(Now.Year, d.Month)))
        Return Format(d, "dd/MM/yyyy")
    End Function

End Class
