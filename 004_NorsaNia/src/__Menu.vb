' Builds and removes MenuStrip entries from path strings. Each created item is tagged with a type,
' so items of one type can later be removed in bulk. The public overloads start either at the
' strip's top level or under an existing item. The worker then walks the path's levels, reusing or
' creating intermediate items and creating the final one through __CrearMenuItem, which also
' writes the tag that __EliminarMenus matches.
Imports System.Windows.Forms
Imports SW.__DB
Imports StrExtensiones.Extensiones

Public Class __Menu
    ''' <summary>
    ''' Returns where children of padre live: the strip's top-level items when padre is Nothing, or
    ''' the drop-down items of a ToolStripMenuItem. It returns Nothing for any other item type, or
    ''' when both arguments are Nothing.
    ''' </summary>
    Public Shared Function __DimeHijos(Optional ByVal menu As MenuStrip = Nothing, Optional padre As ToolStripItem = Nothing) As ToolStripItemCollection
        If padre Is Nothing Then
            If menu Is Nothing Then Return Nothing Else Return menu.Items
        Else
            If TypeOf padre Is ToolStripMenuItem Then Return DirectCast(padre, ToolStripMenuItem).DropDownItems Else Return Nothing
        End If
    End Function

    Public Shared Function __GeneraMenu(ByVal padre As ToolStripItem, ByVal tipo As String, ByVal nombreMenu As String, ByVal archivoImagen As String, Optional accion_click As EventHandler = Nothing) As ToolStripMenuItem
        Return __GeneraMenu(Nothing, padre, tipo, nombreMenu, archivoImagen, accion_click)
    End Function

    Public Shared Function __GeneraMenu(ByVal menu As MenuStrip, ByVal tipo As String, ByVal nombreMenu As String, ByVal archivoImagen As String, Optional accion_click As EventHandler = Nothing) As ToolStripMenuItem
        Return __GeneraMenu(menu, Nothing, tipo, nombreMenu, archivoImagen, accion_click)
    End Function

    ''' <summary>
    ''' For example "Informes-Ventas" becomes "Informes~Ventas", two levels: "Informes" is found by
    ''' case-insensitive text or created, then "Ventas" is always created under it, so calling twice
    ''' gives two Ventas entries.
    ''' </summary>
    Private Shared Function __GeneraMenu(ByVal menu As MenuStrip, ByVal padre As ToolStripItem, ByVal tipo As String, ByVal nombreMenu As String, ByVal archivoImagen As String, Optional accion_click As EventHandler = Nothing) As ToolStripMenuItem
        ' Añade el menu al padre, si ésta es una gama, lo genera y deja preparado

        ' formar los menu con el nombre de ellos, para poder navegar  usar "-" o "~" para separar los menús
        ' para crear un separador. usar "." delante del nombre del menú

        ' cambiar los "-" por "~"
        Try
            Dim nombre = nombreMenu.Trim
            ' Hyphens act as separators only when the path has no "~"; once "~" is used, hyphens
            ' stay in names and one leading "~" is dropped.
            If InStr(nombre, "~") = 0 Then nombre = nombre.Replace("-", "~") Else If nombre <> "" AndAlso nombre.Substring(0, 1) = "~" Then nombre = nombre.Substring(1)
            If String.IsNullOrWhiteSpace(nombre) Then Return Nothing

            Dim lista = nombre.Split("~"c)
            Dim maximo = lista.GetUpperBound(0) + 1
            Dim c = 0

            ' Blank segments are skipped but still counted, so a path ending in a blank segment
            ' finds or creates the intermediate levels and returns Nothing.
            For Each m In lista
                c += 1
                If Not String.IsNullOrWhiteSpace(m) Then  ' Añadido para evitar n: en menús
                    Dim items = __DimeHijos(menu, padre)
                    ' Nothing when there is neither a strip nor a parent, or when a matched level
                    ' is not a ToolStripMenuItem; the remaining levels are then skipped.
                    If items IsNot Nothing Then
                        If m <> "" Then
                            If c = maximo Then ' Es el nombre
                                Dim msm = __CrearMenuItem(items, tipo, m, archivoImagen)
                                If accion_click IsNot Nothing Then AddHandler msm.Click, accion_click
                                Return msm
                            Else ' Es un subnivel que hay que comprobar si está creado, y si no, crearlo
                                Dim creada = False
                                For Each padre_ As ToolStripItem In items
                                    If padre_.Text.ToUpper = m.ToUpper Then padre = padre_ : creada = True : Exit For
                                Next

                                If Not creada Then padre = __CrearMenuItem(items, tipo, m, "")
                            End If
                        End If
                    End If
                End If
            Next

            Return Nothing
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The {n} marker is 1-based: "{2}Ventas" in three items is inserted at index 1; 0, or a
    ''' position past the end, appends, and a non-numeric marker stays in the name. A leading "."
    ''' first adds a separator and shifts the position so the item follows it: ".Salir{3}" puts the
    ''' separator at index 2 and the item at 3. The name must be non-empty once the marker is
    ''' removed.
    ''' </summary>
    Private Shared Function __CrearMenuItem(ByVal listaElementos As ToolStripItemCollection, ByVal tipo As String, ByVal nombre As String, Optional archivoImagen As String = "") As ToolStripMenuItem
        Dim posicion As Integer = 0
        If InStr(nombre, "{") > 0 Then
            Dim posic As String = nombre.STR_TextoEntreTexto("{", "}", 0)
            If IsNumeric(posic) Then
                posicion = CInt(posic)
                nombre = nombre.Replace("{" & posic & "}", "")
            End If
        End If

        If nombre.Substring(0, 1) = "." Then
            Dim ms As New ToolStripSeparator()
            ' Tags read ~tipo~@Separador~ or ~tipo~@Menu~name, which is the prefix __EliminarMenus
            ' tests.
            ms.Tag = "~" & tipo & "~@Separador~"
            If posicion = 0 Or posicion > listaElementos.Count Then listaElementos.Add(ms) Else listaElementos.Insert(posicion - 1, ms)
            If posicion > 0 Then posicion += 1
            nombre = nombre.Substring(1)
        End If

        Dim msm As New ToolStripMenuItem(nombre)
        msm.Tag = "~" & tipo & "~@Menu~" & nombre
        If archivoImagen <> "" Then
            If IO.File.Exists(archivoImagen) Then
                Try
                    msm.Image = Drawing.Image.FromFile(archivoImagen)
                Catch ex As Exception
                End Try
            End If
        End If
        If posicion = 0 Or posicion > listaElementos.Count Then listaElementos.Add(msm) Else listaElementos.Insert(posicion - 1, msm)
        Return msm
    End Function

    ''' <summary>
    ''' Goes from the last index down so removals don't shift items still to visit. Untagged items
    ''' are searched recursively. Tagged items of this type are removed with their whole subtree,
    ''' and other tagged items are left without checking their children. After an exception the
    ''' function reaches its end and returns False.
    ''' </summary>
    Public Shared Function __EliminarMenus(ByVal menu As MenuStrip, ByVal tipo As String, Optional ByVal padre As ToolStripItem = Nothing) As Boolean
        Try
            Dim items As ToolStripItemCollection = Nothing
            If padre Is Nothing Then items = menu.Items Else If TypeOf padre Is ToolStripMenuItem Then items = DirectCast(padre, ToolStripMenuItem).DropDownItems
            If items IsNot Nothing Then
                Dim c = items.Count
                For n = c - 1 To 0 Step -1
                    Dim item = items(n)
                    If item.Tag Is Nothing Then
                        __EliminarMenus(menu, tipo, item)
                    Else
                        ' Tags of five characters or fewer are never removed; the prefix test is
                        ' case-sensitive.
                        Dim tag = item.Tag.ToString() : If tag.Length > 5 Then If tag.StartsWith("~" & tipo & "~@") Then items.Remove(item)
                    End If
                Next
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
End Class
