''' <summary>
''' The purchase order's lines grid as the new order's window shows it.
''' </summary>
Public Class ArreglosTests

    ' Compras › Pedidos › Nuevo pedido (as INICIAR:PEDC:NUEVO opens it): the lines tab, shown after the grid was set up, shows no
    ' order-code column and keeps the unit column read-only.
    <Fact>
    Public Sub PedidoNuevo_LineasSinColumnaDelPedido()
        Using b As New Base027
            Dim visto As String = ""
            b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                     Dim tab = DirectCast(Base027.Ctl(e, "TabC"), TabControl)
                                                     tab.SelectedTab = DirectCast(Base027.Ctl(e, "TabLineas"), TabPage)
                                                     Base027.Pausa()
                                                     Dim g = DirectCast(Base027.Ctl(e, "StrGrLineas"), StrControles.StrGrid).StrGr
                                                     visto = g.Columns(0).Visible & "|" & g.Columns(10).ReadOnly
                                                     e.Close()
                                                 End Sub
            StrTrazabilidad.StrT.Doc.PedC.PantallaNuevo()
            Assert.Equal("False|True", visto)
        End Using
    End Sub

End Class
