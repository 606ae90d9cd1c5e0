' Lists documents of one type (Me.z_TipoDoc) in a grid, and lets the user filter, print,
' recalculate, annul or delete them. Load sets up the permissions, labels and filter combos.
' RellenaLista then builds a SELECT from the WHERE text that DimeFiltro returns and from the
' header or line column set chosen in CoTipoLista, and fills StrGr with the result. Row actions
' read the document Id from grid column 0, through IdActual or the selected rows, and pass it to
' StrT.Doc. Only the offer types OfeC and OfeV open new and edit screens here.
Namespace StrTrazabilidad
Partial Class FDocs
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Setting CoTipoLista.SelectedIndex raises its SelectedIndexChanged handler, which calls
  ''' RellenaLista. That call returns at once while _FormActivado is False, so no query runs until
  ''' the flag is set.
  ''' </summary>
  Private Sub FDocs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try

      Me.CoTipoLista.Items.Add("Cabecera")
      Me.CoTipoLista.Items.Add("Líneas")
      Me.CoTipoLista.SelectedIndex = 0

      CargarGridFechas()

      ' The permission keys are the upper-cased enum name plus a suffix. For type OfeC this gives
      ' "OFEC_NUEVO", "OFEC_EDITAR" and "OFEC_BORRAR".
      Dim z_TipoDocTxt As String = Me.z_TipoDoc.ToString.ToUpper

      Select Case z_TipoDocTxt
        Case ""
          MsgBox("Tipo de documento incorrecto")
          Me.Close()
      End Select


      Me.TSB_Nuevo.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, z_TipoDocTxt & "_NUEVO", False)
      Me.TSB_Editar.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, z_TipoDocTxt & "_EDITAR", False)
      ' The menu items copy the toolbar button state, so one permission check governs both ways of
      ' reaching each action.
      Me.EditarMenuItem.Enabled = Me.TSB_Editar.Enabled

      ' Annulling is enabled by the _BORRAR permission. Physical deletion is shown only to
      ' administrators and checks that again when clicked.
      Me.AnularActualMenuItem.Enabled = _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, z_TipoDocTxt & "_BORRAR", False)
      Me.AnularSeleccionMenuItem.Enabled = Me.AnularActualMenuItem.Enabled

      Me.EditarRegistrosMenuItem.Visible = _ST.Core.Sistema.EsAdministrador(True, "")
      Me.SeparadorEditarRegistros.Visible = Me.EditarRegistrosMenuItem.Visible
      Me.BorrarActualMenuItem.Visible = Me.EditarRegistrosMenuItem.Visible
      Me.BorrarSeleccionMenuItem.Visible = Me.EditarRegistrosMenuItem.Visible

      ' Purchase-side types (OfeC, PedC, AlbC, FraC) get dark red and the label "Proveedor".
      ' Sales-side types get dark green and "Cliente". Any other type gets white and keeps the
      ' designer label.
      Select Case Me.z_TipoDoc
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeC, StrTrazabilidad.StrT.Doc.TiposDocumentos.PedC, StrTrazabilidad.StrT.Doc.TiposDocumentos.AlbC, StrTrazabilidad.StrT.Doc.TiposDocumentos.FraC
          Me.TSL_Doc.ForeColor = Color.DarkRed
          Me.GrTercero.Text = "Proveedor"
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeV, StrTrazabilidad.StrT.Doc.TiposDocumentos.DepCli_E, StrTrazabilidad.StrT.Doc.TiposDocumentos.DepCli_S, StrTrazabilidad.StrT.Doc.TiposDocumentos.PedV, StrTrazabilidad.StrT.Doc.TiposDocumentos.AlbV, StrTrazabilidad.StrT.Doc.TiposDocumentos.FraV
          Me.TSL_Doc.ForeColor = Color.DarkGreen
          Me.GrTercero.Text = "Cliente"
        Case Else
          Me.TSL_Doc.ForeColor = Color.White
      End Select

      ' Only the two offer types get a title here. For other types the label keeps its designer
      ' text, and the form caption copies whatever is there.
      Select Case Me.z_TipoDoc
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeC
          Me.TSL_Doc.Text = "Ofertas de proveedores"
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeV
          Me.TSL_Doc.Text = "Ofertas de clientes"
      End Select
      Me.Text = Me.TSL_Doc.Text

      ' Offers hide the invoicing group. Every other type leaves it as designed.
      Select Case Me.z_TipoDoc
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeC, StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeV
          Me.GrFacturacion.Visible = False
        Case Else

      End Select

      StrTrazabilidad.StrT.Doc.RellenaComboEstados(Me.CoEstado, Me.z_TipoDoc, StrTrazabilidad.StrT.Doc.Estados.Provisional)
      With Me.CoEstado
        .Items.Add("Todos")
        .SelectedIndex = .Items.Count - 1
      End With

      ' Index 0 is the default in both combos. A fresh list therefore shows only rows whose
      ' FechaAnulacion and FechaExportacion are both NULL. DimeFiltro reads these combos by index,
      ' not by text.
      With Me.CoAnulacion
        .Items.Add("Normales")
        .Items.Add("Anulados")
        .Items.Add("Todos")
        .SelectedIndex = 0
      End With

      With Me.CoExportado
        .Items.Add("Sin exportar")
        .Items.Add("Exportados")
        .Items.Add("Todos")
        .SelectedIndex = 0
      End With

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  Private Sub CoTipoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipoLista.SelectedIndexChanged
    Try
      ' A tab page can have only one parent. Adding TabFiltrosL to TabV or TabC therefore moves it
      ' there before the list is rebuilt in the new mode.
      Select Case Me.CoTipoLista.SelectedIndex
        Case 0
          Me.TabV.TabPages.Add(Me.TabFiltrosL)
        Case 1
          Me.TabC.TabPages.Add(Me.TabFiltrosL)
      End Select
      RellenaLista()
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Returns True only when the grid was filled. It returns False, the default, when the fill fails
  ''' or an exception is shown.
  ''' </summary>
  Private Function RellenaLista() As Boolean
    Try

      If _FormActivado = False Then Return True

      ' Both column lists start with C.Id. IdActual and the selection handlers read column 0 as
      ' the document Id, so that order must stay the same in both modes.
      Dim SQL_CamposCab As String = "C.Id,C.CodTercero,C.NombreTercero,C.TipoTercero,C.CodCentro,C.NombreCentro,C.Referencia"
      Dim SQL_CamposLin As String = "C.Id,L.Linea,L.CodArticulo,L.Concepto,L.Cantidad,L.Precio,L.Importe,C.CodTercero,C.NombreTercero,C.TipoTercero,C.CodCentro,C.NombreCentro,C.Referencia"

      Dim SQL_OrderCab As String = "C.Id"
      Dim SQL_OrderLin As String = "C.Id,L.Linea"

      Dim SQL_Campos As String
      ' DimeTabla maps the document type and a suffix to a table name: "C" for the header table,
      ' "L" for the line table and "R" for the summary. The header alias is always C, so filter
      ' fragments prefixed with "C" work in both modes.
      Dim SQL_Tabla As String = StrTrazabilidad.StrT.Doc.DimeTabla(Me.z_TipoDoc, "C") & " C"
      Dim SQL_Order As String
      If Me.CoTipoLista.SelectedIndex = 0 Then
        SQL_Campos = SQL_CamposCab
        SQL_Order = SQL_OrderCab
      Else
        SQL_Campos = SQL_CamposLin
        ' In line mode each header is joined to its lines on Id. One document then yields one grid
        ' row per line, sorted by Id and then Linea.
        SQL_Tabla &= " JOIN " & StrTrazabilidad.StrT.Doc.DimeTabla(Me.z_TipoDoc, "L") & " L"
        SQL_Tabla &= " ON C.Id=L.Id"
        SQL_Order = SQL_OrderLin
      End If

      Dim SQL As String = "SELECT " & SQL_Campos
      SQL &= " FROM " & SQL_Tabla
      ' An empty filter leaves out the WHERE clause entirely, so the query returns every row of
      ' the type.
      Dim z_Filtro As String = Me.DimeFiltro()

      If z_Filtro <> "" Then
        SQL &= " WHERE " & z_Filtro
      End If

      If SQL_Order <> "" Then
        SQL &= " ORDER BY " & SQL_Order
      End If


      If _Sesion.Db.DataGr_RellenaLista(Me.StrGr.StrGr, _DS, SQL) Then
        Return True
      End If


    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Function

  ''' <summary>
  ''' Joins all the filter conditions into one WHERE body with no leading keyword. On an exception
  ''' it returns "", which makes RellenaLista list without any filter.
  ''' </summary>
  Private Function DimeFiltro() As String
    Try

      Dim z_SQL As String = ""

      ' Each DimeFiltroSucesivo call appends a fragment for one text box. Entries can be separated
      ' by ";". Blank boxes are expected to add nothing.
      z_SQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "Id", Me.TId.Text, False, True, ";")
      z_SQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "Delegacion", Me.TDelegacion.Text, False, False, ";")
      z_SQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "Ejercicio", Me.TEjercicio.Text, False, False, ";")
      z_SQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "Serie", Me.TSerie.Text, False, False, ";")
      z_SQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "Numero", Me.TNumero.Text, False, True, ";")
      z_SQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "IdExpediente", Me.TExpediente.Text, False, True, ";")

      z_SQL &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "Referencia", Me.TReferencia.Text, False, False, ";")


      ' Each row of the date grid holds a field label in column 0 and "from" and "to" values in
      ' columns 1 and 2. A row is used when at least one side is a valid date, so an open-ended
      ' range is allowed.
      For i = 0 To Me.StrGrFecha.StrGr.RowCount - 1
        Dim z_F1 = Me.StrGrFecha.Texto(1, i)
        Dim z_F2 = Me.StrGrFecha.Texto(2, i)
        If IsDate(z_F1) Or IsDate(z_F2) Then
          Dim z_Campo As String = ""
          ' The visible labels map to column names. A blank label leaves z_Campo empty. An unknown
          ' label shows a message and also leaves z_Campo empty.
          Select Case Me.StrGrFecha.Texto(0, i)
            Case "Fecha"
              z_Campo = "Fecha"
            Case "Conformación"
              z_Campo = "FechaConformacion"
            Case "Exportación"
              z_Campo = "FechaExportacion"
            Case "Creación"
              z_Campo = "FechaCreacion"
            Case "Modificación"
              z_Campo = "FechaModificacion"
            Case "Anulación"
              z_Campo = "FechaAnulacion"
            Case ""
            Case Else
              MsgBox("¿" & Me.StrGrFecha.Texto(0, i))
          End Select

          Dim z_Hora As Boolean = False
          ' A colon in either value is taken to mean a time was typed, so the range is compared
          ' with hours and not by whole days.
          If InStr(z_F1, ":") > 0 Or InStr(z_F2, ":") > 0 Then
            z_Hora = True
          End If

          z_SQL &= _Sesion.Db.SQL.CondicionFechas(z_Campo, z_F1, z_F2, z_Hora, False)

        End If
      Next

      ' Estado is matched on the combo's text, mapped to the one-letter code stored in the table.
      ' A state that RellenaComboEstados adds beyond these three triggers the "Estado incorrecto"
      ' message and adds no condition.
      Select Case Me.CoEstado.Text
        Case "Provisional"
          z_SQL &= " AND Estado=" & _Sesion.Db.SQL.PonComillas("P")
        Case "Definitivo"
          z_SQL &= " AND Estado=" & _Sesion.Db.SQL.PonComillas("D")
        Case "Aceptado"
          z_SQL &= " AND Estado=" & _Sesion.Db.SQL.PonComillas("A")
        Case "Todos"
        Case Else
          MsgBox("Estado incorrecto:" & Me.CoEstado.Text)
      End Select

      Select Case Me.CoAnulacion.SelectedIndex
        Case 0 'Normales
          z_SQL &= " AND FechaAnulacion IS NULL"
        Case 2 'Todos
        Case 1 'Anulados
          z_SQL &= " AND FechaAnulacion IS NOT NULL"
      End Select

      Select Case Me.CoExportado.SelectedIndex
        Case 0 'Sin exportar
          z_SQL &= " AND FechaExportacion IS NULL"
        Case 2 'Todos
        Case 1 'Exportados
          z_SQL &= " AND FechaExportacion IS NOT NULL"
      End Select

      ' The fragments are written with a leading " AND ". For example, " AND FechaAnulacion IS
      ' NULL AND FechaExportacion IS NULL" is trimmed and loses its first "AND ", giving
      ' "FechaAnulacion IS NULL AND FechaExportacion IS NULL".
      z_SQL = z_SQL.Trim
      If z_SQL <> "" Then
        If z_SQL.Length >= 4 Then
          If z_SQL.Substring(0, 4).ToUpper = "AND " Then
            z_SQL = z_SQL.Substring(4).Trim
          End If
        End If
      End If

      Return z_SQL


    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
      Return ""
    End Try
  End Function

  ''' <summary>
  ''' The menu item and the toolbar button both rebuild the list, so any filter edits made since the
  ''' last refresh take effect only here.
  ''' </summary>
  Private Sub RehacerListaMenuItem_Click(sender As Object, e As EventArgs) Handles RehacerListaMenuItem.Click, TSB_RehacerLista.Click
    RellenaLista()
  End Sub

  Private Sub CerrarMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' The Cliente/Proveedor text set during Load is mirrored into the label.
  ''' </summary>
  Private Sub GrTercero_TextChanged(sender As Object, e As EventArgs) Handles GrTercero.TextChanged
    Me.LLTercero.Text = Me.GrTercero.Text
  End Sub

  Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click, TSB_Cerrar.Click
    Me.Close()
  End Sub

  Private Sub CopiarListaMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarListaMenuItem.Click, TSB_Copiar.Click
    Me.StrGr.StrGr.CopiarListado(False, False)
  End Sub

  Private Sub CopiarSeleccionMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarSeleccionMenuItem.Click
    Me.StrGr.StrGr.CopiarListado(True, False)
  End Sub

  ''' <summary>
  ''' Opens a new-offer screen under the same MDI parent. True selects supplier offers and False
  ''' selects customer offers. Other types only get a "No disponible" message.
  ''' </summary>
  Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
    Try
      Select Case Me.z_TipoDoc
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeC
          StrTrazabilidad.StrT.Doc.Ofertas.PantallaNuevo(True, Me.MdiParent)
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeV
          StrTrazabilidad.StrT.Doc.Ofertas.PantallaNuevo(False, Me.MdiParent)
        Case Else
          MsgBox("No disponible" & vbNewLine & Me.z_TipoDoc.ToString)
      End Select
    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  ''' <summary>
  ''' Returns the document Id from column 0 of the first selected row. Failing that, it uses the row
  ''' of the current cell. With neither, or on an exception, it falls through and returns 0, which
  ''' every caller treats as "nothing to do".
  ''' </summary>
  Private Function IdActual() As Integer
    Try

      If Me.StrGr.StrGr.SelectedRows.Count > 0 Then
        Dim z_Id As Integer = Me.StrGr.ValorI(0, Me.StrGr.StrGr.SelectedRows(0).Index)
        Return z_Id
      End If

      If Me.StrGr.StrGr.CurrentCell IsNot Nothing Then
        Dim z_Id As Integer = Me.StrGr.ValorI(0, Me.StrGr.StrGr.CurrentCell.RowIndex)
        Return z_Id
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Function

  ''' <summary>
  ''' Uses the same True/False supplier flag as TSB_Nuevo_Click and passes the Id from IdActual.
  ''' </summary>
  Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles EditarMenuItem.Click, TSB_Editar.Click
    Try

      Dim z_Id As Integer = IdActual()
      If z_Id = 0 Then Exit Sub

      Select Case Me.z_TipoDoc
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeC
          StrTrazabilidad.StrT.Doc.Ofertas.PantallaEditar(True, z_Id, Me.MdiParent)
        Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeV
          StrTrazabilidad.StrT.Doc.Ofertas.PantallaEditar(False, z_Id, Me.MdiParent)
        Case Else
          MsgBox("No disponible" & vbNewLine & Me.z_TipoDoc.ToString)
      End Select

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  ''' <summary>
  ''' Administrators only. Shows the raw header row of the current document in a generic data grid
  ''' window.
  ''' </summary>
  Private Sub EdCabeceraMenuItem_Click(sender As Object, e As EventArgs) Handles EdCabeceraMenuItem.Click
    Try
      If _ST.Core.Sistema.EsAdministrador(False, "") = False Then Exit Sub

      Dim z_Id As Integer = IdActual()
      If z_Id = 0 Then Exit Sub

      Dim z_TCab As String = StrTrazabilidad.StrT.Doc.DimeTabla(z_TipoDoc, "C")

      Dim z_SQLc As String = "SELECT *"
      z_SQLc &= " FROM " & z_TCab
      z_SQLc &= " WHERE ID=" & z_Id.ToString

      Dim z_FGrDatos As New SW.FGrDatos
      z_FGrDatos.MostrarLista(_Sesion.Db, z_SQLc, "Registro de cabecera", True, False, False, False, False, Nothing)


    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub


  ' The lines or the tax summary of the offer, as -Cabecera shows its header.
  Private Sub EdLineasMenuItem_Click(sender As Object, e As EventArgs) Handles EdLineasMenuItem.Click, EdResumenMenuItem.Click
    Try
      If _ST.Core.Sistema.EsAdministrador(False, "") = False Then Exit Sub

      Dim z_Id As Integer = IdActual()
      If z_Id = 0 Then Exit Sub

      ' The menu item that raised the event picks both the table suffix and the window title.
      ' EdLineasMenuItem gives "L" and "Registros de líneas". EdResumenMenuItem gives "R" and
      ' "Registros de resumen".
      Dim z_Tabla As String = StrTrazabilidad.StrT.Doc.DimeTabla(z_TipoDoc, If(sender Is EdLineasMenuItem, "L", "R"))
      Dim z_FGrDatos As New SW.FGrDatos
      z_FGrDatos.MostrarLista(_Sesion.Db, "SELECT * FROM " & z_Tabla & " WHERE ID=" & z_Id.ToString & " ORDER BY Linea", If(sender Is EdLineasMenuItem, "Registros de líneas", "Registros de resumen"), True, False, False, False, False, Nothing)

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles ImprimirMenuItem.Click, TSB_Imprimir.ButtonClick, ImprimirToolStripMenuItem.Click
    Me.Imprimir()
  End Sub
  ''' <summary>
  ''' VistaPrevia is True only from the preview menu item. The printer name comes from _PSettings
  ''' when the Impresora menu has created it, and is otherwise "".
  ''' </summary>
  Private Function Imprimir(Optional VistaPrevia As Boolean = False) As Boolean
    Try

      Dim z_Id As Integer = IdActual()
      If IdActual() = 0 Then Exit Function

      Dim z_Impresora As String = ""
      If _PSettings Is Nothing Then

      Else
        z_Impresora = _PSettings.PrinterName
      End If

      If _ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
        Dim z_Config As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing
        z_Config.VistaPrevia = VistaPrevia
        z_Config.Impresora = z_Impresora
        StrTrazabilidad.StrT.Doc.Imprimir(z_TipoDoc, z_Id, z_Config)
      Else

      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Function

  ' Each selected offer printed as Imprimir prints the current one.
  Private Sub SeleccionImprimirMenu_Click(sender As Object, e As EventArgs) Handles SeleccionImprimirMenu.Click
    Try
      ' The selection is printed without preview, on the printer held in _PSettings if one was
      ' chosen.
      Dim z_Config As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing
      If _PSettings IsNot Nothing Then z_Config.Impresora = _PSettings.PrinterName
      Dim z_Procesados As New System.Collections.Generic.HashSet(Of Integer)
      For i As Integer = 0 To Me.StrGr.StrGr.SelectedRows.Count - 1
        Dim z_Id As Integer = Me.StrGr.ValorI(0, Me.StrGr.StrGr.SelectedRows(i).Index)
        ' HashSet.Add returns False for an Id it already holds. In line mode several rows of one
        ' document therefore print it once.
        If z_Id <> 0 AndAlso z_Procesados.Add(z_Id) Then
          StrTrazabilidad.StrT.Doc.Imprimir(z_TipoDoc, z_Id, z_Config)
        End If
      Next
    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  ' Each selected offer's lines, tax summary and totals worked out again by StrT.Doc.
  Private Sub RecalcularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecalcularToolStripMenuItem.Click
    Try
      ' A new StrT.Doc is built for each selected row, with its type and Id set before Calcular
      ' runs.
      For i As Integer = 0 To Me.StrGr.StrGr.SelectedRows.Count - 1
        Dim z_Id As Integer = Me.StrGr.ValorI(0, Me.StrGr.StrGr.SelectedRows(i).Index)
        If z_Id <> 0 Then
          Dim z_Doc As New StrTrazabilidad.StrT.Doc
          z_Doc.Tipo = Me.z_TipoDoc
          z_Doc.Id = z_Id
          z_Doc.Calcular()
        End If
      Next
    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  Private Sub VistaPreviaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VistaPreviaMenuItem.Click
    Me.Imprimir(True)
  End Sub

  Private Sub ImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripMenuItem.Click
    Try
      ' The settings object is created only while _PSettings is Nothing and is shown on every
      ' click, so a later click can change the choice.
      If _PSettings Is Nothing Then
        Me._PSettings = New Printing.PrinterSettings
      End If
      SW.Impresora.Mostrar(Me._PSettings)
    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  ''' <summary>
  ''' A value in the from or to column that is not a date is cleared when the cell is left.
  ''' DimeFiltro then sees only dates or blanks.
  ''' </summary>
  Private Sub StrGrFecha_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrFecha.CellLeave
    Try
      Select Case e.ColumnIndex
        Case 1, 2
          Dim z_Fecha As String = Me.StrGrFecha.Texto(e.ColumnIndex, e.RowIndex)
          If IsDate(z_Fecha) = False Then
            Me.StrGrFecha.StrGr.Item(e.ColumnIndex, e.RowIndex).Value = ""
          End If
        Case 3
      End Select
    Catch ex As Exception
    End Try
  End Sub

  Private Sub StrGrFecha_KeyDown(sender As Object, e As KeyEventArgs) Handles StrGrFecha.KeyDown
    Try
      If Me.StrGrFecha.StrGr.CurrentCell Is Nothing Then Exit Sub

      Dim z_Cell As DataGridViewCell = Me.StrGrFecha.StrGr.CurrentCell
      Select Case z_Cell.ColumnIndex
        Case 1, 2

          ' F12 opens a calendar and writes back the picked value. Up and Down move a valid date
          ' one day forward or back, formatted as a short date ("d"). On a blank or invalid cell
          ' they insert today's date instead.
          Select Case e.KeyCode
            Case Keys.F12
              Dim z_Valor As String = Me.StrGrFecha.Texto(z_Cell.ColumnIndex, z_Cell.RowIndex)
              If SW.Util.MostrarCalendario(z_Valor) Then
                Me.StrGrFecha.StrGr.Item(z_Cell.ColumnIndex, z_Cell.RowIndex).Value = z_Valor
              End If
            Case Keys.Down
              Dim z_Valor As String = Me.StrGrFecha.Texto(z_Cell.ColumnIndex, z_Cell.RowIndex)
              If IsDate(z_Valor) Then
                z_Valor = Format(DateAdd(DateInterval.Day, -1, CDate(z_Valor)), "d")
                Me.StrGrFecha.StrGr.Item(z_Cell.ColumnIndex, z_Cell.RowIndex).Value = z_Valor
              Else
                z_Valor = Format(Now, "d")
                Me.StrGrFecha.StrGr.Item(z_Cell.ColumnIndex, z_Cell.RowIndex).Value = z_Valor
              End If
            Case Keys.Up
              Dim z_Valor As String = Me.StrGrFecha.Texto(z_Cell.ColumnIndex, z_Cell.RowIndex)
              If IsDate(z_Valor) Then
                z_Valor = Format(DateAdd(DateInterval.Day, 1, CDate(z_Valor)), "d")
                Me.StrGrFecha.StrGr.Item(z_Cell.ColumnIndex, z_Cell.RowIndex).Value = z_Valor
              Else
                z_Valor = Format(Now, "d")
                Me.StrGrFecha.StrGr.Item(z_Cell.ColumnIndex, z_Cell.RowIndex).Value = z_Valor
              End If
            ' Escape clears the value, so the row stops filtering unless the other side still
            ' holds a date.
            Case Keys.Escape
              Me.StrGrFecha.StrGr.Item(z_Cell.ColumnIndex, z_Cell.RowIndex).Value = ""
            ' Space in the "to" column copies the "from" value, which turns the row into a
            ' single-day range.
            Case Keys.Space
              If z_Cell.ColumnIndex = 2 Then 'A hasta
                Me.StrGrFecha.StrGr.Item(z_Cell.ColumnIndex, z_Cell.RowIndex).Value = Me.StrGrFecha.StrGr.Item(1, z_Cell.RowIndex).Value
              End If
          End Select
        Case 3
      End Select
    Catch ex As Exception
    End Try
  End Sub

  Private Sub StrGrFecha_Load(sender As Object, e As EventArgs) Handles StrGrFecha.Load

  End Sub

  ''' <summary>
  ''' Administrators only. Passes the current document Id and type to StrT.Doc.Borrar. Selections
  ''' are handled by BorrarSeleccionMenuItem_Click.
  ''' </summary>
  Private Sub BorrarActualMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarActualMenuItem.Click
    Try
      If _ST.Core.Sistema.EsAdministrador(False, "") = False Then Exit Sub

      Dim z_Id As Integer = Me.IdActual

      If z_Id = 0 Then
        Exit Sub
      End If

      StrTrazabilidad.StrT.Doc.Borrar(z_Id, Me.z_TipoDoc)

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  ''' <summary>
  ''' There is no administrator check here. Access depends on the _BORRAR permission that Load used
  ''' to enable this item. An empty string is passed where the selection handler passes z_Error.
  ''' </summary>
  Private Sub AnularActualMenuItem_Click(sender As Object, e As EventArgs) Handles AnularActualMenuItem.Click
    Try

      Dim z_Id As Integer = Me.IdActual
      If z_Id <> 0 Then
        StrTrazabilidad.StrT.Doc.Anular(z_Id, Me.z_TipoDoc, "")
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  Private Sub AnularSeleccionMenuItem_Click(sender As Object, e As EventArgs) Handles AnularSeleccionMenuItem.Click
    Try

      ' Each document Id is sent once, even when several of its lines are selected in line
      ' mode.
      Dim z_ListaMensajes As New SW.FListaMensajes
      Dim z_Anulados As Integer = 0
      Dim z_MalAnulados As Integer = 0
      Dim z_Error As String = ""
      Dim z_Procesados As New System.Collections.Generic.HashSet(Of Integer)

      For i As Integer = 0 To Me.StrGr.StrGr.SelectedRows.Count - 1
        Dim z_Id As Integer = Me.StrGr.ValorI(0, Me.StrGr.StrGr.SelectedRows(i).Index)
        If z_Id <> 0 AndAlso z_Procesados.Add(z_Id) Then
          ' Anular returns whether it succeeded. Its result only feeds the success and failure
          ' counters.
          If StrTrazabilidad.StrT.Doc.Anular(z_Id, Me.z_TipoDoc, z_Error) Then
            z_Anulados += 1
          Else
            z_MalAnulados += 1
          End If
        End If
      Next

      ' A summary dialog reports how many documents succeeded and, when there were any, how many
      ' failed.
      With z_ListaMensajes
        .NuevaLinea(z_Anulados & " registros anulados")
        If z_MalAnulados > 0 Then
          .NuevaLinea(z_MalAnulados & " fallos anulando")
        End If
        .ShowDialog()
      End With

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  ''' <summary>
  ''' Administrators only. Like the annul selection, it removes duplicate Ids and counts the
  ''' successes and failures that Borrar returns.
  ''' </summary>
  Private Sub BorrarSeleccionMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarSeleccionMenuItem.Click
    Try
      If _ST.Core.Sistema.EsAdministrador(False, "") = False Then Exit Sub

      Dim z_ListaMensajes As New SW.FListaMensajes
      Dim z_Borrados As Integer = 0
      Dim z_MalBorrados As Integer = 0

      ' Without this set, a document with several lines selected in line mode would be deleted
      ' once per line, and every repeat would be counted.
      Dim z_Procesados As New System.Collections.Generic.HashSet(Of Integer)
      For i As Integer = 0 To Me.StrGr.StrGr.SelectedRows.Count - 1
        Dim z_Id As Integer = Me.StrGr.ValorI(0, Me.StrGr.StrGr.SelectedRows(i).Index)
        If z_Id <> 0 AndAlso z_Procesados.Add(z_Id) Then
          If StrTrazabilidad.StrT.Doc.Borrar(z_Id, Me.z_TipoDoc) Then
            z_Borrados += 1
          Else
            z_MalBorrados += 1
          End If
        End If
      Next

      With z_ListaMensajes
        .NuevaLinea(z_Borrados & " registros anulados")
        If z_MalBorrados > 0 Then
          .NuevaLinea(z_MalBorrados & " fallos anulando")
        End If
        .ShowDialog()
      End With

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub
End Class

End Namespace
