' Manages the master table of file-processing definitions and, on demand, runs one folder watcher
' per defined process. iniciar reads every row, builds a __UtilidadProcesoArchivosExe from that
' row's Ruta, Filtro and SegundosComprobacion, and routes each watcher's Log event through Log_
' into this class's own Log event. detener finalizes every watcher and clears the array.
' NumeroProcesos and Procesos only reflect watchers created by the latest iniciar. Variables pulls
' fixed-position values out of a file, using the rows of the companion variables master for the
' given process.
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports SW
Imports System.IO
Imports NorsaNia
Imports NorsaNia.__Maestro
Imports SL
Namespace StrTrazabilidad
Friend Class __UtilidadProcesoArchivos
    Inherits __Maestro
    ''' <summary>
    ''' Created in the constructor. It supplies the variable definitions read by Variables and the
    ''' screen opened by the Variables toolbar button.
    ''' </summary>
    Public WithEvents _UtilidadProcesoArchivosVariables As __UtilidadProcesoArchivosVariables

    Public Sub New(Conexion As __Conexion)
        MyBase.New(Conexion, "ProcesoArchivos", Crear_DD("UT_ProcesoArchivos", "UPA", "", "Proceso", "Descripcion", "UsuarioCrea", "FechaCrea", _
                    "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20))
        _UtilidadProcesoArchivosVariables = New __UtilidadProcesoArchivosVariables(Conexion)
    End Sub

    Public ReadOnly Property Accion(proceso As String) As String
        Get
            Return MyBase.ValorCampo(proceso, "Accion", False).ToString
        End Get
    End Property

    Public ReadOnly Property RutaOk(proceso As String) As String
        Get
            Return MyBase.ValorCampo(proceso, "RutaOk", False).ToString
        End Get
    End Property

    Public ReadOnly Property RutaKo(proceso As String) As String
        Get
            Return MyBase.ValorCampo(proceso, "RutaKo", False).ToString
        End Get
    End Property

    ''' <summary>
    ''' Devuelve un array con cada variable y su valor leído del archivo, o Nothing si no se ha leído ninguna.
    ''' </summary>
    Public Function Variables(Proceso As String, Archivo As String) As Tuple(Of String, String)()

        ' Loads every variable definition for this process. The process name is quoted through
        ' PonComillas before it is embedded in the filter.
        Dim dt = _UtilidadProcesoArchivosVariables.DataTable("*", "Proceso=" & ModGlobal._Sesion.Db.SQL.PonComillas(Proceso))

        If IO.File.Exists(Archivo) Then
            Dim contenidoArchivo = Sistema.Archivo.LeerTodo(Archivo)

            Dim vars(0) As Tuple(Of String, String), idx As Integer = 0
            For Each fila As DataRow In dt.Rows
                Dim Variable = fila.Item("Variable").ToString
                Dim Linea = fila.Item("Linea").ToString
                Dim Posicion = ModGlobal._Sesion.Db.A_Integer(fila.Item("Posicion"))
                Dim Longitud = ModGlobal._Sesion.Db.A_Integer(fila.Item("Longitud"))
                Dim Recortar = ModGlobal._Sesion.Db.A_Boolean(fila.Item("Recortar"))

                Dim Linea_Contenido As String = ""
                ' When Linea is not numeric (for example empty), the whole file content is used.
                ' When it is numeric, VCad is called Linea times on the LF-normalized text and the
                ' last result is kept. If Linea is 0 the loop never runs and Linea_Contenido stays
                ' "", so the length check below throws.
                If IsNumeric(Linea) Then
                    Dim txt = contenidoArchivo.Replace(vbCrLf, vbLf)
                    For i = 0 To CInt(Linea) - 1
                        Linea_Contenido = [Datos].VCad(txt, vbLf)
                    Next
                Else
                    Linea_Contenido = contenidoArchivo
                End If

                ' Posicion is 1-based. Example: line "ABCDEFG" with Posicion 3 and Longitud 4
                ' needs length ≥ 6; 7 passes, and Substring(2, 4) yields "CDEF". A shorter line
                ' throws rather than being skipped, which aborts the whole read.
                If Linea_Contenido.Length >= Posicion - 1 + Longitud Then

                    Dim valor As String = Linea_Contenido.Substring(Posicion - 1, Longitud)

                    If Recortar Then valor = valor.Trim

                    ' vars already has one slot, so the first value is stored without a ReDim.
                    ' After that the array grows by exactly one slot per value, keeping its upper
                    ' bound at idx.
                    If idx > 0 Then ReDim Preserve vars(idx)
                    vars(idx) = Tuple.Create(Variable, valor)
                    idx += 1
                Else
                    Throw New Exception("Línea incorrecta:" & Linea_Contenido & " - Archivo:" & Archivo)

                End If

            Next

            ' With no variable rows, vars(0) would still hold Nothing. Nothing is returned
            ' instead, so callers must test for it rather than for an empty array.
            If idx = 0 Then
                Return Nothing
            Else
                Return vars
            End If
        Else
            Throw New Exception("Archivo no encontrado: " & Archivo)
        End If

    End Function

    ''' <summary>
    ''' Nothing until iniciar succeeds, and again after detener. NumeroProcesos reports 0 in that
    ''' state.
    ''' </summary>
    Dim _Procesos() As __UtilidadProcesoArchivosExe
    Public ReadOnly Property NumeroProcesos As Integer
        Get
            If _Procesos Is Nothing Then
                Return 0
            Else
                Return _Procesos.GetUpperBound(0) + 1
            End If
        End Get
    End Property
    ''' <summary>
    ''' Indexes the array directly, so any call before iniciar, or with an index outside 0 to
    ''' NumeroProcesos-1, throws.
    ''' </summary>
    Default Public ReadOnly Property Procesos(ByVal index As Integer) As __UtilidadProcesoArchivosExe
        Get
            Return _Procesos(index)
        End Get
    End Property

    ''' <summary>
    ''' Serves both as a direct way to raise Log and as the handler attached to each watcher's Log
    ''' event, which has the same three-string signature.
    ''' </summary>
    Public Sub Log_(proceso As String, archivo As String, texto As String)
        RaiseEvent Log(proceso, archivo, texto)
    End Sub
    Public Event Log(proceso As String, archivo As String, textoLog As String)
    Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form
        Dim f = Me.WinForm_Maestro(FormPadre, Filtro, False)

        ' The button is added only when the form has just been created, so showing an existing
        ' form again does not add a duplicate.
        If f.FormularioRecienCreado Then
            Dim BBI_Variables As New BarButtonItem
            BBI_Variables.Caption = "Variables"
            AddHandler BBI_Variables.ItemClick, AddressOf BBI_Variables_ItemClick
            f.Z_BarManager.Bars(0).AddItem(BBI_Variables)
        End If

        f.Mostrar()

        Return f
    End Function

    Public Function detener() As Boolean
        If _Procesos IsNot Nothing Then
            Dim ub = _Procesos.GetUpperBound(0)
            For index = 0 To ub
                _Procesos(index).Finalizar()
            Next
        End If
        _Procesos = Nothing
        Return True
    End Function

    Public Function iniciar() As Boolean
        Dim dt = Me.DataTable
        ' An empty or missing definitions table is logged with a timestamp and reported as False,
        ' leaving no watchers.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Log_("", "", Format(Now, "G") & " - No se han definido procesos")
            _Procesos = Nothing

            Return False
        End If
        Dim cnt = dt.Rows.Count
        ReDim _Procesos(cnt - 1)
        Dim index As Integer = 0
        For Each fila As DataRow In dt.Rows
            ' The first column of each row is taken as the process key. The private overload then
            ' looks the row up again by that key.
            _Procesos(index) = iniciar(fila.Item(0).ToString)
            index += 1
        Next
        Return True
    End Function

    Private Function iniciar(Proceso As String) As __UtilidadProcesoArchivosExe
        Dim fila = Me.DataRow(Proceso)
        If fila Is Nothing Then
            Throw New Exception("Proceso no encontrado:" & Proceso)
        End If
        Dim Ruta As String = fila.Item("Ruta").ToString
        Dim Filtro As String = fila.Item("Filtro").ToString
        Dim SegundosComprobacion As Integer = StrExtensiones.Extensiones.A_Integer_O(fila.Item("SegundosComprobacion"))

        Dim ob As New __UtilidadProcesoArchivosExe(Proceso, Ruta, Filtro, SegundosComprobacion)
        If ob IsNot Nothing Then
            AddHandler ob.Log, AddressOf Log_
        End If
        Return ob
    End Function


    Private Sub BBI_Variables_ItemClick(sender As Object, e As ItemClickEventArgs)
        Try

            Dim Condicion As String = ""
            Dim fila As DataRow = Nothing
            Dim FP As Form = Nothing
            ' Any failure while reading the calling form is swallowed. Condicion then stays "" and
            ' FP stays Nothing, so the variables screen opens unfiltered and without a parent.
            Try
                Dim x As BarManager = sender
                Dim f = CType(x.Form, FMaestro)
                FP = f.MdiParent
                fila = f.FilaActual
                If fila IsNot Nothing Then
                    Condicion = f.CondicionFilaActual()
                End If
            Catch ex As Exception

            End Try

            _UtilidadProcesoArchivosVariables.WinPantallaMaestro(FP, Condicion)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

End Class
End Namespace
