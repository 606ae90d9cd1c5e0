' Builds and writes lines of MV_PartidasLin and keeps their derived columns and prices in step,
' and adds a few operator screens and a weight check. The long Nuevo and Actualizar overloads both
' send their arguments through CV, which produces parallel column and value arrays. Nuevo then
' runs CalcularMesesDias to fill EdadMesesDias, while Actualizar first strips the creation columns
' with QuitarCampo. Pricing runs from ActualizarPrecio(DataRow) to CalculaPrecioTarifa, which
' decodes Clasificacion and asks the tariff prices for a figure, then to the id-based
' ActualizarPrecio, which writes PrecioCompra, runs Calcular, and raises events and configured
' triggers around the write. __Operaciones holds the core, a lazily created ET, two dialogs and
' PesoValido.
Imports SL
Imports SW
Imports StrExtensiones
Imports NorsaNia

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __MatV
            Partial Public Class __Partidas
                Inherits __Maestro

                Partial Public Class __Lineas
                    Inherits __Maestro
                    ''' <summary>
                    ''' Core object through which CV and the pricing methods reach countries,
                    ''' provinces, the current user, partidas, terceros, tariffs and the database.
                    ''' </summary>
                    Private _core As __Core
                    ''' <summary>
                    ''' Maps the line arguments onto two parallel ByRef arrays, campos with column
                    ''' names and valores with the value at the same index, for the Nuevo and
                    ''' Actualizar overloads to write. It resolves CodPaisOrigen from the country
                    ''' or, failing that, from the province's comunidad, stamps creation data, and
                    ''' adds optional columns only when their input is set or parses. Returns True
                    ''' once the arrays are built.
                    ''' </summary>
                    Function CV(ByRef campos() As String, ByRef valores() As Object, _
                                ByVal codArticulo As String, ByVal estado As String, ByVal sFechaMat As String, ByVal numeroMat As Integer, ByVal crotal As String, ByVal sexo As String,
                                ByVal raza As String, ByVal sFechaNacimiento As String, ByVal paisOri As String, ByVal explotacNacim As String,
                                ByVal codTerceroNacim As String, ByVal paisCri As String, ByVal ultimaExplotacion As String, ByVal codTerceroUltExpl As String,
                                ByVal porcOreo As Double,
                                ByVal precinto1 As Integer, ByVal precinto2 As Integer, ByVal precinto3 As Integer,
                                ByVal docDib As Boolean, ByVal docHoja As Boolean, ByVal docDeclaracion As Boolean, ByVal docGuia As Boolean, ByVal docConduce As Boolean, ByVal docAutoriza As Boolean,
                                ByVal bajaAnteMortem As Boolean, ByVal programaCalidad As Boolean,
                                Optional ByVal marcaPelo As String = "",
                                Optional ByVal numeroPelo As String = "",
                                Optional ByVal rito As String = "",
                                Optional ByVal guia As String = "",
                                Optional ByVal seguro As String = "",
                                Optional ByVal crotal2 As String = "",
                                Optional ByVal crotalMadre As String = "",
                                Optional ByVal provincia As String = "",
                                Optional ByVal estadoVet As String = "",
                                Optional ByVal observacion As String = "",
                                Optional ByVal obsHigado As String = "",
                                Optional ByVal decHigado As Boolean = False,
                                Optional ByVal decPulmon As Boolean = False,
                                Optional ByVal decRinon As Boolean = False,
                                Optional ByVal decCorazon As Boolean = False,
                                Optional ByVal decDigestivo As Boolean = False,
                                Optional ByVal decCabeza As Boolean = False,
                                Optional ByVal decPiel As Boolean = False,
                                Optional ByVal sFechaIntervencion As String = "",
                                Optional ByVal usuIntervencion As String = "",
                                Optional ByVal motivoIntervencion As String = "",
                                Optional ByVal sFechaLiberacion As String = "",
                                Optional ByVal usuarioLiberacion As String = "",
                                Optional ByVal checks() As Boolean = Nothing
                                ) As Boolean

                        estado = VCad(estado, "")

                        ' CodPaisOrigen is looked up on the Paises row for paisOri; an empty
                        ' result lets the comunidad fallback below supply it.
                        Dim codPaisOrigen As String = _core.Empresa.Paises.ValorCampo_s(paisOri, "CodPaisOrigen", False)

                        Dim codComunidad As String = ""
                        ' DimeComunidad only runs when a province is given, and it receives the
                        ' country code found so far, which may still be empty.
                        If provincia <> "" Then
                            codComunidad = _core.Empresa.Provincias.DimeComunidad(provincia, codPaisOrigen)
                        End If

                        ' Fallback: if a comunidad was found but the country had no CodPaisOrigen,
                        ' the comunidad's own CodPaisOrigen is used. Any error in that lookup is
                        ' swallowed, which leaves codPaisOrigen empty, so the column is then left
                        ' out further down.
                        If codComunidad <> "" And codPaisOrigen = "" Then
                            Try
                                codPaisOrigen = _core.Sistema.Comunidades.ValorCampo(codComunidad, "CodPaisOrigen", False).ToString
                            Catch ex As Exception

                            End Try
                        End If

                        ' The current user is recorded as UsuarioCrea, with Now as FechaCrea.
                        ' Actualizar uses this same list but drops both before writing, so an
                        ' update keeps the original creation data.
                        Dim usu As String = _core.Identificacion.Usuario.Codigo

                        estadoVet = VCad(estadoVet, "")

                        ' campos and valores are matched by position, with 46 entries each.
                        ' Adding, removing or reordering a name here needs the same change in
                        ' valores, or every later value lands in the wrong column. CodProvincia
                        ' takes the provincia argument.
                        campos = {"Crotal",
                                      "Crotal2",
                                      "CodArticulo",
                                      "Sexo",
                                      "Raza",
                                      "Seguro",
                                    "Estado",
                                  "PaisOri",
                                    "CrotalMadre",
                                  "ExplotacionNacimiento",
                                  "CodTerceroNacimiento",
                                  "PaisCri",
                                  "UltimaExplotacion",
                                  "CodTerceroUltimaExpl",
                                  "MarcaPelo",
                                    "NumeroPelo",
                                    "FechaCrea",
                                    "UsuarioCrea",
                                    "Observacion",
                                    "CodProvincia",
                                    "Rito",
                                  "ObsHigado",
                                  "Guia",
                                  "EstadoVet",
                                  "PorcOreo",
                                  "Precinto1",
                                  "Precinto2",
                                  "Precinto3",
                                    "DocDib",
                                    "DocHoja",
                                    "DocDeclaracion",
                                    "DocGuia",
                                    "DocConduce",
                                  "DocAutorizacion",
                                    "ProgramaCalidad",
                                    "BajaAnteMortem",
                                    "Dec_Higado",
                                    "Dec_Pulmon",
                                    "Dec_Rinon",
                                    "Dec_Corazon",
                                    "Dec_Digestivo",
                                    "Dec_Cabeza",
                                    "Dec_Piel",
                                    "MotivoIntervencion",
                                    "UsuarioIntervencion",
                                    "UsuarioLiberacion"}

                        ' Values follow campos index for index. For example, index 16 is Now for
                        ' FechaCrea, 17 is usu for UsuarioCrea and 24 is porcOreo for PorcOreo, so
                        ' check both arrays together when editing.
                        valores = {crotal,
                                       crotal2,
                                       codArticulo,
                                       sexo,
                                       raza,
                                   seguro,
                                   estado,
                                   paisOri,
                                   crotalMadre,
                                    explotacNacim,
                                    codTerceroNacim,
                                    paisCri,
                                    ultimaExplotacion,
                                    codTerceroUltExpl,
                                    marcaPelo,
                                         numeroPelo,
                                         Now,
                                         usu,
                                         observacion,
                                         provincia,
                                         rito,
                                     obsHigado,
                                     guia,
                                     estadoVet,
                                     porcOreo,
                                     precinto1,
                                     precinto2,
                                     precinto3,
                                         docDib,
                                         docHoja,
                                         docDeclaracion,
                                         docGuia,
                                         docConduce,
                                     docAutoriza,
                                         programaCalidad,
                                         bajaAnteMortem,
                                         decHigado,
                                         decPulmon,
                                         decRinon,
                                         decCorazon,
                                         decDigestivo,
                                         decCabeza,
                                         decPiel,
                                         motivoIntervencion,
                                         usuIntervencion,
                                         usuarioLiberacion}


                        ' numeroMat 0 is passed to __CV_Incrementar as the string "NULL" instead
                        ' of a number; any other value, negative included, is passed as given.
                        ' OrdenMatanza is always in the list, so Actualizar always rewrites it.
                        If numeroMat = 0 Then
                            SL.__DB.__CV_Incrementar(campos, valores, "OrdenMatanza", "NULL", -1, Nothing, False)
                        Else
                            SL.__DB.__CV_Incrementar(campos, valores, "OrdenMatanza", numeroMat, -1, Nothing, False)
                        End If

                        ' FechaIntervencion and FechaLiberacion are always present. A string that
                        ' IsDate accepts is converted with CDate; anything else, including the
                        ' default "", becomes "NULL", so an update that omits them rewrites the
                        ' stored dates with that value.
                        If IsDate(sFechaIntervencion) Then
                            SL.__DB.__CV_Incrementar(campos, valores, "FechaIntervencion", CDate(sFechaIntervencion), -1, Nothing, False)
                        Else
                            SL.__DB.__CV_Incrementar(campos, valores, "FechaIntervencion", "NULL", -1, Nothing, False)
                        End If

                        If IsDate(sFechaLiberacion) Then
                            SL.__DB.__CV_Incrementar(campos, valores, "FechaLiberacion", CDate(sFechaLiberacion), -1, Nothing, False)
                        Else
                            SL.__DB.__CV_Incrementar(campos, valores, "FechaLiberacion", "NULL", -1, Nothing, False)
                        End If

                        ' Unlike the two dates above, FechaMatanza is only added when sFechaMat
                        ' parses. Otherwise the column is left out, so Actualizar keeps whatever
                        ' date is already stored.
                        If IsDate(sFechaMat) Then
                            Dim dt As DateTime = CDate(sFechaMat)
                            SL.__DB.__CV_Incrementar(campos, valores, "FechaMatanza", dt, -1, Nothing, False)
                        End If

                        ' FechaNacimiento and the two age columns are added only when
                        ' sFechaNacimiento parses; without it, none of the three is written.
                        If IsDate(sFechaNacimiento) Then

                            Dim FechaNac As DateTime = CDate(sFechaNacimiento)

                            SL.__DB.__CV_Incrementar(campos, valores, "FechaNacimiento", FechaNac, -1, Nothing, False)

                            ' Age runs to FechaMatanza when it parses and otherwise to the moment
                            ' of the call, so a line saved before its FechaMatanza is known stores
                            ' ages as of the save.
                            Dim fechaFin As DateTime = Now
                            If IsDate(sFechaMat) Then
                                fechaFin = CDate(sFechaMat)
                            End If

                            ' EdadMeses counts calendar month boundaries crossed rather than full
                            ' months: born on the 31st of one month and ended on the 1st of the
                            ' next gives EdadMeses 1, with EdadDias 1. CInt narrows the Long
                            ' results.
                            Dim numDias = CInt(DateDiff(DateInterval.Day, FechaNac, fechaFin))
                            Dim numMeses = CInt(DateDiff(DateInterval.Month, FechaNac, fechaFin))

                            SL.__DB.__CV_Incrementar(campos, valores, "EdadDias", numDias, -1, Nothing, False)
                            SL.__DB.__CV_Incrementar(campos, valores, "EdadMeses", numMeses, -1, Nothing, False)
                        End If

                        ' CodPaisOrigen is only written when one of the two lookups found it, so
                        ' an update with no match leaves the stored code alone.
                        If codPaisOrigen <> "" Then
                            SL.__DB.__CV_Incrementar(campos, valores, "CodPaisOrigen", codPaisOrigen, -1, Nothing, False)

                        End If

                        ' The checks array is read from index 1: checks(i) feeds column Check{i}
                        ' for i up to 10 or up to the array's upper bound, whichever is lower.
                        ' With upper bound 3, Check1 to Check3 are added and checks(0) is not
                        ' read; Nothing adds no Check columns.
                        If checks IsNot Nothing Then
                            For i = 1 To 10
                                If checks.GetUpperBound(0) >= i Then
                                    SL.__DB.__CV_Incrementar(campos, valores, "Check" & i.ToString, checks(i), -1, Nothing, False)
                                End If
                            Next
                        End If

                        Return True
                    End Function

                    ''' <summary>
                    ''' Fills EdadMesesDias as whole months plus days/100 for every MV_PartidasLin
                    ''' row that has both dates and a NULL or 0 value, not only the line just
                    ''' written. Rows that already hold a value are never recalculated here.
                    ''' </summary>
                    Function CalcularMesesDias() As Boolean
                        ' When the birth day-of-month is later than the FechaMatanza day, months
                        ' are counted from one month after birth, so the unfinished month is not
                        ' included. Born on day 20 and ended on day 5 three months later: months =
                        ' 2, and days run from day 20 two months after birth to the end, e.g. 15
                        ' across a 30-day month, giving 2.15. Born on day 5 and ended on day 20
                        ' three months later gives 3 + 15/100 = 3.15.
                        Dim sql As String = "UPDATE MV_PartidasLin
                             SET EdadMesesDias = CASE WHEN DAY(FechaNacimiento) > DAY(FechaMatanza)
                                 THEN CAST(DATEDIFF(MONTH, DATEADD(MONTH, 1, FechaNacimiento), FechaMatanza) AS decimal) +
                                     ABS(CAST(DATEDIFF(DAY, DATEADD(MONTH, DATEDIFF(MONTH, DATEADD(MONTH, 1, FechaNacimiento), FechaMatanza),  FechaNacimiento), FechaMatanza) AS decimal) / 100)
                                 ELSE CAST(DATEDIFF(MONTH, FechaNacimiento, FechaMatanza) AS decimal) +
                                     ABS(CAST(DATEDIFF(DAY, DATEADD(MONTH, DATEDIFF(MONTH, FechaNacimiento, FechaMatanza), FechaNacimiento), FechaMatanza) AS decimal) / 100)
                                 END
                             WHERE FechaMatanza IS NOT NULL AND FechaNacimiento IS NOT NULL AND NULLIF(EdadMesesDias,0) IS NULL"
                        ' The outcome of EjecutarSql is not checked; CalcularMesesDias reports
                        ' True either way.
                        _DB.EjecutarSql(sql, False)
                        Return True
                    End Function

                    ''' <summary>
                    ''' Removes the first column called nombre together with the value at the same
                    ''' index, rebuilding both arrays so they stay aligned. A name that is not
                    ''' present leaves both unchanged.
                    ''' </summary>
                    Private Sub QuitarCampo(ByRef campos() As String, ByRef valores() As Object, ByVal nombre As String)
                        Dim i As Integer = System.Array.IndexOf(campos, nombre)
                        If i < 0 Then Return
                        Dim c As New System.Collections.Generic.List(Of String)(campos)
                        Dim v As New System.Collections.Generic.List(Of Object)(valores)
                        c.RemoveAt(i)
                        v.RemoveAt(i)
                        campos = c.ToArray()
                        valores = v.ToArray()
                    End Sub


                    ''' <summary>
                    ''' Inserts one line. CV builds the arrays, the four-argument Nuevo writes them,
                    ''' and CalcularMesesDias fills EdadMesesDias only after a successful write.
                    ''' linea is ByRef and is handed on to that Nuevo, so whatever it sets reaches
                    ''' the caller.
                    ''' </summary>
                    Overloads Function Nuevo(ByVal idPartida As Integer, ByRef linea As Integer,
                                ByVal codArticulo As String, ByVal estado As String, ByVal sFechaMat As String, ByVal numeroMat As Integer, ByVal crotal As String, ByVal sexo As String,
                                ByVal raza As String, ByVal sFechaNacimiento As String, ByVal paisOri As String, ByVal explotacNacim As String,
                                ByVal codTerceroNacim As String, ByVal paisCri As String, ByVal ultimaExplotacion As String, ByVal codTerceroUltExpl As String,
                                ByVal porcOreo As Double,
                                ByVal precinto1 As Integer, ByVal precinto2 As Integer, ByVal precinto3 As Integer,
                                ByVal docDib As Boolean, ByVal docHoja As Boolean, ByVal docDeclaracion As Boolean, ByVal docGuia As Boolean, ByVal docConduce As Boolean, ByVal docAutoriza As Boolean,
                                ByVal bajaAnteMortem As Boolean, ByVal programaCalidad As Boolean,
                                Optional ByVal marcaPelo As String = "",
                                Optional ByVal numeroPelo As String = "",
                                Optional ByVal rito As String = "",
                                Optional ByVal guia As String = "",
                                Optional ByVal seguro As String = "",
                                Optional ByVal crotal2 As String = "",
                                Optional ByVal crotalMadre As String = "",
                                Optional ByVal provincia As String = "",
                                Optional ByVal estadoVet As String = "",
                                Optional ByVal observacion As String = "",
                                Optional ByVal obsHigado As String = "",
                                Optional ByVal decHigado As Boolean = False,
                                Optional ByVal decPulmon As Boolean = False,
                                Optional ByVal decRinon As Boolean = False,
                                Optional ByVal decCorazon As Boolean = False,
                                Optional ByVal decDigestivo As Boolean = False,
                                Optional ByVal decCabeza As Boolean = False,
                                Optional ByVal decPiel As Boolean = False,
                                Optional ByVal sFechaIntervencion As String = "",
                                Optional ByVal usuIntervencion As String = "",
                                Optional ByVal motivoIntervencion As String = "",
                                Optional ByVal sFechaLiberacion As String = "",
                                Optional ByVal usuarioLiberacion As String = "",
                                Optional ByVal checks() As Boolean = Nothing
                                     ) As Boolean

                        Dim campos() As String = Nothing
                        Dim valores() As Object = Nothing
                        If CV(campos, valores, codArticulo, estado, sFechaMat, numeroMat, crotal, sexo, raza, sFechaNacimiento, paisOri, explotacNacim,
                                codTerceroNacim, paisCri, ultimaExplotacion, codTerceroUltExpl,
                                porcOreo, precinto1, precinto2, precinto3,
                                  docDib, docHoja, docDeclaracion, docGuia, docConduce, docAutoriza, bajaAnteMortem, programaCalidad,
                                  marcaPelo, numeroPelo, rito, guia, seguro, crotal2, crotalMadre, provincia, estadoVet, observacion, obsHigado,
                                  decHigado, decPulmon, decRinon, decCorazon, decDigestivo, decCabeza, decPiel, sFechaIntervencion, usuIntervencion, motivoIntervencion, sFechaLiberacion, usuarioLiberacion, checks) Then
                            If Nuevo(idPartida, linea, campos, valores) Then
                                ' This runs after the insert because the UPDATE only sees rows
                                ' already stored; it also touches any other row still missing
                                ' EdadMesesDias.
                                CalcularMesesDias()
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If

                    End Function

                    ''' <summary>
                    ''' Updates a line with the full column list from CV, so every field in it is
                    ''' rewritten, including blanks from omitted optional arguments, except
                    ''' FechaCrea and UsuarioCrea, which keep their original values.
                    ''' </summary>
                    Overloads Function Actualizar(ByVal idPartida As Integer, ByVal linea As Integer,
                                ByVal codArticulo As String, ByVal estado As String, ByVal sFechaMat As String, ByVal numeroMat As Integer, ByVal crotal As String, ByVal sexo As String,
                                ByVal raza As String, ByVal sFechaNacimiento As String, ByVal paisOri As String, ByVal explotacNacim As String,
                                ByVal codTerceroNacim As String, ByVal paisCri As String, ByVal ultimaExplotacion As String, ByVal codTerceroUltExpl As String,
                                ByVal porcOreo As Double,
                                ByVal precinto1 As Integer, ByVal precinto2 As Integer, ByVal precinto3 As Integer,
                                ByVal docDib As Boolean, ByVal docHoja As Boolean, ByVal docDeclaracion As Boolean, ByVal docGuia As Boolean, ByVal docConduce As Boolean, ByVal docAutoriza As Boolean,
                                ByVal bajaAnteMortem As Boolean, ByVal programaCalidad As Boolean,
                                Optional ByVal marcaPelo As String = "",
                                Optional ByVal numeroPelo As String = "",
                                Optional ByVal rito As String = "",
                                Optional ByVal guia As String = "",
                                Optional ByVal seguro As String = "",
                                Optional ByVal crotal2 As String = "",
                                Optional ByVal crotalMadre As String = "",
                                Optional ByVal provincia As String = "",
                                Optional ByVal estadoVet As String = "",
                                Optional ByVal observacion As String = "",
                                Optional ByVal obsHigado As String = "",
                                Optional ByVal decHigado As Boolean = False,
                                Optional ByVal decPulmon As Boolean = False,
                                Optional ByVal decRinon As Boolean = False,
                                Optional ByVal decCorazon As Boolean = False,
                                Optional ByVal decDigestivo As Boolean = False,
                                Optional ByVal decCabeza As Boolean = False,
                                Optional ByVal decPiel As Boolean = False,
                                Optional ByVal sFechaIntervencion As String = "",
                                Optional ByVal usuIntervencion As String = "",
                                Optional ByVal motivoIntervencion As String = "",
                                Optional ByVal sFechaLiberacion As String = "",
                                Optional ByVal usuarioLiberacion As String = "",
                                Optional ByVal checks() As Boolean = Nothing
                                     ) As Boolean

                        Dim campos() As String = Nothing
                        Dim valores() As Object = Nothing
                        If CV(campos, valores, codArticulo, estado, sFechaMat, numeroMat, crotal, sexo, raza, sFechaNacimiento, paisOri, explotacNacim,
                                codTerceroNacim, paisCri, ultimaExplotacion, codTerceroUltExpl,
                                porcOreo, precinto1, precinto2, precinto3,
                                  docDib, docHoja, docDeclaracion, docGuia, docConduce, docAutoriza, bajaAnteMortem, programaCalidad,
                                  marcaPelo, numeroPelo, rito, guia, seguro, crotal2, crotalMadre, provincia, estadoVet, observacion, obsHigado,
                                  decHigado, decPulmon, decRinon, decCorazon, decDigestivo, decCabeza, decPiel, sFechaIntervencion, usuIntervencion, motivoIntervencion, sFechaLiberacion, usuarioLiberacion, checks) Then
                            QuitarCampo(campos, valores, "FechaCrea")
                            QuitarCampo(campos, valores, "UsuarioCrea")
                            ' Unlike Nuevo, no CalcularMesesDias call follows, and that query only
                            ' fills rows whose EdadMesesDias is NULL or 0. Changed dates therefore
                            ' leave an existing EdadMesesDias as it was.
                            Return Actualizar(idPartida, linea, campos, valores)
                        Else
                            Return False
                        End If

                    End Function

                    ''' <summary>
                    ''' Recomputes the money columns of one line, or of every line of partida id
                    ''' when linea is 0. Lines with EsPrecioAlzado 0 or NULL get ImporteCompra from
                    ''' price and weight; lines with EsPrecioAlzado = 1 keep ImporteCompra and get
                    ''' PrecioCompra derived back from it.
                    ''' </summary>
                    Function Calcular(ByVal id As Integer, Optional ByVal linea As Integer = 0) As Boolean
                        Try
                            Dim SqlW As String = "Id=" & id.ToString
                            If linea <> 0 Then SqlW += " AND Linea=" & linea.ToString
                            Dim sql = "UPDATE MV_PARTIDASLIN SET"
                            ' Example: PrecioCompra 3.456 and PesoNetoConOreo 250.5 give 865.728,
                            ' which is stored as 865.73.
                            sql += " ImporteCompra=ROUND(PrecioCompra*PesoNetoConOreo,2)"
                            sql += " WHERE " + SqlW
                            sql += " AND COALESCE(EsPrecioAlzado,0)=0"
                            _core.dbE.EjecutarSql(sql, False)
                            ' Here the stored ImporteCompra is the fixed figure: 1000 over a
                            ' weight of 250 gives PrecioCompra 4. The PesoNetoConOreo<>0 filter
                            ' skips rows that would divide by zero. A NULL EsPrecioAlzado does not
                            ' match =1, so such rows only take the first update.
                            sql = "UPDATE MV_PARTIDASLIN SET"
                            sql += " PrecioCompra=ImporteCompra/PesoNetoConOreo"
                            sql += " WHERE " + SqlW
                            sql += " AND EsPrecioAlzado=1"
                            sql += " AND PesoNetoConOreo<>0"

                            _core.dbE.EjecutarSql(sql, False)
                            Return True
                        Catch ex As Exception
                            ' Errors from either statement are shown through MostrarError and
                            ' reported as False; a failure in the second statement leaves the
                            ' first update in place.
                            MostrarError(ex, "")
                            Return False
                        End Try
                    End Function

                    ''' <summary>
                    ''' Prices one line from its DataRow. It refuses liquidated partidas, gets the
                    ''' tariff price from CalculaPrecioTarifa, returns that price through ByRef
                    ''' precio whether or not it is saved, and writes it with the id-based
                    ''' ActualizarPrecio. With darInfo, the current price is logged and the user
                    ''' confirms any change. darInfo needs a non-Nothing log, since those lines call
                    ''' it without a check. False covers liquidated, no price, unchanged, declined
                    ''' and failed writes alike.
                    ''' </summary>
                    Function ActualizarPrecio(ByVal dr As DataRow, ByVal fechaCalculo As Date,
                                              Optional ByRef precio As Decimal = CDec(0),
                                              Optional ByVal log As FListaMensajes = Nothing,
                                              Optional ByVal darInfo As Boolean = False) As Boolean
                        Dim idPartida As Integer = _DB.A_Integer(dr("Id"))
                        Dim linea As Integer = _DB.A_Integer(dr("Linea"))
                        ' The check is done here as well as in the id-based overload, so a
                        ' liquidated partida is logged and skipped instead of raising that
                        ' overload's exception.
                        If _core.Empresa.MatV.Partidas.EstaLiquidadaMatanza(idPartida) Then
                            If log IsNot Nothing Then log.NuevaLinea("La partida con ID " & idPartida & " ya estaba liquidada")
                            Return False
                        End If

                        Dim actual As String = ""
                        If darInfo Then
                            ' The key is the string "id,linea", the same composite form
                            ' LanzarEvento uses.
                            actual = _core.Empresa.MatV.Partidas.Lineas.ValorCampo_s(idPartida & "," & linea, "PrecioCompra", False)
                            log.NuevaLinea("Precio compra actual: " & actual)
                        End If

                        precio = CalculaPrecioTarifa(dr, fechaCalculo, log, darInfo)
                        ' 0 is the no-price signal from CalculaPrecioTarifa, so a tariff that
                        ' truly yields 0 is never written.
                        If precio = CDec(0) Then
                            If log IsNot Nothing Then log.NuevaLinea("** No hay precio: ID:" & idPartida & " - " & linea)
                            Return False
                        End If
                        Dim debeActualizar As Boolean = True
                        If darInfo Then
                            ' Both sides go through A_Decimal, so the stored text and the computed
                            ' Decimal are compared as numbers. An equal price skips the write and
                            ' returns False without asking.
                            If A_Decimal(precio.ToString) = A_Decimal(actual) Then
                                debeActualizar = False
                            Else
                                ' The confirmation is a modal MsgBox, so with darInfo this method
                                ' needs a user present to answer it.
                                If MsgBox("El precio ha cambiado" & vbCrLf & "Anterior: " & actual & vbCrLf & "Calculado:" & precio.ToString & vbCrLf & "¿Desea actualizarlo?", vbYesNo) = vbYes Then
                                    debeActualizar = True
                                Else
                                    debeActualizar = False
                                End If
                            End If
                        End If

                        Try
                            If debeActualizar Then
                                ' Exceptions from the id-based overload, including its liquidated
                                ' and failed-update cases, land in the Catch below and come back
                                ' as False, with the message logged.
                                Return ActualizarPrecio(idPartida, linea, precio, log)
                            Else
                                Return False
                            End If

                        Catch ex As Exception
                            If log IsNot Nothing Then log.NuevaLinea(ex.ToString)
                            Return False
                        End Try

                    End Function

                    ''' <summary>
                    ''' Returns the tariff price for a line, or 0 when the classification, tariff or
                    ''' billing article is missing. Clasificacion is read from its end: an optional
                    ''' +, - or 0 modifier (clasif), the grasa character, an optional modifier
                    ''' (clasCarne), then the conf character. Missing modifiers default to "0". For
                    ''' example, "U+3-" gives conf U, clasCarne +, grasa 3 and clasif -; "R3" gives
                    ''' conf R, grasa 3 and both modifiers "0".
                    ''' </summary>
                    Function CalculaPrecioTarifa(ByVal dr As DataRow, ByVal fechaCalculo As Date, Optional ByVal log As FListaMensajes = Nothing, Optional ByVal darInfo As Boolean = False) As Decimal
                        Dim clasificacion As String = dr("Clasificacion").ToString
                        If clasificacion = "" Then Return CDec(0)
                        Dim clasif As String = ""
                        ' The string needs at least the conf and grasa characters. A shorter value
                        ' makes a Substring call throw, and nothing in this method catches it.
                        Dim grasa As String = clasificacion.Substring(clasificacion.Length - 1)
                        clasificacion = clasificacion.Substring(0, clasificacion.Length - 1)

                        ' A trailing 0 always counts as the modifier, so "R30" gives grasa 3 and
                        ' clasif 0.
                        If grasa <> "+" And grasa <> "-" And grasa <> "0" Then
                        Else
                            clasif = grasa
                            grasa = clasificacion.Substring(clasificacion.Length - 1)
                            clasificacion = clasificacion.Substring(0, clasificacion.Length - 1)
                        End If

                        Dim clasCarne As String = ""
                        Dim conf As String = clasificacion.Substring(clasificacion.Length - 1)
                        clasificacion = clasificacion.Substring(0, clasificacion.Length - 1)
                        If conf <> "+" And conf <> "-" And conf <> "0" Then
                        Else
                            clasCarne = conf
                            conf = clasificacion.Substring(clasificacion.Length - 1)
                            clasificacion = clasificacion.Substring(0, clasificacion.Length - 1)
                        End If

                        Dim id As Integer = _core.dbE.A_Integer(dr("Id"))
                        Dim codTercero As String = _core.Empresa.MatV.Partidas.ValorCampo_s(id, "CodTercero")
                        ' The tariff comes from MV_IdTarifa of the partida's CodTercero, which is
                        ' logged as Proveedor. codTerceroUltExp is only passed on to the lookup
                        ' and used for the plus.
                        Dim prov As String = _core.Empresa.Terceros.ValorCampo(codTercero, "MV_IdTarifa", False).ToString
                        Dim IdTarifa As Integer = _DB.A_Integer(prov)
                        Dim codTerceroUltExp As String = dr("CodTerceroUltimaExpl").ToString
                        If darInfo Then
                            log.NuevaLinea("Clasificación:" & conf & clasCarne & "   Grasa:" & grasa & clasif)
                            log.NuevaLinea("Proveedor:" & codTercero & " " & _core.Empresa.Terceros.DimeNombre(codTercero))
                            log.NuevaLinea("Tarifa:" & IdTarifa)
                            log.NuevaLinea("Ganadero:" & codTerceroUltExp & " " & _core.Empresa.Terceros.DimeNombre(codTerceroUltExp))
                        End If
                        ' IdTarifa 0 ends the lookup with price 0.
                        If IdTarifa = 0 Then
                            If log IsNot Nothing Then log.NuevaLinea("El ganadero " & codTerceroUltExp & " no tiene Tarifa")
                            Return CDec(0)
                        End If
                        Dim pasar As Boolean = False
                        Dim artFact As String = dr("CodArtFact").ToString
                        ' Without CodArtFact there is no article to price, so 0 is returned.
                        If artFact = "" Then
                            If log IsNot Nothing Then log.NuevaLinea("Cód articulo no definido ")
                            Return CDec(0)
                        End If

                        Dim pesoNeto As Decimal = _DB.A_Decimal(dr("PesoNetoConOreo"))
                        Dim edadMesesDias As Decimal = _DB.A_Decimal(dr("EdadMesesDias"))
                        Dim sexo As String = dr("Sexo").ToString
                        Dim raza As String = dr("Raza").ToString
                        Dim tipoClasif As String = dr("TipoClasificacion").ToString
                        Dim clasifInterna As String = dr("ClasifInterna").ToString

                        ' These defaults are applied after the darInfo log above. That log
                        ' therefore shows blank modifiers, while DimePrecioEur receives "0".
                        If clasCarne = "" Then clasCarne = "0"
                        If clasif = "" Then clasif = "0"

                        If darInfo Then
                            log.NuevaLinea("CodArticulo:" & artFact & " " & _core.Empresa.Articulos.DimeNombre(artFact))
                            log.NuevaLinea("Peso:" & Format(pesoNeto))
                            log.NuevaLinea("Edad meses.días:" & edadMesesDias)
                            log.NuevaLinea("Sexo:" & sexo)
                            log.NuevaLinea("Raza:" & raza & " " & _core.Empresa.MatV.Razas.DimeNombre(raza))
                        End If
                        ' pasar starts False and can only change through this call. Every decoded
                        ' piece goes to the tariff lookup, together with the weight,
                        ' EdadMesesDias, sexo, raza and the two classification fields.
                        Dim prec = _core.Empresa.MatV.Tarifas.Precios.DimePrecioEur(IdTarifa, codTercero, codTerceroUltExp,
                                                                                     artFact, conf, clasCarne, grasa, clasif, pesoNeto, edadMesesDias,
                                                                                     sexo, raza, tipoClasif, clasifInterna, fechaCalculo, pasar, log, darInfo)
                        ' When the tariff lookup sets pasar, the MV_Plus of codTerceroUltExp is
                        ' added on top; for example, 4.10 plus 0.15 gives 4.25.
                        If pasar Then
                            Dim plus As Decimal = _DB.A_Decimal(_core.Empresa.Terceros.ValorCampo(codTerceroUltExp, "MV_Plus", False))
                            prec += plus
                            If darInfo Then log.NuevaLinea("Plus:" & plus)
                        End If
                        If darInfo Then log.NuevaLinea("Precio:" & prec)

                        Return prec
                    End Function


                    ''' <summary>
                    ''' Runs the configured events for trigger desencadenador on this line, loading
                    ''' the row only when such events exist. A line that no longer loads is skipped
                    ''' silently, and the result is True in every case.
                    ''' </summary>
                    Function LanzarEvento(ByVal idPartida As Integer, ByVal linea As Integer, ByVal desencadenador As String) As Boolean
                        If Conexion.Eventos_P.ExistenEventos(TipoEvento, desencadenador) Then
                            Dim dr As DataRow = Me.DataRow(idPartida & "," & linea)
                            If dr IsNot Nothing Then
                                Conexion.Eventos_P.EjecutarEvento(TipoEvento, desencadenador, dr)
                            End If
                        End If
                        Return True
                    End Function

                    ''' <summary>
                    ''' These events are raised by the id-based ActualizarPrecio, one before and one
                    ''' after PrecioCompra is written; handlers receive the partida id and the line.
                    ''' </summary>
                    Public Event AntesCambiarPrecio As AntesCambiarPrecioEventHandler
                    Public Event PrecioCambiado As PrecioCambiadoEventHandler

                    ''' <summary>
                    ''' Writes a new PrecioCompra to one line and rederives the amounts, with hooks
                    ''' around the write. Unlike the DataRow overload, it signals a liquidated
                    ''' partida or a failed write by throwing. Order matters: AntesCambiarPrecio and
                    ''' PrecioAntes run before the write, so they see the old row; PrecioCambiado
                    ''' and PrecioDespues run after Calcular, so they see the recomputed amounts.
                    ''' </summary>
                    Public Function ActualizarPrecio(ByVal idPartida As Integer, ByVal linea As Integer, ByVal precio As Decimal, Optional ByVal log As FListaMensajes = Nothing) As Boolean

                        ' añadida comprobación para no modificar precio a partidas liquidadas
                        If _core.Empresa.MatV.Partidas.EstaLiquidadaMatanza(idPartida) Then
                            Throw New Exception("La partida Id=" & idPartida & " ya está liquidada")
                        End If

                        RaiseEvent AntesCambiarPrecio(idPartida, linea)

                        LanzarEvento(idPartida, linea, "PrecioAntes")

                        ' Only PrecioCompra is written. For a line with EsPrecioAlzado = 1 and a
                        ' non-zero weight, Calcular then replaces it with
                        ' ImporteCompra/PesoNetoConOreo, so the given price does not stay on such
                        ' lines.
                        If Actualizar(idPartida, linea, {"PrecioCompra"}, {precio}) Then
                            ' Calcular shows its own errors and its False result is ignored here,
                            ' so the price change still counts as done.
                            Calcular(idPartida, linea)
                            RaiseEvent PrecioCambiado(idPartida, linea)
                            LanzarEvento(idPartida, linea, "PrecioDespues")
                            Return True
                        Else
                            Throw New Exception("Error actualizando precio PartidaId:" & idPartida & " Linea:" & linea)
                        End If

                    End Function

                    ''' <summary>
                    ''' Finds the IdElem of a line by its OrdenMatanza, optionally only among lines
                    ''' whose FechaMatanza falls within the last numeroDias days. Returns "" when
                    ''' nothing matches or the query fails.
                    ''' </summary>
                    Function DimeIdElem(ByVal NumeroMatanza As Integer, Optional ByVal numeroDias As Integer = 0) As String
                        Try
                            Dim SQL As String = "SELECT IdElem FROM " & Tabla
                            SQL += " WHERE OrdenMatanza=" & NumeroMatanza
                            If numeroDias > 0 Then
                                ' GETDATE() minus a number subtracts whole days but keeps the
                                ' current time, so numeroDias 2 means since this moment two days
                                ' ago, not since midnight.
                                SQL += " AND FechaMatanza>=GETDATE()-" & numeroDias.ToString
                            End If
                            ' The newest FechaMatanza comes first, which decides the row when more
                            ' than one line shares the OrdenMatanza.
                            SQL += " ORDER BY FechaMatanza DESC"

                            Dim vv As Object() = _DB.DimeValorCampos(SQL)

                            If vv Is Nothing Then Return ""

                            Return vv(0).ToString

                        Catch ex As Exception
                            MostrarError(ex, "")
                            Return ""
                        End Try

                    End Function

                    ''' <summary>
                    ''' Signature of AntesCambiarPrecio: the partida id and line whose price is
                    ''' about to change.
                    ''' </summary>
                    Public Delegate Sub AntesCambiarPrecioEventHandler(ByVal idPartida As Integer, ByVal linea As Integer)
                    ''' <summary>
                    ''' Signature of PrecioCambiado, which is raised after the write and after
                    ''' Calcular.
                    ''' </summary>
                    Public Delegate Sub PrecioCambiadoEventHandler(ByVal idPartida As Integer, ByVal linea As Integer)
                End Class


            End Class

        End Class

        Partial Public Class __Operaciones
            ''' <summary>
            ''' Core passed in at construction and handed on to ET and to each form opened here.
            ''' </summary>
            Dim _core As __Core

            Dim _ET As __ET
            ''' <summary>
            ''' ET is created on first read with the same core and is then reused on later reads.
            ''' </summary>
            Public ReadOnly Property ET() As __ET
                Get
                    If _ET Is Nothing Then _ET = New __ET(_core)
                    Return _ET
                End Get
            End Property

            Sub New(ByVal core_ As __Core)

                _core = core_
            End Sub


            ''' <summary>
            ''' Opens FrmOpLector modally with an optional first reading and the iniciarMini flag.
            ''' It returns True both when the form closes normally and after an error has been
            ''' shown.
            ''' </summary>
            Function WinPantallaOpLector(Optional ByVal lecturaInicial As String = "", Optional ByVal iniciarMini As Boolean = False) As Boolean
                Try
                    Dim f As New FrmOpLector(_core, lecturaInicial, iniciarMini)
                    f.ShowDialog()
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return True
                End Try
            End Function

            ''' <summary>
            ''' Checks Peso against the article's PESO_MAX and PESO_MIN. For each limit that is 0 on
            ''' the article, it falls back to the PesoMaximo or PesoMinimo configuration value. A
            ''' limit still 0 after that is not enforced, and a weight equal to a limit passes.
            ''' Example: article max 0 and configured 600 means 600 passes and 600.5 fails. An empty
            ''' code, an unknown article or any error gives False; DarMensaje only controls the
            ''' message boxes.
            ''' </summary>
            Function PesoValido(ByVal Peso As Double, ByVal CodArticulo As String, Optional ByVal DarMensaje As Boolean = False) As Boolean
                Try
                    If CodArticulo = "" Then Return False

                    ' The article code goes through PonComillas before it is concatenated into the
                    ' query.
                    Dim vv As Object() = _core.dbE.DimeValorCampos("SELECT PESO_MAX,PESO_MIN FROM ARTICULOS WHERE COD_ARTICULO=" & _core.dbE.SQL.PonComillas(CodArticulo))

                    If vv Is Nothing Then
                        If DarMensaje Then MsgBox("No encontrado el artículo " & CodArticulo)
                        Return False
                    End If

                    Dim pesoMaximo As Double = _core.dbE.A_Double(vv(0))
                    Dim PesoMinimo As Double = _core.dbE.A_Double(vv(1))

                    If pesoMaximo = 0 Then pesoMaximo = _core.ParametroConfiguracion("PesoMaximo").A_Double
                    If PesoMinimo = 0 Then PesoMinimo = _core.ParametroConfiguracion("PesoMinimo").A_Double

                    If pesoMaximo <> 0 Then
                        If Peso > pesoMaximo Then
                            If DarMensaje Then MsgBox("Se ha superado el peso máximo: " & Peso & " > " & pesoMaximo & vbCrLf & "-OPERACION CANCELADA-")
                            Return False
                        End If
                    End If

                    If PesoMinimo <> 0 Then
                        If Peso < PesoMinimo Then
                            If DarMensaje Then MsgBox("No se ha llegado al peso mínimo: " & Peso & " < " & PesoMinimo & vbCrLf & "-OPERACION CANCELADA-")
                            Return False
                        End If
                    End If

                    Return True

                Catch ex As Exception
                    If DarMensaje Then MostrarError(ex, "")
                    Return False
                End Try

            End Function
            ''' <summary>
            ''' Opens FrmValidarEncolado modally; unlike WinPantallaOpLector, it returns False after
            ''' showing an error.
            ''' </summary>
            Function WinPantallaValidarEncolado() As Boolean
                Try

                    Dim f As New FrmValidarEncolado(_core)
                    f.ShowDialog()
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function


        End Class

    End Class
End Class
