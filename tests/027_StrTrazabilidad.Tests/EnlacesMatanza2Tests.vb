' Cattle forms: the animal's article and country of birth on its card (FMatVPartidaLinea),
' the lots list's preview and chosen listing (FMatVPartidas), opened as the lot screens open them.
Public Class EnlacesMatanza2Tests

    ' A pending lot of farmer G36 with one animal born in the given country.
    Private Shared Function Partida(b As Base027, paisOri As String) As String
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G36'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G36', 'Ganadero 36')")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', 'G36', 'P')")
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G36'")
        b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, Sexo, PaisOri) VALUES (" & id & ", 1, 'ES360000001', 'M', '" & paisOri & "')")
        Return id
    End Function

    Private Shared Function Elementos(co As ComboBox) As String
        Return String.Join(",", co.Items.Cast(Of Object).Select(Function(i) i.ToString).Where(Function(s) s.StartsWith("9")))
    End Function

    ' The age classes offered follow the country of birth (the line's, then the one typed); leaving
    ' the box names the country; "..." chooses the article and names it, typing another code clears
    ' the stale name; the reading box saves the line on the second reading of a code.
    <Fact>
    Public Sub LineaDePartida_ClasesDeEdadDelPais_NombreDelPais_YArticulo()
        Using b As New Base027
            Dim id = Partida(b, "FR")
            b.Sql("DELETE FROM MV_ClasifEdad WHERE Tipo='VACUNO' AND Linea IN (91, 92, 93)")
            b.Sql("INSERT INTO MV_ClasifEdad (Tipo, Linea, Codigo, Nombre) VALUES ('VACUNO', 91, 'J', 'Joven')")
            b.Sql("INSERT INTO MV_ClasifEdad (Tipo, Linea, Codigo, Nombre, Pais) VALUES ('VACUNO', 92, 'F', 'Francia', 'FR')")
            b.Sql("INSERT INTO MV_ClasifEdad (Tipo, Linea, Codigo, Nombre, Pais) VALUES ('VACUNO', 93, 'E', 'España', 'ES')")
            Dim sistema As SL.__DB = b.ST.Core.Conexion.Db(NorsaNia.__Conexion.BasesDeDatos.Config)
            sistema.EjecutarSql("DELETE FROM L_Paises WHERE Pais='Z6'", False)
            sistema.EjecutarSql("INSERT INTO L_Paises (Pais, Nombre) VALUES ('Z6', 'Pais 36')", False)
            b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='AV36'")
            b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('AV36', 'Vaca 36', 0)")
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "AV36"
                                                    Base027.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidaLinea") =
                Sub(l)
                    Dim co = DirectCast(Base027.Ctl(l, "CoClasifEdad"), ComboBox)
                    Dim pais = DirectCast(Base027.Ctl(l, "TPaisOri"), TextBox)
                    vistos.Add(Elementos(co))
                    pais.Text = "ES"
                    vistos.Add(Elementos(co))
                    pais.Text = "Z6"
                    Salir(pais)
                    vistos.Add(DirectCast(Base027.Ctl(l, "LPaisOri"), Label).Text)
                    Base027.Clic(Base027.Ctl(l, "BCodArticulo"))
                    Dim art = DirectCast(Base027.Ctl(l, "TCodArticulo"), TextBox)
                    vistos.Add(art.Text & "|" & DirectCast(Base027.Ctl(l, "LArticulo"), Label).Text)
                    art.Text = "AV3"
                    vistos.Add(DirectCast(Base027.Ctl(l, "LArticulo"), Label).Text)
                    ' A code read once is kept; the same code read again saves the line (as F3).
                    Dim lectura = DirectCast(Base027.Ctl(l, "TCodigo"), TextBox)
                    For Each codigo In {"L1", "L2", "L2"}
                        lectura.Text = codigo
                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(lectura, {New KeyEventArgs(Keys.Enter)})
                        vistos.Add(b.Valor("SELECT PaisOri || '|' || COALESCE(CodArticulo, '') FROM MV_PartidasLin WHERE Id=" & id))
                    Next
                    l.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarLinea(CInt(id), 1)
            Assert.Equal({"91-J,92-F", "91-J,93-E", "Pais 36", "AV36|Vaca 36", "", "FR|", "FR|", "Z6|AV3"}, vistos.ToArray)
        End Using
    End Sub

    ' Lots list: a saved listing of type MatV chosen in CoLista lists the lots in the filter through
    ' its own SQL (and the blank choice the lots again); Vista previa shows the lot in focus in the
    ' lot's report format (MV_Partida_FmtImpr): the pages' window, or the printer's preview when one is set up.
    <Fact>
    Public Sub Partidas_ListadoElegido_YVistaPreviaDeLaActual()
        Using b As New Base027
            Dim id = Partida(b, "ES")
            b.Sql("UPDATE MV_Partidas SET Guia='GUIA-36' WHERE Id=" & id)
            b.Sql("DELETE FROM D_Listados WHERE Codigo='MV36'")
            b.Sql("INSERT INTO D_Listados (Codigo, Nombre, Tipo, Orden, ISql) VALUES ('MV36', 'Guias', 'MatV', 1, 'SELECT C.Id, C.Guia AS GuiaLote FROM {C} C{WFiltro} ORDER BY C.Id')")
            Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
            For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
                b.Sql("DELETE FROM " & t & " WHERE INFORME='MVP36'")
            Next
            b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('MVP36', 'Partida', 'Matanza', 1, 0, 0, 1, 1, 'DX')")
            b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('MVP36', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'C.ID,C.GUIA', 'MV_Partidas C', 'C.ID', 1)")
            b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('MVP36', 1, 1, 1, 'C', 'GUIA', 1, 0, 0, 0)")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='MV_Partida_FmtImpr'")
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('MV_Partida_FmtImpr', 'MVP36', '*', '*', '*')")
            b.ST.Core.IniciarParametros = True
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FMatVPartidas") =
                Sub(lista)
                    Dim v = DirectCast(DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                    DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = "G36"
                    Dim co = DirectCast(Base027.Ctl(lista, "CoLista"), ComboBox)
                    co.SelectedIndex = co.Items.IndexOf("MV36: Guias")
                    vistos.Add(v.RowCount & "|" & v.GetRowCellValue(0, "GuiaLote").ToString)
                    co.SelectedIndex = 0
                    vistos.Add(v.RowCount & "|" & v.GetRowCellValue(0, "Animales").ToString)
                    v.FocusedRowHandle = 0
                    Dim antes = b.Dialogos.Vistos.Count
                    Base027.Clic(Base027.Ctl(lista, "TSB_VistaPrevia"))
                    Base027.Pausa(500)
                    vistos.AddRange(b.Dialogos.Vistos.Skip(antes))
                    lista.Close()
                End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.True(vistos.Count = 3 AndAlso vistos(0) = "1|GUIA-36" AndAlso vistos(1) = "1|1" AndAlso (vistos(2).Contains("previa") OrElse vistos(2).Contains("Page 1")), String.Join(" / ", vistos))
        End Using
    End Sub

End Class
