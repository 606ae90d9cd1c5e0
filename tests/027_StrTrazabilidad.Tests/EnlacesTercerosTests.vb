''' <summary>
''' The third parties' list items (TercerosMenusTests holds its other items): Tipos básicos,
''' Estadística, PVPs del cliente, the customer's units, the Tercero
''' actual menu's block item and Exportar a otra empresa, each clicked as a user does.
''' </summary>
Public Class EnlacesTercerosTests

    Private Shared Sub Tercero(b As Base027, cod As String, Optional columnas As String = "", Optional valores As String = "")
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='" & cod & "'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO,NOMBRE,SITUACION" & columnas & ") VALUES ('" & cod & "','Tercero " & cod & "','A'" & valores & ")")
    End Sub

    ' Varios › Tipos básicos de terceros opens the third party types' master, and Estadística
    ' the analysis of the third party in focus.
    <Fact>
    Public Sub Lista_TiposBasicosYEstadistica()
        Using b As New Base027
            Tercero(b, "T940")
            Dim f = ListaTerceros(b, "T940")
            Dim maestro As Object = Nothing
            b.Dialogos.Acciones("FMaestro") = Sub(d)
                                                  maestro = DirectCast(d, NorsaNia.FMaestro).Z_Maestro
                                                  d.Close()
                                              End Sub
            Base027.Clic(f.TiposBasicosDeTercerosMenuItem)
            Base027.Pausa()
            Assert.Same(b.ST.Core.Empresa.TiposTercero, maestro)

            Dim analizado As String = ""
            b.Dialogos.Acciones("FrmAnalisisTercero") = Sub(d)
                                                            analizado = DirectCast(Base027.Ctl(d, "TCodTercero"), Control).Text & " " & DirectCast(Base027.Ctl(d, "TNombreTercero"), Control).Text
                                                            d.Close()
                                                        End Sub
            Base027.Clic(f.TSB_Estadistica)
            Base027.Pausa()
            Assert.Equal("T940 Tercero T940", analizado)
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Exception"))
        End Using
    End Sub

    ' PVPs del cliente opens the tariffs on the customer's PVP tariff; with none it says so.
    <Fact>
    Public Sub Lista_PvpsDelClienteEnSuTarifa()
        Using b As New Base027
            Tercero(b, "T941", ",TARIFAPVP", ",'PVP41'")
            Dim f = ListaTerceros(b, "T941")
            Dim tarifa As String = ""
            b.Dialogos.Acciones("FTarifas") = Sub(d)
                                                  tarifa = DirectCast(Base027.Ctl(d, "TTarifa"), Control).Text
                                                  d.Close()
                                              End Sub
            Base027.Clic(f.TerceroActualPVPsMenuItem)
            Base027.Pausa()
            Assert.Equal("PVP41", tarifa)

            Tercero(b, "T942")
            f.TFiltro.Text = "T942"
            Base027.Llamar(f, "RellenaLV")
            Base027.Clic(f.TerceroActualPVPsMenuItem)
            Base027.Pausa()
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("El cliente T942 no tiene tarifa PVP"))
        End Using
    End Sub

    ' Uds pedido-facturación-rec. Cliente lists that customer's units only.
    <Fact>
    Public Sub Lista_UnidadesDelCliente()
        Using b As New Base027
            Tercero(b, "T943")
            b.Sql("DELETE FROM TB_UD_TERCERO WHERE COD_TERCERO IN ('T943','T944')")
            For Each v In {"'T943','A1'", "'T943','A2'", "'T944','A1'"}
                b.Sql("INSERT INTO TB_UD_TERCERO (UD_REC,COD_TERCERO,COD_CENTRO,TIPO_TERCERO,COD_ARTICULO) VALUES (2," & v.Split(","c)(0) & ",'*','*'," & v.Split(","c)(1) & ")")
            Next
            Dim f = ListaTerceros(b, "T943")
            Dim info As String = ""
            b.Dialogos.Acciones("FGrDatos") = Sub(d)
                                                  info = DirectCast(Base027.Ctl(d, "LInfo"), ToolStripItem).Text
                                                  d.Close()
                                              End Sub
            Base027.Clic(f.UdsPedidofacturaciónrecClienteToolStripMenuItem)
            Base027.Pausa()
            Assert.Equal("2 filas", info)
        End Using
    End Sub

    ' Opening Tercero actual sets its Bloquear item by the third party in focus: on a blocked one
    ' it reads Desbloquear and unblocks it (it acts by the tool bar button's caption, which only
    ' the mouse over that button set before, so the item said "Ya estaba bloqueado").
    <Fact>
    Public Sub Lista_MenuTerceroActualDesbloqueaAlBloqueado()
        Using b As New Base027
            b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO='CodigoBloqueo'")
            b.Sql("INSERT INTO TB_CONFIG (PARAMETRO,VALOR,USUARIO,PUESTO,PERFIL) VALUES ('CodigoBloqueo','1234','*','*','*')")
            b.ST.Core.IniciarParametros = True
            Tercero(b, "T945", ",FECHA_BLOQUEO,MOTIVO_BLOQUEO", ",'2026-01-10','ADMIN-Impago'")
            Dim f = ListaTerceros(b, "T945")
            f.TerceroActualToolStripMenuItem.ShowDropDown()
            Base027.Pausa(100)
            Assert.Equal("Desbloquear", f.ActualBloquearMenu.Text)
            f.TerceroActualToolStripMenuItem.HideDropDown()
            b.Dialogos.Acciones("XF_Inputbox") = Sub(d)
                                                     DirectCast(Base027.Ctl(d, "TRespuesta"), Control).Text = "1234"
                                                     Base027.Clic(Base027.Ctl(d, "BAceptar"))
                                                 End Sub
            Base027.Clic(f.ActualBloquearMenu)
            Base027.Pausa()
            Assert.Equal("", b.Valor("SELECT FECHA_BLOQUEO FROM TB_TERCEROS WHERE COD_TERCERO='T945'"))
        End Using
    End Sub

    ' Exportar a otra empresa: the selected third party and its centre are copied to the company
    ' chosen (Empresa2, made from the shipped scripts).
    <Fact>
    Public Sub Lista_ExportarAOtraEmpresa_CopiaElTerceroYSusCentros()
        Using b As New Base027
            b.Empresa2()
            Tercero(b, "T945")
            b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='T945'")
            b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO,COD_TIPO,COD_CENTRO,NOMBRE) VALUES ('T945','CLI','1','Centro T945')")
            Dim f = ListaTerceros(b, "T945")
            f.GridView2.SelectRow(0)
            b.Dialogos.Acciones("FEmpresaSeleccionar") = Sub(d)
                                                             CerradorDialogos.Todos(d).OfType(Of ListView).First.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "EMP2").Selected = True
                                                             Base027.Clic(d.AcceptButton)
                                                         End Sub
            Base027.Clic(f.ExportarAOtraEmpresaMenuItem)
            Base027.Pausa()
            Dim destino As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            Assert.Equal("Tercero T945", SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT NOMBRE FROM TB_TERCEROS WHERE COD_TERCERO='T945'")))
            Assert.Equal("Centro T945", SL.__DB.__A_Texto(destino.DimeValorCampo("SELECT NOMBRE FROM TB_CENTROS WHERE COD_TERCERO='T945'")))
            destino.Conexion.Close()
            b.Empresa2(False)
            Application.OpenForms.OfType(Of SW.FListaMensajes).ToList.ForEach(Sub(w) w.Close())
        End Using
    End Sub

    ' Exportar a otra empresa to a company whose database has no third parties' table: the log tells
    ' the third party failed, not that it went well.
    <Fact>
    Public Sub Lista_ExportarAOtraEmpresa_SinTablaDeTercerosDiceElFallo()
        Using b As New Base027
            b.Empresa2()
            Dim destino As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Empresa2", "Empresa2")
            destino.EjecutarSql("DROP TABLE TB_TERCEROS", False)
            destino.Conexion.Close()
            Tercero(b, "T946")
            Dim f = ListaTerceros(b, "T946")
            f.GridView2.SelectRow(0)
            b.Dialogos.Acciones("FEmpresaSeleccionar") = Sub(d)
                                                             CerradorDialogos.Todos(d).OfType(Of ListView).First.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "EMP2").Selected = True
                                                             Base027.Clic(d.AcceptButton)
                                                         End Sub
            ' The error shows its window, as in the program.
            SW.Util.lanzarExcepcion = False
            Try
                Base027.Clic(f.ExportarAOtraEmpresaMenuItem)
                Base027.Pausa()
            Finally
                SW.Util.lanzarExcepcion = True
            End Try
            Dim texto = Application.OpenForms.OfType(Of SW.FListaMensajes).Last.TextoLineas
            b.Empresa2(False)
            Application.OpenForms.OfType(Of SW.FListaMensajes).ToList.ForEach(Sub(w) w.Close())
            Assert.Contains("FALLO T946", texto)
            Assert.DoesNotContain("Ok: T946", texto)
        End Using
    End Sub

End Class
