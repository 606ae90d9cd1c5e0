Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Databases on the SQL Server stand-in with tables of the shipped schema (027 Sql/Empresa.sql),
''' FMain shown and connected as a user connects it, and the answers to the windows the jobs open.
''' </summary>
Public Module Base

    ''' <summary>The files of a run (its mail goes to correo, as the App.config says), emptied at its start.</summary>
    Public ReadOnly Carpeta As String = Vaciar(Path.Combine(Path.GetTempPath, "BelleTor.Tests"))

    Private Function Vaciar(carpeta As String) As String
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
        Directory.CreateDirectory(carpeta)
        Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images"))
        Return carpeta
    End Function

    ''' <summary>A new database holding the named tables of the shipped schema.</summary>
    Public Function NuevaDb(ParamArray tablas As String()) As SW.__DB
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=B" & Guid.NewGuid.ToString("N"))
        Assert.True(db.Conectar)
        Dim raiz = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim esquema = File.ReadAllText(Path.Combine(raiz, "027_StrTrazabilidad", "src", "Sql", "Empresa.sql"))
        For Each t In tablas
            db.EjecutarSql(Regex.Match(esquema, "^CREATE TABLE " & t & " \(.*?^\);", RegexOptions.Singleline Or RegexOptions.Multiline).Value)
        Next
        Return db
    End Function

    ''' <summary>A database with ARTICULOS: A001 and A002 of family CERDO, V001 VACUNO, with prices of four decimals.</summary>
    Public Function DbArticulos() As SW.__DB
        Dim db = NuevaDb("ARTICULOS", "LiqTipos")
        For Each a In {({"A001", "CERDO", "Jamon serrano", "12.3456"}), ({"A002", "CERDO", "Lomo", "8.125"}), ({"V001", "VACUNO", "Solomillo", "25.999"})}
            db.NuevoRegistro("ARTICULOS", {"Cod_Articulo", "FAMILIA", "Nombre", "PRECIO_PVP"}, {a(0), a(1), a(2), CDec(a(3))})
        Next
        Return db
    End Function

    Public Function Archivo(nombre As String) As String
        Return Path.Combine(Carpeta, Guid.NewGuid.ToString("N") & "_" & nombre)
    End Function

    ''' <summary>FMain shown, as the program starts.</summary>
    Public Function Ventana() As FMain
        Dim f As New FMain
        f.Show()
        Return f
    End Function

    ''' <summary>FMain shown, connected to db through its Conexión button.</summary>
    Public Function Principal(db As SL.__DB) As FMain
        Dim f As New FMain
        f.Show()
        Conexion(db.CnxCadena)
        Pulsar(f, "BSeleccionarConexion")
        Assert.Equal("OK", Ctl(f, "LInfoConexion").Text)
        Return f
    End Function

    ''' <summary>Answers the next Seleccionar conexión window with that connection.</summary>
    Public Sub Conexion(cadena As String)
        Cuando("FDbSeleccionarCnx", Sub(d)
                                        CType(Campo(d, "CoTipo"), ComboBox).Text = "SqlServer"
                                        CType(Campo(d, "TCadena"), TextBox).Text = cadena
                                        CType(Campo(d, "TNombre"), TextBox).Text = "Pruebas"
                                        d.AcceptButton.PerformClick()
                                    End Sub)
    End Sub

    Public Function Ctl(f As Control, nombre As String) As Control
        Return f.Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>A field or property of an object that the program keeps to itself (a window's controls and values).</summary>
    Public Function Campo(o As Object, nombre As String) As Object
        Dim b = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim p = o.GetType.GetProperty(nombre, b)
        If p IsNot Nothing Then Return p.GetValue(o)
        Return o.GetType.GetField(nombre, b).GetValue(o)
    End Function

    ''' <summary>Clicks a button of the window as a user does: its tab pages are brought to the front first.</summary>
    Public Sub Pulsar(f As Control, nombre As String)
        Dim c = Ctl(f, nombre)
        Delante(c)
        CType(c, IButtonControl).PerformClick()
    End Sub

    ''' <summary>Clicks a tool strip button of the window (its tabs brought to the front first).</summary>
    Public Sub PulsarBoton(f As Form, nombre As String)
        For Each t In f.Controls.Find("ToolStrip1", True).Cast(Of ToolStrip)
            Dim b = t.Items.Cast(Of ToolStripItem).FirstOrDefault(Function(i) i.Name = nombre)
            If b Is Nothing Then Continue For
            Delante(t)
            b.PerformClick()
            Return
        Next
        Throw New ArgumentException(nombre)
    End Sub

    Private Sub Delante(c As Control)
        Dim p = c.Parent
        While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        End While
        Application.DoEvents()
    End Sub

    Public Sub Pausa(Optional ms As Integer = 200)
        Dim t = Date.Now.AddMilliseconds(ms)
        While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>While a modal window runs, does accion once on the first visible window of that type name.</summary>
    Public Sub Cuando(nombreTipo As String, accion As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(v) v.GetType.Name = nombreTipo AndAlso v.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               t.Dispose()
                               Try
                                   accion(f)
                               Catch ex As Exception
                                   Console.WriteLine(ex.ToString)
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' While it lives, answers the file dialogs with Archivos (in turn; Cancel when none is left),
    ''' the input boxes with Textos (in turn), the message boxes with Respuesta, and closes the
    ''' messages and error windows. What they showed is kept in Vistos (input boxes as
    ''' "prompt=default").
    ''' </summary>
    Public Class Respuestas
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 100}
        Public Property Archivos As New Queue(Of String)
        Public Property Textos As New Queue(Of String)
        Public Property Respuesta As DialogResult = DialogResult.Yes
        Public ReadOnly Vistos As New List(Of String)
        Private ReadOnly _visto As New Dictionary(Of Form, Date)

        Public Sub New(ParamArray textos As String())
            For Each t In textos
                Me.Textos.Enqueue(t)
            Next
            AddHandler _t.Tick, AddressOf Responder
            _t.Start()
        End Sub

        Private Sub Responder(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Not f.Modal OrElse Not f.Visible Then Continue For
                Dim botones = f.Controls.OfType(Of Button).ToList
                Select Case f.GetType.Name
                    Case "DialogForm"
                        ' Mono's file dialog lists the folder on a thread that calls back into the
                        ' window: it is answered once that is done, as closing it first kills the run.
                        If Not _visto.ContainsKey(f) Then _visto(f) = Date.Now
                        If Date.Now < _visto(f).AddMilliseconds(800) Then Continue For
                        If Archivos.Count = 0 Then
                            botones.First(Function(b) b.Text = "Cancel").PerformClick()
                        Else
                            f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Archivos.Dequeue
                            botones.First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                        End If
                    Case "MessageBoxForm"
                        Vistos.Add(CStr(Campo(f, "msgbox_text")))
                        ' Mono's Yes button carries no DialogResult: it is found by its text.
                        Dim b = botones.FirstOrDefault(Function(x) x.DialogResult = Respuesta OrElse x.Text = Respuesta.ToString)
                        If b Is Nothing Then f.Close() Else b.PerformClick()
                    Case "FUtilMensajes"
                        Vistos.Add(f.Controls.OfType(Of Label).First.Text)
                        f.Close()
                    Case "FUtilError"
                        Vistos.Add("ERROR " & Ctl(f, "LMensaje").Text)
                        f.Close()
                    Case "Form", "InputForm"
                        Dim cajas = f.Controls.OfType(Of TextBox).ToList
                        If cajas.Count <> 1 OrElse Not botones.Any(Function(b) b.Text = "OK") Then Continue For
                        Vistos.Add(String.Join(" ", f.Controls.OfType(Of Label).Select(Function(l) l.Text)) & "=" & cajas(0).Text)
                        If Textos.Count = 0 Then
                            botones.First(Function(b) b.Text = "Cancel").PerformClick()
                        Else
                            cajas(0).Text = Textos.Dequeue
                            botones.First(Function(b) b.Text = "OK").PerformClick()
                        End If
                End Select
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _t.Dispose()
        End Sub
    End Class

End Module
