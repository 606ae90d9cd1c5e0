Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' ValroLio's database and the access-control one (Advanced), fresh for each test on the SQL Server
''' stand-in under the names the program's ValroLio.ini gives them: the system tables with the
''' program's menu, the RH_ tables of the company schema and 024's scripts. ADMIN is signed in and
''' the program's __Fichajes stands on that sign-in. The helpers write the input the other systems
''' would: employees on a Monday-to-Friday 8:00-16:00 calendar, clock-ins and accesses in Advanced.
''' </summary>
Public Class Base
    Implements IDisposable

    Public ReadOnly Fichajes As __Fichajes
    Public ReadOnly Db As SW.__DB
    Public ReadOnly Adv As SW.__DB
    ''' <summary>A Monday three weeks back: the days of its week are all past.</summary>
    Public ReadOnly Lunes As Date = Today.AddDays(-21 - (Today.DayOfWeek + 6) Mod 7)

    Public Sub New()
        SW.Util.lanzarExcepcion = True
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(Path.Combine(bin, "Images")) ' the program's icon folder, as its build makes it
        Dim raiz = Path.GetFullPath(Path.Combine(bin, "..", "..", "..", ".."))
        Dim sistema = Path.Combine(raiz, "027_StrTrazabilidad", "src", "Sql"), propio = Path.Combine(raiz, "024_ValroLio", "src", "Sql")
        For Each f In {"ValroLio.db", "Advanced.db"}
            File.Delete(Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), f))
        Next
        Dim empresa = String.Concat(Regex.Matches(File.ReadAllText(Path.Combine(sistema, "Empresa.sql")), "^CREATE TABLE RH_\w+ \(.*?^\);\r?\n", RegexOptions.Singleline Or RegexOptions.Multiline).Cast(Of Match).Select(Function(m) m.Value))
        Script("ValroLio", File.ReadAllText(Path.Combine(sistema, "Sistema.sql")), File.ReadAllText(Path.Combine(sistema, "Sistema.Datos.sql")))
        Script("ValroLio", empresa, File.ReadAllText(Path.Combine(propio, "ValroLio.sql")), File.ReadAllText(Path.Combine(propio, "ValroLio.Datos.sql")))
        Script("Advanced", File.ReadAllText(Path.Combine(propio, "Advanced.sql")))
        Dim ident = NorsaNia.__Identificacion.__CrearIdentificacion("ValroLio", "ADMIN", "", New StrConfig.__Config("ValroLio", "", "", bin))
        Fichajes = New __Fichajes(New StrAuth.__Auth("ValroLio", ident))
        Db = Fichajes.DB
        Adv = Fichajes.AdvSoftDB
    End Sub

    Private Shared Sub Script(base As String, ParamArray textos As String())
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=" & base, base)
        For Each texto In textos
            For Each s In Regex.Split(texto, ";[ \t]*\r?\n")
                s = Regex.Replace(s, "^\s*--.*$", "", RegexOptions.Multiline).Trim
                If s <> "" Then db.EjecutarSql(s, False)
            Next
        Next
        db.Conexion.Close()
    End Sub

    Public Sub Sql(s As String)
        Db.EjecutarSql(s, False)
    End Sub

    Public Function Valor(s As String) As String
        Return Db.DimeValorCampo(s)
    End Function

    ''' <summary>The workday of an employee and day.</summary>
    Public Function Jornada(empleado As String, fecha As Date) As DataRow
        Return Fichajes.Jornadas.DataRow_C("Empleado = '" & empleado & "' AND Fecha = " & Db.SQL.A_Fecha(fecha) & " AND FechaAnulacion IS NULL", False)
    End Function

    ''' <summary>An employee of post P1 (structure PROD) on calendar CAL1, from a year back (or only until baja).</summary>
    Public Sub Empleado(codigo As String, Optional baja As Date = Nothing)
        If Valor("SELECT COUNT(*) FROM RH_Plazas") = "0" Then
            Db.NuevoRegistro("RH_Estructuras", {"Estructura", "Nombre", "Orden"}, {"PROD", "Producción", 1})
            Db.NuevoRegistro("RH_Plazas", {"Plaza", "Nombre", "Estructura"}, {"P1", "Operario", "PROD"})
            Db.NuevoRegistro("RH_Calendarios", {"Calendario", "Nombre"}, {"CAL1", "Lunes a viernes"})
            For d = 0 To 60
                Dim f = Lunes.AddDays(d - 14)
                Dim laboral = f.DayOfWeek <> DayOfWeek.Saturday AndAlso f.DayOfWeek <> DayOfWeek.Sunday
                Db.NuevoRegistro("RH_CalendariosLin", {"Calendario", "Fecha", "Desde", "Hasta", "Jornada"}, {"CAL1", f, If(laboral, "08:00", "00:00"), If(laboral, "16:00", "00:00"), If(laboral, 8, 0)})
            Next
        End If
        Db.NuevoRegistro("RH_Empleados", {"Empleado", "NombreCompleto", "Mando", "Plaza", "Calendario", "FechaIngreso", "FechaBaja", "FechaCrea"},
                         {codigo, "Empleado " & codigo, "M01", "P1", "CAL1", Today.AddYears(-1), If(baja = Nothing, DBNull.Value, CObj(baja)), Today.AddYears(-1)})
    End Sub

    ''' <summary>A clock-in at an attendance terminal of Advanced ("HH:mm", E or S).</summary>
    Public Sub Marcaje(empleado As String, fecha As Date, hora As String, tipoMov As String, Optional terminal As Integer = 4001)
        Adv.NuevoRegistro("Marcajes", {"Empresa", "Productor", "Terminal", "TipoMov", "Fecha", "Hora", "FechaHoraReal"}, {6, empleado, terminal, tipoMov, fecha, hora, fecha.Add(TimeSpan.Parse(hora))})
    End Sub

    ''' <summary>A pass through a door or turnstile of Advanced (the perimeter turnstile 4201 unless said).</summary>
    Public Sub Acceso(empleado As String, fecha As Date, hora As String, tipoMov As String, Optional terminal As Integer = 4201)
        Adv.NuevoRegistro("Acc_Accesos", {"Empresa", "Productor", "Terminal", "TipoMov", "Tarjeta", "Fecha", "Hora"}, {6, empleado, terminal, tipoMov, empleado, fecha, hora})
    End Sub

    ''' <summary>A terminal of the access-control system, in the program's terminals master too.</summary>
    Public Sub Terminal(terminal As Integer, estructura As String)
        Fichajes.Terminales.Nuevo({"Terminal", "Descripcion", "Estructura"}, {terminal, "Terminal " & terminal, estructura})
        Adv.NuevoRegistro("Terminal", {"Terminal", "Descripcion"}, {terminal, "Terminal " & terminal})
    End Sub

#Region "Windows"
    Private ReadOnly _respuestas As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly _respondidas As New HashSet(Of Form)
    Private _escuchando As Boolean
    ''' <summary>The texts of the messages answered, in order.</summary>
    Public ReadOnly Mensajes As New List(Of String)

    ''' <summary>
    ''' Answers, in turn, the windows that the code opens modally: each answer acts on the next
    ''' window of its type that shows (while ShowDialog waits).
    ''' </summary>
    Public Sub Responder(Of T As Form)(accion As Action(Of T))
        _respuestas.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) accion(CType(f, T))))
        If Not _escuchando Then AddHandler Application.Idle, AddressOf AlEsperar : _escuchando = True
    End Sub

    ''' <summary>Answers the next message box (DarMensaje) with a button, keeping its text.</summary>
    Public Sub Aceptar(Optional boton As DialogResult = DialogResult.OK)
        Responder(Of DevExpress.XtraEditors.XtraMessageBoxForm)(Sub(f)
                                                                   Mensajes.Add(f.Controls.OfType(Of Label).First.Text)
                                                                   f.DialogResult = boton
                                                               End Sub)
    End Sub

    ''' <summary>Answers the next date range window with these dates and its Aceptar button.</summary>
    Public Sub Intervalo(desde As Date, hasta As Date)
        Responder(Of TBF_IntervaloFechas)(Sub(f)
                                              f.FechaDesde = desde : f.FechaHasta = hasta
                                              Pulsar(f, "Aceptar")
                                          End Sub)
    End Sub

    Private Sub AlEsperar(sender As Object, e As EventArgs)
        If _respuestas.Count = 0 Then Return
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If f.Visible AndAlso f.Modal AndAlso Not _respondidas.Contains(f) AndAlso _respuestas.Peek.Key.IsInstanceOfType(f) Then
                _respondidas.Add(f)
                _respuestas.Dequeue().Value.Invoke(f)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Clicks the bar button or menu entry of a window shown with this text.</summary>
    Public Shared Sub Pulsar(f As Control, texto As String)
        Barras(f).SelectMany(Function(t) Items(t.Items)).First(Function(i) i.Text.Replace("&", "") = texto).PerformClick()
    End Sub

    Private Shared Iterator Function Barras(c As Control) As IEnumerable(Of ToolStrip)
        If TypeOf c Is ToolStrip Then Yield CType(c, ToolStrip)
        For Each h As Control In c.Controls
            For Each t In Barras(h) : Yield t : Next
        Next
    End Function

    Private Shared Iterator Function Items(l As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        For Each i As ToolStripItem In l
            Yield i
            If TypeOf i Is ToolStripDropDownItem Then
                For Each s In Items(CType(i, ToolStripDropDownItem).DropDownItems) : Yield s : Next
            End If
        Next
    End Function

    ''' <summary>Clicks an entry that 024 adds to the Actual or Selección menu of a list screen.</summary>
    Public Shared Sub PulsarMenu(menu As DevExpress.XtraBars.BarSubItem, texto As String)
        menu.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).First(Function(l) l.Item.Caption = texto).Item.PerformClick()
    End Sub

    ''' <summary>Selects the rows of a list screen whose field has these values, the first one current.</summary>
    Public Shared Sub Seleccionar(f As NorsaNia.FMaestro, campo As String, ParamArray ids As Integer())
        Dim v = f.StrGrid.GridV
        v.ClearSelection()
        For h = 0 To v.RowCount - 1
            If ids.Contains(CInt(v.GetRowCellValue(h, campo))) Then
                If v.GetSelectedRows.Length = 0 Then v.FocusedRowHandle = h
                v.SelectRow(h)
            End If
        Next
    End Sub
#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        If _escuchando Then RemoveHandler Application.Idle, AddressOf AlEsperar
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        Try
            Db.Conexion.Close()
            Adv.Conexion.Close()
        Catch
        End Try
    End Sub

End Class
