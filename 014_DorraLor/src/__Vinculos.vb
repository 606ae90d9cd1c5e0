' Keeps file and folder links for one document type and record number in a database table
' (UT_Vinculos by default), and lets the user open, add, edit and delete them. The links are
' offered either as a context menu on a host control or as a DevExpress bar sub-menu. CargarMenu
' rebuilds whichever host exists after the record number or the links change. Opening, creating,
' updating and deleting each pass through GuardarLog or __GuardarLog, which write only when a
' __Log is present. The shared __ functions take the database, keys and table explicitly, and the
' instance members call them with the object's own Documento, number and table.
Imports SL
Imports SW
Imports System.Windows.Forms
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraBars
Imports StrExtensiones

Public Class __Vinculos
    Dim _Db As SW.__DB
    ''' <summary>
    ''' Host control whose context menu lists the links; when it is Nothing, CargarMenu uses
    ''' _BSI_Vinculos instead.
    ''' </summary>
    Dim _Boton As Control
    ''' <summary>
    ''' Bar sub-menu created once by the Bar overload of BarraPrincipal_GeneraMenuVinculos and
    ''' refilled by the BarSubItem overload on every CargarMenu.
    ''' </summary>
    Dim _BSI_Vinculos As BarSubItem
    Dim _menuContextual As ContextMenuStrip
    ''' <summary>
    ''' Table name that is concatenated into every statement; the constructor defaults it to
    ''' UT_Vinculos.
    ''' </summary>
    Dim _Tabla As String
    Dim _log As __Log

    ''' <summary>
    ''' Stored in the TIPO column as the member name; MostrarVinculo compares TIPO with "Carpeta" to
    ''' choose Explorer over running the path.
    ''' </summary>
    Public Enum TiposVinculos
        Carpeta
        Archivo
    End Enum


    ''' <summary>
    ''' Folder that receives copies of local files. The constructor sets it to the configured base
    ''' plus "\" and Documento, or leaves it empty, which turns copying off.
    ''' </summary>
    Public Property RutaDocs As String

    Public Property Documento As String
    Private _numero As String
    ''' <summary>
    ''' An empty number means no record is selected, and NuevoVinculo, EditarVinculos and
    ''' GeneraControles refuse to work in that state. The setter brackets the change with calls on
    ''' the embedded frmVinculos: the two calls before the assignment still see the old number, and
    ''' the call after sees the new one. CargarMenu writes _numero directly, so it does not trigger
    ''' this refresh.
    ''' </summary>
    Public Property Numero As String
        Get
            Return _numero
        End Get
        Set(ByVal value As String)
            If frmVinculos IsNot Nothing Then
                frmVinculos.PuedoMoverme()
                frmVinculos.Vaciar()
            End If

            _numero = value

            If frmVinculos IsNot Nothing Then
                frmVinculos.MostrarVinculo(True, "P")
            End If

        End Set
    End Property

    ''' <summary>
    ''' permisoCrear adds both the new and the edit entries, and permisoBorrar adds the delete
    ''' entry. With neither permission, an empty link list disables _Boton.
    ''' </summary>
    Public Property permisoCrear As Boolean
    Public Property permisoBorrar As Boolean

    Public ReadOnly Property Log As __Log
        Get
            Return _log
        End Get
    End Property


    ''' <summary>
    ''' Lists the links of one document and record in Orden, then ID order. Rows with FechaAnulacion
    ''' set are hidden unless verAnulados is True. Documento and Numero pass through PonComillas;
    ''' the table name is concatenated as given.
    ''' </summary>
    Public Shared Function __DtListaDocumentos(ByVal db_ As SW.__DB, ByVal documento_ As String, ByVal numero_ As String, Optional tabla_ As String = "UT_Vinculos", Optional verAnulados As Boolean = False) As DataTable
        Dim sSql As String = "SELECT * FROM " & tabla_
        sSql += " WHERE DOCUMENTO=" & db_.SQL.PonComillas(documento_)
        sSql += " AND NUMERO=" & db_.SQL.PonComillas(numero_)

        If Not verAnulados Then
            sSql += " AND FechaAnulacion IS NULL"
        End If

        sSql += " ORDER BY Orden,ID"

        Return db_.DataTable(sSql)
    End Function
    ''' <summary>
    ''' Uses the object's own keys and always hides annulled links.
    ''' </summary>
    Public Function DtListaDocumentos() As DataTable
        Return __DtListaDocumentos(_Db, _Documento, _numero, _Tabla)
    End Function

    ''' <summary>
    ''' Returns 0 when the query yields no table and -1 when it throws, so callers can tell a
    ''' failure from an empty list.
    ''' </summary>
    Public Function NumeroDocumentosVinculados() As Integer
        Try
            Dim dt As DataTable = DtListaDocumentos()
            Return If(dt Is Nothing, 0, dt.Rows.Count)
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Item order is Nuevo, Borrar and Editar (each only with its permission), a separator when any
    ''' of those was added, then one entry per active link. Each link entry's Tag holds the row ID
    ''' for MostrarVinculo_ToolStrip. On error the message is shown and Nothing is returned, and
    ''' CargarMenu assigns that result to the control as it is.
    ''' </summary>
    Public Function CrearMenuContextual() As ContextMenuStrip
        Try
            Dim nuevoMenu As New ContextMenuStrip

            If permisoCrear Then
                With nuevoMenu.Items.Add("Nuevo vínculo")
                    AddHandler .Click, AddressOf Me.NuevoVinculo
                End With
            End If

            If permisoBorrar Then
                With nuevoMenu.Items.Add("Borrar vínculo")
                    AddHandler .Click, AddressOf Me.BorrarVinculo
                End With
            End If

            If permisoCrear Then
                With nuevoMenu.Items.Add("Editar vínculos")
                    AddHandler .Click, AddressOf Me.EditarVinculos
                End With
            End If

            If permisoCrear Or permisoBorrar Then nuevoMenu.Items.Add("-")


            Dim dt As DataTable = DtListaDocumentos()
            ' With no links, the control is disabled only when the user has no permission at all;
            ' otherwise it stays usable so links can still be added.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                If _Boton IsNot Nothing Then
                    If permisoCrear Or permisoBorrar Then
                    Else
                        _Boton.Enabled = False
                    End If
                End If
            Else
                For Each Dr As DataRow In dt.Rows
                    ' Caption example: TIPO "Archivo", NOMBRE "Contrato" and an expiry already
                    ' past give "Archivo Contrato (short date) ***** CADUCADO ******".
                    With nuevoMenu.Items.Add(Dr("TIPO").ToString + " " + Dr("NOMBRE").ToString + TextoCaducidad(Dr))
                        .Tag = _Db.A_Integer(Dr("ID"))
                        AddHandler .Click, AddressOf Me.MostrarVinculo_ToolStrip
                    End With
                Next
            End If
            Return nuevoMenu
        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A null or non-date FechaCaducidad gives an empty suffix. Otherwise the date is shown in the
    ''' current culture's short format. The expired marker is added when the date is earlier than
    ''' Now, time of day included, so an expiry set to midnight today already counts as expired
    ''' later that day.
    ''' </summary>
    Private Function TextoCaducidad(dr As DataRow) As String
        If IsDate(dr("FechaCaducidad")) Then
            Dim fc As Date = CDate(dr("FechaCaducidad"))
            TextoCaducidad = " (" & Format(fc, "d") & ")"
            If fc < Now Then
                TextoCaducidad += " ***** CADUCADO ******"
            End If
        Else
            TextoCaducidad = ""
        End If
    End Function

    ''' <summary>
    ''' Sets the record number and rebuilds the link list for the host. With _Boton set it builds a
    ''' fresh context menu; otherwise it refills _BSI_Vinculos. It returns False when neither host
    ''' exists.
    ''' </summary>
    Public Function CargarMenu(ByVal sNumero As String) As Boolean
        Try
            _numero = sNumero
            If _Boton Is Nothing Then
                If _BSI_Vinculos Is Nothing Then Return False
                Return BarraPrincipal_GeneraMenuVinculos(_BSI_Vinculos)
            End If

            _menuContextual = CrearMenuContextual()

            If _Boton IsNot Nothing Then
                _Boton.ContextMenuStrip = _menuContextual
                _Boton.Enabled = True

                ' A click shows the same context menu that a right-click would open (once, however often the menu is loaded).
                RemoveHandler _Boton.Click, AddressOf Me.MostrarMenu_Control
                AddHandler _Boton.Click, AddressOf Me.MostrarMenu_Control
            End If

            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the control's context menu at its centre. For example, a 75 by 23 control gives 37.5
    ''' and 11.5, which CInt rounds to even as 38 and 12.
    ''' </summary>
    Private Sub MostrarMenu_Control(Sender As Object, e As EventArgs)
        Try
            Dim ctl As Control
            ctl = CType(Sender, Button)
            ctl.ContextMenuStrip.Show(ctl, CInt(ctl.Width / 2), CInt(ctl.Height / 2))
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Creates the Links sub-item on the given bar once and caches it; later calls return the
    ''' cached item. The Tag "-CREAR-" marks it as not yet filled: it is left empty here and gets
    ''' its items on its first click.
    ''' </summary>
    Public Function BarraPrincipal_GeneraMenuVinculos(ByVal Bar As Bar, Optional nId As Int32 = 14900) As BarSubItem
        If _BSI_Vinculos Is Nothing Then
            Dim BSI As DevExpress.XtraBars.BarSubItem
            Dim imgVinculos As SvgImage = __Imagenes.__DimeImagenSvgEnCarpeta(__Imagenes.ClavesSvgStr.Vinculos, "{Images}")
            BSI = __XtraBar.__Crear_BarSubItem_Obj(Bar, "_BSI_Vinculos", nId, "&Vínculos", "&Links", My.Resources.nextcomment_16x16, My.Resources.nextcomment_32x32, BarItemPaintStyle.CaptionGlyph, True, imgVinculos)
            BSI.Tag = "-CREAR-"

            AddHandler BSI.ItemClick, AddressOf Me.BSI_Vinculos_ItemClick
            _BSI_Vinculos = BSI
        End If

        Return _BSI_Vinculos
    End Function

    ''' <summary>
    ''' Runs its work on the first click only. It clears the marker, detaches itself so later clicks
    ''' open the sub-menu normally, fills the sub-menu, and then opens it through its first link so
    ''' the items appear on that same click. A failure to open is ignored, and the menu stays
    ''' filled.
    ''' </summary>
    Private Sub BSI_Vinculos_ItemClick(sender As Object, e As EventArgs)
        Try
            If Not _BSI_Vinculos Is Nothing Then
                If Not _BSI_Vinculos.Tag Is Nothing Then
                    If _BSI_Vinculos.Tag.ToString = "-CREAR-" Then
                        _BSI_Vinculos.Tag = Nothing
                        RemoveHandler _BSI_Vinculos.ItemClick, AddressOf Me.BSI_Vinculos_ItemClick
                        BarraPrincipal_GeneraMenuVinculos(_BSI_Vinculos)

                        'Abre el menu con el botón
                        Try
                            Dim sbl As BarSubItemLink = TryCast(_BSI_Vinculos.Links(0), BarSubItemLink)
                            sbl.OpenMenu()
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the sub-menu contents. The three action items take nId+1, +2 and +3 whether or not
    ''' they are created, so link items always start at nId+4; with the default 14900, the first
    ''' link gets 14904. The tenth argument is True only for the first link item. With a null
    ''' sub-item nothing is built, and the function ends without a Return, giving False.
    ''' </summary>
    Public Function BarraPrincipal_GeneraMenuVinculos(ByVal BSI_Vinculos As BarSubItem, Optional nId As Int32 = 14900) As Boolean
        If Not BSI_Vinculos Is Nothing Then
            Dim sSql_ As String
            Dim dt As DataTable, ex As Exception

            Try
            Catch ex
                MsgBox("No funciona el vaciado de links." & ex.ToString())
            End Try

            ' Removes the previous items so repeated loads do not duplicate entries.
            BSI_Vinculos.ClearLinks()

            nId = nId + 1
            If permisoCrear Then
                Dim img = __Imagenes.__DimeImagenSvgEnCarpeta(__Imagenes.ClavesSvgStr.Add, "{Images}")
                __XtraBar.__Crear_BarButtonItem_Obj(BSI_Vinculos, "BBI_NuevoVinculo", nId, "Nuevo vínculo", AddressOf Me.NuevoVinculo,
                                            "New link", My.Resources.additem_16x16, My.Resources.additem_32x32, BarItemPaintStyle.CaptionGlyph, False, Nothing, img)
            End If
            nId = nId + 1
            If permisoBorrar Then
                Dim img = __Imagenes.__DimeImagenSvgEnCarpeta(__Imagenes.ClavesSvgStr.Delete, "{Images}")
                __XtraBar.__Crear_BarButtonItem_Obj(BSI_Vinculos, "BBI_BorrarVinculo", nId, "Borrar vínculo", AddressOf Me.BorrarVinculo,
                                            "Delete link", My.Resources.Delete_black_16x16, Nothing, BarItemPaintStyle.CaptionGlyph, False, Nothing, img)
            End If
            nId = nId + 1
            If permisoCrear Then
                Dim img = __Imagenes.__DimeImagenSvgEnCarpeta(__Imagenes.ClavesSvgStr.Settings, "{Images}")
                __XtraBar.__Crear_BarButtonItem_Obj(BSI_Vinculos, "BBI_EditarVinculos", nId, "Editar vínculos / Vista previa", AddressOf EditarVinculos,
                                            "Edit links", My.Resources.GraficoDefinir_16x16, My.Resources.GraficoDefinir_32x32, BarItemPaintStyle.CaptionGlyph, False, Nothing, img)
            End If

            ' Uses the same filter and order as __DtListaDocumentos with verAnulados False.
            sSql_ = "SELECT * FROM " & _Tabla
            sSql_ += " WHERE DOCUMENTO=" & _Db.SQL.PonComillas(_Documento)
            sSql_ += " AND NUMERO=" & _Db.SQL.PonComillas(_numero)
            sSql_ += " AND FechaAnulacion IS NULL"
            sSql_ += " ORDER BY Orden,ID"

            dt = _Db.DataTable(sSql_)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                If _Boton IsNot Nothing Then
                    If permisoCrear Or permisoBorrar Then
                    Else
                        _Boton.Enabled = False
                    End If
                End If
            Else
                Dim lOk As Boolean = True

                For Each Dr As DataRow In dt.Rows
                    Dim str As String = Dr("TIPO").ToString + " " + Dr("NOMBRE").ToString + TextoCaducidad(Dr)
                    nId = nId + 1
                    With __XtraBar.__Crear_BarButtonItem_Obj(BSI_Vinculos, "BBI_Vinculo_" & nId, nId, str, AddressOf Me.MostrarVinculo_BarButtonItem,
                                                "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, lOk, Nothing, Nothing)
                        .Tag = _Db.A_Integer(Dr("ID"))
                    End With

                    lOk = False
                Next
            End If

            Return True
        End If
    End Function

    ''' <summary>
    ''' Opens XF_Vinculo as a dialog with 0 as its second argument, and reloads the menu only when
    ''' the dialog closes with OK.
    ''' </summary>
    Private Sub NuevoVinculo(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            If Me.Numero = "" Then
                Util.DarMensaje("Seleccione antes un registro")
                Exit Sub
            End If
            Dim frm As New XF_Vinculo(Me, 0)
            If frm.ShowDialog = DialogResult.OK Then
                CargarMenu(_numero)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works like NuevoVinculo but passes -1 to XF_Vinculo, the same value GeneraControles uses.
    ''' </summary>
    Private Sub EditarVinculos(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            If Me.Numero = "" Then
                Util.DarMensaje("Seleccione antes un registro")
                Exit Sub
            End If
            Dim frm As New XF_Vinculo(Me, -1)
            If frm.ShowDialog() = DialogResult.OK Then
                CargarMenu(_numero)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Embeds the panels of an XF_Vinculo into contenedor instead of showing a dialog, and keeps
    ''' that instance in frmVinculos so the Numero setter can refresh it. If the panels already sit
    ''' on the same form as contenedor, nothing changes. If they sit on another form, that
    ''' XF_Vinculo is closed and replaced. Any unrelated controls in contenedor are cleared first.
    ''' </summary>
    Public Function GeneraControles(ByVal contenedor As Control) As Boolean
        Try
            If contenedor Is Nothing Then Return False
            If Me.Numero = "" Then
                Util.DarMensaje("Seleccione antes un registro")
                Exit Function
            End If

            If contenedor.Controls.Count > 0 Then
                If frmVinculos Is Nothing Then
                    contenedor.Controls.Clear()
                Else
                    Dim cfk = contenedor.FindForm
                    Dim ffk = frmVinculos.PanelTop1.FindForm

                    If ffk Is cfk Then
                        Exit Function
                    End If

                    frmVinculos.Close()
                    contenedor.Controls.Clear()
                    frmVinculos = Nothing
                End If
            End If

            If contenedor.Controls.Count = 0 Then
                frmVinculos = New XF_Vinculo(Me, -1)
                contenedor.Controls.Add(frmVinculos.PanelTop1)
                contenedor.Controls.Add(frmVinculos.PanelTop2)
                contenedor.Controls.Add(frmVinculos.PanelDoc)

                ' Leaves PanelTop2 furthest back, then PanelTop1, with PanelDoc in front; this
                ' z-order decides the layout when the panels are docked.
                frmVinculos.PanelTop1.SendToBack()
                frmVinculos.PanelTop2.SendToBack()
            Else
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Set only by GeneraControles; it stays Nothing when links are shown only as menus.
    ''' </summary>
    Public Property frmVinculos As XF_Vinculo

    ''' <summary>
    ''' Handles the link items of the bar sub-menu; the Tag holds the row ID given when the item was
    ''' created.
    ''' </summary>
    Private Sub MostrarVinculo_BarButtonItem(ByVal Sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim id As Integer = DirectCast(CType(e.Item, DevExpress.XtraBars.BarButtonItem).Tag, Integer)
            If id > 0 Then MostrarVinculo(id)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Context-menu counterpart of MostrarVinculo_BarButtonItem, reading the ID from the clicked
    ''' item's Tag.
    ''' </summary>
    Private Sub MostrarVinculo_ToolStrip(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim id As Integer = DirectCast(CType(Sender, ToolStripItem).Tag, Integer)
            If id > 0 Then MostrarVinculo(id)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the whole row for an ID, whatever its document, number or annulment state.
    ''' </summary>
    Public Function Datarow(ByVal id As Integer) As DataRow
        Dim sSql As String

        sSql = "SELECT * FROM " & _Tabla
        sSql += " WHERE ID=" & id.ToString

        Return _Db.DimeDataRow(sSql)
    End Function

    ''' <summary>
    ''' Reads TIPO, RUTA and NOMBRE for the ID and does nothing when DimeValorCampos returns
    ''' Nothing. "Carpeta" opens Explorer with the path wrapped in double quotes so spaces survive.
    ''' Every other type, including URLs stored as Archivo, goes to SW.Sistema.EjecutarArchivo. The
    ''' read is logged as "Leer" after the launch.
    ''' </summary>
    Private Function MostrarVinculo(ByVal id As Integer) As Boolean
        Try
            Dim sSql As String
            sSql = "SELECT TIPO,RUTA,NOMBRE FROM " & _Tabla
            sSql += " WHERE ID=" & id.ToString

            Dim ss() As Object = _Db.DimeValorCampos(sSql)
            If Not ss Is Nothing Then
                Dim sTipo As String = ss(0).ToString
                Dim sRuta As String = ss(1).ToString
                Dim sNombre As String = ss(2).ToString

                Select Case sTipo
                    Case "Carpeta"
                        Process.Start("explorer.exe", Chr(34) + sRuta + Chr(34))
                    Case Else
                        SW.Sistema.EjecutarArchivo(sRuta)
                End Select
                GuardarLog("Leer", sNombre, sTipo, sRuta)
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Calls Registrar with "Vinculo_" plus the document, then the number and the action, and a
    ''' comment built from the link. For example, document "PEDIDO" with action "Crear" gives
    ''' "Vinculo_PEDIDO" and "Nombre:x - Tipo:Archivo - Ruta:y". Without a log it writes nothing and
    ''' returns False.
    ''' </summary>
    Private Shared Function __GuardarLog(log_ As __Log, documento_ As String, numero_ As String, accion As String, nombre As String, tipo As String, ruta As String) As Boolean
        If log_ IsNot Nothing Then
            Dim sComentario As String
            sComentario = "Nombre:" & nombre & " - Tipo:" & tipo & " - Ruta:" & ruta
            Return log_.Registrar("Vinculo_" & documento_, numero_, accion, , sComentario)
        End If
    End Function

    Private Function GuardarLog(accion As String, nombre As String, tipo As String, ruta As String) As Boolean
        Return __GuardarLog(_log, Documento, Numero, accion, nombre, tipo, ruta)
    End Function

    ''' <summary>
    ''' Inserts a link with its type stored as the enum name; Orden and FechaAnulacion are not set
    ''' here. A non-zero ID from NuevoRegistro counts as success and is logged as "Crear"; the ID is
    ''' returned in either case.
    ''' </summary>
    Public Shared Function __GuardarNuevoVinculo(db_ As SW.__DB, documento_ As String, numero_ As String,
                                                 Nombre As String, Ruta As String, Tipo As TiposVinculos, fechaCaducidad As Date,
                                                 Optional tabla_ As String = "UT_Vinculos", Optional log_ As __Log = Nothing) As Integer

        Dim campos() As String = {"DOCUMENTO", "NUMERO", "RUTA", "TIPO", "NOMBRE", "FechaCaducidad"}
        Dim valores() As Object = {documento_, numero_, Ruta, Tipo.ToString(), Nombre, fechaCaducidad}

        Dim Id As Integer = db_.NuevoRegistro(tabla_, campos, valores)
        If Id <> 0 Then
            __GuardarLog(log_, documento_, numero_, "Crear", Nombre, Tipo.ToString(), Ruta)
        End If

        Return Id
    End Function

    ''' <summary>
    ''' Checks and stores a new link for the current record, returning its ID, or 0 on failure. A
    ''' folder must exist. A path containing "://" is accepted as a URL without checking. Any other
    ''' file must exist.
    ''' </summary>
    Public Function GuardarNuevoVinculo(ByVal nombre As String, ByVal ruta As String, ByVal tipo As TiposVinculos, ByVal fechaCaducidad As Date) As Integer
        Try
            Dim lOK As Boolean

            ' An empty name is derived from the path and cut to its last 50 characters to fit the
            ' VARCHAR(50) Nombre column; for example, a 62-character name keeps characters 13 to
            ' 62. A name the caller supplies is not cut.
            If nombre = "" Then
                If tipo = TiposVinculos.Carpeta Then
                    nombre = IO.Path.GetDirectoryName(ruta)
                Else
                    nombre = IO.Path.GetFileName(ruta)
                End If
                If nombre.Length > 50 Then
                    nombre = nombre.Substring(nombre.Length - 50)
                End If
            End If

            If tipo = TiposVinculos.Carpeta Then
                lOK = IO.Directory.Exists(ruta)
            Else
                If InStr(ruta, "://") > 0 Then
                    lOK = True
                Else
                    lOK = IO.File.Exists(ruta)
                End If
            End If

            If lOK Then
                ' Copies only local files, and only when RutaDocs is configured; the stored path
                ' then points to the copy, not to the original.
                If RutaDocs <> "" AndAlso tipo <> TiposVinculos.Carpeta AndAlso InStr(ruta, "://") <= 0 Then
                    Dim extension As String = SL.Sistema.Archivo.Extension(ruta)
                    Dim lCopiado As Boolean
                    ' Takes the first free name Numero-NNN.ext in RutaDocs. For example, with
                    ' Numero "17", extension "pdf" and 17-001.pdf already present, the copy
                    ' becomes 17-002.pdf. If all 999 names are taken, nothing is copied and the
                    ' original path is stored.
                    For n As Integer = 1 To 999
                        Dim rutaNueva As String = RutaDocs & "\" & Numero & "-" & Format(n, "000") & "." & extension
                        If IO.File.Exists(rutaNueva) Then Continue For
                        ' Creates the folder on first use, just before the first copy into it.
                        If Not IO.Directory.Exists(RutaDocs) Then IO.Directory.CreateDirectory(RutaDocs)
                        IO.File.Copy(ruta, rutaNueva)
                        lCopiado = True
                        ruta = rutaNueva
                        Exit For
                    Next

                End If
                Return GuardarNuevo(nombre, ruta, tipo, fechaCaducidad)
            Else
                MsgBox("No encontrado:" & vbCrLf & ruta)
                Return 0
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Binds the shared insert to this object's database, keys, table and log.
    ''' </summary>
    Private Function GuardarNuevo(ByVal Nombre As String, ByVal Ruta As String, ByVal Tipo As TiposVinculos, fechaCaducidad As Date) As Integer
        Return __GuardarNuevoVinculo(_Db, _Documento, _numero, Nombre, Ruta, Tipo, fechaCaducidad, _Tabla, _log)
    End Function

    ''' <summary>
    ''' Rewrites every column of one row, including FechaAnulacion; a set annulment date hides the
    ''' link from both menus, which filter on FechaAnulacion IS NULL. Text values pass through
    ''' SQL_EntreComillas and dates through A_Fecha. A successful update is logged as "Actualizar".
    ''' </summary>
    Public Shared Function __Actualizar(db_ As SW.__DB, id_ As Integer, documento_ As String, numero_ As String,
                                    Nombre As String, Ruta As String, Tipo As TiposVinculos, fechaCaducidad As Date, fechaAnulacion As Date, Optional tabla_ As String = "UT_Vinculos", Optional log_ As __Log = Nothing) As Boolean
        Dim sSql As String
        sSql = "UPDATE " & tabla_ & " SET"
        sSql += " DOCUMENTO=" & documento_.SQL_EntreComillas
        sSql += ",NUMERO=" & numero_.SQL_EntreComillas
        sSql += ",RUTA=" & Ruta.SQL_EntreComillas
        sSql += ",TIPO=" & Tipo.ToString().SQL_EntreComillas
        sSql += ",NOMBRE=" & Nombre.SQL_EntreComillas
        sSql += ",FechaCaducidad=" & db_.SQL.A_Fecha(fechaCaducidad)
        sSql += ",FechaAnulacion=" & db_.SQL.A_Fecha(fechaAnulacion)
        sSql += " WHERE ID=" & id_.ToString

        If db_.EjecutarSql(sSql) Then
            __GuardarLog(log_, documento_, numero_, "Actualizar", Nombre, Tipo.ToString(), Ruta)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Uses the current Documento and number, so the updated row is assigned to the record that is
    ''' selected now.
    ''' </summary>
    Public Function Actualizar(id As Integer, nombre As String, ruta As String, tipo As TiposVinculos, fechaCaducidad As Date, fechaAnulacion As Date) As Boolean
        Return __Actualizar(_Db, id, _Documento, _numero, nombre, ruta, tipo, fechaCaducidad, fechaAnulacion, _Tabla, _log)
    End Function

    ''' <summary>
    ''' Lets the user pick one link of the current record in an FGridLista, annulled links included,
    ''' and deletes its row permanently. The first column of the chosen row is read as the ID, which
    ''' depends on ID being the first column returned by SELECT *. Name, type and path are read
    ''' before the DELETE so the log can still describe the removed link, and the menu is then
    ''' rebuilt. Only the row is removed; no file is touched.
    ''' </summary>
    Private Sub BorrarVinculo(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim dr As DataRow, sSql As String
            Dim FM As FGridLista

            sSql = "SELECT * FROM " & _Tabla
            sSql += " WHERE DOCUMENTO=" & _Db.SQL.PonComillas(_Documento)
            sSql += " AND NUMERO=" & _Db.SQL.PonComillas(_numero)
            sSql += " ORDER BY ID"

            FM = New FGridLista(FGridLista.Accion.Seleccion, _Db, sSql, "SelVinculo", "Evdebex1", "Seleccione vínculo a borrar")
            If FM.ShowDialog() = DialogResult.OK Then
                dr = FM.z_DR_Actual
                If Not dr Is Nothing Then
                    Dim id As Int32 = Extensiones.A_Integer_O(dr.Item(0))

                    sSql = "SELECT NOMBRE,TIPO,RUTA FROM " & _Tabla
                    sSql += " WHERE ID=" & id.ToString

                    Dim ss() As Object = _Db.DimeValorCampos(sSql)
                    If ss Is Nothing Then
                        ' A row that disappeared between selection and deletion is reported, and
                        ' nothing is deleted.
                        MsgBox("REGISTRO NO ENCONTRADO: ID:" & id.ToString & vbCrLf & "Tabla: " & _Tabla)
                        Exit Sub
                    End If

                    sSql = "DELETE FROM " & _Tabla
                    sSql += " WHERE ID=" & id.ToString

                    If _Db.EjecutarSql(sSql) Then
                        GuardarLog("Borrar", ss(0).ToString, ss(1).ToString, ss(2).ToString)
                        CargarMenu(_numero)
                    End If
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the link table for this object's database and table name.
    ''' </summary>
    Public Function ComprobarEstructura() As Boolean
        Return ComprobarEstructura(_Db, _Tabla)
    End Function
    ''' <summary>
    ''' Describes the expected table: Id INT, Documento VARCHAR(25), Numero VARCHAR(30), Ruta TEXT,
    ''' Tipo VARCHAR(20), Nombre VARCHAR(50), two DATETIME dates and Orden INT, under schema dbo for
    ''' OLE DB connections. It returns True only when the connection opens and SL.__Estructura
    ''' accepts the structure.
    ''' </summary>
    Public Shared Function ComprobarEstructura(db As SW.__DB, Optional tablaVinculos As String = "UT_Vinculos") As Boolean
        If db.Conectar Then
            Dim nEstructura As New SL.__Estructura

            nEstructura.NumeroTablas = 0
            nEstructura.NumeroVistas = 0

            Dim sTablaDbo As String = ""
            If db.TipoConexion = SL.__DB.TiposConexion.OLE_DB Then
                sTablaDbo = "dbo"
            End If

            With nEstructura.IncrementarTablas(db.Info.Database, sTablaDbo, tablaVinculos, "Id")
                .IncrementarCampos(db.TipoConexion, "Id", "INT", , , , True, , , True)
                .IncrementarCampos(db.TipoConexion, "Documento", "VARCHAR", 25, , , False, , True)
                .IncrementarCampos(db.TipoConexion, "Numero", "VARCHAR", 30, , , False, , True)
                .IncrementarCampos(db.TipoConexion, "Ruta", "TEXT", , , , False, , True)
                .IncrementarCampos(db.TipoConexion, "Tipo", "VARCHAR", 20, , , False, , True)
                .IncrementarCampos(db.TipoConexion, "Nombre", "VARCHAR", 50, , , False, , True)
                .IncrementarCampos(db.TipoConexion, "FechaCaducidad", "DATETIME", , , , False, , True)
                .IncrementarCampos(db.TipoConexion, "FechaAnulacion", "DATETIME", , , , False, , True)
                .IncrementarCampos(db.TipoConexion, "Orden", "INT", , , , False, , True)

            End With

            If nEstructura.ComprobarEstructura(db) Then Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The default rutaCopiaDocs "{RutaVinculos}" is replaced by the RutaVinculos configuration
    ''' parameter. A non-empty base gets "\" and Documento appended; for example, "C:\Docs" and
    ''' "PEDIDO" give "C:\Docs\PEDIDO". An empty base leaves RutaDocs empty and turns copying off.
    ''' Given a record number, the constructor loads the menu at once; without one, the control
    ''' stays disabled until CargarMenu runs.
    ''' </summary>
    Public Sub New(ByVal db_ As SW.__DB,
                   ByVal Boton As Control,
                   ByVal documentoVinculo As String,
                   Optional ByVal numeroDocumento As String = "",
                   Optional ByVal permisoCrear_ As Boolean = True,
                   Optional ByVal permisoBorrar_ As Boolean = True,
                   Optional Tabla As String = "UT_Vinculos",
                   Optional ByVal rutaCopiaDocs As String = "{RutaVinculos}")

        Me._Db = db_
        _Tabla = Tabla
        _Boton = Boton
        permisoCrear = permisoCrear_     'Permiso para crear y borrar
        permisoBorrar = permisoBorrar_     'Permiso para crear y borrar
        Me.Documento = documentoVinculo

        If rutaCopiaDocs = "{RutaVinculos}" Then
            rutaCopiaDocs = SL.Sistema.Archivo.Configuracion.LeerParametro("RutaVinculos")
        End If

        If rutaCopiaDocs <> "" Then rutaCopiaDocs = rutaCopiaDocs + "\" & Documento
        RutaDocs = rutaCopiaDocs

        If numeroDocumento <> "" Then
            Me.Numero = numeroDocumento
            CargarMenu(Numero)
        Else
            'vaciar
            If _Boton IsNot Nothing Then _Boton.Enabled = False
        End If
    End Sub

End Class
