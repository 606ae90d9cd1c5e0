''' <summary>
''' The handlers of the third parties' list (its flyout, VENTAS label, block button and accounts item),
''' the third party card's a3ERP effects, the article card's KJ stock and Mecalux date, and the
''' operations hub's classifier button, each clicked as a user does.
''' </summary>
Public Class TercerosMenusTests

    Private Shared Sub Evento(c As Object, metodo As String, e As EventArgs)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {e})
        Base027.Pausa(50)
    End Sub

    ' The flyout's name opens the card of the third party in focus, its credit the credit rows,
    ' VENTAS drops the sales menu, and Varios › Información cuentas contables shows the accounts
    ' of its customer type.
    <Fact>
    Public Sub Lista_FlyoutVentasYCuentas()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C93'")
            b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO,DS_TIPO,Tipo,CUENTA_CLIENTE,CUENTA_VENTAS) VALUES ('C93','Clientes','C','430001','700001')")
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T930'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION,COD_TIPO_DEFECTO) VALUES ('T930','Carnes Sur','A','C93')")
            Dim f = ListaTerceros(b, "T930")
            Base027.Clic(f.TSL_Ventas)
            Assert.True(f.VentasMenuItem.DropDown.Visible)
            f.VentasMenuItem.DropDown.Close()

            Dim abierto As String = ""
            b.Dialogos.Acciones("FTercero") = Sub(d)
                                                  abierto = DirectCast(Base027.Ctl(d, "LCodTercero"), Control).Text
                                                  Base027.Clic(Base027.Ctl(d, "BCancelar"))
                                              End Sub
            Base027.Clic(f.Fly_LNombreTercero)
            Assert.Equal("T930", abierto)
            Base027.Clic(f.Fly_VLCredito)
            Base027.Clic(f.InformaciónCuentasContablesToolStripMenuItem)
            Base027.Pausa()
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.StartsWith("CREDITO Y CAUCIÓN"))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Tipo cliente C93: cliente 430001, ventas 700001"))
        End Using
    End Sub

    ' Bloquear (with the administrator code) stores the date of the block, and the button then
    ' reads Desbloquear when the mouse comes over it with that third party in focus.
    <Fact>
    Public Sub Bloquear_ElBotonSigueAlTercero()
        Using b As New Base027
            b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO='CodigoBloqueo'")
            b.Sql("INSERT INTO TB_CONFIG (PARAMETRO,VALOR,USUARIO,PUESTO,PERFIL) VALUES ('CodigoBloqueo','1234','*','*','*')")
            b.ST.Core.IniciarParametros = True
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T931'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('T931','Impagos SL','A')")
            Dim f = ListaTerceros(b, "T931")
            Evento(f.TSBBloquear, "OnMouseEnter", EventArgs.Empty)
            Assert.Equal("Bloquear", f.TSBBloquear.Text)
            b.Dialogos.Acciones("XF_Inputbox") = Sub(d)
                                                     DirectCast(Base027.Ctl(d, "TRespuesta"), Control).Text = "1234"
                                                     Base027.Clic(Base027.Ctl(d, "BAceptar"))
                                                 End Sub
            Base027.Clic(f.TSBBloquear)
            Assert.True(IsDate(b.Valor("SELECT FECHA_BLOQUEO FROM TB_TERCEROS WHERE COD_TERCERO='T931'")))
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("T931 bloqueado"))
            Evento(f.TSBBloquear, "OnMouseEnter", EventArgs.Empty)
            Assert.Equal("Desbloquear", f.TSBBloquear.Text)
        End Using
    End Sub

    ' The card's "..." of the a3ERP effects show the effects of that third party only.
    <Fact>
    Public Sub Ficha_EfectosDeA3DelTercero()
        Using b As New Base027
            Dim a3 = Respuestas.A3(b)
            ' Two effects of T930 (one to be received) and one of another third party.
            For Each c In {"1,'T930','T'", "2,'T930','F'", "3,'T999','T'"}
                a3.EjecutarSql("INSERT INTO CARTERA (IDCARTERA,PROCEDE,PROCEDEID,COBPAG,CODTERCERO,RECIBIR,IMPORTE) VALUES (" & c.Split(","c)(0) & ",'EF',0,'C'," & c.Substring(2) & ",50)", False)
            Next
            a3.Conexion.Close()
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='T930'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION) VALUES ('T930','Carnes Sur','A')")
            Dim filas As New List(Of Integer)
            For Each boton In {"BNexusEnCartera", "BNexusPteRecibir"}
                b.Dialogos.Acciones("FTercero") = Sub(d)
                                                      b.Dialogos.Acciones("FormStrCartera") = Sub(c)
                                                                                                  filas.Add(DirectCast(Base027.Ctl(c, "Gr"), DataGridView).Rows.Count)
                                                                                                  c.Close()
                                                                                              End Sub
                                                      Base027.Clic(Base027.Ctl(d, boton))
                                                      Base027.Clic(Base027.Ctl(d, "BCancelar"))
                                                  End Sub
                StrTrazabilidad.StrT.Datos.Terceros.PantallaEditar("T930")
            Next
            Assert.Equal({2, 1}, filas)
        End Using
    End Sub

    ' The article card: a double click on the Mecalux caption unlocks its date, and Stock almacén
    ' KJ opens the KJ stock list (its destinations combo filled without error).
    <Fact>
    Public Sub Articulo_FechaMecaluxYStockKJ()
        Using b As New Base027
            Dim f = b.Mostrar(New StrTrazabilidad.FArticulosLista)
            Dim desbloqueada As Boolean, kj As Boolean
            b.Dialogos.Acciones("FArticulosEditar") = Sub(d)
                                                          Dim e = DirectCast(d, StrTrazabilidad.FArticulosEditar)
                                                          Assert.False(e.TFechaMecalux.Enabled)
                                                          Evento(e.LFechaMecalux, "OnDoubleClick", EventArgs.Empty)
                                                          desbloqueada = e.TFechaMecalux.Enabled
                                                          b.Dialogos.Acciones("FKJ") = Sub(k)
                                                                                           kj = True
                                                                                           k.Close()
                                                                                       End Sub
                                                          Base027.Clic(e.BKJStock)
                                                          Base027.Clic(e.BCancelar)
                                                      End Sub
            Base027.Clic(f.BArticulosNuevo)
            Assert.True(desbloqueada)
            Assert.True(kj)
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Properties"))
        End Using
    End Sub

    ' Clasificador - Asignar destino: with no classifier PLC it says so; with one
    ' (IpModbusClasificador, the ModbusPlc stand-in) it shows its lanes.
    <Fact>
    Public Sub Operaciones_ClasificadorAsignarDestino()
        Using b As New Base027
            b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO='IpModbusClasificador'")
            b.ST.Core.IniciarParametros = True
            Using f As New StrTrazabilidad.FrmOperaciones(Nothing)
                Base027.Clic(f.BDesClasificador)
                Base027.Pausa()
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("No hay clasificador definido"))
                Dim plc = Base027.StandIn("ModbusPlc", "502")
                Try
                    b.Sql("INSERT INTO TB_CONFIG (PARAMETRO,VALOR,USUARIO,PUESTO,PERFIL) VALUES ('IpModbusClasificador','127.0.0.1','*','*','*')")
                    b.ST.Core.IniciarParametros = True
                    Dim vias As Boolean
                    b.Dialogos.Acciones("FVias") = Sub(v)
                                                       vias = True
                                                       v.Close()
                                                   End Sub
                    Base027.Clic(f.BDesClasificador)
                    Assert.True(vias)
                Finally
                    Base027.Parar(plc)
                    b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO='IpModbusClasificador'")
                End Try
            End Using
        End Using
    End Sub

End Class
