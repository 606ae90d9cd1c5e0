' Builds the SQL behind the article list and its family and type grids, and keeps the article
' classification tree that narrows that list. DimeFiltroArticulos turns the search box, the
' selected tree node, the family, type and class fields, the two combos and the saved filter into
' one condition. RellenaArticulos stores that condition in _UltimoFiltro before anything else,
' then either builds a default query or takes a saved listing's SQL and hands it to
' CorrigeSqlListado, which reads _UltimoFiltro to fill placeholders. The tree is loaded on demand:
' nodes carry a "~" child until they are first expanded. A menu action rebuilds TB_ART_TIPICOS for
' each third party and each centre from document lines on or after a chosen cutoff date.
Imports SW.Util
Imports SW.Form.Control
Imports SW.TipoDato
Imports SL
Imports DevExpress
Imports SW.Form
Imports DorraLor
Imports CalriRia
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FArticulosLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the grid query was built and sent; the early exit and the exception
    ''' path leave the default False.
    ''' </summary>
    Private Function RellenaArticulos() As Boolean
        Try
            ' Until _FormularioCargado is set, this does nothing, so events raised while the form
            ' loads cannot query the database.
            If Not _FormularioCargado Then Exit Function

            Dim TipoListado As String
            Dim NLin As Integer
            With CoLista
                TipoListado = NorsaNia.__Listados.__CodigoDeTexto(.Text)
                Dim Es_DS = ""
                ' The filter is built with the "A" alias and no WHERE keyword, and it is kept in
                ' _UltimoFiltro because CorrigeSqlListado reads it from there.
                _UltimoFiltro = DimeFiltroArticulos("A", False)
                If TipoListado = "" Or TipoListado = "(Defecto)" Then
                    Dim CamposDefecto As String
                    CamposDefecto = _ST.Core.Empresa.Articulos.CamposListaDefecto
                    ' An empty or "*" company setting falls back to the fixed column list;
                    ' otherwise the setting is prefixed only when it has no "A." at all, e.g.
                    ' "Cod_Articulo,Nombre" becomes "A.Cod_Articulo,A.Nombre", while a list with
                    ' any "A." is left untouched.
                    If CamposDefecto = "" Or CamposDefecto = "*" Then
                        CamposDefecto = "A.Cod_Articulo,A.Nombre,A.Familia,A.Tipo_Articulo AS Tipo,A.Clase"
                    Else
                        If InStr(CamposDefecto.ToUpper, "A.") = 0 Then
                            CamposDefecto = "A." & CamposDefecto
                            CamposDefecto = CamposDefecto.Replace(",", ",A.")
                        End If
                    End If
                    ' TipoUd is always appended: 'Ud' when TIPO_PRECIO is 1, and 'kg' for any
                    ' other value, including NULL.
                    CamposDefecto += ",Case A.TIPO_PRECIO When 1 Then 'Ud' ELSE 'kg' END TipoUd"
                    _UltimaSql = "Select " & CamposDefecto
                    _UltimaSql &= " FROM ARTICULOS A "
                    If _UltimoFiltro <> "" Then
                        _UltimaSql = _UltimaSql & " WHERE " & _UltimoFiltro
                    End If
                    _UltimaSql = _UltimaSql & " ORDER BY COD_ARTICULO"
                Else
                    ' Es_DS starts empty and is handed to both calls; CorrigeSqlListado applies it
                    ' as the grid format after replacing the placeholders.
                    _UltimaSql = _ST.Core.Herramientas.Listados.DimeInstruccionSql(TipoListado, Es_DS, False)
                    CorrigeSqlListado(_UltimaSql, Es_DS)
                End If
                ' The listing code is given to the grid before it is filled, so the grid knows
                ' which listing the rows belong to.
                _StrGrid.CodigoLista = TipoListado

                ' A failed fill shows ErrorEx only when it is set, and the counters below are
                ' still refreshed from whatever rows the grid holds.
                If _StrGrid.RellenaLista(_UltimaSql) = False Then If Not _StrGrid.ErrorEx Is Nothing Then MsgBox(_StrGrid.ErrorEx.ToString)
                NLin = _StrGrid.GridV.RowCount
                LNRegistros.Text = Format(NLin)
                ' After each refresh the rebuild button's text goes back to the standard control
                ' text colour.
                BArticulosRehacerLista.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
                LInfo.Text = NLin & " artículos"
            End With

            RellenaArticulos = True
        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function


    ''' <summary>
    ''' Rewrites SSQL in place: {A} becomes ARTICULOS, {Filtro} becomes the bare condition, and
    ''' {WFiltro} becomes " WHERE " plus the condition, or nothing when there is no filter. For
    ''' example, with _UltimoFiltro "A.CLASE='X'", "SELECT * FROM {A} A{WFiltro}" becomes "SELECT *
    ''' FROM ARTICULOS A WHERE A.CLASE='X'". It must run after _UltimoFiltro is set. On an
    ''' exception, SSQL may already be partly replaced and the result is False.
    ''' </summary>
    Public Function CorrigeSqlListado(ByRef SSQL As String, Formatos_DS As String) As Boolean
        Try
            SSQL = SSQL.Replace("{A}", "ARTICULOS")
            SSQL = SSQL.Replace("{Filtro}", _UltimoFiltro)
            If _UltimoFiltro = "" Then
                SSQL = SSQL.Replace("{WFiltro}", "")
            Else
                SSQL = SSQL.Replace("{WFiltro}", " WHERE " & _UltimoFiltro)
            End If

            ' The format is applied even when Formatos_DS is empty.
            _StrGrid.PonFormato(Formatos_DS)

            CorrigeSqlListado = True
        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Fills the families grid from TB_FAMILIAS in code order and returns the grid's own success
    ''' flag, or False after an exception.
    ''' </summary>
    Private Function RellenaFamilias() As Boolean
        Try
            Dim SSQL As String

            SSQL = "SELECT Codigo,Nombre,TipoFamilia FROM TB_FAMILIAS ORDER BY Codigo"
            RellenaFamilias = _StrGridFamilias.RellenaLista(SSQL)
        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Fills the article types grid from TB_ART_TIPOS in type order, returning the grid's result,
    ''' or False after an exception.
    ''' </summary>
    Private Function RellenaTipos() As Boolean
        Try
            Dim SSQL As String
            SSQL = "SELECT TIPO,DESCRIPCION FROM TB_ART_TIPOS "
            SSQL = SSQL & " ORDER BY TIPO"
            Return _StrGridTipos.RellenaLista(SSQL)
        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    Private Sub ValorArtTransfMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValorArtTransfMenuItem.Click
        Try
            ' Users without edit permission get a message and no grid.
            If _PermisosEditar = False Then
                MsgBox("NO TIENE PERMISOS")
                Exit Sub
            End If
            Dim ssql As String
            Dim p As SW.FGrDatos
            ssql = "SELECT COD_ARTICULO,NOMBRE,PRECIO_COMPRA,COSTE_ESTANDAR AS Coste_Ref,PRECIO_COSTE_TRANSF,PRECIO_MIN_VENTA,PRECIO_REF,PRECIO_PVP FROM ARTICULOS A "
            ' With PonerWhere True, the filter comes back already starting with " WHERE ", or as
            ' an empty string, so it can be appended straight after the table alias.
            ssql = ssql & DimeFiltroArticulos("A", True)
            ssql = ssql & " ORDER BY COD_ARTICULO"
            p = New SW.FGrDatos
            p.MostrarLista(_Sesion.Db, ssql, "Precios artículos para valorar transformación", True, _PermisosTotales, True, Not _PermisosTotales, True, ParentForm)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Joins every active filter control into one SQL condition. Each piece is added with a leading
    ''' " AND ", and only the first one is stripped at the end. TablaArticulos is the alias used to
    ''' qualify columns; an empty alias leaves them unqualified. Any exception returns an empty
    ''' string, which callers treat as no filter.
    ''' </summary>
    Private Function DimeFiltroArticulos(ByVal TablaArticulos As String, ByVal PonerWhere As Boolean) As String
        Try

            Dim SFiltro As String = ""
            Dim SWhere As String
            Dim HayFiltro As Boolean
            Dim tA As String = ""
            Dim text_aux As String

            If TablaArticulos <> "" Then tA = TablaArticulos & "."

            text_aux = TArticulo.Text
            ' The user's * and ? wildcards become SQL % and _. A text with no wildcard is wrapped
            ' for a contains search ("ABC" gives '%ABC%'), while "AB*" gives 'AB%', a starts-with
            ' search. An empty text or a lone "%" adds no condition.
            text_aux = text_aux.Replace("*", "%")
            text_aux = text_aux.Replace("?", "_")
            If text_aux <> "" And text_aux <> "%" Then
                If InStr(text_aux, "%") > 0 Or InStr(text_aux, "_") > 0 Then
                Else
                    text_aux = "%" & text_aux & "%"
                End If
                ' Quotes are doubled only after the wildcard handling, so a quote in the search
                ' text becomes '' inside the LIKE literal.
                text_aux = text_aux.Replace("'", "''")
                SFiltro = " AND (" & tA & "COD_ARTICULO LIKE '" & text_aux & "' OR " & tA & "NOMBRE LIKE '" & text_aux & "')"
                HayFiltro = True
            End If

            If TV.SelectedNode Is Nothing = False Then
                Dim CodNodo As String
                ' The node's Tag holds its bare classification code, used as an article code
                ' prefix: Tag "01" adds COD_ARTICULO LIKE '01%'. A node whose Tag is empty adds
                ' nothing.
                CodNodo = TV.SelectedNode.Tag.ToString
                If CodNodo <> "" Then SFiltro = SFiltro & " AND " & tA & "COD_ARTICULO LIKE '" & CodNodo.Replace("'", "''") & "%'"
            End If
            ' Family, type and class texts go through DimeFiltroSucesivo with ';' as the separator
            ' and the alias without a dot; its output is appended exactly as returned.
            SFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo(TablaArticulos, "FAMILIA", TFamilia.Text, False, False, ";")
            SFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo(TablaArticulos, "TIPO_ARTICULO", TTipo.Text, False, False, ";")
            SFiltro &= _Sesion.Db.SQL.DimeFiltroSucesivo(TablaArticulos, "Clase", TClase.Text, False, False, ";")

            ' Index 0 keeps only blocked articles (FECHA_BLOQUEO set), index 1 keeps only
            ' unblocked ones, and index 2, any other index or no selection adds nothing.
            Select Case CoBloqueo.SelectedIndex
                Case 0
                    SFiltro = SFiltro & " AND " & tA & "FECHA_BLOQUEO IS NOT NULL"
                Case 1
                    SFiltro = SFiltro & " AND " & tA & "FECHA_BLOQUEO IS NULL"
                Case 2
                    'TODOS
            End Select

            ' Index 0, no selection or an index above 9 adds nothing; indexes 1 to 9 each require
            ' one CH_ flag column to equal 1.
            Select Case CoTipo.SelectedIndex
                Case 0
                Case 1
                    SFiltro = SFiltro & " AND " & tA & "CH_RECEPCION=1 "
                Case 2
                    SFiltro = SFiltro & " AND " & tA & "CH_PIEZAS=1 "
                Case 3
                    SFiltro = SFiltro & " AND " & tA & "CH_MP_ET_CONT=1 "
                Case 4
                    SFiltro = SFiltro & " AND " & tA & "CH_ETI_CONTINUO=1 "
                Case 5
                    SFiltro = SFiltro & " AND " & tA & "CH_PRODUCTO_TERMINADO=1 "
                Case 6
                    SFiltro = SFiltro & " AND " & tA & "CH_DEPOSITO=1 "
                Case 7
                    SFiltro = SFiltro & " AND " & tA & "CH_MAQUILA=1 "
                Case 8
                    SFiltro = SFiltro & " AND " & tA & "CH_PORCIONADO=1 "
                Case 9
                    SFiltro = SFiltro & " AND " & tA & "CH_ALM_MECALUX=1 "
            End Select

            ' The filter chosen in CoFiltroArticulos is turned into a condition by
            ' Filtros.DimeFiltro and joined with AND as returned.
            SWhere = StrTrazabilidad.StrT.Utilidades.Filtros.DimeFiltro(CoFiltroArticulos.Text)
            If SWhere <> "" Then
                SFiltro = SFiltro & " AND " & SWhere
            End If

            If SFiltro <> "" Then
                ' Removes the leading 5-character " AND ", e.g. " AND A.FECHA_BLOQUEO IS NULL"
                ' becomes "A.FECHA_BLOQUEO IS NULL", or " WHERE A.FECHA_BLOQUEO IS NULL" when
                ' PonerWhere is set.
                If SFiltro.Substring(0, 5) = " AND " Then
                    SFiltro = SFiltro.Substring(5)
                End If
                If PonerWhere Then SFiltro = " WHERE " & SFiltro
            End If

            Return SFiltro

        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Both the button and the menu item rebuild the list with the current filters.
    ''' </summary>
    Private Sub BArticulosRehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BArticulosRehacerLista.Click, RehacerListaToolStripMenuItem.Click
        RellenaArticulos()
    End Sub

    Private Sub RecalcularLosArtTipicosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalcularLosArtTipicosMenuItem.Click
        Try

            Dim querynum As Integer
            Dim SSQL As String

            Dim Tercero As String
            Dim Centro As String
            Dim Tipo As String
            Dim Cuenta As Integer
            Dim Fecha As Date
            Dim CodTipoTercero As String = ""
            Dim CodTercero As String = ""
            Dim strCaption As String
            Dim n As Integer
            With Me
                ' Two confirmations and a day count are needed before anything changes.
                If MsgBox("Este proceso puede llevar mucho tiempo. ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If MsgBox("Se sustituirán los artículos típicos existentes por los utilizados en los últimos pedidos." & vbLf & "¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        strCaption = .Text
                        Dim ndiasN As String = ""

                        If StrInputBox("Indique el nº de días naturales con los que hallar los artículos típicos:", ndiasN, True, False, "", False, False, False, False) Then

                            Dim numerodiast As Integer = ndiasN.A_Integer
                            ' A day count that does not convert to a positive integer skips the
                            ' whole recalculation; otherwise Fecha is the current date from
                            ' DimeFecha minus that many days.
                            If numerodiast > 0 Then
                                Fecha = DateAdd(DateInterval.Day, -numerodiast, _ST.Core.DimeFecha(False))

                                Cursor.Current = Cursors.WaitCursor

                                ' Pass 0 walks third parties, with a null centre, and pass 1 walks
                                ' centres. The type and code prompts appear only in pass 0, and
                                ' their answers are reused to filter pass 1. InputBox returns an
                                ' empty string on cancel, which means no restriction.
                                For querynum = 0 To 1

                                    If querynum = 0 Then
                                        'CLIENTES
                                        SSQL = "SELECT COD_TERCERO,NULL AS COD_CENTRO,COD_TIPO_DEFECTO AS TIPO FROM " & _ST.Core.Empresa.TablaTerceros
                                        SSQL = SSQL & " WHERE COD_TERCERO IS NOT NULL "
                                        CodTipoTercero = InputBox("INDIQUE EL TIPO DE TERCERO PARA EL QUE DESEA RECALCULAR LOS ARTICULOS TIPICOS (EN BLANCO O CANCELAR: TODOS)")
                                        CodTercero = InputBox("INDIQUE LOS CODIGOS DE CLIENTES PARA LOS QUE DESEA RECALCULAR LOS ARTICULOS TIPICOS (EN BLANCO O CANCELAR: TODOS) (SEPARADOS POR PUNTO Y COMA)")
                                        If CodTercero <> "" Then SSQL &= _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "COD_TERCERO", CodTercero, False, False, ";")
                                        If CodTipoTercero <> "" Then SSQL &= _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "COD_TIPO_DEFECTO", CodTipoTercero, False, False, ";")
                                    Else
                                        SSQL = "SELECT COD_TERCERO,COD_CENTRO,COD_TIPO AS TIPO FROM " & _ST.Core.Empresa.TablaCentros
                                        SSQL = SSQL & " WHERE COD_TERCERO IS NOT NULL "

                                        If CodTercero <> "" Then SSQL &= _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaCentros, "COD_TERCERO", CodTercero, False, False, ";")
                                        If CodTipoTercero <> "" Then SSQL &= _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaCentros, "COD_TIPO", CodTipoTercero, False, False, ";")
                                    End If
                                    ' Both queries return third party, centre and type in columns
                                    ' 0, 1 and 2, so the same loop reads either result.
                                    Dim dsTmp As DataTable = _Sesion.Db.DataTable(SSQL, Nothing, "Table", False)
                                    If Not dsTmp Is Nothing Then

                                        'Bucle 1: Bucle principal: DATOS
                                        For Each row As DataRow In dsTmp.Rows
                                            ' n and Cuenta keep counting across both passes, and
                                            ' the label shows progress for each row before its
                                            ' recalculation.
                                            n += 1
                                            Tercero = row.Item(0).ToString
                                            Centro = row.Item(1).ToString
                                            Tipo = row.Item(2).ToString
                                            LInfo.Text = n & "-" & Tercero & "-" & Centro & "-" & Tipo & "-" & Cuenta

                                            ' Cuenta adds up the insert results from every call,
                                            ' giving the total reported at the end.
                                            Cuenta += CalcArtTipicos(Tercero, Centro, Tipo, Fecha)
                                        Next
                                    End If

                                Next
                                Cursor.Current = Cursors.Default
                                MsgBox(Cuenta & " ARTICULOS TIPICOS GENERADOS")
                            End If
                            ' The label gets back the form's own text, saved before the process
                            ' started.
                            LInfo.Text = strCaption
                        End If

                    End If
                End If
                ' The cursor is reset on every exit path, including a cancelled prompt.
                Cursor.Current = Cursors.Default
            End With
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MostrarError(ex, "")
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the typical articles of one third party, centre and type. It deletes their existing
    ''' rows, selects the distinct articles from document lines whose header has FECHA_ENTREGA on or
    ''' after Fecha and matches the same keys, and inserts one row per article. It returns the sum
    ''' of EjecutarSql's results for the inserts; after an exception it returns 0, even if some rows
    ''' were already inserted.
    ''' </summary>
    Private Function CalcArtTipicos(ByVal Tercero As String, ByVal Centro As String, ByVal Tipo As String, ByRef Fecha As Date) As Integer
        Dim Cuenta As Integer
        Try
            Dim SSQL As String
            Dim ssql2 As String
            Dim dsTmp As DataTable
            Dim Reg As DataRow

            ' Empty keys are compared as "~". An empty centre is also stored as "~", because
            ' Centro is reassigned in the null-centre branch below, so this delete finds the rows
            ' an earlier run inserted.
            SSQL = "DELETE FROM TB_ART_TIPICOS WHERE COD_TERCERO='" & If(Tercero = "", "~", Tercero).Replace("'", "''") &
                "' AND COD_CENTRO='" & If(Centro = "", "~", Centro).Replace("'", "''") &
                "' AND TIPO_TERCERO='" & If(Tipo = "", "~", Tipo).Replace("'", "''") & "'"
            _Sesion.Db.EjecutarSql(SSQL, False)

            SSQL = "SELECT DISTINCT L.COD_ARTICULO,A.NOMBRE "
            SSQL &= "FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L," &
            _ST.Core.Empresa.Docs.TablaAlbVCab & " C,ARTICULOS A "
            SSQL = SSQL & "WHERE C.FECHA_ENTREGA >=" & _Sesion.Db.SQL.A_Fecha(Fecha, False) & " AND C.COD_PEDIDO=L.COD_PEDIDO "
            SSQL = SSQL & "AND A.COD_ARTICULO=L.COD_ARTICULO "
            SSQL = SSQL & "AND C.COD_TERCERO='" & Tercero.Replace("'", "''") & "' "
            ' With an empty centre, only headers with a NULL COD_CENTRO count, so a third party's
            ' own rows are kept separate from its centres' rows.
            If Centro <> "" Then
                SSQL = SSQL & "AND C.COD_CENTRO='" & Centro.Replace("'", "''") & "' "
            Else
                SSQL = SSQL & "AND C.COD_CENTRO IS NULL "
                Centro = "~"
            End If
            SSQL = SSQL & "AND C.TIPO_TERCERO='" & Tipo.Replace("'", "''") & "' "

            dsTmp = _Sesion.Db.DataTable(SSQL, Nothing, "Table", False)

            If Not dsTmp Is Nothing Then
                For Each Reg In dsTmp.Rows

                    ' Starts from an INSERT with empty column and value lists, which
                    ' ColocarCampoINSERT fills one field at a time.
                    ssql2 = "INSERT INTO TB_ART_TIPICOS () VALUES ()"
                    ssql2 = _Sesion.Db.SQL.ColocarCampoINSERT(ssql2, "COD_TERCERO", Tercero, True)
                    ssql2 = _Sesion.Db.SQL.ColocarCampoINSERT(ssql2, "COD_CENTRO", Centro, True)
                    ssql2 = _Sesion.Db.SQL.ColocarCampoINSERT(ssql2, "TIPO_TERCERO", Tipo, True)
                    ssql2 = _Sesion.Db.SQL.ColocarCampoINSERT(ssql2, "COD_ARTICULO", Reg.Item(0).ToString, True)
                    ssql2 = _Sesion.Db.SQL.ColocarCampoINSERT(ssql2, "CONCEPTO", Reg.Item(1).ToString, True)
                    Cuenta = Cuenta + _Sesion.Db.EjecutarSql(ssql2, False)

                Next
            End If

            CalcArtTipicos = Cuenta
        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    Private Sub CoTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoTipo.SelectedIndexChanged
        ' Changing the type combo reruns the list refresh, just as a tree selection does.
        RellenaLV()
    End Sub

    Private Sub CoBloqueo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoBloqueo.SelectedIndexChanged
        ' The block combo refreshes the same way.
        RellenaLV()
    End Sub

    Private Sub TV_AfterExpand(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TV.AfterExpand

        Try
            Dim Hecho As Boolean
            ' A single "~" child marks a node whose children have not been loaded. The first
            ' expansion loads them together with their own children, and if only the marker is
            ' still left it is removed so the node no longer shows an expander.
            If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Text = "~" Then
                RellenaNodosClasif(e.Node, True)
                If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Text = "~" Then
                    e.Node.Nodes.Clear()
                Else
                    Hecho = True
                End If
            Else
                Hecho = True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clears Nodo and reloads its children from TbArtClasificacion, using Padre IS NULL when
    ''' Nodo's Tag is empty and Padre equal to the code otherwise. With RellenarNietos True, each
    ''' child's real children are loaded too, and those get a "~" marker. A shown node therefore has
    ''' an expander only when it really has sub-records. Returns False only after an exception.
    ''' </summary>
    Private Function RellenaNodosClasif(ByVal Nodo As TreeNode, ByVal RellenarNietos As Boolean) As Boolean
        Try
            Dim SSQL As String
            Dim Codigo As String
            Dim Cod As String
            Dim Descripcion As String
            Dim Reg As DataRow
            Dim Rs As System.Data.DataTable
            Dim Nd As TreeNode

            Nodo.Nodes.Clear()

            Codigo = Nodo.Tag.ToString
            SSQL = "SELECT Codigo,Descripcion FROM TbArtClasificacion"
            If Codigo = "" Then
                SSQL = SSQL & " WHERE Padre IS NULL"
            Else
                SSQL = SSQL & " WHERE Padre=" & _Sesion.Db.SQL.PonComillas(Codigo)
            End If
            SSQL = SSQL & " ORDER BY Codigo"

            Rs = _Sesion.Db.DataTable(SSQL, Nothing, "Table", False)
            ' No rows leaves Nodo with no children.
            If Rs Is Nothing OrElse Rs.Rows.Count = 0 Then
                If Codigo = "" Then
                End If
            Else

                For Each Reg In Rs.Rows
                    Cod = Reg.Item(0).ToString
                    ' The visible text combines the code, passed through STR_PonEspacios with 7,
                    ' and the description; the bare code goes into Tag, which filtering, editing
                    ' and deleting read.
                    Descripcion = STR_PonEspacios(Cod, 7, False, False) & " " & Reg.Item(1).ToString
                    Nd = Nodo.Nodes.Add(Descripcion)
                    Nd.Tag = Cod
                    If RellenarNietos Then
                        RellenaNodosClasif(Nd, False)
                    Else
                        Nd.Nodes.Add("~")
                    End If
                Next
            End If

            RellenaNodosClasif = True
        Catch ex As Exception
            MostrarError(ex, "")
            Exit Function
        End Try
    End Function

    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TV.AfterSelect
        RellenaLV()
    End Sub

    Private Sub TV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TV.MouseDown
        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' A right click opens the classification menu at the mouse position over the tree.
                PopUp(TV, ClasifMenuItem, e.X, e.Y)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ClasifNuevoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClasifNuevoMenuItem.Click

        Try

            Dim P As SW.FEdRegistro
            Dim nodoPadre As String

            ' Without creation permission this returns silently, unlike the edit and delete
            ' actions.
            If _PermisosNuevo = False Then Exit Sub

            If TV.SelectedNode Is Nothing Then
                MsgBox("Seleccione el nodo del arbol donde crear uno nuevo")
                Exit Sub
            End If

            P = New SW.FEdRegistro
            nodoPadre = TV.SelectedNode.Tag.ToString

            ' The new record's Padre defaults to the selected node's code, and that node is then
            ' reloaded so the new child appears.
            P.AsignaValorPorDefecto("Padre", nodoPadre)
            P.NuevoRegistro(_Sesion.Db, "SELECT * FROM TbArtClasificacion", "Introduzca los datos", Nothing)
            RellenaNodosClasif(TV.SelectedNode, True)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ClasifEditarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClasifEditarMenuItem.Click
        Try

            Dim Codigo As String
            Dim P As SW.FEdRegistro

            If _PermisosEditar = False Then
                MsgBox("NO TIENE PERMISOS")
                Exit Sub
            End If

            If TV.SelectedNode Is Nothing Then
                MsgBox("Seleccione el nodo a editar")
                Exit Sub
            End If

            P = New SW.FEdRegistro
            Codigo = TV.SelectedNode.Tag.ToString
            ' The parent is reloaded afterwards because editing can change the node's displayed
            ' text.
            P.EditarRegistro(_Sesion.Db, "SELECT * FROM TbArtClasificacion WHERE Codigo='" & Codigo.Replace("'", "''") & "'", "", Nothing)
            RellenaNodosClasif(TV.SelectedNode.Parent, True)

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ClasifBorrarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClasifBorrarMenuItem.Click
        Dim Codigo As String
        Dim SSQL As String
        Try

            If _PermisosBorrar = False Then
                MsgBox("NO TIENE PERMISOS")
                Exit Sub
            End If

            If TV.SelectedNode Is Nothing Then
                MsgBox("Seleccione el nodo del arbol donde crear uno nuevo")
                Exit Sub
            End If

            Codigo = TV.SelectedNode.Tag.ToString
            SSQL = "DELETE FROM TbArtClasificacion WHERE Codigo=" & _Sesion.Db.SQL.PonComillas(Codigo)
            ' A result of 0 from EjecutarSql is reported as a failed delete; otherwise the parent
            ' is reloaded so the removed node disappears.
            If _Sesion.Db.EjecutarSql(SSQL, False) = 0 Then
                MsgBox("Error borrando")
            Else
                RellenaNodosClasif(TV.SelectedNode.Parent, True)
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the editor for the article in the grid's current row when the user has edit
    ''' permission. The article list is refreshed and True is returned only when PantallaEditar
    ''' reports True; every other path returns False.
    ''' </summary>
    Private Function EditarArticulo() As Boolean
        Dim Codigo As String

        Try
            If _PermisosEditar = False Then GoTo Salida

            Codigo = StrTrazabilidad.StrT.Datos.Grid.Actual(_StrGrid, Nothing)
            If Codigo = "" Then GoTo Salida
            If StrTrazabilidad.StrT.Datos.Articulos.PantallaEditar(Codigo, Nothing, False) Then
                RellenaArticulos()
                Return True
            End If
Salida:
            Return False

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the family editor for the current family row, and refills the families grid only when
    ''' the dialog closes with OK.
    ''' </summary>
    Private Function EditarFamilia() As Boolean
        Dim Codigo As String

        Try

            Codigo = StrTrazabilidad.StrT.Datos.Grid.Actual(_StrGridFamilias, Nothing)
            If Codigo <> "" Then

                If _ST.Core.Empresa.Familias.WinPantallaEditar(Codigo, "") = Windows.Forms.DialogResult.OK Then RellenaFamilias()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function



End Class
End Namespace
