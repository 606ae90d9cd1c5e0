' Connects the theoretical cost sheet editors of the escandallo form to selection screens for
' transformation types, record types, workstations and processes. Each call passes the editor
' itself along with the same pattern and option arguments. Toggling either of two check boxes
' rebuilds the list through RehacerLista.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Namespace StrTrazabilidad
Partial Public Class XF_Escandallo
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Componentes"

#Region "Hoja de Costes Teórica"
    ''' <summary>
    ''' Opens the transformation-type picker when the editor's button is pressed; any exception is
    ''' shown to the user through SW.Util.MostrarError instead of leaving the event.
    ''' </summary>
    Private Sub TTipoTr_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles TTipoTr.ButtonClick
        Try
            _ST.Core.Empresa.Produccion.TiposTransformacion.WinPantallaSeleccionar(
                        TTipoTr, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the editor's Click event, not ButtonClick, so clicking anywhere on the control opens
    ''' the record-type picker.
    ''' </summary>
    Private Sub TTipoRegistroPT_Click(sender As Object, e As EventArgs) Handles TTipoRegistroPT.Click
        Try
            _ST.Core.Empresa.Produccion.TiposRegistros.WinPantallaSeleccionar(
                                        TTipoRegistroPT, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TTipoRegistroPT_EditValueChanged(sender As Object, e As EventArgs) Handles TTipoRegistroPT.EditValueChanged
    End Sub

    Private Sub LabelControl4_Click(sender As Object, e As EventArgs) Handles LabelControl4.Click

    End Sub

    Private Sub TPuestoPT_EditValueChanged(sender As Object, e As EventArgs) Handles TPuestoPT.EditValueChanged

    End Sub

    ''' <summary>
    ''' Opens the workstation picker, taken from the system-level Puestos collection rather than the
    ''' company's production namespace.
    ''' </summary>
    Private Sub TPuestoPT_Click(sender As Object, e As EventArgs) Handles TPuestoPT.Click
        _ST.Core.Sistema.Puestos.WinPantallaSeleccionar(
                                    TPuestoPT, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    ''' <summary>
    ''' One handler serves both ChGenerico and ChArticulo, so checking or unchecking either box
    ''' rebuilds the list on each change event.
    ''' </summary>
    Private Sub ChGenerico_CheckedChanged(sender As Object, e As EventArgs) Handles ChGenerico.CheckedChanged, ChArticulo.CheckedChanged
        RehacerLista()
    End Sub

    Private Sub TProceso_EditValueChanged(sender As Object, e As EventArgs) Handles TProceso.EditValueChanged

    End Sub

    ''' <summary>
    ''' Process selection follows the same call pattern as the transformation-type picker, using the
    ''' Procesos collection.
    ''' </summary>
    Private Sub TProceso_Click(sender As Object, e As EventArgs) Handles TProceso.Click
        Try
            _ST.Core.Empresa.Produccion.Procesos.WinPantallaSeleccionar(TProceso, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region
#End Region

End Class
End Namespace
