' Runs the goods reception end to end through StrT.Operaciones.Recepcion and answers each window
' it opens with handlers registered by form name in b.Dialogos.Acciones. The handlers work in
' order: FRecepcionar picks no previous order, the supplier, the reference, Congelado and the
' location; the plain Form picks the PZ record type; FOpPesaje then reads its list, weighs W35A1
' and saves. After the call returns, the note's code is read from the AlbC table and used as the
' key for the checks on ELEM_RECEPCION, TB_ALBC_LIN and the label folder. Finally stops the scale
' and label printer processes whether or not an assertion failed.
Imports System.IO

''' <summary>
''' The goods reception as INICIAR:RECEPCION runs it: the wizard with no previous order, then the
''' weighing of its purchase note in FOpPesaje on workstation 001's TCP scale and label printer.
''' </summary>
Public Class RecepcionPesajeTests

    ' Supplier W35P; the articles received W35A1, W35A2 (CH_RECEPCION) and W35V, sold only; a label
    ' and a location. The weighing lists the received ones and starts on the location chosen in the wizard;
    ' its element and note line carry the article, the scale's weight, the supplier, that location and the
    ' state chosen in the wizard.
    <Fact>
    Public Sub SinPedidoPrevio_ListaLosArticulosDeRecepcion_YLaPesadaPasaAlAlbaranConSuProveedor()
        Using b As New Base027
            ' A new folder per run, so a label file left by an earlier run cannot satisfy the
            ' final assertion.
            Dim carpeta = Path.Combine(Path.GetTempPath(), "etiquetas-recepcion-" & Guid.NewGuid.ToString("N"))
            ' The 9.75 given here is the weight later expected in PESO_BRUTO and KG_REAL.
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 9.75")
            Dim etiquetadora = Base027.StandIn("EtiquetadoraTcp", "9100 """ & carpeta & """")
            Try
                ' Every fixture row is deleted before it is inserted, so a rerun starts from the
                ' same data.
                b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='W35T'")
                b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo, SERIE_ALBARAN) VALUES ('W35T', 'Proveedores de canal', 'P', 'A')")
                b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='W35P'")
                b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('W35P', 'Proveedor de canal', 'W35T', 'A')")
                b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo IN ('W35A1','W35A2','W35V')")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_RECEPCION, TIPO_PRECIO) VALUES ('W35A1', 'Canal', '', 1, 0)")
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_RECEPCION, TIPO_PRECIO) VALUES ('W35A2', 'Paleta', '', 1, 0)")
                ' W35V has CH_VENTAS and not CH_RECEPCION, so it must stay out of the weighing's
                ' list, which is expected to be exactly W35A1,W35A2.
                b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS, TIPO_PRECIO) VALUES ('W35V', 'Venta', '', 1, 0)")
                b.Sql("DELETE FROM TB_ETIQUETAS WHERE COD_ETIQUETA='W35E'")
                ' The {CodArticulo} placeholder becomes W35A1 in the printed file, which the last
                ' assertion matches by the prefix "^XA^FDW35A1 ".
                b.Sql("INSERT INTO TB_ETIQUETAS (COD_ETIQUETA, DESCRIPCION, Contenido, CH_RECEPCION) VALUES ('W35E', 'Recepcion', '^XA^FD{CodArticulo} {Id}^FS^XZ', 1)")
                b.Sql("DELETE FROM UBICACION WHERE Cod_Ubicacion='W35U'")
                b.Sql("INSERT INTO UBICACION (Cod_Ubicacion, Nombre) VALUES ('W35U', 'Camara de recepcion')")
                b.Sql("DELETE FROM P_TiposRegistros WHERE TipoRegistro='PZ'")
                b.Sql("INSERT INTO P_TiposRegistros (TipoRegistro, Nombre) VALUES ('PZ', 'Pieza')")
                ' The counter of the reception's series PA, past the numbers VentasTests gives its orders.
                b.Sql("DELETE FROM TB_CONTADORES WHERE Tipo='AC'")
                b.Sql("INSERT INTO TB_CONTADORES (Tipo, Serie, Empresa, DELEGACION, EJERCICIO, NUMERO, MAXIMO, MINIMO) VALUES ('AC', 'PA', 'EMP1', '01', '9999', 350, 0, 1)")
                Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
                ' Clearing W35P's earlier notes lets the single-value query after the reception
                ' return this run's note.
                b.Sql("DELETE FROM " & tabla & " WHERE COD_TERCERO='W35P'")
                Dim articulos As String = "", destino As String = ""
                b.Dialogos.Respuesta = DialogResult.Yes
                b.Dialogos.Acciones("FRecepcionar") = Sub(f)
                                                          ' Activated is raised by hand so the form's start-up
                                                          ' code runs before its controls are set.
                                                          Base027.Llamar(f, "FRecepcionar_Activated", f, EventArgs.Empty)
                                                          DirectCast(Base027.Ctl(f, "RaNoHayPedidoPrevio"), RadioButton).Checked = True
                                                          DirectCast(Base027.Ctl(f, "LOrigenTipoTercero"), Control).Text = "W35T"
                                                          DirectCast(Base027.Ctl(f, "TOrigenTercero"), Control).Text = "W35P"
                                                          Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                                                          DirectCast(Base027.Ctl(f, "TReferencia"), Control).Text = "ALB-W35"
                                                          ' Congelado is the state expected as C in
                                                          ' ELEM_RECEPCION.Estado.
                                                          DirectCast(Base027.Ctl(f, "RaCongelado"), RadioButton).Checked = True
                                                          DirectCast(Base027.Ctl(f, "CoUbica"), ComboBox).SelectedValue = "W35U"
                                                          Base027.Clic(Base027.Ctl(f, "BSiguiente"))
                                                      End Sub
                ' The scale's record type, asked while the weighing starts: Pieza.
                Dim tipoElegido As Boolean
                ' The record-type question arrives as a plain Form; tipoElegido lets the weighing
                ' handler know it has been answered.
                b.Dialogos.Acciones("Form") = Sub(w)
                                                  tipoElegido = True
                                                  Base027.Clic(CerradorDialogos.Todos(w).OfType(Of Button).First(Function(x) x.Text.StartsWith("PZ")))
                                              End Sub
                ' pesar is declared before it is assigned so the lambda can register itself again.
                Dim pesar As Action(Of Form) = Nothing, esperas As Integer
                pesar = Sub(p)
                    ' Until its start has listed the articles (the scale's start lets other windows run first).
                    Dim lv = DirectCast(Base027.Ctl(p, "LVArticulos"), ListView)
                    ' While the type has not been chosen, or the list is still empty and fewer
                    ' than 50 tries have run, the handler registers itself again for the next
                    ' FOpPesaje activation and returns. After 50 tries an empty list falls
                    ' through, and the articulos assertion reports the dialogs seen.
                    If Not tipoElegido OrElse (lv.Items.Count = 0 AndAlso esperas < 50) Then
                        esperas += 1
                        b.Dialogos.Acciones("FOpPesaje") = pesar
                        Return
                    End If
                    ' Only W35 codes are kept, so articles from other tests do not affect the
                    ' comparison.
                    articulos = String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).Where(Function(t) t.StartsWith("W35")))
                    Base027.Ctl(p, "StrEtiquetado1").CodigoEtiqueta = "W35E"
                    ' Read before weighing: it should be W35U, the location chosen in the wizard.
                    destino = SW.Form.Control.Combo.CodigoSeleccionado(Base027.Ctl(p, "CoDetalleDestino"))
                    lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "W35A1").Selected = True
                    Base027.Pausa(50)
                    ' BPeso lives inside Visor1, so it is looked up through that control.
                    Base027.Clic(Base027.Ctl(Base027.Ctl(p, "Visor1"), "BPeso"))
                    Base027.Clic(Base027.Ctl(p, "BGrabar"))
                    p.Close()
                End Sub
                b.Dialogos.Acciones("FOpPesaje") = pesar
                StrTrazabilidad.StrT.Operaciones.Recepcion()
                ' Lets the work started by the weighing finish before the tables are read.
                Base027.Pausa(500)
                b.Dialogos.Respuesta = DialogResult.OK
                ' The note's COD_PEDIDO is the key for ELEM_RECEPCION.CodPedidoCompra and
                ' TB_ALBC_LIN.COD_PEDIDO.
                Dim cod = b.Valor("SELECT COD_PEDIDO FROM " & tabla & " WHERE COD_TERCERO='W35P'")
                Assert.True(articulos = "W35A1,W35A2", articulos & " / " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("W35U", destino)
                ' Joining the fields with | lets one comparison cover article, weight, supplier,
                ' location and state, e.g. W35A1|9.75|W35P|W35U|C.
                Dim elem = b.Valor("SELECT COD_ARTICULO || '|' || PESO_BRUTO || '|' || PROVEEDOR || '|' || COD_UBICACION || '|' || Estado FROM ELEM_RECEPCION WHERE CodPedidoCompra='" & cod & "'")
                Assert.True(elem = "W35A1|9.75|W35P|W35U|C", elem & " / " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("W35A1:9.75", b.Valor("SELECT COD_ARTICULO || ':' || KG_REAL FROM TB_ALBC_LIN WHERE COD_PEDIDO='" & cod & "'"))
                Base027.Pausa(500)
                Assert.Contains(Directory.GetFiles(carpeta).Select(Function(a) File.ReadAllText(a)), Function(e) e.StartsWith("^XA^FDW35A1 "))
            Finally
                Base027.Parar(bascula)
                Base027.Parar(etiquetadora)
            End Try
        End Using
    End Sub

End Class
