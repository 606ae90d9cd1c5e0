' A master's list screen: "Gestión de cambios" and "Equivalencias" (Info menu) open their lists;
' "Ocultar" hides the screen, which the master shows again when asked for its list with the same filter.
Public Class BotonesTests

    ''' <summary>
    ''' Linear search of the bar manager's items by Name; it returns Nothing when no item matches,
    ''' and PerformClick on that result fails.
    ''' </summary>
    Private Shared Function Item(f As FMaestro, nombre As String) As DevExpress.XtraBars.BarItem
        For Each i As DevExpress.XtraBars.BarItem In f.Z_BarManager.Items
            If i.Name = nombre Then Return i
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub GestionCambiosYEquivalenciasAbrenSusListas()
        Using b As New Base
            ' Alternative codes are stored for two masters, so the 'Maestro='Clientes'' filter
            ' must leave out the Articulos row and the count at the end is 1.
            b.Sql("INSERT INTO UT_GestionCambios (Maestro, Asunto, Estado) VALUES ('Clientes', 'Cambiar el nombre', 'Pendiente')")
            b.Sql("INSERT INTO UT_CodigosAlternativos (Maestro, Tipo, CodigoOrigen, CodigoAlternativo) VALUES ('Clientes', 'EDI', 'C001', 'X-1')")
            b.Sql("INSERT INTO UT_CodigosAlternativos (Maestro, Tipo, CodigoOrigen, CodigoAlternativo) VALUES ('Articulos', 'EDI', 'A001', 'Y-1')")
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"})
            ' The list screens open as MDI children, so the parent is an MDI container and must be
            ' shown before them.
            Using padre As New Form With {.IsMdiContainer = True}
                padre.Show()
                Dim f As FMaestro = b.Clientes.WinForm_Maestro(padre, "")
                f.Show()
                f.CargarFormulario()

                Item(f, "BBI_GestionCambios").PerformClick()
                ' WinForm_Maestro is asked for the same parent and empty filter that the button
                ' uses, and the Visible and MdiParent checks show that the button has already
                ' opened this screen.
                Dim gc As FMaestro = b.Cnx.GestionCambios.WinForm_Maestro(padre, "")
                Assert.True(gc.Visible)
                Assert.Same(padre, gc.MdiParent)
                Assert.Equal("Cambiar el nombre", gc.StrGrid.DimeDT.Rows(0)("Asunto").ToString)

                Item(f, "BBI_Equivalencias").PerformClick()
                ' The filter must be exactly the one the Equivalencias button passes, or a
                ' different screen would come back.
                Dim eq As FMaestro = b.Cnx.CodigosAlternativos.WinForm_Maestro(padre, "Maestro='Clientes'")
                Assert.True(eq.Visible)
                Dim dt As DataTable = eq.StrGrid.DimeDT
                Assert.Equal(1, dt.Rows.Count)
                Assert.Equal("X-1", dt.Rows(0)("CodigoAlternativo").ToString)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OcultarEscondeLaPantallaQueElMaestroVuelveAMostrar()
        Using b As New Base
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"})
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C002", "Dos"})
            Using padre As New Form With {.IsMdiContainer = True}
                padre.Show()
                ' WinPantallaMaestro returns the screen already shown, so Visible holds without
                ' calling Show.
                Dim f As FMaestro = CType(b.Clientes.WinPantallaMaestro(padre, ""), FMaestro)
                f.CargarFormulario()
                Assert.True(f.Visible)
                Item(f, "BBI_Ocultar").PerformClick()
                Assert.False(f.Visible)
                ' Ocultar only hides the screen; if it disposed it, the master could not hand back
                ' the same instance at the next line.
                Assert.False(f.IsDisposed)
                Assert.Same(f, b.Clientes.WinPantallaMaestro(padre, ""))
                Assert.True(f.Visible)
                ' After it is shown again, the first record in the list, C001, is the one
                ' selected.
                Assert.Equal("C001", f.DimeCodigoSeleccionado())
                ' Asked with another filter, the list is a screen of its own showing what that filter keeps.
                Dim f2 As FMaestro = CType(b.Clientes.WinPantallaMaestro(padre, "Codigo='C002'"), FMaestro)
                ' A different filter gives a separate screen, whose selection is C002 because the
                ' filter keeps only that record.
                Assert.NotSame(f, f2)
                Assert.Equal("C002", f2.DimeCodigoSeleccionado())
            End Using
        End Using
    End Sub

    ' Editar with the current cell's editor open (the cell clicked a second time): the record is
    ' saved and the list shows it again.
    <Fact>
    Public Sub EditarConLaCeldaEnEdicionGrabaYRellenaLaLista()
        Using b As New Base
            b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "Uno"})
            Using padre As New Form With {.IsMdiContainer = True}
                padre.Show()
                Dim f As FMaestro = CType(b.Clientes.WinPantallaMaestro(padre, ""), FMaestro)
                f.CargarFormulario()
                ' Single fails if the grid holds no DataGridView or more than one.
                Dim celdas = f.StrGrid.Grid.Controls.OfType(Of DataGridView).Single
                celdas.CurrentCell = celdas.Rows(0).Cells(0)
                ' BeginEdit(True) opens the cell's editor with its text selected, as a second
                ' click on the cell does.
                Assert.True(celdas.BeginEdit(True))
                ' The edit screen is modal, so the WinForms timer ticks on the UI thread inside
                ' its message loop; the handler waits until the screen is visible and stops itself
                ' so that it fills the screen only once.
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim fe As FEdicion = b.Clientes.WinForm_Edicion
                                       If fe Is Nothing OrElse Not fe.Visible Then Return
                                       t.Stop()
                                       fe.DimeControl("Nombre").Text = "Uno bis"
                                       fe.StrLayout.HayCambios = True
                                       fe.StrLayout.PulsarAceptar()
                                   End Sub
                t.Start()
                ' PerformClick returns only after the modal edit screen has closed, so the
                ' assertions below see the saved record and the refilled list.
                Item(f, "TSB_Editar").PerformClick()
                Assert.Equal("Uno bis", b.Clientes.DimeNombre("C001"))
                ' The list is refilled rather than appended to, so there is still exactly one row.
                Assert.Equal(1, f.StrGrid.GridV.RowCount)
                Assert.Equal("Uno bis", f.StrGrid.GridV.GetRowCellValue(0, "Nombre"))
            End Using
        End Using
    End Sub

End Class
