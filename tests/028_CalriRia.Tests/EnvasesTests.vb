' The containers of a delivery note (FrmEnvasesMov, from the note's containers button).
Public Class EnvasesTests

    <Fact>
    Public Sub UnEnvaseNuevoDelAlbaranSeAnotaYSeLista()
        Using b As New Base
            b.Sql("DELETE FROM TB_PED_ENVASES")
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='P-ENV'")
            ' The delivery note is given a customer and a delivery date today.
            b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, TIPO_TERCERO, FECHA_ENTREGA) VALUES ('P-ENV', 'C1', 'CLI', GETDATE())")
            b.Sql("DELETE FROM TB_ENVASES WHERE COD_ENVASE='CAJ'")
            b.Sql("INSERT INTO TB_ENVASES (COD_ENVASE, DESCRIPCION) VALUES ('CAJ', 'Caja verde')")
            Dim filas As Integer = -1
            ' The new line's record: the user types the container and the units delivered.
            b.Dialogos.Acciones("FEdRegistro") = Sub(f)
                                                     ' The record window keeps its boxes in a private
                                                     ' dictionary keyed by column name; Ctl reads that
                                                     ' field.
                                                     Dim cajas = CType(Base.Ctl(f, "_cajas"), Dictionary(Of String, Control))
                                                     cajas("COD_ENVASE").Text = "CAJ"
                                                     cajas("UDS_ENTREGADAS").Text = "5"
                                                     Base.Llamar(f, "BAceptar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            ' The New button opens FEdRegistro as a nested modal window, which is handled by its
            ' own action on a later tick.
            b.Dialogos.Acciones("FrmEnvasesMov") = Sub(f)
                                                       Base.Llamar(f, "TSB_EnvasesNuevo_Click", Nothing, EventArgs.Empty)
                                                       filas = CType(Base.Ctl(f, "LV"), ListView).Items.Count
                                                       f.Close()
                                                   End Sub
            Assert.True(b.Core.Empresa.Envases.WinPantallaControlEnvases("P-ENV"))
            Assert.True(b.Valor("SELECT DESCRIPCION FROM TB_PED_ENVASES WHERE COD_PEDIDO='P-ENV' AND LINEA=1") = "Caja verde", String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(5D, CDec(b.Valor("SELECT UDS_ENTREGADAS FROM TB_PED_ENVASES WHERE COD_PEDIDO='P-ENV'")))
            ' The three rows are the line, the separator and the totals row.
            Assert.Equal(3, filas) ' the line, the separator and the totals row
            Assert.Empty(b.Dialogos.Vistos)
        End Using
    End Sub

End Class
