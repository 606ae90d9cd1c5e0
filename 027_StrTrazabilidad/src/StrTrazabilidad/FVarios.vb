' Gathers small windows and helpers for several screens. The dialogs check and save their data in
' Aceptar and leave the result in public fields for the caller. The list windows give their query
' in Preparar and call Rellenar again after changing data, so the grid reflects the database. The
' HTML helper works apart from both and reads a folder beside the program.
Namespace StrTrazabilidad
    ''' <summary>A new lot (TbPartidas): its code and description; CodigoPartida returns the code.</summary>
    Public Class FPartidaEditar
        Inherits FDialogoCampos
        Public CodigoPartida As String = ""
        Private ReadOnly TCodigo, TDescripcion As TextBox
        Public Sub New()
            Text = "Nueva partida"
            TCodigo = Campo("Código", "", 120)
            TDescripcion = Campo("Descripción", "", 260)
        End Sub
        Protected Overrides Function Aceptar() As Boolean
            If TCodigo.Text.Trim = "" Then MsgBox("Indique el código") : Return False
            ' The code is trimmed for both the lookup and the insert, so " P1 " and "P1" count as
            ' the same lot; any non-null result means the lot already exists.
            If ConsultaValor(_Sesion.Db, "SELECT CODIGO FROM TbPartidas WHERE CODIGO=@p0", TCodigo.Text.Trim) IsNot Nothing Then MsgBox("Ya existe la partida " & TCodigo.Text) : Return False
            EjecutarParam(_Sesion.Db, "INSERT INTO TbPartidas (CODIGO,DESCRIPCION) VALUES (@p0,@p1)", TCodigo.Text.Trim, TDescripcion.Text)
            ' Set only after the insert, so the field stays "" when the code is rejected or the
            ' dialog is cancelled.
            CodigoPartida = TCodigo.Text.Trim
            Return True
        End Function
    End Class

    ''' <summary>The order of the lines of a purchase document: a line moved up or down, and the lines numbered again in the order shown.</summary>
    Public Class FAlbCReorganizar
        Inherits FListaDatos
        ''' <summary>
        ''' Preparar reads it for both the title and the query parameter.
        ''' </summary>
        Public z_CodPedido As String = ""
        Private _orden As List(Of Integer)
        Public Sub New()
            Text = "Reorganizar líneas"
            Dim bSubir As New Button With {.Text = "Subir", .AutoSize = True}, bBajar As New Button With {.Text = "Bajar", .AutoSize = True}, bGrabar As New Button With {.Text = "Grabar orden", .AutoSize = True}
            ' Each button moves the focused row by one place; the moves change only the grid's
            ' DataTable until Grabar writes them.
            AddHandler bSubir.Click, Sub() Mover(-1)
            AddHandler bBajar.Click, Sub() Mover(1)
            AddHandler bGrabar.Click, Sub() Grabar()
            Barra.Controls.AddRange({bSubir, bBajar, bGrabar})
        End Sub
        Protected Overrides Sub Preparar()
            Text = "Reorganizar líneas de " & z_CodPedido
            ' Sorted by NUM_LINEA, so the grid starts in the stored order and column 0 holds each
            ' line's stored number, which Grabar uses to find the line.
            Sql = "SELECT NUM_LINEA,COD_ARTICULO,UD_REAL,KG_REAL FROM TB_ALBC_LIN WHERE COD_PEDIDO=@p0 ORDER BY NUM_LINEA"
            Valores = {z_CodPedido}
        End Sub
        Private Sub Mover(paso As Integer)
            Dim dt = TryCast(Grid.DataSource, DataTable)
            Dim i = If(Grid.CurrentRow Is Nothing, -1, Grid.CurrentRow.Index)
            ' Does nothing without a table or a focused row, or when the move would leave the
            ' table, as with Subir on the first row (i=0, paso=-1).
            If dt Is Nothing OrElse i < 0 OrElse i + paso < 0 OrElse i + paso >= dt.Rows.Count Then Return
            ' The row's values are copied and a new row is inserted at the target, because a row
            ' already in the table cannot be inserted again; the copy keeps its stored NUM_LINEA.
            Dim valores = dt.Rows(i).ItemArray
            dt.Rows.RemoveAt(i)
            Dim r = dt.NewRow
            r.ItemArray = valores
            dt.Rows.InsertAt(r, i + paso)
            ' The focus follows the moved row, so pressing Subir repeatedly keeps lifting the same
            ' line.
            Grid.CurrentCell = Grid.Rows(i + paso).Cells(0)
        End Sub
        ''' <summary>Numbers the lines 1, 2, ... in the order shown (through negative numbers, so no two lines share a number meanwhile).</summary>
        Private Sub Grabar()
            Dim dt = TryCast(Grid.DataSource, DataTable)
            If dt Is Nothing Then Return
            For i = 0 To dt.Rows.Count - 1
                EjecutarParam(Db, "UPDATE TB_ALBC_LIN SET NUM_LINEA=@p2 WHERE COD_PEDIDO=@p0 AND NUM_LINEA=@p1", z_CodPedido, dt.Rows(i)(0), -(i + 1))
            Next
            ' One statement turns every negative NUM_LINEA of the order back to positive.
            EjecutarParam(Db, "UPDATE TB_ALBC_LIN SET NUM_LINEA=-NUM_LINEA WHERE COD_PEDIDO=@p0 AND NUM_LINEA<0", z_CodPedido)
            ' Reloading puts the new numbers in column 0, which a later Grabar needs in order to
            ' find each line.
            Rellenar()
        End Sub
    End Class

    ''' <summary>
    ''' Export of sales orders to another connection: the target company, branch, connection and
    ''' code prefix (parameters PedVExport...), and the intermediary's when the export goes
    ''' through one.
    ''' </summary>
    Public Class FAlbVExportar
        Inherits FDialogoCampos
        Public z_Empresa, z_Delegacion, z_Conexion, z_Prefijo As String
        Public z_UsarIntermediario As Boolean
        Public z_EmpresaInt, z_DelegacionInt, z_ConexionInt, z_PrefijoInt, z_CodClienteInt, z_CodCentroInt, z_TipoClienteInt As String
        ''' <summary>
        ''' Keyed by field caption; each key prefixed with PedVExport is also the configuration
        ''' parameter that fills the box, so Prefijo reads PedVExportPrefijo.
        ''' </summary>
        Private ReadOnly Campos As New Dictionary(Of String, TextBox)
        Private ReadOnly ChIntermediario As CheckBox

        Public Sub New()
            Text = "Exportar a otra conexión"
            Size = New Size(520, 480)
            For Each c In {"Empresa", "Delegacion", "Conexion", "Prefijo"}
                Campos(c) = Campo(c, "", 260)
            Next
            ChIntermediario = Casilla("Usar intermediario")
            ' ClienteInt, CentroInt and TipoClienteInt feed z_CodClienteInt, z_CodCentroInt and
            ' z_TipoClienteInt in Aceptar.
            For Each c In {"EmpresaInt", "DelegacionInt", "ConexionInt", "PrefijoInt", "ClienteInt", "CentroInt", "TipoClienteInt"}
                Campos(c) = Campo(c, "", 260)
            Next
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            For Each c In Campos
                c.Value.Text = _ST.Core.ParametroConfiguracion("PedVExport" & c.Key)
            Next
            ' The box starts checked whenever an intermediary company is configured, whatever the
            ' other intermediary fields hold.
            ChIntermediario.Checked = Campos("EmpresaInt").Text <> ""
        End Sub

        ''' <summary>
        ''' Copies every box into the public fields with no checks and always accepts; nothing is
        ''' written back to the configuration.
        ''' </summary>
        Protected Overrides Function Aceptar() As Boolean
            z_Empresa = Campos("Empresa").Text : z_Delegacion = Campos("Delegacion").Text : z_Conexion = Campos("Conexion").Text : z_Prefijo = Campos("Prefijo").Text
            z_UsarIntermediario = ChIntermediario.Checked
            z_EmpresaInt = Campos("EmpresaInt").Text : z_DelegacionInt = Campos("DelegacionInt").Text : z_ConexionInt = Campos("ConexionInt").Text : z_PrefijoInt = Campos("PrefijoInt").Text
            z_CodClienteInt = Campos("ClienteInt").Text : z_CodCentroInt = Campos("CentroInt").Text : z_TipoClienteInt = Campos("TipoClienteInt").Text
            Return True
        End Function
    End Class

    ''' <summary>The tasks of a master (UT_Tareas): pending or all; the pending ones can be run.</summary>
    Public Class XF_Tareas
        Inherits FListaDatos
        Private ReadOnly _tareas As NorsaNia.__Tarea
        Private ReadOnly _nombreMaestro As String
        Private ReadOnly ChPendientes As New CheckBox With {.Text = "Sólo pendientes", .AutoSize = True}

        Public Sub New(tareas As NorsaNia.__Tarea, todas As Boolean, nombreMaestro As String, maestro As NorsaNia.__Maestro)
            Text = "Tareas de " & nombreMaestro
            _tareas = tareas
            _nombreMaestro = nombreMaestro
            ' With todas set to True, the list starts by showing every task, not only the pending
            ' ones.
            ChPendientes.Checked = Not todas
            Dim bEjecutar As New Button With {.Text = "Ejecutar pendientes", .AutoSize = True}
            AddHandler bEjecutar.Click, Sub()
                                            ' Shows the number that EjecutarTareas returns for the
                                            ' Manual activation and this master, then reloads so
                                            ' the tasks just run show their new state.
                                            MsgBox(_tareas.EjecutarTareas(NorsaNia.__Tarea.Activaciones.Manual, True, _nombreMaestro) & " tareas ejecutadas")
                                            Rellenar()
                                        End Sub
            ' Toggling the box reloads at once, because Preparar reads the box to build the query.
            AddHandler ChPendientes.CheckedChanged, Sub() Rellenar()
            Barra.Controls.AddRange({ChPendientes, bEjecutar})
        End Sub

        Protected Overrides Sub Preparar()
            ' The tasks are read from the database of the given __Tarea.
            Db = _tareas.Database
            ' Cancelled tasks (those with FechaAnulacion) never appear; the master's name is
            ' passed to Consulta with its condition text, together with the order column
            ' FechaPrevista.
            Consulta("SELECT IdTarea,Nombre,FechaPrevista,FechaEjecucion,Resultado,Activacion,Accion FROM UT_Tareas WHERE FechaAnulacion IS NULL" &
                     If(ChPendientes.Checked, " AND FechaEjecucion IS NULL", ""), "FechaPrevista", ("Maestro=?", _nombreMaestro))
        End Sub
    End Class

    ''' <summary>The HTML pages of an application (folder Html\&lt;application&gt; beside the program) as items of a menu; each opens its page.</summary>
    Public Class __Html
        Private ReadOnly _conexion As NorsaNia.__Conexion

        Public Sub New(conexion As NorsaNia.__Conexion)
            _conexion = conexion
        End Sub

        ''' <summary>
        ''' Returns False when the folder does not exist, after clearing the menu if asked to;
        ''' otherwise it returns True, even when no page is found.
        ''' </summary>
        Public Function CrearMenusHtml(aplicacion As String, menu As ToolStripMenuItem, limpiar As Boolean) As Boolean
            If limpiar Then menu.DropDownItems.Clear()
            Dim carpeta = IO.Path.Combine(My.Application.Info.DirectoryPath, "Html", aplicacion)
            If Not IO.Directory.Exists(carpeta) Then Return False
            ' The pattern *.htm* takes both .htm and .html; sorting by full path within one folder
            ' sorts by file name.
            For Each archivo In IO.Directory.GetFiles(carpeta, "*.htm*").OrderBy(Function(a) a)
                ' A separate variable per file, so each menu item's handler opens its own page.
                Dim ruta = archivo
                menu.DropDownItems.Add(IO.Path.GetFileNameWithoutExtension(archivo), Nothing, Sub() Process.Start(ruta))
            Next
            Return True
        End Function
    End Class

    ''' <summary>Storage invoices: the deposit invoicing window (FDepoFact).</summary>
    Public Class FGenerarFacturasAlmacen
        Inherits FDepoFact
        Public Sub New()
            Text = "Generación de facturas de almacenamiento"
        End Sub
    End Class
End Namespace
