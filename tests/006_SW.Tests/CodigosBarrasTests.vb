' Check digits the labels, the EDI files and the barcode fonts rest on.
Public Class CodigosBarrasTests

    <Fact>
    Public Sub DigitoDeControlGs1()
        Assert.Equal("1", SL.Datos.__CodigosBarras.__DigitoEan("400638133393", 0))
        Assert.Equal("4", SL.Datos.__CodigosBarras.__DigitoEan("9638507"))
        Assert.Equal("5", SL.Datos.__CodigosBarras.__DigitoEan("00012345600000000"))
        Assert.Equal("", SL.Datos.__CodigosBarras.__DigitoEan("12A4"))
        Assert.Equal("", SL.Datos.__CodigosBarras.__DigitoEan(""))
    End Sub

    <Fact>
    Public Sub TextosDeLaFuenteEan()
        ' First digit 4: digits 2 to 7 in sets A B A A B B (A-J, K-T), then a-j.
        Assert.Equal("4AKGDSL*dddjdb+", SL.Datos.__CodigosBarras.__Ean13_T("400638133393"))
        Assert.Equal(SL.Datos.__CodigosBarras.__Ean13_T("4006381333931"), SL.Datos.__CodigosBarras.__Ean13_T("400638133393"))
        Assert.Equal(":JGDI*fahe+", SL.Datos.__CodigosBarras.__Ean8_T("9638507"))
        Assert.Equal("", SL.Datos.__CodigosBarras.__Ean13_T("12345"))
    End Sub
End Class
