' A sales contract (frmContrato) from the contracts master: code, name and type.
Public Class ContratoTests

    <Fact>
    Public Sub UnContratoNuevoDeVentaSeGraba()
        Using b As New Base
            b.Sql("DELETE FROM ContratosCab")
            b.Sql("DELETE FROM ContratosTipos")
            b.Sql("INSERT INTO ContratosTipos (Tipo, Nombre, Ventas) VALUES ('ANUAL', 'Anual', 1)")
            b.Dialogos.Acciones("frmContrato") = Sub(f)
                                                     CType(Base.Ctl(f, "TCodigo"), Control).Text = "CT1"
                                                     CType(Base.Ctl(f, "TNombre"), Control).Text = "Suministro 2027"
                                                     Dim tipo = Base.Ctl(f, "SL_TipoContrato")
                                                     tipo.ValorId = CInt(b.Valor("SELECT IdTipo FROM ContratosTipos WHERE Tipo='ANUAL'"))
                                                     Base.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                 End Sub
            Dim id As Integer = -1, codigo As String = ""
            ' From the sales contracts: the filter makes the new contract a sale.
            Dim r = b.Core.Empresa.Contratos.WinPantallaNuevo(id, codigo, Nothing, Nothing, "EsCompra=0")
            Assert.True(r = DialogResult.OK, String.Join(" / ", b.Dialogos.Vistos))
            Assert.True(id > 0, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("CT1", codigo)
            Assert.Equal("Suministro 2027|0", b.Valor("SELECT Nombre || '|' || CAST(EsCompra AS VARCHAR) FROM ContratosCab WHERE IdContrato=" & id).Replace("False", "0"))
        End Using
    End Sub

End Class
