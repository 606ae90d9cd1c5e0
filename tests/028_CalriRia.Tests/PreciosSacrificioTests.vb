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

    ' A parameter changed in its master writes its history (value and date); a price recalculated
    ' for an earlier date chosen in the recalculation dialog takes the value the parameter had
    ' then and opens on that date.
    <Fact>
    Public Sub UnPrecioRecalculadoAUnaFechaTomaElParametroDeEntonces()
        Using b As New Base
            b.Sql("DELETE FROM MV_TarifasPrecios")
            b.Sql("DELETE FROM MV_TarifasParametros")
            b.Sql("DELETE FROM MV_TarifasParametrosH")
            b.Sql("INSERT INTO MV_TarifasParametros (Parametro, Nombre, Valor) VALUES ('LONJA', 'Lonja', '4.1')")
            b.Sql("INSERT INTO MV_TarifasParametrosH (Parametro, Valor, Fecha) VALUES ('LONJA', 4.1, '2026-01-01')")
            b.Sql("INSERT INTO MV_TarifasPrecios (IdTarifa, ValidoDesde, PrecioEur, Formula, Formato) VALUES (7, '2026-01-01', 0, '#[LONJA]', '0.00')")
            Dim parametros = b.Core.Empresa.MatV.Tarifas.Precios.Parametros
            Assert.True(parametros.Actualizar("LONJA", {"Valor"}, {"4.6"}), String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM MV_TarifasParametrosH WHERE Parametro='LONJA' AND Fecha IS NOT NULL"))
            Assert.Equal(4.6D, parametros.DimeValorParametro("LONJA", Today.AddDays(1)))
            ' The date is chosen in the recalculation dialog: "Indicar fecha" shows its date box.
            Dim conFecha = False
            b.Dialogos.Acciones("FrmMatVCalcularPrecios") = Sub(f)
                                                                Dim ra = CType(Base.Ctl(f, "RaFecha"), Control)
                                                                ra.Controls(0).Controls.OfType(Of RadioButton).First(Function(r) r.Text = "Indicar fecha").PerformClick()
                                                                conFecha = CType(Base.Ctl(f, "GrFecha"), Control).Visible
                                                                CType(Base.Ctl(f, "TFecha"), Control).Text = Format(#2026-02-01#, "d")
                                                                Base.Clic(Base.Ctl(f, "BAceptar"))
                                                            End Sub
            Assert.True(b.Core.Empresa.MatV.Tarifas.Precios.RecalcularPreciosConParametros(), String.Join(" / ", b.Dialogos.Vistos))
            Assert.True(conFecha)
            Assert.Equal("4.1", b.Valor("SELECT PrecioEur FROM MV_TarifasPrecios WHERE ValidoHasta IS NULL AND ValidoDesde>='2026-02-01' AND ValidoDesde<'2026-02-02'"))
        End Using
    End Sub

End Class
