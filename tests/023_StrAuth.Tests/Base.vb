Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' StrAuth's system database made fresh for each test from the shipped scripts (027's Sql:
''' Sistema.sql, Sistema.Datos.sql) on the SQL Server stand-in, under the name StrAuth_PRO.ini gives
''' it, and a user signed in as the program signs in the user its command line names.
''' </summary>
Public Class Base
    Implements IDisposable

    Public ReadOnly Db As SW.__DB
    Public ReadOnly Auth As __Auth
    Private ReadOnly _formularios As New List(Of Form)

    Public Sub New(Optional usuario As String = "ADMIN")
        SW.Util.lanzarExcepcion = True
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Environment.CurrentDirectory = bin
        Dim sql = Path.GetFullPath(Path.Combine(bin, "..", "..", "..", "..", "027_StrTrazabilidad", "src", "Sql"))
        File.Delete(Path.Combine(SqlServerStandIn.StandInConnection.DataFolder(), "Sistema.db"))
        Directory.CreateDirectory(Path.Combine(bin, "Images"))
        Db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=(local);database=Sistema", "Sistema")
        For Each archivo In {"Sistema.sql", "Sistema.Datos.sql"}
            For Each s In Regex.Split(File.ReadAllText(Path.Combine(sql, archivo)), ";[ \t]*\r?\n")
                s = Regex.Replace(s, "^\s*--.*$", "", RegexOptions.Multiline).Trim
                If s <> "" Then Db.EjecutarSql(s, False)
            Next
        Next
        If usuario <> "" Then Auth = New __Auth(Nothing, __Identificacion.ModosInicio.LineaComandos, usuario)
    End Sub

    Public Sub Sql(s As String)
        Db.EjecutarSql(s, False)
    End Sub

    Public Function Valor(s As String) As String
        Return SL.__DB.__A_Texto(Db.DimeValorCampo(s))
    End Function

    Public Function IdRama(nombre As String) As Integer
        Return CInt(Valor("SELECT IdRama FROM S_Ramas WHERE Nombre = '" & nombre & "'"))
    End Function

    ''' <summary>The main window of a signed-in user, shown as the program shows it.</summary>
    Public Function Principal(Optional auth_ As __Auth = Nothing) As FrmMain
        Dim f As New FrmMain(If(auth_, Auth))
        _formularios.Add(f)
        f.Show()
        Pausa()
        Return f
    End Function

    Public Function Mostrar(f As Form) As Form
        _formularios.Add(f)
        f.Show()
        Pausa()
        Return f
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToArray
            f.Dispose()
        Next
        Db.Conexion.Close()
    End Sub

End Class

Public Module Ayudas

    Public Sub Pausa(Optional ms As Integer = 300)
        Dim t = Date.Now.AddMilliseconds(ms)
        While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>A Friend (or private) member of one of the program's objects, by name.</summary>
    Public Function Miembro(o As Object, nombre As String) As Object
        Const b = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim t = o.GetType
        While t IsNot Nothing
            Dim p = t.GetProperty(nombre, b)
            If p IsNot Nothing Then Return p.GetValue(o)
            Dim c = t.GetField(nombre, b)
            If c IsNot Nothing Then Return c.GetValue(o)
            t = t.BaseType
        End While
        Throw New MissingMemberException(o.GetType.Name, nombre)
    End Function

    Public Function Acordeon(f As FrmMain) As StrAccordionControl
        Return CType(Miembro(f, "strAccordionControl"), StrAccordionControl)
    End Function

    ''' <summary>Text of each element, its children indented: "Principal|  Usuarios".</summary>
    Public Function Menu(a As StrAccordionControl) As String
        Dim l As New List(Of String)
        For Each g In a.Elements
            l.Add(g.Text)
            For Each e In g.Elements
                l.Add("  " & e.Text)
            Next
        Next
        Return String.Join("|", l)
    End Function

    ''' <summary>Rows a list window shows (a framework list or a master's list).</summary>
    Public Function Filas(f As Form) As Integer
        Dim g As DevExpress.XtraGrid.GridControl
        If TypeOf f Is DorraLor.FGridLista Then Return CType(f, DorraLor.FGridLista).StrGrid.GridV.RowCount
        g = CType(Miembro(f, "GrLista"), DevExpress.XtraGrid.GridControl)
        Return CType(g.MainView, DevExpress.XtraGrid.Views.Grid.GridView).RowCount
    End Function

    ''' <summary>
    ''' While it lives, answers the modal windows the jobs open: a window with a text box gets the
    ''' next of the answers typed and OK pressed; any other is closed. What it saw is kept in Vistos.
    ''' </summary>
    Public Class Cerrador
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 150}
        Private ReadOnly _respuestas As Queue(Of String)
        Public ReadOnly Vistos As New List(Of String)

        Public Sub New(ParamArray respuestas As String())
            _respuestas = New Queue(Of String)(respuestas)
            AddHandler _t.Tick, AddressOf Responder
            _t.Start()
        End Sub

        Private Sub Responder(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Not f.Modal OrElse f.IsDisposed Then Continue For
                Dim hijos = Todos(f).ToList
                Vistos.Add(f.Text & ": " & String.Join(" ", hijos.Select(Function(c) c.Text)) & " (" & f.GetType.Name & ")")
                Dim caja = hijos.OfType(Of TextBox).FirstOrDefault(Function(c) Not c.ReadOnly)
                If caja IsNot Nothing AndAlso _respuestas.Count > 0 Then
                    caja.Text = _respuestas.Dequeue()
                    f.DialogResult = DialogResult.OK
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
                f.Close()
            Next
        End Sub

        Private Shared Iterator Function Todos(c As Control) As IEnumerable(Of Control)
            For Each h As Control In c.Controls
                Yield h
                For Each n In Todos(h) : Yield n : Next
            Next
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _t.Dispose()
        End Sub
    End Class

End Module
