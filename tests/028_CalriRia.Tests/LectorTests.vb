' The reader screen (FrmOpLector): codes typed in TId and ended with Enter, as the reader sends them.
Public Class LectorTests

    ''' <summary>
    ''' Each code is typed into TId, and Enter is raised through OnKeyDown by reflection, because
    ''' that method is protected on Control. This runs the form's key handling as a reader's Enter
    ''' would.
    ''' </summary>
    <Fact>
    Public Sub TrasElCodigoEcUnIdLeidoPasaACongelado()
        Using b As New Base
            b.Sql("DELETE FROM ELEM_RECEPCION")
            ' The record starts in state F. Reading EC and then its ID must change it to C.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_CORTO, COD_ARTICULO, PESO_BRUTO, TARA, ESTADO, FECHA_PROD, TipoRegistro, NumCajas, TaraCajas) VALUES ('2612150010001', '0001', 'A1', 10, 1, 'F', GETDATE(), 'CJ', 1, 1)")
            Dim lista As New List(Of String)
            ' The action runs while WinPantallaExpedicionLector shows FrmOpLector as a dialog.
            b.Dialogos.Acciones("FrmOpLector") = Sub(f)
                                                     Dim t = CType(Base.Ctl(f, "TId"), Control)
                                                     ' Order matters: EC is read first to set the mode,
                                                     ' and the ID is then read in that mode.
                                                     For Each codigo In {"EC", "2612150010001"}
                                                         t.Text = codigo
                                                         GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {New KeyEventArgs(Keys.Enter)})
                                                     Next
                                                     ' The LId lines are copied before closing, because
                                                     ' the form is gone once the call returns.
                                                     lista.AddRange(CType(Base.Ctl(f, "LId"), ListBox).Items.Cast(Of Object).Select(Function(o) o.ToString))
                                                     ' BCerrar_Click closes the form, which lets
                                                     ' WinPantallaExpedicionLector return.
                                                     Base.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            Assert.True(b.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector())
            ' No dialog may appear while the two codes are processed.
            Assert.Empty(b.Dialogos.Vistos)
            Assert.Equal("C", b.Valor("SELECT ESTADO FROM ELEM_RECEPCION WHERE ID='2612150010001'"))
            ' The listing must show the ID with its OK- mark.
            Assert.Contains(lista, Function(s) s.Contains("OK-2612150010001"))
        End Using
    End Sub

    ' In shipping mode (EX), reading an order stamps its shipping date and lists the reading as done.
    <Fact>
    Public Sub EnExpedicionUnPedidoLeidoSeFechaYSeListaSinError()
        Using b As New Base
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='P00000000000001'")
            ' The order starts without a shipping date, so a non-empty FECHA_EXPEDICION afterwards
            ' can only come from the reading.
            b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, TIPO_TERCERO, FECHA_ENTREGA) VALUES ('P00000000000001', 'C1', 'CLI', GETDATE())")
            Dim lista As New List(Of String)
            b.Dialogos.Acciones("FrmOpLector") = Sub(f)
                                                     Dim t = CType(Base.Ctl(f, "TId"), Control)
                                                     ' EX is read first, then the order's code in
                                                     ' shipping mode.
                                                     For Each codigo In {"EX", "P00000000000001"}
                                                         t.Text = codigo
                                                         GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {New KeyEventArgs(Keys.Enter)})
                                                     Next
                                                     lista.AddRange(CType(Base.Ctl(f, "LId"), ListBox).Items.Cast(Of Object).Select(Function(o) o.ToString))
                                                     Base.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            Assert.True(b.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector())
            Assert.NotEqual("", b.Valor("SELECT FECHA_EXPEDICION FROM TB_PEDIDOS WHERE COD_PEDIDO='P00000000000001'"))
            Assert.Contains(lista, Function(s) s.StartsWith("P00000000000001"))
            ' The order's line must not carry the **ERROR** mark.
            Assert.DoesNotContain(lista, Function(s) s.Contains("**ERROR**"))
        End Using
    End Sub

    ' Shipping mode (EX) read while an order is being prepared ends that order and still stamps the
    ' next order read, instead of opening it.
    <Fact>
    Public Sub EnExpedicionTrasUnPedidoEnCursoElPedidoLeidoSeFecha()
        Using b As New Base
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO IN ('P00000000000001','P00000000000002')")
            b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO, TIPO_TERCERO, FECHA_ENTREGA) VALUES ('P00000000000001', 'C1', 'CLI', GETDATE()), ('P00000000000002', 'C1', 'CLI', GETDATE())")
            Dim lista As New List(Of String)
            b.Dialogos.Acciones("FrmOpLector") = Sub(f)
                                                     Dim t = CType(Base.Ctl(f, "TId"), Control)
                                                     ' Order 2 is read first and opened for preparation.
                                                     ' EX then ends it, and order 1 is read in shipping
                                                     ' mode.
                                                     For Each codigo In {"P00000000000002", "EX", "P00000000000001"}
                                                         t.Text = codigo
                                                         GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {New KeyEventArgs(Keys.Enter)})
                                                     Next
                                                     lista.AddRange(CType(Base.Ctl(f, "LId"), ListBox).Items.Cast(Of Object).Select(Function(o) o.ToString))
                                                     Base.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            Assert.True(b.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector())
            ' This line shows that order 2 was opened before EX was read.
            Assert.Contains(lista, Function(s) s.Contains("Comenzando a preparar pedido: P00000000000002"))
            Assert.NotEqual("", b.Valor("SELECT FECHA_EXPEDICION FROM TB_PEDIDOS WHERE COD_PEDIDO='P00000000000001'"))
            ' Order 1 was stamped but never opened for preparation.
            Assert.DoesNotContain(lista, Function(s) s.Contains("Comenzando a preparar pedido: P00000000000001"))
        End Using
    End Sub

End Class
