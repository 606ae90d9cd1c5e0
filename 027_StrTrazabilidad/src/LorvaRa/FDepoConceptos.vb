' The form lists and maintains the billing concepts attached to one deposit document, whose code
' the caller must place in z_Documento before the form loads. Load shows that code and fills the
' list view through RellenaLV. Delete and the tariff-copy button call RellenaLV again afterwards
' so the list matches the table, and F5 and the refresh button do the same on demand. Delete and
' edit find a row by the deposit code together with the selected row id. Both tariff buttons first
' look up the deposit's third party: one opens the tariff screen and the other copies that party's
' tariffs in as new concepts.
Imports SW
Imports SW.Util
Imports SW.Form.Control
Imports StrExtensiones

Namespace LorvaRa
Public Class FDepoConceptos
    ''' <summary>
    ''' Deposit code that every query here filters on; RellenaLV treats an empty value as invalid
    ''' and closes the form.
    ''' </summary>
    Public z_Documento As String

    Private Sub FDepoConceptos_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Unlike the other handlers, an error raised during an F5 refresh is swallowed without any
        ' message.
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLV()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FDepoConceptos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LDoc.Text = z_Documento

            RellenaLV()
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
        Try
            ' An empty id skips the delete entirely, so nothing runs without a selected row.
            Dim lin As String = LV.SeleccionId
            If lin <> "" Then
                ' Single quotes are doubled so that a code containing an apostrophe stays inside
                ' its literal, e.g. O'B becomes 'O''B'.
                Dim SQL As String = "DELETE FROM TB_DEPO_CONC WHERE COD_DEPO='" & Replace(z_Documento, "'", "''") & "' AND CODIGO='" & Replace(lin, "'", "''") & "'"
                Dim Res As Boolean = _Sesion.Db.EjecutarSql(SQL)
                If Res Then
                    DarMensaje("Borrado")
                    RellenaLV()
                Else
                    MsgBox("Error borrando")
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        RellenaLV()
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Function RellenaLV() As Boolean
        Try
            ' An empty document code shows a message and closes the form.
            If z_Documento = "" Then MsgBox("DOCUMENTO INCORRECTO") : Me.Close()
            ' Texto de la consulta
            Dim SQL As String
            ' Hacer la SQL
            SQL = "SELECT CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,PRECIO_PALET,PORC_VALOR,DIVISA,OBSERVACION,FACTURADO_HASTA,CodIva,USUARIO,FECHA_CREA,FECHA_ANTERIOR "
            SQL += "FROM TB_DEPO_CONC "
            SQL = SQL & "WHERE COD_DEPO=" & z_Documento.SQL_EntreComillas("'")
            _Sesion.Db.LV_Rellenar(LV, SQL)
            ' Returns True once the list is filled; after an exception the error is shown and the
            ' function falls through to the default False.
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        LV.Copiar(, False)
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        LV.Imprimir("Lista de conceptos de depósito")
    End Sub

    Private Sub BTarifa_0_Click(sender As Object, e As EventArgs) Handles BTarifa_0.Click
        Try
            Dim TipoT As String = "", CentroT As String = "", CodTercero As String
            ' The third-party code comes back from DimeTercero, and TipoT and CentroT are passed
            ' in and then used as the type and centre for the tariff screen; an empty code means
            ' no party was found.
            CodTercero = StrT.Doc.Depo.DimeTercero(z_Documento, TipoT, CentroT)
            If CodTercero <> "" Then
                StrT.Doc.Depo.PantallaTarifas(TipoT, CodTercero, CentroT)

                ' The concept list is refilled once the tariff screen returns.
                RellenaLV()
            Else
                MsgBox("Tercero no encontrado")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BTarifa_1_Click(sender As Object, e As EventArgs) Handles BTarifa_1.Click
        Try
            ' Necesitamos saber quién es el cliente
            Dim TipoT As String = ""
            Dim CentroT As String = ""
            Dim CodTercero As String
            CodTercero = StrT.Doc.Depo.DimeTercero(z_Documento, TipoT, CentroT)

            If CodTercero <> "" Then
                ' Tenemos tercero

                ' Sacamos las tarifas que tiene
                Dim SQL As String = "SELECT T.*,C.CONCEPTO,C.PERIOCIDAD,C.CodIva " &
                                    "FROM TB_DEPO_TARIFA AS T,TB_DEPO_CONC_EVDEBEX AS C " &
                                    "WHERE T.CODIGO=C.CODIGO " &
                                    "AND T.TIPO_TERCERO='" & Replace(TipoT, "'", "''") & "' " &
                                    "AND T.COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' " &
                                    "AND T.COD_CENTRO='" & Replace(CentroT, "'", "''") & "' " &
                                    "ORDER BY T.CODIGO"
                ' Tariffs are joined to the concept catalogue on CODIGO for this party's type,
                ' code and centre, ordered by code. Each resulting row becomes a concept of this
                ' deposit, and an empty or missing result inserts nothing and shows no message.
                Dim dt As DataTable = _Sesion.Db.DataTable(SQL)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Else
                    Dim Errores As String = ""
                    For Each dr As DataRow In dt.Rows
                        ' Copiar la tarifa a la tabla de conceptos del depósito

                        SQL = "INSERT INTO TB_DEPO_CONC () VALUES ()"
                        ' The empty INSERT template grows one column at a time. Text values go in
                        ' as strings, while numbers and the date are pre-formatted and passed with
                        ' False.
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "COD_DEPO", z_Documento)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CODIGO", dr("CODIGO").ToString)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CONCEPTO", dr("CONCEPTO").ToString)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PERIOCIDAD", _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Integer(dr("PERIOCIDAD"))), False)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PRECIO_KG", _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(dr("PRECIO_KG"))), False)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PRECIO_PALET", _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(dr("PRECIO_PALET"))), False)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "PORC_VALOR", _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(dr("PORC_VALOR"))), False)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "DIVISA", dr("DIVISA").ToString)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CodIva", dr("CodIva").ToString)
                        ' The user and creation time come from the session and the clock, not from
                        ' the tariff; OBSERVACION and FACTURADO_HASTA are not set.
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "USUARIO", _ST.Usuario)
                        SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FECHA_CREA", _Sesion.Db.SQL.A_Fecha(Now), False)
                        ' A zero result marks that code as failed, but the loop goes on with the
                        ' remaining tariffs. Failed codes gather space-separated, e.g. A and C
                        ' failing gives "A C ".
                        If _Sesion.Db.EjecutarSql(SQL) = 0 Then Errores &= dr("CODIGO").ToString & " "
                    Next
                    ' The list is refilled before any error message, so rows that were inserted
                    ' already show behind it.
                    RellenaLV()
                    If Errores <> "" Then MsgBox("Error insertando conceptos: " & Errores)
                End If
            Else
                MsgBox("No encontrado el cliente en " & z_Documento)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click
        Try
            Dim lin As String = LV.SeleccionId
            If lin <> "" Then
                ' Selects exactly the row chosen in the list, keyed by deposit and code, for
                ' editing in FEdRegistro.
                Dim SQL As String = "SELECT COD_DEPO,CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,PRECIO_PALET,PORC_VALOR,DIVISA,OBSERVACION,FACTURADO_HASTA,CodIva,USUARIO,FECHA_CREA FROM TB_DEPO_CONC WHERE COD_DEPO='" & Replace(z_Documento, "'", "''") & "' AND CODIGO='" & Replace(lin, "'", "''") & "'"
                Dim f As FEdRegistro
                f = New FEdRegistro
                f.EditarRegistro(_Sesion.Db, SQL, "Edición de registro")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
        Try
            ' This query has no filter and only names the columns handed to FEdRegistro for the
            ' new row.
            Dim SQL As String = "SELECT COD_DEPO,CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,PRECIO_PALET,PORC_VALOR,DIVISA,CodIva,OBSERVACION,USUARIO,FECHA_CREA FROM TB_DEPO_CONC"
            Dim f As FEdRegistro
            f = New FEdRegistro
            f.NuevoRegistro(_Sesion.Db, SQL, "Nuevo registro")
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

End Class
End Namespace
