' A label: its format written in frmEtiqueta, then printed for a product record on the
' workstation's TCP label printer (the stand-in on 127.0.0.1).
Public Class EtiquetaTests

    ''' <summary>
    ''' The test runs two steps in sequence: it saves a label format through the labels master, then
    ''' sends that format for a reception record to a printer listening on a local port, which
    ''' writes what it receives into carpeta.
    ''' </summary>
    <Fact>
    Public Sub UnaEtiquetaNuevaSeImprimeEnLaEtiquetadoraDelPuesto()
        Using b As New Base
            ' A fresh folder for each run, named with a hyphen-free GUID, so Assert.Single can
            ' only count files this test printed.
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "etiq" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora As New EtiquetadoraTcp.Etiquetadora(0, carpeta)
            Try
                ' Emptying the table means the E1 row read back after saving can only be the one
                ' this dialog wrote.
                b.Sql("DELETE FROM TB_ETIQUETAS")
                ' The labels master opens the label window; the user types the format and saves.
                b.Dialogos.Acciones("frmEtiqueta") = Sub(f)
                                                         CType(Base.Ctl(f, "TCodigo"), Control).Text = "E1"
                                                         CType(Base.Ctl(f, "TNombre"), Control).Text = "Producto"
                                                         ' {Id} is filled from the record the label is sent
                                                         ' for: with ID 7001 the printed text becomes
                                                         ' ^XA^FD7001^FS^XZ.
                                                         CType(Base.Ctl(f, "TContenido"), Control).Text = "^XA^FD{Id}^FS^XZ"
                                                         ' The cast to CheckEdit is needed because Checked is
                                                         ' not a member of Control. The check is stored as
                                                         ' CH_PROD_TERMINADO=1, which the query below filters
                                                         ' on.
                                                         CType(Base.Ctl(f, "ChProdTerminado"), DevExpress.XtraEditors.CheckEdit).Checked = True
                                                         Base.Llamar(f, "BBI_GrabarCerrar_ItemClick", Nothing, Nothing)
                                                     End Sub
                Assert.Equal(DialogResult.OK, b.Core.Empresa.Etiquetas.WinPantallaNuevo())
                Assert.Equal("^XA^FD{Id}^FS^XZ", b.Valor("SELECT CONTENIDO FROM TB_ETIQUETAS WHERE COD_ETIQUETA='E1' AND CH_PROD_TERMINADO=1"))

                b.Sql("DELETE FROM TB_ETIQ_PUESTOS")
                ' Serie_Puerto holds the listener's Puerto and SERIE_CONF holds its address, so
                ' the label travels over TCP to 127.0.0.1.
                b.Sql("INSERT INTO TB_ETIQ_PUESTOS (Puesto, Numero, Descripcion, TIPO, Serie_Puerto, SERIE_CONF, CONEXION_SPA) VALUES ('001', 1, 'Línea', 'ZEBRA', '" & etiquetadora.Puerto & "', '127.0.0.1', 'T')")
                b.Sql("DELETE FROM ELEM_RECEPCION")
                b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA) VALUES ('7001', 'A1', 10, 1)")
                ' Sends label E1 for element 7001, the reception row just inserted.
                b.Core.Empresa.ProduccionElementos.EnviarEtiqueta("", "7001", "E1", Nothing)
                ' The wait gives the listener time to write the received text to a file before the
                ' folder is read.
                Base.Pausa(500)
                Dim impresas = IO.Directory.GetFiles(carpeta)
                ' The success message is the only dialog seen, so no error was shown during the
                ' send.
                Assert.Equal({"Mensaje: ETI OK Aceptar"}, b.Dialogos.Vistos)
                Assert.Single(impresas)
                Assert.Contains("^XA^FD7001^FS^XZ", IO.File.ReadAllText(impresas(0)))
            Finally
                ' Parar is in Finally so the listener stops even when an assertion fails.
                etiquetadora.Parar()
            End Try
        End Using
    End Sub

    ' The {LOTE} of an order's label is the lot of the order's last line (lines of lots L1, then L2).
    <Fact>
    Public Sub ElLoteDeLaEtiquetaDelPedidoEsElDeSuUltimaLinea()
        Using b As New Base
            ' Only order PLOT is deleted; other orders in both tables stay.
            b.Sql("DELETE FROM TB_PEDIDOS WHERE COD_PEDIDO='PLOT'")
            b.Sql("DELETE FROM TB_ELEM_PEDIDO WHERE COD_PEDIDO='PLOT'")
            b.Sql("INSERT INTO TB_PEDIDOS (COD_PEDIDO, COD_TERCERO) VALUES ('PLOT', 'C1')")
            b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, LOTE) VALUES ('PLOT', 1, 'L1')")
            b.Sql("INSERT INTO TB_ELEM_PEDIDO (COD_PEDIDO, SIGES_NMLINEA, LOTE) VALUES ('PLOT', 2, 'L2')")
            Assert.Equal("L2", b.Core.Utilidades.Etiquetado.ReemplazarVariablesAlbV("{LOTE}", "PLOT"))
        End Using
    End Sub

    ' A label sent with its end-of-label mark as the last thing in the text is printed on the
    ' workstation's printer.
    <Fact>
    Public Sub UnaEtiquetaQueAcabaEnSuMarcaDeFinSeImprime()
        Using b As New Base
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "etiq" & Guid.NewGuid.ToString("N"))
            Dim etiquetadora As New EtiquetadoraTcp.Etiquetadora(0, carpeta)
            Try
                b.Sql("DELETE FROM TB_ETIQ_PUESTOS")
                b.Sql("INSERT INTO TB_ETIQ_PUESTOS (Puesto, Numero, Descripcion, TIPO, Serie_Puerto, SERIE_CONF, CONEXION_SPA) VALUES ('001', 1, 'Línea', 'ZEBRA', '" & etiquetadora.Puerto & "', '127.0.0.1', 'T')")
                ' The label text ends in {FinEtiqueta}. The dialogs seen are joined as the failure
                ' message, so a false result shows why it failed.
                Assert.True(b.Core.Utilidades.Etiquetado.ImprimeEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Producto, "^XA^FD7002^FS^XZ{FinEtiqueta}"), String.Join(" / ", b.Dialogos.Vistos))
                Base.Pausa(500)
                Dim impresas = IO.Directory.GetFiles(carpeta)
                Assert.Single(impresas)
                ' Only the label body is checked. The test asserts nothing about what the end mark
                ' becomes in the printed file.
                Assert.Contains("^XA^FD7002^FS^XZ", IO.File.ReadAllText(impresas(0)))
            Finally
                etiquetadora.Parar()
            End Try
        End Using
    End Sub

End Class
