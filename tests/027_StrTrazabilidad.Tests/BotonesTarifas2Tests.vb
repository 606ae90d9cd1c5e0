''' <summary>
''' FTarifas' Operaciones › Limpiar tabla de tarifas (Back-up),
''' clicked on the price lists screen FMain's tariffs menu opens.
''' </summary>
Public Class BotonesTarifas2Tests

    ' Lists HL1 and HL2. HL1's article HLA: a valid price (order 3) and two dropped (2020, 2021);
    ' HLB dropped in 2099 (after the working date); HL2's HLA: a valid price 7 and one dropped.
    Private Shared Function Tarifas(b As Base027) As Form
        b.Sql("DELETE FROM TB_TARIFAS WHERE Tarifa IN ('HL1','HL2')")
        b.Sql("DELETE FROM TB_TARIFA_LIN WHERE TARIFA IN ('HL1','HL2')")
        b.Sql("DELETE FROM TB_TARIFA_BAK WHERE TARIFA IN ('HL1','HL2')")
        b.Sql("INSERT INTO TB_TARIFAS (Empresa, Tarifa, Descripcion, DIVISA, CH_ACTIVA, TIPO_TARIFA) VALUES ('EMP1', 'HL1', 'Tarifa hl uno', 'EUR', 1, 'V'), ('EMP1', 'HL2', 'Tarifa hl dos', 'EUR', 1, 'V')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('HLA','HLB')")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre) VALUES ('HLA', 'Lomo hl'), ('HLB', 'Panceta hl')")
        b.Sql("INSERT INTO TB_TARIFA_LIN (Empresa, TARIFA, ARTICULO, Orden, Precio, DIVISA, FECHA_ALTA, FECHA_BAJA, PESO_MAYOR_A, UDS_MAYOR_A) VALUES " &
              "('EMP1', 'HL1', 'HLA', 1, 3, 'EUR', '2020-01-01', '2020-06-01', 0, 0), ('EMP1', 'HL1', 'HLA', 2, 4, 'EUR', '2020-06-01', '2021-01-01', 0, 0), " &
              "('EMP1', 'HL1', 'HLA', 3, 5, 'EUR', '2021-01-01', NULL, 0, 0), ('EMP1', 'HL1', 'HLB', 1, 8, 'EUR', '2020-01-01', '2099-01-01', 0, 0), " &
              "('EMP1', 'HL2', 'HLA', 1, 6, 'EUR', '2020-01-01', '2021-01-01', 0, 0), ('EMP1', 'HL2', 'HLA', 2, 7, 'EUR', '2021-01-01', NULL, 0, 0)")
        Dim m = b.Mostrar(New LorvaRa.FMain)
        Base027.Clic(Base027.Ctl(m, "PreciosYTarifasToolStripMenuItem"))
        Dim f = Base027.Abierto("FTarifas")
        Escribir(f, "TTarifa", "HL1")
        Escribir(f, "TArticulo", "HLA")
        DirectCast(Base027.Ctl(f, "TabC"), TabControl).SelectedIndex = 1
        Return f
    End Function

    Private Shared Function Lineas(b As Base027, tabla As String) As String
        Return b.Valor("SELECT GROUP_CONCAT(TARIFA || ARTICULO || Orden, ',') FROM (SELECT * FROM " & tabla & " WHERE TARIFA IN ('HL1','HL2') ORDER BY TARIFA, ARTICULO, Orden)")
    End Function

    ' Limpiar, confirmed: the dropped prices of every list go to the back-up, the valid ones and the
    ' later drop stay; the list (Normales: dropped ones too) refilled; Histórico en tabla de back-up shows HL1's HLA two.
    <Fact>
    Public Sub LimpiarTabla_PasaLasBajasAlBackUp_YElHistoricoLasMuestra()
        Using b As New Base027
            Dim f = Tarifas(b)
            Base027.Clic(Base027.Ctl(f, "RehacerListaMenuItem"))
            Dim gr = DirectCast(Base027.Ctl(f, "DataGr"), StrControles.StrGrid).StrGr
            Assert.Equal(3, gr.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            b.Dialogos.Respuesta = DialogResult.Yes
            Base027.Clic(Base027.Ctl(f, "LimpiarTablaDeTarifasMenuItem"))
            Assert.Equal("HL1HLA1,HL1HLA2,HL2HLA1", Lineas(b, "TB_TARIFA_BAK"))
            Assert.Equal("HL1HLA3,HL1HLB1,HL2HLA2", Lineas(b, "TB_TARIFA_LIN"))
            Assert.Equal(1, gr.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            ' The table name kept (TB_TARIFA_BAK), no date limit.
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, If(CerradorDialogos.Todos(w).OfType(Of Label).Any(Function(l) l.Text.Contains("Ignorar")), "", Nothing))
            Base027.Clic(Base027.Ctl(f, "HistóricoEnTablaDeBackupToolStripMenuItem"))
            Dim h = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
            Assert.Equal(2, h.StrGrid.GridV.RowCount)
            h.Close()
        End Using
    End Sub

    ' Histórico with no article given: the articles asked for ("hl"), both picked in the selection
    ' window, show HL1's four prices (HLA's three and HLB's one); no date limit.
    <Fact>
    Public Sub Historico_DosArticulosElegidos_MuestranSusPrecios()
        Using b As New Base027
            Dim f = Tarifas(b)
            Escribir(f, "TArticulo", "")
            b.Dialogos.Acciones("Form") = Sub(w) Responder(w, If(CerradorDialogos.Todos(w).OfType(Of Label).Any(Function(l) l.Text.Contains("Articulos")), "hl", ""))
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    DirectCast(Base027.Ctl(s, "Grid"), DataGridView).SelectAll()
                                                    Base027.Clic(Base027.Ctl(s, "BAceptar"))
                                                End Sub
            Base027.Clic(Base027.Ctl(f, "HistóricoToolStripMenuItem"))
            Dim h = DirectCast(Base027.Abierto("FGridLista"), DorraLor.FGridLista)
            Assert.True(h IsNot Nothing, String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal(4, h.StrGrid.GridV.RowCount)
            h.Close()
        End Using
    End Sub

    ' Without TARIFAS_EDITAR, or answered No, nothing moves.
    <Fact>
    Public Sub LimpiarTabla_SinPermisoOCancelado_NoMueveNada()
        Using b As New Base027
            Dim f = Tarifas(b)
            b.ST.DbComunes.EjecutarSql("UPDATE S_Perfiles SET Tarifas_Editar=0 WHERE Perfil='ADMIN'", False)
            Try
                b.Dialogos.Respuesta = DialogResult.Yes
                Base027.Clic(Base027.Ctl(f, "LimpiarTablaDeTarifasMenuItem"))
            Finally
                b.ST.DbComunes.EjecutarSql("UPDATE S_Perfiles SET Tarifas_Editar=1 WHERE Perfil='ADMIN'", False)
            End Try
            Assert.Equal("", Lineas(b, "TB_TARIFA_BAK"))
            b.Dialogos.Respuesta = DialogResult.No
            Base027.Clic(Base027.Ctl(f, "LimpiarTablaDeTarifasMenuItem"))
            Assert.Equal("", Lineas(b, "TB_TARIFA_BAK"))
            Assert.Equal("HL1HLA1,HL1HLA2,HL1HLA3,HL1HLB1,HL2HLA1,HL2HLA2", Lineas(b, "TB_TARIFA_LIN"))
        End Using
    End Sub

End Class
