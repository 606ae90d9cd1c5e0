Imports DevExpress.XtraBars

''' <summary>
''' Listings: SQL statements kept by type (for a master "M_" and its name), shown in the list
''' combo of a screen or as menu entries "Codigo: Nombre". A listing may be limited to a user or
''' a profile.
''' </summary>
Public Class __Listados
    Inherits __Maestro

    Public Enum TiposMenus
        Ninguno
        Normal
        Agrupado
        ToolStripMenuItem
    End Enum

    Public Sub New(cnx As __Conexion, dd As EstructuraDatosMaestros)
        MyBase.New(cnx, "Listados", dd, "Listados", 0, __Conexion.BasesDeDatos.Principal)
        CampoOrden = "Orden"
    End Sub

    ''' <summary>The listings table of the trazabilidad programs (D_Listados, keyed by Codigo).</summary>
    Public Shared Function __EstructuraListadosStrTrazabilidad() As EstructuraDatosMaestros
        Return Crear_DD("D_Listados", "DL", "", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                        "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 10)
    End Function

    Public Shared Function __EstructuraListadosAuth() As EstructuraDatosMaestros
        Return __EstructuraDefecto("UT_Listados", "UTL", "IdListado", "Listado", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioAnulacion", "FechaAnulacion",
                                   "UsuarioModifica", "FechaModifica", "Observaciones")
    End Function

    ''' <summary>A listings table given by its fields; note the void fields come before the modification ones.</summary>
    Public Shared Function __EstructuraDefecto(tabla As String, aliasTabla As String, campoId As String, campoCodigo As String, campoNombre As String,
                                               usuarioCrea As String, fechaCrea As String, usuarioAnulacion As String, fechaAnulacion As String,
                                               usuarioModifica As String, fechaModifica As String, observaciones As String) As EstructuraDatosMaestros
        Return Crear_DD(tabla, aliasTabla, campoId, campoCodigo, campoNombre, usuarioCrea, fechaCrea, usuarioModifica, fechaModifica, usuarioAnulacion, fechaAnulacion, observaciones, True, 20)
    End Function

    ''' <summary>The valid listings of a type for a user and profile ("" for any), in their order.</summary>
    Public Function DtListados(tipo As String, Optional usuario As String = "", Optional perfil As String = "") As DataTable
        Dim sql As String = "SELECT " & CampoCodigo & " AS Codigo," & CampoNombre & " AS Nombre FROM " & Tabla & " WHERE Tipo=@p0"
        If CampoFechaAnulacion <> "" Then sql &= " AND " & CampoFechaAnulacion & " IS NULL"
        If usuario <> "" Then sql &= " AND COALESCE(Usuario,'') IN ('',@p1)"
        If perfil <> "" Then sql &= " AND COALESCE(Perfil,'') IN ('',@p2)"
        sql &= " ORDER BY Orden," & CampoCodigo
        Return __Consulta.Tabla(Database, sql, tipo, usuario, perfil)
    End Function

    ''' <summary>The statement of a listing with the variables of the session written in; "" when it does not exist.</summary>
    Public Function DimeInstruccionSql(codigo As String) As String
        Return ReemplazaVariablesSql(ValorCampo_s(codigo, "ISql", False))
    End Function

    Public Function WinRellenaComboListados(combo As ComboBox, tipo As String, Optional longitud As Integer = 10, Optional tipoMenu As TiposMenus = TiposMenus.Normal, Optional lineaEnBlanco As Boolean = True) As Boolean
        combo.Items.Clear()
        If lineaEnBlanco Then combo.Items.Add("")
        For Each t As String In TextosListados(tipo)
            combo.Items.Add(t)
        Next
        Return True
    End Function

    Public Function WinRellenaComboListados(combo As BarEditItem, tipo As String, Optional tipoMenu As TiposMenus = TiposMenus.Normal) As Boolean
        Dim ri = TryCast(combo.Edit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox)
        If ri Is Nothing Then Return False
        ri.Items.Clear()
        ri.Items.Add("")
        For Each t As String In TextosListados(tipo)
            ri.Items.Add(t)
        Next
        Return True
    End Function

    Private Function TextosListados(tipo As String, Optional usuario As String = "", Optional perfil As String = "") As List(Of String)
        Dim l As New List(Of String)
        Dim dt As DataTable = DtListados(tipo, usuario, perfil)
        If dt IsNot Nothing Then
            For Each r As DataRow In dt.Rows
                l.Add(r("Codigo").ToString & ": " & r("Nombre").ToString)
            Next
        End If
        Return l
    End Function

    ''' <summary>The code of a text "Codigo: Nombre" of a combo or menu.</summary>
    Public Shared Function __CodigoDeTexto(texto As String) As String
        If String.IsNullOrEmpty(texto) Then Return ""
        Dim i As Integer = texto.IndexOf(": ")
        Return If(i < 0, texto.Trim, texto.Substring(0, i).Trim)
    End Function

    Public Function WinCargaMenuListados(tipo As String, menuPadre As ToolStripMenuItem, tipoMenu As TiposMenus, accion As EventHandler, usuario As String, perfil As String) As Boolean
        For Each t As String In TextosListados(tipo, usuario, perfil)
            Dim it As New ToolStripMenuItem(t)
            it.Tag = __CodigoDeTexto(t)
            AddHandler it.Click, accion
            menuPadre.DropDownItems.Add(it)
        Next
        Return True
    End Function

    Public Function WinCargaMenuListados(tipo As String, menuPadre As BarSubItem, tipoMenu As TiposMenus, accion As ItemClickEventHandler, usuario As String, perfil As String) As Boolean
        For Each t As String In TextosListados(tipo, usuario, perfil)
            Dim b As New BarButtonItem(menuPadre.Manager, t)
            b.Tag = __CodigoDeTexto(t)
            AddHandler b.ItemClick, accion
            menuPadre.AddItem(b)
        Next
        Return True
    End Function

    ''' <summary>Opens the listings master, only those of a type when one is given.</summary>
    Public Function WinPantallaListados(Optional tipo As String = "", Optional formPadre As Form = Nothing) As Form
        Return WinPantallaMaestro(formPadre, If(tipo = "", "", "Tipo=" & Database.SQL.PonComillas(tipo)))
    End Function

End Class
