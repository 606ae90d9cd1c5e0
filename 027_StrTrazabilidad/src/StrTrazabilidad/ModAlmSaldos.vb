' Registers a warehouse exit for a scanned movement ID and sums the net kilograms held at a
' location. Both functions work through SQL on the movement and balance tables via the session
' database.
Namespace StrTrazabilidad
Module ModAlmSaldos

    Public Function SalidaDeAlmacen(Id As String) As String
        Try
            ' Each pass trims the ID and drops one leading character with code 1 or 2, until some
            ' other character leads. An ID left empty returns an empty string.
            Do
                Id = Trim(Id)
                If Len(Id) > 0 Then
                    If Asc(Left(Id, 1)) = 2 Or Asc(Left(Id, 1)) = 1 Then
                        Id = Right(Id, Len(Id) - 1)
                    Else
                        Exit Do
                    End If
                Else
                    SalidaDeAlmacen = ""
                    Exit Function
                End If
            Loop
            Dim Sql As String = "SELECT COD_ARTICULO,DESTINO,TARA,NETO,PIEZAS,LOTE FROM TB_ALM_MOV WHERE ID='" & Id.Replace("'", "''") & "'"
            Dim dr() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If dr Is Nothing Then
                SW.Util.DarMensaje("NO ENCONTRADO " & Id)
            Else
                Dim CodArticulo As String = dr(0).ToString() : Dim Destino As String = dr(1).ToString()
                Dim Origen As String = "VENTAS" : Dim Tara As Double = _Sesion.Db.A_Double(dr(2)) : Dim KgNeto As Double = _Sesion.Db.A_Double(dr(3))
                Dim Piezas As Integer = _Sesion.Db.A_Integer(dr(4)) : Dim Lote As String = dr(5).ToString()
                ' The exit reuses the stored article, tare, net weight, pieces, lot and
                ' destination, with origin VENTAS, type VT and the current date. A non-empty
                ' result counts as success.
                Dim rslt As String = _ST.Core.Empresa.Almacen.PorSaldos.NuevoMovAlmacen(CodArticulo, Tara, KgNeto, Destino, Origen, Piezas, Lote, , , , "VT",
                                                                                        _ST.Core.DimeFecha())
                If rslt <> "" Then
                    ' Prefixing the ID with V means a later call with the same ID no longer finds
                    ' the row, so one movement cannot be exited twice.
                    _Sesion.Db.EjecutarSql("UPDATE TB_ALM_MOV SET ID='V" & Id.Replace("'", "''") & "' WHERE ID='" & Id.Replace("'", "''") & "'")
                    Return rslt
                End If
            End If
            Return ""
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    Public Function DimeSaldoKG_Ubicacion(ByRef Ubicacion As String, Optional ByRef CodArticulo As String = "") As Double
        Try
            Dim Sql As String = "UBICACION=" & _Sesion.Db.SQL.PonComillas(Ubicacion)
            If CodArticulo <> "" Then Sql &= " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
            ' The article filter is added only when an article is given. If no record comes back
            ' or an error is caught, the function falls through and returns the Double default 0.
            Sql = "SELECT SUM(KG_NETO) FROM TB_ALM_SALDOS WHERE " & Sql
            Dim dr() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If dr Is Nothing = False Then
                Return _Sesion.Db.A_Double(dr(0))
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

End Module
End Namespace
