' Dialog that lists the public methods of a named class in a given assembly and returns the one
' the user picks. The constructor stores the assembly and class name, Load resolves the type and
' fills the lookup, and Aceptar copies the chosen method's name and parameters into Metodo and
' Parameters. Callers read these after the form closes. They stay Nothing if nothing was chosen or
' Cancelar was pressed.
Imports StrExtensiones

Public Class PopUpMetodos
    Private Property _Assembly As Reflection.Assembly
    Private Property _Clase As String
    Private Property _Metodo As String
    Private Property _Parameters As Reflection.ParameterInfo()
    Private Property ListMethods As List(Of System.Reflection.MethodInfo)
    Public ReadOnly Property Metodo As String
        Get
            Return _Metodo
        End Get
    End Property
    Public ReadOnly Property Parameters() As Reflection.ParameterInfo()
        Get
            Return _Parameters
        End Get
    End Property
    Sub New(Assembly_ As Reflection.Assembly, Clase_ As String)
        _Assembly = Assembly_
        Me._Clase = Clase_
        Call InitializeComponent()
    End Sub
    Private Sub PopUpClases_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Restores the saved window position. FormClosing saves it again through the matching
            ' Guardar call.
            Call SW.Form.Posicion.Recuperar(Me)
            Dim Tipo As Type = _Assembly.GetType(_Clase)
            If Tipo Is Nothing Then
                DevExpress.XtraEditors.XtraMessageBox.Show("No se ha encontrado la clase " & Me._Clase & " en el ensamblado " & _Assembly.GetName().Name)
                Exit Sub
            End If
            ' GetMethods() returns public methods, inherited ones included. The list is kept so
            ' that Aceptar can map the selected Id back to a MethodInfo.
            ListMethods = Tipo.GetMethods().ToList()
            Dim dt As New DataTable
            dt.Columns.Add("Id", GetType(Integer))
            ' Column types are taken from the first method's values, so Name and Descripcion
            ' become String columns.
            dt.Columns.Add("Name", ListMethods(0).Name.GetType)
            dt.Columns.Add("Descripcion", ListMethods(0).Name.GetType)
            dt.Columns.Add("Module", ListMethods(0).Module.GetType)

            For Each metodo As System.Reflection.MethodInfo In ListMethods
                Dim dr = dt.NewRow()
                ' Id is the method's position in ListMethods. Bt_Aceptar_Click passes it to
                ' ElementAt to recover the MethodInfo.
                dr("Id") = ListMethods.IndexOf(metodo)
                dr("Name") = metodo.Name
                dr("Descripcion") = metodo.ToString
                dr("Module") = metodo.Module

                dt.Rows.Add(dr)
            Next

            LUE_ListaValores.Properties.DataSource = dt
            LUE_ListaValores.Properties.ValueMember = "Id"
            LUE_ListaValores.Properties.DisplayMember = "Descripcion"
        Catch ex As Exception
            Call SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub PopUpMetodos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call SW.Form.Posicion.Guardar(Me)
    End Sub
    Private Sub Bt_Aceptar_Click(sender As Object, e As EventArgs) Handles BT_Aceptar.Click
        Try
            ' With no selection the form just closes, leaving Metodo and Parameters unchanged.
            If LUE_ListaValores.EditValue Is Nothing OrElse IsDBNull(LUE_ListaValores.EditValue) Then
                Me.Close()
                Exit Sub
            End If
            Dim index As Integer = LUE_ListaValores.EditValue
            Dim met = ListMethods.ElementAt(index)
            _Metodo = met.Name
            _Parameters = met.GetParameters
            Me.Close()
        Catch ex As Exception
            Call SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BT_Cancelar_Click(sender As Object, e As EventArgs) Handles BT_Cancelar.Click
        Me.Close()
    End Sub
End Class
