''' <summary>
''' Masters defined in the database (UT_CargaMaestros): each row gives a table and its fields and
''' the menu path ("Archivo-Maestros-Clientes") under which a screen's menu opens it. GenerarMenus
''' builds those entries with __Menu; choosing one opens the master's list screen.
''' </summary>
Public Class __CargaDeMaestros
    Inherits __Maestro

    ''' <summary>
    ''' Tag type of the entries GenerarMenus adds; __Menu uses it to remove them again.
    ''' </summary>
    Public Const TipoMenu As String = "CargaMaestros"

    Public Sub New(cnx As __Conexion)
        MyBase.New(cnx, "CargaMaestros", Crear_DD("UT_CargaMaestros", "CM", "", "Maestro", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                 "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 50), "Definición de maestros", 0)
        ' GenerarMenus also sorts the entries by Orden and then by Maestro.
        CampoOrden = "Orden"
    End Sub

    Public Shared Function __ComprobarEstructura(db As SW.__DB, Optional listaLog As ListBox = Nothing) As Boolean
        Dim est As New SL.__Estructura
        Dim tc = db.TipoConexion
        Dim t = est.IncrementarTablas(db.Info.Database, If(tc = SL.__DB.TiposConexion.SqlServer, "dbo", ""), "UT_CargaMaestros", "Maestro", "", Nothing, "")
        t.IncrementarCampos(tc, "Maestro", "VARCHAR", 50, 0, 0, True, "", False, False, False, "", "", "")
        For Each c As String In {"Nombre:100", "Tabla:100", "AliasTabla:20", "CampoId:50", "CamposCodigo:200", "CampoNombre:50", "Formulario:100", "Menu:250",
                                 "UsuarioCrea:25", "UsuarioModifica:25", "UsuarioAnulacion:25"}
            ' Each entry is "Name:Length"; "Menu:250" splits into the field Menu with a VARCHAR
            ' length of 250.
            Dim p() As String = c.Split(":"c)
            t.IncrementarCampos(tc, p(0), "VARCHAR", CInt(p(1)), 0, 0, False, "", True, False, False, "", "", "")
        Next
        t.IncrementarCampos(tc, "Orden", "INT")
        For Each c As String In {"FechaCrea", "FechaModifica", "FechaAnulacion"}
            t.IncrementarCampos(tc, c, "DATETIME")
        Next
        t.IncrementarCampos(tc, "Observaciones", "TEXT")
        ' The table is only described here. db.ComprobarEstructura compares the description with
        ' the database, writes to listaLog when one is given, and its result is returned.
        Return db.ComprobarEstructura(est, listaLog)
    End Function

    ''' <summary>The master a row defines, with the usual audit fields.</summary>
    Public Function DimeMaestro(maestro As String) As __Maestro
        Dim r As DataRow = DataRow(maestro, False)
        ' No row for that code means no master, and Menu_Click then opens nothing.
        If r Is Nothing Then Return Nothing
        ' Table, alias, id, code fields and name come from the row. The audit field names are
        ' fixed, so the table a row names must use them.
        Dim dd = Crear_DD(SL.__DB.__A_Texto(r("Tabla")), SL.__DB.__A_Texto(r("AliasTabla")), SL.__DB.__A_Texto(r("CampoId")), SL.__DB.__A_Texto(r("CamposCodigo")),
                          SL.__DB.__A_Texto(r("CampoNombre")), "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0)
        ' Every call builds a new master on this connection and database, named by the row's code
        ' and described by its Nombre.
        Return New __Maestro(Conexion, maestro, dd, SL.__DB.__A_Texto(r("Nombre")), 0, Base)
    End Function

    ''' <summary>Adds to a screen's menu an entry for each master defined for that screen (removing the ones added before). Returns how many.</summary>
    Public Function GenerarMenus(formulario As String, menu As MenuStrip) As Integer
        ' Removing first lets the menus be generated again for the same screen without repeating
        ' entries.
        __Menu.__EliminarMenus(menu, TipoMenu)
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT Maestro,Menu FROM " & Tabla & " WHERE Formulario=@p0 AND FechaAnulacion IS NULL ORDER BY Orden,Maestro", formulario)
        If dt Is Nothing Then Return 0
        Dim n As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim item As ToolStripMenuItem = __Menu.__GeneraMenu(menu, TipoMenu, SL.__DB.__A_Texto(r("Menu")), "", AddressOf Menu_Click)
            ' Entries that __GeneraMenu does not build are skipped and not counted.
            If item Is Nothing Then Continue For
            ' Menu_Click reads the master's code back from after the last "|" of the tag.
            item.Tag = item.Tag.ToString & "|" & r("Maestro").ToString
            n += 1
        Next
        Return n
    End Function

    Private Sub Menu_Click(sender As Object, e As EventArgs)
        Try
            Dim item = DirectCast(sender, ToolStripMenuItem)
            ' With no "|", LastIndexOf gives -1, so the whole tag is taken as the code.
            Dim maestro As String = item.Tag.ToString.Substring(item.Tag.ToString.LastIndexOf("|"c) + 1)
            Dim m As __Maestro = DimeMaestro(maestro)
            ' The list screen opens for the form that owns the menu, or with Nothing when the item
            ' is on no strip.
            If m IsNot Nothing Then m.WinPantallaMaestro(item.Owner?.FindForm, "")
        Catch ex As Exception
            ' Errors are shown to the user and not passed on.
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
