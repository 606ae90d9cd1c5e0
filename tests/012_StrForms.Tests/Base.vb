Imports System.IO
Imports StrForms

''' <summary>
''' A forms database on the SQL Server stand-in (FORM_ tables from StrForm.ComprobarEstructura,
''' and a table of weighings), a stored form "Pesaje de lote", and a helper that answers the
''' windows the jobs open, as a user would.
''' </summary>
Public Module Base

    Public Function NuevaDb() As SW.__DB
        SW.Util.lanzarExcepcion = True
        Dim nombre As String = "Forms_" & Guid.NewGuid.ToString("N")
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=SRV;database=" & nombre, nombre)
        Assert.True(db.Conectar)
        Assert.True(StrForm.ComprobarEstructura(db))
        db.EjecutarSql("CREATE TABLE Pesadas (Lote varchar(10) NOT NULL PRIMARY KEY, Kilos int NULL)")
        db.EjecutarSql("INSERT INTO Pesadas (Lote, Kilos) VALUES ('L1', 500)")
        Return db
    End Function

    Public Sub Cerrar(db As SW.__DB)
        For Each f In Application.OpenForms.Cast(Of Form).ToArray
            f.Close()
        Next
        db.Conexion.Close()
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", db.Info.Database & ".db"))
    End Sub

    Public Function Cuenta(db As SW.__DB, sql As String) As Integer
        Return db.DimeValorCampo_int(sql)
    End Function

    Public Sub Pausa(Optional ms As Integer = 200)
        Dim t = Date.Now.AddMilliseconds(ms)
        While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Public Function Ctl(f As Control, nombre As String) As Control
        Return f.Controls.Find(nombre, True)(0)
    End Function

    Public Sub Pulsar(f As Control, nombre As String)
        CType(Ctl(f, nombre), Button).PerformClick()
    End Sub

    ''' <summary>Answers SW's input box with a text.</summary>
    Public Sub Contestar(f As Form, texto As String)
        Ctl(f, "TRespuesta").Text = texto
        Pulsar(f, "BAceptar")
    End Sub

    ''' <summary>
    ''' While it lives, hands every modal window to Responder (once each); message boxes get
    ''' Respuesta, other windows are cancelled when there is no Responder. What they showed is
    ''' kept in Vistos.
    ''' </summary>
    Public Class Dialogos
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 100}
        Private ReadOnly _vistos As New HashSet(Of Form)
        Public Property Respuesta As DialogResult = DialogResult.Yes
        Public ReadOnly Vistos As New List(Of String)
        Private ReadOnly _responder As Action(Of Form)

        Public Sub New(Optional responder As Action(Of Form) = Nothing)
            _responder = responder
            AddHandler _t.Tick, AddressOf Atender
            _t.Start()
        End Sub

        Private Sub Atender(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Not f.Modal OrElse Not _vistos.Add(f) Then Continue For
                If f.GetType.Name = "MessageBoxForm" Then
                    Dim campos = f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Vistos.Add(String.Join(" ", campos.Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) CStr(c.GetValue(f)))))
                    f.DialogResult = Respuesta
                    f.Close()
                ElseIf _responder IsNot Nothing Then
                    Vistos.Add(f.GetType.Name)
                    Dim r = _responder
                    f.BeginInvoke(Sub() r(f))
                Else
                    f.DialogResult = DialogResult.Cancel
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _t.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The stored form "Pesaje de lote" for an action: a window with a menu (Archivo › Cerrar), the
    ''' weight field filled from query 1 and tracked, a label hidden above level 1, a group with a
    ''' check box, and the buttons Aceptar and Bloquear (which switches the field's Enabled).
    ''' </summary>
    Public Class Pesaje
        Public ReadOnly IdForm, IdVentana, IdMenu, IdArchivo, IdCerrar, IdKilos, IdAdmin, IdGrupo, IdTara, IdAceptar, IdBloquear As Integer
        Private ReadOnly _c As StrForm.__Controles

        Public Sub New(db As SW.__DB, Optional codigo As String = "PESAJE", Optional accion As String = "PESAR", Optional orden As Integer = 1, Optional condicion As String = "")
            Dim f As New StrForm(db, codigo, "Pesaje de lote", StrForm.Tipos.EditarRegistro, accion, condicion, orden)
            IdForm = f.Id
            _c = f.Controles
            IdVentana = Agregar(0, "FORM", 1, "Text", "Pesaje de lote", "Width", "360", "Height", "240")
            Evento(IdVentana, "Load", "Rellenar")
            IdMenu = Agregar(IdVentana, "MENUSTRIP", 1, "Name", "MPrincipal")
            IdArchivo = Agregar(IdMenu, "ToolStripMenuItem", 1, "Name", "MArchivo", "Text", "Archivo")
            IdCerrar = Agregar(IdArchivo, "ToolStripMenuItem", 1, "Name", "MCerrar", "Text", "Cerrar")
            Evento(IdCerrar, "Click", "Cerrar")
            IdKilos = Agregar(IdVentana, "TEXTBOX", 2, "Name", "TKilos", "Left", "120", "Top", "40", "Tag", "Campo:Kilos" & vbLf & "DR1:Kilos")
            IdAdmin = Agregar(IdVentana, "LABEL", 3, "Name", "LAdmin", "Text", "Administrador", "Left", "10", "Top", "70")
            _c.GrabarNuevaPropiedad({"IdControl", "Propiedad", "Valor", "Condicion"}, {IdAdmin, "Visible", "False", "{Nivel}>1"})
            IdGrupo = Agregar(IdVentana, "GROUPBOX", 4, "Name", "GOpciones", "Left", "10", "Top", "100", "Width", "200", "Height", "80")
            IdTara = Agregar(IdGrupo, "CHECKBOX", 1, "Name", "CTara", "Text", "Tara", "Left", "10", "Top", "20")
            IdAceptar = Agregar(IdVentana, "BUTTON", 5, "Name", "BAceptar", "Text", "Aceptar", "Left", "220", "Top", "100")
            Evento(IdAceptar, "Click", "Aceptar")
            IdBloquear = Agregar(IdVentana, "BUTTON", 6, "Name", "BBloquear", "Text", "Bloquear", "Left", "220", "Top", "130")
            Evento(IdBloquear, "Click", "Propiedad:" & IdKilos & ":Enabled:!")
        End Sub

        Public Function Agregar(idPadre As Integer, tipo As String, orden As Integer, ParamArray propiedades() As String) As Integer
            Dim id As Integer = _c.GrabarNuevo(idPadre, tipo, "", orden)
            For i = 0 To propiedades.Length - 1 Step 2
                _c.ActualizarPropiedad(id, propiedades(i), propiedades(i + 1))
            Next
            Return id
        End Function

        Public Sub Evento(idControl As Integer, evento As String, accion As String)
            _c.GrabarNuevoEvento({"IdControl", "Evento", "Valor"}, {idControl, evento, accion})
        End Sub
    End Class

End Module
