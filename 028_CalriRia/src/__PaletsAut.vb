' Handles automated palets, each identified by an integer IdPalet. Their production line can be
' changed one at a time or in batches, with a dialog offering lines already used by the same
' production order. The batch overload checks every palet's state before touching any, works out
' their common current line to exclude from the dialog, and then calls the single-palet overload
' for each row. Stored state text is mapped to EstadosPalet, with Pendiente for anything unknown.
' Box counts are summed by order, work order, line list and article. The three synchronisation
' template strings are read from configuration once, in the constructor.
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion

            Partial Public Class __PaletsAut

                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Created on first access to Lineas and reused afterwards. It shares this
                ''' instance's _core, which the constructor sets.
                ''' </summary>
                Private _lineas As __PaletsAutLin
                Public ReadOnly Property Lineas As __PaletsAutLin
                    Get
                        If _lineas Is Nothing Then _lineas = New __PaletsAutLin(_core)
                        Return _lineas
                    End Get
                End Property

                ''' <summary>
                ''' Holds the configuration value captured at construction. Later configuration
                ''' changes are not seen until a new instance is built.
                ''' </summary>
                Public ReadOnly Property PlantillaSincroIniPalet As String
                    Get
                        Return _strSincroIniPalet
                    End Get
                End Property

                Public ReadOnly Property PlantillaSincroIncrPalet As String
                    Get
                        Return _strSincroIncremento
                    End Get
                End Property

                Public ReadOnly Property PlantillaSincroFinPalet As String
                    Get
                        Return _strSincroFinPalet
                    End Get
                End Property

                Public Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "PaletsAut", Crear_DD("P_PaletsAut", "P", "IdPalet", "SSCC",
                                                                     "", "UsuarioCrea", "FechaCrea",
                                                                     "UsuarioModifica", "FechaModifica",
                                                                     "UsuarioAnulacion", "FechaAnulacion",
                                                                     "Observaciones", True, 18), "Palets automatizados",
                               0, NorsaNia.__Conexion.BasesDeDatos.Empresa)
                    ' _core must be set before the configuration reads below and before Lineas is
                    ' used.
                    _core = core_
                    CampoOrden = "Orden"

                    _strSincroIniPalet = _core.ParametroConfiguracion("SincroIniPaletAut")
                    _strSincroIncremento = _core.ParametroConfiguracion("SincroIncrPaletAut")
                    _strSincroFinPalet = _core.ParametroConfiguracion("SincroFinPaletAut")
                End Sub

                ''' <summary>
                ''' "0=0" lets each optional filter be appended with AND. With both blank, every
                ''' palet in the table is counted.
                ''' </summary>
                Private Function DimeNumeroPalets(Optional op As String = "", Optional ot As String = "") As Integer
                    Dim sql As String = "SELECT COUNT(IdPalet) FROM " & Tabla
                    sql &= " WHERE 0=0"
                    If Not String.IsNullOrWhiteSpace(op) Then
                        sql &= " AND OrdenProd=" & op.SQL_EntreComillas("'")
                    End If
                    If Not String.IsNullOrWhiteSpace(ot) Then
                        sql &= " AND OrdenTrabajo=" & ot.SQL_EntreComillas("'")
                    End If
                    Return _DB.DimeValorCampo(sql).A_Integer
                End Function

                ''' <summary>
                ''' Changes the line of every palet whose IdPalet is in the table's first column. If
                ''' any palet is Iniciado, Finalizado or Definitivo, the whole batch is cancelled
                ''' before any update. The order used for the dialog is taken from the first palet.
                ''' </summary>
                Public Function CambiarLineaProduccion(dtPalets As DataTable, Optional lineaFinal As String = "") As Boolean
                    If dtPalets Is Nothing Then Return False

                    Dim op As String = ""
                    Dim lp As String = ""
                    For Each dr As DataRow In dtPalets.Rows
                        Dim idPalet As Integer = _DB.A_Integer(dr(0))
                        If op = "" Then op = ValorCampo_s(idPalet, "OrdenProd")
                        Dim estadoPalet As EstadosPalet = DimeEstadoPalet(idPalet)
                        Select Case estadoPalet
                            Case EstadosPalet.Iniciado, EstadosPalet.Finalizado, EstadosPalet.Definitivo
                                MsgBox("El palet " & idPalet & " no puede cambiarse de línea por encontrarse en estado " & estadoPalet.ToString &
                                       vbCrLf & "PROCESO CANCELADO TOTALMENTE")
                                Return False
                        End Select

                        ' Without a target line, the loop collects the palets' common current line
                        ' so the dialog can leave it out.
                        If lineaFinal = "" Then
                            Dim lpPalet As String = ValorCampo_s(idPalet, "LineaProduccion")
                            If lp = "" Then
                                lp = lpPalet
                            Else
                                If lp = lpPalet Then
                                Else
                                    ' Palets with differing lines replace lp with this fixed
                                    ' value, so the exclusion in the dialog is no longer any
                                    ' single palet's line.
                                    lp = "kkkkkkkk"
                                End If
                            End If
                        End If
                    Next

                    If lineaFinal = "" Then
                        lineaFinal = SeleccionarLinea(op, lp)
                    End If
                    ' A cancelled or empty dialog choice stops the batch with nothing changed.
                    If String.IsNullOrWhiteSpace(lineaFinal) Then Return False

                    Dim ok As Integer = 0
                    Dim ko As Integer = 0
                    For Each dr As DataRow In dtPalets.Rows
                        Dim idPalet As Integer = _DB.A_Integer(dr(0))
                        ' Each palet goes through the single-palet overload, which re-checks its
                        ' state before updating.
                        If CambiarLineaProduccion(idPalet, lineaFinal) Then
                            ok += 1
                        Else
                            ko += 1
                        End If
                    Next
                    ' True only when at least one palet changed and none failed. An empty table
                    ' gives ok 0, shows the counts and returns False.
                    If ok > 0 And ko = 0 Then
                        SW.Util.DarMensaje("OK " & ok & " registros")
                        Return True
                    Else
                        MsgBox("Registros OK: " & ok & vbCrLf & "Registros KO: " & ko)
                        Return False
                    End If
                End Function

                ''' <summary>
                ''' Offers only the distinct lines already present on palets of the same order,
                ''' sorted and minus lineaExcluida. Returns the first column of the chosen row, or
                ''' "" when the dialog is cancelled or nothing is selected.
                ''' </summary>
                Private Function SeleccionarLinea(op As String, Optional lineaExcluida As String = "") As String
                    Dim sql As String = "SELECT DISTINCT LineaProduccion FROM P_PaletsAut WHERE OrdenProd=" & op.SQL_EntreComillas("'")
                    If lineaExcluida <> "" Then sql &= " AND LineaProduccion<>" & lineaExcluida.SQL_EntreComillas("'")
                    sql &= " ORDER BY LineaProduccion"
                    Dim fSelLinea As New DorraLor.FGridLista(DorraLor.FGridLista.Accion.Seleccion, _core.dbE, sql, "PA_SelLinea", "Evdebex",
                                                          "Seleccione línea", False, "", "", "")
                    If fSelLinea.ShowDialog = DialogResult.OK Then
                        If fSelLinea.z_DR_Actual IsNot Nothing Then
                            Return fSelLinea.z_DR_Actual(0).ToString
                        End If
                    End If
                    Return ""
                End Function

                ''' <summary>
                ''' Without a target line, the user picks one that differs from this palet's current
                ''' line. The state check runs after that choice, so a blocked palet is reported
                ''' only after the dialog.
                ''' </summary>
                Public Function CambiarLineaProduccion(idPalet As Integer, Optional lineaFinal As String = "") As Boolean
                    If String.IsNullOrWhiteSpace(lineaFinal) Then
                        Dim lpPalet As String = Me.ValorCampo_s(idPalet, "LineaProduccion")
                        Dim op As String = Me.ValorCampo_s(idPalet, "OrdenProd")
                        lineaFinal = SeleccionarLinea(op, lpPalet)
                    End If
                    If String.IsNullOrWhiteSpace(lineaFinal) Then Return False

                    Dim estadoPalet As EstadosPalet = DimeEstadoPalet(idPalet)
                    Select Case estadoPalet
                        Case EstadosPalet.Iniciado, EstadosPalet.Finalizado, EstadosPalet.Definitivo
                            MsgBox("El palet " & idPalet & " no puede cambiarse de línea por encontrarse en estado " & estadoPalet.ToString)
                            Return False
                    End Select

                    If Me.Actualizar(idPalet, {"LineaProduccion"},
                                     {lineaFinal}, Nothing, "", False, False, True) Then Return True

                    Return False
                End Function

                ''' <summary>
                ''' Reads the Estado text of the palet and delegates to the string overload.
                ''' </summary>
                Public Function DimeEstadoPalet(idPalet As Integer) As EstadosPalet
                    Dim estado As String = Me.ValorCampo_s(idPalet, "Estado")
                    Return DimeEstadoPalet(estado)
                End Function
                ''' <summary>
                ''' Compares against enum names. "Iniciado" gives Iniciado, while empty or
                ''' unrecognised text gives Pendiente.
                ''' </summary>
                Public Function DimeEstadoPalet(estado As String) As EstadosPalet
                    Select Case estado
                        Case EstadosPalet.Definitivo.ToString
                            Return EstadosPalet.Definitivo
                        Case EstadosPalet.Finalizado.ToString
                            Return EstadosPalet.Finalizado
                        Case EstadosPalet.Iniciado.ToString
                            Return EstadosPalet.Iniciado
                        Case EstadosPalet.Pendiente.ToString
                            Return EstadosPalet.Pendiente
                        Case EstadosPalet.Provisional.ToString
                            Return EstadosPalet.Provisional
                        Case Else
                            Return EstadosPalet.Pendiente
                    End Select
                End Function

                ''' <summary>
                ''' Returns the summed read boxes. The planned and final box sums come back through
                ''' the ByRef arguments. lineasProd is a ";" separated list handed to
                ''' DimeFiltroSucesivo.
                ''' </summary>
                Public Function CajasLeidas(op As String, Optional ot As String = "", Optional lineasProd As String = "",
                                            Optional codArticulo As String = "",
                                            Optional ByRef respCajasTotalPrevisto As Integer = 0,
                                            Optional ByRef respCajasFinales As Integer = 0) As Integer
                    Try
                        ' Outputs are reset first, so they stay 0 when no row comes back or an
                        ' exception is caught.
                        respCajasTotalPrevisto = 0
                        respCajasFinales = 0
                        Dim sql As String = "SELECT SUM(NumCajasLeidas),SUM(NumCajasPrevistas),SUM(NumCajasFinales) FROM " & Tabla
                        sql &= " WHERE OrdenProd=" & op.SQL_EntreComillas("'")
                        If Not String.IsNullOrWhiteSpace(ot) Then
                            sql &= " AND OrdenTrabajo=" & ot.SQL_EntreComillas("'")
                        End If
                        If Not String.IsNullOrWhiteSpace(lineasProd) Then
                            sql &= _DB.SQL.DimeFiltroSucesivo("", "LineaProduccion", lineasProd, False, False, ";")
                        End If
                        If Not String.IsNullOrWhiteSpace(codArticulo) Then
                            sql &= " AND CodArticulo=" & codArticulo.SQL_EntreComillas("'")
                        End If
                        Dim dr As DataRow = _DB.DimeDataRow(sql)
                        If dr Is Nothing Then Return 0
                        respCajasTotalPrevisto = _DB.A_Integer(dr(1))
                        respCajasFinales = _DB.A_Integer(dr(2))
                        Return _DB.A_Integer(dr(0))
                    Catch ex As Exception
                        Return 0
                    End Try
                End Function
            End Class

        End Class
    End Class
End Class
