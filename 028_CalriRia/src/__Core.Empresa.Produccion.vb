' Adds work-order state handling and lazily created helper objects to __Produccion.
' DimeEstadoOrdenTrabajoPorNombre turns a state name into an EstadosOrdenesTrabajo value, and
' ComprobarCambioEstadoOrdenTrabajo says whether a change between two states is allowed. Each
' property in the two regions builds its object on first read and returns that same instance on
' later reads. Some objects receive the whole __Core and others only its Conexion.
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion

            ''' <summary>
            ''' Matching ignores case, so "activa" gives Activa. An empty name counts as
            ''' Provisional. Any other unknown name throws, with the name appended directly to the
            ''' message. A Nothing argument fails on ToUpper.
            ''' </summary>
            Public Function DimeEstadoOrdenTrabajoPorNombre(ByVal estado As String) As EstadosOrdenesTrabajo
                Select Case estado.ToUpper
                    Case "PROVISIONAL", ""
                        Return EstadosOrdenesTrabajo.Provisional
                    Case "DEFINITIVA"
                        Return EstadosOrdenesTrabajo.Definitiva
                    Case "ACTIVA"
                        Return EstadosOrdenesTrabajo.Activa
                    Case "FINALIZADA"
                        Return EstadosOrdenesTrabajo.Finalizada
                    Case Else
                        Throw New Exception("Estado incorrecto" & estado)
                End Select
            End Function

            ''' <summary>
            ''' Any state listed in this table may move to any of the four states, including staying
            ''' where it is, except Provisional. Provisional may only move to Activa or Definitiva.
            ''' Combinations that match no Case fall through and return the function's default,
            ''' False. For example, Provisional to Finalizada gives False, and Finalizada to Activa
            ''' gives True.
            ''' </summary>
            Public Function ComprobarCambioEstadoOrdenTrabajo(ByVal actual As EstadosOrdenesTrabajo, ByVal final As EstadosOrdenesTrabajo) As Boolean

                Select Case actual
                    ' Provisional to Provisional is not listed, so it returns False, unlike the
                    ' self-transitions of the other states.
                    Case EstadosOrdenesTrabajo.Provisional
                        Select Case final
                            Case EstadosOrdenesTrabajo.Activa, EstadosOrdenesTrabajo.Definitiva
                                Return True
                        End Select
                    Case EstadosOrdenesTrabajo.Definitiva
                        Select Case final
                            Case EstadosOrdenesTrabajo.Activa, EstadosOrdenesTrabajo.Definitiva, EstadosOrdenesTrabajo.Provisional, EstadosOrdenesTrabajo.Finalizada
                                Return True
                        End Select
                    Case EstadosOrdenesTrabajo.Activa
                        Select Case final
                            Case EstadosOrdenesTrabajo.Finalizada, EstadosOrdenesTrabajo.Activa, EstadosOrdenesTrabajo.Definitiva, EstadosOrdenesTrabajo.Provisional
                                Return True
                        End Select
                    Case EstadosOrdenesTrabajo.Finalizada
                        Select Case final
                            Case EstadosOrdenesTrabajo.Activa, EstadosOrdenesTrabajo.Finalizada, EstadosOrdenesTrabajo.Definitiva, EstadosOrdenesTrabajo.Provisional
                                Return True
                        End Select
                End Select
            End Function
#Region "OBJETOS AUXILIARES"
            ''' <summary>
            ''' Stays Nothing until Incidencias is first read, and then holds the single instance
            ''' for the life of this object.
            ''' </summary>
            Private _Incidencias As __Incidencias
            Public ReadOnly Property Incidencias As __Incidencias
                Get
                    If _Incidencias Is Nothing Then
                        _Incidencias = New __Incidencias(_core)
                    End If
                    Return _Incidencias
                End Get
            End Property
            Private _LotesBloqueados As __LotesBloqueados
            Public ReadOnly Property LotesBloqueados As __LotesBloqueados
                Get
                    If _LotesBloqueados Is Nothing Then
                        _LotesBloqueados = New __LotesBloqueados(_core)
                    End If
                    Return _LotesBloqueados
                End Get
            End Property
            Private _ordenProdPt As __OrdenProdPt
            Public ReadOnly Property OrdenProdPt As __OrdenProdPt
                Get
                    If _ordenProdPt Is Nothing Then
                        ' OrdenProdPt is built from the connection alone, unlike the helpers that
                        ' take the whole __Core.
                        _ordenProdPt = New __OrdenProdPt(_core.Conexion)
                    End If
                    Return _ordenProdPt
                End Get
            End Property
            Private _paletsAut As __PaletsAut
            Public ReadOnly Property PaletsAut As __PaletsAut
                Get
                    If _paletsAut Is Nothing Then
                        _paletsAut = New __PaletsAut(_core)
                    End If
                    Return _paletsAut
                End Get
            End Property
            Private _seriesProd As __SeriesProd
            Public ReadOnly Property SeriesProd As __SeriesProd
                Get
                    If _seriesProd Is Nothing Then
                        ' Created with the full __Core, like Incidencias, LotesBloqueados and
                        ' PaletsAut.
                        _seriesProd = New __SeriesProd(_core)
                    End If
                    Return _seriesProd
                End Get
            End Property


#End Region
#Region "MAESTROS"
            Private _PantallasProcesos As __PantallasProcesos
            Public ReadOnly Property PantallasProcesos As __PantallasProcesos
                Get
                    If _PantallasProcesos Is Nothing Then
                        ' The maestro objects in this region that take only the connection are
                        ' PantallasProcesos, Maquinas, TiposMaquinas and PuntosDecision.
                        _PantallasProcesos = New __PantallasProcesos(_core.Conexion)
                    End If
                    Return _PantallasProcesos
                End Get
            End Property
            Private _InventarioCajas As __InventarioCajas
            Public ReadOnly Property InventarioCajas As __InventarioCajas
                Get
                    If _InventarioCajas Is Nothing Then
                        _InventarioCajas = New __InventarioCajas(_core)
                    End If
                    Return _InventarioCajas
                End Get
            End Property
            Private _ean128 As __Ean128
            Public ReadOnly Property Ean128 As __Ean128
                Get
                    If _ean128 Is Nothing Then
                        ' Built with the full __Core on first use and reused on every later read.
                        _ean128 = New __Ean128(_core)
                    End If
                    Return _ean128
                End Get
            End Property
            Private _Lotes As __Lotes
            Public ReadOnly Property Lotes As __Lotes
                Get
                    If _Lotes Is Nothing Then
                        _Lotes = New __Lotes(_core)
                    End If
                    Return _Lotes
                End Get
            End Property

            Private _Maquinas As __Maquinas
            Public ReadOnly Property Maquinas As __Maquinas
                Get
                    If _Maquinas Is Nothing Then
                        ' Maquinas and TiposMaquinas each keep a separate instance, both created
                        ' from the same connection.
                        _Maquinas = New __Maquinas(_core.Conexion)
                    End If
                    Return _Maquinas
                End Get
            End Property
            Private _TiposMaquinas As __TiposMaquinas
            Public ReadOnly Property TiposMaquinas As __TiposMaquinas
                Get
                    If _TiposMaquinas Is Nothing Then
                        _TiposMaquinas = New __TiposMaquinas(_core.Conexion)
                    End If
                    Return _TiposMaquinas
                End Get
            End Property
            Private _Partes As __Partes
            Public ReadOnly Property Partes As __Partes
                Get
                    If _Partes Is Nothing Then
                        ' Partes, Procesos and Productividad each receive the whole __Core.
                        _Partes = New __Partes(_core)
                    End If
                    Return _Partes
                End Get
            End Property


            Private _Procesos As __Procesos
            Public ReadOnly Property Procesos As __Procesos
                Get
                    If _Procesos Is Nothing Then
                        _Procesos = New __Procesos(_core)
                    End If
                    Return _Procesos
                End Get
            End Property
            Private _Productividad As __Productividad
            Public ReadOnly Property Productividad As __Productividad
                Get
                    If _Productividad Is Nothing Then
                        _Productividad = New __Productividad(_core)
                    End If
                    Return _Productividad
                End Get
            End Property
            Private _PuntosDecision As __PuntosDecision
            Public ReadOnly Property PuntosDecision As __PuntosDecision
                Get
                    If _PuntosDecision Is Nothing Then
                        ' Like the other getters, this one runs no code after the first read
                        ' except returning the stored instance.
                        _PuntosDecision = New __PuntosDecision(_core.Conexion)
                    End If
                    Return _PuntosDecision
                End Get
            End Property
#End Region


        End Class
    End Class

End Class
