' Modal picker that loads every type of an assembly into a lookup editor and, on accept, keeps the
' chosen full name for the caller to read through Clase. The assembly is passed to the constructor
' and is read only on load; window position is restored on load and saved on closing.
Imports System.Reflection
Imports System.Runtime.InteropServices.ComTypes

Public Class PopUpClases

    Private Property _Assembly As Assembly
    Private Property _Clase As String

    ReadOnly Property Clase As String
        Get
            Return _Clase
        End Get
    End Property

    Sub New(Assembly_ As Assembly)
        _Assembly = Assembly_

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub
    Private Sub PopUpMetodos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Tipos As List(Of Type), DTRELACION As DataTable, DR As DataRow

        Try

            SW.Form.Posicion.Recuperar(Me)

            ' An assembly with no types makes Tipos(0) below throw, and a type that fails to load
            ' makes GetTypes throw; either way the Catch shows the error and the lookup stays
            ' empty.
            Tipos = _Assembly.GetTypes.ToList

            DTRELACION = New DataTable
            DTRELACION.Columns.Add("FullName", Tipos(0).FullName.GetType)
            DTRELACION.Columns.Add("NameSpace", GetType(String))
            DTRELACION.Columns.Add("Name", Tipos(0).Name.GetType)
            DTRELACION.Columns.Add("IsClass", Tipos(0).IsClass.GetType)

            For Each Tipo As Type In Tipos

                DR = DTRELACION.NewRow

                DR("FullName") = Tipo.FullName
                ' Types in the global namespace have Nothing here, so an empty string is stored.
                DR("NameSpace") = If(Tipo.Namespace, String.Empty)
                DR("Name") = Tipo.Name
                DR("IsClass") = Tipo.IsClass

                DTRELACION.Rows.Add(DR)

            Next

            ' FullName serves as both value and display, so the editor's Text read on accept is
            ' the full name.
            LUE_ListaValores.Properties.DataSource = DTRELACION
            LUE_ListaValores.Properties.ValueMember = "FullName"
            LUE_ListaValores.Properties.DisplayMember = "FullName"
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub popUpTexto_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        SW.Form.Posicion.Guardar(Me)
    End Sub
    Private Sub Bt_Aceptar_Click(sender As Object, e As EventArgs) Handles BT_Aceptar.Click
        ' Only this handler sets _Clase, so Cancel or the window's close box leaves Clase as
        ' Nothing.
        _Clase = LUE_ListaValores.Text
        Me.Close()
    End Sub

    Private Sub BT_Cancelar_Click(sender As Object, e As EventArgs) Handles BT_Cancelar.Click
        Me.Close()
    End Sub
End Class
