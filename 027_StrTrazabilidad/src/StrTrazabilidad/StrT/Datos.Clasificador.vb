' Provides data helpers for master tables plus a sorter that drives a PLC. Master records are
' updated from parallel field and value arrays after a permission check. Observation, weight-class
' and billing-type tables are shown in grid windows and picked through a shared selector. The
' sorter keeps groups, each bound to a lane that is chosen by rotating through lanes and balancing
' load. Each new element writes an id, an optional strapping value and its lane to the PLC through
' an FControl form, after waiting for the PLC lane variable to read zero; Terminar closes that
' form.
Imports DevExpress.Utils.Layout

Imports Libnodave_WinAC
Imports SL
Imports StrControles
Imports DorraLor.Mensajes
Imports StrExtensiones
Imports CalriRia
Imports SW

Namespace StrTrazabilidad.StrT
Partial Public Class Datos

#Region "Observaciones de albarán o pedido"

    Partial Public Class Maestros

        ''' <summary>
        ''' Actualiza un maestro
        ''' </summary>
        Public Shared Function Actualizar(ByVal CampoCodigo As String, ByVal Codigo As String, ByVal Tabla As String, ByVal Campos() As String, ByVal Valores() As String, ByVal TipoPermisos As String,
                                    Optional ByVal CampoFechaModifica As String = "", Optional ByVal CampoUsuarioModifica As String = "") As Boolean
            ' Returns True when the UPDATE runs, or when every name in Campos is empty and so
            ' nothing needs updating. It returns False (the default) when Codigo is empty, Campos
            ' is Nothing, permission is denied, execution fails or an exception is raised.
            Try

                If Codigo <> "" And Not Campos Is Nothing Then
                    ' "SYSTEM" skips the profile permission check entirely; any other value must
                    ' be granted to the current profile.
                    If TipoPermisos = "SYSTEM" OrElse _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, TipoPermisos, True) Then
                        Dim Sql As String = "UPDATE " & Tabla & " SET"
                        Dim Asig As Integer = 0
                        ' Campos and Valores are parallel arrays, and Valores must have at least
                        ' as many entries as Campos. Empty field names are skipped, so Campos
                        ' {"A","","B"} with Valores {"1","x","2"} gives "UPDATE T SET A=1,B=2".
                        For I As Integer = 0 To Campos.GetUpperBound(0)
                            If Campos(I) <> "" Then
                                If Asig = 0 Then
                                    Sql &= " "
                                Else
                                    Sql &= ","
                                End If
                                Asig += 1
                                ' Unlike Codigo, each value is appended exactly as given, so
                                ' callers must pass it already formatted as an SQL literal (quoted
                                ' text, formatted dates).
                                Sql &= Campos(I) & "=" & Valores(I)
                            End If
                        Next
                        ' The audit fields are only added when at least one real assignment
                        ' exists, so an update never touches just the modification stamp.
                        If Asig > 0 Then
                            If CampoFechaModifica <> "" Then
                                Sql &= "," & CampoFechaModifica & "=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                            End If
                            If CampoUsuarioModifica <> "" Then Sql &= "," & CampoUsuarioModifica & "=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                            ' Only Codigo is quoted, which assumes the key column is text-typed.
                            Sql &= " WHERE " & CampoCodigo & "=" & _Sesion.Db.SQL.PonComillas(Codigo)
                            If _Sesion.Db.EjecutarSql(Sql, False) Then
                                Return True
                            Else
                                Util.MostrarError(New Exception("Error actualizando maestro " & CampoCodigo & "=" & Codigo), "")
                            End If
                        Else
                            ' Nothing to assign counts as success without touching the database.
                            Return True
                        End If
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function

    End Class

    Public Class Observaciones

        ''' <summary>
        ''' Muestra una ventana para definir las observaciones de albarán o pedido
        ''' </summary>
        Public Shared Function PantallaLista() As Boolean
            ' Returns True once the grid call returns; an exception is reported and the function
            ' falls through to False.
            Try
                Dim GDatos As New FGrDatos
                Dim sql As String = "SELECT * FROM TB_OBSERVACIONES ORDER BY DOCUMENTO,DESCRIPCION"
                GDatos.MostrarLista(_Sesion.Db, sql, "Definición de observaciones", False, True, True, False, False, Nothing)
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function

#Region "Selección"

        ''' <summary>
        ''' Selecciona observaciones
        ''' </summary>
        Public Shared Function Seleccionar(ByVal CasillaTexto As Control, ByVal Documento As String) As String
            Try
                ' The always-true base condition lets the document filter be appended as a further
                ' condition without checking whether a first condition already exists.
                Dim Filtro As String = "ID IS NOT NULL"
                ' The document filter is built with ";" as its separator argument, and an empty
                ' Documento leaves all observations selectable.
                If Documento <> "" Then Filtro &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "DOCUMENTO", Documento, False, False, ";")
                Dim Observacion As String = ""
                Dim Valor As String = _ST.Core.Utilidades.Seleccionar(Nothing, "DESCRIPCION,OBSERVACION", "TB_OBSERVACIONES", "", Filtro, "DESCRIPCION", "Seleccione observación", False, Nothing, Observacion)
                ' The observation text is preferred; when it comes back empty, the selector's
                ' returned value is used in its place. When both are empty, the target control is
                ' left untouched.
                If Valor <> "" Or Observacion <> "" Then
                    If Observacion = "" Then Observacion = Valor
                    If Not CasillaTexto Is Nothing Then CasillaTexto.Text = Observacion
                    Return Observacion
                Else
                    Return ""
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Holds the production helpers; its constructor builds the classifier collection from the
    ''' connection it is given.
    ''' </summary>
    Friend Class __Produccion

        Public Clasificadores As __Clasificadores

        Sub New(Conexion As NorsaNia.__Conexion)
            Clasificadores = New __Clasificadores(Conexion)
        End Sub

        Public Function WinPantallaOperaciones(Optional ByVal frmPadre As System.Windows.Forms.Form = Nothing) As Boolean
            ' With no parent form the operations window opens modally; otherwise it becomes a
            ' non-blocking MDI child of frmPadre. Exit Function on error returns False.
            Try
                Dim Fr As New FrmOperaciones(_ST.Core)
                If frmPadre Is Nothing Then
                    Fr.ShowDialog()
                Else
                    Fr.MdiParent = frmPadre
                    Fr.Show()
                End If
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Exit Function
            End Try
        End Function

        ''' <summary>
        ''' Clasificador automático
        ''' </summary>
        Public Class __Clasificador
            ''' <summary>
            ''' The form that polls and writes the PLC variables. It stays Nothing when the sorter
            ''' is built without an IP, and Terminar closes and clears it.
            ''' </summary>
            Private WithEvents _Control As FControl
            ''' <summary>
            ''' Lanes are numbered 1 to _NumeroDestinos; index 0 of the per-lane counts is never
            ''' chosen.
            ''' </summary>
            Private _NumeroDestinos As Integer
            Private _Elementos As List(Of __ClasificadorElemento)
            Private _Agrupaciones As List(Of __ClasificadorAgrupacion)
            Private _Contador As Integer
            Private _Calle As Integer
            Private _DirFlejado As Integer
            ''' <summary>
            ''' The last lane successfully written to the PLC. DimeMejorDestino starts its search
            ''' just after it so that new groups rotate across lanes.
            ''' </summary>
            Private _UltimaCalle As Integer

            Public ReadOnly Property NumeroDestinos As Integer
                Get
                    Return _NumeroDestinos
                End Get
            End Property

            ''' <summary>
            ''' Agrupaciones existentes
            ''' </summary>
            Public ReadOnly Property Agrupaciones As List(Of __ClasificadorAgrupacion)
                Get
                    Return _Agrupaciones
                End Get
            End Property

            ''' <summary>
            ''' Elementos existentes
            ''' </summary>
            Public ReadOnly Property Elementos As List(Of __ClasificadorElemento)
                Get
                    Return _Elementos
                End Get
            End Property

            ''' <summary>
            ''' Número de elementos de una agrupación
            ''' </summary>
            ''' <param name="NumeroAgrupacion">Identificador de la agrupación</param>
            Public ReadOnly Property NumeroElementosAgrupacion(ByVal NumeroAgrupacion As Integer) As Integer
                Get
                    ' Counts by group number across all live elements; it returns 0 for an unknown
                    ' or finished group.
                    Dim Cont As Integer = 0
                    For Each E As __ClasificadorElemento In _Elementos
                        If E.Agrupacion.NumeroAgrupacion = NumeroAgrupacion Then Cont += 1
                    Next
                    Return Cont
                End Get
            End Property

            Public Function DimeMejorDestino() As Integer
                ' The array has _NumeroDestinos+1 slots, so lane numbers index it directly. Each
                ' group adds one to the count of its lane.
                Dim Cantidades(_NumeroDestinos) As Integer
                For Each G As __ClasificadorAgrupacion In _Agrupaciones
                    Cantidades(G.Destino) += 1
                Next
                ' Lanes are scanned from _UltimaCalle+1 to the end, then from 1 to _UltimaCalle,
                ' wrapping round. The first lane with no groups wins at once; otherwise the
                ' least-loaded lane wins, and ties go to the earliest lane in this rotated order
                ' because the comparison is strict. For example, with 3 lanes, _UltimaCalle=1 and
                ' groups on lanes 1,2,3,3, the counts are 1,1,2: lane 2 is taken first and lane 1
                ' does not beat it, so the result is 2.
                Dim ValMinimo As Integer = 999999, Min As Integer = 0
                For I As Integer = _UltimaCalle + 1 To _NumeroDestinos
                    If Cantidades(I) = 0 Then
                        Return I
                    ElseIf Min = 0 OrElse Cantidades(I) < ValMinimo Then
                        Min = I
                        ValMinimo = Cantidades(I)
                    End If
                Next
                For I As Integer = 1 To _UltimaCalle
                    If Cantidades(I) = 0 Then
                        Return I
                    ElseIf Min = 0 OrElse Cantidades(I) < ValMinimo Then
                        Min = I
                        ValMinimo = Cantidades(I)
                    End If
                Next
                ' This is only reached when every lane already holds a group. With zero lanes it
                ' returns 0.
                Return Min
            End Function

            ''' <summary>
            ''' Devuelve la agrupación de un elemento, si no existe la agrupación la crea
            ''' </summary>
            ''' <param name="NumeroAgrupacion">Identificador del grupo ya existente o el nuevo grupo creado</param>
            Private Function DimeAgrupacion(ByVal NumeroAgrupacion As Integer) As __ClasificadorAgrupacion
                ' Linear search by group number. A group's lane is fixed when the group is created
                ' and never recalculated, so all its elements go to the same lane.
                Dim A As __ClasificadorAgrupacion
                For Each A In _Agrupaciones
                    If A.NumeroAgrupacion = NumeroAgrupacion Then Return A
                Next
                ' Creating the group here means that merely asking for a destination (DimeDestino)
                ' registers the group and reserves its lane.
                A = New __ClasificadorAgrupacion
                A.NumeroAgrupacion = NumeroAgrupacion
                A.Destino = DimeMejorDestino()
                _Agrupaciones.Add(A)
                Return A
            End Function

            Public Function DimeDestino(ByVal NumeroAgrupacion As Integer) As Integer
                Dim Agr As __ClasificadorAgrupacion = DimeAgrupacion(NumeroAgrupacion)
                Return Agr.Destino
            End Function

            ''' <summary>
            ''' Añade un elemento a una agrupación
            ''' </summary>
            ''' <param name="Id">Identificador</param>
            ''' <param name="NumeroAgrupacion">Identificador del grupo ya existente o el nuevo grupo creado</param>
            ''' <param name="Flejar">Identifica que se debe añadir a la agrupación un separador</param>
            ''' <param name="Destino">Devuelve el destino al que es enviado</param>
            Public Function NuevoElemento(ByVal Id As String, ByVal NumeroAgrupacion As Integer, ByVal Flejar As Boolean, Optional ByRef Destino As Integer = 0) As Boolean
                Dim E As __ClasificadorElemento
                ' The group is found or created before the element is added, so the element always
                ' references a registered group.
                Dim Agr As __ClasificadorAgrupacion = DimeAgrupacion(NumeroAgrupacion)
                ' Destino is ByRef. Zero means use the group's lane and reports that lane back to
                ' the caller. A non-zero value sends only this element there and leaves the
                ' group's lane unchanged.
                If Destino = 0 Then Destino = Agr.Destino
                E = New __ClasificadorElemento
                E.Agrupacion = Agr
                E.Id = Id
                _Elementos.Add(E)
                ' The element is recorded before the PLC write, and the write's outcome does not
                ' change this function's True result.
                EnviarDestinoPlc(Destino, Flejar)
                Return True
            End Function

            ''' <summary>
            ''' Finaliza una agrupación
            ''' </summary>
            Public Function FinalizarAgrupacion(ByVal NumeroAgrupacion As Integer) As Boolean
                ' The method returns right after removing the group, so the For Each loop never
                ' continues over the changed list. An unknown group number returns False.
                For Each G As __ClasificadorAgrupacion In _Agrupaciones
                    If G.NumeroAgrupacion = NumeroAgrupacion Then
                        'se eliminan los elementos del grupo
                        For I As Integer = _Elementos.Count - 1 To 0 Step -1
                            If _Elementos(I).Agrupacion.NumeroAgrupacion = NumeroAgrupacion Then
                                _Elementos.RemoveAt(I)
                            End If
                        Next
                        ' Removing the group lowers its lane's count, making that lane available
                        ' again to DimeMejorDestino.
                        _Agrupaciones.Remove(G)
                        Return True
                    End If
                Next
            End Function

            ''' <summary>
            ''' Devuelve si la cinta está arrancada
            ''' </summary>
            Public Function CintaArrancada() As Boolean
                ' Returns False when the connection cannot be started or the PLC value reads as
                ' Nothing; otherwise it returns the converted bit.
                If _Control.Iniciar Then
                    Dim Val As Object = _Control.LeerVariable("CintaArrancada")
                    If Not Val Is Nothing Then
                        Return CBool(Val)
                    End If
                End If
            End Function

            ''' <summary>
            ''' Envía una mercancía al destino si puede
            ''' </summary>
            ''' <param name="Calle">Destino de la mercancía</param>
            ''' <param name="Flejar">Indica si se debe flejar</param>
            Private Function EnviarDestinoPlc(ByVal Calle As Integer, ByVal Flejar As Boolean) As Boolean
                ' Each attempt first waits for the PLC lane variable to read 0 (lane free). It
                ' then reads IdAnterior, and writes the strapping value, IdNuevo = IdAnterior+1
                ' (or 1 when unread), and finally the lane. Only a successful lane write ends the
                ' retries.
                Const MaxIntentos As Integer = 20
                Dim VariacionFlejar As Integer
                ' Sets the pause, in milliseconds, taken after the connection starts and before
                ' the writes.
                Dim Pausa As Integer = _ST.Core.ParametroConfiguracion("ClasificadorPausa_ms").A_Integer
                ' With no PLC form, because the sorter was built without an IP, nothing is sent.
                If Not _Control Is Nothing Then
                    _Calle = Calle
                    'se inicia el ciclo para 20 intentos para enviar la mercancia a su calle
                    For X As Integer = 1 To MaxIntentos
                        'se espera a que la calle esté libre
                        Dim C As Integer = 0
                        ' A Nothing read is treated as free and the send goes ahead. A busy lane
                        ' is re-read until C passes 20, that is after 21 busy readings, and then
                        ' the send is abandoned for all remaining attempts.
                        While True
                            C += 1
                            Dim Val As Object = _Control.LeerVariable("Calle")
                            If Val Is Nothing Then
                                Util.DarMensaje("Calle anterior nula")
                                Exit While
                            Else
                                If Extensiones.A_Integer_O(Val) = 0 Then
                                    'La calle está libre
                                    Exit While
                                Else
                                    Util.DarMensaje("Iteración:" & C.ToString & " Calle:" & Val.ToString)
                                    If C > 20 Then
                                        'No se encuentra libre la calle anterior no se desbloquea, se sale del bucle y no se puede enviar la mercancia
                                        Exit Function
                                    End If
                                End If
                            End If
                        End While
                        'se cambian las variables
                        Dim Val1 As Object = _Control.LeerVariable("IdAnterior")
                        Dim NuevoId As Integer
                        If Val1 Is Nothing Then
                            NuevoId = 1
                        Else
                            NuevoId = Extensiones.A_Integer_O(Val1) + 1
                        End If
                        ' The connection is started for each attempt and stopped at the end of
                        ' each failed attempt.
                        If _Control.Iniciar Then
                            Sistema.Pausa(Pausa)
                            'Se escribe la variación de fleje
                            If _DirFlejado > 0 Then
                                If Flejar Then
                                    VariacionFlejar = ModGlobal._ST.Core.ParametroConfiguracion("ClasificIntFlejar").A_Integer
                                Else
                                    VariacionFlejar = ModGlobal._ST.Core.ParametroConfiguracion("ClasificIntNoFlejar").A_Integer
                                End If
                                _Control.Escribir("Flejar", VariacionFlejar)
                            End If
                            _Control.Escribir("IdNuevo", NuevoId)
                            'El último valor se escribe la calle
                            If _Control.Escribir("Calle", Calle) Then
                                ' Records the lane for the rotation in DimeMejorDestino and
                                ' refreshes the form's variable values before leaving the retry
                                ' loop.
                                _UltimaCalle = Calle
                                _Control.LeerVariables()
                                Util.DarMensaje("Ok: " & Calle)
                                'Valor correcto
                                Exit For
                            Else
                                Util.DarMensaje("Intento " & X.ToString)
                                If _DirFlejado > 0 Then
                                    If Flejar Then
                                        'Error leyendo el fleje
                                        Util.DarMensaje("Fleje " & (VariacionFlejar - 1).ToString)
                                        Dim PausaFleje As Integer = ModGlobal._ST.Core.ParametroConfiguracion("ClasificFlejPausa_ms").A_Integer
                                        ' A configured strapping pause of 0 falls back to 1200 ms.
                                        If PausaFleje = 0 Then PausaFleje = 1200
                                        Sistema.Pausa(PausaFleje)
                                        Dim ValorNoFlejar As Integer = ModGlobal._ST.Core.ParametroConfiguracion("ClasificIntNoFlejar").A_Integer
                                        Util.DarMensaje("Fleje " & (ValorNoFlejar - 1).ToString)
                                        ' After a failed lane write on a strapped element, the
                                        ' no-strap value is written before the next attempt.
                                        _Control.Escribir("Flejar", ValorNoFlejar)
                                    End If
                                End If
                                'Error, lo volvemos a intentar
                            End If
                            _Control.Detener()
                        Else
                            MsgBox("Error iniciando la conexión al clasificador")
                        End If
                    Next
                End If
            End Function

            Public Sub New(ByVal NumeroDeDestinos As Integer, ByVal Nombre As String, ByVal Milisegundos As Integer, ByVal IP As String, ByVal Puerto As Integer, ByVal Rack As Integer, ByVal Slot As Integer,
                           ByVal DB As Integer, ByVal DirIdNuevo As Integer, ByVal DirCalle As Integer, ByVal DirIdAnterior As Integer, ByVal CintaDB As Integer, ByVal CintaDireccion As Integer,
                           ByVal CintaBit As Integer, ByVal FlejadoDireccion As Integer)
                ' The lists start empty, so the first group gets lane 1 when _UltimaCalle is 0, or
                ' the next free lane in rotation otherwise.
                _NumeroDestinos = NumeroDeDestinos
                _Agrupaciones = New List(Of __ClasificadorAgrupacion)
                _Elementos = New List(Of __ClasificadorElemento)
                ' Without an IP no form or connection is created, and the sorter only tracks
                ' groups and elements in memory.
                If IP <> "" Then
                    'Creamos la interface que se conectará con el plc
                    Dim Intf As Libnodave_WinAC.__Conexion = New Libnodave_WinAC.__Conexion(IP, IP, Puerto, Rack, Slot)
                    'CintaArrancada, IdNuevo, Calle y IdAnterior
                    Dim NumeroVariables As Integer = 3
                    ' A positive strapping address both stores _DirFlejado, which enables
                    ' strapping writes, and reserves an extra variable slot.
                    If FlejadoDireccion > 0 Then
                        _DirFlejado = FlejadoDireccion
                        NumeroVariables += 1
                    End If
                    ' NumeroVariables is the upper bound, so a value of 3 gives four slots (0..3)
                    ' for IdNuevo, Calle, IdAnterior and CintaArrancada. With strapping it is 4,
                    ' giving five slots, and slot 4 holds Flejar.
                    Dim Vars(NumeroVariables) As __Variable
                    ' The integer variables share DB with a size of 2. The conveyor bit lives in
                    ' its own CintaDB, and CintaBit takes the size position.
                    Dim V1 As __Variable = New __Variable("IdNuevo", "IdNuevo", DB, DirIdNuevo, 2, __Variable.TiposDato.Entero, True, True, False, "")
                    Dim V2 As __Variable = New __Variable("Calle", "Calle", DB, DirCalle, 2, __Variable.TiposDato.Entero, True, True, True, "")
                    Dim V3 As __Variable = New __Variable("IdAnterior", "IdAnterior", DB, DirIdAnterior, 2, __Variable.TiposDato.Entero, True, False, False, "")
                    Dim V4 As __Variable = New __Variable("CintaArrancada", "CintaArrancada", CintaDB, CintaDireccion, CintaBit, __Variable.TiposDato.Bit, True, False, True, "")
                    Vars(0) = V1
                    Vars(1) = V2
                    Vars(2) = V3
                    Vars(3) = V4
                    If FlejadoDireccion > 0 Then
                        Dim V5 As __Variable = New __Variable("Flejar", "Flejar", DB, FlejadoDireccion, 2, __Variable.TiposDato.Entero, True, True, False, "")
                        Vars(4) = V5
                    End If
                    ' The form polls every Milisegundos ms. It is shown without staying on top and
                    ' started immediately so the variables are read from construction onward.
                    _Control = New FControl(Intf, Milisegundos, Vars)
                    _Control.TopMost = False
                    _Control.Show()
                    _Control.Iniciar()
                End If
            End Sub

            ''' <summary>
            ''' Each read notification from the form is received and ignored; values are instead
            ''' pulled with LeerVariable when needed.
            ''' </summary>
            Private Sub _Control_Variable_Leida(Variable As __Variable, Valor As Object) Handles _Control.Variable_Leida
                Return
            End Sub

            Public Function Terminar() As Boolean
                Try
                    ' Any exception from stopping, including when no form exists, is swallowed so
                    ' that the Finally block still closes and clears the form.
                    Try
                        _Control.Detener()
                    Catch ex As Exception
                    End Try
                Finally
                    ' Once _Control is Nothing, later sends are skipped.
                    If Not _Control Is Nothing Then _Control.Close()
                    _Control = Nothing
                End Try
                Return True
            End Function

        End Class

        ''' <summary>
        ''' Elemento de clasificación
        ''' </summary>
        Public Class __ClasificadorElemento
            ''' <summary>
            ''' Free-form identifier of the sorted item, stored as given.
            ''' </summary>
            Public Property Id As String
            ''' <summary>
            ''' The element is linked to its group object rather than to a group number, so it
            ''' follows that group's lane.
            ''' </summary>
            Public Property Agrupacion As __ClasificadorAgrupacion
        End Class

        ''' <summary>
        ''' Agrupación de elementos de clasificación
        ''' </summary>
        Public Class __ClasificadorAgrupacion
            Public Property NumeroAgrupacion As Integer
            ''' <summary>
            ''' Lane number 1..NumeroDestinos assigned when the group is created.
            ''' </summary>
            Public Property Destino As Integer
        End Class

    End Class

#End Region

#Region "Clases peso"

    Public Class ClasesPeso

        Public Shared Function PantallaDefinir() As Boolean
            Try
                Dim GDatos As New FGrDatos
                Dim sql As String = "SELECT * FROM TB_CLASES_PESO ORDER BY ClasePeso"
                ' Same grid call as the billing types, with the fifth flag set to True unlike the
                ' observations list.
                GDatos.MostrarLista(_Sesion.Db, sql, "Tipos de clases de peso", False, True, True, False, True, Nothing)
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Exit Function
            End Try
        End Function

        ''' <summary>
        ''' Selecciona clases de peso
        ''' </summary>
        Public Shared Function Seleccionar(Optional ByVal CasillaTexto As TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
            Try
                Dim Dato As String = ""
                ' Returns whatever the shared selector returns; Dato receives extra data that this
                ' method does not use.
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "ClasePeso,Descripcion", "TB_CLASES_PESO", "", "", "ClasePeso", "SELECCIONE CLASE DE PESO", Multiseleccion, Nothing, Dato)
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

    End Class

#End Region

#Region "Tipos de facturación"

    Public Class TiposFacturacion

        ''' <summary>
        ''' The member order gives the values 0 to 3 that are listed in DimeTipoFra's description.
        ''' </summary>
        Public Enum TiposFra
            PorCliente
            PorCentro
            PorAlbaran
            PorNumeroPedido
        End Enum

        Public Shared Function PantallaDefinir() As Boolean
            Try
                Dim GDatos As New FGrDatos
                Dim sql As String = "SELECT CODIGO,DESCRIPCION,TIPO_FRA,DIRECCION_FRA FROM TB_TIPOS_FACT ORDER BY CODIGO"
                GDatos.MostrarLista(_Sesion.Db, sql, "Tipo de facturación", False, True, True, False, True, Nothing)
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Exit Function
            End Try
        End Function

        ''' <summary>
        ''' Selecciona tipo de facturación
        ''' </summary>
        Public Shared Function Seleccionar(Optional ByVal CasillaTexto As TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
            Try
                Dim Dato As String = ""
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "CODIGO,DESCRIPCION,TIPO_FRA,DIRECCION_FRA", "TB_TIPOS_FACT", "", "", "CODIGO", "Tipo de facturación", Multiseleccion, Nothing, Dato)
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Dime el tipo de facturación (Return = 0: Por cliente, 1: Por Centro, 2: por albarán, 3: por número de pedido)
        ''' </summary>
        ''' <param name="CodTercero">Código del tercero</param>
        ''' <param name="DireccionFra">Obsoleto</param>
        Public Shared Function DimeTipoFra(ByVal CodTercero As String, Optional ByRef DireccionFra As String = "") As TiposFra
            Try
                ' A third party with no billing type code falls back to per-customer billing
                ' without reading the billing type table.
                Dim TipoFac As String = Terceros.DimeDato(CodTercero, "COD_TIPFAC")
                If TipoFac = "" Then
                    Return TiposFra.PorCliente
                Else
                    Dim TipoFra As String = TiposFacturacion.DimeDato(TipoFac, "TIPO_FRA")
                    ' DireccionFra is only filled when the third party has a billing type code;
                    ' otherwise it keeps the caller's value.
                    DireccionFra = TiposFacturacion.DimeDato(TipoFac, "DIRECCION_FRA")
                    ' Both the short and the "POR_"-prefixed spellings are accepted. Any other
                    ' text, including an empty one, falls back to PorCliente, as do errors.
                    Select Case TipoFra
                        Case "CLIENTE", "POR_CLIENTE"
                            Return TiposFra.PorCliente
                        Case "CENTRO", "POR_CENTRO"
                            Return TiposFra.PorCentro
                        Case "ALBARAN", "POR_ALBARAN"
                            Return TiposFra.PorAlbaran
                        Case "PEDIDO", "POR_PEDIDO"
                            Return TiposFra.PorNumeroPedido
                        Case Else
                            Return TiposFra.PorCliente
                    End Select
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return TiposFra.PorCliente
            End Try
        End Function

#Region "Por formulario"

        Public Shared Function DimeDato(ByVal TipoFacturacion As String, ByVal Campo As String) As String
            Try
                ' Campo is placed in the SELECT as given, while the code is quoted.
                Dim Sql As String = "SELECT " & Campo & " FROM TB_TIPOS_FACT WHERE CODIGO=" & _Sesion.Db.SQL.PonComillas(TipoFacturacion)
                Dim O() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If O Is Nothing Then
                    Return ""
                Else
                    ' Returns the first element of the returned row as text, and an empty string
                    ' when no row matches.
                    Return O(0).ToString
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

#End Region

    End Class

#End Region

End Class
End Namespace
