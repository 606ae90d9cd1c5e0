Imports ZalmeLix

''' <summary>
''' The licence: DocusOCR's licence manager, and 015 ZalmeLix's decision, always DEMO with the licence
''' server's stand-in; the program's own name passes the rename check. (A DEMO session beside another
''' ends the program, but Mono gives every process the session 0, so here no other session counts.)
''' </summary>
Public Class LicenciaTests
    Inherits Base

    <Fact>
    Public Sub GestorDeLicenciasMuestraDemo()
        EnVentana("FAcceso", Sub() Opcion("GestorLicenciasMenuItem").PerformClick(), Sub(v) Assert.Equal("DEMO", v.Controls.Find("LProducto", True)(0).Text))
        Dim sesion = CType(GetType(DocusOCR.FMain).Assembly.GetType("DocusOCR.ModGlobal").GetField("Sesion").GetValue(Nothing), ClSesion)
        Assert.Equal("DEMO", sesion.Producto)
        Assert.Empty(Mensajes)
    End Sub

End Class

Public Class ZalmeLixTests

    <Fact>
    Public Sub SinLicenciaEsDemoYElNombreDelProgramaPasa()
        Dim s As New ClSesion With {.Programa = "A3-OCR"}
        Assert.False(s.EstaActivado(True))
        Assert.Equal("DEMO", s.Producto)
        Assert.Equal(0, s.DimeNumeroSesionesConInstanciaIniciada)
        Dim modulo = Process.GetCurrentProcess.MainModule.ModuleName
        s.NombreArchivoEjecutable = modulo.ToLower
        Assert.Equal(IO.Path.GetFileNameWithoutExtension(modulo).ToUpper, s.NombreArchivoEjecutable)
        Assert.Equal(IO.Path.GetFileNameWithoutExtension(modulo), s.DimeNombreProceso)
    End Sub

    <Fact>
    Public Sub LiteralesSql()
        Assert.Equal("'it''s'", ClSql.PonComillas_SH("it's"))
        Assert.Equal("NULL", ClSql.PonComillas_SH("Null"))
        Assert.Equal("INSERT INTO T (A,B) VALUES (1,'x')", ClSql.ColocarCampoINSERT_SH("INSERT INTO T (A) VALUES (1)", "B", "x", True))
        Assert.Equal("INSERT INTO T (F) VALUES ({ d '2024-03-15' })", ClSql.ColocarCampoINSERT_SH("INSERT INTO T () VALUES ()", "F", ClSql.FechaLiteralSql_SH(#3/15/2024#)))
        Assert.Equal("INSERT INTO T () VALUES ()", ClSql.ColocarCampoINSERT_SH("INSERT INTO T () VALUES ()", "F", ClSql.FechaLiteralSql_SH(Nothing)))
    End Sub

End Class
