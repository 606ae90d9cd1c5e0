''' <summary>
''' A small table on the SQL Server stand-in, and a closer for the modal windows (message boxes,
''' lists) that the jobs open, which answers them as a user would.
''' </summary>
Public Module Base

    Public Function NuevaDb(nombre As String) As SW.__DB
        IO.Directory.CreateDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images"))
        Dim archivo = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", nombre & ".db")
        If IO.File.Exists(archivo) Then IO.File.Delete(archivo)
        Dim db As New SW.__DB(SL.__DB.TiposConexion.SqlServer, "server=local;database=" & nombre)
        Assert.True(db.Conectar)
        db.EjecutarSql("CREATE TABLE T_Prueba (Codigo VARCHAR(10) NOT NULL PRIMARY KEY, Nombre VARCHAR(40) NOT NULL, Importe DECIMAL(10,2) NULL, Fecha DATETIME NULL, Activo BIT NULL)")
        db.EjecutarSql("CREATE TABLE UT_ReglasGrid (Regla varchar(50), columna varchar(50), Expresion varchar(50), ESTILO varchar(50), FilaCompleta bit, MostrarError bit, TipoLista varchar(20), CodLista varchar(20), Equipo varchar(50))")
        For Each f In {"'A1','Tornillo',12.5,'2024-01-10',1", "'A2','Tuerca',3.2,'2024-02-11',1", "'B1','Arandela',0.75,'2024-03-12',0", "'B2','Perno',25,'2024-04-13',1", "'C1','Clavo',1.1,'2024-05-14',0"}
            db.EjecutarSql("INSERT INTO T_Prueba (Codigo,Nombre,Importe,Fecha,Activo) VALUES (" & f & ")")
        Next
        Return db
    End Function

    Public Sub Pausa(Optional ms As Integer = 200)
        Dim t = Date.Now.AddMilliseconds(ms)
        While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' While it lives, closes every modal window: message boxes with the given answer, any other
    ''' window with Cancel. The titles and texts it closed are kept in Vistos.
    ''' </summary>
    Public Class CerradorDialogos
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 150}
        Public Property Respuesta As DialogResult = DialogResult.OK
        Public ReadOnly Vistos As New List(Of String)

        Public Sub New()
            AddHandler _t.Tick, AddressOf Cerrar
            _t.Start()
        End Sub

        Private Sub Cerrar(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Not f.Modal Then Continue For
                Dim texto = f.Text & ": " & String.Join(" ", Todos(f).Select(Function(c) c.Text))
                If TypeOf f Is DorraLor.FGridLista Then texto &= " filas=" & CType(f, DorraLor.FGridLista).StrGrid.GridV.RowCount
                Vistos.Add(texto)
                f.DialogResult = If(f.GetType.Name = "MessageBoxForm", Respuesta, DialogResult.Cancel)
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

    ''' <summary>
    ''' Shows a window the way the program does, failing when it opens an error or message window.
    ''' </summary>
    Public Sub Mostrar(f As Form)
        Using c As New CerradorDialogos
            f.Show()
            Pausa(400)
            Assert.Empty(c.Vistos)
        End Using
    End Sub

    Public Function Ctl(f As Form, nombre As String) As Control
        Return f.Controls.Find(nombre, True)(0)
    End Function

End Module
