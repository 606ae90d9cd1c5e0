' Reads an XML file of named menus into ClStrMenu objects, fills WinForms ToolStrips from them,
' and gives a designer window that edits the same XML. LeerArchivo keeps each Menu element as the
' Nodo of a ClStrMenu, keyed by its Nombre. RellenaMenu later builds menu items from that element,
' putting each Accion into the item's Tag, and ColocaEventosMenu then joins one caller handler to
' every item whose Tag is a String. The designer edits its own XmlDocument. Grabar saves it and
' reloads the session's ClStrMenuDesign, so the next RellenaMenu call sees the edits.
Imports System.Xml

Namespace StrMenuDesign
    ''' <summary>
    ''' User menus defined in Menus.xml beside the program:
    ''' &lt;Menus&gt;&lt;Menu Nombre="..."&gt;&lt;Item Texto="..." Accion="..."&gt;...&lt;/Item&gt;&lt;/Menu&gt;&lt;/Menus&gt;.
    ''' Each item's Accion goes to its menu item's Tag.
    ''' </summary>
    Public Class ClStrMenuDesign
        Public ReadOnly Property Menus As New Dictionary(Of String, ClStrMenu)
        Public Property Archivo As String = ""

        ''' <summary>
        ''' Clearing first means a reload drops menus that were removed from the file. Errors from
        ''' Load, such as a missing file or bad XML, surface as exceptions, not as False.
        ''' </summary>
        Public Function LeerArchivo(ruta As String) As Boolean
            Menus.Clear()
            Archivo = ruta
            Dim doc As New XmlDocument
            doc.Load(ruta)
            ' The relative path selects only the root's direct Menu children.
            For Each nodo As XmlElement In doc.DocumentElement.SelectNodes("Menu")
                ' The live element is kept, not a copy of its items, so RellenaMenu reads the
                ' items from it each time it runs.
                Dim m As New ClStrMenu With {.Nombre = nodo.GetAttribute("Nombre"), .Nodo = nodo}
                Menus(m.Nombre) = m
            Next
            Return True
        End Function

        ''' <summary>
        ''' The designer always opens this path, not Archivo.
        ''' </summary>
        Public Shared Function DefaultArchivo() As String
            Return IO.Path.Combine(My.Application.Info.DirectoryPath, "Menus.xml")
        End Function

        ''' <summary>The menu designer: the tree of Menus.xml, its items' text and action, saved back to the file.</summary>
        Public Shared Function MostrarPantalla() As Boolean
            Using f As New FStrMenuDesign(DefaultArchivo())
                f.ShowDialog()
            End Using
            Return True
        End Function
    End Class

    Public Class ClStrMenu
        Public Property Nombre As String = ""
        Friend Property Nodo As XmlElement

        ''' <summary>Adds the menu's items to Menu (below the top item named Padre when given); items added before for this menu are replaced.</summary>
        Public Function RellenaMenu(Menu As ToolStrip, Padre As String, Filtro As String) As Boolean
            ' When Padre names no item, or an item that is not a ToolStripMenuItem, the items go
            ' to the top level instead.
            Dim destino As ToolStripItemCollection = Menu.Items
            If Padre <> "" Then
                Dim p = TryCast(Menu.Items(Padre), ToolStripMenuItem)
                If p IsNot Nothing Then destino = p.DropDownItems
            End If
            ' The loop runs backwards so that RemoveAt does not shift items not yet checked. Only
            ' items this menu added carry this Name, so a repeated call replaces them instead of
            ' duplicating them, and other menus' items stay.
            For i = destino.Count - 1 To 0 Step -1
                If destino(i).Name = "StrMenu:" & Nombre Then destino.RemoveAt(i)
            Next
            For Each x As XmlElement In Nodo.SelectNodes("Item")
                ' Filtro is a VB Like pattern tested only on top-level items; nested items always
                ' come with their parent. For example, "Inf*" keeps "Informes" and drops "Ventas".
                If Filtro = "" OrElse x.GetAttribute("Texto") Like Filtro Then
                    Dim mi = CrearItem(x)
                    mi.Name = "StrMenu:" & Nombre
                    destino.Add(mi)
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Recursive, so nested Item elements become nested drop-downs. An item without Accion
        ''' keeps a Nothing Tag, which ColocaEventosMenu skips.
        ''' </summary>
        Private Shared Function CrearItem(x As XmlElement) As ToolStripMenuItem
            Dim mi As New ToolStripMenuItem(x.GetAttribute("Texto"))
            If x.GetAttribute("Accion") <> "" Then mi.Tag = x.GetAttribute("Accion")
            For Each h As XmlElement In x.SelectNodes("Item")
                mi.DropDownItems.Add(CrearItem(h))
            Next
            Return mi
        End Function

        ''' <summary>Joins the Click of every item that carries an action to Evento.</summary>
        Public Function ColocaEventosMenu(Evento As EventHandler, Menu As ToolStrip, Items As ToolStripItemCollection) As Boolean
            ' Menu is used only for this default; the recursive calls pass each item's
            ' DropDownItems.
            If Items Is Nothing Then Items = Menu.Items
            For Each it As ToolStripItem In Items
                Dim mi = TryCast(it, ToolStripMenuItem)
                ' Items that are not menu items, such as separators, are skipped together with
                ' anything below them.
                If mi Is Nothing Then Continue For
                If TypeOf mi.Tag Is String Then
                    ' Removing before adding lets the method run again with the same handler
                    ' without attaching it twice.
                    RemoveHandler mi.Click, Evento
                    AddHandler mi.Click, Evento
                End If
                ' It recurses even into items that have an action, so sub-items are reached too.
                ColocaEventosMenu(Evento, Menu, mi.DropDownItems)
            Next
            Return True
        End Function

        ''' <summary>The action of a definition; {1}..{4} in it take the values given.</summary>
        Public Shared Function DimeAccion(Definicion As String, P1 As String, P2 As String, P3 As String, P4 As String) As String
            Dim r = If(Definicion, "")
            Dim ps = {P1, P2, P3, P4}
            For i = 0 To 3
                ' An empty or Nothing parameter leaves its placeholder as it is. For example, "ver
                ' {1} {2} " with P1 "A" and P2 "" gives "ver A {2}" after Trim.
                If ps(i) <> "" Then r = r.Replace("{" & (i + 1) & "}", ps(i))
            Next
            Return r.Trim
        End Function
    End Class

    ''' <summary>The menu designer window.</summary>
    Friend Class FStrMenuDesign
        Inherits Form
        Private ReadOnly _archivo As String
        ''' <summary>
        ''' The designer's own document; edits live only here until Grabar saves it.
        ''' </summary>
        Private ReadOnly _doc As New XmlDocument
        Private ReadOnly Arbol As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private ReadOnly TTexto As New TextBox With {.Dock = DockStyle.Top}
        Private ReadOnly TAccion As New TextBox With {.Dock = DockStyle.Top}

        Public Sub New(archivo As String)
            _archivo = archivo
            Text = "Diseño de menús: " & archivo
            Size = New Size(640, 480)
            ' A missing file starts as an empty Menus root, so DocumentElement exists for every
            ' query; Grabar later creates the file.
            If IO.File.Exists(archivo) Then _doc.Load(archivo) Else _doc.LoadXml("<Menus/>")
            Dim pie As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34}
            ' Each button's Tag letter picks its branch in Boton_Click.
            For Each b In {New Button With {.Text = "Nuevo menú", .AutoSize = True, .Tag = "M"},
                           New Button With {.Text = "Nuevo elemento", .AutoSize = True, .Tag = "I"},
                           New Button With {.Text = "Borrar", .AutoSize = True, .Tag = "B"},
                           New Button With {.Text = "Grabar", .AutoSize = True, .Tag = "G"}}
                AddHandler b.Click, AddressOf Boton_Click
                pie.Controls.Add(b)
            Next
            Controls.Add(Arbol)
            Controls.Add(New Label With {.Text = "Acción", .Dock = DockStyle.Top})
            Controls.Add(TAccion)
            Controls.Add(New Label With {.Text = "Texto", .Dock = DockStyle.Top})
            Controls.Add(TTexto)
            ' Moving the Fill-docked tree to index 0 docks it last. It then takes only the space
            ' left by the top-docked boxes and the bottom panel.
            Controls.SetChildIndex(Arbol, 0)
            Controls.Add(pie)
            AddHandler Arbol.AfterSelect, Sub() Mostrar()
            AddHandler TTexto.TextChanged, Sub() Asignar("Texto", TTexto.Text)
            AddHandler TAccion.TextChanged, Sub() Asignar("Accion", TAccion.Text)
            Rellenar()
        End Sub

        Private Sub Rellenar()
            ' The whole tree is rebuilt and the selection is lost.
            Arbol.Nodes.Clear()
            For Each m As XmlElement In _doc.DocumentElement.SelectNodes("Menu")
                Arbol.Nodes.Add(Nodo(m))
            Next
            Arbol.ExpandAll()
        End Sub

        Private Function Nodo(x As XmlElement) As TreeNode
            ' The Tag holds the element itself, so Asignar and Borrar act directly on _doc. Menus
            ' show their Nombre, items their Texto.
            Dim n As New TreeNode(If(x.Name = "Menu", x.GetAttribute("Nombre"), x.GetAttribute("Texto"))) With {.Tag = x}
            For Each h As XmlElement In x.SelectNodes("Item")
                n.Nodes.Add(Nodo(h))
            Next
            Return n
        End Function

        ''' <summary>
        ''' Filling the boxes in Mostrar fires TextChanged. Without this flag, Asignar would write
        ''' the values back, and an item with no Accion would gain an empty Accion attribute.
        ''' </summary>
        Private _mostrando As Boolean
        Private Sub Mostrar()
            Dim x = TryCast(Arbol.SelectedNode?.Tag, XmlElement)
            If x Is Nothing Then Return
            _mostrando = True
            TTexto.Text = If(x.Name = "Menu", x.GetAttribute("Nombre"), x.GetAttribute("Texto"))
            TAccion.Text = x.GetAttribute("Accion")
            ' Menus have no action, so their action box is disabled.
            TAccion.Enabled = x.Name <> "Menu"
            _mostrando = False
        End Sub

        Private Sub Asignar(atributo As String, valor As String)
            Dim x = TryCast(Arbol.SelectedNode?.Tag, XmlElement)
            If _mostrando OrElse x Is Nothing Then Return
            ' For a menu, the text box edits Nombre and any action value is ignored.
            If x.Name = "Menu" Then
                If atributo = "Texto" Then x.SetAttribute("Nombre", valor)
            Else
                x.SetAttribute(atributo, valor)
            End If
            If atributo = "Texto" Then Arbol.SelectedNode.Text = valor
        End Sub

        Private Sub Boton_Click(sender As Object, e As EventArgs)
            Dim sel = TryCast(Arbol.SelectedNode?.Tag, XmlElement)
            Select Case CStr(CType(sender, Button).Tag)
                Case "M"
                    Dim m = _doc.CreateElement("Menu")
                    ' The name comes from the root's child count, so with two menus the new one is
                    ' "Menu3".
                    m.SetAttribute("Nombre", "Menu" & (_doc.DocumentElement.ChildNodes.Count + 1))
                    _doc.DocumentElement.AppendChild(m)
                    ' The new menu has no tree node yet, hence the rebuild.
                    Rellenar()
                Case "I"
                    ' The new item goes under whatever is selected, a menu or an item, so items
                    ' can nest.
                    If sel Is Nothing Then Return
                    Dim it = _doc.CreateElement("Item")
                    it.SetAttribute("Texto", "Nuevo")
                    sel.AppendChild(it)
                    Dim n = Nodo(it)
                    Arbol.SelectedNode.Nodes.Add(n)
                    ' Selecting the new node fires AfterSelect, which shows "Nuevo" in the boxes.
                    Arbol.SelectedNode = n
                Case "B"
                    If sel Is Nothing Then Return
                    ' Removes the element with all its sub-items, then the matching tree node.
                    sel.ParentNode.RemoveChild(sel)
                    Arbol.SelectedNode.Remove()
                Case "G"
                    ' Menus already filled into ToolStrips change only when RellenaMenu runs again
                    ' on the reloaded definitions.
                    _doc.Save(_archivo)
                    If _Sesion IsNot Nothing AndAlso _Sesion.StrConf IsNot Nothing Then
                        If _Sesion.StrConf.StrMenus Is Nothing Then _Sesion.StrConf.StrMenus = New ClStrMenuDesign
                        _Sesion.StrConf.StrMenus.LeerArchivo(_archivo)
                    End If
            End Select
        End Sub
    End Class
End Namespace
