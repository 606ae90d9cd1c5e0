' Records finished-product (PT) elements in the company PT table and supports grouped weighing by
' counting elements that share an initial ID. GrabarProductoTerminado checks the article's weight
' limits, fills one INSERT column by column and runs it. It returns the new element ID on success
' and an empty string on any rejection or failure. ObsDesglose loads the TbDesgloseObs table of
' predefined observations into a combo box or an editable grid. Agrupacion counts the rows under
' an ID_INICIAL whose PESO_BRUTO is zero or non-zero, either across a despiece's final children or
' directly.
Imports SL.SQL
Imports StrExtensiones
Imports SL
Imports SW
Imports DBH = SL.Datos.Fecha
Imports CalriRia.Elementos
Imports StrProduccion
Imports NorsaNia
Imports StrSincro
Imports DorraLor.__Cons
Imports CalriRia.Ubicaciones
Imports DevExpress.XtraEditors
Imports StrGeneradorArchivos
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DorraLor
Imports DevExpress.XtraBars.Ribbon
Imports CalriRia
Imports DevExpress.XtraEditors.Repository
Imports StrPrint
Imports PelvoTra
Imports StrVNC
Imports DrameZa
Imports StrMenuDesign
Imports DevExpress.XtraGrid
Imports DevExpress.Export
Imports StrVoz

Namespace StrTrazabilidad
Partial Friend Class Elemento

    Partial Public Class PT

        ''' <summary>
        ''' Holds whether the RedondearTara configuration value is non-zero. It is filled on the
        ''' first call to GrabarProductoTerminado and then kept for the life of the process.
        ''' </summary>
        Private Shared EmpresaRedondearTara As Boolean
        ''' <summary>
        ''' Flags that EmpresaRedondearTara has already been loaded, so the configuration is read
        ''' only once.
        ''' </summary>
        Private Shared EmpresaRedondearTaraLeido As Boolean

        ''' <summary>
        ''' Returns the element ID on success and "" otherwise. Of the ByRef arguments, the caller
        ''' sees changes to FechaVenta (converted or blanked), CodCorto (counter value), Familia
        ''' (taken from the article) and fechaPref (default preferred date). With OmitirMensajes
        ''' set, the validation and insert-failure messages are suppressed, but the exception
        ''' handler still shows its message.
        ''' </summary>
        Public Shared Function GrabarProductoTerminado(Fecha As Date, CodArticulo As String, Tara As Double, Bruto As Double, NElem As Integer,
                                     Optional ByRef Lote As Integer = 0, Optional ByRef CodPalet As String = "", Optional ByRef CodUbicacion As String = "", Optional ByRef CodTrazab As String = "",
                                     Optional ByRef CodPedido As String = "", Optional ByRef CodVenta As String = "", Optional ByRef FechaVenta As String = "",
                                     Optional ByRef PrecioVenta As Double = 0, Optional ByRef PrecioAlmacen As Double = 0,
                                     Optional ByRef CodigoDado As String = "", Optional ByRef Marca As String = "", Optional ByRef TipoTercero As String = "",
                                     Optional ByRef Tercero As String = "", Optional ByRef Centro As String = "",
                                     Optional ByRef Lote2 As String = "", Optional ByRef FechaMatanza As String = "", Optional ByRef NAnimal As Integer = 0,
                                     Optional ByRef Serie As String = "", Optional ByRef Crotal As String = "", Optional ByRef Operario As String = "",
                                     Optional ByRef PaisOrigen As String = "", Optional ByRef TipoArticulo As String = "",
                                     Optional ByRef CodCorto As String = "", Optional ByRef Familia As String = "", Optional ByRef Parte As String = "",
                                     Optional ByRef OmitirMensajes As Boolean = False, Optional ByRef IdOrigen As String = "", Optional FechaCaducidad As Date = Nothing, Optional ByRef Estado As String = "",
                                     Optional ByRef TaraUd As Double = 0, Optional ByRef TaraPalet As Double = 0, Optional ByRef PaisCri As String = "", Optional ByRef NrsMat As String = "", Optional ByRef PaisDespiece As String = "", Optional ByRef NRS_Sala As String = "",
                                     Optional ByRef PaisMatanza As String = "", Optional ByRef CodTicket As String = "", Optional ByRef EtiEan13 As String = "", Optional ByRef fechaPref As Date = Nothing,
                                     Optional ByRef ContEt As Integer = 0, Optional ByRef Clasificacion As String = "", Optional ByRef Provisional As Boolean = False) As String
            ' Shelf-life figures filled by DimeCaducidades, used only when no FechaCaducidad is
            ' passed.
            Dim Q_Caducidad, Q_Preferente, Q_SemanasIMD As Integer
            Try
                ' Both statements after Then belong to the single-line If, so the cache flag is
                ' set only together with the first read.
                If Not EmpresaRedondearTaraLeido Then EmpresaRedondearTara = ST.Core.ParametroConfiguracion("RedondearTara").A_Double <> 0 : EmpresaRedondearTaraLeido = True
                If Not IsDate(Fecha) Then MsgBox("Fecha incorrecta") : Return ""
                ' Article codes are cut to seven characters and trimmed, so "ABC12345" is stored
                ' as "ABC1234".
                If Len(CodArticulo) > 7 Then CodArticulo = Trim(Left(CodArticulo, 7))
                Dim IdElem As String
                ' A CodigoDado supplied by the caller replaces the generated ID. A repeated value
                ' is reported only after the INSERT fails, by the duplicate check further down.
                If CodigoDado = "" Then IdElem = ST.Core.Empresa.ProduccionElementos.NuevoIdElemento(ST.Core.Empresa.TablaPT) Else IdElem = CodigoDado

                ' FechaVenta comes back to the caller as a date-only database literal, or as ""
                ' when it does not parse, so the FECHA_VENTA column can be filled unconditionally.
                If IsDate(FechaVenta) Then FechaVenta = Sesion.Db.SQL.A_Fecha(CDate(FechaVenta), False) Else FechaVenta = ""
                ' When PTGrabarCodAlmacen is on and no short code was given, the next value of the
                ' alphanumeric counter "XX" is consumed for this element.
                If ST.Core.ParametroConfiguracion("PTGrabarCodAlmacen").A_Integer <> 0 And CodCorto = "" Then CodCorto = ST.Core.Empresa.Contadores.DimeContadorAlfa("XX")
                Dim Sql As String = "SELECT FAMILIA,PESO_MAX,PESO_MIN FROM ARTICULOS"
                Sql &= " WHERE COD_ARTICULO=" & CodArticulo.SQL_EntreComillas("'")
                ' If the article is not found, the family default and both weight checks are
                ' skipped; an invalid article is then reported only if the INSERT fails.
                Dim sqlret() As Object = Sesion.Db.DimeValorCampos(Sql)
                If sqlret IsNot Nothing Then
                    If Familia = "" Then Familia = sqlret(0).ToString
                    Dim Peso, PesoMax, PesoMin As Double
                    ' Limits apply to the net weight. For example, Bruto 12.5 and Tara 0.5 give
                    ' 12, which is rejected when PesoMax is 10.
                    Peso = Bruto - Tara
                    PesoMax = Sesion.Db.A_Double(sqlret(1))
                    ' An article limit of 0 falls back to the company-wide parameter. A limit
                    ' still 0 after the fallback disables that check.
                    If PesoMax = 0 Then PesoMax = ST.Core.ParametroConfiguracion("PesoMaximo").A_Double
                    PesoMin = Sesion.Db.A_Double(sqlret(2))
                    If PesoMin = 0 Then PesoMin = ST.Core.ParametroConfiguracion("PesoMinimo").A_Double
                    If PesoMax <> 0 Then
                        If Peso > PesoMax Then
                            If Not OmitirMensajes Then MsgBox("Se ha superado el peso máximo: " & Peso & " > " & PesoMax & vbNewLine & "-OPERACION CANCELADA-")
                            Return ""
                        End If
                    End If
                    If PesoMin <> 0 Then
                        If Peso < PesoMin Then
                            If Not OmitirMensajes Then MsgBox("No se ha llegado al peso mínimo: " & Peso & " < " & PesoMin & vbNewLine & "-OPERACION CANCELADA-")
                            Return ""
                        End If
                    End If
                End If

                Dim FechaSoloHH As String
                Dim FechaSoloFecha As String
                Dim SQL_INSERT As String
                ' FECHA_SH always holds the date alone. FECHA includes the time only when
                ' PTRegistrarHoras is on, so grouping by day should use FECHA_SH.
                FechaSoloFecha = Sesion.Db.SQL.A_Fecha(Fecha, False)
                If ST.Core.ParametroConfiguracion("PTRegistrarHoras").A_Integer <> 0 Then
                    FechaSoloHH = Sesion.Db.SQL.A_Fecha(Fecha, True)
                Else
                    FechaSoloHH = Sesion.Db.SQL.A_Fecha(Fecha, False)
                End If

                ' Starts from an empty column and value list. Each ColocarCampoINSERT call adds
                ' one column; its last argument is True for text values and False for values
                ' already formatted by A_Numero, A_Fecha or Format.
                SQL_INSERT = "INSERT INTO " & ST.Core.Empresa.TablaPT & "() VALUES ()"

                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "ID", IdElem, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FECHA", FechaSoloHH, False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FECHA_SH", FechaSoloFecha, False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "SEMANA", Format(DBH.Semana(Fecha), ""), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "DIA_SEMANA", DBH.DiaSemanaLetra(Fecha), True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "DIA_SEMANA_N", Format(DBH.DiaSemanaNumero(Fecha), ""), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_ARTICULO", CodArticulo, True)
                ' Rounding goes through the text form given by FormatoPeso. With a two-decimal
                ' format, for example, a tara of 0.4567 is stored as 0.46.
                If ST.Core.ParametroConfiguracion("RedondearTara").A_Integer <> 0 Then
                    SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "TARA", Sesion.Db.SQL.A_Numero(Format(Tara, ST.Core.FormatoPeso).A_Double), False)
                Else
                    SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "TARA", Sesion.Db.SQL.A_Numero(Tara), False)
                End If

                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PESO_BRUTO", Sesion.Db.SQL.A_Numero(Bruto), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "N_ELEM", Sesion.Db.SQL.A_Numero(CDbl(NElem)), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "LOTE", Format(Lote, ""), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_PALET", CodPalet, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_UBICACION", CodUbicacion, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_TRAZAB", CodTrazab, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_PEDIDO", CodPedido, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_VENTA", CodVenta, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FECHA_VENTA", FechaVenta, False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PrecioVenta", Sesion.Db.SQL.A_Numero(PrecioVenta), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PRECIO_ALMACEN", Sesion.Db.SQL.A_Numero(PrecioAlmacen), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "MARCA", Marca, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "TIPO_TERCERO", TipoTercero, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "TERCERO", Tercero, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "CENTRO", Centro, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "LOTE2", Lote2, True)
                ' FECHA_MATANZA is written only when the text parses as a date; otherwise the
                ' column is left out and gets the table default.
                If IsDate(FechaMatanza) Then SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FECHA_MATANZA", Sesion.Db.SQL.A_Fecha(CDate(FechaMatanza), False), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "N_ANIMAL", Sesion.Db.SQL.A_Numero(CDbl(NAnimal)), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "SERIE_PR", Serie, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "CROTAL", Crotal, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "OPERARIO", Operario, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PAIS_ORIGEN", PaisOrigen, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "TIPO_ARTICULO", TipoArticulo, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_CORTO", CodCorto, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FAMILIA", Familia, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PARTE", Parte, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "ID_ORIGEN", IdOrigen, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "USUARIO", ST.Core.Identificacion.Usuario.Codigo, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FECHA_CREA", Sesion.Db.SQL.A_Fecha(Now, True), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "TARA_UD", Sesion.Db.SQL.A_Numero(TaraUd), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "TARA_PALET", Sesion.Db.SQL.A_Numero(TaraPalet), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PAIS_CRIANZA", PaisCri, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "NRS_MATADERO", NrsMat, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PAIS_DESPIECE", PaisDespiece, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "NRS_SALA", NRS_Sala, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "PAIS_MATANZA", PaisMatanza, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "COD_TICKET", CodTicket, True)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "ETI_EAN13", EtiEan13, True)
                ' Format with an empty pattern writes the integer as plain text without
                ' separators.
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "Cont_ET", Format(ContEt, ""), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "CLASIFICACION", Clasificacion, True)
                ' CInt(True) is -1 in Visual Basic, so Math.Abs turns the flag into 1, or 0 for
                ' False.
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "Provisional", Math.Abs(CInt(Provisional)).ToString, False)

                ' A Date left as Nothing has year 1, so any year before 1960 means "not supplied"
                ' and the expiry is derived from the article's figures.
                If FechaCaducidad.Year < 1960 Then
                    ST.Core.Empresa.Articulos.DimeCaducidades(CodArticulo, CodVenta, Q_Caducidad, Q_SemanasIMD, Q_Preferente)
                    ' Estado "C", in any letter case, adds Q_SemanasIMD as months. Any other state
                    ' adds Q_Caducidad days; for example, 7 puts FECHA_CAD seven days after Fecha.
                    ' Only in that branch does a missing fechaPref get Q_Preferente days.
                    If UCase(Estado) = "C" Then
                        FechaCaducidad = DateAdd(DateInterval.Month, Q_SemanasIMD, Fecha)
                    Else
                        FechaCaducidad = DateAdd(DateInterval.Day, Q_Caducidad, Fecha)
                        If fechaPref.Year < 1960 Then fechaPref = DateAdd(DateInterval.Day, Q_Preferente, Fecha)
                    End If
                End If
                ' Dates are written only when their year is after 1960. A date that falls in 1960
                ' itself is neither recalculated nor written.
                If FechaCaducidad.Year > 1960 Then SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FECHA_CAD", Sesion.Db.SQL.A_Fecha(FechaCaducidad, False), False)
                If fechaPref.Year > 1960 Then SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "FECHA_PREF", Sesion.Db.SQL.A_Fecha(fechaPref, False), False)
                SQL_INSERT = Sesion.Db.SQL.ColocarCampoINSERT(SQL_INSERT, "ESTADO", Estado, True)

                ' A non-zero result from EjecutarSql counts as success. The checks that follow
                ' only decide which message to show before returning "".
                If Sesion.Db.EjecutarSql(SQL_INSERT, False) <> 0 Then Return IdElem
                ' An unknown article name is reported first, then an existing ID, and otherwise
                ' the full statement is shown to help diagnose the failure.
                If ST.Core.Empresa.Articulos.DimeNombre(CodArticulo) = "" Then
                    If Not OmitirMensajes Then MsgBox("ARTICULO INCORRECTO " & CodArticulo)
                Else
                    If ST.Core.Empresa.ProduccionElementos.Existe(IdElem, ST.Core.Empresa.TablaPT, "", "", False, True) Then
                        If Not OmitirMensajes Then MsgBox("EL ID '" & IdElem & "' YA EXISTE.")
                    Else
                        If Not OmitirMensajes Then MsgBox("ERROR AL GRABAR PRODUCTO TERMINADO " & IdElem & vbNewLine & SQL_INSERT)
                    End If
                End If
                Return ""
            Catch ex As Exception
                ' Any exception during validation or the insert leaves the element unrecorded and
                ' returns "".
                MsgBox("Error grabando producto terminado." & vbNewLine & Err.Number & ": " & Err.Description)
                Return ""
            End Try
        End Function

    End Class

    Public Class ObsDesglose
        ''' <summary>
        ''' Fills the combo with code and description, ordered by Orden and then by code. It returns
        ''' what Combo_Rellenar returns, or False after an exception has been shown.
        ''' </summary>
        Public Shared Function RellenaCombo(Combo As ComboBox) As Boolean
            Try
                Dim Sql As String = "SELECT ObsDesglose,Descripcion FROM TbDesgloseObs ORDER BY Orden,ObsDesglose"
                Return Sesion.Db.Combo_Rellenar(Sql, Combo, 6, True)
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Opens FGrDatos on every column of TbDesgloseObs so the predefined observations can be
        ''' maintained. It returns True once the form call comes back.
        ''' </summary>
        Public Shared Function Mantenimiento() As Boolean
            Try
                Dim Sql As String = "SELECT * FROM TbDesgloseObs ORDER BY Orden,ObsDesglose"
                Dim Frm As New FGrDatos()
                Frm.MostrarLista(Sesion.Db, Sql, "Observaciones predefinidas en desglose de pesadas", False, True, True, False, True, Nothing)
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
    End Class

    Public Class Agrupacion
        ''' <summary>
        ''' Counts the final children of the despiece for CodArticuloGrupo that still have no weight
        ''' under IdInicial. The IDs of the children that already have a weight are returned in Ids.
        ''' It returns -1 when the children cannot be resolved or an error occurs, so 0 always means
        ''' nothing is pending.
        ''' </summary>
        Public Shared Function NumeroElementosPendientesAsignarPesoEnGrupoDespiece(IdInicial As String, Despiece As String, CodArticuloGrupo As String,
                                Optional Tabla As String = "", Optional ByRef Ids As String = "", Optional ByRef NivelesHijos As Integer = 0) As Integer
            Try
                ' Without an explicit table, the reception elements table chosen by Elemento.Tabla
                ' is used.
                If Tabla = "" Then Tabla = Elemento.Tabla(False, "ELEM_RECEPCION")
                ' NivelesHijos is passed through by reference to DimeHijosFinales together with
                ' the despiece and group article.
                Dim DtHijos As DataTable = StrT.Datos.Articulos.Despieces.DimeHijosFinales(Despiece, CodArticuloGrupo, NivelesHijos)
                If DtHijos Is Nothing Then Return -1
                Dim Sql As String
                Dim NumElem As Integer = 0
                ' Each child article is looked up once. A child with no row under IdInicial is
                ' neither counted nor listed.
                For Each Drw As DataRow In DtHijos.Rows
                    Dim CodHijo As String = Drw(0).ToString
                    Sql = "SELECT ID,PESO_BRUTO FROM " & Tabla
                    Sql &= " WHERE ID_INICIAL=" & Sesion.Db.SQL.PonComillas(IdInicial)
                    Sql &= " AND Cod_Articulo=" & Sesion.Db.SQL.PonComillas(CodHijo)
                    Dim sqlret() As Object = Sesion.Db.DimeValorCampos(Sql)
                    If sqlret IsNot Nothing Then
                        Dim Peso As Double = Sesion.Db.A_Double(sqlret(1))
                        ' Weights within 1e-8 of zero count as pending, which absorbs
                        ' floating-point residue. Weighed IDs are joined with a leading ";"
                        ' separator.
                        If Math.Abs(Peso) < 0.00000001 Then NumElem += 1 Else Ids &= ";" & sqlret(0).ToString
                    End If
                Next
                ' Removes the leading separator, so ";A1;A2" becomes "A1;A2".
                If Ids <> "" Then Ids = Ids.Substring(1)
                Return NumElem
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Counts the elements under IdInicial whose PESO_BRUTO is non-zero, optionally limited to
        ''' one CodArticuloCaja. It returns 0 when no row comes back or after an exception has been
        ''' shown.
        ''' </summary>
        Public Shared Function NumeroElementosPesoAsignado(IdInicial As String, Optional CodArticuloCaja As String = "", Optional Tabla As String = "") As Integer
            Dim sql As String
            Try
                ' Uses the same default reception table as the despiece count, so the figures line
                ' up when no table is given.
                If Tabla = "" Then Tabla = Elemento.Tabla(False, "ELEM_RECEPCION")
                sql = "SELECT COUNT(ID) FROM " & Tabla
                sql &= " WHERE ID_INICIAL=" & Sesion.Db.SQL.PonComillas(IdInicial)
                If CodArticuloCaja <> "" Then sql &= " AND CodArticuloCaja=" & Sesion.Db.SQL.PonComillas(CodArticuloCaja)
                sql &= " AND PESO_BRUTO<>0"
                Dim Ret() As Object = Sesion.Db.DimeValorCampos(sql)
                If Ret IsNot Nothing Then Return Sesion.Db.A_Integer(Ret(0))
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Mirror of NumeroElementosPesoAsignado that counts PESO_BRUTO equal to zero. The two
        ''' results together cover every row for the same IdInicial and filter.
        ''' </summary>
        Public Shared Function NumeroElementosPendientesAsignarPeso(IdInicial As String, Optional CodArticuloCaja As String = "", Optional Tabla As String = "") As Integer
            Dim sql As String
            Try
                If Tabla = "" Then Tabla = Elemento.Tabla(False, "ELEM_RECEPCION")
                sql = "SELECT COUNT(ID) FROM " & Tabla
                sql &= " WHERE ID_INICIAL=" & Sesion.Db.SQL.PonComillas(IdInicial)
                If CodArticuloCaja <> "" Then sql &= " AND CodArticuloCaja=" & Sesion.Db.SQL.PonComillas(CodArticuloCaja)
                ' Unlike the despiece count, this uses an exact zero comparison in SQL rather than
                ' a tolerance.
                sql &= " AND PESO_BRUTO=0"
                Dim Ret() As Object = Sesion.Db.DimeValorCampos(sql)
                If Ret IsNot Nothing Then Return Sesion.Db.A_Integer(Ret(0))
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function

    End Class


End Class


End Namespace
