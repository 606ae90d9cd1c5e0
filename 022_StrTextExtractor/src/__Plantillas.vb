' Maintains the templates in ZX_Plantillas, ordered by Orden. It decides whether a PDF fits a
' template by evaluating each of its rules. Each rule's Condicion has its fields substituted from
' the PDF before ValidarExpresion checks it. Running a template rewrites its Accion text with
' field values and then judges the result as an expression, optionally inside a transaction, and
' runs AccionKo on failure. Cloning copies the template's fields and rules to the new code, and
' deleting removes the rules and fields before the template itself.
Imports SL.Datos
Imports DorraLor
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports SL
Imports StrExtensiones

Public Class __Plantillas
    Inherits NorsaNia.__Maestro
    Private ReadOnly _te As __TextExtractor
    Sub New(te_ As __TextExtractor)
        MyBase.New(te_.Cnx, "ZX_Plantillas", NorsaNia.__Maestro.Crear_DD("ZX_Plantillas", "P", "", "Plantilla", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "Plantillas")
        _te = te_
        Me.CampoOrden = "Orden"

    End Sub

    ''' <summary>
    ''' Only non-annulled templates are returned, in Orden then Plantilla order; AsignarPlantilla
    ''' relies on this order to pick the first match.
    ''' </summary>
    Public Function DtPlantillas() As DataTable
        Dim sql = "SELECT Plantilla FROM " & Tabla & " WHERE FechaAnulacion IS NULL ORDER BY Orden,Plantilla "
        Return _DB.DataTable(sql)
    End Function
    ''' <summary>
    ''' A template without rules passes without opening the PDF. Otherwise one processor is shared
    ''' by all rules and checking stops at the first rule that fails. An unreachable PDF or any
    ''' exception gives False, and Finally always closes the processor.
    ''' </summary>
    Public Function CumpleReglas(plantilla As String, ruta As String, Optional paginaForzada As Integer = 0, Optional listaLog As ListBoxControl = Nothing) As Boolean
        Dim dt = _te.Reglas.DtReglas(plantilla)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True 'cumple
        Dim pdfProc = New SW.__PdfProcessor(ruta)
        Try
            If pdfProc.Conectado Then
                _te.RegistrarLogLista(listaLog, "Comprobando " & dt.Rows.Count & " reglas")
                For Each dr In dt.Rows
                    Dim regla = dr("Regla").ToString
                    If Not CumpleRegla(plantilla, regla, pdfProc, paginaForzada, listaLog) Then Return False
                Next
                Return True
            Else
                _te.RegistrarLogLista(listaLog, "Comprobando reglas: No hay conexión al PDF")
                Return False
            End If
        Catch ex As Exception
            _te.RegistrarLogLista(listaLog, "Comprobando reglas: " & ex.ToString)
            SW.Util.MostrarError(ex)
            Return False
        Finally
            If pdfProc IsNot Nothing Then
                pdfProc.Cerrar()
                pdfProc = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Looks the rule up by its "plantilla,regla" code, substitutes fields in Condicion from the
    ''' open PDF and page, then evaluates the text with ValidarExpresion. A missing rule counts as
    ''' not met.
    ''' </summary>
    Public Function CumpleRegla(plantilla As String, regla As String, pdfProc As SW.__PdfProcessor, paginaForzada As Integer, Optional listaLog As ListBoxControl = Nothing) As Boolean
        Dim dr = _te.Reglas.DataRow(plantilla & "," & regla)
        If dr Is Nothing Then
            _te.RegistrarLogLista(listaLog, "Regla no encontrada: " & regla & "  (Plantilla: " & plantilla & ")")
            Return False
        End If
        Dim condicion = dr("Condicion").ToString
        _te.RegistrarLogLista(listaLog, "Condición: " & condicion & "  (Plantilla/regla: " & plantilla & "/" & regla & ")")
        condicion = _te.ReemplazarCampos(plantilla, condicion, pdfProc, paginaForzada)
        _te.RegistrarLogLista(listaLog, "Expresión: " & condicion)
        Dim resp = ValidarExpresion(condicion, _te.Db)
        _te.RegistrarLogLista(listaLog, "Resultado: " & resp.ToString)
        Return resp
    End Function
    ''' <summary>
    ''' Fields are substituted from the file path here, not from an open processor.
    ''' EjectuarAccionesSql rewrites accion in place, and the trimmed text becomes the caller's
    ''' info.
    ''' </summary>
    Public Function EjecutarAccion(plantilla As String, accion As String, archivo As String, paginaForzada As Integer, Optional listaLog As ListBoxControl = Nothing) As String
        _te.RegistrarLogLista(listaLog, "Plantilla:" & plantilla & "  Página:" & paginaForzada & "  Archivo:" & archivo)
        _te.RegistrarLogLista(listaLog, "Ejecutando acción: " & accion)
        accion = _te.ReemplazarCampos(plantilla, accion, archivo, paginaForzada)
        _te.RegistrarLogLista(listaLog, "Acción a ejecutar: " & accion)
        EjectuarAccionesSql(accion)
        _te.RegistrarLogLista(listaLog, "Resultado: " & accion)
        Return accion.Trim
    End Function
    ''' <summary>
    ''' Reads Accion and Transaccion before the Try, so a failure there never reaches the rollback.
    ''' An empty result counts as OK; any other result is judged by ValidarExpresion. For example,
    ''' info "" gives ok True and a commit.
    ''' </summary>
    Public Function EjecutarAccion(plantilla As String, archivo As String, paginaForzada As Integer, Optional ByRef info As String = "", Optional listaLog As ListBoxControl = Nothing) As Boolean
        Dim accion = Me.ValorCampo_s(plantilla, "Accion")
        Dim hayTransaccion = ValorCampo_bool(plantilla, "Transaccion")
        Try
            If hayTransaccion Then
                _DB.Transaccion("B")
                _te.RegistrarLogLista(listaLog, "Transacción BEGIN")
            End If
            info = Me.EjecutarAccion(plantilla, accion, archivo, paginaForzada, listaLog)
            Dim ok As Boolean
            If info = "" Then
                ok = True
            Else
                ok = ValidarExpresion(info, _DB)
            End If
            If hayTransaccion Then
                If ok Then
                    _DB.Transaccion("C")
                    _te.RegistrarLogLista(listaLog, "Transacción COMMIT")
                Else
                    _DB.Transaccion("R")
                    _te.RegistrarLogLista(listaLog, "Transacción ROLLBACK")
                End If
            End If
            If ok Then
                _te.RegistrarLogLista(listaLog, "Resultado acción: OK")
            Else
                'KO
                Dim accionKo = Me.ValorCampo_s(plantilla, "AccionKo")
                _te.RegistrarLogLista(listaLog, "***KO:  Acción KO:" & accionKo)
                EjectuarAccionesSql(accionKo)
            End If
            Return ok
        Catch ex As Exception
            If hayTransaccion Then
                _DB.Transaccion("R")
                _te.RegistrarLogLista(listaLog, "Excepción: " & ex.ToString)
                _te.RegistrarLogLista(listaLog, "Transacción ROLLBACK")
            End If
            ' Rethrows to the caller after rolling back, so Procesar sees the exception instead of
            ' a False result.
            Throw ex
        End Try


    End Function
    ''' <summary>
    ''' Takes accion ByRef so the caller gets the rewritten, trimmed text; it always returns True.
    ''' </summary>
    Private Function EjectuarAccionesSql(ByRef accion As String) As Boolean
        accion = _DB.ReemplazaInstruccionesSql(accion).Trim()
        Return True
    End Function
    Public Overrides Function WinPantallaMaestro(Optional FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
        Dim f = WinForm_Maestro(FormPadre, Filtro)
        ' The buttons are added only on a newly created form, so reopening an existing one doesn't
        ' duplicate them.
        If f.FormularioRecienCreado Then
            'Añadir botón
            DorraLor.__XtraBar.__Crear_BarButtonItem_Obj(f.Z_BarManager.Bars(0), "BI_Reglas", 0, "Reglas", AddressOf BBI_Reglas_ItemClick, "", Nothing, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, False, Nothing, Nothing)
            DorraLor.__XtraBar.__Crear_BarButtonItem_Obj(f.Z_BarManager.Bars(0), "BI_Campos", 0, "Campos", AddressOf BBI_Campos_ItemClick, "", Nothing, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph, False, Nothing, Nothing)
        End If
        f.Mostrar()
        Return f
    End Function
    Private Sub BBI_Reglas_ItemClick(sender As Object, e As ItemClickEventArgs)
        Try
            Bar_WinPantallaMaestroHijo(sender, _te.Reglas)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BBI_Campos_ItemClick(sender As Object, e As ItemClickEventArgs)
        Bar_WinPantallaMaestroHijo(sender, _te.Campos)
    End Sub
    ''' <summary>
    ''' An empty source code returns Nothing without cloning. After the base clone, each field and
    ''' rule is copied from "plantilla,codigo" to "nuevaPlantilla,codigo".
    ''' </summary>
    Public Overrides Function Clonar(RegistroAClonar As DataRow, CodigoNuevo As String, Optional ByVal CamposForzados() As SL.__DB.CampoValor = Nothing) As Object
        Dim plantilla = DimeCodigo(RegistroAClonar)
        If String.IsNullOrWhiteSpace(plantilla) Then Return Nothing
        Dim r = MyBase.Clonar(RegistroAClonar, CodigoNuevo, CamposForzados)
        If r Is Nothing Then Return Nothing
        Me.ClonarCampos(plantilla, CodigoNuevo)
        Me.ClonarReglas(plantilla, CodigoNuevo)
        Return r
    End Function
    Public Function ClonarCampos(plantilla As String, nuevaPlantilla As String) As Boolean
        Dim dt = Me.DtCampos(plantilla)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
        For Each dr As DataRow In dt.Rows
            Dim codigo = dr("Campo").ToString
            _te.Campos.Clonar(plantilla & "," & codigo, nuevaPlantilla & "," & codigo)
        Next
        Return True
    End Function
    ''' <summary>
    ''' Returns all rows of the template, annulled ones included, by Campo, and names the table
    ''' after this master's table.
    ''' </summary>
    Public Function DtCampos(plantilla As String) As DataTable
        Dim sql = "SELECT * FROM " & _te.Campos.Tabla
        sql &= " WHERE Plantilla=" & plantilla.SQL_EntreComillas
        sql &= " ORDER BY Campo"
        Dim dt = _DB.DataTable(sql)
        dt.TableName = Me.Tabla
        Return dt
    End Function
    Public Function ClonarReglas(plantilla As String, nuevaPlantilla As String) As Boolean
        Dim dt = Me.DtReglas(plantilla)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
        For Each dr As DataRow In dt.Rows
            Dim codigo = dr("Regla").ToString
            _te.Reglas.Clonar(plantilla & "," & codigo, nuevaPlantilla & "," & codigo)
        Next
        Return True
    End Function
    Public Function DtReglas(plantilla As String) As DataTable
        Dim sql = "SELECT * FROM " & _te.Reglas.Tabla
        sql &= " WHERE Plantilla=" & plantilla.SQL_EntreComillas
        sql &= " ORDER BY Regla"
        Dim dt = _DB.DataTable(sql)
        dt.TableName = Me.Tabla
        Return dt
    End Function
    ''' <summary>
    ''' Deletes rules, then fields, then the template, throwing if either child delete fails. Each
    ''' child receives CondicionUnica unchanged; the alias-replaced conditions appear only in the
    ''' exception text.
    ''' </summary>
    Public Overrides Function Borrar_C(CondicionUnica As String) As Boolean
        Dim CondicionReglas = CondicionUnica.Replace(Me.AliasTabla, _te.Reglas.AliasTabla)
        If _te.Reglas.Borrar_C(CondicionUnica) Then
            Dim CondicionCampos = CondicionUnica.Replace(Me.AliasTabla, _te.Campos.AliasTabla)
            If _te.Campos.Borrar_C(CondicionUnica) Then
                Return MyBase.Borrar_C(CondicionUnica)
            Else
                Throw New Exception("Error borrando campos" & vbCrLf & CondicionCampos)
            End If
        Else
            Throw New Exception("Error borrando reglas" & vbCrLf & CondicionReglas)
        End If
    End Function

End Class
