Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' Area J (cattle slaughter): a lot starts its slaughter from the lots list, one carcass is
' classified and weighed on workstation 001's TCP scale and shows in the romaneo.
Public Class VacunoTests

    ' The lots list filtered on one farmer, all its lots chosen, Selección > Comenzar matanza.
    Private Shared Sub ComenzarMatanza(lista As Form, tercero As String)
        DirectCast(Base027.Ctl(lista, "TTercero"), TextBox).Text = tercero
        Base027.Clic(Base027.Ctl(lista, "TSB_RehacerLista"))
        DirectCast(DirectCast(Base027.Ctl(lista, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView).SelectAll()
        Base027.Clic(Base027.Ctl(lista, "SeleccionComenzarMatanzaMenuItem"))
    End Sub

    <Fact>
    Public Sub PartidaDeVacuno_SeSacrificaClasificaYPesaEnLaBascula_YSaleEnElRomaneo()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 312.5")
            Try
                b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='GAN'")
                b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('GAN', 'Ganaderos', 'P')")
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G33'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G33', 'Ganadero 33')")
                b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='MP'")
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('MP', 'EMP1', '01', '" & Today.Year & "', 'MV', 0)")
                Dim n As Integer = 0
                b.Dialogos.Acciones("FMatVPartidas") =
                    Sub(lista)
                        b.Dialogos.Acciones("FMatVPartida") =
                            Sub(p)
                                DirectCast(Base027.Ctl(p, "TTercero"), TextBox).Text = "G33"
                                DirectCast(Base027.Ctl(p, "LTipoTercero"), Label).Text = "GAN"
                                DirectCast(Base027.Ctl(p, "TGuia"), TextBox).Text = "GUIA-33"
                                Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                                Dim linea As Action(Of Form) = Nothing
                                linea = Sub(l)
                                        ' Each window's answer is used once: the next line's is set again.
                                        b.Dialogos.Acciones("FMatVPartidaLinea") = linea
                                        n += 1
                                        DirectCast(Base027.Ctl(l, "TCrotal"), TextBox).Text = "ES33000000" & n
                                        DirectCast(Base027.Ctl(l, "TSexo"), TextBox).Text = "M"
                                        Base027.Clic(Base027.Ctl(l, "TSB_Grabar"))
                                    End Sub
                                b.Dialogos.Acciones("FMatVPartidaLinea") = linea
                                Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                                Base027.Clic(Base027.Ctl(p, "TSB_Nuevo"))
                                Base027.Clic(Base027.Ctl(p, "TSB_Cancelar"))
                            End Sub
                        Base027.Clic(Base027.Ctl(lista, "TSB_Nuevo"))
                        ComenzarMatanza(lista, "G33")
                        lista.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
                Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G33'")
                Assert.Equal("E", b.Valor("SELECT Estado FROM MV_Partidas WHERE Id=" & id))
                Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM MV_PartidasLin WHERE FechaMatanza IS NOT NULL AND OrdenMatanza IS NOT NULL AND Id=" & id))

                ' INICIAR:MATANZA:VACUNO:CLASIFICACION: the first carcass, weighed (click on the
                ' weight reads the scale), graded and saved; the next one comes up.
                Dim cargado = "", siguiente = ""
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        cargado = DirectCast(Base027.Ctl(f, "LCrotal"), Label).Text
                        Base027.Clic(Base027.Ctl(f, "LBruto"))
                        DirectCast(Base027.Ctl(f, "TClasificacion"), TextBox).Text = "R3"
                        Base027.Clic(Base027.Ctl(f, "BGrabar"))
                        siguiente = DirectCast(Base027.Ctl(f, "LCrotal"), Label).Text
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                                Assert.Equal({"ES330000001", "ES330000002"}, {cargado, siguiente})
                Assert.Equal("R3|312.5", b.Valor("SELECT Clasificacion || '|' || PesoBruto FROM MV_PartidasLin WHERE FechaClasificacion IS NOT NULL AND Id=" & id))

                ' The romaneo of the lot lists both animals, the graded one with its weight.
                Dim filas As New List(Of String)
                b.Dialogos.Acciones("FMatVRomaneo") =
                    Sub(r)
                        Dim v = DirectCast(DirectCast(Base027.Ctl(r, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                        For i = 0 To v.RowCount - 1
                            filas.Add(v.GetRowCellValue(i, "Crotal").ToString & "|" & v.GetRowCellValue(i, "Clasificacion").ToString & "|" & v.GetRowCellValue(i, "PesoBruto").ToString)
                        Next
                        r.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.PantallaRomaneos(Nothing, CInt(id))
                Assert.Equal(2, filas.Count)
                Assert.Contains(filas, Function(f) f.StartsWith("ES330000001|R3|312.5"))
            Finally
                Base027.Parar(bascula)
            End Try
        End Using
    End Sub

    ' A lot already in slaughter is refused and its animals keep no order.
    <Fact>
    Public Sub ComenzarMatanza_DeUnaPartidaQueNoEstaPendiente_SeRechaza()
        Using b As New Base027
            b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G34'")
            b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G34', 'Ganadero 34')")
            b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & Today.ToString("yyyy-MM-dd") & "', 'G34', 'D')")
            Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G34'")
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal) VALUES (" & id & ", 1, 'ES340000001')")
            b.Dialogos.Acciones("FMatVPartidas") = Sub(lista)
                                                       ComenzarMatanza(lista, "G34")
                                                       lista.Close()
                                                   End Sub
            StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaLista(Nothing)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("no está PENDIENTE"))
            Assert.Equal("D", b.Valor("SELECT Estado FROM MV_Partidas WHERE Id=" & id))
            Assert.Equal("", b.Valor("SELECT COALESCE(OrdenMatanza, '') FROM MV_PartidasLin WHERE Id=" & id))
        End Using
    End Sub

    ' With the Matanza_Vacuno module on, Matanza › Vacuno › Partidas de matanza › Nueva partida:
    ' F3 with no supplier gets the lot's own refusal; with the supplier and its type the lot is saved.
    <Fact>
    Public Sub NuevaPartida_SinProveedorSeRechaza_ConProveedorSeGraba()
        Using b As New Base027
            b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", True, "CLAVE_ACTIVACION")
            Try
                b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='GAN'")
                b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, TIPO) VALUES ('GAN', 'Ganaderos', 'P')")
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G47'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G47', 'Ganadero 47')")
                b.Sql("DELETE FROM MV_Partidas WHERE CodTercero='G47' OR Guia='GUIA-47'")
                b.Sql("DELETE FROM TB_CONTADORES WHERE TIPO='MP'")
                b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('MP', 'EMP1', '01', '" & Today.Year & "', 'MV', 0)")
                b.Dialogos.Acciones("FMatVPartida") =
                    Sub(p)
                        DirectCast(Base027.Ctl(p, "TGuia"), TextBox).Text = "GUIA-47"
                        Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                        DirectCast(Base027.Ctl(p, "TTercero"), TextBox).Text = "G47"
                        DirectCast(Base027.Ctl(p, "LTipoTercero"), Label).Text = "GAN"
                        Base027.Clic(Base027.Ctl(p, "TSB_Grabar"))
                        Base027.Clic(Base027.Ctl(p, "TSB_Cancelar"))
                    End Sub
                Dim m = b.Mostrar(New LorvaRa.FMain)
                Base027.Clic(Base027.Ctl(m, "MatVPartidasMenuItem"))
                Dim lista = Base027.Abierto("FMatVPartidas")
                Base027.Clic(Base027.Ctl(lista, "TSB_Nuevo"))
                Base027.Pausa(500)
                lista.Close()
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Tipo de tercero incorrecto"))
                Assert.True("1|G47" = b.Valor("SELECT COUNT(*) || '|' || MAX(CodTercero) FROM MV_Partidas WHERE Guia='GUIA-47'"), String.Join(" / ", b.Dialogos.Vistos))
            Finally
                b.ST.Modulos.CambiarActivacion("Matanza_Vacuno", False, "CLAVE_ACTIVACION")
            End Try
        End Using
    End Sub

End Class
