' Lists production records ("partes") from TB_PARTES in a grid and lets the user create, edit,
' clone, delete, print, export and copy them. On load, the type combo is preselected from
' Tipo_DFP, both date boxes are set to today, and RellenaLV runs. RellenaLV builds a SELECT from
' DimeFiltro (the form's filter controls) and DimeOrden, then hands it to an XtraGridManager
' created on first use. Handlers that act on one record get its code from DimeCodigoActual, which
' reads the first grid column (PARTE). Delete and clone both touch the header table and its two
' child tables, TB_PARTES_MP and TB_PARTES_PT, keyed by PARTE.
Imports DorraLor
Imports SL
Imports SW
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FPartes
    Public Tipo_DFP As String
    ''' <summary>
    ''' Primary sort column; it stays empty until DimeOrden defaults it to PARTE, and that value
    ''' then persists for later reloads.
    ''' </summary>
    Private Orden As String
    ''' <summary>
    ''' Nothing until the first RellenaLV call, which is why the other handlers test it before use.
    ''' </summary>
    Private _strGridPartes As XtraGridManager

    Private Sub FPartes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_0)
            Call SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_1)

            CoTipo.Items.Add("Despiece")
            CoTipo.Items.Add("Fileteado")
            CoTipo.Items.Add("Pulido")
            CoTipo.Items.Add("Todos")

            Select Case Me.Tipo_DFP
                Case "D"
                    CoTipo.SelectedIndex = 0
                Case "F"
                    CoTipo.SelectedIndex = 1
                Case "P"
                    CoTipo.SelectedIndex = 2
                Case Else
                    CoTipo.SelectedIndex = 3
            End Select

            ' Format "d" gives the short date of the current culture, so the default range is
            ' today to today.
            TFecha_0.Text = Format(Now, "d")
            TFecha_1.Text = Format(Now, "d")
            RellenaLV()
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the WHERE body without the WHERE keyword by appending " AND ..." pieces, then strips
    ''' the leading AND; on any error it returns "", and RellenaLV then queries with no WHERE
    ''' clause.
    ''' </summary>
    Private Function DimeFiltro() As String
        Try
            Dim ParteN As Integer = TNumero.Text.A_Integer
            Dim Filtro As String = _Sesion.Db.SQL.CondicionFechas("FECHA", TFecha_0.Text, TFecha_1.Text)
            If TNumero.Text <> "" Then
                ' Only digits survive A_Integer and Format, so the pattern is fixed-shape: number
                ' 42 gives LIKE 'P_-00042', where "_" matches any single character, so codes such
                ' as "PA-00042" and "PB-00042" both match.
                Filtro &= " AND PARTE LIKE 'P_-" & Format(ParteN, "00000") & "'"
            End If
            ' The results of DimeFiltroSucesivo are appended as returned, so the leading-AND
            ' trimming below depends on the text they produce.
            Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PARTES", "SERIE", TSerieTr.Text)
            Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PARTES", "FAMILIA", TFamilia.Text)
            Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PARTES", "LOTE", TLote.Text)
            Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo("TB_PARTES", "LOTE2", TLote2.Text)

            Select Case CoTipo.SelectedIndex
                Case 0
                    Filtro &= " AND (TIPO='D' OR TIPO IS NULL)"
                Case 1
                    Filtro &= " AND TIPO='F'"
                Case 2
                    Filtro &= " AND TIPO='P'"
                Case Else

            End Select

            If TNombre.Text <> "" Then
                ' Apostrophes are doubled so a name such as O'Neil stays inside the SQL literal.
                Filtro &= " AND NOMBRE LIKE '%" & TNombre.Text.Replace("'", "''") & "%'"
            End If
            If ChSoloClonables.Checked Then
                Filtro &= " AND CLONABLE=1"
            End If
            ' Example: with no other conditions, " AND TIPO='F'" becomes "AND TIPO='F'" after
            ' LTrim, then " TIPO='F'" after the first three characters are cut.
            Filtro = LTrim(Filtro)
            If Len(Filtro) > 3 Then
                If Filtro.Substring(0, 3) = "AND" Then Filtro = Filtro.Substring(3)
            End If
            Return Filtro
        Catch ex As Exception
            Call Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Results are always ordered by Orden, then FECHA and LOTE as tie-breakers, e.g. " ORDER BY
    ''' PARTE,FECHA,LOTE".
    ''' </summary>
    Private Function DimeOrden() As String
        Try
            If Orden = "" Then Orden = "PARTE"
            Return " ORDER BY " & Orden & ",FECHA,LOTE"
        Catch ex As Exception
            Call Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    Private Sub BSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSalir.Click
        Close()
    End Sub

    Private Sub MeConfImpresora_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MeConfImpresora.Click
        Call SW.Impresora.Mostrar()
    End Sub

    Private Sub BSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSerie.Click
        Call _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(TSerieTr)
    End Sub

    ''' <summary>
    ''' Returns the result of RellenaLista; on an exception the error is shown and the function
    ''' falls through to its default False.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            Dim Sql As String
            Dim Filtros As String

            If _strGridPartes Is Nothing Then
                ' The manager is bound once to GridPartes under the name "ListaPartes" and reused
                ' on every reload.
                _strGridPartes = New XtraGridManager(GridPartes, _Sesion.Db, "ListaPartes")
            End If

            ' PARTE must stay the first column, because DimeCodigoActual and BBorrar_Click read
            ' the code from index 0 of each row.
            Sql = "Select PARTE As Parte, TIPO As Tipo, NOMBRE As Nombre, FECHA As Fecha, LOTE As Lote"
            Sql &= ", PARTIDA As Partida, SERIE As Serie, FAMILIA As Familia, FECHA_SACRIFICIO As FechaMatanza"
            Sql &= ", FECHA_RECEPCION As FechaRecepcion, FECHA_DESPIECE As FechaDespiece, NRS_MATADERO As NrsMatadero"
            Sql &= ", NRS_SALA As NrsSala, PAIS_ORIGEN As Origen, PAIS_CRIANZA As Crianza, PAIS_MATANZA As Matanza"
            Sql &= ", PAIS_DESPIECE, COD_PROVEEDOR As Proveedor, COD_CLIENTE AS Cliente,Clonable"
            ' WITH(NOLOCK) is a SQL Server hint that reads without shared locks, so the list may
            ' show rows from transactions that are not yet committed.
            Sql &= " FROM TB_PARTES WITH(NOLOCK)"

            Filtros = Me.DimeFiltro
            ' The WHERE keyword is added only when the filter is non-empty, which also covers
            ' DimeFiltro failing and returning "".
            If Filtros <> "" Then Sql &= " WHERE " & Filtros
            Sql &= DimeOrden()
            Return _strGridPartes.RellenaLista(Sql)
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BLista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BLista.Click, MeRellenaLista.Click
        Call RellenaLV()
    End Sub

    Private Sub BBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrar.Click
        Try
            If _strGridPartes Is Nothing Then Exit Sub
            Dim NBorrados As Integer = 0
            ' Seleccion returns the selected rows as a DataTable; Nothing means no rows are
            ' selected.
            Dim Rows As DataTable = _strGridPartes.Seleccion()
            If Rows Is Nothing Then
                Util.DarMensaje("No hay selección")
                Exit Sub
            End If
            Dim Msg As String
            If Rows.Rows.Count = 1 Then
                Msg = "¿Está segurio de que desea borrar el parte " & Rows.Rows(0)(0).ToString & "?"
            Else
                Msg = "¿Está seguro de que desea borrar todos los partes seleccionados?"
            End If
            If MsgBox(Msg, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Each parte is deleted in its own transaction, so one failure does not undo the
                ' others; only successes are counted, and the list is reloaded only if at least
                ' one parte was deleted.
                For Each Row As DataRow In Rows.Rows
                    Dim Parte As String = Row(0).ToString
                    If BorrarParte(Parte) Then NBorrados += 1
                Next
                MsgBox(NBorrados & " partes borrados")
                If NBorrados > 0 Then
                    Call RellenaLV()
                End If
            End If
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Child rows in TB_PARTES_PT and TB_PARTES_MP are deleted before the header, all inside one
    ''' transaction opened with "B". Only the result of the header DELETE decides between commit
    ''' ("C") and rollback ("R"). An exception also rolls back.
    ''' </summary>
    Private Function BorrarParte(ByRef Parte As String) As Boolean
        Try
            _Sesion.Db.Transaccion("B")
            _Sesion.Db.EjecutarSql("DELETE FROM TB_PARTES_PT WHERE PARTE='" & Parte.Replace("'", "''") & "'")
            _Sesion.Db.EjecutarSql("DELETE FROM TB_PARTES_MP WHERE PARTE='" & Parte.Replace("'", "''") & "'")
            If _Sesion.Db.EjecutarSql("DELETE FROM TB_PARTES WHERE PARTE='" & Parte.Replace("'", "''") & "'") Then
                _Sesion.Db.Transaccion("C")
                Return True
            Else
                _Sesion.Db.Transaccion("R")
                MsgBox("Error borrando parte:" & Parte)
            End If
        Catch ex As Exception
            _Sesion.Db.Transaccion("R")
            Call Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the PARTE of the focused grid row, or "" after telling the user nothing is selected;
    ''' every caller treats "" as a signal to stop.
    ''' </summary>
    Private Function DimeCodigoActual() As String
        If _strGridPartes Is Nothing Then
            Util.DarMensaje("No hay parte seleccionado")
            Return ""
        End If
        Dim Row As DataRow = _strGridPartes.FilaActual
        If Row Is Nothing Then
            Util.DarMensaje("No hay parte seleccionado")
            Return ""
        End If
        Return Row(0).ToString
    End Function

    ''' <summary>
    ''' Clones the focused parte, then runs these steps in order: for type F, optionally clear the
    ''' traceability data and re-import article data; force a date choice; edit the header; open the
    ''' detail form; reload the list.
    ''' </summary>
    Private Sub BClonar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClonar.Click
        Try
            Dim Codigo As String = DimeCodigoActual()
            If Codigo = "" Then Exit Sub
            Dim Parte As String = ClonarParte(Codigo)
            If Parte = "" Then Exit Sub
            MsgBox("Ha sido creado el parte " & Parte)
            ' TIPO is read from the new code, which the copy took unchanged from the source row.
            Dim Tipo As String = _Sesion.Db.DimeValorCampo("SELECT TIPO FROM TB_PARTES WHERE PARTE='" & Parte & "'")
            If Tipo = "F" Then
                If MsgBox("¿Borro los datos de trazabilidad (fechas y paises) del parte?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The same traceability fields are cleared in the header and in the
                    ' TB_PARTES_PT lines, and the header also gets CLONABLE=0 and LOTE2='0P'.
                    _Sesion.Db.EjecutarSql("UPDATE TB_PARTES SET CLONABLE=0,LOTE2='0P',FECHA_SACRIFICIO=NULL,FECHA_DESPIECE=NULL,FECHA_FILETEADO=NULL,FECHA_CADUCIDAD=NULL,NRS_MATADERO=NULL,NRS_SALA=NULL,PAIS_ORIGEN=NULL,PAIS_CRIANZA=NULL,PAIS_MATANZA=NULL,PAIS_DESPIECE=NULL WHERE PARTE='" & Parte & "'")
                    _Sesion.Db.EjecutarSql("UPDATE TB_PARTES_PT SET PRECIO_PVP=NULL,FECHA_SACRIFICIO=NULL,FECHA_DESPIECE=NULL,FECHA_FILETEADO=NULL,FECHA_CADUCIDAD=NULL,NRS_MATADERO=NULL,NRS_SALA=NULL,PAIS_ORIGEN=NULL,PAIS_CRIANZA=NULL,PAIS_MATANZA=NULL,PAIS_DESPIECE=NULL,LOTE2=NULL WHERE PARTE='" & Parte & "'")
                End If
                StrT.Operaciones.Partes.ImportarDatosArticulo(Parte)
            End If
            Dim Fecha As String = ""
            ' The loop repeats until MostrarCalendario returns True, so the user cannot leave
            ' without picking a date, which CDate then converts for the UPDATE.
            Do Until Util.MostrarCalendario(Fecha)
            Loop
            _Sesion.Db.EjecutarSql("UPDATE TB_PARTES SET FECHA=" & _Sesion.Db.SQL.A_Fecha(CDate(Fecha)) & " WHERE PARTE='" & Parte & "'")
            Call StrT.Operaciones.Partes.EditarCabecera(Parte)
            ' A fresh FParte instance is used here, while BEditar and BNuevo use the default form
            ' instance.
            Dim Fr As New FParte
            Fr.Codigo = Parte
            Fr.ShowDialog()
            Call RellenaLV()
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the new code, or "" when the source is not clonable, the header copy fails, or any
    ''' error occurs.
    ''' </summary>
    Private Function ClonarParte(ByRef Parte As String) As String
        Try
            Dim WhereOrigen As String = "PARTE=" & Parte.SQL_EntreComillas
            ' The CLONABLE flag is read before the empty-code check below, so an empty code is
            ' normally rejected here first as not clonable.
            Dim Clonable As Boolean = _Sesion.Db.DimeValorCampo("SELECT CLONABLE FROM TB_PARTES WHERE " & WhereOrigen).A_Boolean
            If Not Clonable Then
                MsgBox("El parte " & Parte & " no es clonable")
                Return ""
            End If
            If Parte = "" Then
                Util.DarMensaje("¿Parte?")
                Return ""
            End If
            ' The series is the first two characters of the code; a code shorter than two
            ' characters throws, and the Catch block then returns "".
            Dim Serie As String = Parte.Substring(0, 2)
            Dim ElNuevo As String = StrT.Operaciones.Partes.DimeNuevoCodigo(Serie)
            ' Tab-separated column, old value and new quoted value, which TraspasarDatos uses to
            ' rewrite PARTE in every copied row.
            Dim Asigna As String = "PARTE" & vbTab & Parte & vbTab & _Sesion.Db.SQL.PonComillas(ElNuevo)
            ' The child tables are copied only if the header copy succeeds, and their results are
            ' not checked.
            If _Sesion.Db.TraspasarDatos("*", "TB_PARTES", WhereOrigen, "TB_PARTES", False, "PARTE", , , , Asigna) Then
                ' For one specific company code, the clone keeps the source's CLONABLE and LOTE2
                ' values; for all others, it is marked non-clonable with LOTE2 '0P'.
                If _ST.Core.Sistema.Empresa.Codigo = "SELRODOR" Then
                Else
                    _Sesion.Db.EjecutarSql("UPDATE TB_PARTES SET CLONABLE=0,LOTE2='0P' WHERE PARTE=" & ElNuevo.SQL_EntreComillas)
                End If
                _Sesion.Db.TraspasarDatos("*", "TB_PARTES_MP", WhereOrigen, "TB_PARTES_MP", False, "PARTE,LINEA", , , , Asigna)
                _Sesion.Db.TraspasarDatos("*", "TB_PARTES_PT", WhereOrigen, "TB_PARTES_PT", False, "PARTE,LINEA", , , , Asigna)
                Return ElNuevo
            Else
                MsgBox("Fallo al clonar")
                Return ""
            End If
        Catch ex As Exception
            Call Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' The list is not reloaded after this dialog closes, unlike BNuevo_Click and BClonar_Click.
    ''' </summary>
    Private Sub BEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEditar.Click, MeEditarParte.Click
        Try
            Dim Codigo As String = DimeCodigoActual()
            If Codigo = "" Then Exit Sub
            FParte.Codigo = Codigo
            FParte.ShowDialog()
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFamilia.Click
        Call _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia)
    End Sub

    Private Sub BFecha_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_0.Click
        Call Util.MostrarCalendario(TFecha_0)
    End Sub

    Private Sub BFecha_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_1.Click
        Call Util.MostrarCalendario(TFecha_1)
    End Sub

    Private Sub BNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNuevo.Click
        Try
            ' An empty Codigo is passed to the same dialog used for editing, and the list is
            ' reloaded afterwards so that changes made in the dialog appear.
            FParte.Codigo = ""
            FParte.ShowDialog()
            Call RellenaLV()
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeImportarDatosArticulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MeImportarDatosArticulo.Click
        Try
            Dim Codigo As String = DimeCodigoActual()
            If Codigo = "" Then Exit Sub
            StrT.Operaciones.Partes.ImportarDatosArticulo(Codigo)
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Report "PPCOD" gets the code as a filter on PARTE under alias P; the next handler sends the
    ''' same filter to report "PP".
    ''' </summary>
    Private Sub MeImprimirParteCodigos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MeImprimirParteCodigos.Click
        Try
            Dim Codigo As String = DimeCodigoActual()
            If Codigo <> "" Then
                Dim Filtro As String = "P.PARTE=" & Codigo.SQL_EntreComillas
                _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("PPCOD", Filtro)
            End If
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeImprimirParte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeImprimirParte.Click, BImprimir.Click
        Try
            Dim Codigo As String = DimeCodigoActual()
            If Codigo <> "" Then
                Dim Filtro As String = "P.PARTE=" & Codigo.SQL_EntreComillas
                _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("PP", Filtro)
            End If
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MeSalir.Click
        Me.Close()
    End Sub

    Private Sub VerEscandalloMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VerEscandalloMenuItem.Click
        Try
            Dim Codigo As String = Me.DimeCodigoActual()
            If Codigo <> "" Then
                ' This form's MdiParent is passed along with the selected code.
                StrT.Datos.Produccion.PantallaEscandallos(Me.MdiParent, Codigo)
            End If
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeCopiarLista_Click(sender As Object, e As EventArgs) Handles MeCopiarLista.Click
        Try
            If _strGridPartes IsNot Nothing Then
                _strGridPartes.Copiar()
                Util.DarMensaje("OK")
            End If
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the grid list on close; errors are swallowed so they cannot block the form from
    ''' closing.
    ''' </summary>
    Private Sub FPartes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If _strGridPartes IsNot Nothing Then
                _strGridPartes.VaciarLista()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cloning is enabled only while the list is limited to clonable partes, and each toggle
    ''' reloads the list with the changed CLONABLE filter.
    ''' </summary>
    Private Sub ChSoloClonables_CheckedChanged(sender As Object, e As EventArgs) Handles ChSoloClonables.CheckedChanged
        BClonar.Enabled = Me.ChSoloClonables.Checked
        Call RellenaLV()
    End Sub

    Private Sub BEnviar_Click(sender As Object, e As EventArgs) Handles BEnviar.Click, GenerarArchivoMenuItem.Click
        Dim Parte As String
        Try
            Parte = DimeCodigoActual()
            If Parte <> "" Then
                ' ExportarAArchivo's Boolean result decides whether the user sees "OK" with the
                ' code or an error message.
                If StrT.Doc.Partes.ExportarAArchivo(Parte) Then
                    Util.DarMensaje("OK " & Parte)
                Else
                    MsgBox("Hubo errores enviando el parte " & Parte)
                End If
            Else
                MsgBox("No se ha seleccionado ningún parte")
            End If
        Catch ex As Exception
            Call Util.MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
