' Helpers for sync templates stored in the ZS_SINCRO_CAB, ZS_SINCRO_SECC and ZS_SINCRO_OBJ tables,
' all keyed by CODIGO, plus a lookup from an encoding name to an encoding. ObjetosRecalcularOrden
' works through the StrDb connection and rewrites the object order numbers of one section into a
' gapless sequence. ExportarPlantilla copies one template's rows from one database object to
' another, optionally under a new code. Both functions show errors in a message box and return
' False instead of raising, so callers only see the Boolean.
Imports SL
Imports SW
Imports StrExtensiones

Imports DorraLor


Module ModSubs

    ''' <summary>
    ''' Matches the name case-insensitively through UCase. Any other name, including an empty one,
    ''' falls through the Select, and the function then returns Nothing, so callers must check the
    ''' result before using it.
    ''' </summary>
    Public Function DimeCodificacion(ByVal TextoCodificacion As String) As System.Text.Encoding

        Select Case UCase(TextoCodificacion)
            Case "SISTEMA"
                Return System.Text.Encoding.Default
            Case "ASCII"
                Return System.Text.Encoding.ASCII
            Case "UNICODE"
                Return System.Text.Encoding.Unicode
            Case "UTF7"
                Return System.Text.Encoding.UTF7
            Case "UTF8"
                Return System.Text.Encoding.UTF8
        End Select

    End Function

    ''' <summary>
    ''' Renumbers the ORDEN of every object in the given template and section to 1, 2, 3… following
    ''' the current ORDEN, with OBJETO breaking ties. For example, orders 2, 5, 5 on objects 7, 3, 9
    ''' become 1 for object 7, 2 for object 3 and 3 for object 9. NumeroObjetos receives the number
    ''' of rows read.
    ''' </summary>
    Public Function ObjetosRecalcularOrden(
        ByVal Plantilla As String, ByVal Seccion As Integer,
        Optional ByRef NumeroObjetos As Integer = 0) As Boolean

        Try

            Dim Objeto As Integer
            Dim Orden, NumeroOrden As Integer
            Dim Sql As String

            ' Single quotes in the code are doubled so the value stays inside the SQL literal;
            ' Seccion is an Integer and is concatenated directly.
            Sql = "SELECT OBJETO,ORDEN FROM ZS_SINCRO_OBJ WHERE CODIGO='" & Replace(Plantilla, "'", "''") & "' AND SECCION=" & Seccion
            Sql &= " ORDER BY ORDEN,OBJETO"
            Dim dt As DataTable = StrDb.DataTable(Sql, Nothing, "Table", False)

            If Not dt Is Nothing Then
                For Each dr As DataRow In dt.Rows
                    NumeroOrden += 1
                    Objeto = StrDb.A_Integer(dr(0))
                    Orden = StrDb.A_Integer(dr(1))
                    ' Only rows whose stored order differs are updated, so a section that is
                    ' already consecutive issues no UPDATE.
                    If Orden <> NumeroOrden Then
                        StrDb.EjecutarSql("UPDATE ZS_SINCRO_OBJ SET ORDEN=" & NumeroOrden &
                                          " WHERE CODIGO='" & Replace(Plantilla, "'", "''") & "' AND SECCION=" & Seccion &
                                          " AND OBJETO=" & Objeto, False)
                    End If
                Next
            End If

            ' When the query returns no table, the loop never runs and the count stays 0.
            NumeroObjetos = NumeroOrden

            Return True

        Catch ex As Exception
            ' The error is only shown. The function then ends without a Return, so it yields
            ' False.
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Copies one template from BBDD_Origen to BBDD_Destino: first its ZS_SINCRO_CAB row, then all
    ''' of its ZS_SINCRO_SECC and ZS_SINCRO_OBJ rows, under CodigoFinal when one is given. Returns
    ''' True only when the header copy succeeds; the section and object counts are just reported.
    ''' </summary>
    Public Function ExportarPlantilla(ByVal BBDD_Origen As SW.__DB, ByVal BBDD_Destino As SW.__DB, ByVal Plantilla As String, Optional ByVal CodigoFinal As String = "") As Boolean

        Try

            ' Copiar la plantilla indicada a otra base de datos
            ' -------------------------------------------------------------------------------------------------------------
            If Plantilla = "" Then
                MsgBox("No se ha seleccionado plantilla origen")
                Exit Function
            End If

            Dim Obligados1 As String = ""
            Dim Obligados2 As String = ""

            ' The tab-separated CODIGO/origin/destination strings are built only when renaming and
            ' are handed to the copy routines. Without a new code they stay empty, and the
            ' destination code is the original one.
            If CodigoFinal <> "" Then
                Obligados1 = "CODIGO" & vbTab & BBDD_Origen.SQL.PonComillas(Plantilla) &
                                        vbTab & BBDD_Destino.SQL.PonComillas(CodigoFinal)
                Obligados2 = "CODIGO" & vbTab & Plantilla & vbTab & BBDD_Destino.SQL.PonComillas(CodigoFinal)
            Else
                CodigoFinal = Plantilla
            End If

            ' The destination is checked under the final code, so exporting to a new code works
            ' even when the original code already exists there. A non-Nothing result means the
            ' target code is taken, and nothing is copied.
            Dim Campos() = BBDD_Destino.DimeValorCampos("SELECT NOMBRE FROM ZS_SINCRO_CAB WHERE CODIGO=" & BBDD_Destino.SQL.PonComillas(CodigoFinal))

            If Campos Is Nothing Then

                Dim sWhere As String = "CODIGO=" & BBDD_Origen.SQL.PonComillas(Plantilla)

                Dim Dt As DataTable = BBDD_Origen.DataTable("SELECT * FROM ZS_SINCRO_CAB WHERE " & sWhere, Nothing, "Table", False)
                If Not Dt Is Nothing Then
                    ' If the origin has no header row, Rows(0) raises and the Catch shows the
                    ' exception. Sections and objects are copied only after the header copy
                    ' succeeds.
                    If BBDD_Origen.CopiarRegistro(BBDD_Destino, "ZS_SINCRO_CAB", "ZS_SINCRO_CAB", Dt.Rows(0), False, False, "", Obligados1) Then

                        Dim NumeroSecciones, NumeroObjetos As Integer

                        ' Sections and objects use the same CODIGO filter as the header, so each
                        ' table's rows for the template are moved in one call.
                        NumeroSecciones = BBDD_Origen.TraspasarDatos("*", "ZS_SINCRO_SECC", sWhere,
                                                                                "ZS_SINCRO_SECC", False, "", BBDD_Destino, False, False, Obligados2, Nothing, False, True, False)

                        NumeroObjetos = BBDD_Origen.TraspasarDatos("*", "ZS_SINCRO_OBJ", sWhere,
                                                                                "ZS_SINCRO_OBJ", False, "", BBDD_Destino, False, False, Obligados2, Nothing, False, True, False)

                        MsgBox("Plantilla copiada: " & vbNewLine &
                                NumeroSecciones & " secciones" & vbNewLine &
                                NumeroObjetos & " objetos")
                        Return True
                    Else
                        MsgBox("Error al copiar cabecera")
                    End If

                End If
            Else
                MsgBox("Ya existe la plantilla " & CodigoFinal & " en destino")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function


End Module
