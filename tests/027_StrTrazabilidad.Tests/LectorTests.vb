''' <summary>
''' 028's reader screens from 027's start: EXPEDICION:LECTOR[:MINI] opens FrmOpLector (the mini view
''' over it), whose "Comprobar articulos" button and "PA" reading open the other two. Readings are
''' typed in TId and ended with Enter, as the wireless reader sends them.
''' </summary>
Public Class LectorTests

    ''' <summary>
    ''' Id1 and Id2 share the prefix that Datos deletes by LIKE. Desconocido is never inserted, so
    ''' every screen must reject it.
    ''' </summary>
    Private Const Id1 = "2612150030001", Id2 = "2612150030002", Desconocido = "2612159999999"

    ' Two boxes of article LE1 (2 a pallet) in the warehouse, as the weighing screens leave them.
    Private Shared Sub Datos(b As Base027)
        ' The LIKE removes both boxes and anything an earlier run left under that prefix.
        b.Sql("DELETE FROM ELEM_RECEPCION WHERE ID LIKE '261215003%'")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='LE1'")
        ' CAJAS_PALET 2 makes two boxes a full pallet, which the automatic palletizing test
        ' depends on.
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, FAMILIA, CH_VENTAS, CAJAS_PALET) VALUES ('LE1', 'Lomo', '', 1, 2)")
        For Each id In {Id1, Id2}
            ' Both boxes start in state F, and the tests check later that reading them moves them
            ' to C.
            b.Sql("INSERT INTO ELEM_RECEPCION (ID, COD_ARTICULO, PESO_BRUTO, TARA, ESTADO, FECHA_PROD, TipoRegistro, NumCajas, TaraCajas, Destino) VALUES ('" & id & "', 'LE1', 10, 1, 'F', GETDATE(), 'CJ', 1, 1, 'Almacen')")
        Next
    End Sub

    ''' <summary>
    ''' Each code is typed into TId and followed by Enter, one code at a time and in the order
    ''' given.
    ''' </summary>
    Private Shared Sub Leer(f As Form, ParamArray codigos() As String)
        Dim t = CType(Base027.Ctl(f, "TId"), Control)
        For Each c In codigos
            t.Text = c
            ' OnKeyDown is protected, so it is invoked by reflection. It raises the box's KeyDown
            ' handlers as a real Enter key would.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {New KeyEventArgs(Keys.Enter)})
        Next
    End Sub

    Private Shared Function Items(f As Form, lista As String) As String
        ' CallByName reads Items late-bound, so any list control with an Items collection can be
        ' read. Its entries are joined with "|" as text.
        Return String.Join("|", CType(CallByName(Base027.Ctl(f, lista), "Items", CallType.Get), IEnumerable).Cast(Of Object))
    End Function

    ' The window the timer must leave open while the screen it opened works.
    Private Shared Sub Mantener(b As Base027, tipo As String)
        ' Each time a form of this type is shown, the action only stores itself again and leaves
        ' the form as it is. Every later showing is therefore answered the same way, until the
        ' entry is removed.
        b.Dialogos.Acciones(tipo) = Sub(f) Mantener(b, tipo)
    End Sub

    <Fact>
    Public Sub Mini_CambiaEstadoYRechazaIdDesconocido()
        Using b As New Base027
            Datos(b)
            Dim log = ""
            ' The reader window stays open while the mini view works over it.
            Mantener(b, "FrmOpLector")
            b.Dialogos.Acciones("FrmOpLectorMini") = Sub(f)
                                                         ' EC is read first, then the known box and the
                                                         ' unknown Id, so the log gets one OK line and one NO
                                                         ' PROCESADO line.
                                                         Leer(f, "EC", Id1, Desconocido)
                                                         log = Items(f, "LLog")
                                                         f.Close()
                                                     End Sub
            ' The path of INICIAR:EXPEDICION:LECTOR:MINI.
            Assert.True(b.ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector("", True))
            ' The entry is removed so no later dialog is answered by it.
            b.Dialogos.Acciones.Remove("FrmOpLector")
            Assert.Equal("C", b.Valor("SELECT ESTADO FROM ELEM_RECEPCION WHERE ID='" & Id1 & "'"))
            Assert.Contains("OK-" & Id1, log)
            Assert.Contains("NO PROCESADO: " & Desconocido, log)
        End Using
    End Sub

    <Fact>
    Public Sub ComprobarArticulos_ResumeYExpideLoLeido()
        Using b As New Base027
            Datos(b)
            Dim lv = "", res = "", log = ""
            b.Dialogos.Acciones("FrmOpLectorExpComprArticulos") =
                Sub(f)
                    Leer(f, Id1, Id2, Desconocido)
                    ' LV lists each reading with its article. The unknown Id is listed with an
                    ' empty article.
                    lv = String.Join("|", CType(Base027.Ctl(f, "LV"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text))
                    ' LVRES counts the readings by article: 2 of LE1, and 1 with no article for
                    ' the unknown Id.
                    res = String.Join("|", CType(Base027.Ctl(f, "LVRES"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(2).Text))
                    ' F3 (ACEPTAR Y EXPEDIR) pressed in the reading box reaches the form's keys.
                    Dim t = CType(Base027.Ctl(f, "TId"), Control)
                    ' &H100 is the Windows key-down message, carrying F3 as its key code.
                    Dim m = Message.Create(t.Handle, &H100, New IntPtr(Keys.F3), IntPtr.Zero)
                    GetType(Control).GetMethod("ProcessKeyMessage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t, {m})
                End Sub
            b.Dialogos.Acciones("FrmOpLector") = Sub(f)
                                                     Leer(f, "EC")
                                                     Base027.Clic(Base027.Ctl(f, "BComprobarArticulos"))
                                                     log = Items(f, "LId")
                                                     ' Cerrar's handler is called directly so that
                                                     ' FrmOpLector closes after Comprobar articulos
                                                     ' returns.
                                                     Base027.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            ' The path of INICIAR:EXPEDICION:LECTOR.
            Assert.True(b.ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector("", False))
            Assert.Equal(Id1 & "=LE1|" & Id2 & "=LE1|" & Desconocido & "=", lv)
            Assert.Equal("LE1=2|=1", res)
            ' Both boxes read and accepted with F3 are now in state C.
            Assert.Equal("2", b.Valor("SELECT COUNT(*) FROM ELEM_RECEPCION WHERE ID LIKE '261215003%' AND ESTADO='C'"))
            Assert.Contains("NO PROCESADO: " & Desconocido, log)
        End Using
    End Sub

    <Fact>
    Public Sub PaletizadoAutomatico_CierraElPaleLlenoYRechazaIdDesconocido()
        Using b As New Base027
            Datos(b)
            ' The pallet counter and the SSCC prefix, as the program asks them the first time.
            If b.Valor("SELECT COUNT(*) FROM TB_CONTADORES WHERE Tipo='PL'") = "0" Then b.Sql("INSERT INTO TB_CONTADORES (Tipo, Empresa, Delegacion, Ejercicio, Serie, Numero) VALUES ('PL', '" & b.ST.Core.Sistema.Empresa.Codigo & "', '" & b.ST.Core.Sistema.Empresa.Delegacion & "', '" & b.ST.Core.DimeFecha(False).Year & "', 'PL', 0)")
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='PrefijoPalet_8Dig'")
            ' The 8-digit prefix is stored and the flag raised, so the pallet codes are built from
            ' it.
            b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('PrefijoPalet_8Dig', '38400000', '*', '*', '*')")
            b.ST.Core.IniciarParametros = True
            Dim numero = ""
            b.Dialogos.Acciones("FrmOpLectorPaletizadoAutomatico") = Sub(f)
                                                                         Leer(f, Id1, Id2)
                                                                         ' The open-pallet number is read after the two
                                                                         ' boxes. Empty means the full pallet has already
                                                                         ' been closed.
                                                                         numero = CType(Base027.Ctl(f, "LNumeroTotal"), Control).Text
                                                                         Leer(f, Desconocido)
                                                                         f.Close()
                                                                     End Sub
            b.Dialogos.Acciones("FrmOpLector") = Sub(f)
                                                     Leer(f, "PA")
                                                     Base027.Llamar(f, "BCerrar_Click", Nothing, EventArgs.Empty)
                                                 End Sub
            Assert.True(b.ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector("", False))
            Dim palet = b.Valor("SELECT COD_PALET FROM ELEM_RECEPCION WHERE ID='" & Id1 & "'")
            ' Both boxes carry the same 18-character pallet code, the length of an SSCC.
            Assert.Equal(18, palet.Length)
            Assert.Equal(palet, b.Valor("SELECT COD_PALET FROM ELEM_RECEPCION WHERE ID='" & Id2 & "'"))
            ' The second box filled the pallet (2 boxes of LE1): it was closed, no pallet is open.
            Assert.Equal("", numero)
            Assert.Contains(b.Dialogos.Vistos, Function(v) v.Contains("ID: " & Desconocido & " NO ENCONTRADO"))
        End Using
    End Sub

End Class
