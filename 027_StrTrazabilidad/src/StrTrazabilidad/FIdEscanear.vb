' A barcode-scanner form that links scanned element IDs to a chosen value (a partida, an operario
' or a lote), or conforms sales delivery notes by order code. MostrarPantalla stores the target
' table and field names, sets up labels and list columns for the operation, and opens the form
' modally. From then on, each Enter in TId sends the scan to ProcesarId. ProcesarId treats the
' scan as a command (CN, C0), as the value to associate, or as an ID to write. The current
' associate value lives in LAsociarAValor.Text, which is set by scans, by F3 selection or by
' generation, and AsociarId reads it when building its UPDATE. LV lists the processed entries and
' is what duplicate checks, label printing on close and copying work from; LContadorId counts
' successes until PonerACero clears both.
Imports PelvoTra
Imports StrSincro
Imports SW
Imports SW.Form
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FIdEscanear
    ''' <summary>
    ''' When the caller sets this, closing the form ends the whole application through End in
    ''' FormClosing.
    ''' </summary>
    Public FinalizarAlCerrar As Boolean
    Private _Operacion As TiposOperacion
    ''' <summary>
    ''' Table, key field and field to overwrite used by AsociarId, all set by MostrarPantalla;
    ''' ProcesarId switches mvarCampoId to ID_INICIAL for a second attempt when assigning operators.
    ''' </summary>
    Private mvarTablaId As String
    Private mvarCampoId As String
    Private mvarCampoAsociar As String
    ''' <summary>
    ''' When true, AsociarId reads the current value of mvarCampoAsociar before overwriting it, so
    ''' the list can show the previous value in its Anterior column.
    ''' </summary>
    Private _ComprobarAnterior As Boolean
    ''' <summary>
    ''' When true, AsociarId reads PESO_BRUTO-TARA for the element and adds it as a net weight
    ''' subitem.
    ''' </summary>
    Private _ColocarPeso As Boolean

    ''' <summary>
    ''' Lets the user pick the value to associate for the current operation. Depending on the
    ''' operation this is a grid of open partidas, a grid of operators or deboners, a free-text lote
    ''' prompt, or the repartidor selection screen, and the result goes into LAsociarAValor. Reached
    ''' from F3, PictF3 and BSeleccionar.
    ''' </summary>
    Private Function SeleccionarValor() As Boolean
        Try
            Select Case _Operacion
                Case TiposOperacion.FormarPartida
                    Dim f As New FGrDatos
                    f.MostrarLista(
                        _Sesion.Db,
                        "SELECT Codigo,Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbPartidas") & " WHERE FechaCierre IS NULL AND FechaFin IS NULL ORDER BY Codigo", "SELECCIONE PARTIDA",
                        False, False, True, True, False, Nothing)
                    ' An empty selection leaves the current partida unchanged.
                    Dim Partida As String = f.Seleccion
                    If Partida <> "" Then
                        LInfo.Text = "Partida seleccionada " & Partida
                        LAsociarAValor.Text = Partida
                    End If
                Case TiposOperacion.AsignarOperario
                    Dim f As New FGrDatos
                    f.MostrarLista(
                        _Sesion.Db,
                        "SELECT Cod_Personal,Nombre,Apellidos FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("Personal") & " WHERE CH_Operario=1 OR CH_DESHUESADOR=1 ORDER BY Cod_Personal", "SELECCIONE OPERARIO",
                        False, False, True, True, False, Nothing)
                    Dim Operario As String = f.Seleccion
                    If Operario <> "" Then
                        LInfo.Text = "Operario seleccionado " & Operario
                        LAsociarAValor.Text = Operario
                    End If
                Case FIdEscanear.TiposOperacion.EntradaEnAlmacenKj
                    Dim Lote As String = ""
                    ' The lote replaces the label only when the input box is accepted; unlike the
                    ' other cases, no info text is written.
                    If StrInputBox("LOTE", Lote, False, False, "", False, False, False, False) Then
                        LAsociarAValor.Text = Lote
                    End If
                Case FIdEscanear.TiposOperacion.ConformarAlbV
                    ' The returned repartidor is assigned without the empty check that the partida
                    ' and operario cases use.
                    Dim Repartidor = _ST.Core.Empresa.Personal.WinPantallaSeleccionarRepartidor(Nothing, False)
                    LAsociarAValor.Text = Repartidor

            End Select

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Only FormarPartida has a generator: ClPartidaT.Nueva creates a new partida code, which
    ''' becomes the associate value. For every other operation this only returns focus to the scan
    ''' box. Reached from BNuevo and from the CN scan command.
    ''' </summary>
    Private Function GenerarValor() As Boolean
        Try
            Select Case _Operacion
                Case TiposOperacion.FormarPartida
                    Dim Partida As String = ClPartidaT.Nueva
                    If Partida <> "" Then
                        LInfo.Text = "Partida generada " & Partida
                        LAsociarAValor.Text = Partida
                    End If
            End Select
            ' Focusing and selecting the scan box lets the next scan replace whatever text is left
            ' there.
            TId.Focus()
            TId.SelectAll()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Sub FIdEscanear_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' End terminates the process at once; the empty Catch keeps closing from ever showing
            ' an error.
            If FinalizarAlCerrar Then End
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FIdEscanear_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.LContadorId.Text = "0"
    End Sub
    ''' <summary>
    ''' Entry point for callers. It stores the table and field names, resets _ComprobarAnterior, and
    ''' adapts buttons, labels and LV columns to the operation, then blocks in ShowDialog for the
    ''' whole scan session. The LV columns must match the subitems added later, e.g. AsignarOperario
    ''' builds Id, Operario, Anterior and Neto because it sets both flags that make AsociarId add
    ''' those subitems. An operation outside the four cases shows a message and returns without
    ''' opening the form.
    ''' </summary>
    Public Function MostrarPantalla(
        Operacion As TiposOperacion,
        TablaId As String,
        CampoAsociar As String,
        CampoId As String) As Boolean
        Try
            _Operacion = Operacion
            mvarTablaId = TablaId
            mvarCampoId = CampoId
            mvarCampoAsociar = CampoAsociar
            _ComprobarAnterior = False

            Select Case _Operacion
                Case FIdEscanear.TiposOperacion.FormarPartida
                    BNuevo.Visible = True
                    BSeleccionar.Visible = True
                    BNuevo.Text = "&Nueva partida"
                    LAsociarATitulo.Text = "Partida:"
                    Me.Text = "Formación de partidas mediante lector"
                    LTitulo.Text = "Formación de partidas"
                    LV.Columns.Add("Id", 150, HorizontalAlignment.Left)
                    LV.Columns.Add("Partida", 150, HorizontalAlignment.Left)
                    LInfo.Text = "1.-Escanee partida o pulse F3 para seleccionar una existente" _
                        & vbCrLf & "2.- Escanee los ID a asociar a la partida"
                Case FIdEscanear.TiposOperacion.AsignarOperario
                    BNuevo.Visible = False
                    BSeleccionar.Visible = True
                    LAsociarATitulo.Text = "Operario:"
                    Me.Text = "Asignar operario mediante lector"
                    LTitulo.Text = "Asignar operario"
                    LV.Columns.Add("Id", 150, HorizontalAlignment.Left)
                    LV.Columns.Add("Operario", 100, HorizontalAlignment.Left)
                    LV.Columns.Add("Anterior", 100, HorizontalAlignment.Left)
                    LV.Columns.Add("Neto", 100, HorizontalAlignment.Right)
                    ' With both flags on, AsociarId reads the previous operator and the net
                    ' weight, filling the Anterior and Neto columns.
                    _ColocarPeso = True
                    _ComprobarAnterior = True
                    LInfo.Text = "1.-Escanee operario o pulse F3 para seleccionar" _
                        & vbCrLf & "2.- Escanee los ID a asociar al operario"
                Case FIdEscanear.TiposOperacion.EntradaEnAlmacenKj
                    BNuevo.Visible = False
                    BSeleccionar.Visible = False
                    LAsociarATitulo.Visible = True
                    LAsociarATitulo.Text = "LOTE:"
                    LAsociarAValor.Visible = True
                    PictF3.Visible = True
                    Me.Text = "Entrada en almacén de KJ"
                    StrPanelId.Text = "Lectura de IdContainer:"
                    LTitulo.Text = "Elementos que entran en almacén KJ"
                    LV.Columns.Add("Id", 150, HorizontalAlignment.Left)
                    LInfo.Text = "1.-Escanee la etiqueta con código barras grande (IdContainer)"
                Case FIdEscanear.TiposOperacion.ConformarAlbV
                    BNuevo.Visible = False
                    BSeleccionar.Visible = True
                    LAsociarATitulo.Text = "Repartidor (opcional):"
                    Me.Text = "Conformar albaranes de venta"
                    LTitulo.Text = "Conformar albaranes (y asociar ruta)"
                    ' These two columns match the item that ProcesarId's ConformarAlbV branch
                    ' builds directly, without going through AsociarId.
                    LV.Columns.Add("CodPedido", 200, HorizontalAlignment.Left)
                    LV.Columns.Add("Repartidor", 100, HorizontalAlignment.Left)
                    _ColocarPeso = False
                    _ComprobarAnterior = False
                    LInfo.Text = "1.-Seleccione repartidor (F3)" _
                        & vbCrLf & "2.- Escanee los códigos de pedido"

                Case Else
                    MsgBox("Operación incorrecta: " & _Operacion.ToString)
                    Exit Function
            End Select
            ' Returns True only after the dialog has closed.
            Me.ShowDialog()
            Return True

        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Function

    ''' <summary>
    ''' For FormarPartida, optionally prints an Agrupacion_caja label for every ID in LV before
    ''' closing. The label templates are chosen and the printer data loaded once; then each element
    ''' is loaded by ID and given its position n of Tot. For example, the third of five listed IDs
    ''' gets AsignarOtrosDatos(3, 5).
    ''' </summary>
    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Select Case _Operacion
                Case TiposOperacion.FormarPartida
                    If MsgBox("¿Desea obtener las etiquetas de los elementos de la partida?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim EtiquetaCaja As String = ""
                        Dim EtiquetaBulto As String = ""
                        Dim Tot As Integer = LV.Items.Count
                        Dim n As Integer = 0
                        _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja, EtiquetaCaja, EtiquetaBulto)
                        _ST.Core.Utilidades.Etiquetado.CargarDatoEtiquetadora(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja)
                        For Each lvi As ListViewItem In LV.Items
                            Dim Id As String = lvi.Text
                            Dim Elemento As New Elemento
                            n += 1
                            Elemento.CargarDatos(Id, "")
                            Elemento.AsignarOtrosDatos(n, Tot)
                            Elemento.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja, EtiquetaCaja, EtiquetaBulto, 0, "", Nothing, 0, False)

                        Next
                    End If

            End Select
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Function-key shortcuts: F2 focuses the scan box, F3 selects a value, F4 clears counter and
    ''' list, and F11 closes; they mirror the PictF picture buttons.
    ''' </summary>
    Private Sub FIdEscanear_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F2
                    TId.Focus()
                    TId.SelectAll()
                Case Keys.F3
                    SeleccionarValor()
                Case Keys.F4
                    PonerACero()
                Case Keys.F11
                    Me.Close()
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TId_TextChanged(sender As Object, e As EventArgs) Handles TId.TextChanged
        BInfo.Visible = False
    End Sub

    Private Sub TId_Enter(sender As Object, e As EventArgs) Handles TId.Enter
        TId.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter ends a scan. The box is cleared only when ProcesarId returns True, so a rejected or
    ''' failed scan stays visible and selected for correction; exceptions here are swallowed
    ''' silently.
    ''' </summary>
    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                Dim Id As String = TId.Text
                If Id <> "" Then
                    If ProcesarId(Id) Then
                        Me.TId.Text = ""
                    End If
                End If
                TId.Focus()
                TId.SelectAll()
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handles one scan. Blank input is rejected, and the command codes CN and C0 run GenerarValor
    ''' and PonerACero in any operation; everything else depends on _Operacion. Returns True only
    ''' when the scan was used, which tells TId_KeyDown to clear the box. Branches that end without
    ''' a Return, and exceptions, give the default False.
    ''' </summary>
    Private Function ProcesarId(Id As String) As Boolean
        Try
            If Id.Trim = "" Then
                TId.Focus()
                Return False
            End If
            ' Commands are matched before any duplicate check, so CN and C0 can be scanned
            ' repeatedly.
            Select Case Id
                Case "CN" ' PARTIDA
                    GenerarValor()
                    Return True
                Case "C0"
                    PonerACero()
                    Return True
            End Select
            Select Case _Operacion
                Case TiposOperacion.FormarPartida
                    If EstaRepetido(Id) Then Return False
                    ' Length decides what the scan means: exactly 13 characters is an element ID
                    ' to associate, and any other length is looked up as a partida code. A
                    ' 13-character scan with no partida set only shows a warning and returns
                    ' False.
                    Select Case Id.Length

                        Case 13
                            Dim Partida As String = Me.LAsociarAValor.Text
                            If Partida = "" Then
                                LInfo.Text = "Debe definir antes la partida"

                            Else
                                Return Me.AsociarId(Id)
                            End If
                        Case Else
                            ' A partida code is accepted only if TbPartidas returns a non-empty
                            ' Descripcion for it, and it then becomes the associate value for the
                            ' following IDs. Unlike the F3 grid, this lookup does not filter on
                            ' FechaCierre or FechaFin.
                            Dim Partida As String = _Sesion.Db.DimeValorCampo("SELECT Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbPartidas") & " WHERE Codigo=" & _Sesion.Db.SQL.PonComillas(Id))
                            If Partida <> "" Then
                                LAsociarAValor.Text = Id
                                LInfo.Text = "PARTIDA: " & Id & "-" & Partida
                                Return True
                            Else
                                LInfo.Text = "Partida " & Id & " NO ENCONTRADA"
                                Return False
                            End If
                    End Select
                Case TiposOperacion.AsignarOperario
                    If EstaRepetido(Id) Then Return False
                    ' Same 13-character rule as for partidas: 13 is an element ID, and any other
                    ' length is looked up as Cod_Personal.
                    Select Case Id.Length
                        Case 13
                            Dim Operario As String = Me.LAsociarAValor.Text
                            If Operario = "" Then
                                LInfo.Text = "Debe definir antes el operario"

                            Else
                                If Me.AsociarId(Id) Then
                                    ' DIC2019 , NO ASIGNAMOS LA FECHA
                                    If _ST.Core.ParametroConfiguracion("NoAsigOperCheckFecha").A_Boolean Then
                                    Else
                                        ' Unless the NoAsigOperCheckFecha parameter is true, an
                                        ' element with no FECHA_ENTRADA triggers a prompt for a
                                        ' date. A valid date is written together with
                                        ' Destino='Transformacion'; an invalid one only shows a
                                        ' message. The association has already succeeded, so True
                                        ' is returned either way.
                                        Dim Fec = Elemento.DimeDato(Id, "FECHA_ENTRADA", "")
                                        If Fec = "" Then
                                            Dim feAux As String = ""
                                            If StrInputBox("EL ID " & Id & " NO TENÍA FECHA DE ENTRADA. INDIQUE LA FECHA:", feAux, False, True, "", False, False, False, False) Then
                                                If IsDate(feAux) Then

                                                    Dim Sql As String = "UPDATE ELEM_RECEPCION SET FECHA_ENTRADA=" & _Sesion.Db.SQL.A_Fecha(CDate(feAux), False) & ",Destino='Transformacion' WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                                                    ' A result of 0 from EjecutarSql is reported as a
                                                    ' failed update, with the SQL shown.
                                                    If _Sesion.Db.EjecutarSql(Sql, False) = 0 Then MsgBox("Error actualizando" & vbCrLf & Sql)
                                                Else
                                                    MsgBox("FECHA INCORRECTA " & feAux)
                                                End If
                                            End If

                                        End If
                                    End If
                                    Return True
                                Else
                                    ' III 2022 ¿ID_INICIAL?
                                    mvarCampoId = "ID_INICIAL"
                                    ' When matching on the ID field fails, the same scan is tried
                                    ' against ID_INICIAL by temporarily switching mvarCampoId,
                                    ' which AsociarId uses in its WHERE clause. The field is set
                                    ' back to "ID" on both outcomes.
                                    If Me.AsociarId(Id) Then
                                        mvarCampoId = "ID"
                                        Return True
                                    End If
                                    DarMensaje("Fallo")
                                    mvarCampoId = "ID"
                                    Return False
                                End If

                            End If
                        Case Else
                            ' Any scan that is not 13 characters is taken as an operator code and
                            ' accepted only if Personal returns a non-empty Nombre.
                            Dim Operario As String = _Sesion.Db.DimeValorCampo("SELECT Nombre FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("Personal") & " WHERE Cod_Personal=" & _Sesion.Db.SQL.PonComillas(Id))
                            If Operario <> "" Then
                                LAsociarAValor.Text = Id
                                LInfo.Text = "Operario: " & Id & "-" & Operario
                                Return True
                            Else
                                LInfo.Text = "Operario " & Id & " NO ENCONTRADO"
                                Return False
                            End If
                    End Select
                Case TiposOperacion.EntradaEnAlmacenKj
                    ' Only numeric scans are handled here. The number is an IdContainer, and the
                    ' newest ELEM_RECEPCION row for it without FECHA_ENTRADA is taken; scanning 42
                    ' picks the latest unentered element in container 42. A non-numeric scan or no
                    ' matching row returns False without a message.
                    If IsNumeric(Id) Then
                        Dim NKj As Integer = Id
                        Dim Sql As String = "SELECT ID FROM ELEM_RECEPCION WHERE IdContainer=" & NKj & " AND FECHA_ENTRADA IS NULL ORDER BY FECHA DESC"
                        Dim ElId As String = _Sesion.Db.DimeValorCampo(Sql)
                        If ElId <> "" Then
                            LInfo.Text = ElId
                            Dim Err As String = ""
                            ' RegistrarEntradaKj receives the lote from LAsociarAValor and the
                            ' LInfo label. On failure its error text is listed in LV in place of
                            ' the ID, and the scan box keeps its text.
                            If ModKJ.RegistrarEntradaKj(ElId, NKj, Me.LAsociarAValor.Text, Me.LInfo, Err) Then
                                Dim lvi As New ListViewItem(ElId)
                                LV.Items.Add(ElId)
                                Return True
                            Else
                                LV.Items.Add(Err)
                            End If

                        End If
                    End If
                Case TiposOperacion.ConformarAlbV
                    ' The scan is normalized by ArreglaCodPedido before the duplicate check, so
                    ' different raw scans of the same order are compared in normalized form.
                    Dim CodPedido As String = StrTrazabilidad.StrT.Doc.AlbV.ArreglaCodPedido(Id)

                    If EstaRepetido(CodPedido) Then Return False
                    ' The albarán is conformed first. The repartidor is written to its header only
                    ' when one is set, and LV shows it in either case, empty when none is set.
                    If StrTrazabilidad.StrT.Doc.AlbV.Conformar(CodPedido) Then
                        Dim Repartidor As String = LAsociarAValor.Text
                        If Repartidor <> "" Then
                            _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET REPARTIDOR=" & _Sesion.Db.SQL.PonComillas(Repartidor) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), False)
                        End If
                        Dim item As New ListViewItem
                        item.Text = CodPedido
                        item.SubItems.Add(Repartidor)
                        LV.Items.Add(item)
                        item.EnsureVisible()
                        ' The counter is raised here because albaranes do not go through
                        ' AsociarId, which normally does it.
                        LContadorId.Text = Format(LContadorId.Text.A_Integer + 1)
                        Return True
                    Else
                        DarMensaje("Fallo")
                        Return False
                    End If

            End Select
        Catch ex As Exception
            MostrarError(ex, "")

        End Try

    End Function
    ''' <summary>
    ''' Linear search of LV's first column for an exact match; on a hit it writes "Ya estaba" to
    ''' LInfo. An exception gives the default False.
    ''' </summary>
    Private Function EstaRepetido(Id As String) As Boolean
        Try
            For Each item As ListViewItem In LV.Items
                If item.Text = Id Then
                    LInfo.Text = "Ya estaba: " & Id
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Writes LAsociarAValor.Text into mvarCampoAsociar of the row whose mvarCampoId equals Id,
    ''' then lists the row in LV and raises the counter. When _ComprobarAnterior or _ColocarPeso is
    ''' set, one SELECT first reads the old value and/or the net weight so they can be shown after
    ''' the overwrite. Returns the default False on a missing table, a missing key field, a failed
    ''' update or an exception.
    ''' </summary>
    Private Function AsociarId(Id As String) As Boolean
        Try
            If mvarTablaId = "" Then
                LInfo.Text = "No se ha definido la tabla"
                Exit Function
            End If
            ' An empty key field is set to "Id", but this call still returns without updating;
            ' only later calls use it.
            If mvarCampoId = "" Then
                mvarCampoId = "Id"
                Exit Function
            End If
            Dim Sql As String
            Dim ValorAnt As String = ""
            Dim Peso As Double
            If _ComprobarAnterior Or _ColocarPeso Then
                Dim Campos As String = ""
                If _ComprobarAnterior Then
                    Campos = mvarCampoAsociar
                End If
                If _ColocarPeso Then
                    If Campos <> "" Then Campos = Campos & ","
                    Campos = Campos & "PESO_BRUTO-TARA"
                End If
                Sql = "SELECT " & Campos & " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla(mvarTablaId) & " WHERE " & mvarCampoId & "=" & _Sesion.Db.SQL.PonComillas(Id)
                Dim reg() As Object = _Sesion.Db.DimeValorCampos(Sql)
                ' A missing row leaves ValorAnt empty and Peso at 0, and the UPDATE still runs.
                If Not reg Is Nothing Then
                    ' With both flags on, the SELECT lists mvarCampoAsociar and then
                    ' PESO_BRUTO-TARA, so reg(0) is the old value and reg(1) the net weight; with
                    ' only _ColocarPeso, reg(0) is the net weight.
                    If _ComprobarAnterior Then
                        ValorAnt = reg(0).ToString
                        Peso = _Sesion.Db.A_Double(reg(1))
                    Else
                        Peso = _Sesion.Db.A_Double(reg(0))
                    End If
                End If
            End If
            Sql = "UPDATE " & _Sesion.Db.SQL.ColocarPrefijoTabla(mvarTablaId) & " SET " & mvarCampoAsociar & "=" & _Sesion.Db.SQL.PonComillas(LAsociarAValor.Text) & " WHERE " & mvarCampoId & "=" & _Sesion.Db.SQL.PonComillas(Id)
            ' The result of EjecutarSql is converted to Boolean, so any nonzero result counts as
            ' success.
            If _Sesion.Db.EjecutarSql(Sql, False) Then
                LContadorId.Text = Format(LContadorId.Text.A_Double + 1)
                Dim item As New ListViewItem
                item.Text = Id
                item.SubItems.Add(LAsociarAValor.Text)
                If _ComprobarAnterior Then
                    item.SubItems.Add(ValorAnt)
                End If
                If _ColocarPeso Then
                    ' Net weight is shown with the application's FormatoPeso format string.
                    item.SubItems.Add(Format(Peso, _ST.Core.FormatoPeso))
                End If
                LV.Items.Add(item)
                LV.EnsureVisible(item.Index)
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")

        End Try

    End Function


    Private Sub PictF11_Click(sender As Object, e As EventArgs) Handles PictF11.Click
        Me.Close()
    End Sub
    Private Sub PictF2_Click(sender As Object, e As EventArgs) Handles PictF2.Click
        Try
            TId.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictF3_Click(sender As Object, e As EventArgs) Handles PictF3.Click
        SeleccionarValor()
    End Sub

    Private Sub BNuevo_Click(sender As Object, e As EventArgs) Handles BNuevo.Click
        Try
            GenerarValor()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BSeleccionar_Click(sender As Object, e As EventArgs) Handles BSeleccionar.Click
        SeleccionarValor()
    End Sub

    Private Sub BPonerACero_Click(sender As Object, e As EventArgs) Handles BPonerACero.Click
        PonerACero()
    End Sub
    ''' <summary>
    ''' Clears the counter and the list but leaves the database untouched. Afterwards EstaRepetido
    ''' no longer sees earlier scans, and labels on close cover only IDs scanned since.
    ''' </summary>
    Private Function PonerACero() As Boolean
        Try
            Me.LContadorId.Text = "0"
            LV.Items.Clear()
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Function

    ''' <summary>
    ''' Every time the form is activated the scan box gets focus back, so scanner input lands in
    ''' TId.
    ''' </summary>
    Private Sub FIdEscanear_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Try
            TId.Focus()
            TId.SelectAll()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lists the CN and C0 scan commands that ProcesarId accepts in any operation.
    ''' </summary>
    Private Sub BInfo_Click(sender As Object, e As EventArgs) Handles BInfo.Click
        Dim Info As String = "Puede escanear etiquetas predefinidas con los siguientes comandos:" & vbCrLf
        Info = Info & vbCrLf & " · CN       Nuevo"
        Info = Info & vbCrLf & " · C0       Poner a cero"
        MsgBox(Info)
    End Sub

    Private Sub PictF4_Click(sender As Object, e As EventArgs) Handles PictF4.Click
        PonerACero()
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        Try
            ' The copy message is shown only when SW.Form.Control.LV.Copiar reports success.
            If SW.Form.Control.LV.Copiar(LV, True, False) Then
                DarMensaje("Copiado")
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each value needs a matching case in MostrarPantalla to set up the screen; any other value is
    ''' rejected there.
    ''' </summary>
    Public Enum TiposOperacion
        FormarPartida = 0
        AsignarOperario = 1
        EntradaEnAlmacenKj = 2
        ConformarAlbV = 3
    End Enum
End Class
End Namespace
