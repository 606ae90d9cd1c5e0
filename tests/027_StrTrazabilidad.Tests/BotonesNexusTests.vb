''' <summary>
''' The a3ERP box of the third party's card (FTercero): Actualizar datos fills its counts and
''' amounts from A3's portfolio, the risk row adds pending collection and discounted effects, and
''' the "..." of the discounted effects opens the portfolio with those alone.
''' </summary>
Public Class BotonesNexusTests

    ' A3's company database with the effects of W37N: to collect overdue (100) and not (40, to be
    ' received), paid (500), remitted to the bank (25); and one of W37X. The card of W37N open.
    Private Shared Function Ficha(b As Base027) As Form
        Dim a3 = Respuestas.A3(b)
        For Each c In {(1, "W37N", -10, 100, "F", "F", CObj(DBNull.Value)), (2, "W37N", 20, 40, "T", "F", DBNull.Value), (3, "W37N", -5, 500, "F", "T", DBNull.Value),
                       (4, "W37N", 30, 25, "F", "F", 7), (5, "W37X", -1, 60, "F", "F", DBNull.Value)}
            a3.EjecutarSqlParametros("INSERT INTO CARTERA (IDCARTERA,PROCEDE,PROCEDEID,COBPAG,CODTERCERO,FECHA,IMPORTE,RECIBIR,PAGADO,PADREREME) VALUES ({0},'EF',0,'C',{1},{2},{3},{4},{5},{6})",
                                     {c.Item1, c.Item2, Today.AddDays(c.Item3), c.Item4, c.Item5, c.Item6, c.Item7})
        Next
        a3.Conexion.Close()
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W37N'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('W37N','Carnes W37N','A')")
        Return b.Mostrar(New StrTrazabilidad.FTercero With {._CodTercero = "W37N"})
    End Function

    ' The count and amount of a row, all and overdue: "n importe / n importe".
    Private Shared Function Fila(f As Form, nombre As String) As String
        Dim t = Function(n As String) DirectCast(Base027.Ctl(f, n), Control).Text
        Return t("NexusN" & nombre) & " " & t("Nexus" & nombre) & " / " & t("NexusN" & nombre & "Vencido") & " " & t("Nexus" & nombre & "Vencido")
    End Function

    Private Shared Function Importe(v As Double) As String
        Return Format(v, "#,##0.00")
    End Function

    ' Actualizar datos: the pending effects of W37N (the paid one and W37X's left out), and the
    ' overdue ones among them; the risk row is pending collection plus the discounted effects
    ' (remitted to the bank).
    <Fact>
    Public Sub ActualizarDatos_CuentaLosEfectosPendientesYVencidos_YElRiesgo()
        Using b As New Base027
            Dim f = Ficha(b)
            Base027.Clic(Base027.Ctl(f, "TSB_Nexus"))
            Assert.Equal("3 " & Importe(165) & " / 1 " & Importe(100), Fila(f, "EnCartera"))
            Assert.Equal("2 " & Importe(140) & " / 1 " & Importe(100), Fila(f, "PteCobro"))
            Assert.Equal("1 " & Importe(40) & " / 0 " & Importe(0), Fila(f, "PteRecibir"))
            Assert.Equal("1 " & Importe(25) & " / 0 " & Importe(0), Fila(f, "Descontado"))
            Assert.Equal("3 " & Importe(165) & " / 1 " & Importe(100), Fila(f, "Riesgo"))
        End Using
    End Sub

    ' The "..." of the discounted effects opens A3's portfolio with the remitted effect alone.
    <Fact>
    Public Sub Descontado_AbreLaCarteraConLosDescontados()
        Using b As New Base027
            Dim f = Ficha(b)
            Dim ids As String = Nothing
            b.Dialogos.Acciones("FormStrCartera") = Sub(c)
                                                        ids = String.Join(",", DirectCast(Base027.Ctl(c, "Gr"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("IDCARTERA").Value)))
                                                        c.Close()
                                                    End Sub
            Base027.Clic(Base027.Ctl(f, "BNexusDescontado"))
            Base027.Pausa()
            Assert.Equal("4", ids)
        End Using
    End Sub
End Class
