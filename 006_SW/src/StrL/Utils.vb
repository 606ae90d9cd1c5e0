Imports WF = System.Windows.Forms

Namespace StrL
''' <summary>Utilities shared by the programs.</summary>
Partial Public Class Utils
    ''' <summary>
    ''' Registers the use of a program with the vendor's web service. This installation has no
    ''' such service: it finds no network for it and returns False, as when offline.
    ''' </summary>
    Public Shared Function RegistroUsoAplicacion(aplicacion As String, empresa As String, versionMayor As Integer, versionMenor As Integer) As Boolean
        Return False
    End Function
End Class

Namespace Sistema
    ''' <summary>Sessions of a computer shared by several users (terminal server).</summary>
    Public Class ClTerminalServer
        ''' <summary>
        ''' How many instances of the program (process name, with or without ".exe") run: with
        ''' porSesion, in how many distinct user sessions; otherwise in total. With excluirActual
        ''' the caller's own session (or process) is left out.
        ''' </summary>
        Public Shared Function NumeroProcesos(nombreProceso As String, Optional porSesion As Boolean = True, Optional excluirActual As Boolean = True) As Integer
            Dim nombre = IO.Path.GetFileNameWithoutExtension(If(nombreProceso, ""))
            Dim actual = Process.GetCurrentProcess
            Dim procesos = Process.GetProcessesByName(nombre).ToList
            If porSesion Then
                Dim sesiones = procesos.Select(Function(p) p.SessionId).Distinct.ToList
                If excluirActual Then sesiones.Remove(actual.SessionId)
                Return sesiones.Count
            End If
            Return procesos.Where(Function(p) Not excluirActual OrElse p.Id <> actual.Id).Count
        End Function

        ''' <summary>A window listing the processes of this computer by session.</summary>
        Public Shared Sub WinPantalla()
            Dim f As New WF.Form With {.Text = "Sesiones y procesos", .Size = New Size(600, 500), .StartPosition = WF.FormStartPosition.CenterScreen}
            Dim lv As New WF.ListView With {.Dock = WF.DockStyle.Fill, .View = WF.View.Details, .FullRowSelect = True}
            lv.Columns.Add("Sesión", 80)
            lv.Columns.Add("Proceso", 300)
            lv.Columns.Add("Id", 80)
            For Each p In Process.GetProcesses.OrderBy(Function(x) x.SessionId).ThenBy(Function(x) x.ProcessName)
                lv.Items.Add(New WF.ListViewItem({p.SessionId.ToString, p.ProcessName, p.Id.ToString}))
            Next
            f.Controls.Add(lv)
            f.ShowDialog()
        End Sub
    End Class
End Namespace

''' <summary>A log window whose lines go to a list view (LV), one column per part of the line.</summary>
Public Class FListaLv
    Inherits WF.Form

    Public ReadOnly LV As New WF.ListView With {.Dock = WF.DockStyle.Fill, .View = WF.View.Details, .FullRowSelect = True}

    Public Sub New()
        Controls.Add(LV)
        Text = "Log"
        Size = New Size(700, 450)
        StartPosition = WF.FormStartPosition.CenterScreen
    End Sub

    ''' <summary>Adds a line; with a separator the text is split into the columns.</summary>
    Public Sub NuevaLinea(texto As String, Optional separador As String = "")
        If LV.Columns.Count = 0 Then LV.Columns.Add("Log", 600)
        Dim partes = If(separador = "", {texto}, texto.Split({separador}, StringSplitOptions.None))
        LV.Items.Add(New WF.ListViewItem(partes)).EnsureVisible()
        WF.Application.DoEvents()
    End Sub
End Class

''' <summary>
''' Links (web pages, files, programs) kept in the table TB_LINKS by group, offered as menus.
''' </summary>
Public Class __Links
    Private ReadOnly _db As SL.__DB
    Public Const Tabla As String = "TB_LINKS"

    Public Sub New(db As SL.__DB)
        _db = db
    End Sub

    ''' <summary>Creates the links table when it is missing.</summary>
    Public Function ComprobarEstructura() As Boolean
        If _db.DataTable("SELECT * FROM " & Tabla & " WHERE 1=0", Nothing, "Table", False) IsNot Nothing Then Return True
        _db.EjecutarSql("CREATE TABLE " & Tabla & " (NOMBRE NVARCHAR(100) NOT NULL PRIMARY KEY, GRUPO NVARCHAR(50) NOT NULL, RUTA NVARCHAR(500) NOT NULL, ORDEN INT)", False)
        Return _db.DataTable("SELECT * FROM " & Tabla & " WHERE 1=0", Nothing, "Table", False) IsNot Nothing
    End Function

    ''' <summary>
    ''' Fills the menu with one submenu per group and an item per link that opens it. With
    ''' limpiar the menu's previous items go first; the groups of an earlier fill are always
    ''' replaced, so a menu filled each time it opens shows each group once.
    ''' </summary>
    Public Function RellenaMenuGrupos(menu As WF.ToolStripMenuItem, Optional limpiar As Boolean = True) As Boolean
        Dim dt = _db.DataTable("SELECT GRUPO, NOMBRE, RUTA FROM " & Tabla & " ORDER BY GRUPO, ORDEN, NOMBRE", Nothing, "Table", False)
        If dt Is Nothing Then Return False
        If limpiar Then menu.DropDownItems.Clear()
        For Each anterior In menu.DropDownItems.OfType(Of WF.ToolStripItem).Where(Function(i) Equals(i.Tag, Tabla)).ToList
            menu.DropDownItems.Remove(anterior)
        Next
        For Each g In dt.AsEnumerable.GroupBy(Function(r) r("GRUPO").ToString)
            Dim sub_ As New WF.ToolStripMenuItem(g.Key) With {.Tag = Tabla}
            For Each r In g
                Dim ruta = r("RUTA").ToString
                sub_.DropDownItems.Add(r("NOMBRE").ToString, Nothing, Sub(s, e) SW.Sistema.EjecutarArchivo(ruta))
            Next
            menu.DropDownItems.Add(sub_)
        Next
        Return True
    End Function

    ''' <summary>The links table, to add, change and delete links.</summary>
    Public Function PantallaLista() As Boolean
        Dim f As New SW.FGrDatos
        Return f.MostrarLista(_db, "SELECT NOMBRE, GRUPO, RUTA, ORDEN FROM " & Tabla & " ORDER BY GRUPO, ORDEN, NOMBRE", "Links", False, True, True, False)
    End Function
End Class
End Namespace
