' Drives the record-level commands in the master form's menu bar and the report-definition
' command. When the current-record submenu opens, the code checks whether a row is selected, by
' code when the master has no id field and by id otherwise. It then enables the record commands
' from that result and builds or hides the workflow submenu. The report command shows a one-time
' Spanish hint, then opens report definition with the parent form. Errors in both handlers are
' reported through SW.Util.MostrarError instead of propagating.
Imports DevExpress.XtraBars
Imports SW
Imports StrLib

Partial Public Class FMaestro
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BSI_Actual_Popup(sender As Object, e As EventArgs) Handles BSI_Actual.Popup
        Try
            Dim maestroId As Integer = 0
            Dim maestroCodigo As String = ""
            Dim maestroSeleccionado As Boolean = False

            ' An empty CampoId means records are identified by code, so the selection is read as a
            ' code string, and an empty code means no row; otherwise the numeric id is read, and 0
            ' means no row.
            If Z_Maestro.CampoId = "" Then
                Dim teclaRetorno As Boolean = True
                Dim numero_registros As Integer = 0
                maestroCodigo = DimeCodigoSeleccionado(teclaRetorno, numero_registros)
                If maestroCodigo <> "" Then maestroSeleccionado = True
            Else
                maestroId = DimeIdSeleccionado(False)
                If maestroId <> 0 Then maestroSeleccionado = True
            End If
            ' Edit is always toggled; the other items change only when their visibility is Always,
            ' so items hidden by configuration keep their enabled state.
            TSB_Editar.Enabled = maestroSeleccionado
            If TSB_Borrar.Visibility = BarItemVisibility.Always Then TSB_Borrar.Enabled = maestroSeleccionado
            If TSB_Anular.Visibility = BarItemVisibility.Always Then TSB_Anular.Enabled = maestroSeleccionado
            If TSB_Clonar.Visibility = BarItemVisibility.Always Then TSB_Clonar.Enabled = maestroSeleccionado
            If BBI_ActualImprimir.Visibility = BarItemVisibility.Always Then BBI_ActualImprimir.Enabled = maestroSeleccionado
            If BSI_ActualImprimir.Visibility = BarItemVisibility.Always Then BSI_ActualImprimir.Enabled = maestroSeleccionado
            If BBI_ActualVistaPrevia.Visibility = BarItemVisibility.Always Then BBI_ActualVistaPrevia.Enabled = maestroSeleccionado
            If BSI_ActualVistaPrevia.Visibility = BarItemVisibility.Always Then BSI_ActualVistaPrevia.Enabled = maestroSeleccionado
            If ActivarActualMenuItem.Visibility = BarItemVisibility.Always Then ActivarActualMenuItem.Enabled = maestroSeleccionado
            If BBI_ActualExportarXML.Visibility = BarItemVisibility.Always Then BBI_ActualExportarXML.Enabled = maestroSeleccionado

            ' Only one of maestroId and maestroCodigo is filled, depending on the branch above;
            ' the other keeps its default of 0 or empty.
            If Z_Maestro.UsarWorkflows Then
                Z_Maestro.Conexion.WF.GeneraMenuWF(
                    BSI_ActualWF,
                    BSI_WfIniciar,
                    BSI_WfEjecutarTarea,
                    BSI_WfFinalizados,
                    Z_Maestro,
                    maestroId, maestroCodigo)
            Else
                BSI_ActualWF.Visibility = BarItemVisibility.Never
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Public Delegate Sub SelectionChangedEventHandler()


    Public Delegate Sub BotonNuevoClickEventHandler(ByRef CancelarPantallaNuevo As Boolean)

    Private Sub Bar3_VisibleChanged(sender As Object, e As EventArgs) Handles Bar3.VisibleChanged

    End Sub


    Private Sub BBI_Informes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Static, so the explanation is shown only the first time this handler runs on a given
        ' form instance.
        Static explicacionMostrada As Boolean
        Try
            If Z_Maestro Is Nothing Then
                MsgBox("Maestro no definido")
                Return
            End If

            Dim formularioPadre As System.Windows.Forms.Form
            If Me.ParentForm Is Nothing Then
                formularioPadre = Nothing
            Else
                formularioPadre = Me.ParentForm
            End If

            Dim nombreSingular = Z_Maestro.NombreMaestroSingular
            If Not String.IsNullOrWhiteSpace(nombreSingular) Then
                ' Lowercases the first letter and picks the Spanish article from the last letter,
                ' so "Factura" becomes "una factura" and "Cliente" becomes "un cliente"; a blank
                ' name is left unchanged.
                nombreSingular = nombreSingular.Substring(0, 1).ToLower & nombreSingular.Substring(1)
                If nombreSingular.Substring(nombreSingular.Length - 1).ToLower = "a" Then
                    nombreSingular = "una " & nombreSingular
                Else
                    nombreSingular = "un " & nombreSingular
                End If
            End If
            Dim nombreMaestro = Z_Maestro.NombreMaestro
            nombreMaestro = nombreMaestro.Substring(0, 1).ToLower & nombreMaestro.Substring(1)

            Dim strcomentario = "En propiedades del maestro, indique el maestro asociado al informe:" & vbCrLf &
                    Z_Maestro.NombreMaestro & "  ... para un informe de un registro de " & nombreSingular & vbCrLf &
                    "Lista:" & Z_Maestro.NombreMaestro & "  ... para un informe de una lista de " & nombreMaestro
            If Not explicacionMostrada Then
                MsgBox(strcomentario)
                explicacionMostrada = True
            End If
            ' Runs whether or not the hint was shown; formularioPadre is Nothing when the form has
            ' no parent.
            _maestro.WinDefinirStrInformes("", formularioPadre)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
End Class
