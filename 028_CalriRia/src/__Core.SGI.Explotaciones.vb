' Imports farm holdings from the linked SGI server into the local third-party and centre tables,
' and declares the structures, the plant enum and the callback delegates that go with this partial
' class. ImportarExplotaciones reads the non-deleted holdings through OPENQUERY and looks up each
' one's third party by NIF. If the third party is missing, it creates it together with a GN
' centre. If the third party exists, it only adds a GN centre when none is linked to that holding
' code yet. ComprobarPaletsSilo reads palletised orders that have no check date and returns True.
Imports StrExtensiones

Partial Public Class __Core

    ''' <summary>
    ''' Groups country, NRS, date and lot fields into sets that share the suffixes Ori, Nac, Cri,
    ''' Mat and Des, plus a halal flag.
    ''' </summary>
    Structure DatosTrazabilidad
        Dim PaisOri As String
        Dim FechaNac As Date
        Dim PaisCri As String
        Dim PaisMat As String
        Dim NRS_Mat As String
        Dim FechaMat As Date
        Dim LoteMat As String
        Dim PaisDes As String
        Dim NRS_Des As String
        Dim FechaDes As Date
        Dim LoteDes As String
        Dim halal As Boolean
    End Structure

    Partial Public Class __SGI

        ''' <summary>
        ''' FechaEnvasado is held as text while FechaProduccion is a DateTime, so only the
        ''' production date can be compared or formatted as a date.
        ''' </summary>
        Structure LotesBiz
            Dim Lote As String
            Dim CodArticulo As String
            Dim FechaEnvasado As String
            Dim FechaProduccion As DateTime
        End Structure
        ''' <summary>
        ''' Each member is given an explicit number, so the integer behind a name does not change if
        ''' members are reordered or inserted.
        ''' </summary>
        Enum Plantas
            Buñol = 0
            Cheste = 1
            Tarancon = 2
            ' Plants 027 names.
            Tejeria = 3
            Planta = 4
            Granja = 5
        End Enum
        ''' <summary>
        ''' Returns True when every row was processed and False after any exception. CodTercero_
        ''' receives the third-party code only when exactly one holding was read; otherwise it comes
        ''' back empty.
        ''' </summary>
        Public Function ImportarExplotaciones(Optional Explotacion_ As String = vbNullString, Optional MostrarBarraProgreso_ As Boolean = False, Optional ByRef CodTercero_ As String = "") As Boolean
            Dim BarraProgreso As DorraLor.XF_BarraProgreso = Nothing
            Dim SQL As String
            Try
                SQL = ""
                ' OPENQUERY takes the inner statement as a single-quoted literal, so the remote
                ' query is built as text inside that literal and closed at the ORDER BY line.
                SQL = SQL & "SELECT * FROM OPENQUERY(SGI,'SELECT EXP_CEBO_ID, EXP_CEBO_CODIGO, EXP_CEBO_SIMOGAN, " & vbCrLf
                SQL = SQL & "                                    EXP_CEBO_NOMBRE, EXP_CEBO_TITULAR_NIF, EXP_CEBO_TITULAR_NOMBRE, EXP_CEBO_TITULAR_DOMICILIO," & vbCrLf
                SQL = SQL & "                                    EXP_CEBO_PAIS_ID, PAIS_NOMBRE, PAIS_COD_ISO_2, PAIS_COD_ISO_3," & vbCrLf
                SQL = SQL & "                                    PC_PR_ID, PR_NIF" & vbCrLf
                SQL = SQL & "                             FROM EXPLOTACIONES_CEBO " & vbCrLf
                SQL = SQL & "                             LEFT JOIN PAISES ON PAIS_ID = EXP_CEBO_PAIS_ID" & vbCrLf
                SQL = SQL & "                             LEFT JOIN PROVIDER_CENTERS ON EXP_CEBO_PC_ID = PC_ID" & vbCrLf
                SQL = SQL & "                             LEFT JOIN PROVIDERS ON PR_ID = PC_PR_ID" & vbCrLf
                SQL = SQL & "                             WHERE EXP_CEBO_DELETED = 0" & vbCrLf
                ' A Nothing or blank holding code adds no filter, so every non-deleted holding is
                ' imported.
                If Explotacion_ IsNot Nothing AndAlso Explotacion_.Trim <> "" Then
                    SQL = SQL & "                             AND EXP_CEBO_CODIGO = '" & Explotacion_.Replace("'", "''").SQL_EntreComillas & "'" & vbCrLf
                End If
                SQL = SQL & "                             ORDER BY EXP_CEBO_ID')" & vbCrLf
                Dim Datos As DataTable = _core.dbE.DataTable(SQL)

                ' The bar's maximum is the row count, and the counter n advances it once per row.
                If MostrarBarraProgreso_ Then
                    BarraProgreso = New DorraLor.XF_BarraProgreso("Volcando explotaciones a terceros", "", Datos.Rows.Count)
                    BarraProgreso.Show()
                End If

                ' These configuration values bound the range for new third-party codes and give
                ' the starting GN centre code.
                Dim CodTerceroGN As String = _core.ParametroConfiguracion("SgiTerceroInicialGN")
                Dim CodTerceroFinalGN As String = _core.ParametroConfiguracion("SgiTerceroFinalGN")
                Dim CodCentroGN As String = _core.ParametroConfiguracion("SgiCentroInicialGN")
                Dim n As Integer = 0
                For Each dRow As DataRow In Datos.Rows
                    ' Mid(…, 1, len) cuts each value to the width of its target column and returns
                    ' shorter text unchanged; for example, a 25-character NIF keeps its first 20
                    ' characters, uppercased.
                    Dim NIF As String = Mid(_core.dbE.A_Texto(dRow("PR_NIF"), ""), 1, 20).ToUpper
                    Dim Explotacion As String = Mid(_core.dbE.A_Texto(dRow("EXP_CEBO_CODIGO"), ""), 1, 15)
                    Dim Simogan As String = _core.dbE.A_Texto(dRow("EXP_CEBO_SIMOGAN"), "")
                    Dim NombreExplotacion As String = Mid(_core.dbE.A_Texto(dRow("EXP_CEBO_NOMBRE"), ""), 1, 50)
                    Dim ContactoExplotacion As String = Mid(_core.dbE.A_Texto(dRow("EXP_CEBO_TITULAR_NOMBRE"), ""), 1, 30)
                    Dim DireccionExplotacion As String = Mid(_core.dbE.A_Texto(dRow("EXP_CEBO_TITULAR_DOMICILIO"), ""), 1, 200)
                    Dim NombrePais As String = _core.dbE.A_Texto(dRow("PAIS_NOMBRE"), "")
                    Dim CodIso2 As String = Mid(_core.dbE.A_Texto(dRow("PAIS_COD_ISO_2"), ""), 1, 2)
                    Dim CodIso3 As String = Mid(_core.dbE.A_Texto(dRow("PAIS_COD_ISO_3"), ""), 1, 3)

                    ' The key and value arrays start empty and CV_Incrementar grows them in pairs,
                    ' so each key keeps the same index as its value.
                    Dim ClavesTercero As String() = {}
                    Dim ValoresTercero As Object() = {}

                    Dim ClavesCentro As String() = {}
                    Dim ValoresCentro As Object() = {}

                    Dim SQLTercero As String = ""
                    ' The match is made on NIF among third parties whose COD_TIPO_DEFECTO is null;
                    ' rows that have a default type are not considered.
                    SQLTercero = SQLTercero & "NIF=" & NIF.SQL_EntreComillas & vbCrLf
                    SQLTercero = SQLTercero & "AND COD_TIPO_DEFECTO IS NULL"
                    Dim dRowTercero As DataRow = _core.Empresa.Terceros.DataRow_C(SQLTercero)
                    If dRowTercero Is Nothing Then
                        Dim SQLSigTercero As String = ""
                        SQLSigTercero = SQLSigTercero & "COD_TERCERO >= " & CodTerceroGN.SQL_EntreComillas & vbCrLf
                        SQLSigTercero = SQLSigTercero & "AND COD_TERCERO <= " & CodTerceroFinalGN.SQL_EntreComillas & vbCrLf
                        ' The new code is sought only between the configured initial and final
                        ' codes. A result of "000001" is replaced by the configured initial code.
                        Dim CodigoTercero As String = _core.Empresa.Terceros.NuevoCodigo(SQLSigTercero)
                        If CodigoTercero = "000001" Then
                            CodigoTercero = CodTerceroGN
                        End If

                        _core.dbE.CV_Incrementar(ClavesTercero, ValoresTercero, "COD_TERCERO", CodigoTercero)
                        _core.dbE.CV_Incrementar(ClavesTercero, ValoresTercero, "NIF", NIF)
                        _core.dbE.CV_Incrementar(ClavesTercero, ValoresTercero, "NOMBRE", NombreExplotacion)
                        _core.dbE.CV_Incrementar(ClavesTercero, ValoresTercero, "CONTACTO", ContactoExplotacion)
                        _core.dbE.CV_Incrementar(ClavesTercero, ValoresTercero, "DIRECCION", DireccionExplotacion)
                        _core.dbE.CV_Incrementar(ClavesTercero, ValoresTercero, "COD_PAIS", CodIso3)
                        _core.dbE.CV_Incrementar(ClavesTercero, ValoresTercero, "SITUACION", "A")
                        ' The third party is inserted before its centre, because the centre's
                        ' next-code lookup and its COD_TERCERO refer to the code created here.
                        _core.Empresa.Terceros.Nuevo(ClavesTercero, ValoresTercero)

                        Dim SQLSigCentro As String = ""
                        SQLSigCentro = SQLSigCentro & "COD_TERCERO=" & CodigoTercero.SQL_EntreComillas
                        ' The same "000001" rule applies to centres, falling back to the
                        ' configured initial centre code.
                        Dim CodigoCentro As String = _core.Empresa.Centros.NuevoCodigo(SQLSigCentro)
                        If CodigoCentro = "000001" Then
                            CodigoCentro = CodCentroGN
                        End If

                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_TERCERO", CodigoTercero)
                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_CENTRO", CodigoCentro)
                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_TIPO", "GN")
                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "NOMBRE", NombreExplotacion)
                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "CONTACTO", ContactoExplotacion)
                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "DIRECCION", DireccionExplotacion)
                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_PAIS", CodIso3)
                        _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "EXPLOTACION", Explotacion)
                        _core.Empresa.Centros.Nuevo(ClavesCentro, ValoresCentro)

                        ' This is overwritten on every row; the row-count check after the loop
                        ' decides whether it is kept.
                        CodTercero_ = CodigoTercero
                    Else
                        ' For an existing third party, a centre is added only if no GN centre
                        ' already carries this holding code, so re-running the import does not
                        ' duplicate centres.
                        Dim CodTercero As String = _core.dbE.A_Texto(dRowTercero("COD_TERCERO"), "")
                        Dim SQLCentros As String = ""
                        SQLCentros = SQLCentros & "COD_TERCERO=" & CodTercero.SQL_EntreComillas & vbCrLf
                        SQLCentros = SQLCentros & "AND COD_TIPO=" & "GN".SQL_EntreComillas & vbCrLf
                        SQLCentros = SQLCentros & "AND EXPLOTACION=" & Explotacion.SQL_EntreComillas
                        Dim dRowCentro As DataRow = _core.Empresa.Centros.DataRow_C(SQLCentros)
                        If dRowCentro Is Nothing Then
                            Dim SQLSigCentro As String = ""
                            SQLSigCentro = SQLSigCentro & "COD_TERCERO=" & CodTercero.SQL_EntreComillas & vbCrLf
                            ' Only centres with numeric codes are taken into account. The first
                            ' row of the descending sort is treated as the highest code and passed
                            ' to STR_IncrementaCodigo. With no numeric centre, the configured
                            ' initial code is used.
                            SQLSigCentro = SQLSigCentro & "AND ISNUMERIC(COD_CENTRO) = 1"
                            Dim CodigoCentro As String = CodCentroGN
                            Dim Centros As DataTable = _core.Empresa.Centros.DataTable_CodigoNombre(SQLSigCentro, "COD_CENTRO DESC")
                            If Centros IsNot Nothing AndAlso Centros.Rows.Count > 0 Then
                                Dim dMaxRow As DataRow = Centros.Rows(0)
                                CodigoCentro = dMaxRow("COD_CENTRO").ToString.STR_IncrementaCodigo
                            End If

                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_TERCERO", CodTercero)
                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_CENTRO", CodigoCentro)
                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_TIPO", "GN")
                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "NOMBRE", NombreExplotacion)
                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "CONTACTO", ContactoExplotacion)
                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "DIRECCION", DireccionExplotacion)
                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "COD_PAIS", CodIso3)
                            _core.dbE.CV_Incrementar(ClavesCentro, ValoresCentro, "EXPLOTACION", Explotacion)
                            _core.Empresa.Centros.Nuevo(ClavesCentro, ValoresCentro)
                        End If
                        CodTercero_ = CodTercero
                    End If
                    n = n + 1
                    If MostrarBarraProgreso_ Then
                        BarraProgreso.Valor(n, "NULL")
                    End If
                Next

                If MostrarBarraProgreso_ Then
                    BarraProgreso.Close()
                End If

                ' With zero rows, or with several, the code is cleared; a single-holding import
                ' returns that holding's third-party code.
                If Datos.Rows.Count <> 1 Then CodTercero_ = ""
                Return True
            Catch ex As Exception
                ' BarraProgreso can still be Nothing if the failure happened before it was
                ' created. The inner Try keeps an error from Close from hiding the original
                ' exception, which is reported below.
                Try
                    If MostrarBarraProgreso_ Then
                        BarraProgreso.Close()
                    End If
                Catch
                End Try
                CodTercero_ = ""
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Both ByRef outputs are reset on entry. The query selects orders that have a palletising
        ''' date but no check date, ordered by SSCC, and an empty or missing result returns True at
        ''' once.
        ''' </summary>
        Function ComprobarPaletsSilo(Optional ByRef nPaletsProcesados As Integer = 0, Optional ByRef respError As String = "") As Boolean
            respError = ""
            nPaletsProcesados = 0
            Dim sqlBizSGI As String = "SELECT SSCO_STR_SSCC,SSCO_SGI_CAJAS_PALET,SSCO_SGI_FECHA_PALETIZADO"
            sqlBizSGI = sqlBizSGI & " FROM STR_SGI_CLAS_ORDERS"
            sqlBizSGI = sqlBizSGI & " WHERE SSCO_STR_FECHA_CHECK IS NULL AND SSCO_SGI_FECHA_PALETIZADO IS NOT NULL"
            sqlBizSGI = sqlBizSGI & " ORDER BY SSCO_STR_SSCC"
            Dim rows As DataTable = db.DataTable(sqlBizSGI)
            If rows Is Nothing OrElse rows.Rows.Count = 0 Then Return True

            For Each row As DataRow In rows.Rows
                ' The items are read by position, so they must follow the SELECT column order:
                ' SSCC, boxes per pallet, palletising date. The IS NOT NULL filter keeps CDate
                ' from receiving a null date.
                Dim palet As String = row.Item(0).ToString
                Dim bultos As Integer = db.A_Integer(row.Item(1))
                Dim fecha As DateTime = CDate(row.Item(2))
            Next

            Return True
        End Function
        Private Function GenerarPaletAut(idPalet As Integer) As Boolean
            Return True
        End Function
    End Class

    ''' <summary>
    ''' These delegate types fix the signatures of Boolean-returning callbacks. FormPadre is passed
    ''' ByRef, so the called function can replace the caller's form reference.
    ''' </summary>
    Public Delegate Function WinNuevoPedido(EsCompra As Boolean, ByRef FormPadre As Form, CodTercero As String, Fecha As String) As Boolean
    Public Delegate Function WinPantallaOperacionesLector(lecturaInicial As String) As Boolean
    Public Delegate Function WinPantallaPesajePalet(sscc As String) As Boolean
    Public Delegate Function WinPantallaReagrupaciones() As Boolean
End Class
