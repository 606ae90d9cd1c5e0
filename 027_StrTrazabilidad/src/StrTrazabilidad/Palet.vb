' Looks up reception elements in ELEM_RECEPCION by pallet code or by box code, using the shared
' _Sesion.Db connection. EsPalet tells whether an id matches any elements, trying the pallet
' column first and then the box column. It reports the element count, the distinct article codes,
' the semicolon-joined element ids and the summed net weight through ByRef parameters.
' SH_EntradaEnTransformacion loads the same element set and passes each element to
' ProduccionElementos.EntradaEnTransformacion. Both show any exception through MostrarError and
' then return False.
Imports SW

Namespace StrTrazabilidad
Public Class Palet


    Public Shared Function EsPalet(Id As String, Optional ByRef EsCaja As Boolean = False, Optional ByRef RespNElementos As Integer = 0, Optional ByRef RespCodArticulo As String = "", Optional ByRef Ids As String = "", Optional ByRef Neto As Double = 0) As Boolean

        Try

            If Id.Trim = "" Then

                Return False

            End If

            Dim SQL As String = ""

            SQL = "SELECT ID,COD_ARTICULO,PESO_BRUTO-TARA AS NETO FROM ELEM_RECEPCION"
            SQL += " WHERE"

            ' EsCaja picks the filter column: CODCAJA for a box, COD_PALET for a pallet.
            If EsCaja = True Then

                SQL += " CODCAJA="

            Else

                SQL += " COD_PALET="

            End If


            SQL += _Sesion.Db.SQL.PonComillas(Id)
            SQL += " ORDER BY COD_ARTICULO"

            Dim Tabla As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)

            If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then

                ' With no pallet match, the id is retried once as a box. The nested call passes
                ' True, so it cannot retry again, and on success EsCaja is set so the caller
                ' learns the id was a box.
                If EsCaja = False Then

                    If Palet.EsPalet(Id, True, RespNElementos, RespCodArticulo, Ids, Neto) = True Then

                        EsCaja = True
                        Return True

                    End If

                End If


                Return False

            End If

            ' Outputs are reset only after rows are found, so on no match they keep the caller's
            ' values.
            Ids = ""
            Neto = 0

            RespNElementos = 0

            Dim AntArti As String = ""
            Dim Arti As String = ""

            For Each Rw As DataRow In Tabla.Rows

                Dim IdElem As String = Rw(0).ToString
                Arti = Rw(1).ToString

                RespNElementos = RespNElementos + 1
                If RespNElementos = 1 Then

                    RespCodArticulo = Arti

                Else

                    Ids = Ids + ";"

                    ' Rows come ordered by COD_ARTICULO, so comparing with the previous row lists
                    ' each article once. For example, articles A, A, B on ids 1, 2, 3 give "A;B"
                    ' and "1;2;3".
                    If Arti <> AntArti Then

                        RespCodArticulo = RespCodArticulo + ";" + Arti

                    End If

                End If

                Ids = Ids + IdElem
                AntArti = Arti

                ' Neto adds PESO_BRUTO minus TARA for each row.
                Neto += _Sesion.Db.A_Double(Rw(2))

            Next

            If RespNElementos > 0 Then Return True

        Catch ex As Exception

            MostrarError(ex, "")

        End Try

        Return False


    End Function


    Public Shared Function SH_EntradaEnTransformacion(Id As String, EsCaja As Boolean, FechaEntrada As Date, Lote As Long, Lote2 As String, DestinoDetalle As String, CodPersonal As String, SeriePrDestino As String, FechaEscaner As Date, Parte As String, CostekG As Double, Optional Trazab As String = "", Optional DarMensajeSiFalla As Boolean = False, Optional RegistrarHoras As Boolean = False, Optional Cliente As String = "", Optional SubLoteIni As Integer = 0, Optional SubLoteFin As Integer = 0, Optional CodArticuloPT As String = "") As Boolean

        Try

            If Id.Trim = "" Then

                Return False

            End If

            Dim SQL As String = ""

            SQL = "SELECT ID FROM ELEM_RECEPCION"
            SQL += " WHERE"

            If EsCaja = True Then

                SQL += " CODCAJA="

            Else

                SQL += " COD_PALET="

            End If


            SQL += _Sesion.Db.SQL.PonComillas(Id)
            SQL += " ORDER BY COD_ARTICULO"

            Dim Tabla As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)


            ' Unlike EsPalet, there is no box fallback here, so the caller must pass the right
            ' EsCaja.
            If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then Return False

            Dim Falla As Boolean = False

            ' Every element is processed even after one fails. Falla only records whether any
            ' failed, so earlier successful entries remain.
            For Each Rw As DataRow In Tabla.Rows

                Dim IdElem As String = Rw(0).ToString
                Dim Res As Boolean = _ST.Core.Empresa.ProduccionElementos.EntradaEnTransformacion(IdElem, FechaEntrada, Lote, Lote2, DestinoDetalle, CodPersonal, SeriePrDestino, "", "", FechaEscaner, Parte, "", CostekG, Trazab, DarMensajeSiFalla, Cliente, SubLoteIni, SubLoteFin, "", CodArticuloPT, "", False)
                If Res = False Then Falla = True

            Next

            Return Falla = False

        Catch ex As Exception

            MostrarError(ex, "")

        End Try

        Return False

    End Function

End Class


End Namespace
