' Covers four kinds of saved data, each test in its own GUID-named temporary folder. These are
' key/value parameters in the .config beside an executable, and keys in an .ini named after the
' application and section. The other two are helpers that write, insert into and trim text files,
' and an XML dictionary read from one file and complemented from another.
Imports System.IO

' The program's settings: SqlInstancia... written by FConfiguracionGeneralParametros into the
' .config of StrTrazabilidad.exe and read back at start; StrConfig keeps its keys in a .ini.
Public Class ConfiguracionTests

    <Fact>
    Public Sub ParametroGrabadoSeLeeDelConfigDelPrograma()
        ' Before any write the executable has no .config, and a missing parameter reads as "".
        Dim carpeta = Path.Combine(Path.GetTempPath, "swcfg" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(carpeta)
        Dim exe = Path.Combine(carpeta, "Prog.exe")
        ' An empty file is enough, since only its path is used to place Prog.exe.config.
        File.WriteAllBytes(exe, New Byte() {})
        Assert.Equal("", SL.Sistema.Archivo.Configuracion.LeerParametro("SqlInstancia", exe))
        ' Writing SqlInstancia twice keeps the second value, and SqlBBDD is added alongside it.
        Assert.True(SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlInstancia", "127.0.0.1", exe, ""))
        Assert.True(SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlInstancia", "localhost\SQL", exe, ""))
        Assert.True(SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlBBDD", "Empresa", exe, ""))
        Assert.Equal("localhost\SQL", SL.Sistema.Archivo.Configuracion.LeerParametro("SqlInstancia", exe))
        Assert.Equal("Empresa", SL.Sistema.Archivo.Configuracion.LeerParametro("SqlBBDD", exe))
        Assert.True(File.Exists(exe & ".config"))
    End Sub

    <Fact>
    Public Sub ClaveQueFaltaSeGrabaConSuValorPorDefecto()
        Dim carpeta = Path.Combine(Path.GetTempPath, "swini" & Guid.NewGuid.ToString("N"))
        ' True as the third argument of LeerClave saves the default when the key is missing, so a
        ' new instance reads "SQL" even though it passes "OTRO". Cadena was read with False and so
        ' was never saved, which makes the later read return its own default "x".
        Dim c As New StrConfig.__Config("App", "Pruebas", "", carpeta, Nothing)
        Assert.Equal("SQL", c.LeerClave("TipoConexion", "SQL", True))
        Assert.Equal("", c.LeerClave("Cadena", "", False))
        Dim otra As New StrConfig.__Config("App", "Pruebas", "", carpeta, Nothing)
        Assert.Equal("SQL", otra.LeerClave("TipoConexion", "OTRO", False))
        Assert.Equal("x", otra.LeerClave("Cadena", "x", False))
        Assert.EndsWith("App_Pruebas.ini", otra.Archivo)
        ' The settings window saves the grid's rows as the whole file.
        Assert.True(otra.GrabarClaves({New KeyValuePair(Of String, String)("Servidor", "S1")}))
        Dim tercera As New StrConfig.__Config("App", "Pruebas", "", carpeta, Nothing)
        Assert.Equal({"Servidor"}, tercera.Claves.Keys.ToArray)
        Assert.Equal("S1", tercera.LeerClave("Servidor"))
    End Sub

    <Fact>
    Public Sub ArchivosDeTexto()
        Dim a = Path.Combine(Path.GetTempPath, "swtxt" & Guid.NewGuid.ToString("N"), "log.txt")
        ' False creates the file, folder included, and True appends; together they leave "unodos"
        ' followed by one CRLF.
        Assert.True(SL.Sistema.Archivo.GrabarTexto(a, "uno", False))
        Assert.True(SL.Sistema.Archivo.GrabarTexto(a, "dos", True))
        Assert.Equal("uno" & "dos" & vbCrLf, SL.Sistema.Archivo.LeerTodo(a))
        ' Inserting "cero-" (5 chars) before the 8 chars "unodos" plus CRLF gives 13, and keeping
        ' the first 8 leaves "cero-uno". Recortar with 3 and True then keeps the last three
        ' characters.
        Assert.True(SL.Sistema.Archivo.InsertarTexto(a, "cero-", 8))
        Assert.Equal("cero-uno", SL.Sistema.Archivo.LeerTodo(a))
        Assert.True(SL.Sistema.Archivo.Recortar(a, 3, True))
        Assert.Equal("uno", SL.Sistema.Archivo.LeerTodo(a))
        Assert.Equal("", SL.Sistema.Archivo.LeerTodo(a & ".no"))
    End Sub

    <Fact>
    Public Sub DiccionarioLeidoYComplementado()
        Dim carpeta = Path.Combine(Path.GetTempPath, "swdic" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(carpeta)
        ' The first file names the table with its dbo prefix and the second without. Importing
        ' merges them: LOTE gains a description and keeps length 20, and PESO is appended after
        ' the existing fields. Lookups ignore the prefix and the field's case.
        File.WriteAllText(Path.Combine(carpeta, "Empresa.XmlDiccionario"),
            "<Diccionario><Tabla Nombre=""dbo.ELEM_PROC""><Campo Campo=""ID"" Tipo=""int"" Clave=""true""/><Campo Campo=""LOTE"" Tipo=""nvarchar"" Longitud=""20""/></Tabla></Diccionario>")
        File.WriteAllText(Path.Combine(carpeta, "Extra.XmlDiccionario"),
            "<Diccionario><Tabla Nombre=""ELEM_PROC""><Campo Campo=""LOTE"" Descripcion=""Lote""/><Campo Campo=""PESO"" Tipo=""float""/></Tabla></Diccionario>")
        Dim d As New SW.__Diccionario
        Assert.True(d.Leer(Path.Combine(carpeta, "Empresa.XmlDiccionario")))
        Assert.True(d.ImportarComplemento(Path.Combine(carpeta, "Extra.XmlDiccionario")))
        Dim t = d.DimeTabla("ELEM_PROC")
        Assert.Equal({"ID", "LOTE", "PESO"}, t.Campos.Select(Function(c) c.Campo).ToArray)
        Assert.Equal(20, d.DimeCampo("dbo.ELEM_PROC", "lote").Longitud)
        Assert.Equal("Lote", d.DimeCampo("dbo.ELEM_PROC", "LOTE").Descripcion)
        Assert.Null(d.DimeTabla("OTRA"))
        Assert.False(d.Leer(Path.Combine(carpeta, "NoExiste.XmlDiccionario")))
    End Sub
End Class
