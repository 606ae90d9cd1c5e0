' Raises the prices of tariff lines for the chosen articles and tariffs, starting on a chosen
' date. On load, the form sets up the selection and F12 events and fills in a default date and
' increase type. Saving reads the lines that are still active on that date and works out each new
' price. It inserts a new line through the tariff helper, and only if that insert returns a
' positive value does it close the old line by setting its end date. The final count includes only
' lines where both the insert and the close succeeded.
Imports SW.Form.Control.Text
Imports SW.Form
Imports StrTrazabilidad.StrT
Imports SL
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
Public Class FTarifasIncrementos
    ''' <summary>
    ''' Set by the caller before the form loads; if it holds a valid date it becomes the starting
    ''' date, otherwise the system date is shown in short format.
    ''' </summary>
    Public z_FechaAltas As String
    Private _Eventos As __Eventos

    Private Sub FTarifasIncrementos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            EventoUsarFlechaParaFecha(TFecha)
            _Eventos = New __Eventos
            _Eventos.Enter_SelectAll(Me)
            __Eventos.ColocarEventosSeleccionarF12(TFecha)
            __Eventos.ColocarEventosSeleccionarF12(TArticulo)
            StrT.Datos.Articulos.menuContextual(TArticulo)
            __Eventos.ColocarEventosSeleccionarF12(TTarifa)
            ' The parameter is read as an integer and converted to Boolean, so any nonzero value
            ' preselects the fixed-amount increase.
            Dim bIncImporteFijo As Boolean = _ST.Core.ParametroConfiguracion("TarifaIncImporteFijo").A_Integer
            If bIncImporteFijo Then OTipoIncremento_0.Checked = True
            If IsDate(z_FechaAltas) Then
                TFecha.Text = z_FechaAltas
            Else
                TFecha.Text = Format(_ST.Core.Fecha, "d")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFecha_Click(sender As Object, e As EventArgs) Handles BFecha.Click
        SW.Util.MostrarCalendario(TFecha, "")
    End Sub

    Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
        StrT.Datos.Articulos.Seleccionar(TArticulo, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub BTarifa_Click(sender As Object, e As EventArgs) Handles BTarifa.Click
        StrT.Datos.Tarifas.Seleccionar(TTarifa, True, "", "Seleccione tarifa", "")
    End Sub

    Private Sub TPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TPrecio.KeyPress
        __Eventos.KeyPress_CorrigeComa(e)
    End Sub

    Private Sub BGrabar_Click(sender As Object, e As EventArgs) Handles BGrabar.Click
        Try
            Dim dtFecha As Date
            ' The date is checked first because it is used both as the new lines' start date and
            ' as the old lines' end date.
            If IsDate(TFecha.Text) Then
                dtFecha = TFecha.Text
            Else
                MsgBox("FECHA INCORRECTA")
                Exit Sub
            End If
            ' A zero increment is rejected because it would leave every price unchanged.
            Dim dIncremento As Double = TPrecio.Text.A_Double
            If dIncremento = 0 Then
                MsgBox("No se ha indicado incremento")
                Exit Sub
            End If
            Dim sTarifa As String = TTarifa.Text
            Dim sArticulo As String = TArticulo.Text
            ' The increment is already known to be nonzero here, so this branch really tests that
            ' both an article and a tariff were given.
            If dIncremento <> 0 And sTarifa <> "" And sArticulo <> "" Then
                Dim sSql As String = "SELECT TARIFA,ARTICULO,PESO_MAYOR_A,PRECIO,ORDEN,DIVISA,UDS_MAYOR_A,CH_OFERTA,FECHA_BAJA,ORDEN_IMPR,ESTADO,P_MARCA,OBS_LINEA,OPERACION"
                sSql &= " FROM TB_TARIFA_LIN L"
                ' A line counts as active if it has no end date or ends after the chosen date.
                sSql &= " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND (FECHA_BAJA IS NULL OR FECHA_BAJA>" & _Sesion.Db.SQL.A_Fecha(dtFecha, False) & ") "
                sSql &= _Sesion.Db.SQL.DimeFiltroSucesivo("L", "ARTICULO", TArticulo.Text, False, False, ";")
                sSql &= _Sesion.Db.SQL.DimeFiltroSucesivo("L", "TARIFA", TTarifa.Text, False, False, ";")
                ' When offers are ticked no condition is added, so offer lines are included;
                ' otherwise only lines with CH_OFERTA set to 0 or null are taken.
                If ChOfertas.Checked Then
                Else
                    sSql &= " AND (CH_OFERTA=0 OR CH_OFERTA IS NULL) "
                End If

                ' Only lines without an operation are read, so sOPERACION below is always empty
                ' text, because DBNull.ToString returns an empty string.
                sSql &= " AND OPERACION IS NULL"

                sSql &= " ORDER BY ARTICULO,PESO_MAYOR_A,FECHA_ALTA DESC"

                Dim dt As DataTable = _Sesion.Db.DataTable(sSql, Nothing, "Table", False)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    MsgBox("No hay registros que cambiar")
                    Exit Sub
                End If
                Dim iActualizados As Integer = 0
                For Each dr As DataRow In dt.Rows
                    ' Columns 0 to 6 are read by position and must match the SELECT order above;
                    ' the rest are read by name.
                    Dim sTarifa1 As String = dr(0).ToString
                    Dim sArticulo1 As String = dr(1).ToString
                    Dim dPesoMayor As Double = _Sesion.Db.A_Double(dr(2))
                    Dim dPrecio As Double = _Sesion.Db.A_Double(dr(3))
                    Dim iOrden As Integer = _Sesion.Db.A_Integer(dr(4))
                    Dim sDivisa As String = dr(5).ToString
                    Dim dUdsMayor As Double = _Sesion.Db.A_Double(dr(6))
                    Dim bOferta As Boolean = _Sesion.Db.A_Integer(dr("CH_OFERTA")) <> 0
                    Dim sFbaja As String
                    ' The old end date is kept as SQL literal text, either NULL or a formatted
                    ' date, so the new line inherits it.
                    If IsDBNull(dr("FECHA_BAJA")) Then
                        sFbaja = "NULL"
                    Else
                        sFbaja = _Sesion.Db.SQL.A_Fecha(CDate(dr("FECHA_BAJA")), False)
                    End If
                    Dim iOrden_IMPR As Integer = _Sesion.Db.A_Integer(dr("ORDEN_IMPR"))
                    Dim sEstado As String = dr("ESTADO").ToString
                    Dim sP_MARCA As String = dr("P_MARCA").ToString
                    Dim sOBS_LINEA As String = dr("OBS_LINEA").ToString
                    Dim sOPERACION As String = dr("OPERACION").ToString
                    Dim dPrecioNuevo As Double
                    ' Example with a price of 10 and an increment of 5: the fixed option gives 15,
                    ' and the percentage option gives 10 * 1.05 = 10.5. A negative increment
                    ' lowers the price.
                    If OTipoIncremento_0.Checked Then
                        dPrecioNuevo = dPrecio + dIncremento
                    Else
                        dPrecioNuevo = dPrecio * (1 + dIncremento / 100)
                    End If
                    ' The old price, the increment and the contract text are also passed, and a
                    ' result greater than zero is treated as a successful insert.
                    Dim iOk As Integer = StrT.Datos.Tarifas.NuevaLinea(sTarifa1, sArticulo1, dPrecioNuevo, sDivisa, dtFecha, sEstado, sP_MARCA, dPesoMayor, dUdsMayor, bOferta, iOrden_IMPR, sOPERACION, TContrato.Text, sOBS_LINEA, sFbaja, dPrecio, dIncremento)
                    If iOk > 0 Then
                        ' The old row is found by company, tariff, article and ORDEN, and its end
                        ' date becomes the new start date, so the two prices do not overlap.
                        If _Sesion.Db.EjecutarSql("UPDATE TB_TARIFA_LIN SET FECHA_BAJA=" & _Sesion.db.SQl.A_Fecha(dtFecha, False) & " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(sTarifa1) & " AND ARTICULO=" & _Sesion.Db.SQL.PonComillas(sArticulo1) & " AND ORDEN=" & iOrden, False) Then iActualizados += 1
                    End If
                Next
                MsgBox(iActualizados & " PRECIOS ACTUALIZADOS")
            Else
                MsgBox("DATOS INSUFICIENTES. Indique artículos y tarifas a cambiar")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BContrato_Click(sender As Object, e As EventArgs) Handles BContrato.Click
        ' Contracts are offered for the current tariff text; the chosen one fills TContrato, which
        ' is passed with every new line.
        _Sesion.ContratosTarifa.WinPantallaSeleccionarContrato(TTarifa.Text, TContrato)
    End Sub
End Class
End Namespace
