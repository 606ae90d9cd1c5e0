Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' What the tests of 027 share besides Base027: the user's answers to the program's dialogs (set
''' in Dialogos.Acciones before the click that opens them) and the reading of its screens.
''' </summary>
Public Module Respuestas

    ' A text prompt (VB's InputBox or SW's XF_Inputbox) answered (its default kept when texto is
    ' Nothing) and accepted.
    Public Sub Responder(w As Form, texto As String)
        If texto IsNot Nothing Then CerradorDialogos.Todos(w).OfType(Of TextBox).First.Text = texto
        If w.AcceptButton IsNot Nothing Then w.AcceptButton.PerformClick() Else w.DialogResult = DialogResult.OK
    End Sub

    ' The next input boxes (XF_Inputbox) answered in turn, one text each.
    Public Sub Responder(b As Base027, ParamArray textos() As String)
        b.Dialogos.Acciones("XF_Inputbox") = Sub(x)
                                                 If textos.Length > 1 Then Responder(b, textos.Skip(1).ToArray)
                                                 DirectCast(Base027.Ctl(x, "TRespuesta"), TextBox).Text = textos(0)
                                                 Base027.Clic(Base027.Ctl(x, "BAceptar"))
                                             End Sub
    End Sub

    ' A selection grid (FGridLista: third-party, type, master and label pickers) answered with the
    ' row holding a code in any column.
    Public Sub ElegirEnLista(b As Base027, codigo As String)
        b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                Dim fila = Enumerable.Range(0, v.RowCount).FirstOrDefault(Function(i) v.GetDataRow(i).ItemArray.Any(Function(c) c.ToString = codigo))
                                                v.ClearSelection()
                                                v.FocusedRowHandle = fila
                                                v.SelectRow(fila)
                                                Base027.Llamar(f, "PulsarAceptar")
                                            End Sub
    End Sub

    ' The selection grid of a master (FGridLista) answered with the row whose first column is the code.
    Public Sub ElegirCodigo(b As Base027, codigo As String)
        b.Dialogos.Acciones("FGridLista") = Sub(f)
                                                Dim v = DirectCast(Base027.Ctl(f, "_StrGrid"), DorraLor.XtraGridManager).GridV
                                                Dim fila = Enumerable.Range(0, v.RowCount).First(Function(i) v.GetDataRow(i)(0).ToString = codigo)
                                                v.ClearSelection()
                                                v.FocusedRowHandle = fila
                                                v.SelectRow(fila)
                                                Base027.Llamar(f, "PulsarAceptar")
                                            End Sub
    End Sub

    ' A pick list (SW's FSeleccion) answered with the row the filter typed in its search box leaves.
    Public Sub Elegir(b As Base027, filtro As String)
        b.Dialogos.Acciones("FSeleccion") = Sub(s)
                                                DirectCast(Base027.Ctl(s, "TFiltro"), Control).Text = filtro
                                                Base027.Llamar(s, "Aceptar")
                                                s.DialogResult = DialogResult.OK
                                            End Sub
    End Sub

    ' A list window (FGrDatos) answered with the row of a code.
    Public Sub ElegirEnDatos(b As Base027, codigo As String)
        b.Dialogos.Acciones("FGrDatos") = Sub(g)
                                              Dim lv = DirectCast(Base027.Ctl(g, "LV"), ListView)
                                              lv.Items.Cast(Of ListViewItem).First(Function(x) x.Text = codigo).Selected = True
                                              Base027.Clic(Base027.Ctl(g, "TSB_Seleccionar"))
                                          End Sub
    End Sub

    ' The calendar (FrmPreguntarFecha) answered with a date.
    Public Sub Fecha(b As Base027, dia As Date)
        b.Dialogos.Acciones("FrmPreguntarFecha") = Sub(f)
                                                       DirectCast(Base027.Ctl(f, "TFecha"), Control).Text = Format(dia, "d")
                                                       f.DialogResult = DialogResult.OK
                                                   End Sub
    End Sub

    ' Types a value in a cell of a lines grid as the user does (the new row included), then moves
    ' to another cell of the row.
    Public Sub Teclear(g As DataGridView, fila As Integer, col As Integer, texto As String)
        g.CurrentCell = g(col, fila)
        ' Mono's grid puts its first current cell on column 0 whatever is asked: the user's click again.
        If g.CurrentCell.ColumnIndex <> col Then g.CurrentCell = g(col, fila)
        g.BeginEdit(True)
        g.EditingControl.Text = texto
        g.NotifyCurrentCellDirty(True)
        g.CurrentCell = g(If(col = 4, 2, 4), g.CurrentCell.RowIndex)
        Base027.Pausa(50)
    End Sub

    ' The text of a control or item of a form by its name.
    Public Function Texto(f As Object, nombre As String) As String
        Return CStr(Base027.Ctl(f, nombre).Text)
    End Function

    ' A control of a form by its name.
    Public Function Ctrl(f As Form, nombre As String) As Control
        Return DirectCast(Base027.Ctl(f, nombre), Control)
    End Function

    Public Sub Escribir(f As Object, campo As String, texto As String)
        DirectCast(Base027.Ctl(f, campo), Control).Text = texto
    End Sub

    ' Leaving a box, as Tab does (its Leave event).
    Public Sub Salir(c As Control)
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The grid of a list (its GridView1), and that grid with all its rows selected.
    Public Function Vista(l As Form) As GridView
        Return DirectCast(Base027.Ctl(l, "GridView1"), GridView)
    End Function

    Public Function Todas(l As Form) As GridView
        Dim g = Vista(l)
        g.SelectAll()
        Return g
    End Function

    ' Until the default printer has completed the given number of jobs (30 s at the most).
    Public Sub Esperar(trabajos As Integer)
        Dim fin = Now.AddSeconds(30)
        Do While Base027.Trabajos() < trabajos AndAlso Now < fin
            Base027.Pausa(500)
        Loop
    End Sub

    ' TB_CONFIG values for every user and workstation (Nothing deletes them), read again.
    Public Sub Parametros(b As Base027, ParamArray pv()() As String)
        For Each p In pv
            b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='" & p(0) & "'")
            If p(1) IsNot Nothing Then b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('" & p(0) & "', '" & p(1) & "', '*', '*', '*')")
        Next
        b.ST.Core.IniciarParametros = True
    End Sub

    ' A3's system and company databases made anew from the A3ERP stand-in's scripts (GO between
    ' batches), the program's A3 company and database (Opciones › Parámetros) pointing at them and
    ' read again as a new session does; the company database, for the test's rows.
    Public Function A3(b As Base027) As SW.__DB
        Dim db As SW.__DB = Nothing
        For Each d In {("A3ERP", {"A3ERP.Sistema.sql", "A3ERP.Datos.sql"}), ("A3EMP1", {"A3ERP.Empresa.sql"})}
            IO.File.Delete(IO.Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), d.Item1 & ".db"))
            db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=" & d.Item1, d.Item1)
            For Each archivo In d.Item2
                For Each t In Text.RegularExpressions.Regex.Split(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, archivo)), "^\s*GO\s*$|;[ \t]*\r?$", Text.RegularExpressions.RegexOptions.Multiline)
                    t = Text.RegularExpressions.Regex.Replace(t, "^\s*--.*$", "", Text.RegularExpressions.RegexOptions.Multiline).Trim
                    If t <> "" Then db.EjecutarSql(t, False)
                Next
            Next
            db.Conexion.Close()
        Next
        For Each p In {("NexusEmpresa", "1"), ("NexusCadenaConexion", "server=(local);database=A3EMP1")}
            b.Sql("DELETE FROM TB_CONFIG WHERE PARAMETRO='" & p.Item1 & "'")
            b.Sql("INSERT INTO TB_CONFIG (PARAMETRO,VALOR,USUARIO,PUESTO,PERFIL) VALUES ('" & p.Item1 & "','" & p.Item2 & "','*','*','*')")
        Next
        b.ST.Core.IniciarParametros = True
        Return db
    End Function

    ' The third-party list (FTercerosLista) filtered to one code, showing its one row.
    Friend Function ListaTerceros(b As Base027, cod As String) As StrTrazabilidad.FTercerosLista
        Dim f = b.Mostrar(New StrTrazabilidad.FTercerosLista)
        f.CoBloqueo.SelectedIndex = 2
        f.TFiltro.Text = cod
        Base027.Llamar(f, "RellenaLV")
        Assert.Equal(1, f.GridView2.RowCount)
        Return f
    End Function

    ' Two closed notes of a customer (FacturacionTests' set-up), the first invoiced by the program,
    ' and the invoice list opened from FMain on that customer.
    Public Function ListaFacturas(b As Base027, cliente As String, ByRef albs As String(), ByRef fra As String) As Form
        ' A list or invoice that an earlier test left open is not the one this test opens.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is StrTrazabilidad.FFrasLista OrElse TypeOf x Is StrTrazabilidad.FFra).ToArray
            f.Close()
        Next
        Dim m = b.Mostrar(New LorvaRa.FMain)
        albs = DirectCast(GetType(FacturacionTests).GetMethod("DosAlbaranes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {b, cliente}), String())
        fra = StrTrazabilidad.StrT.Doc.AlbV.GenerarFactura(albs(0))
        Assert.NotEqual("", fra)
        Base027.Clic(Base027.Ctl(m, "VentasFraLista"))
        Dim l = Base027.Abierto("FFrasLista")
        DirectCast(Base027.Ctl(l, "TTercero"), TextBox).Text = cliente
        Base027.Clic(Base027.Ctl(l, "TSB_RehacerLista"))
        Return l
    End Function

    ' Workstation 001's TCP label printer, started on a port of the test: what one connection sends.
    Public Function Etiquetadora(b As Base027, impresora As Net.Sockets.TcpListener) As Threading.Tasks.Task(Of String)
        impresora.Start()
        b.Sql("UPDATE TB_ETIQ_PUESTOS SET Serie_Puerto='" & DirectCast(impresora.LocalEndpoint, Net.IPEndPoint).Port & "' WHERE Puesto='001'")
        b.ST.Core.Utilidades.Etiquetado.CargarDatoEtiquetadora(0)
        Return Threading.Tasks.Task.Run(Function()
                                            Using c = impresora.AcceptTcpClient(), r As New IO.StreamReader(c.GetStream())
                                                Return r.ReadToEnd()
                                            End Using
                                        End Function)
    End Function

    ' A report of one section on a table (alias C) showing one field.
    Public Sub Informe(b As Base027, codigo As String, tabla As String, campo As String)
        Assert.True(DrameZa.ControlImpresion.ComprobarEstructura(b.ST.Core.dbE))
        For Each t In {"ZI_INFORMES", "ZI_SECCIONES", "ZI_OBJETOS"}
            b.Sql("DELETE FROM " & t & " WHERE INFORME='" & codigo & "'")
        Next
        b.Sql("INSERT INTO ZI_INFORMES (INFORME, NOMBRE, CAPITULO, N_COPIAS, X_INI, Y_INI, COEF_X, COEF_Y, MOTOR) VALUES ('" & codigo & "', 'Informe " & codigo & "', 'Varios', 1, 0, 0, 1, 1, 'DX')")
        b.Sql("INSERT INTO ZI_SECCIONES (INFORME, SECCION, NOMBRE, ORDEN_SECCION, PAGINAS, LINEAS, SALTO_LINEA, Y_INI, CAMPOS, TABLAS, ORDEN, LIN_SALTA_PAG) VALUES ('" & codigo & "', 1, 'Cabecera', 1, 'N', 1, 0.6, 1, 'C." & campo & "', '" & tabla & " C', 'C." & campo & "', 1)")
        b.Sql("INSERT INTO ZI_OBJETOS (INFORME, SECCION, OBJETO, ORDEN, TIPO, VALOR, X1, Y1, X2, Y2) VALUES ('" & codigo & "', 1, 1, 1, 'C', '" & campo & "', 1, 0, 0, 0)")
    End Sub

' A StrSincro template into EMP2: one section copying every field of the query's rows into a table, by its keys.
    Public Sub PlantillaSincro(b As Base027, codigo As String, nombre As String, campos As String, tablas As String, destino As String, claves As String)
        Dim db = b.ST.Core.dbE
        Assert.True(StrSincro.ClSincro.ComprobarEstructura(db))
        For Each t In {"ZS_SINCRO_CAB", "ZS_SINCRO_SECC", "ZS_SINCRO_OBJ"}
            b.Sql("DELETE FROM " & t & " WHERE CODIGO='" & codigo & "'")
        Next
        db.NuevoRegistro("ZS_SINCRO_CAB", {"CODIGO", "NOMBRE", "CONEX_TIPO", "DEST_TIPO", "DEST_CADENA", "COMPROBAR_EXISTE", "DUPL_REEMPLAZAR"},
                         {codigo, nombre & " a EMP2", 0, 1, "server=(local);database=Empresa2", True, True})
        db.NuevoRegistro("ZS_SINCRO_SECC", {"CODIGO", "SECCION", "NOMBRE", "ORDEN", "TIPO", "CAMPOS1", "TABLAS", "TABLA_DESTINO", "TIPO_DATOS", "CAMPOS_CLAVE_OR", "CAMPOS_CLAVE_DS"},
                         {codigo, 1, nombre, 1, "N", campos, tablas, destino, "L", claves, claves})
        db.NuevoRegistro("ZS_SINCRO_OBJ", {"CODIGO", "SECCION", "OBJETO", "ORDEN", "CAMPO_ORIGEN", "TIPO"}, {codigo, 1, 1, 1, "*", "C"})
    End Sub

End Module
