''' <summary>
''' Window of the audit log (__Log.PantallaLogs): the log table, newest first, in FGridLista, with
''' the log configuration (days and minimum records) and the purge of the old rows.
''' </summary>
Public Class FLog
    Inherits FGridLista

    Private ReadOnly _log As __Log

    Public Sub New(log_ As __Log)
        MyBase.New(Accion.Listado, log_.StrDB, "SELECT * FROM " & log_.TablaLog & " ORDER BY CODIGO DESC", "Log", log_.TablaLog, "Log")
        _log = log_
        __XtraBar.__Crear_BarButtonItem_Obj(MenuBar, "BBI_LogConfiguracion", 9001, "Configuración", AddressOf Configuracion_ItemClick, "Settings", My.Resources.GraficoDefinir_16x16, My.Resources.GraficoDefinir_32x32, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, True)
        __XtraBar.__Crear_BarButtonItem_Obj(MenuBar, "BBI_LogRecortar", 9002, "Recortar log", AddressOf Recortar_ItemClick, "Purge log", My.Resources.Delete_black_16x16, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)
    End Sub

    Private Sub Configuracion_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        _log.PantallaConfiguracion()
    End Sub

    Private Sub Recortar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim n As Integer
        If _log.RecortarLog(n) Then
            MsgBox(n & " registros eliminados")
            RellenaLista()
        End If
    End Sub

End Class
