' Declares the production master tables as subclasses of NorsaNia.__Maestro. Each constructor
' passes its connection, a key name, a Crear_DD table description and a title to the base class,
' which supplies the shared queries and selection screens the methods here call unqualified.
' Classes built from __Core keep it, so their methods can read configuration parameters, the
' current process or scale data; the others only receive a connection. Beyond plain tables, the
' code finds a machine by production line and machine type, picks a default record type from the
' current scale, configuration, or tare and net weights, lazily builds the two part-line tables,
' and lets the user choose a process when configuration allows more than one.
Imports CalriRia.__Core.__Empresa.__Produccion
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Partial Public Class __TiposLotes
                Inherits NorsaNia.__Maestro
                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "LotesTipos", Crear_DD("P_LotesTipos", "LTT", "", "TipoLote", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 10), "Tipos de lotes", 300)
                    _core = core_
                End Sub

            End Class
            Public Class __Maquinas
                Inherits NorsaNia.__Maestro
                Sub New(cnx_ As NorsaNia.__Conexion)
                    MyBase.New(cnx_, "Maquinas", Crear_DD("P_Maquinas", "MQ", "", "Maquina", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True), "Máquinas", 15)
                End Sub
                ''' <summary>
                ''' Returns the code of the machine of the given type on the given production line,
                ''' and hands back its name and IP through the ByRef parameters. Both are cleared
                ''' first, so a caller never keeps values from an earlier call when nothing matches.
                ''' </summary>
                Public Function DimeMaquina(lineaProduccion As String, tipoMaquina As String, Optional ByRef respNombre As String = "", Optional ByRef respIP As String = "") As String
                    respNombre = ""
                    respIP = ""
                    Dim sql As String = "SELECT Maquina,IP,Nombre FROM P_Maquinas WHERE LineaProduccion=" + _DB.SQL.PonComillas(lineaProduccion)
                    sql = sql + " and TipoMaquina=" + _DB.SQL.PonComillas(tipoMaquina)
                    ' A single row is taken, and no match gives Nothing, which returns empty code,
                    ' name and IP.
                    Dim dr As DataRow = _DB.DimeDataRow(sql)
                    If dr IsNot Nothing Then
                        ' Columns are read by position, so these indexes must follow the column
                        ' order Maquina, IP, Nombre in the SELECT above.
                        respIP = dr(1).ToString
                        respNombre = dr(2).ToString
                        Return dr(0).ToString
                    Else
                        Return ""
                    End If

                End Function

            End Class

            Public Class __TiposMaquinas
                Inherits NorsaNia.__Maestro
                Sub New(cnx_ As NorsaNia.__Conexion)
                    MyBase.New(cnx_, "TiposMaquinas", Crear_DD("P_TiposMaquinas", "PTMQ", "", "TipoMaquina", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True), "Tipos de máquinas", 15)
                End Sub
            End Class

            Public Class __TiposAnimal
                Inherits NorsaNia.__Maestro
                Sub New(cnx_ As NorsaNia.__Conexion)
                    MyBase.New(cnx_, "TiposAnimal", Crear_DD("P_TiposAnimal", "PTAN", "", "TipoAnimal", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True), "Tipos de animal", 15)
                End Sub

            End Class
            Partial Public Class __TiposRegistros
                Inherits NorsaNia.__Maestro

                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "TiposRegistros", Crear_DD("P_TiposRegistros", "PTR", "", "TipoRegistro", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True), "Tipos de regsitros", 2)
                    _core = core_
                End Sub
                ''' <summary>
                ''' Precedence: the record type configured on the current scale wins. Only when that
                ''' is the blank value __ does the origin decide, with Sacrificio fixed to CT and
                ''' the other origins read from a configuration parameter.
                ''' </summary>
                Public Function TipoRegistroPorDefecto(tipoOrigen As __Core.__Empresa.__ProduccionElementos.tiposOrigen) As tiposRegistro
                    ' Scale data is loaded on demand. If loading still leaves no current scale,
                    ' the result falls through to the origin rules below.
                    If _core.Utilidades.Basculas.BasculaActual Is Nothing Then _core.Utilidades.Basculas.CargarDatosBasculas()
                    Dim Rp As tiposRegistro = If(_core.Utilidades.Basculas.BasculaActual Is Nothing, tiposRegistro.__, _core.Utilidades.Basculas.BasculaActual.DatosBascula.TipoRegistro)
                    If Rp = tiposRegistro.__ Then
                        Dim param As String
                        Select Case tipoOrigen
                            Case __Core.__Empresa.__ProduccionElementos.tiposOrigen.Sacrificio : Return tiposRegistro.CT
                            Case __Core.__Empresa.__ProduccionElementos.tiposOrigen.Recepcion : param = "REC_TipoRegistro"
                            Case __Core.__Empresa.__ProduccionElementos.tiposOrigen.Producto : param = "PT_TipoRegistro"
                            Case __Core.__Empresa.__ProduccionElementos.tiposOrigen.Deposito : param = "DEP_TipoRegistro"
                            ' Any origin not listed shares the finished-product parameter.
                            Case Else : param = "PT_TipoRegistro"
                        End Select
                        ' The parameter text is turned into a record type by DimeTipoRegistro.
                        ' Callers of the weight-based overload still get its rules whenever this
                        ' comes back as __.
                        Return DimeTipoRegistro(_core.ParametroConfiguracion(param))
                    Else
                        Return Rp
                    End If

                End Function
                ''' <summary>
                ''' Only refines a blank result; the tests run in order and the first match wins.
                ''' Examples: tara 0, neto 10 gives PZ; tara 0.2, neto 1.5 gives BQ; tara 2, neto 40
                ''' skips CJ (neto not under 30) and gives CT; tara 20, neto 500 gives PL; tara 10,
                ''' neto 5 matches nothing and stays __.
                ''' </summary>
                Public Function TipoRegistroPorDefecto(tipoOrigen As __Core.__Empresa.__ProduccionElementos.tiposOrigen, tara As Double, neto As Double) As tiposRegistro
                    Dim Rp As tiposRegistro = TipoRegistroPorDefecto(tipoOrigen)
                    If Rp = tiposRegistro.__ Then
                        If tara = 0 And neto < 25 Then
                            Rp = tiposRegistro.PZ
                        ElseIf tara < 0.4 And neto < 2 Then
                            Rp = tiposRegistro.BQ
                        ElseIf tara < 3 And neto < 30 Then
                            Rp = tiposRegistro.CJ
                        ElseIf tara < 6 And neto < 300 Then
                            Rp = tiposRegistro.CT
                        ElseIf tara > 16 And neto > 20 Then
                            Rp = tiposRegistro.PL
                        End If
                    End If
                    Return Rp
                End Function
            End Class
            Public Class __Partes
                Inherits NorsaNia.__Maestro
                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "Partes", Crear_DD("TB_PARTES", "C", "", "PARTE", "NOMBRE", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 8), "Partes", 5)
                    _core = core_
                End Sub

                Private _Partes_MP As __Partes_MP
                Public ReadOnly Property Partes_MP As __Partes_MP
                    Get
                        ' Created on first access and reused afterwards, with the core kept by
                        ' this table's constructor.
                        If _Partes_MP Is Nothing Then _Partes_MP = New __Partes_MP(_core)
                        Return _Partes_MP
                    End Get
                End Property
                Private _Partes_PT As __Partes_PT
                Public ReadOnly Property Partes_PT As __Partes_PT
                    Get
                        If _Partes_PT Is Nothing Then _Partes_PT = New __Partes_PT(_core)
                        Return _Partes_PT
                    End Get
                End Property
            End Class
            Public Class __Partes_MP
                Inherits NorsaNia.__Maestro
                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "Partes_MP", Crear_DD("TB_PARTES_MP", "MP", "", "PARTE,LINEA", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 8), "Partes_MP", 5)
                    _core = core_
                End Sub


            End Class
            Public Class __Partes_PT
                Inherits NorsaNia.__Maestro
                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "Partes_PT", Crear_DD("TB_PARTES_PT", "PT", "", "PARTE,LINEA", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 8), "Partes_PT", 5)
                    _core = core_
                End Sub


            End Class

            Public Class __Procesos
                Inherits NorsaNia.__Maestro
                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "Procesos", Crear_DD("P_Procesos", "PR", "", "Proceso", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True), "Procesos", 15)
                    _core = core_
                End Sub

                ''' <summary>
                ''' Returns the process to work with. When the Procesos parameter is % or *, any
                ''' process may be chosen on the touch selection screen. When it holds a
                ''' semicolon-separated list, the screen is limited to those codes. Otherwise the
                ''' core's current process is returned without asking.
                ''' </summary>
                Public Function SeleccionarProceso() As String
                    Dim procesos As String = _core.ParametroConfiguracion("Procesos")
                    If procesos = "%" Or procesos = "*" Or InStr(procesos, ";") > 0 Then
                        Dim filtro As String = ""
                        ' Only a list with a semicolon builds a filter. For example, "A;B" shows
                        ' just A and B, while a single code "A" never opens the screen.
                        If InStr(procesos, ";") > 0 Then
                            filtro = _core.dbE.SQL.DimeFiltroSucesivo("", "Proceso", procesos, False, False, ";")
                        End If
                        Dim resp As String = Me.WinPantallaSeleccionarTactil(, filtro)
                        ' An empty answer from the screen falls back to the current process rather
                        ' than returning an empty code.
                        If resp = "" Then
                            Return _core.Proceso
                        Else
                            Return resp
                        End If
                    Else
                        Return _core.Proceso
                    End If
                End Function

            End Class

        End Class

    End Class
End Class
