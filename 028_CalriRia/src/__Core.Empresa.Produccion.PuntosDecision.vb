' Maps a decision point and a final destination to a numeric PLC destination. DimeDestinoPlc first
' asks the private line table, keyed by CodPunto,DestinoFinal. When that yields 0, it falls back
' to the point's own DestinoPlcDefecto, so 0 means neither is set. The master screen gains a
' button that opens the line table filtered to the selected point. The line table is created in
' the constructor and shared by both paths.
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Public Class __PuntosDecision
                Inherits NorsaNia.__Maestro
                Sub New(cnx_ As NorsaNia.__Conexion)
                    MyBase.New(cnx_, "PuntosDecision", Crear_DD("P_PuntosDecision", "PPD", "", "CodPunto", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True), "Puntos de decision", 15)
                    _PuntosDecisionLin = New __PuntosDecisionLin(cnx_)
                End Sub

                ''' <summary>
                ''' Devuelve destino PLC para punto de decisión y destino final.
                ''' Cuando no se encuentra, se devuelve el predeterminado para el punto de decisión.
                ''' </summary>
                Public Function DimeDestinoPlc(codPunto As String, destinoFinal As String) As Integer
                    ' 0 doubles as "not found", so a line whose PLC destination is 0 also falls
                    ' back to the point's default.
                    Dim res As Integer = _PuntosDecisionLin.DimeDestinoPlc(codPunto, destinoFinal)
                    If res = 0 Then
                        Return DimeDestinoPlcDefecto(codPunto)
                    Else
                        Return res
                    End If
                End Function

                Public Function DimeDestinoPlcDefecto(codPunto As String) As Integer
                    Dim res As Object = ValorCampo(codPunto, "DestinoPlcDefecto")
                    ' A point with no value gives Nothing, returned as 0.
                    If res Is Nothing Then Return 0
                    Return A_Integer_O(res)
                End Function

                Public Overloads Overrides Function WinPantallaMaestro(Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
                    Dim fMaestro As NorsaNia.FMaestro = WinForm_Maestro(FormPadre, Filtro, False)
                    ' The button and its handler are added only when the form is first created, so
                    ' reopening the screen does not add them again.
                    If fMaestro.FormularioRecienCreado Then
                        Dim bbi As DevExpress.XtraBars.BarButtonItem = New DevExpress.XtraBars.BarButtonItem
                        bbi.Caption = "Tabla de destinos"
                        AddHandler bbi.ItemClick, AddressOf BBI_TablaDestinos_ItemClick
                        fMaestro.Z_BarManager.Bars(0).AddItem(bbi)
                    End If
                    fMaestro.Mostrar()
                    Return fMaestro
                End Function
                Private Sub BBI_TablaDestinos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Try
                        ' The sender here is the bar manager, and its Form is the master form
                        ' holding the current row.
                        Dim bm As DevExpress.XtraBars.BarManager = CType(sender, DevExpress.XtraBars.BarManager)
                        Dim fMaestro As NorsaNia.FMaestro = CType(bm.Form, NorsaNia.FMaestro)
                        Dim FPadre As System.Windows.Forms.Form = fMaestro.MdiParent
                        Dim dr As DataRow = fMaestro.FilaActual

                        If dr IsNot Nothing Then
                            ' The selected point's key condition is the filter, so the line screen
                            ' shows only that point's destinations.
                            Dim cond = fMaestro.CondicionFilaActual(False)
                            _PuntosDecisionLin.WinPantallaMaestro(Nothing, cond)
                        Else
                            MsgBox("Seleccione punto de decisión")
                        End If

                    Catch ex As Exception
                        Call SW.Util.MostrarError(ex, "")
                    End Try

                End Sub

                Private _PuntosDecisionLin As __PuntosDecisionLin

                Private Class __PuntosDecisionLin
                    Inherits NorsaNia.__Maestro
                    Sub New(cnx_ As NorsaNia.__Conexion)
                        MyBase.New(cnx_, "PuntosDecisionLin", Crear_DD("P_PuntosDecisionLin", "PPDL", "", "CodPunto,DestinoFinal", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "", True), "Líneas de puntos de decision", 15)
                    End Sub
                    Public Function DimeDestinoPlc(codPunto As String, destinoFinal As String) As Integer
                        ' An empty point or destination returns 0 before any lookup.
                        If codPunto = "" OrElse destinoFinal = "" Then Return 0
                        ' The composite key is passed as comma-joined values in key order; for
                        ' example, point P1 with destination D3 gives "P1,D3".
                        Dim cod As String = codPunto + "," + destinoFinal
                        Dim res As Object = ValorCampo(cod, "DestinoPlc")
                        If res Is Nothing Then Return 0
                        Return A_Integer_O(res)
                    End Function
                End Class
            End Class
        End Class
    End Class
End Class
