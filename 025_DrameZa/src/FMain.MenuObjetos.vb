' Menu and toolbar handlers for the report designer form edit the report in the database, then
' reload and redraw it. The report rows live in the ZI_INFORMES, ZI_SECCIONES, ZI_OBJETOS,
' ZI_TABLAS, ZI_ESTILOS and ZI_VARIABLES tables, which are filtered by Infor.DimeCondicionInforme
' plus a section and object number. The shared form state is Infor, _SeccionActual, _haySeleccion
' and _IndiceUltimoObjeto, along with the TSeccion text box. Handlers that change object rows then
' rebuild Infor or call LeerDatosObjetos before DibujarInforme, so the drawing matches the
' database.
Imports SL

Imports SW
Imports SL.Datos
Imports SW.Util
Imports DorraLor
Imports StrExtensiones

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region " Declaraciones "

#End Region


    ''' <summary>
    ''' Pastes objects from clipboard text laid out as line-feed separated fields. The first field
    ''' is the source report code and the second is the source section number. Each remaining field
    ''' is one object number, whose rows are copied into the current report's current section.
    ''' </summary>
    Private Sub MeEdPegar_Click(sender As Object, e As EventArgs) Handles MeEdPegar.Click, BPegar.Click
        Dim numCopiados As Integer = 0
        Try
            ' This holds the new object numbers so the pasted copies can be selected after the
            ' reload. Slots 1 to 1000 are used and slot 0 stays empty.
            Dim AdO As Integer() = New Integer(1000) {}


            Dim datos As String = My.Computer.Clipboard.GetText()
            ' Empty clipboard text skips the copy, but the report is still reloaded and redrawn
            ' below.
            If datos <> "" Then
                Dim informe As String = VCad(datos, vbLf)
                Dim elnombre As String = _db.DimeValorCampo("SELECT NOMBRE FROM ZI_INFORMES WHERE INFORME=" & _db.SQL.PonComillas(informe))
                If elnombre <> "" Then
                    ' VCad is called again here, so this reads the next field after the report
                    ' code rather than the same one.
                    Dim seccion As Integer = VCad(datos, vbLf).A_Integer
                    If seccion > 0 Then
                        Dim Cond As String = "INFORME=" & _db.SQL.PonComillas(informe) & " AND SECCION=" & seccion

                        Dim ElNomSec As String = _db.DimeValorCampo("SELECT NOMBRE FROM ZI_SECCIONES WHERE " & Cond)
                        If ElNomSec <> "" Then
                            ' BIEN
                            Dim Objeto As Integer

                            ' Cond is reused from here on to describe the paste target, which is
                            ' the open report and _SeccionActual, rather than the source section
                            ' it described above.
                            Cond = Infor.DimeCondicionInforme("") & " AND SECCION=" & _SeccionActual

                            ' The loop goes on while text remains, so it relies on each VCad call
                            ' shortening datos.
                            Do While Len(datos) > 0
                                Objeto = VCad(datos, vbLf).A_Integer

                                ' The next free object number is taken as the highest in the
                                ' target section plus one. It is recomputed on each pass, so
                                ' pasting two objects into a section whose top number is 7 gives
                                ' them 8 and 9.
                                Dim ObjetoNuevo As Integer = _db.DimeValorCampo("SELECT OBJETO FROM ZI_OBJETOS WHERE " & Cond & " ORDER BY OBJETO DESC").A_Integer + 1

                                Dim consulta As String = "SELECT * FROM ZI_OBJETOS WHERE INFORME=" & _db.SQL.PonComillas(informe) & " AND SECCION=" & seccion & " AND OBJETO=" & Objeto & " ORDER BY ORDEN,OBJETO"
                                ' This reads the source object's rows from the source report and
                                ' section, not from the target.
                                Dim da As DataTable = _db.DataTable(consulta, Nothing, "Table", False)
                                If da Is Nothing OrElse da.Rows.Count = 0 Then
                                    MsgBox("No se encontró el objeto " & Objeto)
                                Else
                                    For Each Reg As DataRow In da.Rows
                                        ' The statement starts with empty column and value lists,
                                        ' and each ColocarCampoINSERT call adds one column. The
                                        ' last argument is True for text columns and False for
                                        ' numeric ones.
                                        consulta = "INSERT INTO ZI_OBJETOS () VALUES ()"
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "INFORME", Infor.Informe, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "SECCION", Format(_SeccionActual, ""), False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "OBJETO", Format(ObjetoNuevo, ""), False)

                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "ORDEN", Reg("ORDEN").ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "TIPO", Reg("TIPO").ToString, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "VALOR", Reg("VALOR").ToString, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "FORMATO", Reg("FORMATO").ToString, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "ESTILO", Reg("ESTILO").ToString, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "SQL", Reg("SQL").ToString, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "LONG_CM", _db.SQL.A_Numero(_db.A_Double(Reg("LONG_CM"))), False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "ALINEACION", Reg("ALINEACION").ToString, True)
                                        ' Each corner is shifted by 0.2 so the copy does not sit
                                        ' exactly on the original. For example, X1 = 3.0 becomes
                                        ' 3.2.
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "X1", _db.SQL.A_Numero(_db.A_Double(Reg("X1")) + 0.2), False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "Y1", _db.SQL.A_Numero(_db.A_Double(Reg("Y1")) + 0.2), False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "X2", _db.SQL.A_Numero(_db.A_Double(Reg("X2")) + 0.2), False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "Y2", _db.SQL.A_Numero(_db.A_Double(Reg("Y2")) + 0.2), False)

                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "GROSOR", Reg("GROSOR").ToString, False)
                                        ' Math.Abs turns a stored -1 (Visual Basic True) into 1,
                                        ' so this flag and the ones below are written as 0 or 1.
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "OMITIR_CERO", Math.Abs(_db.A_Integer(Reg("OMITIR_CERO"))).ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "COLOR", Reg("COLOR").ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "COLOR_NEG", Reg("COLOR_NEG").ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "DESP_SUBSECCION", Math.Abs(_db.A_Integer(Reg("DESP_SUBSECCION"))).ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "COND_IMPR", Reg("COND_IMPR").ToString, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "AJUSTAR", Math.Abs(_db.A_Integer(Reg("AJUSTAR"))).ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "COPIA", Reg("COPIA").ToString, True)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "MULTILINEA", Math.Abs(_db.A_Integer(Reg("MULTILINEA"))).ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "SOLO_PRIMERA_LINEA", Math.Abs(_db.A_Integer(Reg("SOLO_PRIMERA_LINEA"))).ToString, False)
                                        consulta = _db.SQL.ColocarCampoINSERT(consulta, "SOLO_ULTIMA_LINEA", Math.Abs(_db.A_Integer(Reg("SOLO_ULTIMA_LINEA"))).ToString, False)

                                        ' A nonzero result counts as a successful insert. On
                                        ' failure the SQL is shown and the remaining rows are
                                        ' still tried.
                                        If _db.EjecutarSql(consulta, False) <> 0 Then
                                            numCopiados += 1
                                            If Not numCopiados > UBound(AdO) Then
                                                AdO(numCopiados) = ObjetoNuevo
                                            End If
                                        Else
                                            MsgBox("Fallo al pegar" & vbLf & consulta)
                                        End If
                                    Next
                                End If
                            Loop

                        Else
                            MsgBox("No se ha encontrado la seccion: " & informe & "   " & seccion)
                        End If


                    Else
                        MsgBox("Datos del portapapeles sin nº de sección")
                    End If
                Else
                    MsgBox("No se ha encontrado el informe " & informe)
                End If
            End If

            ' Infor is rebuilt from the database so the inserted rows exist in ColSecciones before
            ' they are selected.
            Infor = New __Informe(_db, Infor.Informe, "", Nothing, False)
            ' iteracion muestra
            For ab As Integer = 1 To numCopiados
                ' Objects are keyed by section and object number joined with "~", and sections by
                ' "S" plus the number.
                Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_SeccionActual & "~" & AdO(ab)).Seleccionado = True
                _haySeleccion = True
            Next
            DibujarInforme(_SeccionActual, DibujarTodo, True)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' When more than one object is selected, this asks for a style name and writes it to every
    ''' selected object. Otherwise it opens the property editor of the last object clicked.
    ''' </summary>
    Private Sub MeObjPropiedades_Click(sender As Object, e As EventArgs) Handles MeObjPropiedades.Click
        Dim num As Integer
        Try
            If _haySeleccion AndAlso NumeroObjetosSeleccionados() > 1 Then
                Dim cond As String = InputBox("ESTILO DE LA SELECCION:")
                ' An empty reply skips the update, but the count message (0) and the reload still
                ' run.
                If cond <> "" Then
                    For i As Integer = 1 To Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count
                        With Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Item(i)
                            If .Seleccionado Then
                                Dim conin As String = "UPDATE ZI_OBJETOS SET ESTILO=" & cond.SQL_EntreComillas("'") & " WHERE " & Infor.DimeCondicionInforme("") & " AND SECCION=" & _SeccionActual & " AND OBJETO=" & .Objeto
                                If _db.EjecutarSql(conin, False) <> 0 Then
                                    num += 1
                                End If
                            End If
                        End With
                    Next
                End If
                MsgBox(num & " OBJETOS AFECTADOS")
                ' The objects of the section are reloaded so the new ESTILO values show in the
                ' redraw.
                Infor.LeerDatosObjetos(False, _SeccionActual, Nothing)
                DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, False)
            Else
                If _IndiceUltimoObjeto > 0 Then
                    Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto).MostrarPropiedades()
                    DibujarInforme(_SeccionActual, DibujarTodo, False)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the neighbouring section of the open report. Tipo 1 picks the highest section below
    ''' Actual and Tipo 2 the lowest above it. With sections 10, 20 and 30 and Actual = 20, Tipo 1
    ''' gives 10 and Tipo 2 gives 30. The result is written to TSeccion and returned. When nothing
    ''' is found, or on error, the function ends without a Return and yields 0.
    ''' </summary>
    Function CambiarSeccionFlechas(ByRef Actual As Integer, ByRef Tipo As Short) As Integer
        Try
            Dim cond, ord As String
            ord = ""
            cond = Infor.DimeCondicionInforme("")
            If Tipo = 1 Then
                cond &= " AND SECCION<" & Actual
                ord = "SECCION DESC"
            ElseIf Tipo = 2 Then
                cond &= " AND SECCION>" & Actual
                ord = "SECCION"
            End If
            cond = "SELECT SECCION FROM ZI_SECCIONES WHERE " & cond & " ORDER BY " & ord
            Dim var As String = _db.DimeValorCampo(cond)
            If var <> "" Then
                TSeccion.Text = var
                Return CInt(var)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub MeClonar_Click(sender As Object, e As EventArgs) Handles MeClonar.Click
        Try

            ' Cloning needs an open report, because its code is the source of the copy.
            If Infor Is Nothing Then
                MsgBox("No hay un informe abierto")
                Exit Sub
            End If

            Dim CodFinal As String = InputBox("Código de la copia del informe:")
            If CodFinal <> "" Then
                'comprobar que no exista
                Dim dc As Object() = _db.DimeValorCampos("SELECT NOMBRE FROM ZI_INFORMES WHERE INFORME=" & _db.SQL.PonComillas(CodFinal))
                If dc Is Nothing Then
                Else
                    MsgBox("EL INFORME " & dc(0).ToString & " YA TIENE EL CODIGO " & CodFinal)
                    Exit Sub
                End If

                ' The report is copied within the same database, so the same connection is passed
                ' as both source and target.
                If TraspasarInforme(_db, _db, Infor.Informe, CodFinal, Nothing) Then
                    InformeCerrar()
                    MsgBox("Se abrirá el informe creado: " & CodFinal)
                    Call InformeAbrir(Infor, CodFinal, "")
                End If
            End If

        Catch ex As Exception
            Call MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Renames the open report's code in all six report tables inside one transaction. B begins it,
    ''' C commits it, and any exception rolls it back with R.
    ''' </summary>
    Private Sub MeCambiarCodigo_Click(sender As Object, e As EventArgs) Handles MeCambiarCodigo.Click
        Try
            Dim CodFinal As String = InputBox("Código final del informe")
            If CodFinal <> "" Then
                Dim dc As Object() = _db.DimeValorCampos("SELECT NOMBRE FROM ZI_INFORMES WHERE INFORME=" & _db.SQL.PonComillas(CodFinal))
                If dc IsNot Nothing Then
                    MsgBox("EL INFORME " & dc(0).ToString & " YA TIENE EL CODIGO " & CodFinal)
                    Exit Sub
                End If
                _db.Transaccion("B")
                ' Cond is built once, before any update, from the report as it stood, so every
                ' UPDATE matches the old code.
                Dim Cond As String = Infor.DimeCondicionInforme("")
                _db.EjecutarSql("UPDATE ZI_INFORMES SET INFORME=" & _db.SQL.PonComillas(CodFinal) & " WHERE " & Cond, False)
                _db.EjecutarSql("UPDATE ZI_TABLAS SET INFORME=" & _db.SQL.PonComillas(CodFinal) & " WHERE " & Cond, False)
                _db.EjecutarSql("UPDATE ZI_ESTILOS SET INFORME=" & _db.SQL.PonComillas(CodFinal) & " WHERE " & Cond, False)
                _db.EjecutarSql("UPDATE ZI_SECCIONES SET INFORME=" & _db.SQL.PonComillas(CodFinal) & " WHERE " & Cond, False)
                _db.EjecutarSql("UPDATE ZI_OBJETOS SET INFORME=" & _db.SQL.PonComillas(CodFinal) & " WHERE " & Cond, False)
                _db.EjecutarSql("UPDATE ZI_VARIABLES SET INFORME=" & _db.SQL.PonComillas(CodFinal) & " WHERE " & Cond, False)
                _db.Transaccion("C")
                ' Infor is rebuilt under the new code only after the commit.
                Infor = New __Informe(_db, CodFinal, "", Nothing, False)
            End If
        Catch ex As Exception
            _db.Transaccion("R")
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub MeDatosOrigen_Click(sender As Object, e As EventArgs) Handles MeDatosOrigen.Click
        Try
            If Not Infor Is Nothing Then
                ' This opens a record editor on just the INFORME and CONEXION columns of the open
                ' report's row.
                Dim cons As String = "SELECT INFORME,CONEXION FROM ZI_INFORMES WHERE " & Infor.DimeCondicionInforme("")
                Dim objeto As New FEdRegistro
                objeto.EditarRegistro(_db, cons, "Editar registro", Nothing)
                objeto.Dispose()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeInformeNuevo_Click(sender As Object, e As EventArgs) Handles MeInformeNuevo.Click, BInformeNuevo.Click
        InformeNuevo()
    End Sub

    ''' <summary>
    ''' Inserts an object of the given type letter, then redraws the section whose number is shown
    ''' in TSeccion.
    ''' </summary>
    Private Function CrearObjeto(Tipo As String, Optional ByVal Valor As String = "") As Boolean
        Try
            InsertarObjeto(Tipo, Valor)
            DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, False)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Each toolbar button shares a handler with its menu item. Both pass a one-letter object type
    ''' to CrearObjeto.
    ''' </summary>
    Private Sub BObjLinea_Click(sender As Object, e As EventArgs) Handles BObjLinea.Click, _MeObjNuevo_0.Click
        CrearObjeto("L")
    End Sub


    Private Sub BObjMarco_Click(sender As Object, e As EventArgs) Handles BObjMarco.Click, _MeObjNuevo_1.Click
        CrearObjeto("M")
    End Sub

    Private Sub BObjPagina_Click(sender As Object, e As EventArgs) Handles BObjPagina.Click, _MeObjNuevo_7.Click
        CrearObjeto("P")
    End Sub

    Private Sub BObjSql_Click(sender As Object, e As EventArgs) Handles BObjSql.Click, _MeObjNuevo_6.Click
        CrearObjeto("S")
    End Sub

    Private Sub BObjTexto_Click(sender As Object, e As EventArgs) Handles BObjTexto.Click, _MeObjNuevo_4.Click
        CrearObjeto("T")
    End Sub

    Private Sub BObjImagen_Click(sender As Object, e As EventArgs) Handles BObjImagen.Click, _MeObjNuevo_2.Click
        CrearObjeto("I")
    End Sub

    Private Sub BObjFecha_Click(sender As Object, e As EventArgs) Handles BObjFecha.Click, _MeObjNuevo_3.Click
        CrearObjeto("F")
    End Sub

    Private Sub BObjCampo_Click(sender As Object, e As EventArgs) Handles BObjCampo.Click, _MeObjNuevo_5.Click
        CrearObjeto("C")
    End Sub

    Private Sub MeBorrarInforme_Click(sender As Object, e As EventArgs) Handles MeBorrarInforme.Click
        InformeBorrar()
    End Sub

    ''' <summary>
    ''' The return value is not needed, because CambiarSeccionFlechas writes the new section into
    ''' TSeccion itself.
    ''' </summary>
    Private Sub BSeccionFlechaIzq_Click(sender As Object, e As EventArgs) Handles BSeccionFlechaIzq.Click
        Dim actual As Integer = TSeccion.Text.A_Integer
        CambiarSeccionFlechas(actual, 1)
    End Sub

    Private Sub BSeccionFlechaDer_Click(sender As Object, e As EventArgs) Handles BSeccionFlechaDer.Click
        Dim actual As Integer = TSeccion.Text.A_Integer
        CambiarSeccionFlechas(actual, 2)
    End Sub

    Private Sub MeSeccPropiedades_Click(sender As Object, e As EventArgs) Handles MeSeccPropiedades.Click, BSeccionPropiedades.Click
        Try
            If _SeccionActual > 0 Then
                Dim objeto As New FrmSeccion(Infor, _SeccionActual)
                objeto.ShowDialog()
                objeto.Dispose()
                ' The report is rebuilt with its current print condition and variables kept, so
                ' changes made in the section dialog are read back.
                Infor = New __Informe(_db, Infor.Informe, Infor.condicionImpresion, Infor.Variables, False)
                DibujarInforme(_SeccionActual, DibujarTodo, False)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeSeccNueva_Click(sender As Object, e As EventArgs) Handles MeSeccNueva.Click, BSeccionNueva.Click
        Try
            Dim objeto As New FrmSeccion(Infor, 0)
            objeto.ShowDialog()
            objeto.Dispose()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MeSeccBorrar_Click(sender As Object, e As EventArgs) Handles MeSeccBorrar.Click
        Try
            If _SeccionActual > 0 Then
                ' TSeccion is cleared only when BorrarSeccion reports success.
                If BorrarSeccion(_SeccionActual, False) Then
                    TSeccion.Text = ""
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub MeObjLista_Click(sender As Object, e As EventArgs) Handles MeObjLista.Click
        Try
            ' A blank type lists every object in the section. Otherwise only rows of that TIPO are
            ' listed.
            Dim tip As String = InputBox("Tipo de objeto:")
            If tip <> "" Then
                tip = "  AND TIPO=" & _db.SQL.PonComillas(tip)
            End If
            ' The section comes from TSeccion's text, not from _SeccionActual.
            Dim cons As String = "SELECT * FROM ZI_OBJETOS WHERE " & Infor.DimeCondicionInforme("") & " AND SECCION=" & TSeccion.Text.A_Integer & tip & " ORDER BY ORDEN"
            XtraGridManager.MostrarGrid_Edicion("Objetos de la sección " & TSeccion.Text, cons, _db, True, "ZI_Objetos", "Defecto", Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BInformeVariables_Click(sender As Object, e As EventArgs) Handles BInformeVariables.Click
        Try
            ' The aliases rename columns for the grid's headings. Descripcion is shown as
            ' Descripción and Ch_Requerido as Requerido.
            Dim con As String = "SELECT Informe,Orden,Descripcion Descripción,Tipo,Ch_Requerido Requerido,Formato,Origen,Valores_Posibles, Valor_Defecto FROM ZI_VARIABLES WHERE " & Infor.DimeCondicionInforme("") & " ORDER BY ORDEN"
            XtraGridManager.MostrarGrid_Edicion("Variables", con, _db, True, "ZI_Variables", "Defecto", Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected objects after one confirmation. With no selection, it deletes the last
    ''' clicked object instead. In both paths any linked resources are removed through _recursos
    ''' before the ZI_OBJETOS rows are deleted.
    ''' </summary>
    Private Sub MeObjBorrar_Click(sender As Object, e As EventArgs) Handles MeObjBorrar.Click
        Try
            If _haySeleccion Then
                If MsgBox("¿Desea borrar los objetos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Numero As Integer, cont As Integer
                    ' Only database rows are deleted inside this loop. The in-memory collection is
                    ' refreshed by LeerDatosObjetos after it.
                    For i As Integer = Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count To 1 Step -1
                        With Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Item(i)
                            If .Seleccionado Then
                                If _recursos IsNot Nothing Then
                                    _recursos.Borrar(Infor.Informe, _SeccionActual, .Objeto, 0)
                                End If
                                Dim Tit As String = "DELETE FROM ZI_OBJETOS WHERE " & Infor.DimeCondicionInforme("") & " AND SECCION=" & _SeccionActual & " AND OBJETO=" & .Objeto
                                If _db.EjecutarSql(Tit, False) <> 0 Then
                                    Numero += 1
                                End If
                            End If
                        End With
                    Next
                    ' Numero counts only the DELETE statements that reported a nonzero result.
                    MsgBox(Numero & " OBJETOS AFECTADOS")
                    Infor.LeerDatosObjetos(False, _SeccionActual, Nothing)
                    DibujarInforme(TSeccion.Text.A_Integer, DibujarTodo, False)
                End If
            Else
                If _IndiceUltimoObjeto > 0 Then
                    Dim NumObjeto As Integer
                    NumObjeto = Infor.ColSecciones("S" & _SeccionActual).ColObjetos(_IndiceUltimoObjeto).Objeto
                    If MsgBox("¿Desea borrar el objeto " & NumObjeto & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        If _recursos IsNot Nothing Then
                            _recursos.Borrar(Infor.Informe, _SeccionActual, NumObjeto, 0)
                        End If
                        Dim Tit As String = "DELETE FROM ZI_OBJETOS WHERE " & Infor.DimeCondicionInforme("") & " AND SECCION=" & _SeccionActual & " AND OBJETO=" & NumObjeto
                        If _db.EjecutarSql(Tit, False) <> 0 Then
                            DarMensaje("BORRADO")
                            Infor.LeerDatosObjetos(False, _SeccionActual, Nothing)
                            DibujarInforme(_SeccionActual, DibujarTodo, False)
                        Else
                            MsgBox("No se pudo borrar el objeto " & NumObjeto)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selection flag on every object of the current section and resets _haySeleccion.
    ''' It returns True when there is no current section and False if an exception occurs.
    ''' </summary>
    Private Function AnularSeleccion() As Boolean
        Try
            If Not _SeccionActual > 0 Then
                Return True
            End If

            For i As Integer = 1 To Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Count
                With Infor.ColSecciones("S" & _SeccionActual).ColObjetos.Item(i)
                    .Seleccionado = False
                End With
            Next
            _haySeleccion = False
            Return True
        Catch
            Return False
        End Try
    End Function

End Class
