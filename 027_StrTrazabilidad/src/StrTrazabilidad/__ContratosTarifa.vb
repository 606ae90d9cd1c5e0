' Defines the master for the ContratosTarifa table and a picker that writes the chosen contract
' code into a given control.
Imports SL.Datos
Imports SW.Util
Imports NorsaNia
Imports NorsaNia.__Maestro

Namespace StrTrazabilidad
Class __ContratosTarifa
    Inherits __Maestro

    Public Sub New(Cnx As __Conexion)
        MyBase.New(Cnx, "ContratosTarifa", Crear_DD("ContratosTarifa", "CTT", "", "Contrato", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Contratos de tarifas")
    End Sub

    Public Function WinPantallaSeleccionarContrato(tarifa As String, ctr As Control) As Boolean
        Try
            ' The filter keeps contracts that have no tariff or the given one, are not closed and
            ' are not voided. The tariff is quoted with PonComillas before it is concatenated.
            Dim CodigoContrato As String = _Sesion.ContratosTarifa.WinPantallaSeleccionar(
                "{Codigo},{Nombre}",
                "",
                False,
                "(Tarifa is NULL or tarifa=" & _Sesion.Db.SQL.PonComillas(tarifa) & ") AND FechaCierre IS NULL AND {OmitirAnulados}",
                "{CampoCodigo}",
                False,
                "")
            ' An empty code means nothing was picked, so the control is cleared and the function
            ' returns the default False, as it also does after an error.
            If CodigoContrato <> "" Then
                ctr.Text = VCad(CodigoContrato)
                Return True
            Else
                ctr.Text = ""
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

End Class
End Namespace
