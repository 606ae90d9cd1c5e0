' Choosing the box type of a weighing among the article's types (FrmSeleccionarCaja), by the keys F2 to F5.
Public Class SeleccionarCajaTests

    ' Two box types, a button with the focus: F4 (a third slot, left empty) does nothing, and F3 picks
    ' the second type.
    <Fact>
    Public Sub LasTeclasEligenLaCajaYUnHuecoVacioNoCierra()
        Using b As New Base
            b.Sql("DELETE FROM TB_TIPOS_CAJA")
            b.Sql("INSERT INTO TB_TIPOS_CAJA (Codigo, Nombre, TARA, Orden) VALUES ('C1', 'Caja chica', 0.5, 1)")
            b.Sql("INSERT INTO TB_TIPOS_CAJA (Codigo, Nombre, TARA, Orden) VALUES ('C2', 'Caja grande', 1, 2)")
            Dim f = b.Mostrar(New FrmSeleccionarCaja(b.Core, "C1;C2"))
            Dim boton = CType(Base.Ctl(f, "BCaja1"), Control)
            boton.Focus()
            Pulsar(boton, Keys.F4)
            Assert.Equal(DialogResult.None, f.DialogResult)
            Pulsar(boton, Keys.F3)
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal("C2", f.Z_DR("Codigo").ToString)
        End Using
    End Sub

    ' A key pressed on a control, as the keyboard sends it.
    Private Shared Sub Pulsar(c As Control, tecla As Keys)
        Dim m = Message.Create(c.Handle, &H100, New IntPtr(tecla), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {m})
        Base.Pausa(50)
    End Sub

End Class
