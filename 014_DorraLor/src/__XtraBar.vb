' Wraps a DevExpress BarManager together with a code and a folder so that its layout can be saved
' to and restored from an XML file. The shared helpers find, create and run bar items. The
' constructor stores the manager, code and folder. It then optionally restores the saved layout,
' hooks the owning form's closing to save it again, and forces initialization. Every layout path
' comes from __DimeArchivoLayout, which resolves folder tokens and creates the bars subfolder.
' Instance creation methods forward to shared __Crear_* methods. Those first look the item up by
' name under its parent, so a repeated call returns the existing item. The nested __BarEditItem
' class reads and fills combo editors hosted in bar edit items.
Option Explicit On
Option Strict On
Imports System.Windows.Forms

Public Class __XtraBar
    ''' <summary>
    ''' Becomes part of the layout file name, with spaces turned into underscores.
    ''' </summary>
    Public Codigo As String
    ''' <summary>
    ''' Besides a literal folder path, accepts the tokens "{ProgramData}", "{UserProgramData}",
    ''' "{UserData}" or "", which __DimeArchivoLayout resolves.
    ''' </summary>
    Public Carpeta As String 'Carpeta donde se guarda el layout
    ''' <summary>
    ''' Set only by the constructor. When it is Nothing, MostrarBarras and OcultarBarras return
    ''' False without doing anything.
    ''' </summary>
    Private _barManager As DevExpress.XtraBars.BarManager
    Private _barEditItem As __BarEditItem

    ''' <summary>
    ''' Created on first access and reused afterwards. The helper holds no state; its methods only
    ''' forward to the shared ones.
    ''' </summary>
    Public ReadOnly Property BarEditItem As __BarEditItem
        Get
            If _barEditItem Is Nothing Then
                _barEditItem = New __BarEditItem()
            End If
            Return _barEditItem
        End Get
    End Property

    Public ReadOnly Property BarManager As DevExpress.XtraBars.BarManager
        Get
            Return _barManager
        End Get
    End Property

    ''' <summary>
    ''' Touches only each bar's own Visible flag; the visibility of individual items is left as it
    ''' was.
    ''' </summary>
    Public Function MostrarBarras() As Boolean
        If Not (BarManager Is Nothing) Then
            For Each Barra As DevExpress.XtraBars.Bar In BarManager.Bars
                Barra.Visible = True
            Next
            Return True
        Else
            Return False
        End If
    End Function

    Public Function OcultarBarras() As Boolean
        If Not (BarManager Is Nothing) Then
            For Each Barra As DevExpress.XtraBars.Bar In BarManager.Bars
                Barra.Visible = False
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The fields must be assigned before RecuperarLayout and GeneraEventoGuardarAlCerrar run,
    ''' because both read them. If a layout is read, it is applied before ForceInitialize. The
    ''' save-on-close hook needs the manager's Form to sit inside a form; otherwise FindForm gives
    ''' Nothing and AddHandler throws out of the constructor.
    ''' </summary>
    Public Sub New(ByVal DXBarManager As DevExpress.XtraBars.BarManager, ByVal CodigoBarra As String, Optional ByVal CarpetaLayouts As String = "{UserProgramData}", Optional ByVal LeerLayout As Boolean = True, Optional ByVal GuardarAlCerrarForm As Boolean = False, Optional forzarIniciar_ As Boolean = False)
        Codigo = CodigoBarra
        _barManager = DXBarManager
        Carpeta = CarpetaLayouts
        If LeerLayout Then
            RecuperarLayout()
        End If
        If GuardarAlCerrarForm Then
            GeneraEventoGuardarAlCerrar()
        End If
        If forzarIniciar_ Then ForzarIniciar()
    End Sub

    ''' <summary>
    ''' Needs a non-null manager. Any exception from ForceInitialize reaches the caller; otherwise
    ''' the result is True.
    ''' </summary>
    Function ForzarIniciar() As Boolean
        BarManager.ForceInitialize()
        Return True
    End Function

    ''' <summary>
    ''' On return, respArchivo holds the path that was attempted, or "" when no path could be built.
    ''' </summary>
    Public Function GuardarLayout(Optional ByRef respArchivo As String = "") As Boolean
        Return __GuardarLayout(_barManager, Codigo, Carpeta, respArchivo)
    End Function

    Public Function RecuperarLayout() As Boolean
        Return __RecuperarLayout(_barManager, Codigo, Carpeta)
    End Function

    ''' <summary>
    ''' Each call attaches one more handler, so calling it twice saves the layout twice on every
    ''' close. The function sets no return value, so it yields False.
    ''' </summary>
    Function GeneraEventoGuardarAlCerrar() As Boolean
        AddHandler _barManager.Form.FindForm().FormClosing, AddressOf Form_FormClosing
    End Function

    ''' <summary>
    ''' The exception is swallowed so that a failed save never stops the form from closing. e.Cancel
    ''' is never touched.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs)
        Try
            Dim txt__ As String = ""
            Me.GuardarLayout(txt__)
        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reading this property also creates the bars folder when it is missing.
    ''' </summary>
    ReadOnly Property ArchivoLayout As String
        Get
            Return __DimeArchivoLayout(Codigo, Carpeta)
        End Get
    End Property

    'Métodos estáticos
    Public Shared Function __GuardarLayout(ByRef DXBarManager As DevExpress.XtraBars.BarManager,
                                           ByVal Codigo As String,
                          Optional ByVal carpetaLayouts As String = "{UserProgramData}",
                          Optional ByRef respArchivo As String = "") As Boolean

        ' Returns False when the path is empty or when writing throws. In the second case
        ' respArchivo still holds the path, even though the file may be empty or missing.
        Try
            respArchivo = __DimeArchivoLayout(Codigo, carpetaLayouts)
            If respArchivo <> "" Then
                ' Opening a StreamWriter on the path creates the file or truncates an existing
                ' one. The layout is written straight to the base stream, so the writer's text
                ' encoding plays no part.
                Using StrmWriter As New IO.StreamWriter(respArchivo)
                    DXBarManager.SaveLayoutToStream(StrmWriter.BaseStream)
                    StrmWriter.Close()
                End Using
                Return True
            Else
                Return False
            End If
        Catch ex As System.Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the layout file exists and the restore succeeds. A missing file
    ''' leaves the manager's current layout as it is and returns False. A Nothing manager fails
    ''' inside the Try, so the result is False rather than an exception.
    ''' </summary>
    Public Shared Function __RecuperarLayout(ByRef DXBarManager As DevExpress.XtraBars.BarManager, ByVal Codigo As String, Optional ByVal CarpetaLayouts As String = "{UserProgramData}") As Boolean
        Try
            Dim archivoTmp__ As String = __DimeArchivoLayout(Codigo, CarpetaLayouts)
            If archivoTmp__ <> "" Then
                If IO.File.Exists(archivoTmp__) Then
                    Using StrmReader As New IO.StreamReader(archivoTmp__) 'Establece el origen.
                        DXBarManager.RestoreLayoutFromStream(StrmReader.BaseStream) 'Aplica el layout.
                    End Using
                    Return True
                End If
            End If
            Return False
        Catch ex As System.Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Example: code "Barra Principal" with folder "" gives SL.Sistema.Carpeta.datosUsuario +
    ''' "\bars\StrBar_Barra_Principal.xml". Any value other than the tokens is used as the folder
    ''' itself, so folder F gives F\bars\StrBar_&lt;code&gt;.xml. Any exception, such as a Nothing
    ''' code or a failed directory creation, yields "".
    ''' </summary>
    Public Shared Function __DimeArchivoLayout(ByVal codigo As String, Optional ByVal carpetaLayouts As String = "{UserProgramData}") As String
        Try
            Select Case carpetaLayouts
                Case "{ProgramData}"
                    carpetaLayouts = SL.Sistema.Carpeta.datosPrograma
                Case "", "{UserProgramData}", "{UserData}"
                    carpetaLayouts = SL.Sistema.Carpeta.datosUsuario
            End Select

            ' Only spaces are replaced; every other character of the code goes into the file name
            ' unchanged.
            codigo = codigo.Replace(" ", "_")
            carpetaLayouts += "\bars"
            ' Creating the folder here lets the StreamWriter in __GuardarLayout open a file in it,
            ' and lets File.Exists in __RecuperarLayout run against an existing folder.
            If IO.Directory.Exists(carpetaLayouts) = False Then
                IO.Directory.CreateDirectory(carpetaLayouts)
            End If
            Return carpetaLayouts + "\" + "StrBar_" + codigo + ".xml"
        Catch ex As System.Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Looks only at items shown at runtime (Always or OnlyInRuntime) and compares captions after
    ''' ToUpper, so "guardar" matches "Guardar". Only the first matching item is clicked. The
    ''' single-case Select Case acts as a plain equality test.
    ''' </summary>
    Public Shared Function __Ribbon_EjecutarItem(ByVal Ribbon As DevExpress.XtraBars.Ribbon.RibbonControl, ByVal NombreItem As String) As Boolean
        For Each baritem As DevExpress.XtraBars.BarItem In Ribbon.Manager.Items
            If baritem.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Or baritem.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInRuntime Then
                Select Case baritem.Caption.ToUpper
                    Case NombreItem.ToUpper
                        baritem.PerformClick()
                        Return True
                End Select
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Uses the same visibility filter as __Ribbon_EjecutarItem, so each "Accion" value can be
    ''' passed back to it to run that item. Captions that appear more than once produce repeated
    ''' rows.
    ''' </summary>
    Public Shared Function __Ribbon_DtItems(ByVal Ribbon As DevExpress.XtraBars.Ribbon.RibbonControl) As DataTable
        Dim resp As New DataTable("Acciones")
        resp.Columns.Add("Accion")

        For Each baritem As DevExpress.XtraBars.BarItem In Ribbon.Manager.Items
            If baritem.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Or baritem.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInRuntime Then
                Dim NombreItem As String = baritem.Caption
                resp.Rows.Add({NombreItem})
            End If
        Next

        Return resp
    End Function

    ''' <summary>
    ''' Matches on the item's Name, not its Caption, ignoring case. Only the direct links of a Bar
    ''' or BarSubItem are searched, not nested sub menus. Any other parent type shows a message and
    ''' returns Nothing. A Nothing parent throws on padre.ToString, which the Catch turns into
    ''' Nothing with no message shown.
    ''' </summary>
    Public Shared Function __BarItemLink(ByVal padre As Object, ByVal nombreBarItem As String) As DevExpress.XtraBars.BarItemLink
        Try
            nombreBarItem = nombreBarItem.ToUpper
            Dim itemLinks As DevExpress.XtraBars.BarItemLinkCollection
            If TypeOf padre Is DevExpress.XtraBars.Bar Then
                itemLinks = CType(padre, DevExpress.XtraBars.Bar).ItemLinks
            ElseIf TypeOf padre Is DevExpress.XtraBars.BarSubItem Then
                itemLinks = CType(padre, DevExpress.XtraBars.BarSubItem).ItemLinks
            Else
                MsgBox("Control Padre Incorrecto:" + padre.ToString)
                Return Nothing
            End If

            For Each link As DevExpress.XtraBars.BarItemLink In itemLinks
                If link.Item.Name.ToUpper = nombreBarItem.ToUpper Then
                    Return link
                End If
            Next
            Return Nothing
        Catch ex As System.Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Like __BarItemLink, but it skips items that are not BarButtonItem. The search therefore
    ''' continues past a sub item that has the same name, and the result is the item itself rather
    ''' than its link.
    ''' </summary>
    Public Shared Function __BarButtonItem(ByVal padre As Object, ByVal nombreBarItem As String) As DevExpress.XtraBars.BarButtonItem
        Try
            nombreBarItem = nombreBarItem.ToUpper
            Dim itemLinks As DevExpress.XtraBars.BarItemLinkCollection
            If TypeOf padre Is DevExpress.XtraBars.Bar Then
                itemLinks = CType(padre, DevExpress.XtraBars.Bar).ItemLinks
            ElseIf TypeOf padre Is DevExpress.XtraBars.BarSubItem Then
                itemLinks = CType(padre, DevExpress.XtraBars.BarSubItem).ItemLinks
            Else
                MsgBox("Control Padre Incorrecto:" + padre.ToString)
                Return Nothing
            End If
            For i As Integer = 0 To itemLinks.Count - 1
                If TypeOf (itemLinks.Item(i).Item) Is DevExpress.XtraBars.BarButtonItem Then
                    If itemLinks.Item(i).Item.Name.ToUpper = nombreBarItem Then
                        Return CType(itemLinks.Item(i).Item, DevExpress.XtraBars.BarButtonItem)
                    End If
                End If
            Next
            Return Nothing
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same search as __BarButtonItem, restricted to BarSubItem items, so a button with the same
    ''' name is passed over.
    ''' </summary>
    Public Shared Function __BarSubItem(ByVal padre As Object, ByVal nombreBarItem As String) As DevExpress.XtraBars.BarSubItem
        Try
            nombreBarItem = nombreBarItem.ToUpper
            Dim itemLinks As DevExpress.XtraBars.BarItemLinkCollection
            If TypeOf padre Is DevExpress.XtraBars.Bar Then
                itemLinks = CType(padre, DevExpress.XtraBars.Bar).ItemLinks
            ElseIf TypeOf padre Is DevExpress.XtraBars.BarSubItem Then
                itemLinks = CType(padre, DevExpress.XtraBars.BarSubItem).ItemLinks
            Else
                MsgBox("Control Padre Incorrecto:" + padre.ToString)
                Return Nothing
            End If
            For i As Integer = 0 To itemLinks.Count - 1
                If TypeOf (itemLinks.Item(i).Item) Is DevExpress.XtraBars.BarSubItem Then
                    If itemLinks.Item(i).Item.Name.ToUpper = nombreBarItem Then
                        Return CType(itemLinks.Item(i).Item, DevExpress.XtraBars.BarSubItem)
                    End If
                End If
            Next
            Return Nothing
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function __Crear_BarButtonItem_Obj(ByVal padre As Object,
                                                     ByVal nombre As String, ByVal id As Integer,
                                                     ByVal Caption_ES As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing,
                                                     Optional ByVal Caption_EN As String = "",
                                                     Optional ByVal Glyph As Drawing.Image = Nothing, Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu,
                                                     Optional ByVal BeginGroup As Boolean = False, Optional ByRef link As DevExpress.XtraBars.BarItemLink = Nothing, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarButtonItem
        ' When a button with this name already exists under the parent, it is returned untouched.
        ' Caption, images, id, handler and BeginGroup are not applied to it, and link is not set.
        Dim barButton As DevExpress.XtraBars.BarButtonItem = DorraLor.__XtraBar.__BarButtonItem(padre, nombre)
        If barButton Is Nothing Then
            barButton = New DevExpress.XtraBars.BarButtonItem()
            barButton.Name = nombre
            barButton.Id = id
            ' An SVG image takes priority; when one is given, Glyph and LargeGlyph are ignored.
            If svgImage_ Is Nothing Then
                If Glyph IsNot Nothing Then barButton.Glyph = Glyph
                If LargeGlyph IsNot Nothing Then barButton.LargeGlyph = LargeGlyph
            Else
                barButton.ImageOptions.SvgImage = svgImage_
            End If
            AddHandler barButton.ItemClick, accion_click
            barButton.PaintStyle = PaintStyle
            ' The English caption is used only when it is non-empty and the UI culture name starts
            ' with "en". For example, "en-GB" picks Caption_EN, while "es-ES", or "en-US" with an
            ' empty Caption_EN, picks Caption_ES.
            If Caption_EN <> "" AndAlso Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                barButton.Caption = Caption_EN
            Else
                barButton.Caption = Caption_ES
            End If
            ' AddItem returns the new link, which goes into the ByRef link argument so the caller
            ' can adjust it further. With a wrong parent type, the button has been built but is
            ' attached nowhere, and Nothing is returned.
            If TypeOf padre Is DevExpress.XtraBars.Bar Then
                link = CType(padre, DevExpress.XtraBars.Bar).AddItem(barButton)
            ElseIf TypeOf padre Is DevExpress.XtraBars.BarSubItem Then
                link = CType(padre, DevExpress.XtraBars.BarSubItem).AddItem(barButton)
            Else
                MsgBox("Control padre incorrecto:" + padre.ToString)
                Return Nothing
            End If
            ' BeginGroup on the link starts a new group, separated from the links before it.
            link.BeginGroup = BeginGroup
        End If
        Return barButton
    End Function

    ''' <summary>
    ''' The empty argument slot passes the default for link, so callers of this wrapper do not get
    ''' the created link back.
    ''' </summary>
    Private Function Crear_BarButtonItem_Obj(ByVal padre As Object, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing,
                     Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarButtonItem
        Return __Crear_BarButtonItem_Obj(padre, nombre, id, Caption_ES, accion_click, Caption_EN,
                     Glyph,
                    LargeGlyph, PaintStyle, BeginGroup,, svgImage_)
    End Function

    Public Function Crear_BarButtonItem(ByVal barra As Integer, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing, Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarButtonItem
        ' barra is an index into the manager's Bars collection. That bar becomes the parent for
        ' the lookup and for the insertion.
        Return __Crear_BarButtonItem_Obj(_barManager.Bars(barra), nombre, id, Caption_ES, accion_click, Caption_EN,
                     Glyph,
                    LargeGlyph, PaintStyle, BeginGroup,, svgImage_)
    End Function

    ''' <summary>
    ''' The typed overloads for Bar and BarSubItem only narrow the parent's type; the
    ''' lookup-or-create behavior is the shared one.
    ''' </summary>
    Public Function Crear_BarButtonItem(ByVal padre As DevExpress.XtraBars.Bar, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing, Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarButtonItem
        Return __Crear_BarButtonItem_Obj(padre, nombre, id, Caption_ES, accion_click, Caption_EN, Glyph,
                     LargeGlyph, PaintStyle, BeginGroup,, svgImage_)
    End Function

    Public Function Crear_BarButtonItem(ByVal padre As DevExpress.XtraBars.BarSubItem, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing, Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarButtonItem
        Return __Crear_BarButtonItem_Obj(padre, nombre, id, Caption_ES, accion_click, Caption_EN, Glyph,
                     LargeGlyph, PaintStyle, BeginGroup,, svgImage_)
    End Function

    Public Shared Function __Crear_BarSubItem_Obj(ByVal padre As Object, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing,
                     Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarSubItem
        ' Works like the button version but attaches no click handler and returns no link. With a
        ' wrong parent type it shows the message yet still returns the new, unattached sub item
        ' instead of Nothing. An existing sub item with the same name is returned unchanged.
        Dim barSubItem As DevExpress.XtraBars.BarSubItem = DorraLor.__XtraBar.__BarSubItem(padre, nombre)
        If barSubItem Is Nothing Then
            barSubItem = New DevExpress.XtraBars.BarSubItem
            barSubItem.Name = nombre
            barSubItem.Id = id
            If svgImage_ Is Nothing Then
                If Glyph IsNot Nothing Then barSubItem.Glyph = Glyph
                If LargeGlyph IsNot Nothing Then barSubItem.LargeGlyph = LargeGlyph
            Else
                barSubItem.ImageOptions.SvgImage = svgImage_
            End If

            barSubItem.PaintStyle = PaintStyle
            If Caption_EN <> "" AndAlso Globalization.CultureInfo.CurrentUICulture.ToString Like "en*" Then
                barSubItem.Caption = Caption_EN
            Else
                barSubItem.Caption = Caption_ES
            End If

            If TypeOf padre Is DevExpress.XtraBars.Bar Then
                ' AddItem returns the new link, and BeginGroup is set on it right away.
                CType(padre, DevExpress.XtraBars.Bar).AddItem(barSubItem).BeginGroup = BeginGroup
            ElseIf TypeOf padre Is DevExpress.XtraBars.BarSubItem Then
                CType(padre, DevExpress.XtraBars.BarSubItem).AddItem(barSubItem).BeginGroup = BeginGroup
            Else
                MsgBox("Control padre incorrecto:" + padre.ToString)
            End If
        End If
        Return barSubItem
    End Function

    Private Function Crear_BarSubItem_Obj(ByVal padre As Object, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing,
                     Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarSubItem
        ' Forwards every argument unchanged to the shared version.
        Return __Crear_BarSubItem_Obj(padre, nombre, id, Caption_ES, Caption_EN,
     Glyph, LargeGlyph, PaintStyle, BeginGroup, svgImage_)
    End Function

    Public Function Crear_BarSubItem(ByVal barra As Integer, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing,
                     Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarSubItem
        ' barra selects the parent from the manager's Bars collection, as in the button overload
        ' that takes an index.
        Return __Crear_BarSubItem_Obj(_barManager.Bars(barra), nombre, id, Caption_ES, Caption_EN,
     Glyph, LargeGlyph, PaintStyle, BeginGroup, svgImage_)
    End Function

    Public Function Crear_BarSubItem(ByVal padre As DevExpress.XtraBars.BarSubItem, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing,
                     Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu, Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarSubItem
        ' Lets a sub menu be nested inside another sub item.
        Return __Crear_BarSubItem_Obj(padre, nombre, id, Caption_ES, Caption_EN,
     Glyph, LargeGlyph, PaintStyle, BeginGroup, svgImage_)
    End Function

    Public Function Crear_BarSubItem(ByVal padre As DevExpress.XtraBars.Bar, ByVal nombre As String, ByVal id As Integer, ByVal Caption_ES As String, Optional ByVal Caption_EN As String = "", Optional ByVal Glyph As Drawing.Image = Nothing, Optional ByVal LargeGlyph As Drawing.Image = Nothing, Optional ByVal PaintStyle As DevExpress.XtraBars.BarItemPaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu,
                     Optional ByVal BeginGroup As Boolean = False, Optional ByVal svgImage_ As DevExpress.Utils.Svg.SvgImage = Nothing) As DevExpress.XtraBars.BarSubItem
        ' Places the sub menu directly on a bar.
        Return __Crear_BarSubItem_Obj(padre, nombre, id, Caption_ES, Caption_EN,
     Glyph, LargeGlyph, PaintStyle, BeginGroup, svgImage_)
    End Function

#Region "------------ CLases auxiliares: -----------------"

    ''' <summary>
    ''' Each instance method forwards to the shared method of the same name with the leading
    ''' underscores removed. It is reached through __XtraBar.BarEditItem.
    ''' </summary>
    Public Class __BarEditItem
        Public Sub New()

        End Sub
        ''' <summary>
        ''' A Nothing EditValue gives "". Any other value goes through ToString, so DBNull also
        ''' gives "" and a number gives its text in the current culture.
        ''' </summary>
        Public Shared Function __Valor(ByVal ControlDX As DevExpress.XtraBars.BarEditItem) As String
            If ControlDX.EditValue Is Nothing Then
                Return ""
            Else
                Return ControlDX.EditValue.ToString()
            End If
        End Function

        Public Function Valor(ByVal ControlDX As DevExpress.XtraBars.BarEditItem) As String
            Return __Valor(ControlDX)
        End Function

        ''' <summary>
        ''' TryCast gives Nothing when the hosted editor is not a RepositoryItemComboBox.
        ''' __ComboVaciar and __ComboRellenar use the result directly, so they require a combo
        ''' editor.
        ''' </summary>
        Public Shared Function __Combo(ByVal BEI_Combo As DevExpress.XtraBars.BarEditItem) As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            Return TryCast(BEI_Combo.Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox)
        End Function

        Public Function Combo(ByVal BEI_Combo As DevExpress.XtraBars.BarEditItem) As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
            Return __Combo(BEI_Combo)
        End Function

        ''' <summary>
        ''' Clears only the item list; the bar item's current EditValue stays as it was.
        ''' </summary>
        Public Shared Function __ComboVaciar(ByVal BEI_Combo As DevExpress.XtraBars.BarEditItem) As Boolean
            Dim RIC As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = __Combo(BEI_Combo)
            RIC.Items.Clear()
            Return True
        End Function

        Public Function ComboVaciar(ByVal BEI_Combo As DevExpress.XtraBars.BarEditItem) As Boolean
            Return __ComboVaciar(BEI_Combo)
        End Function

        ''' <summary>
        ''' Order matters. SoloSiEstaVacio is checked first and leaves a non-empty list untouched,
        ''' default value included. Next, the list is cleared unless MantenerDatosExistentes. Then
        ''' the blank line is added only if the list is empty at that point, and the values are
        ''' appended in order. Example: existing {"A"}, Valores {"B","C"}, blank line on: without
        ''' keeping the result is {"", "B", "C"}; with keeping it is {"A", "B", "C"}.
        ''' </summary>
        Public Shared Function __ComboRellenar(ByVal BEI_Combo As DevExpress.XtraBars.BarEditItem, ByVal Valores() As String, ByVal Editable As Boolean, Optional ByVal ValorDefecto As String = "", Optional ByVal SoloSiEstaVacio As Boolean = False, Optional ByVal MantenerDatosExistentes As Boolean = False, Optional ByVal ColocarLineaEnBlanco As Boolean = False) As Boolean
            Dim RIC As DevExpress.XtraEditors.Repository.RepositoryItemComboBox = __Combo(BEI_Combo)
            If SoloSiEstaVacio Then
                If RIC.Items.Count > 0 Then
                    Return True
                End If
            End If
            If Not MantenerDatosExistentes Then
                If RIC.Items.Count > 0 Then
                    RIC.Items.Clear()
                End If
            End If

            ' Passing True leaves the current style as it is rather than re-enabling typing on a
            ' combo that was made read-only earlier.
            If Not Editable Then
                RIC.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
            End If
            If ColocarLineaEnBlanco And RIC.Items.Count = 0 Then
                RIC.Items.Add("")
            End If

            ' Values are added as given, duplicates included. A Nothing array makes the loop
            ' throw.
            For Each ValTemp As String In Valores
                RIC.Items.Add(ValTemp)
            Next

            ' The default is set as EditValue even when it is not among the items. An empty
            ' default keeps the current value.
            If ValorDefecto <> "" Then
                BEI_Combo.EditValue = ValorDefecto
            End If
            ' Only the local reference is dropped; the combo editor keeps its items.
            RIC = Nothing
            Return True
        End Function

        Public Function ComboRellenar(ByVal BEI_Combo As DevExpress.XtraBars.BarEditItem, ByVal Valores() As String, ByVal Editable As Boolean, Optional ByVal ValorDefecto As String = "", Optional ByVal SoloSiEstaVacio As Boolean = False, Optional ByVal MantenerDatosExistentes As Boolean = False, Optional ByVal ColocarLineaEnBlanco As Boolean = False) As Boolean
            ' Passes every option through in the same order as the shared method.
            Return __ComboRellenar(BEI_Combo, Valores, Editable, ValorDefecto, SoloSiEstaVacio, MantenerDatosExistentes,
        ColocarLineaEnBlanco)
        End Function

    End Class

#End Region


End Class
