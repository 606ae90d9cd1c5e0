' Turns fixed-width text records into objects and stores each one through the session database
' layer. RecAdv_lin, RecAdv_can, RecAdv_emb and RecAdv_obs all follow the same two steps. The
' constructor cuts one text line into trimmed fields at fixed character offsets. grabar then packs
' those fields into parallel column-name and value arrays and hands them to the matching Nuevo
' call under _ST.Core.Empresa.EDI. Every record type starts with the ten-character idCab key
' written to IdCabecera, which ties its rows together. A record must be built from a full-length
' line before grabar is called, because grabar only reads the fields the constructor filled.
Imports System.Data.SqlClient
Imports NorsaNia.StrM
Imports StrTrazabilidad.StrT
Imports StrExtensiones

Namespace StrTrazabilidad.StrT

    Partial Public Class Doc

        Partial Friend Class Edi

            Partial Public Class RecAdv_lin
                ''' <summary>
                ''' Starts False and becomes True only at the very end of the constructor, after
                ''' every Substring call has run.
                ''' </summary>
                Private _leidoOk As Boolean = False

#Region "Cargar linea desde txt "

                ''' <summary>
                ''' Cuts one record into fields by absolute offsets, and each start equals the
                ''' previous start plus its width: ean starts at 30 because idLin covers 20 to 29.
                ''' The last field ends at 1323, so a shorter line makes Substring throw
                ''' ArgumentOutOfRangeException and no object is created. Every field is trimmed, so
                ''' padding spaces never reach the stored values.
                ''' </summary>
                Public Sub New(ByVal linea As String)
                    ' idCab, idEmb and idLin are kept as text and written to IdCabecera,
                    ' IdEmbalaje and IdLinea by grabar. The other record types repeat this
                    ' ten-character layout for their leading keys.
                    idCab = linea.Substring(0, 10).Trim
                    idEmb = linea.Substring(10, 10).Trim
                    idLin = linea.Substring(20, 10).Trim
                    ean = linea.Substring(30, 35).Trim
                    varPromocional = linea.Substring(65, 2).Trim
                    refProveedor = linea.Substring(67, 35).Trim
                    refCliente = linea.Substring(102, 35).Trim
                    familia = linea.Substring(137, 3).Trim
                    barra = linea.Substring(140, 5).Trim
                    talla = linea.Substring(145, 3).Trim
                    lote = linea.Substring(148, 35).Trim
                    serie = linea.Substring(183, 35).Trim
                    numExp = linea.Substring(218, 35).Trim
                    descripcion = linea.Substring(253, 70).Trim
                    tipoArticulo = linea.Substring(323, 3).Trim
                    ' The twelve-character field is trimmed before DimeFecha converts it, so the
                    ' conversion only receives the significant characters.
                    fechaRecepcion = DimeFecha(linea.Substring(326, 12).Trim)
                    numPedido = linea.Substring(338, 35).Trim
                    numAlbaran = linea.Substring(373, 35).Trim
                    numAvisoExp = linea.Substring(408, 35).Trim
                    ' The block from 443 to 1142 holds five marks of 35 characters, then five SSCC
                    ' fields of 70, then five lots of 35. For example, marcas5 ends at 617 and
                    ' sscc1 starts at 618.
                    marcas1 = linea.Substring(443, 35).Trim
                    marcas2 = linea.Substring(478, 35).Trim
                    marcas3 = linea.Substring(513, 35).Trim
                    marcas4 = linea.Substring(548, 35).Trim
                    marcas5 = linea.Substring(583, 35).Trim
                    sscc1 = linea.Substring(618, 70).Trim
                    sscc2 = linea.Substring(688, 70).Trim
                    sscc3 = linea.Substring(758, 70).Trim
                    sscc4 = linea.Substring(828, 70).Trim
                    sscc5 = linea.Substring(898, 70).Trim
                    lote1 = linea.Substring(968, 35).Trim
                    lote2 = linea.Substring(1003, 35).Trim
                    lote3 = linea.Substring(1038, 35).Trim
                    lote4 = linea.Substring(1073, 35).Trim
                    lote5 = linea.Substring(1108, 35).Trim
                    ' Each quantity is a 15-character slice that is trimmed and then converted by
                    ' A_Double, so leading or trailing spaces in the number field do not reach the
                    ' conversion.
                    cantPedida = linea.Substring(1143, 15).Trim.A_Double
                    cantEnviada = linea.Substring(1158, 15).Trim.A_Double
                    cantEntregada = linea.Substring(1173, 15).Trim.A_Double
                    cantAceptada = linea.Substring(1188, 15).Trim.A_Double
                    cantDevuelta = linea.Substring(1203, 15).Trim.A_Double
                    ' The reason codes that follow the returned, destroyed and difference
                    ' quantities are three characters wide, so the offsets alternate steps of 15
                    ' and 3. For example, cantDevuelta covers 1203 to 1217, motivoDevolucion 1218
                    ' to 1220, and cantDestruccion starts at 1221.
                    motivoDevolucion = linea.Substring(1218, 3).Trim
                    cantDestruccion = linea.Substring(1221, 15).Trim.A_Double
                    motivoDestruccion = linea.Substring(1236, 3).Trim
                    cantDiferencia = linea.Substring(1239, 15).Trim.A_Double
                    motivoDiferencia = linea.Substring(1254, 3).Trim
                    cantRecibida = linea.Substring(1257, 15).Trim.A_Double
                    cantUdExp = linea.Substring(1272, 15).Trim.A_Double
                    cantUdBase = linea.Substring(1287, 15).Trim.A_Double
                    ' Seven three-character unit codes close the record, from 1302 through 1322.
                    ' They are read in one block here, although grabar writes each one next to its
                    ' quantity.
                    UdBase = linea.Substring(1302, 3).Trim
                    UdPed = linea.Substring(1305, 3).Trim
                    UdEnv = linea.Substring(1308, 3).Trim
                    UdEnt = linea.Substring(1311, 3).Trim
                    UdAcep = linea.Substring(1314, 3).Trim
                    UdRec = linea.Substring(1317, 3).Trim
                    UdExp = linea.Substring(1320, 3).Trim

                    ' Set last so that it only turns True once every field above was cut without
                    ' an exception.
                    _leidoOk = True
                End Sub

#End Region

#Region " Grabar "

                ''' <summary>
                ''' Builds one row as column-name and value arrays, passes it to RecAdvLin.Nuevo,
                ''' and returns Nuevo's result when that is not Nothing. When Nuevo returns Nothing,
                ''' control reaches End Function and Visual Basic yields the Integer default, so the
                ''' caller receives 0.
                ''' </summary>
                Public Function grabar() As Integer
                    Dim camposComunes() As String, valoresComunes() As Object
                    ' Both arrays start as Nothing. Each CV_Incrementar call receives them
                    ' together with one column name and its value, and the order of the calls sets
                    ' the order of the pairs that reach Nuevo. Every call in this file passes the
                    ' same -1, Nothing, False trailing arguments.
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdCabecera", idCab, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdEmbalaje", idEmb, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdLinea", idLin, -1, Nothing, False)

                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Ean", ean, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "VPromocional", varPromocional, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "RefProveedor", refProveedor, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "RefCliente", refCliente, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Familia", familia, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Barra", barra, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Talla", talla, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Lote", lote, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Serie", serie, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "NumExp", numExp, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Descripcion", descripcion, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "TipoArticulo", tipoArticulo, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "FechaRecepcion", fechaRecepcion, -1, Nothing, False)
                    ' Column names do not always match field names. numAvisoExp is written to
                    ' NumAviso here, and cantDestruccion to CantDestruida below, so renaming
                    ' either side means checking both.
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "NumAviso", numAvisoExp, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "NumAlbaran", numAlbaran, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "NumPedido", numPedido, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Marcas1", marcas1, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Marcas2", marcas2, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Marcas3", marcas3, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Marcas4", marcas4, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Marcas5", marcas5, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "SSCC1", sscc1, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "SSCC2", sscc2, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "SSCC3", sscc3, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "SSCC4", sscc4, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "SSCC5", sscc5, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "LOTE1", lote1, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "LOTE2", lote2, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "LOTE3", lote3, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "LOTE4", lote4, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "LOTE5", lote5, -1, Nothing, False)

                    ' Each quantity is written directly before its unit column. This differs from
                    ' the text layout, where all units sit together at the end of the record; only
                    ' the pair order changes, not which value goes to which column.
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantPedida", cantPedida, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UdPed", udPed, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantEnviada", cantEnviada, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UdEnv", udEnv, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantEntregada", cantEntregada, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UdEnt", udEnt, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantAceptada", cantAceptada, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UdAcep", udAcep, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantDevuelta", cantDevuelta, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "MotivoDevolucion", motivoDevolucion, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantDestruida", cantDestruccion, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "MotivoDestruccion", motivoDestruccion, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantDiferencia", cantDiferencia, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "MotivoDiferencia", motivoDiferencia, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantRecibida", cantRecibida, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UdRec", udRec, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantUdExp", cantUdExp, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UdExp", udExp, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantUdBase", cantUdBase, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UdBase", udBase, -1, Nothing, False)

                    ' The gathered pairs go to the RecAdvLin entry under _ST.Core.Empresa.EDI,
                    ' with Nothing as the third argument.
                    Dim valor As Object = _ST.Core.Empresa.EDI.RecAdvLin.Nuevo(camposComunes, valoresComunes, Nothing)
                    If valor IsNot Nothing Then
                        Return valor
                    Else
                    End If
                End Function

#End Region

            End Class

            ''' <summary>
            ''' Follows the same parse-then-store pattern as RecAdv_lin for a 57-character record.
            ''' It holds the three keys, a three-character calif code, a 15-character cantidad and
            ''' three three-character codes: discRep, razon and umCant.
            ''' </summary>
            Public Class RecAdv_can
                Private _leidoOk As Boolean = False
                ''' <summary>
                ''' Read-only view of the flag; only the constructor sets it.
                ''' </summary>
                Public ReadOnly Property leidoOk() As Boolean
                    Get
                        Return _leidoOk
                    End Get
                End Property
                Public Property idCab As String
                Public Property idEmb As String
                Public Property idLin As String
                Public Property calif As String
                ''' <summary>
                ''' Receives the value produced by A_Double in the constructor and stores it as
                ''' Decimal.
                ''' </summary>
                Public Property cantidad As Decimal
                Public Property discRep As String
                Public Property razon As String
                Public Property umCant As String

#Region "Cargar linea desde txt "

                ''' <summary>
                ''' Offsets run 0, 10, 20, 30, 33, 48, 51 and 54. umCant ends at 57, so any line
                ''' shorter than 57 characters throws inside Substring before the flag is set.
                ''' </summary>
                Public Sub New(ByVal linea As String)
                    idCab = linea.Substring(0, 10).Trim
                    idEmb = linea.Substring(10, 10).Trim
                    idLin = linea.Substring(20, 10).Trim
                    calif = linea.Substring(30, 3).Trim
                    cantidad = linea.Substring(33, 15).Trim.A_Double
                    discRep = linea.Substring(48, 3).Trim
                    razon = linea.Substring(51, 3).Trim
                    umCant = linea.Substring(54, 3).Trim

                    _leidoOk = True
                End Sub

#End Region

#Region " Grabar"

                ''' <summary>
                ''' Writes the eight fields in layout order through RecAdvCan.Nuevo, the same way as
                ''' RecAdv_lin.grabar, and likewise yields 0 when Nuevo returns Nothing.
                ''' </summary>
                Public Function grabar() As Integer
                    Dim camposComunes() As String, valoresComunes() As Object
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdCabecera", idCab, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdEmbalaje", idEmb, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdLinea", idLin, -1, Nothing, False)

                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Calif", calif, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Cantidad", cantidad, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "DiscRep", discRep, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Razon", razon, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "UmCant", umCant, -1, Nothing, False)

                    ' The pairs go to the RecAdvCan entry, so these rows are stored apart from the
                    ' RecAdvLin rows and linked to them only by the three key columns.
                    Dim valor As Object = _ST.Core.Empresa.EDI.RecAdvCan.Nuevo(camposComunes, valoresComunes, Nothing)
                    If valor IsNot Nothing Then
                        Return valor
                    Else
                    End If
                End Function

#End Region

            End Class

            ''' <summary>
            ''' Holds one 59-character record with idCab and idEmb, two twelve-character codes, cps
            ''' and cpsPadre, and a 15-character cantEmb. It carries no idLin, so its rows link to
            ''' the others only through IdCabecera and IdEmbalaje.
            ''' </summary>
            Public Class RecAdv_emb
                Private _leidoOk As Boolean = False
                Public ReadOnly Property leidoOk() As Boolean
                    Get
                        Return _leidoOk
                    End Get
                End Property
                Public Property idCab As String
                Public Property idEmb As String
                Public Property cps As String
                Public Property cpsPadre As String
                Public Property cantEmb As Decimal

#Region "Cargar linea desde txt "

                ''' <summary>
                ''' cps spans 20 to 31 and cpsPadre 32 to 43. cantEmb starts at 44 with width 15,
                ''' which makes 59 the minimum line length.
                ''' </summary>
                Public Sub New(ByVal linea As String)
                    idCab = linea.Substring(0, 10).Trim
                    idEmb = linea.Substring(10, 10).Trim
                    cps = linea.Substring(20, 12).Trim
                    cpsPadre = linea.Substring(32, 12).Trim
                    ' The result of A_Double is stored in the Decimal property cantEmb, as with
                    ' cantidad in RecAdv_can.
                    cantEmb = linea.Substring(44, 15).Trim.A_Double

                    _leidoOk = True
                End Sub

#End Region

#Region " Grabar "

                ''' <summary>
                ''' Writes five pairs in layout order through RecAdvEmb.Nuevo and returns its
                ''' result, or 0 when it returns Nothing.
                ''' </summary>
                Public Function grabar() As Integer
                    Dim camposComunes() As String, valoresComunes() As Object
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdCabecera", idCab, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdEmbalaje", idEmb, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Cps", cps, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CpsPadre", cpsPadre, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "CantEmb", cantEmb, -1, Nothing, False)

                    Dim valor As Object = _ST.Core.Empresa.EDI.RecAdvEmb.Nuevo(camposComunes, valoresComunes, Nothing)
                    If valor IsNot Nothing Then
                        Return valor
                    Else
                    End If
                End Function

#End Region

            End Class

            ''' <summary>
            ''' Holds one 370-character record in which idObs takes the place that idEmb has in the
            ''' other types, followed by five 70-character texts.
            ''' </summary>
            Public Class RecAdv_obs
                Private _leidoOk As Boolean = False

                Public ReadOnly Property leidoOk() As Boolean
                    Get
                        Return _leidoOk
                    End Get
                End Property
                Public Property idCab As String
                Public Property idObs As String
                Public Property texto1 As String
                Public Property texto2 As String
                Public Property texto3 As String
                Public Property texto4 As String
                Public Property texto5 As String

#Region "Cargar linea desde txt "

                ''' <summary>
                ''' The texts start at 20 and step by 70, giving 20, 90, 160, 230 and 300. texto5
                ''' therefore ends at 370, and shorter lines throw.
                ''' </summary>
                Public Sub New(ByVal linea As String)
                    idCab = linea.Substring(0, 10).Trim
                    idObs = linea.Substring(10, 10).Trim
                    texto1 = linea.Substring(20, 70).Trim
                    texto2 = linea.Substring(90, 70).Trim
                    texto3 = linea.Substring(160, 70).Trim
                    texto4 = linea.Substring(230, 70).Trim
                    texto5 = linea.Substring(300, 70).Trim

                    _leidoOk = True
                End Sub

#End Region

#Region " Grabar "

                ''' <summary>
                ''' Writes seven pairs in layout order through RecAdvObs.Nuevo. This record writes
                ''' no IdEmbalaje or IdLinea column, only IdCabecera and IdObs as keys.
                ''' </summary>
                Public Function grabar() As Integer
                    Dim camposComunes() As String, valoresComunes() As Object
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdCabecera", idCab, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "IdObs", idObs, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Texto1", texto1, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Texto2", texto2, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Texto3", texto3, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Texto4", texto4, -1, Nothing, False)
                    Call _Sesion.Db.CV_Incrementar(camposComunes, valoresComunes, "Texto5", texto5, -1, Nothing, False)

                    ' As in the other grabar methods, a Nothing result is not returned, and the
                    ' function yields the Integer default 0.
                    Dim valor As Object = _ST.Core.Empresa.EDI.RecAdvObs.Nuevo(camposComunes, valoresComunes, Nothing)
                    If valor IsNot Nothing Then
                        Return valor
                    Else
                    End If
                End Function

#End Region

            End Class
        End Class
        Partial Friend Class Fra
            Public Sub New()
                MyBase.New()
            End Sub

        End Class
    End Class
End Namespace
