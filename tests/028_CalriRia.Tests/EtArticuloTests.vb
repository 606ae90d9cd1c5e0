' Choosing the article and its breakdown of a transformation entry (FrmOpEtArticulo).
Public Class EtArticuloTests

    ' An article with two breakdowns: choosing the article asks for nothing yet, choosing a breakdown
    ' lists its cuts, and Cancel hands back no article and no breakdown.
    <Fact>
    Public Sub CancelarNoDevuelveElArticuloNiElDespieceElegidos()
        Using b As New Base
            b.Sql("DELETE FROM TB_DESPIECE_ELEM")
            b.Sql("DELETE FROM TB_DESPIECES")
            b.Sql("INSERT INTO TB_DESPIECES (Cod_Despiece, Descripcion) VALUES ('D1', 'Lomos')")
            b.Sql("INSERT INTO TB_DESPIECES (Cod_Despiece, Descripcion) VALUES ('D2', 'Piernas')")
            b.Sql("DELETE FROM TB_FAMILIAS WHERE Codigo='VAC'")
            b.Sql("INSERT INTO TB_FAMILIAS (Codigo, Nombre) VALUES ('VAC', 'Vacuno')")
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('CANAL', 'LOMO', 'PIERNA')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA) VALUES ('CANAL', 'Canal', 'VAC')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA) VALUES ('LOMO', 'Lomo', 'VAC')")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA) VALUES ('PIERNA', 'Pierna', 'VAC')")
            b.Sql("INSERT INTO TB_DESPIECE_ELEM (COD_ARTICULO, COD_ELEMENTO, COD_DESPIECE, ORDEN) VALUES ('CANAL', 'LOMO', 'D1', 1)")
            b.Sql("INSERT INTO TB_DESPIECE_ELEM (COD_ARTICULO, COD_ELEMENTO, COD_DESPIECE, ORDEN) VALUES ('CANAL', 'PIERNA', 'D2', 1)")
            Dim f = b.Mostrar(New FrmOpEtArticulo(b.Core) With {.Familia = "VAC"})
            f.LArticulo.SelectedIndex = 0
            Base.Pausa()
            Assert.Equal(2, f.LDespiece.Items.Count)
            Assert.Empty(b.Dialogos.Vistos)
            f.LDespiece.SelectedIndex = 0
            Base.Pausa()
            Assert.Equal({"LOMO-Lomo"}, f.LListaDespiece.Items.Cast(Of String).ToArray())
            Base.Clic(f.BCancelar)
            Assert.Equal({"", ""}, {f.Articulo, f.Despiece})
        End Using
    End Sub

End Class
