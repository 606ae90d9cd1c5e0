' Article helpers over the ARTICULOS table: wiring a context menu onto a text control, opening the
' list, edit, new, weight-range, stock and point-of-sale forms behind permission checks, running
' selection dialogs, looking an article up in an in-memory table, inserting a new article and
' reading single fields. The menu items keep the target control in their Tag, and the shared click
' handlers read it back to edit or select that control's article. Screen openers show a modal
' dialog when no parent window is given and an MDI child otherwise. Lookups by purchase or sale go
' through the lazily loaded shared table z_DT_Articulos. Every method catches its exceptions,
' shows them through MostrarError and returns an empty or default value.
Imports System.Web.Services
Imports SL.DB
Imports StrTrazabilidad.StrT.Datos.Maestros
Imports NorsaNia.Maestro
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Datos

    Partial Public Class Articulos

#Region "MenuContextual"
        ''' <summary>
        '''  Proposito: Inserta un menu contextual en un control
        '''  Salida: (True/False)
        ''' </summary>
        Public Shared Function menuContextual(ctrTexto As Control) As Boolean
            ' --------------------------------------------------------------------------------------
            Dim ctsContextual As New ContextMenuStrip ' (A)
            Dim tsiEditar, tsiNuevo, tsiLista, tsiSeleccionar As ToolStripItem
            ' --------------------------------------------------------------------------------------
            ' Inserta menu contextual
            tsiEditar = ctsContextual.Items.Add("Editar artículo")
            ' The control is stored in Tag so the shared click handler can find which text box to
            ' read; only the edit and selection items get it, because only their handlers read the
            ' sender's Tag.
            tsiEditar.Tag = ctrTexto
            ctsContextual.Items.Add(New ToolStripSeparator)
            tsiNuevo = ctsContextual.Items.Add("Nuevo artículo")
            tsiLista = ctsContextual.Items.Add("Lista artículos")
            ctsContextual.Items.Add(New ToolStripSeparator)
            tsiSeleccionar = ctsContextual.Items.Add("Selección (F12)")
            tsiSeleccionar.Tag = ctrTexto
            ctrTexto.ContextMenuStrip = ctsContextual

            ' The handlers are Shared methods, so they can be attached without an instance of
            ' Articulos.
            AddHandler tsiEditar.Click, AddressOf ArticuloEditar_Click
            AddHandler tsiNuevo.Click, AddressOf ArticuloNuevo_Click
            AddHandler tsiLista.Click, AddressOf ArticuloLista_Click
            AddHandler tsiSeleccionar.Click, AddressOf ArticuloSeleccion_Click
        End Function

        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: pArticuloEditar_Click 
        ''' DESCRIPCION: Llamada al formulario de Edicion de Articulos desde el menu contextual
        ''' FECHA: 09/02/2012
        ''' </summary>
        Public Shared Sub ArticuloEditar_Click(sender As System.Object, e As System.EventArgs)
            ' --------------------------------------------------------------------------------------
            Dim strCualArticulo As String
            ' --------------------------------------------------------------------------------------
            Try

                ' The sender is the menu item and its Tag is the control set in menuContextual;
                ' the control's text is taken as the article code. A Tag that is not a Control
                ' makes the cast throw, and the Catch shows the error.
                strCualArticulo = CType(CType(sender, ToolStripItem).Tag, Control).Text
                ' An empty box leaves nothing to edit, so the handler returns without any message.
                If strCualArticulo = "" Then Exit Sub
                ' The edit screen is opened only for a code that Existe accepts; an unknown code
                ' gets a message box instead.
                If _ST.Core.Empresa.Articulos.Existe(strCualArticulo) Then
                    Dim f As System.Windows.Forms.Form = Nothing
                    ' A Nothing parent goes through PantallaEditar to PantallaEditarArticulo with
                    ' no parent window.
                    PantallaEditar(strCualArticulo, f)
                Else
                    MsgBox("No existe el artículo: " & strCualArticulo)
                    Exit Sub
                End If
                Exit Sub
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub
#End Region

        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: ArticuloNuevo_Click 
        ''' DESCRIPCION: Llamada al formulario de Edicion de Articulos desde el menu contextual
        ''' </summary>
        Public Shared Sub ArticuloNuevo_Click(sender As System.Object, e As System.EventArgs)
            ' --------------------------------------------------------------------------------------
            Try
                ' PantallaNuevo with a Nothing parent reaches PantallaEditarArticulo with an empty
                ' code, which selects the new-article path.
                Dim f As Form = Nothing
                PantallaNuevo(f)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: ArticuloLista_Click 
        ''' DESCRIPCION: Llamada al formulario de lista de Articulos desde el menu contextual
        ''' </summary>
        Public Shared Sub ArticuloLista_Click(sender As System.Object, e As System.EventArgs)
            ' --------------------------------------------------------------------------------------
            Try
                ' With a Nothing parent, PantallaLista takes its modal branch and disposes the
                ' form when it closes.
                Dim f As Form = Nothing
                PantallaLista(f)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: ArticuloSeleccion_Click 
        ''' DESCRIPCION: Llamada al formulario de Seleccion de Articulos
        ''' </summary>
        Public Shared Sub ArticuloSeleccion_Click(sender As System.Object, e As System.EventArgs)
            ' --------------------------------------------------------------------------------------
            Try
                ' The Tag holds the control set in menuContextual; Seleccionar is called for a
                ' single choice with default fields, and its returned code is not used here.
                Dim CasillaTexto As Control = CType(CType(sender, ToolStripItem).Tag, Control)
                Seleccionar(CasillaTexto, False)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub
        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: pPantallaRangosPeso()
        ''' DESCRIPCION: Llamada al formulario de Rangos Articulos
        ''' </summary>
        Public Shared Function PantallaRangosPeso(VentanaPadre As Form) As Boolean
            ' --------------------------------------------------------------------------------------
            Try
                ' Without ACCESO_ARTICULOS no Return is reached, so the function gives the Boolean
                ' default False.
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ARTICULOS", True) Then
                    ' With no parent the form is shown modally and disposed by Using. With a
                    ' parent it becomes a maximized MDI child that stays open after the call.
                    If VentanaPadre Is Nothing Then
                        Using f As New FArtRangosPeso
                            f.ShowDialog()
                        End Using
                    Else
                        Dim strNombre As String = "RANGOS_PESO"
                        If Not SW.Form.MDI.EstaCargado(VentanaPadre, strNombre, True) Then
                            Dim RangoPeso As New FArtRangosPeso
                            RangoPeso.WindowState = FormWindowState.Maximized
                            RangoPeso.Tag = strNombre
                            RangoPeso.MdiParent = VentanaPadre
                            RangoPeso.Show()
                        End If
                    End If
                    ' True is returned both when a form was opened and when EstaCargado reported
                    ' one already loaded.
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: SeleccionarTactil 
        ''' DESCRIPCION: Llamada al formulario de Seleccion tactil para articulos
        ''' FECHA: 08/01/2016
        '''</summary>
        Public Shared Function SeleccionarTactil(CasillaTexto As Control, Optional CondicionAdicional As String = "", Optional ByRef RespNombre As String = "", Optional IncluirBloqueados As Boolean = False, Optional Campos As String = "COD_ARTICULO,NOMBRE", Optional CamposOrden As String = "COD_ARTICULO", Optional pregunta As String = "") As String
            Try
                ' Blocked articles are left out by adding FECHA_BLOQUEO IS NULL, joined with AND
                ' to any caller condition; "FAMILIA='X'" becomes "FAMILIA='X' AND FECHA_BLOQUEO IS
                ' NULL".
                If IncluirBloqueados = False Then
                    If CondicionAdicional <> "" Then CondicionAdicional += " AND "
                    CondicionAdicional += "FECHA_BLOQUEO IS NULL"
                End If
                ' Campos, the condition and CamposOrden are pasted into the SQL as they are, so
                ' callers must pass valid SQL fragments. With the defaults the text is "SELECT
                ' COD_ARTICULO,NOMBRE FROM ARTICULOS WHERE FECHA_BLOQUEO IS NULL ORDER BY
                ' COD_ARTICULO", and an empty CamposOrden drops the ORDER BY.
                Dim strSQL As String = "SELECT " & Campos & " FROM ARTICULOS"
                If CondicionAdicional <> "" Then strSQL += " WHERE " & CondicionAdicional
                If CamposOrden <> "" Then strSQL += " ORDER BY " & CamposOrden
                Dim dt As DataTable = _Sesion.Db.DataTable(strSQL, Nothing, "Articulo", False)

                ' An empty prompt falls back to the fixed touch-screen question.
                If pregunta = "" Then pregunta = "Seleccione ARTICULO"
                ' RespNombre is passed on ByRef, so the caller's variable receives whatever
                ' W_SeleccionTactil writes to it.
                Return _ST.Core.Utilidades.W_SeleccionTactil(pregunta, dt, RespNombre, CasillaTexto)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function
        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: Seleccionar 
        ''' DESCRIPCION: Llamada al formulario de Seleccion de articulos
        '''</summary>
        Public Shared Function Seleccionar(Optional CasillaTexto As Control = Nothing, Optional MultiSeleccion As Boolean = False, Optional CondicionAdicional As String = "", Optional ByRef RespNombre As String = "",
                                              Optional IncluirBloqueados As Boolean = False,
                                              Optional Campos As String = "COD_ARTICULO,NOMBRE",
                                              Optional CamposFiltro As String = "COD_ARTICULO,NOMBRE",
                                              Optional CamposOrden As String = "COD_ARTICULO",
                                              Optional Tactil As Boolean = False) As String
            Try
                If Tactil Then
                    Return SeleccionarTactil(CasillaTexto, CondicionAdicional, RespNombre, IncluirBloqueados, Campos, CamposOrden)
                Else
                    If IncluirBloqueados = False Then
                        If CondicionAdicional <> "" Then CondicionAdicional += " AND "
                        CondicionAdicional += "FECHA_BLOQUEO IS NULL"
                    End If

                    Dim respCodigos As String
                    ' The search runs against ARTICULOS with CamposFiltro as the searchable
                    ' columns and the built condition. MultiSeleccion is handed to the dialog
                    ' unchanged.
                    respCodigos = _ST.Core.Utilidades.Seleccionar(CasillaTexto, Campos, "ARTICULOS", CamposFiltro, CondicionAdicional, CamposOrden, "Seleccione artículo", MultiSeleccion)
                    ' An empty answer returns "" and leaves RespNombre as it was. Otherwise
                    ' RespNombre is filled from the returned codes.
                    If respCodigos <> "" Then
                        RespNombre = _ST.Core.Empresa.Articulos.DimeNombre(respCodigos)
                        Return respCodigos
                    Else
                        Return ""
                    End If
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function


        ''' <summary>
        ''' Shared cache of unblocked articles, loaded once by CargarDataTableArticulos. It is
        ''' public, so setting it to Nothing makes the next lookup read the database again.
        ''' </summary>
        Public Shared z_DT_Articulos As DataTable
        Private Shared Function CargarDataTableArticulos() As DataTable
            Try
                ' While the cache is set, article changes made after the first load are not seen
                ' by BuscaArticulo(EsCompra, ...).
                If z_DT_Articulos IsNot Nothing Then
                    Return z_DT_Articulos
                End If

                ' The columns must cover every field that BuscaArticulo reads when HayTercero is
                ' False, plus CH_RECEPCION and CH_VENTAS for its condition. COD_ART_TERCERO is not
                ' loaded, so this table only works with HayTercero False.
                Dim strSQL As String = "SELECT COD_ARTICULO,NOMBRE,FAMILIA,ESTADO"
                strSQL += ",CH_RECEPCION,CH_VENTAS"
                strSQL += ",TIPO_PRECIO,UD_FACT,TipoIvaCompra,TipoIvaVenta"
                strSQL += " FROM ARTICULOS"
                strSQL += " WHERE FECHA_BLOQUEO IS NULL"
                z_DT_Articulos = _Sesion.Db.DataTable(strSQL, Nothing, "Table", False)
                ' The table is renamed "Art" after loading under the name "Table".
                z_DT_Articulos.TableName = "Art"
                Return z_DT_Articulos
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                ' On failure Nothing is returned and the cache stays unset, so the next call tries
                ' the query again.
                Return Nothing
            End Try
        End Function

        Public Shared Function BuscaArticulo(EsCompra As Boolean, Dato As String, Optional ByRef CodArticulo As String = "",
                                            Optional ByRef Nombre As String = "",
                                            Optional ByRef Familia As String = "",
                                            Optional ByRef Estado As String = "",
                                            Optional ByRef TipoPrecio As Integer = 0,
                                            Optional ByRef TipoIva As String = "",
                                            Optional ByRef TipoUd As String = "",
                                            Optional ByRef DV As DataView = Nothing) As Integer
            Try
                Dim Condicion As String
                ' Purchases only match articles flagged for reception, and sales only match
                ' articles flagged for sale.
                If EsCompra Then
                    Condicion = "CH_RECEPCION=1"
                Else
                    Condicion = "CH_VENTAS=1"
                End If
                Dim ta As String = ""
                Dim tv As String = ""
                ' Both VAT types are received into ta and tv, in the overload's parameter order
                ' after TipoUd, and only the one for the current direction is copied to TipoIva.
                Dim datos As Integer = BuscaArticulo(CargarDataTableArticulos, Condicion, False, Dato, CodArticulo, Nombre, Familia, Estado,
                                                     TipoPrecio, TipoUd, ta, tv, DV)
                If EsCompra Then
                    TipoIva = ta
                Else
                    TipoIva = tv
                End If
                ' This is the number of matching rows, 0 when none match. An exception also yields
                ' 0, the Integer default, because the Catch has no Return.
                Return datos
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Matches Dato first as an exact code and then as a substring of the code, of the
        ''' third-party code when HayTercero is set, or of the name. The first row's values are
        ''' copied to the ByRef outputs and the row count is returned.
        ''' </summary>
        Public Shared Function BuscaArticulo(ByRef DT As DataTable, Condicion As String, HayTercero As Boolean, Dato As String, Optional ByRef CodArticulo As String = "",
                                            Optional ByRef Nombre As String = "",
                                            Optional ByRef Familia As String = "",
                                            Optional ByRef Estado As String = "",
                                            Optional ByRef TipoPrecio As Integer = 0,
                                            Optional ByRef TipoUd As String = "",
                                            Optional ByRef TipIvaCompra As String = "",
                                            Optional ByRef TipIvaVenta As String = "",
                                            Optional ByRef DV As DataView = Nothing) As Integer
            Try
                ' All outputs are cleared first, so a call with no match never leaves values from
                ' an earlier call.
                CodArticulo = ""
                Nombre = ""
                Familia = ""
                TipIvaCompra = ""
                TipIvaVenta = ""
                Estado = ""
                TipoPrecio = 0
                TipoUd = ""

                ' Dato goes into a RowFilter string literal, so quotes are removed rather than
                ' escaped; "O'Brien" becomes "OBrien".
                Dato = Dato.Trim
                Dato = Dato.Replace("'", "")
                ' Empty input returns 0 with the outputs already cleared and DV left as the caller
                ' passed it.
                If Dato = "" Then Return 0
                Dim datos As Integer = 0
                ' The view is handed back through DV, so the caller can walk every match and not
                ' only the first.
                DV = New DataView(DT)
                If DV Is Nothing Then
                    Return 0
                Else
                    ' The condition gets an AND prefix once and is then appended to both the exact
                    ' and the substring filter.
                    If Condicion <> "" Then Condicion = " AND " & Condicion
                    ' Exact code match first: Dato "12" with "CH_VENTAS=1" gives
                    ' "COD_ARTICULO='12' AND CH_VENTAS=1".
                    DV.RowFilter = "COD_ARTICULO='" & Dato & "'" & Condicion
                    If DV.Count = 0 Then
                        ' The OR alternatives are grouped in parentheses so the AND condition
                        ' applies to all of them: "(COD_ARTICULO LIKE '%12%' OR NOMBRE LIKE
                        ' '%12%') AND CH_VENTAS=1".
                        Dim Filter As String = "(COD_ARTICULO LIKE '%" & Dato & "%'"
                        If HayTercero Then
                            ' HayTercero requires DT to have a COD_ART_TERCERO column, or
                            ' RowFilter throws.
                            Filter += " OR COD_ART_TERCERO LIKE '%" & Dato & "%'"
                        End If
                        Filter += " OR NOMBRE LIKE '%" & Dato & "%'"
                        Filter += ")" & Condicion
                        DV.RowFilter = Filter
                    End If
                    ' With no Sort set, row 0 is the first match in table order, and it alone
                    ' fills the outputs.
                    datos = DV.Count
                    If datos > 0 Then
                        CodArticulo = DV.Item(0).Item("COD_ARTICULO").ToString
                        Nombre = DV.Item(0).Item("NOMBRE").ToString
                        Familia = DV.Item(0).Item("FAMILIA").ToString
                        If HayTercero Then
                            Dim CodArtTercero As String = DV.Item(0).Item("COD_ART_TERCERO").ToString
                            ' A third-party code is put in front of the name: "AB1" and "Tomate"
                            ' give "AB1-Tomate".
                            If CodArtTercero <> "" Then Nombre = CodArtTercero & "-" & Nombre
                        End If
                        TipIvaCompra = DV.Item(0).Item("TipoIvaCompra").ToString
                        If TipIvaCompra = "" Then TipIvaCompra = _ST.Empresa.TipoIvaCompraDefecto

                        TipIvaVenta = DV.Item(0).Item("TipoIvaVenta").ToString
                        If TipIvaVenta = "" Then TipIvaVenta = _ST.Empresa.TipoIvaVentaDefecto

                        Estado = DV.Item(0).Item("ESTADO").ToString
                        ' TIPO_PRECIO is converted through A_Integer, not with a direct cast.
                        TipoPrecio = _Sesion.Db.A_Integer(DV.Item(0).Item("TIPO_PRECIO"))
                        TipoUd = DV.Item(0).Item("UD_FACT").ToString
                        ' An article with no billing unit is reported as "UD".
                        If TipoUd = "" Then TipoUd = "UD"
                    End If
                    Return datos
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Public Shared Function GrabarNuevo(CodArticulo As String, Nombre As String, TipIvaCompra As String, TipIvaVenta As String, Familia As String, TipoPrecio As Integer,
                                        Optional ByVal Campos() As String = Nothing,
                                        Optional ByVal Valores() As String = Nothing) As Boolean
            Try
                ' n is the last index of the caller's extra fields, or -1 when there are none, so
                ' the five fixed fields start right after them. Two extras (n=1) grow both arrays
                ' to seven slots and use indexes 2 to 6.
                Dim n As Integer = If(Campos Is Nothing, -1, Campos.GetUpperBound(0))
                ReDim Preserve Campos(n + 5)
                ' Valores is resized from the bound of Campos, so extra names and values must come
                ' in the same order and count.
                ReDim Preserve Valores(n + 5)

                Campos(n + 1) = "NOMBRE"
                Valores(n + 1) = _Sesion.Db.SQL.PonComillas(Nombre)

                Campos(n + 2) = "FAMILIA"
                Valores(n + 2) = _Sesion.Db.SQL.PonComillas(Familia)

                Campos(n + 3) = "TipoIvaCompra"
                Valores(n + 3) = _Sesion.Db.SQL.PonComillas(TipIvaCompra)

                Campos(n + 4) = "TipoIvaVenta"
                Valores(n + 4) = _Sesion.Db.SQL.PonComillas(TipIvaVenta)

                Campos(n + 5) = "TIPO_PRECIO"
                Valores(n + 5) = TipoPrecio.ToString

                ' The code is passed as a separate key with its column name COD_ARTICULO. The
                ' remaining strings name the table, "ARTICULOS_NUEVO" and the registration date
                ' and user columns.
                Return StrTrazabilidad.StrT.Datos.Maestros.GrabarNuevo("COD_ARTICULO", CodArticulo, "ARTICULOS", Campos, Valores, "ARTICULOS_NUEVO", "Fecha_ALTA", "Usuario_ALTA")
            Catch ex As Exception
                ' An exception gives False, the Boolean default.
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: PantallaLista 
        ''' DESCRIPCION: Llamada al formulario de Lista de Articulos
        ''' ARGUMENTOS: VentanaPadre (E)
        ''' </summary>
        Public Shared Function PantallaLista(Optional ByRef VentanaPadre As Form = Nothing, Optional FinalizarAlCerrar As Boolean = False) As Boolean
            ' --------------------------------------------------------------------------------------
            Try
                ' Same modal-or-MDI pattern as PantallaRangosPeso, with "ARTICULOS" as the name
                ' checked by EstaCargado and stored in Tag.
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ARTICULOS", True) Then
                    If VentanaPadre Is Nothing Then
                        Using f As New FArticulosLista
                            ' FinalizarAlCerrar is set on the form in both the modal and the MDI
                            ' branch.
                            f.FinalizarAlCerrar = FinalizarAlCerrar
                            f.ShowDialog()
                        End Using
                    Else
                        Dim strNombre As String = "ARTICULOS"
                        If Not SW.Form.MDI.EstaCargado(VentanaPadre, strNombre, True) Then
                            Dim ArticulosLista As New FArticulosLista
                            ArticulosLista.WindowState = FormWindowState.Maximized
                            ArticulosLista.FinalizarAlCerrar = FinalizarAlCerrar
                            ArticulosLista.Tag = strNombre
                            ArticulosLista.MdiParent = VentanaPadre
                            ArticulosLista.Show()
                        End If
                    End If
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Public Shared Function PantallaEditar(ByRef codArticulo As String, Optional ByRef VentanaPadre As Form = Nothing, Optional FinalizarAlCerrar As Boolean = False) As Boolean
            ' The third argument is left out, so no new-article template is used.
            Return PantallaEditarArticulo(codArticulo, VentanaPadre, , FinalizarAlCerrar)
        End Function

        ''' <summary>
        ''' Two permission checks: general article access, then ARTICULOS_NUEVO or ARTICULOS_EDITAR,
        ''' chosen by whether codArticulo is empty. Failing either reaches no Return, so the result
        ''' is False.
        ''' </summary>
        Private Shared Function PantallaEditarArticulo(ByRef codArticulo As String, Optional ByRef VentanaPadre As Form = Nothing, Optional PlantillaNuevoArticulo As String = "", Optional FinalizarAlCerrar As Boolean = False) As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ARTICULOS", True) Then
                    Dim Permiso As String
                    If codArticulo = "" Then
                        Permiso = "ARTICULOS_NUEVO"
                    Else
                        Permiso = "ARTICULOS_EDITAR"
                    End If
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Permiso, True) Then
                        ' The configuration value "Maestro" sends the call to the WinPantalla
                        ' screens, which return a DialogResult. Any other value opens
                        ' FArticulosEditar.
                        If _ST.Core.ParametroConfiguracion("ArtPantallaEdicion") = "Maestro" Then
                            Dim resp As DialogResult
                            Dim Posicion As Integer
                            If codArticulo = "" Then
                                ' The new-article call starts with Posicion -1 and an empty code.
                                ' Only DialogResult.OK counts as success.
                                Posicion = -1
                                resp = _ST.Core.Empresa.Articulos.WinPantallaNuevo(Posicion, codArticulo, Nothing, Nothing, "")
                                If resp = DialogResult.OK Then
                                    Return True
                                Else
                                    Return False
                                End If
                            Else
                                resp = _ST.Core.Empresa.Articulos.WinPantallaEditar(codArticulo, "")
                                If resp = DialogResult.OK Then
                                    Return True
                                Else
                                    Return False
                                End If
                            End If
                        Else
                            ' In this branch the result is True whatever the form's outcome, and
                            ' the form's CodArticulo is copied back to the caller's ByRef code
                            ' after IniciarFormulario returns.
                            Dim f As New FArticulosEditar(codArticulo)
                            f.FinalizarAlCerrar = FinalizarAlCerrar
                            f.PlantillaNuevoArticulo = PlantillaNuevoArticulo
                            _ST.Core.Empresa.PropiedadesControl.IniciarFormulario(f, VentanaPadre)
                            codArticulo = f.CodArticulo
                            Return True
                        End If
                    End If
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: PantallaNuevo 
        ''' DESCRIPCION: Llamada al formulario de Nuevo Articulo
        ''' ARGUMENTOS: VentanaPadre (E)
        ''' </summary>
        Public Shared Function PantallaNuevo(Optional ByRef VentanaPadre As Form = Nothing, Optional PlantillaNuevoArticulo As String = "", Optional FinalizarAlCerrar As Boolean = False) As Boolean
            ' --------------------------------------------------------------------------------------
            Try
                ' ARTICULOS_NUEVO is checked here and again, along with ACCESO_ARTICULOS, inside
                ' PantallaEditarArticulo.
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ARTICULOS_NUEVO", True) Then
                    ' The empty code is what makes PantallaEditarArticulo take the new-article
                    ' path.
                    Dim cod As String = ""
                    Return PantallaEditarArticulo(cod, VentanaPadre, PlantillaNuevoArticulo, FinalizarAlCerrar)
                Else
                    Return False
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Public Shared Function PantallaNuevoArticuloTpv(TipoTercero As String, Optional CodigoEan As String = "") As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ARTICULOS_NUEVO", True) Then
                    ' The form is shown modally and disposed explicitly after it closes. The
                    ' result is True once the permission passes.
                    Dim f As New FTpvArticuloNuevo
                    f._TipoTercero = TipoTercero
                    ' The EAN box is filled only when a code is given, so an empty argument leaves
                    ' the form's own default.
                    If CodigoEan <> "" Then
                        f.TEan.Text = CodigoEan
                    End If
                    f.ShowDialog()
                    f.Dispose()
                    Return True
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>'
        ''' **************************************************************************************
        ''' SUBPROGRAMA: PantallaCalculoStock 
        ''' DESCRIPCION: Llamada al formulario de Calculo Stock
        ''' </summary>
        Public Shared Function PantallaCalculoStock() As Boolean
            ' --------------------------------------------------------------------------------------
            Try
                ' Opens the stock calculation form with no permission check, modally, and disposes
                ' it after it closes.
                Dim f As New FArtCalculoStock
                f.ShowDialog()
                f.Dispose()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function



#Region "Funciones de lectura"

        Public Shared Function DimeValorCampos(CodArticulo As String, Campos As String) As Object()
            Try
                ' Campos is pasted in as is, while the code is quoted through PonComillas.
                Dim strSQL As String = "SELECT " & Campos & " FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                ' Callers treat a Nothing result as "no row found".
                Dim Datos() As Object = _Sesion.Db.DimeValorCampos(strSQL)
                Return Datos
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return Nothing
            End Try
        End Function

        Public Shared Function DimeValorCampo(codArticulo As String, campo As String) As String
            Dim Valores() As Object = DimeValorCampos(codArticulo, campo)
            ' Only the first requested field is returned, and a missing row gives "".
            If Valores Is Nothing Then Return "" Else Return Valores(0).ToString
        End Function

        Public Shared Function DimeTipoPrecio(CodArticulo As String) As Integer
            ' When no row comes back, the function falls through and returns 0, the Integer
            ' default.
            Dim Datos() As Object = DimeValorCampos(CodArticulo, "TIPO_PRECIO")
            If Datos IsNot Nothing Then
                Return _Sesion.Db.A_Integer(Datos(0))
            Else
            End If
        End Function

        Public Shared Function DimeNombre(CodArticulo As String, Optional ByRef EstaBloqueado As Boolean = False, Optional AvisarSiEstaBloqueado As Boolean = False) As String
            Try
                EstaBloqueado = False
                ' An empty code returns "" without a query. EstaBloqueado has already been reset
                ' to False.
                If CodArticulo = "" Then Return ""
                ' The quotes in the code are doubled by hand, and here the table name goes through
                ' ColocarPrefijoTabla, unlike the other queries in this file.
                Dim Datos() As Object = _Sesion.Db.DimeValorCampos("SELECT NOMBRE,FECHA_BLOQUEO FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("ARTICULOS") & " WHERE COD_ARTICULO='" & Replace(CodArticulo, "'", "''") & "'")
                If Datos IsNot Nothing Then
                    ' An article counts as blocked when FECHA_BLOQUEO holds a date. Its name is
                    ' then withheld, so "" can mean an empty code, a missing article or a blocked
                    ' one, and only EstaBloqueado tells them apart.
                    If IsDate(Datos(1)) Then
                        EstaBloqueado = True
                        If AvisarSiEstaBloqueado Then
                            ' The warning is shown only when the caller asks for it; the name
                            ' still comes back as "".
                            MsgBox("El artículo '" & CodArticulo & "' " & Datos(0).ToString & "  está BLOQUEADO")
                        End If
                        Return ""
                    Else
                        Return Datos(0).ToString
                    End If
                End If
                Return ""
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        Public Shared Function DimeCodArticuloDadaReferencia(CodTercero As String, Referencia As String) As String
            Try
                ' The supplier code is quoted by the SQL_EntreComillas extension and the reference
                ' by doubling its quotes. A missing pairing gives whatever DimeValorCampo returns
                ' for no row.
                Dim v As String = _Sesion.Db.DimeValorCampo("SELECT COD_ARTICULO FROM TB_DESCRIP_ARTICULOS WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'") & " AND COD_ART_TERCERO='" & Replace(Referencia, "'", "''") & "'")
                Return v
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        Public Shared Function DimeCodArticuloDadoEanFabricante(EanFabricante As String) As String
            Try
                ' The EAN is matched as a prefix, and with no ORDER BY, the first returned row
                ' decides when several articles share it.
                Dim strSQL As String = "SELECT COD_ARTICULO FROM ARTICULOS WHERE COD_EAN LIKE '" & Replace(EanFabricante, "'", "''") & "%'"
                Dim Codigos() As Object = _Sesion.Db.DimeValorCampos(strSQL)
                ' No matching row gives "".
                If Codigos Is Nothing Then Return ""
                Return Codigos(0).ToString
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

#End Region
    End Class
End Class
End Namespace
