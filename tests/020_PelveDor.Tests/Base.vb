''' <summary>
''' A database on the SQL Server stand-in with the ZG_ tables and a table of weighings, and a
''' helper that answers the windows the jobs open, as a user would.
''' </summary>
Public Module Base

    Public Function NuevaDb(nombre As String) As SW.__DB
        Dim archivo = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", nombre & ".db")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(archivo))
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=local;database=" & nombre, nombre)
        Assert.True(db.Conectar)
        Assert.True(__Gadget.ComprobarEstructura(db))
        db.EjecutarSql("CREATE TABLE T_PESADAS (LOTE VARCHAR(10) PRIMARY KEY, KILOS INT)")
        db.EjecutarSql("INSERT INTO T_PESADAS (LOTE,KILOS) VALUES ('L1',500)")
        db.EjecutarSql("INSERT INTO T_PESADAS (LOTE,KILOS) VALUES ('L2',1000)")
        Return db
    End Function

    ''' <summary>A gadget P with one label (control 1) whose text is given, as stored rows.</summary>
    Public Function GadgetDefinido(db As SW.__DB, texto As String, Optional titulo As String = "Pesaje") As __Gadget
        db.EjecutarSql("INSERT INTO ZG_FORMULARIO (CODIGO,NOMBRE,TITULO,MILISEGUNDOS,POSICION,ANCHO,ALTO,COLOR,OPACIDAD,CONTROL_BOX,BORDE) VALUES ('P','Panel','" & titulo & "',1000,'C',400,250,-1,100,1,0)")
        db.EjecutarSql("INSERT INTO ZG_CONTROL (CODIGO,CONTROL,TIPO,PADRE,ORIGEN_X,ORIGEN_Y,ANCHO,ALTO,COLOR_FONDO,COLOR_TEXTO,TEXTO,DOCK,ANCHOR) VALUES ('P',1,'ETIQUETA',0,10,40,300,30,-1,-16777216,'" & texto.Replace("'", "''") & "','NO','T,L')")
        Return New __Gadget(db, "P")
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

    Public Sub Pulsar(f As Form, barra As String, boton As String)
        CType(Ctl(f, barra), ToolStrip).Items(boton).PerformClick()
    End Sub

    ''' <summary>
    ''' While it lives, hands every modal window to Responder (once each); a window it leaves
    ''' open is closed, message boxes with Respuesta. Their titles and texts are kept in Vistos.
    ''' </summary>
    Public Class Dialogos
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 150}
        Private ReadOnly _vistos As New HashSet(Of Form)
        Public Property Respuesta As DialogResult = DialogResult.OK
        Public Property Responder As Action(Of Form)
        Public ReadOnly Vistos As New List(Of String)

        Public Sub New(Optional responder As Action(Of Form) = Nothing)
            Me.Responder = responder
            AddHandler _t.Tick, AddressOf Atender
            _t.Start()
        End Sub

        Private Sub Atender(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Not f.Modal OrElse Not _vistos.Add(f) Then Continue For
                Vistos.Add(f.Text & ": " & Texto(f))
                If f.GetType.Name = "MessageBoxForm" Then
                    f.DialogResult = Respuesta
                    f.Close()
                ElseIf Responder IsNot Nothing Then
                    ' Out of the tick, so that a message box it opens is answered too.
                    Dim r = Responder
                    f.BeginInvoke(Sub() r(f))
                Else
                    f.DialogResult = DialogResult.Cancel
                    f.Close()
                End If
            Next
        End Sub

        ''' <summary>The texts of a window: its controls, or the message that a message box paints.</summary>
        Private Shared Function Texto(f As Form) As String
            If f.GetType.Name = "MessageBoxForm" Then
                Dim campos = f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Return String.Join(" ", campos.Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) CStr(c.GetValue(f))))
            End If
            Return String.Join(" ", Todos(f).Select(Function(c) c.Text))
        End Function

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

    ''' <summary>Answers the input box with a text.</summary>
    Public Sub Contestar(f As Form, texto As String)
        Ctl(f, "TRespuesta").Text = texto
        CType(Ctl(f, "BAceptar"), Button).PerformClick()
    End Sub

End Module
