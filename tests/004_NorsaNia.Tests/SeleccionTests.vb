' Choosing records of the master from other screens: combos, the touch selector, the search,
' and the rules around deleting.
Public Class SeleccionTests

    ''' <summary>
    ''' Seeds three clients and voids C003, so the screens see two active records and one voided
    ''' one; the searches that include voided records pick C003 up, and the deletion test uses it as
    ''' its voided case.
    ''' </summary>
    Private Shared Sub Clientes(b As Base)
        b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C001", "Ferretería"})
        b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C002", "Panadería"})
        b.Clientes.Nuevo({"Codigo", "Nombre"}, {"C003", "Pescadería"})
        b.Clientes.Anular("C003")
    End Sub

    <Fact>
    Public Sub ElegirUnClienteEnUnComboEnElSelectorTactilOBuscandolo()
        Using b As New Base
            Clientes(b)
            Dim m = b.Clientes
            Using f As New Form, cb As New ComboBox
                f.Controls.Add(cb)
                f.Show()
                Assert.True(m.WinRellenaCombo(cb, True))
                ' The blank line and the two records not voided, by name.
                Assert.Equal(3, cb.Items.Count)
                ' Index 2 is C002 because the blank entry takes index 0 and C001 index 1; the
                ' blank entry yields an empty code rather than an error.
                cb.SelectedIndex = 2
                Assert.Equal("C002", m.WinCodigoSeleccionado(cb, False))
                cb.SelectedIndex = 0
                Assert.Equal("", m.WinCodigoSeleccionado(cb, False))
            End Using
            ' The touch selector: the button of the record is pressed.
            Dim t As New Timer With {.Interval = 100}
            ' The selector call returns the chosen code, so the press has to come from a timer
            ' that fires while its window is open. Every 100 ms it looks through each open form's
            ' first control for a button whose text starts with C002, and stops itself before
            ' clicking so it fires only once.
            AddHandler t.Tick, Sub()
                                   For Each frm As Form In Application.OpenForms
                                       For Each bt In frm.Controls(0).Controls.OfType(Of Button)()
                                           If bt.Text.StartsWith("C002") Then t.Stop() : bt.PerformClick() : Return
                                       Next
                                   Next
                               End Sub
            t.Start()
            Dim nombre As String = ""
            Dim casilla As New TextBox
            Assert.Equal("C002", m.WinPantallaSeleccionarTactil(casilla, "", nombre))
            Assert.Equal("Panadería", nombre)
            Assert.Equal("C002", casilla.Text)
            ' Lower-case "pan" in Panadería still matches the upper-case "PAN", and the last
            ' argument names the columns of the returned view.
            Dim dv = m.Buscar("PAN", "", 0, False, "{Codigos} Codigo,{Nombre} Nombre")
            Assert.Equal("C002", dv(0)("Codigo"))
            ' "ería" is in all three names: two results without voided records, three with the
            ' fourth argument True, and one when the third argument is 1.
            Assert.Equal(2, m.Buscar("ería", "").Count)
            Assert.Equal(3, m.Buscar("ería", "", 0, True).Count)
            Assert.Equal(1, m.Buscar("ería", "", 1, True).Count)
        End Using
    End Sub

    <Fact>
    Public Sub BorrarSePuedeImpedirYAnuladosYFestivos()
        Using b As New Base
            Clientes(b)
            Dim m = b.Clientes
            Dim impedir As Boolean = True
            ' The handler copies the local flag into cancelar, so the first Borrar is cancelled
            ' and C001 stays; once the flag is False the same call deletes it.
            AddHandler m.BorrarAntes, Sub(condicion As String, ByRef cancelar As Boolean) cancelar = impedir
            Assert.False(m.Borrar("C001"))
            Assert.True(m.Existe("C001", False))
            impedir = False
            Assert.True(m.Borrar("C001"))
            Assert.True(m.EstaAnulado("C003"))
            Assert.False(m.EstaAnulado("C002"))
            Dim cal = b.Cnx.Fechas
            ' A holiday for the NORTE delegation counts when asked with "*" at any hour of that
            ' day, and with NORTE, but not with SUR or on the next day.
            cal.Nuevo({"Fecha", "Nombre", "Festivo", "Delegacion"}, {New Date(2026, 12, 8), "Fiesta local", True, "NORTE"})
            Assert.True(cal.Festivos.EsFestivo(New Date(2026, 12, 8, 10, 0, 0), "*"))
            Assert.True(cal.Festivos.EsFestivo(New Date(2026, 12, 8), "NORTE"))
            Assert.False(cal.Festivos.EsFestivo(New Date(2026, 12, 8), "SUR"))
            Assert.False(cal.Festivos.EsFestivo(New Date(2026, 12, 9), "*"))
        End Using
    End Sub

End Class
