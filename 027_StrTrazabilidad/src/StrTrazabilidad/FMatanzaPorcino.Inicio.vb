Namespace StrTrazabilidad
    Partial Public Class FMatanzaPorcino

        ''' <summary>
        ''' The start of the day's slaughter list: the day as
        ''' the slaughter dates, the order that opened it (z_CodPedidoVenta), the grid manager and the
        ''' saved listings of the pig romaneo, then the list. The slaughter type stays to be chosen
        ''' when types are defined; with none the company's slaughter table is listed.
        ''' </summary>
        Private Sub FMatanzaPorcino_Load(sender As Object, e As EventArgs) Handles Me.Load
            Try
                TFecha_0.Text = Format(Now, "d")
                TFecha_1.Text = TFecha_0.Text
                TPedidoVenta.Text = z_CodPedidoVenta & ""
                _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "StrT_Mat_")
                Dim listado As New CalriRia.__Core.__Herramientas.__Listados.Listado(_ST.Core.Herramientas.Listados, CoLista, CalriRia.__Core.__Herramientas.__Listados.Tipos.RomP, StrInformesMenuItem, AddressOf CorrigeSqlListado)
                TTipoMat.Enabled = _Sesion.Matanza.Tipos.DataTable(, "{OmitirAnulados}").Rows.Count > 0
                If Not TTipoMat.Enabled Then RellenaLV()
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        Private Sub FMatanzaPorcino_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            Try
                _StrGrid.VaciarLista()
            Catch ex As Exception
            End Try
        End Sub

    End Class
End Namespace
