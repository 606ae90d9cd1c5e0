Imports System.IO

''' <summary>
''' Production and slaughter (areas J, K, L, N): pieces weighed and labelled in FOpPesaje as
''' INICIAR:TRANSFORMACION:PIEZAS opens it, on workstation 001's TCP scale and label printer (the
''' stand-ins of stubs/, started on free ports), and the day's pig slaughter list as
''' INICIAR:MATANZA:PORCINO opens it.
''' </summary>
Public Class ProduccionTests

    Private Shared Function PuertoLibre() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim p = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    Private Shared Function StandIn(nombre As String, argumentos As String) As Process
        Dim exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", nombre, "bin", "Debug", nombre & ".exe"))
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & argumentos) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        p.StandardOutput.ReadLine()
        Return p
    End Function

    <Fact>
    Public Sub PiezasPesadasEnLaBasculaDelPuesto_SeGrabanYEtiquetan()
        Using b As New Base027
            Dim pBascula = PuertoLibre(), pEtiquetas = PuertoLibre()
            Dim carpeta = Path.Combine(Path.GetTempPath(), "mat-etiquetas-" & pEtiquetas)
            Dim bascula = StandIn("BasculaTcp", pBascula & " 7.25")
            Dim etiquetadora = StandIn("EtiquetadoraTcp", pEtiquetas & " """ & carpeta & """")
            Try
                b.Sql("UPDATE TB_BASCULAS SET Puerto=" & pBascula & " WHERE Puesto='001' AND Bascula='1'")
                b.Sql("UPDATE TB_ETIQ_PUESTOS SET Serie_Puerto='" & pEtiquetas & "' WHERE Puesto='001'")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('LOMO','PALETA')")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('LOMO', 'Lomo', 0)")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, TIPO_PRECIO) VALUES ('PALETA', 'Paleta', 0)")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='CAM1'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('CAM1', 'Camara 1')")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='PZ1'")
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_PIEZAS) VALUES ('PZ1', 'Pieza', '^XA^FD{CodArticulo} {Id}^FS^XZ', 1)")
                b.Sql("DELETE FROM ELEM_PIEZAS")
                Dim grabadas As New List(Of String)
                b.Dialogos.Acciones("FOpPesaje") =
                    Sub(f)
                        Dim art = DirectCast(Base027.Ctl(f, "TCodArticulo"), TextBox)
                        Dim visor = Base027.Ctl(f, "Visor1")
                        Base027.Ctl(f, "StrEtiquetado1").CodigoEtiqueta = "PZ1"
                        Dim destino = DirectCast(Base027.Ctl(f, "CoDetalleDestino"), ComboBox)
                        destino.SelectedIndex = destino.Items.Count - 1
                        ' F9 with no article: the weighing is refused.
                        Base027.Clic(Base027.Ctl(f, "BGrabar"))
                        For Each codigo In {"LOMO", "PALETA"}
                            art.Text = codigo
                            Base027.Llamar(f, "CambiarArticuloManual")
                            DirectCast(Base027.Ctl(f, "CoEstado"), ComboBox).SelectedIndex = 0
                            Base027.Clic(Base027.Ctl(visor, "BPeso"))
                            Base027.Clic(Base027.Ctl(f, "BGrabar"))
                            grabadas.Add(b.Valor("SELECT COD_ARTICULO || '|' || PESO_BRUTO FROM ELEM_PIEZAS"))
                        Next
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Datos.Produccion.PantallaPiezas("", "", "")
                Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("Indique el artículo"))
                ' A loose piece takes the workstation's code as its ID; each weighing replaces the last.
                Assert.Equal({"LOMO|7.25", "PALETA|7.25"}, grabadas)
                Assert.Equal("001", b.Valor("SELECT ID FROM ELEM_PIEZAS"))
                Base027.Pausa(500)
                Dim etiquetas = Directory.GetFiles(carpeta).OrderBy(Function(a) a).Select(Function(a) File.ReadAllText(a)).ToArray()
                Assert.Equal({"^XA^FDLOMO 001^FS^XZ", "^XA^FDPALETA 001^FS^XZ"}, etiquetas)
            Finally
                b.Sql("UPDATE TB_BASCULAS SET Puerto=5031 WHERE Puesto='001' AND Bascula='1'")
                b.Sql("UPDATE TB_ETIQ_PUESTOS SET Serie_Puerto='9100' WHERE Puesto='001'")
                bascula.Kill()
                etiquetadora.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub MatanzaPorcinoDelDia_ListaSusCanalesYTotales()
        Using b As New Base027
            b.Sql("DELETE FROM TB_MAQUILA")
            b.Sql("INSERT INTO TB_MAQUILA (ID, COD_ARTICULO, BRUTO, TARA, COD_TERCERO, PARTIDA, FECHA, N_ANIMAL) VALUES ('P001', 'CANAL', 95.5, 0.5, 'G01', 'L1', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 1)")
            b.Sql("INSERT INTO TB_MAQUILA (ID, COD_ARTICULO, BRUTO, TARA, COD_TERCERO, PARTIDA, FECHA, N_ANIMAL) VALUES ('P002', 'CANAL', 101.25, 0.5, 'G01', 'L1', " & b.ST.Core.dbE.SQL.A_Fecha(Today) & ", 2)")
            b.Sql("INSERT INTO TB_MAQUILA (ID, COD_ARTICULO, BRUTO, TARA, COD_TERCERO, PARTIDA, FECHA, N_ANIMAL) VALUES ('P000', 'CANAL', 90, 0, 'G01', 'L0', " & b.ST.Core.dbE.SQL.A_Fecha(Today.AddDays(-1)) & ", 1)")
            Dim filas As Integer = -1
            b.Dialogos.Acciones("FMatanzaPorcino") = Sub(f)
                                                         filas = DirectCast(Base027.Ctl(f, "GridControl1"), DevExpress.XtraGrid.GridControl).MainView.RowCount
                                                         f.Close()
                                                     End Sub
            ' INICIAR:MATANZA:PORCINO: the list opens on the day's slaughter.
            Assert.True(StrTrazabilidad.ClMatanzaPorcino.MostrarLista(Nothing, ""))
            Assert.Equal(2, filas)
            ' The line weighing refuses to start while no slaughter article is set.
            b.Dialogos.Vistos.Clear()
            StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaClasificacion()
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("ArticulosMatanza"))
        End Using
    End Sub

End Class
