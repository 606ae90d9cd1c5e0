Imports SL

Namespace StrTrazabilidad

'''<resumen>
''' Procesos y Etapas de estos
'''</resumen>
Public Class ClProcesoEtapa

  '''<resumen>
  ''' Devuelve parámetros de una etapa
  '''</resumen>
  Public Shared Function DimeDatos(Etapa As String,
                                   Optional ByRef RespDescripcion As String = "",
                                   Optional ByRef RespDuracionDias As Integer = 0,
                                   Optional ByRef RespDuracionHoras As Integer = 0,
                                   Optional ByRef RespControlPesoEntrada As Boolean = False,
                                   Optional ByRef RespControlPesoSalida As Boolean = False,
                                   Optional ByRef RespControlTiempos As Boolean = False,
                                   Optional ByRef RespFmtEtiEntrada As String = "",
                                   Optional ByRef RespFmtEtiSalida As String = "") As Boolean
    ' Returns True only when a row for Etapa is found; an empty Etapa, no row or an error give
    ' False, and no row leaves the outputs unchanged.
    Try

      'Si no hay Etapa ->FIN
      If Etapa = "" Then Return False

      'Select
      Dim SQL As String
      SQL = "SELECT " _
            & "Descripcion,DuracionDias,DuracionHoras,ControlPesoEntrada,ControlPesoSalida,ControlTiempos,FmtEtiEntrada,FmtEtiSalida,Orden"
      SQL &= " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbEtapas")
      SQL &= " WHERE Etapa=" & _Sesion.Db.SQL.PonComillas(Etapa)

      'Ejecutar
      Dim Datos As Object() = _Sesion.Db.DimeValorCampos(SQL)
      ' Indexes follow the SELECT column order, so reordering that list shifts every read below.
      If Datos IsNot Nothing Then
        RespDescripcion = Datos(0).ToString
        RespDuracionDias = _Sesion.Db.A_Integer(Datos(1))
        RespDuracionHoras = _Sesion.Db.A_Integer(Datos(2))
        RespControlPesoEntrada = _Sesion.Db.A_Boolean(Datos(3))
        RespControlPesoSalida = _Sesion.Db.A_Boolean(Datos(4))
        RespControlTiempos = _Sesion.Db.A_Boolean(Datos(5))
        RespFmtEtiEntrada = Datos(6).ToString
        RespFmtEtiSalida = Datos(7).ToString
        Return True
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Function

  '''<resumen>
  ''' Devuelve si hay control de pesos de una etapa
  '''</resumen>
  '''<param name="Etapa">Proceso etapa</param>
  '''<param name="EntradaSalida_ES">Entrada o salida E/S</param>
  '''<param name="HayPesoEntrada">Hay control de peso de entrada</param>
  '''<param name="HayPesoSalida">Hay control de peso de salida</param>
  Public Shared Function HayControlPesos(Etapa As String,
                                         EntradaSalida_ES As String,
                                         Optional ByRef HayPesoEntrada As Boolean = False,
                                         Optional ByRef HayPesoSalida As Boolean = False) As Boolean
    Try

      ' The lookup result is ignored, so for an unknown stage both flags keep the caller's values,
      ' False by default. Both are returned by reference.
      DimeDatos(Etapa, , , , HayPesoEntrada, HayPesoSalida)

      'Peso entrada/salida
      If EntradaSalida_ES.ToUpper = "E" Then
        Return HayPesoEntrada
      Else
        Return HayPesoSalida
      End If

    Catch ex As Exception
      ' An error, including a Nothing direction, returns False.
      SW.Util.MostrarError(ex, "")
    End Try
  End Function

End Class
End Namespace
