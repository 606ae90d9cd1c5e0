' Drives the deposit documents' list and the purchase order editor the way a user would, after
' seeding database rows and pointing each document's print format at a report. Each dialog the
' clicks open is handled by a callback in b.Dialogos.Acciones, keyed by the dialog's form name and
' registered before the click that opens it. The callbacks record what they saw in a local list,
' and the test compares that list with one expected string. Imprime is shared by both tests to
' check that a print click produced exactly one new job.
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The deposit documents' list (FDepoDoc) and the purchase document (FAlbCEditar):
''' Editar registros and Configurar impresora, clicked as the user does.
''' </summary>
Public Class BotonesVarios5Tests

    ' Clicks the item and waits for the printer to finish one more job; "" or what was seen.
    Private Shared Function Imprime(b As Base027, item As Object) As String
        ' The job count before the click is the baseline. Success means exactly antes + 1, so two
        ' new jobs also fail.
        Dim antes = Base027.Trabajos()
        Base027.Clic(item)
        ' The loop polls every 500 ms for up to 20 seconds and stops at the first change in the
        ' count, whatever its size.
        Dim fin = Now.AddSeconds(20)
        Do While Base027.Trabajos() = antes AndAlso Now < fin
            Base027.Pausa(500)
        Loop
        ' On failure, the dialogs seen are joined with " / " so the assertion message shows what
        ' got in the way of printing.
        Return If(Base027.Trabajos() = antes + 1, "", "sin imprimir: " & String.Join(" / ", b.Dialogos.Vistos))
    End Function

    ' Deposit entry W39-D1 (one line, one element) in FMain's list of deposit documents: Actual ›
    ' Editar registros › Cabecera saves the state typed, Líneas and Detalle show its line and its
    ' element; Lista › Configurar impresora
    ' keeps the printer accepted, which Imprimir documento then prints on.
    <Fact>
    Public Sub Depositos_EditarRegistros_Impresora()
        Using b As New Base027
            ' Deleting first lets reruns start from one header, one line and one element. The
            ' element table keys on COD_DEPO_E instead of COD_DEPO.
            b.Sql("DELETE FROM TB_DEPO_CAB WHERE COD_DEPO='W39-D1'")
            b.Sql("DELETE FROM TB_DEPO_LIN WHERE COD_DEPO='W39-D1'")
            b.Sql("DELETE FROM TB_DEPO_ELEM WHERE COD_DEPO_E='W39-D1'")
            b.Sql("INSERT INTO TB_DEPO_CAB (COD_DEPO,TIPO_DOC,COD_TERCERO,FECHA) VALUES ('W39-D1','E','W39C','" & Format(Today, "yyyy-MM-dd") & "')")
            b.Sql("INSERT INTO TB_DEPO_LIN (COD_DEPO,NUM_LINEA,UDS,KGS,COD_ARTICULO,CONCEPTO) VALUES ('W39-D1',1,2,50,'A1','Jamón')")
            b.Sql("INSERT INTO TB_DEPO_ELEM (ID,COD_DEPO_E,LINEA_E,COD_ARTICULO,BRUTO,N_BULTOS) VALUES ('W39E1','W39-D1',1,'A1',55,2)")
            Informe(b, "W39DP", "TB_DEPO_CAB", "COD_DEPO")
            b.Sql("DELETE FROM CFG_Deposito")
            ' Empresa and Delegacion come from the running session, so this configuration row
            ' matches the one the list looks up.
            b.Sql("INSERT INTO CFG_Deposito (Empresa,Delegacion,AlbVEntradaFormato) VALUES ('" & b.ST.Core.Sistema.Empresa.Codigo & "','" & b.ST.Core.Sistema.Empresa.Delegacion & "','W39DP')")
            Dim m = b.Mostrar(New LorvaRa.FMain)
            ' The menu handler is invoked directly, with FMain as its sender.
            Base027.Llamar(m, "ListaDocumentosMenuItem_Click", m, EventArgs.Empty)
            Dim l = Base027.Abierto("FDepoDoc")
            DirectCast(Base027.Ctl(l, "TTercero"), Control).Text = "W39C"
            Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
            ' A single row shows the filter on W39C picked up the seeded header before the menus
            ' act on it.
            Assert.Equal(1, DirectCast(Base027.Ctl(l, "GridView1"), GridView).RowCount)
            Dim vistos As New List(Of String)
            b.Dialogos.Acciones("FEdicion") = Sub(f)
                                                  CerradorDialogos.Todos(f).First(Function(c) c.Name.EndsWith("_Estado")).Text = "W39"
                                                  vistos.Add("grabado=" & DirectCast(Base027.Ctl(f, "strLayout"), DorraLor.ClXtraEditors.Layout).PulsarAceptar())
                                              End Sub
            Base027.Clic(Base027.Ctl(l, "EditarRegistrosCabeceraMenuItem"))
            ' Each entry packs the menu item and the column to read, split on "|". For example,
            ' "EditarRegistrosDetalleMenuItem|ID" reads ID from the first row and expects W39E1.
            For Each item In {"EditarRegistrosLineasMenuItem|NUM_LINEA", "EditarRegistrosDetalleMenuItem|ID"}
                Dim campo = item.Split("|"c)(1)
                ' The handler records title=rows:first value and closes the grid so the click
                ' returns. It is reassigned on each pass so it reads that pass's campo.
                b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                        Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                        vistos.Add(f.Text & "=" & v.RowCount & ":" & v.GetDataRow(0)(campo).ToString)
                                                        f.Close()
                                                    End Sub
                Base027.Clic(Base027.Ctl(l, item.Split("|"c)(0)))
            Next
            ' The expected order follows the clicks: Cabecera, then Líneas, then Detalle.
            Assert.True("grabado=True|Líneas de depósito=1:1|Detalle de depósito=1:W39E1" = String.Join("|", vistos), String.Join("|", vistos) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            Assert.Equal("W39", b.Valor("SELECT Estado FROM TB_DEPO_CAB WHERE COD_DEPO='W39-D1'"))
            ' Configurar impresora: the print dialog accepted keeps its printer for the documents.
            b.Dialogos.Acciones("DialogForm") = Sub(w) w.AcceptButton.PerformClick()
            Base027.Clic(Base027.Ctl(l, "ImpresoraMenuItem"))
            ' The pause lets the accepted dialog finish before the private _Impresora field is
            ' read.
            Base027.Pausa()
            Assert.Equal("PDF", CStr(Base027.Ctl(l, "_Impresora")))
            Assert.Equal("", Imprime(b, Base027.Ctl(l, "ImprimirDocumentoMenuItem")))
            l.Close()
            ' Removing the row keeps the W39DP format from staying configured.
            b.Sql("DELETE FROM CFG_Deposito")
        End Using
    End Sub

    ' Purchase delivery note W39-1 in its editor: Imprimir › Configuración de impresora keeps the
    ' printer accepted, and Imprimir pedido prints on it.
    <Fact>
    Public Sub Compras_ConfiguracionDeImpresora_LaUsaImprimirPedido()
        Using b As New Base027
            ' The table name comes from AlbC.Tabla(), not a literal.
            Dim tabla = StrTrazabilidad.StrT.Doc.AlbC.Tabla()
            b.Sql("DELETE FROM " & tabla & " WHERE COD_PEDIDO='W39-1'")
            b.Sql("INSERT INTO " & tabla & " (COD_PEDIDO, SERIE, NUMERO, EMPRESA, DELEGACION, EJERCICIO, COD_TERCERO, FECHA_PEDIDO, TIPO) VALUES ('W39-1', 'PA', 1, 'EMP1', '" & b.ST.Core.Sistema.Empresa.Delegacion & "', '" & Today.Year & "', 'W39P', '" & Format(Today, "yyyy-MM-dd") & "', 'D')")
            Informe(b, "W39PC", tabla, "COD_PEDIDO")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbCFmtPedido'")
            ' '*' fills the profile, user and workstation columns.
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('AlbCFmtPedido', 'W39PC', '*', '*', '*')")
            b.ST.Core.IniciarParametros = True
            Dim vistos As New List(Of String)
            ' Everything happens while the editor is shown. The print dialog's handler is
            ' registered before Configuración de impresora is clicked, and vistos gets the printer
            ' and then Imprime's result.
            b.Dialogos.Acciones("FAlbCEditar") = Sub(e)
                                                     b.Dialogos.Acciones("DialogForm") = Sub(w) w.AcceptButton.PerformClick()
                                                     Base027.Clic(Base027.Ctl(e, "ConfiguraciónDeImpresoraToolStripMenuItem"))
                                                     Base027.Pausa()
                                                     vistos.Add(DirectCast(Base027.Ctl(e, "_Conf"), DrameZa.ControlImpresion.ConfiguracionImpresion).Impresora)
                                                     vistos.Add(Imprime(b, Base027.Ctl(e, "ImprimirPedidoToolStripMenuItem")))
                                                     e.Close()
                                                 End Sub
            StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar("W39-1", False, "", False)
            ' "PDF|" means the printer read was PDF and Imprime returned "", one job printed.
            Assert.True("PDF|" = String.Join("|", vistos), String.Join("|", vistos) & " / " & String.Join(" / ", b.Dialogos.Vistos))
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='AlbCFmtPedido'")
            b.ST.Core.IniciarParametros = True
        End Using
    End Sub

End Class
