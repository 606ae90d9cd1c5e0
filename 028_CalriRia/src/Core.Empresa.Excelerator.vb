' What 027 calls: changing a field on the articles chosen in a list, and the Excel
' exports (UT_Excelerator, 004's __Excelerator) of a sales delivery note and of a batch.
Partial Public Class __Core
    Partial Public Class __Empresa

        Partial Public Class __Articulos

            ''' <summary>
            ''' Sets campo of each article of seleccion (its column Cod_Articulo) to valor; with no valor
            ''' (or campo "{Preguntar}", which asks for the field too) the value is asked. Returns how
            ''' many articles changed.
            ''' </summary>
            Public Function WinActualizarSeleccion(seleccion As DataTable, campo As String, Optional valor As Object = Nothing) As Integer
                If seleccion Is Nothing OrElse seleccion.Rows.Count = 0 Then Return 0
                If campo = "{Preguntar}" Then
                    campo = InputBox("Campo a cambiar", "Artículos").Trim
                    If campo = "" Then Return 0
                End If
                Dim texto As String
                If valor Is Nothing Then
                    texto = InputBox("Nuevo valor de " & campo & " para " & seleccion.Rows.Count & " artículos", "Artículos")
                    If texto = "" Then Return 0
                Else
                    texto = valor.ToString
                End If
                Dim n As Integer = 0
                For Each r As DataRow In seleccion.Rows
                    Dim cod As String = r(0).ToString
                    If cod = "" Then Continue For
                    Dim v As Object = If(TypeOf valor Is Date, valor, If(texto.ToUpper = "NULL", DBNull.Value, CObj(texto)))
                    If Actualizar(cod, campo, v) Then n += 1
                Next
                BorrarCaches()
                Return n
            End Function

        End Class

        Partial Public Class __Docs
            Partial Public Class __AlbV

                ''' <summary>The Excel export (of type AlbV) chosen by the user; "" when cancelled.</summary>
                Public Function WinPantallaSeleccionarExcelerator() As String
                    Return New NorsaNia.__Excelerator(Conexion).WinPantallaSeleccionar("{Codigo},{Nombre}", "Seleccione formato Excel")
                End Function

                ''' <summary>Writes the delivery note codPedido with the export formato to archivo (asked when empty and preguntar), opening it when asked.</summary>
                Public Function GenerarExcel(codPedido As String, formato As String, archivo As String, abrir As Boolean, preguntar As Boolean, filtro As String) As Boolean
                    Dim err As String = ""
                    Dim condicion As String = "COD_PEDIDO=" & Database.SQL.PonComillas(codPedido) & If(filtro <> "", " AND (" & filtro & ")", "")
                    If New NorsaNia.__Excelerator(Conexion).Ejecutar(formato, condicion, archivo, abrir, preguntar OrElse archivo = "", err) Then Return True
                    SW.Util.MostrarError(New Exception(err), "")
                    Return False
                End Function

            End Class
        End Class

        Partial Public Class __MatV
            Partial Public Class __Partidas

                ''' <summary>The Excel sheet name chosen for a batch (the exports of UT_Excelerator); "" when cancelled.</summary>
                Public Function WinPantallaSeleccionarExcelerator() As String
                    Return New NorsaNia.__Excelerator(Conexion).WinPantallaSeleccionar("{Codigo},{Nombre}", "Seleccione formato Excel")
                End Function

            End Class
        End Class

    End Class
End Class
