' The audit log of the system database (the connection's log table): the SQL window's runs, listed
' by its Log button newest first, with the user signed in.
Public Class LogTests

    <Fact>
    Public Sub ElLogListaLaConsultaDeLaVentanaSqlConElUsuario()
        Using b As New Base
            Dim vista As String = Nothing
            b.Dialogos.Acciones("XF_SqlQuery") = Sub(f)
                                                     CType(Base.Ctl(f, "TSql"), Control).Text = "SELECT COD_ARTICULO FROM ARTICULOS"
                                                     ' Mostrar: the list it shows is closed.
                                                     Base.Llamar(f, "BMostrar_Click", Nothing, EventArgs.Empty)
                                                     b.Dialogos.Acciones("FLog") = Sub(l)
                                                                                       Dim r = CType(l, DorraLor.FGridLista).StrGrid.GridV.GetDataRow(0)
                                                                                       vista = r("ELEMENTO").ToString & "|" & r("ACCION").ToString & "|" & r("USUARIO").ToString
                                                                                       l.Close()
                                                                                   End Sub
                                                     Base.Llamar(f, "BBI_Log_ItemClick", Nothing, Nothing)
                                                     f.Close()
                                                 End Sub
            Assert.True(DorraLor.__UtilidadesDB.__WPantalla_EjecutarSql(b.Core.dbE, b.Core.Conexion.Log, Nothing))
            Assert.Equal("SQL|MostrarGrid|ADMIN", vista)
        End Using
    End Sub

End Class
