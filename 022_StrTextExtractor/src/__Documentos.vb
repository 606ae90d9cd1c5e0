' Registers PDF files in ZX_Documentos together with their page count. It gives each document the
' first template whose rules the file meets. It then runs that template's action on the whole
' file, or once per page within the template's page range, and writes the outcome back to the row.
' VerCampos goes over the same pages but only lists the evaluated field values. Every step goes
' through _te for the session, templates, fields, cache and list log. A document needs a Plantilla
' from AsignarPlantilla before Procesar or VerCampos can do anything with it. Errors go through
' ErrorProcesando, which throws when no FListaMensajes is given.
Imports SL.Datos
Imports DevExpress.XtraEditors
Imports StrExtensiones

Public Class __Documentos
    Inherits NorsaNia.__Maestro
    Sub New(te_ As __TextExtractor)
        MyBase.New(te_.Cnx, "ZX_Documentos", NorsaNia.__Maestro.Crear_DD("ZX_Documentos", "D", "IdDoc", "", "Ruta", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Documentos")
        ' Kept so the methods below reach the session, templates, fields, cache and log of the
        ' same __TextExtractor that built this master.
        _te = te_
    End Sub
    Private _te As __TextExtractor
    ''' <summary>
    ''' Inserts a row with the current session id, the path and the page count, and returns the new
    ''' id. A path that doesn't exist is still registered, with 0 pages.
    ''' </summary>
    Public Function NuevoDocumento(ruta As String) As Integer
        Dim idsesion As Integer = _te.IdSesion
        Dim n As Integer
        If System.IO.File.Exists(ruta) Then
            Dim pdfProc = New SW.__PdfProcessor(ruta)
            Try
                n = pdfProc.NumeroPaginas
            Finally
                pdfProc.Cerrar()
            End Try
            pdfProc = Nothing
        Else
            n = 0
        End If
        Dim resp As Object = Me.Nuevo({"IdSesion", "Ruta", "NumeroPaginas"}, {idsesion, ruta, n})
        ' Any reply from Nuevo that isn't numeric becomes 0, so callers treat 0 as "no id".
        If IsNumeric(resp) Then Return CInt(resp) Else Return 0
    End Function
    ''' <summary>
    ''' Tries the templates in DtPlantillas order (Orden, then Plantilla) and writes the first one
    ''' whose rules pass. It returns True even when none matched; respInfo then reads "0 plantillas
    ''' asignadas". A template with no rules always passes, so it catches every file that reaches
    ''' it.
    ''' </summary>
    Public Function AsignarPlantilla(IdDoc As Integer, Optional ByRef respInfo As String = "", Optional listaLog As ListBoxControl = Nothing) As Boolean
        respInfo = ""
        _te.Cache_Iniciar()
        Dim dr As DataRow = Me.DataRow(IdDoc)
        If dr Is Nothing Then
            respInfo = "No existe IdDoc=" & IdDoc.ToString
            _te.RegistrarLogLista(listaLog, respInfo)
            Return False
        End If
        Dim archivo As String = dr("Ruta").ToString
        _te.RegistrarLogLista(listaLog, "Asignando plantilla IdDoc=" & IdDoc & "  Ruta: " & archivo)
        If System.IO.File.Exists(archivo) Then
            Dim dtPlantillas = _te.Plantillas.DtPlantillas
            If dtPlantillas Is Nothing OrElse dtPlantillas.Rows.Count = 0 Then
                respInfo = "No existen plantillas"
                _te.RegistrarLogLista(listaLog, respInfo)
                Return False
            End If
            Dim n As Integer = 0
            ' Reuses dr as the loop variable, so the document row is gone from here on; the path
            ' was read beforehand for that reason.
            For Each dr In dtPlantillas.Rows
                Dim plantilla = dr("Plantilla").ToString
                If _te.Plantillas.CumpleReglas(plantilla, archivo, listaLog:=listaLog) Then
                    If Me.Actualizar(IdDoc, {"Plantilla"}, {plantilla}) Then
                        _te.RegistrarLogLista(listaLog, "Plantilla asignada: " & plantilla)
                        n += 1
                        ' Stops at the first match, so n ends as 0 or 1.
                        Exit For
                    Else
                        respInfo = "Error asignando plantilla " & plantilla & " a IdDoc=" & IdDoc
                        Return False
                    End If
                End If
            Next
            respInfo = n & " plantillas asignadas"
            _te.RegistrarLogLista(listaLog, respInfo)
            Return True
        Else
            respInfo = "No existe el archivo: " & archivo
            _te.RegistrarLogLista(listaLog, respInfo)
            Return False
        End If
    End Function
    ''' <summary>
    ''' An empty msg does nothing. Otherwise msg is logged to the list, and then either thrown, when
    ''' fLog is Nothing, or appended to fLog. So a caller without fLog aborts at its first reported
    ''' error.
    ''' </summary>
    Private Function ErrorProcesando(msg As String, fLog As SW.FListaMensajes, listaLog As ListBoxControl) As Boolean
        If msg = "" Then Return True
        _te.RegistrarLogLista(listaLog, msg)
        If fLog Is Nothing Then
            Throw New Exception(msg)
        Else
            fLog.NuevaLinea(msg)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs the template action for one page (the public Procesar passes 0 when the template isn't
    ''' per-page) and stamps the row. Each call overwrites the same row's Ok, so after a per-page
    ''' run the row holds the last page's result. The action's result is returned even when the
    ''' stamp fails.
    ''' </summary>
    Private Function Procesar(idDoc As Integer, plantilla As String, archivo As String, paginaForzada As Integer, Optional fLog As SW.FListaMensajes = Nothing, Optional listaLog As ListBoxControl = Nothing) As Boolean
        Dim resultado As String = ""
        Dim ok As Boolean
        If _te.Plantillas.EjecutarAccion(plantilla, archivo, paginaForzada, resultado, listaLog) Then
            Dim msg = "OK: " & idDoc & "  Plantilla:" & plantilla & " Ruta:" & archivo & "  Info:" & resultado
            _te.RegistrarLogLista(listaLog, msg)
            If fLog IsNot Nothing Then fLog.NuevaLinea(msg)
            ok = True
        Else
            Dim msg = "** Error: Resultado: KO:" & resultado
            _te.RegistrarLogLista(listaLog, msg)
            If fLog IsNot Nothing Then fLog.NuevaLinea(msg)
            ok = False
        End If
        ' CInt(True) is -1 in VB, so Math.Abs turns ok into 1, and False into 0.
        If _te.Documentos.Actualizar(idDoc, {"FechaProcesado", "EquipoProcesado", "UsuarioProcesado", "Ok"}, {"GETDATE()", My.Computer.Name, My.User.Name, Math.Abs(CInt(ok))}) Then
            Return ok
        Else
            Dim msg = "Error actualizando resultado: " & idDoc & "  Plantilla:" & plantilla & " Ruta:" & archivo & "  Info:" & resultado
            _te.RegistrarLogLista(listaLog, msg)
            If fLog IsNot Nothing Then fLog.NuevaLinea(msg)
            Return ok
        End If
    End Function
    Public Function DimePlantilla(idDoc As Integer, Optional ByRef archivo As String = "", Optional ByRef numeroPaginas As Integer = 0, Optional ByRef todoOk As Boolean = False, Optional fLog As SW.FListaMensajes = Nothing, Optional listaLog As ListBoxControl = Nothing) As String
        todoOk = True
        archivo = ""
        numeroPaginas = 0
        Dim dr = Me.DataRow(idDoc)
        If dr Is Nothing Then
            todoOk = False
            ErrorProcesando("Documento no encontrado " & idDoc, fLog, listaLog)
            Return ""
        End If
        Dim plantilla = dr("Plantilla").ToString
        If String.IsNullOrWhiteSpace(plantilla) Then
            todoOk = False
            If fLog IsNot Nothing Then ErrorProcesando("No hay plantilla " & idDoc, fLog, listaLog)
        End If
        archivo = dr("Ruta").ToString
        If String.IsNullOrWhiteSpace(archivo) Then
            todoOk = False
            If fLog IsNot Nothing Then ErrorProcesando("No hay archivo " & idDoc, fLog, listaLog)
        End If
        numeroPaginas = _DB.A_Integer(dr("NumeroPaginas"))
        ' The page-count check only runs when the file exists, so a missing file reports just one
        ' problem.
        If Not System.IO.File.Exists(archivo) Then
            todoOk = False
            If fLog IsNot Nothing Then ErrorProcesando("No existe el archivo " & archivo, fLog, listaLog)
        Else
            If numeroPaginas <= 0 Then
                todoOk = False
                If fLog IsNot Nothing Then ErrorProcesando("El archivo no tiene páginas " & archivo, fLog, listaLog)
            End If
        End If
        Return plantilla
    End Function
    ''' <summary>
    ''' Returns how many action runs succeeded. A row already processed with Ok is refused. A row
    ''' processed with errors is rerun only if the user answers Yes. A refusal goes through
    ''' ErrorProcesando, so it throws when fLog is Nothing.
    ''' </summary>
    Public Function Procesar(idDoc As Integer, Optional fLog As SW.FListaMensajes = Nothing, Optional listaLog As ListBoxControl = Nothing) As Integer
        _te.Cache_Iniciar()
        Dim dr = Me.DataRow(idDoc)
        If dr Is Nothing Then
            ErrorProcesando("Documento no encontrado " & idDoc, fLog, listaLog)
            Return 0
        End If
        Dim ok As Boolean
        If IsDate(dr("FechaProcesado")) Then
            If _DB.A_Boolean(dr("Ok")) Then
                ok = False
                SW.Util.DarMensaje("Procesado correctamente " & Format(dr("FechaProcesado"), "G"))
            Else
                ok = MsgBox("El documento fue procesado con errores el " & Format(dr("FechaProcesado"), "G") & vbCrLf & "¿Desea procesarlo de nuevo?", vbYesNo) = vbYes
            End If
            If Not ok Then
                ErrorProcesando("El documento ya estaba procesado " & idDoc, fLog, listaLog)
                Return 0
            End If
        End If
        Dim archivo As String = ""
        Dim numeroPaginas As Integer = 0
        Dim TodoOk As Boolean = False
        Dim plantilla = Me.DimePlantilla(idDoc, archivo, numeroPaginas, TodoOk, fLog, listaLog)
        If TodoOk Then
            Dim n As Integer = 0
            Dim plant = _te.Plantillas.DataRow(plantilla)
            Dim cadaPaginaIndependiente = _te.Db.A_Boolean(plant("CadaPaginaIndependiente"))
            If cadaPaginaIndependiente Then
                'rango de páginas 
                Dim pagDesde = Me._DB.A_Integer(plant("PaginaDesde"))
                If pagDesde <= 0 Then pagDesde = 1
                Dim pagHasta = Me._DB.A_Integer(plant("PaginaHasta"))
                ' Example: PaginaDesde 0 and PaginaHasta 0 on a 5-page file give pages 1 to 5;
                ' PaginaHasta 9 is clamped to 5. If the start ends up above the end, the loop
                ' doesn't run and 0 is returned.
                If pagHasta <= 0 OrElse pagHasta > numeroPaginas Then pagHasta = numeroPaginas
                _te.RegistrarLogLista(listaLog, "Procesando páginas independientemente desde " & pagDesde & " hasta " & pagHasta)
                For i = pagDesde To pagHasta
                    ' The private overload is picked by its argument list; i becomes the forced
                    ' page.
                    If Procesar(idDoc, plantilla, archivo, i, fLog, listaLog) Then n += 1
                Next
            Else
                If Procesar(idDoc, plantilla, archivo, 0, fLog, listaLog) Then n += 1
            End If
            Return n
        Else
            If plantilla = "" Then
                _te.RegistrarLogLista(listaLog, "*** No hay plantilla asignada (IdDoc: " & idDoc & "  Ruta: " & archivo & ")")
            Else
                _te.RegistrarLogLista(listaLog, "*** Error procesando (IdDoc: " & idDoc & "  Ruta: " & archivo & ")")
            End If
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Writes a header and the value of every field per page into fLog, which must not be Nothing
    ''' because NuevaLinea is called on it directly. DimePlantilla gets Nothing for fLog, so a
    ''' missing template or file only makes the result 0, with no message.
    ''' </summary>
    Public Function VerCampos(idDoc As Integer, fLog As SW.FListaMensajes, Optional listaLog As ListBoxControl = Nothing) As Integer
        Dim dr = Me.DataRow(idDoc)
        If dr Is Nothing Then
            ErrorProcesando("Documento no encontrado " & idDoc, fLog, listaLog)
            Return 0
        End If
        _te.Cache_Iniciar()
        Dim archivo As String = ""
        Dim numPaginas As Integer = 0
        Dim todoOK As Boolean = False
        Dim plantilla = Me.DimePlantilla(idDoc, archivo, numPaginas, todoOK, Nothing, listaLog)
        fLog.NuevaLinea("")
        fLog.NuevaLinea("IdDoc:      " & idDoc)
        fLog.NuevaLinea("Archivo:    " & archivo)
        fLog.NuevaLinea("Nº páginas: " & numPaginas)
        fLog.NuevaLinea("Plantilla:  " & plantilla)

        If todoOK Then
            Dim n As Integer = 0
            Dim plant = _te.Plantillas.DataRow(plantilla)
            Dim cadaPaginaIndependiente = _te.Db.A_Boolean(plant("CadaPaginaIndependiente"))
            If cadaPaginaIndependiente Then
                'rango de páginas 
                Dim pagDesde = Me._DB.A_Integer(plant("PaginaDesde"))
                If pagDesde <= 0 Then pagDesde = 1
                Dim pagHasta = Me._DB.A_Integer(plant("PaginaHasta"))
                ' Only values of 0 or less fall back to numPaginas; unlike Procesar, a PaginaHasta
                ' above the page count is used as it is.
                If pagHasta <= 0 Then pagHasta = numPaginas
                For i = pagDesde To pagHasta
                    fLog.NuevaLinea("")
                    fLog.NuevaLinea("Página " & i)
                    fLog.NuevaLinea("")
                    If VerCampos(plantilla, archivo, i, fLog) Then n += 1
                Next
            Else
                If VerCampos(plantilla, archivo, 0, fLog) Then n += 1
            End If
            fLog.NuevaLinea("")
            fLog.NuevaLinea("")
            Return n
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Lists the non-annulled fields of the template and evaluates each one through EvaluarCampo_P
    ''' on the file and page. It returns True in every case, including when there are no fields.
    ''' </summary>
    Private Function VerCampos(plantilla As String, archivo As String, paginaForzada As Integer, fLog As SW.FListaMensajes) As Boolean
        Dim dt = _te.Campos.DataTable("Campo", "Plantilla=" & plantilla.SQL_EntreComillas & " AND {OmitirAnulados}", "{CampoCodigo}")
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            fLog.NuevaLinea(" ** No hay campos")
            Return True
        End If
        For Each drCampo In dt.Rows
            Dim campo = drCampo(0).ToString()
            Dim valor = _te.EvaluarCampo_P(plantilla, campo, archivo, paginaForzada)
            fLog.NuevaLinea(" · Campo: " & campo.STR_PonEspacios(25) & " Valor: '" & valor & "'")

        Next
        Return True
    End Function
End Class
