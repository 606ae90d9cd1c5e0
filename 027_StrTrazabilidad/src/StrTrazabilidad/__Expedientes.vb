' Defines the Expedientes master and its date columns, and owns a companion master for expedient
' types on the same connection. The maintenance screen gains a Tipos toolbar button that opens the
' types screen, trying to share the same MDI parent.
Imports SL.Datos
Imports NorsaNia
Imports NorsaNia.__Maestro
Imports SW.Util

Namespace StrTrazabilidad
Class __Expedientes
    Inherits __Maestro

    Public WithEvents _ExpTipos As __ExpedientesTipos

    Public Sub New(Cnx As __Conexion)
        MyBase.New(Cnx, "Expedientes", Crear_DD("Expedientes", "Exp", "", "Expediente", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                          "Observacion", True, 15), "Expedientes")
        ' The types master is created once per instance on the caller's connection, so the Tipos
        ' button always opens the same object.
        _ExpTipos = New __ExpedientesTipos(Cnx)
        CamposFecha = "FechaApertura,FechaCierre"
    End Sub
    Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form
        Dim frm = WinForm_Maestro(FormPadre, Filtro, False)
        ' The button is added only when the form has just been created, which keeps a reused form
        ' from gaining a duplicate Tipos button.
        If frm.FormularioRecienCreado Then
            Dim BBI_Tipos As New DevExpress.XtraBars.BarButtonItem()
            BBI_Tipos.Caption = "Tipos"
            AddHandler BBI_Tipos.ItemClick, AddressOf BBI_Tipos_ItemClick
            frm.Z_BarManager.Bars.Item(0).AddItem(BBI_Tipos)
        End If
        frm.Mostrar()
        Return frm
    End Function
    Private Sub BBI_Tipos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            Dim frmPadre As Form = Nothing
            ' Finding the MDI parent is best-effort: any cast or lookup failure is swallowed, and
            ' the types screen then opens with no parent form.
            Try
                Dim bm As DevExpress.XtraBars.BarManager = CType(sender, DevExpress.XtraBars.BarManager)
                Dim f As FMaestro = CType(bm.Form, FMaestro)
                frmPadre = f.MdiParent
            Catch ex2 As Exception

            End Try
            _ExpTipos.WinPantallaMaestro(frmPadre, "")

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub
End Class
End Namespace
