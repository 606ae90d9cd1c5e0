''' <summary>
''' The operations hub's options: the cutting tab takes the name typed in its option box, through the
''' handler the form joins to that box.
''' </summary>
Public Class OperacionesTests

    <Fact>
    Public Sub NombreDeDespiece_TitulaSuPestana()
        Using f As New StrTrazabilidad.FrmOperaciones(Nothing)
            f.TDesNombre.EditValue = "Deshuese"
            Assert.Equal("Deshuese", f.XtraTabPageDespiece.Text)
            ' An empty name keeps the last title.
            f.TDesNombre.EditValue = ""
            Assert.Equal("Deshuese", f.XtraTabPageDespiece.Text)
        End Using
    End Sub

End Class
