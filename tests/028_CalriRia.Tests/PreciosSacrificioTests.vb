' Slaughter prices worked out from a formula of parameters (FrmMatVCalcularPrecios): recalculating a
' tariff's prices closes each changed price and opens its successor at the formula's value.
Public Class PreciosSacrificioTests

    <Fact>
    Public Sub LosPreciosDeUnaTarifaSeRecalculanDeSuFormula()
        Using b As New Base
            b.Sql("DELETE FROM MV_Tarifas")
            b.Sql("DELETE FROM MV_TarifasPrecios")
            b.Sql("DELETE FROM MV_TarifasParametros")
            b.Sql("INSERT INTO MV_Tarifas (Tarifa, Nombre) VALUES ('T1', 'Añojos'), ('T2', 'Vacas')")
            Dim t1 = CInt(b.Valor("SELECT IdTarifa FROM MV_Tarifas WHERE Tarifa='T1'"))
            Dim t2 = CInt(b.Valor("SELECT IdTarifa FROM MV_Tarifas WHERE Tarifa='T2'"))
            b.Sql("INSERT INTO MV_TarifasParametros (Parametro, Nombre, Valor) VALUES ('PBASE', 'Precio base', '4.257')")
            b.Sql("INSERT INTO MV_TarifasPrecios (IdTarifa, ValidoDesde, PrecioEur, Formula, Formato) VALUES (" & t1 & ", '2026-01-01', 4, '#[PBASE]+0.35', '0.00'), (" & t2 & ", '2026-01-01', 3, '#[PBASE]', '0.00')")
            Dim n = -1
            b.Dialogos.Acciones("FrmMatVCalcularPrecios") = Sub(f)
                                                                CType(Base.Ctl(f, "RaTarifa"), DevExpress.XtraEditors.RadioGroup).SelectedIndex = 1
                                                                CType(Base.Ctl(f, "SL_Tarifa"), DorraLor.StrSearchLookupEdit).ValorId = t1
                                                                Base.Clic(Base.Ctl(f, "BAceptar"))
                                                                n = CType(f, FrmMatVCalcularPrecios).NPreciosActualizados
                                                            End Sub
            Assert.True(b.Core.Empresa.MatV.Tarifas.Precios.RecalcularPreciosConParametros(), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(1, n)
            ' The old price is closed, its successor opens at 4.257+0.35 rounded; the other tariff is untouched.
            Assert.Equal(t1 & ":4:C," & t1 & ":4.61:A," & t2 & ":3:A", b.Valor("SELECT GROUP_CONCAT(IdTarifa || ':' || PrecioEur || ':' || CASE WHEN ValidoHasta IS NULL THEN 'A' ELSE 'C' END, ',') FROM (SELECT * FROM MV_TarifasPrecios ORDER BY IdTarifa, IdPrecio)"))
        End Using
    End Sub

    ' A price recalculated for a date chosen in the recalculation dialog takes its parameters'
    ' current values, a parameter made and never edited as well: unchanged, it is left alone;
    ' changed, the old price is closed and the new one opens on that date.
    <Fact>
    Public Sub UnPrecioRecalculadoAUnaFechaTomaElValorActualDelParametro()
        Using b As New Base
            b.Sql("DELETE FROM MV_TarifasPrecios")
            b.Sql("DELETE FROM MV_TarifasParametros")
            b.Sql("DELETE FROM MV_TarifasParametrosH")
            Dim parametros = b.Core.Empresa.MatV.Tarifas.Precios.Parametros
            parametros.Nuevo({"Parametro", "Nombre", "Valor"}, {"PORC", "Porcentaje", "2.40"})
            b.Sql("INSERT INTO MV_TarifasPrecios (IdTarifa, ValidoDesde, PrecioEur, Formula, Formato) VALUES (7, '2026-01-01', 2.5, '#[PORC]+0.10', '0.00')")
            ' The date is chosen in the recalculation dialog: "Indicar fecha" shows its date box.
            Dim conFecha = False
            Dim recalcular = Sub()
                                 b.Dialogos.Acciones("FrmMatVCalcularPrecios") = Sub(f)
                                                                                     Dim ra = CType(Base.Ctl(f, "RaFecha"), Control)
                                                                                     ra.Controls(0).Controls.OfType(Of RadioButton).First(Function(r) r.Text = "Indicar fecha").PerformClick()
                                                                                     conFecha = CType(Base.Ctl(f, "GrFecha"), Control).Visible
                                                                                     CType(Base.Ctl(f, "TFecha"), Control).Text = Format(#2026-02-01#, "d")
                                                                                     Base.Clic(Base.Ctl(f, "BAceptar"))
                                                                                 End Sub
                                 Assert.True(b.Core.Empresa.MatV.Tarifas.Precios.RecalcularPreciosConParametros(), String.Join(" / ", b.Dialogos.Vistos))
                                 Assert.True(conFecha)
                             End Sub
            Dim precios = Function() b.Valor("SELECT GROUP_CONCAT(PrecioEur || ':' || substr(ValidoDesde, 1, 10) || '-' || COALESCE(substr(ValidoHasta, 1, 10), ''), ',') FROM (SELECT * FROM MV_TarifasPrecios ORDER BY IdPrecio)")
            recalcular()
            Assert.Equal("2.5:2026-01-01-", precios())
            Assert.True(parametros.Actualizar("PORC", {"Valor"}, {"2.70"}), String.Join(" / ", b.Dialogos.Vistos))
            recalcular()
            Assert.Equal("2.5:2026-01-01-2026-02-01,2.8:2026-02-01-", precios())
        End Using
    End Sub

    ' A formula price with no start date is valid from the start: recalculated after its parameter
    ' changes, it is closed and its successor opens at the new value.
    <Fact>
    Public Sub UnPrecioSinFechaDeInicioSeRecalculaDeSuFormula()
        Using b As New Base
            b.Sql("DELETE FROM MV_TarifasPrecios")
            b.Sql("DELETE FROM MV_TarifasParametros")
            b.Sql("INSERT INTO MV_TarifasParametros (Parametro, Nombre, Valor) VALUES ('PBASE', 'Precio base', '4.20')")
            b.Sql("INSERT INTO MV_TarifasPrecios (IdTarifa, PrecioEur, Formula, Formato) VALUES (7, 4, '#[PBASE]', '0.00')")
            Dim n = 0
            Assert.True(b.Core.Empresa.MatV.Tarifas.Precios.RecalcularPreciosConParametros(#2026-02-01#, 7, n, Nothing), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(1, n)
            Assert.Equal("4:-2026-02-01,4.2:2026-02-01-", b.Valor("SELECT GROUP_CONCAT(PrecioEur || ':' || COALESCE(substr(ValidoDesde, 1, 10), '') || '-' || COALESCE(substr(ValidoHasta, 1, 10), ''), ',') FROM (SELECT * FROM MV_TarifasPrecios ORDER BY IdPrecio)"))
        End Using
    End Sub

End Class
