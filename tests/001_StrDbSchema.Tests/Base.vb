Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Databases on the SQL Server stand-in with tables of the shipped schema (027 Sql/Empresa.sql),
''' FMain shown and connected as a user connects it, and the answers to the windows the jobs open.
''' </summary>
Public Module Base

    ''' <summary>The files of a run, emptied at its start (the file dialogs list it).</summary>
    Public ReadOnly Carpeta As String = Vaciar(Path.Combine(Path.GetTempPath, "StrDbSchema.Tests"))

    Private Function Vaciar(carpeta As String) As String
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
        Directory.CreateDirectory(carpeta)
        Return carpeta
    End Function

    ''' <summary>A new database holding the named tables of the shipped schema.</summary>
    Public Function NuevaDb(ParamArray tablas As String()) As SW.__DB
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=.;database=S" & Guid.NewGuid.ToString("N"))
        Assert.True(db.Conectar)
        Dim raiz = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim esquema = File.ReadAllText(Path.Combine(raiz, "027_StrTrazabilidad", "src", "Sql", "Empresa.sql"))
        For Each t In tablas
            db.EjecutarSql(Regex.Match(esquema, "^CREATE TABLE " & t & " \(.*?^\);", RegexOptions.Singleline Or RegexOptions.Multiline).Value)
        Next
        Return db
    End Function

    ''' <summary>A database with ARTICULOS (two of family CERDO, one VACUNO) and an empty TB_DESCRIP_ARTICULOS.</summary>
    Public Function DbArticulos() As SW.__DB
        Dim db = NuevaDb("ARTICULOS", "TB_DESCRIP_ARTICULOS")
        For Each a In {({"A001", "CERDO", "Jamon serrano"}), ({"A002", "CERDO", "Lomo embuchado"}), ({"V001", "VACUNO", "Solomillo"})}
            db.NuevoRegistro("ARTICULOS", {"Cod_Articulo", "FAMILIA", "Nombre"}, a)
        Next
        Return db
    End Function

    Public Function Archivo(nombre As String) As String
        Return Path.Combine(Carpeta, Guid.NewGuid.ToString("N") & "_" & nombre)
    End Function

    ''' <summary>FMain shown, connected to db through Seleccionar conexión.</summary>
    Public Function Principal(db As SL.__DB) As FMain
        Dim f As New FMain
        f.Show()
        Conectar(f, db.CnxCadena)
        Return f
    End Function

    Public Sub Conectar(f As FMain, cadena As String, Optional tipo As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SqlServer)
        Conexion(cadena, tipo)
        CType(Ctl(f, "BSelConexion"), Button).PerformClick()
    End Sub

    ''' <summary>Answers the next Seleccionar conexión window with that connection.</summary>
    Public Sub Conexion(cadena As String, Optional tipo As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SqlServer)
        Cuando("FDbSeleccionarCnx", Sub(d)
                                        CType(Ctl(d, "CoTipo", True), ComboBox).Text = [Enum].GetName(GetType(SL.__DB.TiposConexion), tipo)
                                        CType(Ctl(d, "TCadena", True), TextBox).Text = cadena
                                        CType(Ctl(d, "TNombre", True), TextBox).Text = "Pruebas"
                                        d.AcceptButton.PerformClick()
                                    End Sub)
    End Sub

    ''' <summary>A control of the window by name; the dialogs of 006 build theirs in code, found by their field.</summary>
    Public Function Ctl(f As Form, nombre As String, Optional campo As Boolean = False) As Control
        If campo Then Return CType(f.GetType.GetField(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Control)
        Return f.Controls.Find(nombre, True)(0)
    End Function

    Public Function Boton(f As Form, nombre As String) As ToolStripButton
        Return CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items.OfType(Of ToolStripButton).First(Function(b) b.Name = nombre)
    End Function

    ''' <summary>The item of the window's main menu with that text, at any depth.</summary>
    Public Function Menu(f As Form, texto As String) As MenuItem
        Dim pendientes As New Queue(Of MenuItem)(f.Menu.MenuItems.Cast(Of MenuItem))
        While pendientes.Count > 0
            Dim m = pendientes.Dequeue
            If m.Text = texto Then Return m
            For Each h As MenuItem In m.MenuItems
                pendientes.Enqueue(h)
            Next
        End While
        Throw New ArgumentException(texto)
    End Function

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
    ''' While it lives, answers the file dialogs with Archivo (Cancel when ""), the input boxes with
    ''' Texto, and closes the message boxes and error windows, keeping their texts in Vistos.
    ''' </summary>
    Public Class Respuestas
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 100}
        Public Property Archivo As String = ""
        Public Property Texto As String = ""
        Public ReadOnly Vistos As New List(Of String)
        Private ReadOnly _visto As New Dictionary(Of Form, Date)

        Public Sub New()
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
                        If Archivo = "" Then
                            botones.First(Function(b) b.Text = "Cancel").PerformClick()
                        Else
                            f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Archivo
                            botones.First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                        End If
                    Case "MessageBoxForm"
                        Vistos.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                        f.Close()
                    Case "FUtilError"
                        Vistos.Add("ERROR " & Ctl(f, "LMensaje").Text)
                        f.Close()
                    Case "Form"
                        If f.Controls.OfType(Of TextBox).Count <> 1 Then Continue For
                        f.Controls.OfType(Of TextBox).First.Text = Texto
                        botones.First(Function(b) b.Text = "OK").PerformClick()
                End Select
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _t.Dispose()
        End Sub
    End Class

End Module
