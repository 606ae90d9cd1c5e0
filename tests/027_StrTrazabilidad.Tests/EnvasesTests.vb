''' <summary>
''' Ventas › Albaranes › Lista de albaranes › Control de envases › Resumen de movimientos por meses
''' (FLV): a closed note of customer CENV31 whose containers were entered on the note's container
''' screen (FrmEnvasesMov), summed by month for that container.
''' </summary>
Public Class EnvasesTests

    ' A note of customer CENV31 (centre 0) and a container.
    Private Shared Function Albaran(b As Base027, envase As String) As String
        b.Sql("DELETE FROM TB_TIPOS_TERCERO WHERE COD_TIPO_TERCERO='C'")
        b.Sql("INSERT INTO TB_TIPOS_TERCERO (COD_TIPO_TERCERO, DS_TIPO, Tipo) VALUES ('C', 'Clientes', 'CLIENTE')")
        If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE TIPO='AV' AND SERIE='AA'") = "0" Then
            b.Sql("INSERT INTO TB_CONTADORES (TIPO, EMPRESA, DELEGACION, EJERCICIO, SERIE, NUMERO) VALUES ('AV', 'EMP1', '01', '9999', 'AA', 0)")
        End If
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='CENV31'")
        b.Sql("DELETE FROM TB_CENTROS WHERE COD_TERCERO='CENV31'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE, COD_TIPO_DEFECTO, SITUACION) VALUES ('CENV31', 'Cliente envases', 'C', 'A')")
        b.Sql("INSERT INTO TB_CENTROS (COD_TERCERO, COD_CENTRO, COD_TIPO, Nombre) VALUES ('CENV31', '0', 'C', 'Central')")
        b.Sql("DELETE FROM TB_ENVASES WHERE COD_ENVASE='" & envase & "'")
        b.Sql("INSERT INTO TB_ENVASES (COD_ENVASE, DESCRIPCION) VALUES ('" & envase & "', 'Caja " & envase & "')")
        Return b.ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", "CENV31", "0", b.ST.Core.Fecha, b.ST.Core.Fecha, "C")
    End Function

    <Fact>
    Public Sub ResumenDeMovimientosPorMeses_MuestraElMovimientoDelMes()
        Using b As New Base027
            Dim albv = b.ST.Core.Empresa.Docs.AlbV
            Dim cod = Albaran(b, "E31")
            ' The note's container screen: a new line of 6 boxes of E31 delivered.
            b.Dialogos.Acciones("FEdRegistro") = Sub(f)
                                                     Dim cajas = CType(Base027.Ctl(f, "_cajas"), Dictionary(Of String, Control))
                                                     cajas("COD_ENVASE").Text = "E31"
                                                     cajas("UDS_ENTREGADAS").Text = "6"
                                                     Base027.Llamar(f, "BAceptar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            b.Dialogos.Acciones("FrmEnvasesMov") = Sub(f)
                                                       Base027.Llamar(f, "TSB_EnvasesNuevo_Click", Nothing, EventArgs.Empty)
                                                       f.Close()
                                                   End Sub
            Assert.True(b.ST.Core.Empresa.Envases.WinPantallaControlEnvases(cod))
            Assert.True(albv.Cerrar(cod, b.ST.Core.Fecha, False, "", 0, True))

            Dim m = b.Mostrar(New LorvaRa.FMain)
            Base027.Clic(Base027.Ctl(m, "VentasAlbLista"))
            Dim l = Base027.Abierto("FAlbVLista")
            ' The container picked, then the month (MM/yyyy) and the customer typed.
            b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                    DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = "E31"
                                                    Base027.Llamar(s, "Aceptar")
                                                    s.DialogResult = DialogResult.OK
                                                End Sub
            Dim respuestas As New Queue(Of String)({Format(b.ST.Core.Fecha, "MM/yyyy"), "CENV31"})
            Dim responder As Action(Of Form) = Sub(w)
                                                   CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = respuestas.Dequeue
                                                   ' Each answer is used once: the next box gets the next one.
                                                   If respuestas.Count > 0 Then b.Dialogos.Acciones("Form") = responder
                                                   If w.AcceptButton IsNot Nothing Then w.AcceptButton.PerformClick() Else w.DialogResult = DialogResult.OK
                                               End Sub
            b.Dialogos.Acciones("Form") = responder
            Dim filas As New List(Of String)
            b.Dialogos.Acciones("FLV") = Sub(f)
                                             For Each it As ListViewItem In DirectCast(Base027.Ctl(f, "LV"), ListView).Items
                                                 filas.Add(String.Join("|", it.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
                                             Next
                                             f.Close()
                                         End Sub
            ' The month is read as dd/MM/yyyy, as on the Spanish workstations the program runs on.
            Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Try
                Base027.Clic(Base027.Ctl(l, "ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem"))
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = cultura
            End Try
            ' One month (this one): centre 0's row with its 6 boxes and their total.
            Assert.True(filas.Contains("CENV31|0|Central|6|6"), String.Join(" / ", filas) & " // " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

    ' A line typed on the note's container screen with its fee per container as the screen shows
    ' numbers: the line's amount is its balance times the fee.
    <Fact>
    Public Sub ControlDeEnvases_ContribucionConComa_ImporteDelSaldo()
        Using b As New Base027
            Dim cod = Albaran(b, "E32")
            b.Dialogos.Acciones("FEdRegistro") = Sub(f)
                                                     Dim cajas = CType(Base027.Ctl(f, "_cajas"), Dictionary(Of String, Control))
                                                     cajas("COD_ENVASE").Text = "E32"
                                                     cajas("UDS_ENTREGADAS").Text = "2"
                                                     cajas("CONTR_P_VERDE").Text = "0,10"
                                                     Base027.Llamar(f, "BAceptar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            b.Dialogos.Acciones("FrmEnvasesMov") = Sub(f)
                                                       Base027.Llamar(f, "TSB_EnvasesNuevo_Click", Nothing, EventArgs.Empty)
                                                       f.Close()
                                                   End Sub
            Assert.True(b.ST.Core.Empresa.Envases.WinPantallaControlEnvases(cod))
            Dim importe = b.Valor("SELECT IMP_P_VERDE FROM TB_PED_ENVASES WHERE COD_PEDIDO='" & cod & "'")
            Assert.True(StrExtensiones.Extensiones.A_Decimal(importe) = 0.2D, importe & " / " & String.Join(" / ", b.Dialogos.Vistos))
        End Using
    End Sub

End Class
