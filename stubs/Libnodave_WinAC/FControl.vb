' Part of the Libnodave_WinAC stand-in: the window that polls a PLC's variables.

Namespace Libnodave_WinAC
    ''' <summary>Polls the readable variables every Milisegundos, shows their values and raises Variable_Leida for each.</summary>
    Public Class FControl
        Inherits Form
        Public Event Variable_Leida(Variable As __Variable, Valor As Object)
        Private ReadOnly _conexion As __Conexion
        Private ReadOnly _variables As New List(Of __Variable)
        Private WithEvents _timer As New Timer
        Private ReadOnly Lista As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}

        Public Sub New(conexion As __Conexion, milisegundos As Integer, variables As __Variable())
            _conexion = conexion
            For Each v In variables
                If v IsNot Nothing Then _variables.Add(v)
            Next
            _timer.Interval = Math.Max(50, milisegundos)
            Text = "PLC " & conexion.Nombre & " (" & conexion.IP & ")"
            Size = New Size(420, 220)
            Lista.Columns.Add("Variable", 160)
            Lista.Columns.Add("DB.Dir", 80)
            Lista.Columns.Add("Valor", 120)
            For Each v In _variables
                Lista.Items.Add(New ListViewItem({v.Nombre, $"{v.DB}.{v.Direccion}", ""}))
            Next
            Controls.Add(Lista)
        End Sub

        Public Function Iniciar() As Boolean
            If Not _conexion.Conectar() Then Return False
            _timer.Start()
            Return True
        End Function

        Public Sub Detener()
            _timer.Stop()
            _conexion.Desconectar()
        End Sub

        Private Function Variable(nombre As String) As __Variable
            Dim v = _variables.Find(Function(x) x.Nombre = nombre)
            If v Is Nothing Then Throw New ArgumentException("Variable desconocida: " & nombre)
            Return v
        End Function

        Public Function LeerVariable(nombre As String) As Object
            Dim v = Variable(nombre)
            v.Valor = _conexion.Leer(v)
            Mostrar(v)
            Return v.Valor
        End Function

        Public Function LeerVariables() As Boolean
            For Each v In _variables
                If v.Lectura Then
                    v.Valor = _conexion.Leer(v)
                    Mostrar(v)
                    RaiseEvent Variable_Leida(v, v.Valor)
                End If
            Next
            Return True
        End Function

        Public Function Escribir(nombre As String, valor As Object) As Boolean
            Dim v = Variable(nombre)
            If Not _conexion.Escribir(v, valor) Then Return False
            v.Valor = valor
            Mostrar(v)
            Return True
        End Function

        Private Sub Mostrar(v As __Variable)
            Lista.Items(_variables.IndexOf(v)).SubItems(2).Text = Convert.ToString(v.Valor)
        End Sub

        Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
            Try
                LeerVariables()
            Catch ex As Exception
                Text = "PLC " & _conexion.Nombre & ": " & ex.Message
            End Try
        End Sub
    End Class

    ''' <summary>The PLC test window: read or write an integer or a bit of a DB.</summary>
    Public Class FormPrincipal
        Inherits Form
        Private ReadOnly TIP As New TextBox With {.Text = "127.0.0.1"}
        Private ReadOnly TPuerto As New TextBox With {.Text = "102"}
        Private ReadOnly TDB As New TextBox With {.Text = "1"}
        Private ReadOnly TDir As New TextBox With {.Text = "0"}
        Private ReadOnly TLong As New TextBox With {.Text = "2"}
        Private ReadOnly TValor As New TextBox
        Private ReadOnly ChBit As New CheckBox With {.Text = "Bit (longitud = nº de bit)", .AutoSize = True}
        Private ReadOnly LResultado As New Label With {.AutoSize = True}

        Public Sub New()
            Text = "Pruebas PLC"
            Size = New Size(360, 330)
            Dim p As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
            For Each par In {("IP", CType(TIP, Control)), ("Puerto", TPuerto), ("DB", TDB), ("Dirección", TDir), ("Longitud", TLong), ("Valor", TValor)}
                p.Controls.Add(New Label With {.Text = par.Item1, .AutoSize = True})
                p.Controls.Add(par.Item2)
            Next
            p.Controls.Add(ChBit) : p.SetColumnSpan(ChBit, 2)
            Dim bl As New Button With {.Text = "Leer"}, be As New Button With {.Text = "Escribir"}
            AddHandler bl.Click, Sub() Ejecutar(False)
            AddHandler be.Click, Sub() Ejecutar(True)
            p.Controls.Add(bl) : p.Controls.Add(be)
            p.Controls.Add(LResultado) : p.SetColumnSpan(LResultado, 2)
            Controls.Add(p)
        End Sub

        Private Sub Ejecutar(escribir As Boolean)
            Dim c As New __Conexion("Pruebas", TIP.Text, CInt(Val(TPuerto.Text)), 0, 2)
            Try
                Dim v As New __Variable("V", "", CInt(Val(TDB.Text)), CInt(Val(TDir.Text)), CInt(Val(TLong.Text)),
                                        If(ChBit.Checked, __Variable.TiposDato.Bit, __Variable.TiposDato.Entero), True, True, False, "")
                If escribir Then
                    LResultado.Text = If(c.Escribir(v, If(ChBit.Checked, CObj(TValor.Text = "1"), CObj(CInt(Val(TValor.Text))))), "Escrito", "No escrito")
                Else
                    LResultado.Text = "Valor: " & Convert.ToString(c.Leer(v))
                End If
            Catch ex As Exception
                LResultado.Text = ex.Message
            Finally
                c.Desconectar()
            End Try
        End Sub
    End Class
End Namespace
