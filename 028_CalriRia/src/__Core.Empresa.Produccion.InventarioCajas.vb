' Manages a box inventory table: box ids are normalized, box records are looked up or created,
' production elements are assigned to boxes and towers, and a tower can be split back into
' separate boxes. DeshacerTorre reads a tower's boxes through CajasTorre and, when exactly one of
' them holds an element, divides that element across all of them through ProduccionElementos.
' DimeDatos and AsignarElemento create a missing box with AltaCaja and then call themselves again.
' Every public method of the inventory class passes ids through CorrigeIdCaja first. A nested
' class turns six-digit yyMMdd dates into dd/MM/20yy and strips leading FNC1 characters from
' codes.
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Partial Public Class __InventarioCajas
                Inherits NorsaNia.__Maestro
                ''' <summary>
                ''' Returns False when the tower has no boxes, when no box holds an element, or when
                ''' more than one box holds an element.
                ''' </summary>
                Public Function DeshacerTorre(idTorre As String) As Boolean
                    idTorre = CorrigeIdCaja(idTorre)

                    Dim DT As DataTable = Nothing
                    ' CajasTorre returns the box count and fills DT with the tower's rows. DT is
                    ' only read when that count is above zero.
                    Dim total As Integer = CajasTorre(idTorre, DT)


                    If total > 0 Then
                        Dim IdElemento As String = ""
                        Dim cuantosElementos As Integer = 0
                        Dim idCajas(total - 1) As String
                        Dim c As Integer = 0
                        For Each DR As DataRow In DT.Rows
                            Dim idCaja As String = DR("IdCaja").ToString
                            Dim ElementoCaja As String = DR("IdElemento").ToString
                            idCajas(c) = idCaja
                            ' Keeps the last non-empty element id seen and counts how many boxes
                            ' carry one. Only a count of exactly one allows the split below.
                            If ElementoCaja <> "" Then
                                IdElemento = ElementoCaja
                                cuantosElementos += 1
                            End If
                            c += 1
                        Next
                        If IdElemento <> "" Then
                            If total = 1 Then
                                ' A tower of a single box only has its IdTorre cleared.
                                Return Actualizar(idTorre, {"IdTorre"}, {""})
                            ElseIf cuantosElementos = 1 Then
                                Dim _Elemento As __Logistica = __Logistica.__NuevaLogistica(_core, IdElemento)
                                If _Elemento Is Nothing Then Return False
                                Dim unidades As Integer = _Elemento.NumeroUnidades
                                ' The weight is divided before the loop. For example, 120 over 4
                                ' boxes leaves 30 per box. The units use floating-point division,
                                ' so 10 units over 4 boxes gives 2.5 before the property stores
                                ' it.
                                _Elemento.PesoBrutoVisor = _Elemento.PesoBrutoVisor / total
                                _Elemento.NumeroCajas = 1
                                _Elemento.NumeroUnidadesDato = unidades / total
                                For u As Integer = 1 To total
                                    Dim idCaja As String = idCajas(u - 1)
                                    ' The box whose id equals the tower id keeps the original
                                    ' element and only leaves the tower. Every other box receives
                                    ' a new element.
                                    If idCaja = idTorre Then
                                        Actualizar(idTorre, {"IdTorre", "PosTorre"}, {"", 0})
                                    Else
                                        ' Dividir receives the already reduced _Elemento on each
                                        ' pass, so each new element carries one box's share of
                                        ' weight and units.
                                        Dim idNuevo As String = _core.Empresa.ProduccionElementos.Dividir(IdElemento, _Elemento)
                                        Actualizar(idCaja, {"IdTorre", "PosTorre", "IdElemento"}, {"", 0, idNuevo})
                                        ' Links the new element back to its box, so box and
                                        ' element point at each other.
                                        _core.Empresa.ProduccionElementos.Actualizar(idNuevo, {"IdCaja"}, {idCaja})
                                    End If
                                Next
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End Function
                ''' <summary>
                ''' Normalizes the code before the base lookup. reiniciar is passed through
                ''' unchanged.
                ''' </summary>
                Public Function Existe(codigo As String, Optional reiniciar As Boolean = False) As Boolean
                    codigo = CorrigeIdCaja(codigo)
                    Return MyBase.Existe(codigo, reiniciar)
                End Function
                Public Function DimeDatos(idCaja As String, ByRef tipoCaja As String, ByRef idElemento As String, Optional ByRef idTorre As String = "", Optional ByRef DestinoFinal As String = "") As Boolean
                    ' Returning Nothing from a Boolean function yields False.
                    If idCaja = "" Then Return Nothing
                    idCaja = CorrigeIdCaja(idCaja)
                    idTorre = CorrigeIdCaja(idTorre)
                    ' When the row is missing, the box is created from the values the caller
                    ' passed in. The method then calls itself to read the stored values back into
                    ' the ByRef arguments.
                    Dim DR As DataRow = MyBase.DataRow(idCaja)
                    If DR Is Nothing Then
                        If AltaCaja(idCaja, tipoCaja, idTorre, idElemento, DestinoFinal, "Alta al intentar obtener datos (Función DimeDatos)") Then
                            Return DimeDatos(idCaja, tipoCaja, idElemento, idTorre, DestinoFinal)
                        Else
                            Return Nothing
                        End If
                    Else
                        tipoCaja = DR("TipoCaja").ToString
                        idElemento = DR("IdElemento").ToString
                        idTorre = DR("IdTorre").ToString
                        DestinoFinal = DR("DestinoFinal").ToString
                        Return True
                    End If
                End Function
                Public Function AsignarElemento(idCaja As String, idElemento As String, idTorre As String, PosTorre As Integer, cajasTorre As Integer, destinoFinal As String, Optional tipoCaja As String = "") As Boolean
                    If idCaja = "" Then Return Nothing
                    idCaja = CorrigeIdCaja(idCaja)
                    idTorre = CorrigeIdCaja(idTorre)

                    'liberamos la caja del Elemento que contenga
                    Dim sql As String = "UPDATE P_InventarioCajas SET IdTorre=NULL,PosTorre=0,IdElemento=NULL,DestinoFinal=NULL WHERE IdTorre=" & _DB.SQL.PonComillas(idCaja)
                    _DB.EjecutarSql(sql)

                    'Asignamos el elemento a la caja
                    If Actualizar(idCaja, {"IdElemento", "FechaAsignacion", "IdTorre", "PosTorre", "CajasTorre", "DestinoFinal"}, {idElemento, Now(), idTorre, PosTorre, cajasTorre, destinoFinal}) Then
                        ' Usos is incremented only after the assignment update succeeds.
                        sql = "UPDATE " & Tabla & " SET Usos=Usos+1 WHERE IdCaja=" & idCaja.SQL_EntreComillas
                        _DB.EjecutarSql(sql)
                        Return True
                    Else
                        ' Existe is called with reiniciar set to True. A missing box is then
                        ' created before the assignment is tried again.
                        If Not Existe(idCaja, True) Then
                            If Not AltaCaja(idCaja, tipoCaja, idTorre, idElemento, destinoFinal) Then Return False
                            ' With an element, AltaCaja has already stored it. This update adds
                            ' the position, box count and assignment date.
                            If idElemento <> "" Then Return Actualizar(idCaja, {"IdElemento", "FechaAsignacion", "IdTorre", "PosTorre", "CajasTorre", "DestinoFinal"}, {idElemento, Now(), idTorre, PosTorre, cajasTorre, destinoFinal})
                            'seguimos
                            Return AsignarElemento(idCaja, idElemento, idTorre, PosTorre, cajasTorre, destinoFinal)
                        Else
                            Return False
                        End If
                    End If
                End Function
                Public Function RegistrarPuntoDecision(idTorre As String, puntoDecision As String) As Boolean
                    idTorre = CorrigeIdCaja(idTorre)
                    ' Updates every row whose IdTorre matches, stamping the decision point and the
                    ' current time.
                    Return ActualizarRegistro_C("IdTorre=" & idTorre.SQL_EntreComillas, {"UltimoPuntoDecision", "FechaPuntoDecision"}, {puntoDecision, Now()}, , , False, True)
                End Function
                Public Function AltaCaja(idCaja As String, tipoCaja As String, idTorre As String, Optional idElemento As String = "", Optional destinoFinal As String = "", Optional observaciones As String = "") As Boolean
                    idCaja = CorrigeIdCaja(idCaja)
                    idTorre = CorrigeIdCaja(idTorre)
                    Dim campos() As String = {"IdCaja", "TipoCaja", "IdTorre", "Observaciones"}
                    Dim Valores() As Object = {idCaja, tipoCaja, idTorre, observaciones}
                    ' Element fields are appended only when an element is given. In that case the
                    ' new box starts with Usos at 1 and an assignment date.
                    If idElemento <> "" Then
                        _DB.CV_Incrementar(campos, Valores, "IdElemento", idElemento)
                        _DB.CV_Incrementar(campos, Valores, "FechaAsignacion", Now())
                        _DB.CV_Incrementar(campos, Valores, "Usos", 1)
                        _DB.CV_Incrementar(campos, Valores, "DestinoFinal", destinoFinal)
                    End If
                    Dim observ As Object = Nuevo(campos, Valores)
                    ' A Nothing result from Nuevo is treated as a failed insert.
                    If observ Is Nothing Then
                        Return False
                    Else
                        Return True
                    End If
                End Function
            End Class
            Partial Public Class __Ean128
                ''' <summary>
                ''' Stores the core instance passed to the constructor.
                ''' </summary>
                Private _core As __Core
                Public Sub New(core_ As __Core)
                    _core = core_
                End Sub
                Public Function TraduceFecha(Origen_yyMMdd As String) As String
                    Try
                        Select Case Len(Origen_yyMMdd)
                            Case 6
                                ' Reorders the parts and assumes the 2000s. For example, "240315"
                                ' becomes "15/03/2024".
                                Return Right(Origen_yyMMdd, 2) & "/" & Mid(Origen_yyMMdd, 3, 2) & "/" & "20" & Left(Origen_yyMMdd, 2)
                            Case Else
                                ' Any length other than 6 returns an empty string.
                                Return ""
                        End Select
                    Catch ex As Exception
                        ' Any error is shown to the user and an empty string is returned.
                        SW.Util.MostrarError(ex)
                        Return ""
                    End Try
                End Function
                Private Function QuitarFNC1delComienzo(codigo As String, FNC1 As String) As String
                    ' Repeats while the first character equals FNC1, so several leading FNC1
                    ' characters are removed. Only one character is compared, so an FNC1 longer
                    ' than one character never matches. An empty FNC1 or empty code returns the
                    ' code unchanged.
                    Do While FNC1 <> "" AndAlso codigo <> "" AndAlso codigo.Substring(0, 1) = FNC1
                        codigo = codigo.Substring(1)
                    Loop
                    Return codigo
                End Function
            End Class
        End Class
    End Class
End Class
