' Executes what a menu branch stands for. When the branch names a form, its Formularios row gives
' the assembly, class and method. The class is instantiated by reflection, reusing an object
' registered for its assembly when possible and otherwise filling a constructor from
' ParametrosFormulario rows. The method's arguments come from ParametrosRama rows, and both kinds
' of row match parameters by Orden and nest through IdPadre to build object arguments recursively.
' Branches without a form run a SQL listing or open a URL. Form and SQL launches finish by writing
' an audit row with the branch's path.
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Navigation
Imports DorraLor
Imports NorsaNia.__Maestro
Imports SW
Imports StrConfig
Imports StrExtensiones
Imports System.Reflection
Imports System.Data.SqlClient

Partial Public Class __Auth

    ''' <summary>
    ''' Objects reused by reflective launches, at most one per assembly name. DameClaseInstanciada
    ''' looks them up by full type name plus assembly.
    ''' </summary>
    Private ClasesInstanciadas As List(Of ClaseInstanciada) = New List(Of ClaseInstanciada)
    Private Structure ClaseInstanciada
        Dim FullName As String
        Dim Clase As Object
        Dim AssemblyName As String
    End Structure

    ''' <summary>
    ''' Throws nothing: any failure is shown to the user. The steps run in order: load the assembly,
    ''' resolve the type, get or build an instance, pick the method, build its arguments, invoke it,
    ''' then title and audit.
    ''' </summary>
    Public Sub LanzarFormulario(ByVal IdRama As Integer)
        Try
            Dim dr As DataRow = Ramas.DataRow(IdRama)
            Dim idFormulario As Integer = Me.DBS.A_Integer(dr("IdFormulario"))

            If idFormulario > 0 Then
                If Formularios.Existe(idFormulario) Then
                    'Mediante reflection instanciamos el objeto de la clase
                    Dim AssemblyName As String = Formularios.ValorCampo(idFormulario, "Assembly").ToString
                    Dim FullNameClase As String = Formularios.ValorCampo(idFormulario, "Clase").ToString

                    Dim Metodo As String = Formularios.ValorCampo(idFormulario, "Metodo").ToString

                    'Leemos el assembly con el que el formulario trabajará
                    Dim assemblyClase As Assembly = Me.DameAssembly(AssemblyName)
                    'Leemos el tipo correspondiete a la clase con la que el formulario trabajará
                    Dim tipo As Type = DameTipoClase(assemblyClase, FullNameClase)
                    ' The resolved type's assembly name, not the configured one, is the key used
                    ' for instance reuse and registration.
                    Dim AssemblyNameClase As String = tipo.Assembly.GetName.Name

                    Dim Clase As Object = DameInstanciaConstructor(tipo, idFormulario, 0, AssemblyNameClase)
                    Dim MetodoClase As MethodInfo
                    MetodoClase = DameMethodInfo(tipo, Metodo, IdRama)

                    If MetodoClase Is Nothing Then
                        MsgBox("No se ha devuelto el método " & Metodo & " correspondiente para la clase " & AssemblyName & "." & FullNameClase)
                        Return
                    End If

                    Dim _ArrayList As New ArrayList
                    Dim params As ParameterInfo() = MetodoClase.GetParameters()
                    Dim numParams As Integer = 0
                    ' Parameters are matched by 1-based position against the Orden of the branch's
                    ' top-level ParametrosRama rows. For example, the second parameter uses the
                    ' row with Orden=2. Without a matching row the id converts to 0.
                    For Each info As ParameterInfo In params
                        numParams += 1
                        Dim s As String = "IdRama=" & IdRama & " AND (IdPadre IS NULL OR IdPadre = 0) AND Orden=" & numParams
                        Dim paramId As Integer = Me.DBS.A_Integer(ParametrosRama.ValorCampo_C(s, "IdParamRama"))
                        Dim parametro As Object = DameParametroMetodo(info, paramId, AssemblyNameClase)
                        _ArrayList.Add(parametro)
                    Next
                    Dim paramsArr As Object() = _ArrayList.ToArray()

                    'Invocamos el método formulario con los parámetros establecidos
                    Dim ClasePrincipal As Object = MetodoClase.Invoke(Clase, paramsArr)

                    'El nombre de la rama en el arbol
                    Dim nombre As String = (Ramas.ValorCampo(IdRama, "Nombre")).ToString()
                    'Establecemos el título al formulario principal
                    Try
                        ' The title is set only when the result has a Text property. A non-Form
                        ' object with Text makes TryCast return Nothing, and the resulting
                        ' exception is swallowed, leaving the title unset.
                        If Not ClasePrincipal Is Nothing Then
                            If Not ClasePrincipal.GetType().GetProperty("Text") Is Nothing Then
                                TryCast(ClasePrincipal, System.Windows.Forms.Form).Text = nombre
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Else
                    MsgBox("No se encuentra el formulario para la rama con el id formulario " & idFormulario)
                    Return
                End If
            Else
                ' SQL actions run the Accion text against the principal DB rather than DBS. The
                ' grid's search code is derived from the query text. HTML and URL actions return
                ' before the audit, so they are never recorded. A type matching none of the three
                ' cases falls through to the audit.
                Dim TipoAccion As String = Me.DBS.A_Texto(dr("TipoAccion"))
                Select Case TipoAccion
                    Case TiposAccion.SQL
                        Dim accion As String = Me.DBS.A_Texto(dr("Accion"))
                        Dim nombre As String = Me.DBS.A_Texto(dr("Nombre"))
                        Dim CodigoBusqueda As String = STR_Hash(accion, accion)
                        Dim filtro As String = ""
                        If Not DB Is Nothing Then
                            XtraGridManager.MostrarGrid_Listado(nombre, accion, filtro, DB, , , CodigoBusqueda, , CType(_strAccordionControl.Parent, System.Windows.Forms.Form))
                        Else
                            Util.DarMensaje("Conexión BBDD no inicializada")
                            Return
                        End If

                    Case TiposAccion.HTML
                        Return

                    Case TiposAccion.URL
                        Dim url As String = Me.DBS.A_Texto(dr("Accion"))
                        Process.Start(url)
                        Return

                End Select
            End If

            ' Reached after a form method was invoked, after a SQL listing, or after an unmatched
            ' action type. It is not reached when the form record or the method is missing.
            RegistrarAuditoriaRama(dr)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Resolves one constructor argument from a ParametrosFormulario row, and a row marked NoUsar
    ''' yields Nothing. The configuration type gets a new instance only when child rows exist,
    ''' otherwise the shared Config. This class's own type gets Me, and a Form gets the accordion's
    ''' parent. __Conexion and __DB treat Valor as a SQL Server connection string. Other types go
    ''' through Convert.ChangeType on Valor, falling back to building the object from this row's
    ''' children.
    ''' </summary>
    Private Function DameParametroConstructor(ByVal Info_ As ParameterInfo, ByVal IdParametro_ As Integer, ByVal AssemblyName_ As String) As Object

        Try
            Dim Type_ As Type = Info_.ParameterType

            Dim IdFormulario As Integer = Me.DBS.A_Integer(ParametrosFormulario.ValorCampo(IdParametro_, "IdFormulario"))
            Dim Valor As String = ParametrosFormulario.ValorCampo_s(IdParametro_, "Valor")
            Dim NoUsar As Boolean = A_Boolean(ParametrosFormulario.ValorCampo(IdParametro_, "NoUsar").ToString)

            If NoUsar Then
                Return Nothing
            End If

            Select Case Type_.FullName
                Case CType(Config, Object).GetType.FullName
                    ' Only child rows describe an instance of its own; without them the shared
                    ' configuration is passed.
                    Dim c As Object = Nothing
                    If ParametrosFormulario.NumeroRegistros("IdPadre = " & IdParametro_) > 0 Then
                        c = DameInstanciaConstructor(Type_, IdFormulario, IdParametro_, AssemblyName_)
                    End If
                    If c Is Nothing Then
                        c = Config
                    End If
                    Return c

                Case (Me).GetType.FullName
                    Return Me

                Case "System.Windows.Forms.Form"
                    Return _strAccordionControl.Parent

                Case "NorsaNia.__Conexion"
                    ' An empty Valor reuses the current connection. Otherwise a new principal
                    ' database is opened on Valor, reading the dictionary files from the
                    ' application folder when present, while the system and master databases come
                    ' from the configuration.
                    If Valor = "" Then
                        Return Conexion

                    Else
                        Dim Diccionario_ As __Diccionario = Nothing

                        Dim DirEmpresa As String = My.Application.Info.DirectoryPath & "\Empresa.XmlDiccionario"
                        If File.Exists(DirEmpresa) Then
                            Diccionario_ = New __Diccionario
                            Diccionario_.Leer(DirEmpresa)

                            Dim FicheroECM As String = My.Application.Info.DirectoryPath & "\ECM.XmlDiccionario"
                            If File.Exists(FicheroECM) Then
                                Diccionario_.ImportarComplemento(FicheroECM)
                            End If
                        End If

                        Dim DB As __DB = New __DB(SL.__DB.TiposConexion.SqlServer, Valor, "", Diccionario_, "", "", 45, "")
                        Dim DB_DBS As __DB = NorsaNia.__Identificacion.__LeerConfig_Db(Config, NorsaNia.__Conexion.BasesDeDatos.DBS)
                        Dim DBM As __DB = NorsaNia.__Identificacion.__LeerConfig_Db(Config, NorsaNia.__Conexion.BasesDeDatos.DBM)
                        Return New NorsaNia.__Conexion(DB, Identificacion, DB_DBS, DBM, "", Nothing, "")

                    End If


                Case "SW.__DB"
                    Return New __DB(SL.__DB.TiposConexion.SqlServer, Valor, "", Nothing, "", "", 45, "")

                ' "System.Int32&" and "System.String&" are the full names of ByRef parameters. A
                ' ByVal Integer reaches Case Else and is converted by ChangeType instead.
                Case "System.Int32&"
                    Return CInt(Valor)

                Case "System.String&"
                    Return Valor

                Case Else
                    'INTENTAMOS AVERIGUAR SI TIPOS SIMPLES
                    Try
                        Dim c As Object = System.Convert.ChangeType(Valor, Type_)
                        Return c
                    Catch ex As Exception
                        Dim c As Object = DameInstanciaConstructor(Type_, IdFormulario, IdParametro_, AssemblyName_)
                        Return c
                    End Try


            End Select

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Reuses a registered object with the same full name and assembly. If nothing is registered
    ''' yet and the assembly is the configured App, a constructor taking this __Auth is tried first,
    ''' and its failure just falls through. Otherwise a constructor is chosen and each position
    ''' filled from exactly one matching row; zero or several rows give Nothing. A failed
    ''' construction returns Nothing.
    ''' </summary>
    Private Function DameInstanciaConstructor(ByVal Type_ As Type, ByVal IdFormulario_ As Integer, ByVal IdPadre_ As Integer, ByVal AssemblyName_ As String) As Object

        Try
            Dim _ArrayList As New ArrayList

            Dim Objeto As Object = DameClaseInstanciada(Type_.FullName, AssemblyName_)

            If Not Objeto Is Nothing Then
                Return Objeto
            End If

            If ClasesInstanciadas.Count = 0 Then
                If AssemblyName_ = Config.App Then
                    Dim ArrayLis As New ArrayList
                    ArrayLis.Add(Me)

                    Dim parametros_ As Object() = ArrayLis.ToArray()
                    Try
                        Objeto = Activator.CreateInstance(Type_, parametros_)
                        ' Este objeto ya queda registrado en la colección interna de __auth
                        AnyadirClaseInstanciada(Objeto)
                        Return Objeto
                    Catch ex As Exception
                    End Try
                End If
            End If

            Dim Constructor_ As MethodBase = DameConstructorInfo(Type_, IdFormulario_, IdPadre_)
            If Constructor_ Is Nothing Then
                Return Nothing
            End If

            Dim params As ParameterInfo() = Constructor_.GetParameters()
            Dim numParams As Integer = 0

            For Each info As ParameterInfo In params
                numParams += 1
                Dim LocationAssembly As String = info.ParameterType.Assembly.Location
                Dim Type As Type = info.ParameterType

                Dim Where As String = "IdFormulario=" & IdFormulario_
                ' A parent id of 0 selects top-level rows, stored as NULL or 0. A positive id
                ' selects the rows nested under that parameter.
                If IdPadre_ > 0 Then Where &= " AND IdPadre =" & IdPadre_ Else Where &= " AND (IdPadre IS NULL OR IdPadre = 0)"
                Where &= " AND Orden=" & numParams

                If ParametrosFormulario.NumeroRegistros(Where) = 1 Then
                    Dim paramId As Integer = ParametrosFormulario.DimeId_C(Where)
                    Dim parametro As Object = DameParametroConstructor(info, paramId, AssemblyName_)
                    _ArrayList.Add(parametro)

                Else
                    ' Cuando el valor del constructor sea NULL pasamos un objeto NULL
                    _ArrayList.Add(Nothing)

                End If
            Next

            Dim parametros As Object() = _ArrayList.ToArray()
            Try
                Objeto = Activator.CreateInstance(Type_, parametros)
            Catch ex As Exception
                Return Nothing
            End Try

            ' Este objeto ya queda registrado en la colección interna de __auth
            AnyadirClaseInstanciada(Objeto)

            Return Objeto

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the object was added. Any assembly already present blocks the
    ''' addition, and an assembly named StrTrazabilidad, compared case-insensitively, is never
    ''' registered.
    ''' </summary>
    Private Function AnyadirClaseInstanciada(ByVal Clase_ As Object) As Boolean
        For Each ci In ClasesInstanciadas
            If ci.AssemblyName = Clase_.GetType.Assembly.GetName.Name Then
                'Al estar inicializada ya no la instanciamos
                Return False
            End If
        Next

        If Clase_.GetType.Assembly.GetName.Name.ToLower = "StrTrazabilidad".ToLower Then
            Return False
        End If

        Dim new_ As ClaseInstanciada

        new_.FullName = Clase_.GetType.FullName
        new_.Clase = Clase_
        new_.AssemblyName = Clase_.GetType.Assembly.GetName.Name
        ClasesInstanciadas.Add(new_)
        Return True

    End Function

    ''' <summary>
    ''' Linear search; both the full type name and the assembly name must match exactly.
    ''' </summary>
    Private Function DameClaseInstanciada(ByVal FullName_ As String, ByVal AssemblyName_ As String) As Object

        For Each ci As ClaseInstanciada In ClasesInstanciadas
            If ci.FullName = FullName_ AndAlso ci.AssemblyName = AssemblyName_ Then
                Return ci.Clase
            End If
        Next

        Return Nothing

    End Function

    'Solo se hace mediante la clase Config y la fuciones resultado de leer datos del auth
    Private Function DameParametroMetodo(ByVal Info As ParameterInfo, ByVal IdParametro As Integer, ByVal AssemblyName As String) As Object
        Try
            Dim _Type As Type = Info.ParameterType

            Dim Valor As String = ParametrosRama.ValorCampo_s(IdParametro, "Valor")
            Dim NoUsar As Boolean = A_Boolean(ParametrosRama.ValorCampo(IdParametro, "NoUsar").ToString)

            If NoUsar Then
                Return Type.Missing
            End If

            Select Case _Type.FullName
                Case CType(Config, Object).GetType.FullName
                    Return Config

                Case (Me).GetType.FullName
                    Return Me

                Case "System.Windows.Forms.Form", "System.Windows.Forms.Form&"
                    Dim IdRama As Integer = A_Integer(ParametrosRama.ValorCampo_s(IdParametro, "IdRama"))
                    If A_Boolean(Ramas.ValorCampo_s(IdRama, "MDI")) Then
                        Return _strAccordionControl.Parent
                    Else
                        Return Nothing
                    End If

                Case "NorsaNia.__Conexion"
                    ' Here a whitespace-only Valor also counts as empty, whereas the constructor
                    ' variant only treats "" that way.
                    If String.IsNullOrWhiteSpace(Valor) Then
                        Return Conexion

                    Else
                        Dim Diccionario_ As __Diccionario = Nothing

                        Dim DirEmpresa As String = My.Application.Info.DirectoryPath & "\Empresa.XmlDiccionario"
                        If File.Exists(DirEmpresa) Then
                            Diccionario_ = New __Diccionario
                            Diccionario_.Leer(DirEmpresa)

                            Dim FicheroECM As String = My.Application.Info.DirectoryPath & "\ECM.XmlDiccionario"
                            If File.Exists(FicheroECM) Then
                                Diccionario_.ImportarComplemento(FicheroECM)
                            End If

                        End If

                        Dim DB As __DB = New __DB(SL.__DB.TiposConexion.SqlServer, Valor, "", Diccionario_, "", "", 45, "")
                        Dim DB_DBS As __DB = NorsaNia.__Identificacion.__LeerConfig_Db(Config, NorsaNia.__Conexion.BasesDeDatos.DBS)
                        Dim DBM As __DB = NorsaNia.__Identificacion.__LeerConfig_Db(Config, NorsaNia.__Conexion.BasesDeDatos.DBM)
                        Return New NorsaNia.__Conexion(DB, Identificacion, DB_DBS, DBM, "", Nothing, "")

                    End If

                Case "SW.__DB"
                    Return New __DB(SL.__DB.TiposConexion.SqlServer, Valor, "", Nothing, "", "", 45, "")

                Case "System.Int32&"
                    Return CInt(Valor)

                Case "System.String&"
                    Return Valor

                Case Else
                    'INTENTAMOS AVERIGUAR SI TIPOS SIMPLES
                    Try
                        Dim c As Object = System.Convert.ChangeType(Valor, _Type)
                        Return c
                    Catch ex As Exception
                        Dim c As Object = DameInstanciaMetodo(_Type, IdParametro, AssemblyName)
                        Return c
                    End Try


            End Select

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Always builds a new instance, which is not registered for reuse. Without a form id,
    ''' DameConstructorInfo asks the user to pick when several constructors exist. Arguments come
    ''' from ParametrosRama rows under IdPadre, matched by Orden; a position without exactly one row
    ''' gets Nothing.
    ''' </summary>
    Private Function DameInstanciaMetodo(ByVal Type As Type, ByVal IdPadre As Integer, ByVal AssemblyName As String) As Object

        Try
            Dim _ArrayList As New ArrayList

            Dim MetodoConstructor As MethodBase = DameConstructorInfo(Type)

            Dim params As ParameterInfo() = MetodoConstructor.GetParameters()

            Dim numParams As Integer = 0
            For Each info As ParameterInfo In params
                numParams += 1
                Dim LocationAssembly As String = info.ParameterType.Assembly.Location
                Dim Type_ As Type = info.ParameterType

                Dim Where As String = "IdPadre=" & IdPadre & " AND Orden=" & numParams

                If ParametrosRama.NumeroRegistros(Where) = 1 Then
                    'METODO CON PARAMETROS
                    Dim Valor As String = ParametrosRama.ValorCampo_C_s(Where, "Valor")
                    Dim paramId As Integer = ParametrosRama.DimeId_C(Where)
                    Dim parametro As Object = DameParametroMetodo(info, paramId, AssemblyName)
                    _ArrayList.Add(parametro)

                Else
                    ' Cuando el valor del constructor sea NULL pasamos un objeto NULL
                    _ArrayList.Add(Nothing)

                End If
            Next

            Dim params_ As Object() = _ArrayList.ToArray()
            Dim Obj As Object = Activator.CreateInstance(Type, params_)
            Return Obj

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Considers public instance constructors only. A single constructor is returned directly. With
    ''' several and no form id, the user picks from a grid, and a cancel gives Nothing. With a form
    ''' id, the first constructor is taken whose parameter count equals the row count at that level
    ''' and whose parameter types match the Tipo column row by row. For example, rows System.String
    ''' then System.Int32 match New(String, Integer).
    ''' </summary>
    Public Function DameConstructorInfo(ByVal Type As Type, Optional IdFormulario As Integer = 0, Optional ByVal IdPadre As Integer = 0) As MethodBase

        Try
            Dim Retorno As MethodBase = Nothing

            Dim listConstructores As List(Of ConstructorInfo) = Type.GetConstructors.ToList
            Dim numConstructores As Integer = listConstructores.Count

            If numConstructores = 1 Then
                Retorno = listConstructores(0)

            ElseIf numConstructores > 1 Then
                If IdFormulario = 0 Then
                    Dim dt As New DataTable
                    dt.Columns.Add("Id", GetType(Integer))
                    ' The column type is String, taken from the constructor name's runtime type.
                    dt.Columns.Add("FullName", listConstructores(0).Name.GetType)
                    For Each c In listConstructores
                        Dim dr As DataRow = dt.NewRow
                        dr("Id") = listConstructores.IndexOf(c)
                        dr("FullName") = c.ToString
                        dt.Rows.Add(dr)
                    Next

                    Dim filasSelec As DataTable = XtraGridManager.MostrarGrid_Seleccion("Varios constructores para la clase [ " & Type.Name & " ]. Seleccione el constructor a emplear", dt)
                    If filasSelec Is Nothing Then
                        Retorno = Nothing
                    Else
                        Dim selecId As Integer = filasSelec(0)("Id")
                        Retorno = listConstructores(selecId)
                    End If

                Else
                    Dim where As String = "IdFormulario=" & IdFormulario
                    If IdPadre > 0 Then where &= " AND IdPadre=" & IdPadre Else where &= " AND (IdPadre IS NULL OR IdPadre = 0)"
                    Dim parametros As DataTable = ParametrosFormulario.DataTable("*", where)
                    For Each c As ConstructorInfo In listConstructores
                        Dim params As ParameterInfo() = c.GetParameters()
                        If parametros.Rows.Count = params.Count Then
                            If params.Count = 0 Then
                                Retorno = c
                                Exit For

                            Else
                                Dim mismativo As Boolean = True
                                For i As Integer = 0 To params.Count - 1
                                    ' Rows are compared in the order the DataTable returns them,
                                    ' since no sort is requested here.
                                    If Not params(i).ParameterType.FullName.Equals(Me.DBS.A_Texto(parametros(i)("Tipo"))) Then
                                        mismativo = False
                                        Exit For
                                    End If
                                Next
                                If mismativo Then
                                    Retorno = c
                                    Exit For

                                End If
                            End If
                        End If
                    Next

                End If

            Else
                MessageBox.Show("La clase " & Type.FullName & " no tiene constructores")
                Retorno = Nothing

            End If

            Return Retorno

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Always shows the selection grid, even when only one method has the name. The selected Id is
    ''' an index into the full GetMethods list, not into the filtered rows. A cancel returns
    ''' Nothing.
    ''' </summary>
    Public Function DameParametrosMetodo(ByVal Type As Type, ByVal NombreMetodo As String) As ParameterInfo()
        Try
            Dim listMetodos As New List(Of MethodInfo)
            listMetodos = Type.GetMethods.ToList

            'Averiguamos si hay más de un método con el mismo nombre
            Dim dt As New DataTable
            dt.Columns.Add("Id", GetType(Integer))
            dt.Columns.Add("Name", listMetodos(0).Name.GetType)
            dt.Columns.Add("Descripcion", listMetodos(0).Name.GetType)
            dt.Columns.Add("Module", listMetodos(0).Module.GetType)
            For Each m As MethodInfo In listMetodos
                If m.Name = NombreMetodo Then
                    Dim dr As DataRow = dt.NewRow
                    dr("Id") = listMetodos.IndexOf(m)
                    dr("Name") = m.Name
                    dr("Descripcion") = m.ToString
                    dr("Module") = m.Module
                    dt.Rows.Add(dr)
                End If
            Next

            Dim filasSelec As DataTable = XtraGridManager.MostrarGrid_Seleccion("Método ambiguo. Seleccione el método a emplear", dt)
            If filasSelec Is Nothing Then
                Return Nothing
            Else
                Dim selecId As Integer = filasSelec(0)("Id")
                Return listMetodos(selecId).GetParameters
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Collects every public method with exactly this name, overloads included, in GetMethods
    ''' order.
    ''' </summary>
    Public Function DameMetodos(ByVal Type As Type, ByVal NombreMetodo As String) As MethodInfo()
        Try
            Dim listMetodos As New List(Of MethodInfo)
            Dim ListaRetorno As New List(Of MethodInfo)
            listMetodos = Type.GetMethods.ToList

            'Averiguamos si hay más de un método con el mismo nombre
            For Each m As MethodInfo In listMetodos
                If m.Name = NombreMetodo Then
                    ListaRetorno.Add(m)
                End If
            Next

            Return ListaRetorno.ToArray

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    'Prefetible a usar las llamadas desde el formulario
    Public Function DameMethodInfo(ByVal Type As Type, ByVal Metodo As String, Optional ByVal IdRama As Integer = 0) As MethodInfo
        Try
            Dim m As MethodInfo = Nothing

            ' Para obtener el método con todos sus datos . [ Para quedarse con  el único método con ése nombre]
            Try
                m = Type.GetMethod(Metodo)
            Catch ex As AmbiguousMatchException
                Dim Where As String = "IdRama=" & IdRama & " AND (IdPadre IS NULL OR IdPadre = 0)"
                Dim parametros As DataTable = ParametrosRama.DataTable("*", Where)
                For Each mi As MethodInfo In DameMetodos(Type, Metodo)
                    Dim params As ParameterInfo() = mi.GetParameters()
                    If parametros.Rows.Count = params.Count Then
                        If params.Count = 0 Then
                            m = mi
                            Exit For

                        Else
                            Dim mismativo As Boolean = True
                            For i As Integer = 0 To params.Count - 1
                                If Not params(i).ParameterType.FullName.Equals(Me.DBS.A_Texto(parametros(i)("Tipo"))) Then
                                    mismativo = False
                                    Exit For
                                End If
                            Next
                            If mismativo Then
                                m = mi
                                Exit For

                            End If
                        End If
                    End If
                Next
            End Try

            Return m

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Tries the name relative to the application folder first, then the string as given, either an
    ''' absolute path or a path relative to the current directory. If both attempts fail, the error
    ''' is shown and Nothing is returned.
    ''' </summary>
    Public Function DameAssembly(ByVal Cadena As String) As System.Reflection.Assembly

        Try
            'PRIMERO LO CARGAMOS LOCAL Y SI NO ..
            Dim Assembly As System.Reflection.Assembly

            Try
                Assembly = System.Reflection.Assembly.LoadFrom(My.Application.Info.DirectoryPath & "\" & Cadena)
            Catch ex As Exception
                Assembly = System.Reflection.Assembly.LoadFrom(Cadena)
            End Try

            Return Assembly

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Tries the name as written, then prefixed with the assembly's simple name. For example,
    ''' assembly Ventas with class frmPedidos is retried as Ventas.frmPedidos. If neither exists,
    ''' the user sees the error and gets Nothing.
    ''' </summary>
    Public Function DameTipoClase(Assembly As System.Reflection.Assembly, Cadena As String) As System.Type
        Try
            Dim Tipo As System.Type = Assembly.GetType(Cadena)

            'Reajustamos el tipo si no lo encontramos por el Namespace del Ensamblado
            If Tipo Is Nothing Then
                Tipo = Assembly.GetType(Assembly.GetName.Name & "." & Cadena)
                If Tipo Is Nothing Then
                    Throw New Exception("No se ha encontrado la clase " & Cadena & " en el ensamblado " & Assembly.FullName)
                End If
            End If

            Return Tipo

        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes one audit row for the launched branch through AuditoriaRamas. The row holds the
    ''' branch, form and tree ids, user, application, profile, environment, path, and the machine
    ''' and OS user names. Errors are shown, not thrown, so a failed audit does not undo the launch.
    ''' </summary>
    Private Sub RegistrarAuditoriaRama(ByVal rowRama_ As DataRow)
        Try
            Dim campos As String() = {}
            Dim valores As Object() = {}

            Dim IdRama = Me.DBS.A_Integer(rowRama_("IdRama"))
            Me.DBS.CV_Incrementar(campos, valores, "IdRama", IdRama)

            Dim IdFormulario = Me.DBS.A_Integer(rowRama_("IdFormulario"))
            Me.DBS.CV_Incrementar(campos, valores, "IdFormulario", IdFormulario)

            Dim IdArbol = Me.DBS.A_Integer(rowRama_("IdArbol"))
            Me.DBS.CV_Incrementar(campos, valores, "IdArbol", IdArbol)

            Me.DBS.CV_Incrementar(campos, valores, "Fecha", "GETDATE()")

            Me.DBS.CV_Incrementar(campos, valores, "IdUsuario", Identificacion.Usuario.Id)
            Me.DBS.CV_Incrementar(campos, valores, "Usuario", Identificacion.Usuario.Codigo)

            Me.DBS.CV_Incrementar(campos, valores, "IdAplicacion", Me.IdAplicacion)
            Me.DBS.CV_Incrementar(campos, valores, "Aplicacion", Me.Aplicacion)

            Me.DBS.CV_Incrementar(campos, valores, "IdPerfilAplicacion", Me.IdPerfilAplicacion)
            Me.DBS.CV_Incrementar(campos, valores, "Perfil", Me.Perfil)

            Me.DBS.CV_Incrementar(campos, valores, "IdEntorno", Me.IdEntorno)
            Me.DBS.CV_Incrementar(campos, valores, "Entorno", Me.Entorno)

            Dim IdRamaPadre = Me.DBS.A_Integer(rowRama_("IdRamaPadre"))
            Dim rutaNombre = DimeRutaRamaPadre(IdRamaPadre)
            Dim rutaCompleta As String
            ' A branch whose parent has no row gets a path made of its own name only; otherwise
            ' the parent path and the name are joined with a backslash.
            If rutaNombre = "" Then
                rutaCompleta = Me.DBS.A_Texto(rowRama_("Nombre"))
            Else
                rutaCompleta = rutaNombre & "\" & Me.DBS.A_Texto(rowRama_("Nombre"))
            End If
            Me.DBS.CV_Incrementar(campos, valores, "Ruta", rutaCompleta)

            Dim Observacion As String = "EQUIPO: " & Environment.MachineName & " USUARIO: " & Environment.UserName
            Me.DBS.CV_Incrementar(campos, valores, "Observacion", Observacion)

            AuditoriaRamas.Nuevo(campos, valores, Nothing)

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the path recursively toward the root. A branch whose own parent is 0 contributes its
    ''' tree's name in place of its own. For example, with tree T, root A, then B under A, the path
    ''' for B is "T\B". A missing row or any error gives "".
    ''' </summary>
    Private Function DimeRutaRamaPadre(ByVal IdRamaPadre_ As Integer) As String
        Try
            Dim retorno As String
            Dim dr As DataRow = Ramas.DataRow(IdRamaPadre_)

            If dr Is Nothing Then
                Return ""
            End If

            Dim IdPadre = Me.DBS.A_Integer(dr("IdRamaPadre"))
            If IdPadre = 0 Then
                Dim IdArbol = Me.DBS.A_Integer(dr("IdArbol"))
                retorno = Arboles.DimeNombre(IdArbol)
                Return retorno

            Else
                Dim nombre As String = Me.DBS.A_Texto(dr("Nombre"))
                retorno = DimeRutaRamaPadre(IdPadre) & "\" & nombre
                Return retorno
            End If

        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class
