' Helper routines for the export-template tables ZE_EXPORT_CAB, ZE_EXPORT_SECC and ZE_EXPORT_OBJ,
' which share a CODIGO column. Each routine takes an __DB object and builds SQL text by
' concatenation, doubling single quotes in literals. Errors are caught and shown in a message box
' instead of being raised, so callers learn of failure only through return values. DocNuevo checks
' the connection through EstoyConectado before anything else. ExportarPlantilla copies the
' ZE_EXPORT_CAB row first and moves on to sections and objects only when that copy returns
' nonzero.
Imports SW
Imports StrExtensiones.Extensiones

Module ModSubs

    ''' <summary>
    ''' Maps an encoding name to a .NET Encoding, ignoring case, so "utf8" and "UTF8" both give
    ''' UTF8; "SISTEMA" selects the platform default encoding.
    ''' </summary>
    Public Function DimeCodificacion(ByVal textoCodificacion As String) As System.Text.Encoding

        Select Case UCase(textoCodificacion)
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
            Case "UTF32"
                Return System.Text.Encoding.UTF32
            Case "BIGENDIANUNICODE"
                Return System.Text.Encoding.BigEndianUnicode
        End Select

        ' Any unrecognised name, including an empty string, gives Nothing, so callers must check
        ' the result before using it.
        Return Nothing
    End Function


    ''' <summary>
    ''' Renumbers ORDEN for every object in one template section to 1..n, keeping the current ORDEN
    ''' order and breaking ties by OBJETO. For example, rows (ORDEN 2, OBJETO 7), (2, 3) and (5, 1)
    ''' are read as (2,3), (2,7), (5,1) and get 1, 2, 3; only objects 3 and 1 are updated.
    ''' </summary>
    Public Function ObjetosRecalcularOrden(ByVal db As __DB,
                                            ByVal Plantilla As String,
                                            ByVal Seccion As Integer,
                                            Optional ByRef NumeroObjetos As Integer = 0) As Boolean
        Dim Dt As DataTable
        Dim R As DataRow



        Try
            Dim OrdenDestino As Integer
            Dim i As Integer
            Dim Objeto As Integer


            Dim Sql As String = "SELECT OBJETO,ORDEN FROM ZE_EXPORT_OBJ WHERE " _
                    & "CODIGO=" & Plantilla.SQL_EntreComillas("'") _
                    & " AND SECCION=" & Seccion
            ' The ORDER BY decides the new numbering, so it must stay in step with the counter
            ' below.
            Sql = Sql & " ORDER BY ORDEN,OBJETO"

            Dt = db.DataTable(Sql, Nothing, "Table", False)
            If Not Dt Is Nothing Then
                For Each R In Dt.Rows
                    i = i + 1
                    Objeto = db.A_Integer(R(0))
                    OrdenDestino = db.A_Integer(R(1))
                    ' Rows already in the right position are skipped, which saves an UPDATE per
                    ' unchanged row.
                    If OrdenDestino <> i Then
                        db.EjecutarSql("UPDATE ZE_EXPORT_OBJ SET ORDEN=" & i & " WHERE " _
                                & "CODIGO='" & Replace(Plantilla, "'", "''") & "'" _
                                & " AND SECCION=" & Seccion _
                                & " AND OBJETO=" & Objeto, False)

                    End If
                Next
            End If
            ' Reports the number of rows read, or 0 when no table came back; the ByRef parameter
            ' is only set when no exception occurs.
            NumeroObjetos = i
            Return True
        Catch ex As Exception
            ' After an exception the function ends without an explicit Return, so it gives the
            ' Boolean default False.
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Asks the user for a code and a name and inserts a new ZE_EXPORT_CAB row. It returns the code
    ''' on success and an empty string on cancel, duplicate, failed insert or error.
    ''' </summary>
    Public Function DocNuevo(ByVal db As __DB) As String
        Dim Codigo As String
        Dim Definicion As String

        Try
            If EstoyConectado(db) = True Then
                Codigo = InputBox("Código:")
                ' An empty code, which is also what a cancelled InputBox returns, ends quietly
                ' with "" and no message.
                If Codigo <> "" Then

                    Dim d As Object()

                    d = db.DimeValorCampos("SELECT * FROM ZE_EXPORT_CAB " _
                                            & "WHERE CODIGO='" & Replace(Codigo, "'", "''") & "'")
                    ' Nothing from DimeValorCampos is taken to mean that no row has this code, so
                    ' only then is a new definition created.
                    If d Is Nothing Then
                        'Nuevo Doc
                        Definicion = InputBox("Nombre:")
                        If Definicion <> "" Then
                            Dim C As String
                            ' The insert fields are passed as tab-separated pairs of field name
                            ' and quoted value.
                            C = "CODIGO" & vbTab & db.SQL.PonComillas(Codigo)
                            C = C & vbTab & "NOMBRE" & vbTab & db.SQL.PonComillas(Definicion)
                            If InStr(Definicion, vbTab) > 0 Then
                                Definicion = Definicion.Replace(vbTab, "##{TAB}##")
                            End If
                            If Not db.NuevoRegistro("ZE_EXPORT_CAB", C, True, "") Then Return ""


                            Return Codigo


                        Else
                            MsgBox("Cancelado")
                        End If
                    Else
                        MsgBox("Ya existe una definición con ese código.")
                    End If
                End If
            Else
                MsgBox("No estoy conectado")
            End If
            ' All paths that did not create a row end here.
            Return ""
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Returns False for a missing db object; otherwise it returns whatever Conectar reports.
    ''' </summary>
    Public Function EstoyConectado(ByVal db As __DB) As Boolean
        Try
            If db Is Nothing Then Return False
            If db.Conectar() = True Then Return True
            Return False
        Catch ex As Exception
            ' On an exception the message is shown and the function falls through to its default
            ' False.
            MsgBox(ex.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Copies one template with its sections and objects from one database to another. When
    ''' CodigoFinal is given, the rows are written under that code instead of Plantilla.
    ''' </summary>
    Public Function ExportarPlantilla(ByVal BBDD_Origen As __DB,
                                        ByVal BBDD_Destino As __DB,
                                        ByVal Plantilla As String,
                                        Optional ByVal CodigoFinal As String = "") As Boolean


        Try

            If Plantilla = "" Then
                MsgBox("No se ha seleccionado plantilla origen")
                Exit Function
            End If

            Dim Filtro As String = ""


            ' Filtro is a tab-separated triple of field name, source code and quoted new code,
            ' passed to every TraspasarDatos call below; it stays empty when no new code is given.
            If CodigoFinal <> "" Then
                Filtro = "CODIGO" & vbTab & Plantilla & vbTab & BBDD_Origen.SQL.PonComillas(CodigoFinal)
            Else
                ' Without a new code the destination keeps the source code, so the existence check
                ' below looks for Plantilla.
                CodigoFinal = Plantilla
            End If

            ' The copy only goes ahead when the destination has no ZE_EXPORT_CAB row with the
            ' final code.
            Dim D As Object() = BBDD_Destino.DimeValorCampos("SELECT NOMBRE FROM ZE_EXPORT_CAB " _
                     & "WHERE CODIGO='" & Replace(CodigoFinal, "'", "''") & "'")
            If D Is Nothing Then

                Dim Dt As DataTable

                Dt = BBDD_Origen.DataTable("SELECT * FROM ZE_EXPORT_CAB WHERE CODIGO='" & Replace(Plantilla, "'", "''") & "'", Nothing, "Table", False)

                ' Only a Nothing table stops the copy here; a table with no rows still goes on to
                ' TraspasarDatos.
                If Not Dt Is Nothing Then

                    ' The ZE_EXPORT_CAB row is copied first; a zero result is reported as a header
                    ' copy error and skips sections and objects.
                    If BBDD_Origen.TraspasarDatos("*",
                                                   "ZE_EXPORT_CAB",
                                                   "CODIGO='" & Replace(Plantilla, "'", "''") & "'",
                                                   "ZE_EXPORT_CAB",
                                                   False,
                                                   "CODIGO",
                                                   BBDD_Destino,
                                                   False,
                                                   False,
                                                   Filtro,
                                                   Nothing,
                                                   False,
                                                   True,
                                                   False) <> 0 Then

                        ' Sections and objects are copied with the same source filter and Filtro,
                        ' and their results are kept only to be shown in the summary.
                        Dim nsecciones As Integer = BBDD_Origen.TraspasarDatos("*",
                                                                                "ZE_EXPORT_SECC",
                                                                                "CODIGO='" & Replace(Plantilla, "'", "''") & "'",
                                                                                "ZE_EXPORT_SECC",
                                                                                False,
                                                                                "",
                                                                                BBDD_Destino,
                                                                                False,
                                                                                False,
                                                                                Filtro,
                                                                                Nothing,
                                                                                False,
                                                                                True,
                                                                                False)
                        Dim nobjetos As Integer = BBDD_Origen.TraspasarDatos("*",
                                                                                "ZE_EXPORT_OBJ",
                                                                                "CODIGO='" & Replace(Plantilla, "'", "''") & "'",
                                                                                "ZE_EXPORT_OBJ",
                                                                                False,
                                                                                "",
                                                                                BBDD_Destino,
                                                                                False,
                                                                                False, Filtro,
                                                                                Nothing,
                                                                                False,
                                                                                True,
                                                                                False)

                        ' The summary shows the values returned by the two copies as the section
                        ' and object counts.
                        MsgBox("Plantilla copiada: " & vbNewLine & nsecciones & " secciones" & vbNewLine & nobjetos & " objetos")
                    Else
                        MsgBox("Error al copiar cabecera")
                    End If
                End If
            Else
                MsgBox("Ya existe la plantilla " & CodigoFinal & " en destino")
            End If
        Catch ex As Exception
            ' Any exception from either database is shown to the user, and the function then ends
            ' without an explicit Return.
            MsgBox(ex.ToString)

        End Try


    End Function
End Module
