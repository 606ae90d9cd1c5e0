' Tests for the ZalsaNia item on FMain's menu, each driven by a scripted answer to the prompt that
' item shows. The first test saves a dashboard definition to a temporary file, registers it with a
' customer row, opens the list, then the dashboard, and looks for that row in its grid. The second
' test checks that answer 2 opens the master inside FMain without adding to FMain's menu, and that
' answer 3 cancels. Responder must register its answer before each click on the menu item.
Imports System.IO

''' <summary>
''' Dashboards (016 ZalsaNia) from FMain's menu Administrador › Utilidades del administrador ›
''' "ZalsaNia - Definición de tableros de control", through 028's Core.Utilidades.Dashboards, with
''' their data read from the company database EMP1.
''' </summary>
Public Class DashboardTests

    ' The menu's question answered as the user types it.
    Private Shared Sub Responder(b As Base027, opcion As String)
        ' Keyed "Form", so it applies to the plain prompt form. It types the option into the
        ' prompt's first text box and accepts the prompt.
        b.Dialogos.Acciones("Form") = Sub(f)
                                          f.Controls.OfType(Of TextBox).First.Text = opcion
                                          f.DialogResult = DialogResult.OK
                                      End Sub
    End Sub

    <Fact>
    Public Sub OpcionUno_AbreLaListaYElTableroMuestraLasFilasDeSuOrigen()
        Using b As New Base027
            Dim ruta = Path.Combine(Path.GetTempPath, "dashboard-terceros.xml")
            Call <Dashboard>
                     <DataSources>
                         <SqlDataSource ComponentName="ds">
                             <Connection ConnectionString="server=(local);database=Empresa1"/>
                             <Query Name="Terceros"><Sql>SELECT COD_TERCERO, NOMBRE FROM TB_TERCEROS ORDER BY COD_TERCERO</Sql></Query>
                         </SqlDataSource>
                     </DataSources>
                     <Items><Grid ComponentName="g1" Name="Terceros" DataSource="ds" DataMember="Terceros"/></Items>
                 </Dashboard>.Save(ruta)
            b.ST.Core.dbE.NuevoRegistro("TB_TERCEROS", {"COD_TERCERO", "NOMBRE"}, {"T-DASH", "Carnicas Martin"})
            b.ST.Core.dbE.NuevoRegistro(ZalsaNia.__Dashboard.Tabla, {"Codigo", "Nombre", "Ruta", "MsRefrescar"}, {"TERCEROS", "Terceros", ruta, 0})
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Responder(b, "1")
            Base027.Clic(f.ZalsaNiaMenuItem)
            ' Gives the menu action time to open its forms before they are looked up.
            Base027.Pausa(600)
            Dim lista = Application.OpenForms.OfType(Of ZalsaNia.FMain).Single
            Dim vista = CType(CType(Base027.Ctl(lista, "GDashboards"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            Assert.Equal("TERCEROS", CStr(vista.GetFocusedDataRow()("Codigo")))
            Base027.Clic(Base027.Ctl(lista, "BAbrir"))
            Dim d = Application.OpenForms.OfType(Of ZalsaNia.XF_Dashboard).Single
            Base027.Clic(Base027.Ctl(d, "BCargarDashboard"))
            ' Single requires exactly one DataGridView among the dashboard form's controls once it
            ' has loaded.
            Dim filas = CerradorDialogos.Todos(d).OfType(Of DataGridView).Single.Rows.Cast(Of DataGridViewRow)
            Assert.Contains(filas, Function(r) CStr(r.Cells("COD_TERCERO").Value) = "T-DASH" AndAlso CStr(r.Cells("NOMBRE").Value) = "Carnicas Martin")
            d.Close() : lista.Close()
            ' Removes the customer and dashboard rows this test inserted.
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO = 'T-DASH'")
            b.Sql("DELETE FROM ZD_Dashboards WHERE Codigo = 'TERCEROS'")
        End Using
    End Sub

    <Fact>
    Public Sub OpcionDos_AbreElMaestroDentroDeFMain_YOtraRespuestaCancela()
        Using b As New Base027
            Dim f = b.Mostrar(New LorvaRa.FMain)
            Dim menus = f.MenuStrip1.Items.Count
            Responder(b, "2")
            Base027.Clic(f.ZalsaNiaMenuItem)
            Base027.Pausa(600)
            Dim m = f.MdiChildren.OfType(Of NorsaNia.FMaestro).Single
            ' The master's bars stay its own: they are not merged into FMain's menu (Mono's merge of
            ' a bar's text box or separator threw InvalidCastException and ended the program).
            Assert.Equal(menus, f.MenuStrip1.Items.Count)
            Assert.DoesNotContain(b.Dialogos.Vistos, Function(v) v.Contains("Exception"))
            m.Close()
            ' An answer outside the offered options is expected to end in a "Cancelado" message.
            Responder(b, "3")
            Base027.Clic(f.ZalsaNiaMenuItem)
            Base027.Pausa(600)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Cancelado"))
        End Using
    End Sub

End Class
