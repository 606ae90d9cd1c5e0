Imports SW.Util

''' <summary>
''' The gadget administrator (027 Administrador › PelveDor): lists the gadgets of a database
''' (ZG_FORMULARIO), creates them, edits their properties, opens one for design inside this
''' window or shows it running, clones it or copies it to another database. The database is
''' z_StrDb when the caller sets it, else the one chosen with Conectar.
''' </summary>
Public Class FMain
    Public z_StrDb As SW.__DB

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If z_StrDb Is Nothing Then Conectar() Else Rellenar()
    End Sub

    Private Sub Conectar()
        Try
            Dim db As SW.__DB = SW.__DB.__WPantalla_SeleccionarCnx()
            If db Is Nothing Then Exit Sub
            z_StrDb = db
            Rellenar()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Creates the ZG_ tables when they are missing and lists the gadgets.</summary>
    Public Function Rellenar() As Boolean
        Try
            If z_StrDb Is Nothing Then Exit Function
            TSL_Conexion.Text = z_StrDb.CnxNombre
            If Not __Gadget.ComprobarEstructura(z_StrDb) Then Exit Function
            z_StrDb.LV_Rellenar(LV, "SELECT CODIGO,NOMBRE,TITULO FROM ZG_FORMULARIO ORDER BY CODIGO")
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>The gadget selected in the list, or Nothing (with a message) when there is none.</summary>
    Private Function GadgetSeleccionado() As __Gadget
        If z_StrDb Is Nothing OrElse LV.SelectedItems.Count = 0 Then
            MsgBox("Seleccione un gadget")
            Return Nothing
        End If
        Return New __Gadget(z_StrDb, LV.SelectedItems(0).Text)
    End Function

    Private Sub TSB_Conectar_Click(sender As Object, e As EventArgs) Handles TSB_Conectar.Click
        Conectar()
    End Sub

    Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
        If z_StrDb Is Nothing Then Conectar()
        If z_StrDb Is Nothing Then Exit Sub
        If New __Gadget(z_StrDb, "").NuevoGadget(z_StrDb) Then Rellenar()
    End Sub

    Private Sub TSB_Propiedades_Click(sender As Object, e As EventArgs) Handles TSB_Propiedades.Click
        Dim g As __Gadget = GadgetSeleccionado()
        If g IsNot Nothing AndAlso g.PantallaPropiedades() Then Rellenar()
    End Sub

    ''' <summary>Design: the gadget opens inside this window, stopped, so its controls can be edited.</summary>
    Private Sub TSB_Disenar_Click(sender As Object, e As EventArgs) Handles TSB_Disenar.Click, LV.DoubleClick
        Dim g As __Gadget = GadgetSeleccionado()
        If g IsNot Nothing Then g.Iniciar(False, Me)
    End Sub

    ''' <summary>Show: the gadget opens in its own window, running.</summary>
    Private Sub TSB_Ejecutar_Click(sender As Object, e As EventArgs) Handles TSB_Ejecutar.Click
        Dim g As __Gadget = GadgetSeleccionado()
        If g IsNot Nothing Then g.Iniciar(False)
    End Sub

    Private Sub TSB_Clonar_Click(sender As Object, e As EventArgs) Handles TSB_Clonar.Click
        Dim g As __Gadget = GadgetSeleccionado()
        If g IsNot Nothing AndAlso g.Clonar() Then Rellenar()
    End Sub

    Private Sub TSB_Traspasar_Click(sender As Object, e As EventArgs) Handles TSB_Traspasar.Click
        Dim g As __Gadget = GadgetSeleccionado()
        If g Is Nothing Then Exit Sub
        Dim destino As SW.__DB = SW.__DB.__WPantalla_SeleccionarCnx()
        If destino IsNot Nothing AndAlso g.Traspasar(destino) Then DarMensaje("Gadget " & g.Codigo & " traspasado a " & destino.CnxNombre)
    End Sub

    Private Sub TSB_Controles_Click(sender As Object, e As EventArgs) Handles TSB_Controles.Click
        Dim g As __Gadget = GadgetSeleccionado()
        If g IsNot Nothing Then g.ListaControles()
    End Sub
End Class
