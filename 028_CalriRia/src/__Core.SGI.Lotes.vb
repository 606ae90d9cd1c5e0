' Declares traceability batches into the STR_SGI_BATCHES_BUFFER table and looks up batch data:
' origin countries, NRS numbers, and production, packing and slaughter dates. The data comes from
' the company database, SGI views and the BIZ_HISTORIAL labelling history. DeclararLoteStr(id)
' reads a production element row and hands its values to the overload that does the insert.
' DimeDatosLote and DimeFechaEnvasadoBiz keep their last results in private fields, so repeated
' calls for the same batch skip the database. DimeLote and DimeLoteEnvasado return the most recent
' batch printed today by a given labeller for an article.
Imports StrConfig
Imports System.Runtime.InteropServices
Imports DorraLor
Imports StrExtensiones.Extensiones
Imports DevExpress.XtraEditors
Imports NorsaNia
Imports StrControles
Imports DevExpress.XtraBars.Docking
Imports StrPrint
Imports StrLib
Imports StrAuth
Imports StrGeneradorArchivos
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports StrTextExtractor
Imports SL.Datos
Imports SL.Sistema
Imports System.Windows.Forms

''' <summary>
''' Classe principal del core de traza
''' </summary>
''' <remarks></remarks>
Partial Public Class __Core
    Partial Public Class __SGI
        ''' <summary>
        ''' Last lote/parent pair that the overload of DeclararLoteStr inserted or found already
        ''' present. Because VB compares Nothing equal to "", a first call with empty lote and
        ''' parent matches these unset fields and returns True without touching the database.
        ''' </summary>
        Private loteAnteriorStr_Lote As String
        Private loteAnteriorStr_Padre As String
        ''' <summary>
        ''' One-entry cache for DimeDatosLote, keyed by the normalized lote plus the codArticulo the
        ''' caller passed. It is written only when a lookup finds a row.
        ''' </summary>
        Private loteAnterior_Lote As String
        Private loteAnterior_codArticulo As String
        Private loteAnterior_fechaProduccion As DateTime
        Private loteAnterior_fechaEnvasado As DateTime
        Private loteAnterior_PaisOri As String
        Private loteAnterior_PaisCri As String
        Private loteAnterior_PaisMat As String
        Private loteAnterior_PaisDes As String
        Private loteAnterior_NRS_Mat As String
        Private loteAnterior_NRS_Des As String
        Private loteAnterior_fechaSacrificio As String

#Region "LOTES DECLARADOS EN BUFFER"

#Region "BIZERBA - STR PAC"
        ''' <summary>
        ''' Builds the batch declaration from the production element row for id and returns whatever
        ''' the full overload returns. Any exception is shown to the user and gives False.
        ''' </summary>
        Public Function DeclararLoteStr(id As String) As Boolean
            Try
                Dim dr As DataRow = _core.Empresa.ProduccionElementos.DataRow(id)
                Dim codArticulo As String = dr("COD_ARTICULO").ToString
                Dim lote As String = dr("LOTE2ORIGEN").ToString

                ' The production date falls back from FECHA_PROD to FECHAREC. If neither is a date
                ' it is Nothing, which for a Date is DateTime.MinValue, and that value is what
                ' reaches BA_PROD_DATE.
                Dim fechaProd As Date
                If IsDate(dr("FECHA_PROD")) Then
                    fechaProd = CDate(dr("FECHA_PROD"))
                Else
                    If IsDate(dr("FECHAREC")) Then
                        fechaProd = CDate(dr("FECHAREC"))
                    Else
                        fechaProd = Nothing
                    End If
                End If


                Dim fechaSacrificio As String
                If IsDate(dr("FECHA_MATANZA")) Then
                    ' Format with "d" gives the short date of the current culture, so the overload
                    ' later has to parse it back with IsDate/CDate under that same culture.
                    fechaSacrificio = Format(dr("FECHA_MATANZA"), "d")
                Else
                    fechaSacrificio = ""
                End If
                Dim paisOri As String = dr("PAIS_ORIGEN").ToString
                Dim paisCri As String = dr("PAIS_CRIANZA").ToString
                Dim paisSac As String = dr("PAIS_SACRIFICIO").ToString
                Dim paisDes As String = dr("PAIS_DESPIECE").ToString
                Dim nrsSac As String = dr("NRS_MATADERO").ToString
                Dim nrsDes As String = dr("NRS_DESPIECE").ToString
                Dim variante As String = ""
                ' The variant is "HALAL" only when the article's Halal flag is true, otherwise it
                ' is empty.
                If _core.Empresa.Articulos.ValorCampo_bool(codArticulo, "Halal") Then variante = "HALAL"

                ' The parent is passed as "", so the overload's duplicate check matches rows whose
                ' BA_PARENT_ID is empty or NULL.
                Return DeclararLoteStr(lote, "", fechaProd, fechaSacrificio, paisOri, paisCri, paisSac, paisDes, nrsSac, nrsDes, variante)

            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Hay proveedores que a veces no sacan info. de lote, que en teoria debería sacar la info. por 'Buscar'
        ''' </summary>
        ''' <param name="lote">Lote de recepcion</param>
        ''' <param name="fProd">fecha producción. Normalmente será la del lote recepción. Para articulos terminados ECM la del lote despiece</param>
        ''' <param name="paisOri">Pais origen</param>
        ''' <param name="paisCri">Pais crianza</param>
        ''' <param name="paisMat">Pais matadero. (o elaboracion. problemas con el SGI)</param>
        ''' <param name="paisDes">Pais despiece. (opcional)</param>
        ''' <param name="nrsMat">NRS del matadero. (el número que da el matadero a la mercancia). Se usará en el caso de M.P.</param>
        ''' <param name="nrsDes">NRS del sector de despiece.</param>
        ''' <returns></returns>
        ''' <remarks>Se hace porque a veces los proveedores no mandan lote e info</remarks>
        Public Function DeclararLoteStr(lote As String, lotePadre As String, fProd As Date, fMatanza As String, paisOri As String, paisCri As String, paisMat As String, paisDes As String, nrsMat As String, nrsDes As String, variante As String, Optional ByRef yaEstabaDeclarado As Boolean = False) As Boolean
            ' Inserts one buffer row per lote/parent pair. It returns True when the row was
            ' inserted, already existed, or the company is not ECM. It returns False when the
            ' insert fails or an exception occurs.
            Try
                ' For non-ECM companies nothing is written and success is reported, so callers
                ' cannot tell a skip from a real declaration.
                If Not _core.Sistema.Empresa.EsECM Then Return True

                ' Repeating the last successful pair returns True at once, without checking the
                ' table again and without setting yaEstabaDeclarado.
                If lote = loteAnteriorStr_Lote And lotePadre = loteAnteriorStr_Padre Then Return True

                Dim sql As String
                ' The existence check filters on the parent too, so the same lote under a
                ' different parent counts as a new row.
                sql = "SELECT BA_STR_ID FROM STR_SGI_BATCHES_BUFFER WHERE BA_STR_ID=" & lote.SQL_EntreComillas("'")
                If lotePadre = "" Then
                    sql &= " AND (BA_PARENT_ID='' OR BA_PARENT_ID IS NULL)"
                Else
                    sql &= " AND BA_PARENT_ID=" & lotePadre.SQL_EntreComillas("'")

                End If

                Dim dr As DataRow = db.DimeDataRow(sql)
                If IsNothing(dr) Then
                    ' Empty countries default to "ES" before being converted with
                    ' DimeCodigoPais(…, "CodIsoAlfa"). The conversion runs only on the insert
                    ' path, so the "Repe" log line shows the values as received.
                    If paisOri = "" Then paisOri = "ES"
                    If paisCri = "" Then paisCri = "ES"
                    If paisMat = "" Then paisMat = "ES"
                    If paisDes = "" Then paisDes = "ES"
                    paisOri = _core.Empresa.Paises.DimeCodigoPais(paisOri, "CodIsoAlfa")
                    paisCri = _core.Empresa.Paises.DimeCodigoPais(paisCri, "CodIsoAlfa")
                    paisMat = _core.Empresa.Paises.DimeCodigoPais(paisMat, "CodIsoAlfa")
                    paisDes = _core.Empresa.Paises.DimeCodigoPais(paisDes, "CodIsoAlfa")

                    ' campos and valores are positional and must keep the same order and length.
                    ' For example, BA_ISO_2_PAIS_3 takes paisMat because both are the sixth
                    ' element.
                    Dim campos() As String = New String() {"BA_STR_ID", "BA_PROD_DATE", "BA_PARENT_ID", "BA_ISO_2_PAIS_1", "BA_ISO_2_PAIS_2", "BA_ISO_2_PAIS_3", "BA_ISO_2_PAIS_4", "BA_MATADERO", "BA_DESPIECE", "BA_VARIANTE"}
                    Dim valores() As Object = New Object() {lote, fProd, lotePadre, paisOri, paisCri, paisMat, paisDes, nrsMat, nrsDes, variante}
                    ' BA_FSA is appended only when fMatanza parses as a date after the year 2000.
                    ' A short date in the current culture adds the column, while "" or a 1900 date
                    ' leaves it out.
                    If IsDate(fMatanza) AndAlso CDate(fMatanza).Year > 2000 Then SL.__DB.__CV_Incrementar(campos, valores, "BA_FSA", CDate(fMatanza))

                    ' When NuevoRegistro fails, no exception is raised: the "Error" log is written
                    ' and the implicit return value stays False.
                    If db.NuevoRegistro("STR_SGI_BATCHES_BUFFER", campos, valores) Then
                        DeclararLoteStr = True
                        _core.Conexion.Log.Registrar("SGI_LOTE_STR", lote, "Nuevo", _core.Identificacion.Usuario.Codigo, lote & "-Padre:" & lotePadre & "-Fecha:" & Format(fProd, "") & "-Ori:" & paisOri & "-Cri:" & paisCri & "-Mat:" & paisMat & "-" & nrsMat & "-Des:" & paisDes & "-" & nrsDes & "-f.Sacr:" & Format(fMatanza, ""))
                    Else
                        _core.Conexion.Log.Registrar("SGI_LOTE_STR", lote, "Error", _core.Identificacion.Usuario.Codigo, lote & "-Padre:" & lotePadre & "-Fecha:" & Format(fProd, "") & "-Ori:" & paisOri & "-Cri:" & paisCri & "-Mat:" & paisMat & "-" & nrsMat & "-Des:" & paisDes & "-" & nrsDes & "-f.Sacr:" & Format(fMatanza, ""))
                    End If
                Else
                    ' An existing row counts as success: it logs "Repe", returns True and reports
                    ' yaEstabaDeclarado = True through the ByRef argument.
                    _core.Conexion.Log.Registrar("SGI_LOTE_STR", lote, "Repe", _core.Identificacion.Usuario.Codigo, lote & "-Padre:" & lotePadre & "-Fecha:" & Format(fProd, "") & "-Ori:" & paisOri & "-Cri:" & paisCri & "-Mat:" & paisMat & "-" & nrsMat & "-Des:" & paisDes & "-" & nrsDes & "-f.Sacr:" & Format(fMatanza, ""))
                    DeclararLoteStr = True
                    yaEstabaDeclarado = True
                End If

                ' The pair is remembered only on success, so a failed insert is tried again on the
                ' next call with the same values.
                If DeclararLoteStr Then
                    loteAnteriorStr_Lote = lote
                    loteAnteriorStr_Padre = lotePadre
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function
#End Region
#End Region
        ''' <summary>
        ''' A lote is treated as a reception batch when its first character is "7". Substring(0, 1)
        ''' throws on an empty string, so callers must pass at least one character.
        ''' </summary>
        Public Function EsLoteRecepcion(lote As String) As Boolean
            If lote.Substring(0, 1) = "7" Then Return True Else Return False
        End Function
        ''' <summary>
        ''' A lote is accepted as a by-products batch when it has at least nine characters, starts
        ''' with "3" and its first four characters are numeric. The two characters at positions 4–5
        ''' are then checked as a two-digit year against the current one.
        ''' </summary>
        Public Function EsLoteDespojos(lote As String) As Boolean
            If lote.Length < 9 Then Return False
            If lote.Substring(0, 1) <> "3" Then Return False
            If Not IsNumeric(lote.Substring(0, 4)) Then Return False

            '20230525El código del lote de despojos tiene año y semana seguido del numero correlativo de secuencia.
            'El programa se acaba usando antes con añadir 9999 (hasta ese número). De modo que en 2033 podrian surgir superposiciones.
            'Sin usar ese numero de fabricacion tampoco podemos discernir el año del producto real: puede ser declarado en 2022 en un lote con codigo de 2032.
            'Así pues aquí lo que vamos a controlar es si la trazabilidad del producto que teoricamente sería en 2032.
            'Para discernirlo del actual, pillamos solo 2 digitos de año, de modo que pueda valer hasta el 2099. Se conideraría como del año 2099 y se rechazaria como válido.
            'Solo podra valer para el año que acaba de ocurrir o el que empieza a corto plazo (pongo un año de gracia)
            Const AÑOS_GRACIA = 1
            ' Worked case: if Format(Now, "yy") is "25", then "312324001" gives "24" and passes,
            ' because 25 − 24 = 1 is not greater than AÑOS_GRACIA and 24 ≤ 25. "312323001" fails
            ' the first test (difference 2), and "312326001" fails the second test because it is a
            ' future year.
            Dim lote_anyo As String = Format(Now, "yy")
            Dim lote_semana As String = lote.Substring(4, 2)
            If lote_anyo.A_Integer - lote_semana.A_Integer > AÑOS_GRACIA Then Return False
            If lote_semana.A_Integer > lote_anyo.A_Integer Then Return False

            Return True
        End Function
        ''' <summary>
        ''' Append-only cache for DimeFechaEnvasadoBiz, searched linearly by lote and article.
        ''' Entries are never removed, and the first entry is written at index 1.
        ''' </summary>
        Private lotes() As LotesBiz

        ''' <summary>
        ''' Llamada directa a la base de datos del sgi.
        ''' </summary>
        ''' <param name="lote">Lote a rescatar</param>
        ''' <param name="fechaProduccion">Fecha de producción. Si solo se indica el lote y el código resulta que los diferentes envases empiezan con diferentes fechas de producción, podria dar errores</param>
        ''' <returns>True si se han encontrado los datos del lote</returns>
        ''' <remarks></remarks>
        Public Function DimeDatosLote(lote As String, Optional ByRef codArticulo As String = "", Optional ByRef fechaProduccion As Date = #12:00:00 AM#, Optional ByRef PaisOri As String = "", Optional ByRef PaisCri As String = "", Optional ByRef PaisMat As String = "", Optional ByRef NRS_Mat As String = "", Optional ByRef PaisDes As String = "", Optional ByRef NRS_Des As String = "", Optional ByRef fechaSacrificio As String = "", Optional ByRef fechaEnvasado As Date = #12:00:00 AM#) As Boolean
            ' Fills the ByRef outputs from the first source that returns a row. By-products and
            ' reception batches read ELEM_RECEPCION, and other batches read P_OrdenProd, both
            ' through _core.dbE. After that it tries the VW_BATCH_TRZ_INFO view through db, then
            ' VW_BATCH_INFO filtered by article.
            Try
                If lote = "" Then Return False
                ' The lote is trimmed and upper-cased before use, so the cache key and every query
                ' see the normalized value; a lote made only of spaces returns False.
                lote = lote.Trim.ToUpper
                If lote = "" Then Return False
                If db Is Nothing Then Return False
                ' A cache hit needs both the same lote and the same codArticulo passed in. All
                ' outputs are then overwritten with the cached values, including ones the caller
                ' may have preset.
                If lote <> "" AndAlso lote = loteAnterior_Lote AndAlso codArticulo = loteAnterior_codArticulo Then
                    codArticulo = loteAnterior_codArticulo
                    fechaProduccion = loteAnterior_fechaProduccion
                    fechaEnvasado = loteAnterior_fechaEnvasado

                    PaisOri = loteAnterior_PaisOri
                    PaisCri = loteAnterior_PaisCri
                    PaisMat = loteAnterior_PaisMat
                    PaisDes = loteAnterior_PaisDes
                    NRS_Mat = loteAnterior_NRS_Mat
                    NRS_Des = loteAnterior_NRS_Des
                    fechaSacrificio = loteAnterior_fechaSacrificio
                    Return True
                End If

                Dim sql As String

                ' EsLoteDespojos runs first, and it rejects values shorter than nine characters
                ' before EsLoteRecepcion looks at the first character.
                If EsLoteDespojos(lote) OrElse EsLoteRecepcion(lote) Then
                    sql = "SELECT TOP 1 Fecha_prod PROD_DATE,PAIS_ORIGEN PAIS_ORI"
                    sql &= ",PAIS_CRIANZA PAIS_CRI"
                    ' Country and NRS are merged into one column. ' ' + NULL yields NULL in SQL
                    ' Server, so "ES" with NRS "123" gives "ES 123", and "ES" with no NRS gives
                    ' just "ES".
                    sql &= ",COALESCE(PAIS_SACRIFICIO,'') + COALESCE(' ' + NRS_MATADERO,'') NRS_MAT"
                    sql &= ",COALESCE(PAIS_DESPIECE,'')+COALESCE(' '+NRS_DESPIECE,'') NRS_DES"
                    sql &= ",FECHA_MATANZA F_SACRIFICIO"
                    sql &= ",FechaEnvasado F_ENVASADO"
                    sql &= " FROM ELEM_RECEPCION WHERE LOTE2=" & lote.SQL_EntreComillas("'")
                    sql &= " ORDER BY FECHACREA DESC"
                Else
                    sql = "SELECT Fecha PROD_DATE,PaisOrigen PAIS_ORI"
                    sql &= ",PaisCrianza PAIS_CRI"
                    ' Here the space is always added, and RTRIM removes it when the NRS is
                    ' missing, so both branches give the same "country NRS" shape.
                    sql &= ",RTRIM(COALESCE(PaisSacrificio,'')+' '+COALESCE(NrsSacrificio,'')) NRS_MAT"
                    sql &= ",RTRIM(COALESCE(PaisDespiece,'')+' '+COALESCE(NrsDespiece,'')) NRS_DES"
                    sql &= ",FechaSacrificio F_SACRIFICIO"
                    sql &= ",Fecha F_ENVASADO"
                    sql &= " FROM P_OrdenProd"
                    sql &= " WHERE LoteDespiece=" & lote.SQL_EntreComillas("'")
                End If

                'Para despojos y recepciones no hay trazabilidad por código de articulo, la fecha no se le puede hacer caso ya que la usamos para calcular el lote de recepcion
                Dim dr As DataRow = _core.dbE.DimeDataRow(sql)
                ' The SGI view is looked up by batch id alone. The query filtered by article runs
                ' only when the caller supplied codArticulo.
                If dr Is Nothing Then
                    'Sistema antiguo
                    sql = "SELECT F_PRODUCCION PROD_DATE"
                    sql &= ",TRZ_VALOR_1 PAIS_ORI,TRZ_VALOR_2 PAIS_CRI"
                    sql &= ",TRZ_VALOR_3 NRS_MAT,TRZ_VALOR_4 NRS_DES"
                    sql &= ",F_SACRIFICIO"
                    sql &= ",F_PRODUCCION F_ENVASADO"
                    sql &= " FROM VW_BATCH_TRZ_INFO BA"
                    sql &= " WHERE BA.VBI_BA_ID = " & lote.SQL_EntreComillas("'")
                    dr = db.DimeDataRow(sql)
                    If dr Is Nothing Then
                        If codArticulo <> "" Then
                            sql = "SELECT F_PRODUCCION PROD_DATE"
                            sql &= ",TRZ_VALOR_1 PAIS_ORI,TRZ_VALOR_2 PAIS_CRI"
                            sql &= ",TRZ_VALOR_3 NRS_MAT,TRZ_VALOR_4 NRS_DES"
                            sql &= ",F_SACRIFICIO"
                            sql &= ",F_PRODUCCION F_ENVASADO"
                            sql &= " FROM VW_BATCH_INFO BA"
                            sql &= " WHERE BA.VBI_BA_ID = " & lote.SQL_EntreComillas("'")
                            sql &= " And BA.VBI_RD_ID = " & codArticulo.SQL_EntreComillas("'")
                            dr = db.DimeDataRow(sql)
                        End If
                    End If
                End If


                If Not dr Is Nothing Then
                    ' The production and packing dates are overwritten only when the column holds
                    ' a date; otherwise the caller's incoming values are left as they were.
                    If IsDate(dr("PROD_DATE")) Then
                        fechaProduccion = CDate(dr("PROD_DATE"))
                    End If

                    If IsDate(dr("F_ENVASADO")) Then
                        fechaEnvasado = CDate(dr("F_ENVASADO"))
                    End If
                    PaisOri = dr("PAIS_ORI").ToString
                    PaisCri = dr("PAIS_CRI").ToString
                    NRS_Mat = dr("NRS_MAT").ToString.Trim
                    NRS_Des = dr("NRS_DES").ToString.Trim
                    If IsDate(dr("F_SACRIFICIO")) Then
                        fechaSacrificio = Format(CDate(dr("F_SACRIFICIO")), "d")
                    End If
                    ' PaisMat and PaisDes are taken from the merged "country NRS" strings by
                    ' SL.Datos.VCad, not from a separate column.
                    PaisMat = SL.Datos.VCad(NRS_Mat)
                    PaisDes = SL.Datos.VCad(NRS_Des)

                    ' The cache is refreshed only when a row was found, so lookups that fail are
                    ' queried again every time.
                    loteAnterior_Lote = lote
                    loteAnterior_codArticulo = codArticulo
                    loteAnterior_fechaProduccion = fechaProduccion
                    loteAnterior_fechaEnvasado = fechaEnvasado

                    loteAnterior_PaisOri = PaisOri
                    loteAnterior_PaisCri = PaisCri
                    loteAnterior_PaisMat = PaisMat
                    loteAnterior_PaisDes = PaisDes
                    loteAnterior_NRS_Mat = NRS_Mat
                    loteAnterior_NRS_Des = NRS_Des
                    loteAnterior_fechaSacrificio = fechaSacrificio
                    Return True
                Else
                    ' When no source finds the batch, the user is warned through W_Ko and the
                    ' ByRef outputs keep whatever they held on entry.
                    _core.Utilidades.W_Ko("Lote no encontrado: " & lote)
                    Return False
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Llamada directa a la base de datos del sgi.
        ''' </summary>
        ''' <param name="lote">Lote a rescatar</param>
        ''' <param name="codArticulo">Codigo del articulo</param>
        ''' <param name="fechaProduccion">Fecha de producción del lote en el sgi</param>
        ''' <returns>Fecha de envasado que tiene el lote en el sgi</returns>
        ''' <remarks></remarks>
        Public Function DimeFechaEnvasadoBiz(lote As String, Optional codArticulo As String = "", Optional ByRef fechaProduccion As Date = #12:00:00 AM#) As String
            ' Checks the lotes cache first by lote and article. Otherwise it reads the most recent
            ' BIZ_HISTORIAL row by bh_date, filtered by article only when one is given, and caches
            ' the result. It returns "" when db is Nothing, no row exists, or an error occurs, and
            ' those cases are not cached.
            Try
                If Not db Is Nothing Then
                    Dim intentos As Integer
                    If lotes Is Nothing Then
                        intentos = 0
                    Else
                        ' intentos starts from the current upper bound, so the increment before
                        ' ReDim Preserve appends exactly one new slot.
                        intentos = lotes.GetUpperBound(0)
                        For Each lb As LotesBiz In lotes
                            If lote = lb.Lote AndAlso codArticulo = lb.CodArticulo Then
                                fechaProduccion = lb.FechaProduccion
                                Return lb.FechaEnvasado
                            End If
                        Next
                    End If
                    Dim sql As String = "Select t.bh_date_env,t.bh_date"

                    sql &= " FROM BIZ_HISTORIAL t"
                    sql &= " where t.bh_batch = " & db.SQL.PonComillas(lote)
                    If codArticulo <> "" Then sql &= " and t.bh_rd_id=" & db.SQL.PonComillas(codArticulo)
                    sql &= " order by t.bh_date desc"
                    Dim dr As DataRow = db.DimeDataRow(sql)
                    If Not dr Is Nothing Then
                        Dim fechaEnvasado As String = ""
                        ' The column order of the SELECT matters here: dr(1) is bh_date, which
                        ' becomes fechaProduccion, and dr(0) is bh_date_env, which is returned as
                        ' a short date string.
                        If IsDate(dr(1)) Then fechaProduccion = CDate(dr(1))
                        If IsDate(dr(0)) Then fechaEnvasado = Format(dr(0), "d")

                        intentos += 1
                        ReDim Preserve lotes(intentos)
                        With lotes(intentos)
                            .Lote = lote
                            .CodArticulo = codArticulo
                            .FechaProduccion = fechaProduccion
                            .FechaEnvasado = fechaEnvasado
                        End With
                        Return fechaEnvasado
                    End If
                End If
                Return ""
            Catch ex As Exception
                SW.Util.MostrarError(ex, "Error obteniendo fecha de envasado del SGI")
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Same search as DimeLote with one extra filter: bh_traz must equal loteDespiece. This
        ''' narrows today's labels for the article to the ones printed from that cutting batch. Each
        ''' hit is logged as "RescatarLote".
        ''' </summary>
        Public Function DimeLoteEnvasado(ipEtiquetadora As String, codArticulo As String, loteDespiece As String, Optional ByRef respFechaEnvase As String = "") As String
            Try
                If Not db Is Nothing Then
                    Dim sql As String = "Select t.bh_batch,t.bh_date_env"
                    sql &= " FROM BIZ_HISTORIAL t"
                    sql &= " JOIN LABELERS l On t.bh_la_id = l.la_id"
                    sql &= " where t.bh_rd_id=" & db.SQL.PonComillas(codArticulo)
                    sql &= " AND l.LA_ADDRESS=" & db.SQL.PonComillas(ipEtiquetadora)
                    ' Only history rows with bh_motivo = 2 are considered, and only those dated
                    ' from the start of the current day on the database server, because of
                    ' trunc(SYSDATE).
                    sql &= " And bh_motivo=2"
                    sql &= " AND t.bh_traz=" & db.SQL.PonComillas(loteDespiece)
                    sql &= " and t.bh_date>=trunc(SYSDATE)"
                    sql &= " order by bh_date desc"
                    Dim dr As DataRow = db.DimeDataRow(sql)
                    If Not dr Is Nothing Then
                        If IsDate(dr(1)) Then
                            respFechaEnvase = Format(dr(1), "d")
                        Else
                            ' A non-date packing value clears respFechaEnvase, while a call that
                            ' finds no row leaves the caller's value unchanged.
                            respFechaEnvase = ""
                        End If
                        Dim lote As String = dr(0).ToString
                        Dim info As String = "IP_ETIQUETADORA:" & ipEtiquetadora & "-Art:" & codArticulo & "-FechaEnvase:" & respFechaEnvase
                        _core.Conexion.Log.Registrar("SGI_LOTE", lote, "RescatarLote", _core.Identificacion.Usuario.Codigo, info)

                        Return lote
                    End If
                End If
                ' An empty string means that db is Nothing or that nothing was labelled today for
                ' these filters. Exceptions are shown to the user and also give "".
                Return ""
            Catch ex As Exception
                SW.Util.MostrarError(ex, "Error obteniendo lote del SGI")
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Devuelve el lote etiquetado. No garantiza que lo haya etiquetado en la ipEtiquetadora indicada
        ''' </summary>
        ''' <param name="ipEtiquetadora"></param>
        ''' <param name="codArticulo"></param>
        ''' <param name="respFechaEnvase"></param>
        ''' <returns></returns>
        ''' <remarks>Para saber el lote etiquetado en un puesto hay que declararle en el puesto que sea etiquetadora la ip de la maquina</remarks>
        Public Function DimeLote(ipEtiquetadora As String, codArticulo As String, Optional ByRef respFechaEnvase As String = "") As String
            ' The row is matched through LABELERS.LA_ADDRESS equal to ipEtiquetadora and the
            ' article. It returns the newest bh_batch printed since the start of the database
            ' server's current day with bh_motivo = 2, and writes a "RescatarLote" log entry.
            Try
                If Not db Is Nothing Then
                    Dim sql As String = "Select t.bh_batch,t.bh_date_env"
                    sql &= " FROM BIZ_HISTORIAL t"
                    sql &= " JOIN LABELERS l On t.bh_la_id = l.la_id"
                    sql &= " where t.bh_rd_id=" & db.SQL.PonComillas(codArticulo)
                    sql &= " AND l.LA_ADDRESS=" & db.SQL.PonComillas(ipEtiquetadora)
                    sql &= " And bh_motivo=2"
                    ' Without this date filter an older batch could be returned; with it, a
                    ' labeller that printed nothing today makes the function return "".
                    sql &= " and t.bh_date>=trunc(SYSDATE)"
                    sql &= " order by bh_date desc"
                    Dim dr As DataRow = db.DimeDataRow(sql)
                    If Not dr Is Nothing Then
                        If IsDate(dr(1)) Then
                            respFechaEnvase = Format(dr(1), "d")
                        Else
                            respFechaEnvase = ""
                        End If
                        Dim lote As String = dr(0).ToString
                        Dim info As String = "IP_ETIQUETADORA:" & ipEtiquetadora & "-Art:" & codArticulo & "-FechaEnvase:" & respFechaEnvase
                        _core.Conexion.Log.Registrar("SGI_LOTE", lote, "RescatarLote", _core.Identificacion.Usuario.Codigo, info)

                        Return lote
                    End If
                End If
                Return ""
            Catch ex As Exception
                SW.Util.MostrarError(ex, "Error obteniendo lote del SGI")
                Return ""
            End Try
        End Function

    End Class

End Class
