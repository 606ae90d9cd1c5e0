' Sends goods orders and container registrations to a separate KJ SQL Server database through
' stored procedures. It also resolves destination groups into a rotating list of resources and
' opens grid editors for the KJ destination tables. The registration path runs RegistrarEntradaKj,
' then KJ_RegistraAlmacen, then p_sys_RegisterContainerFromLabel, and marks the element as located
' in 'KJ' only after an Answer of 1. Module fields hold shared state: a reused KJ connection, the
' KJ_Puesto setting cached once per process, and a cursor over the current resource list.
' __Depositos builds the table and field descriptors for deposit documents and hands them to
' __DepCli.
Imports System.Data.SqlClient
Imports StrTrazabilidad.StrT.Datos.Almacen
Imports StrTrazabilidad.StrT.Elem
Imports SW
Imports SL
Imports CalriRia.StrT.Core
Imports SW.Util
Imports SW.Utilidades
Imports CalriRia
Imports StrExtensiones

Namespace StrTrazabilidad
Module ModKJ

    ''' <summary>
    ''' Trims the group, passing it through VCad first when it is at least 15 characters and
    ''' contains a space. It then looks it up in TB_KJ_DESTINOS_GRUPOS. On a match the RESOURCES
    ''' column goes into the ByRef Resources and the result is True. An empty group or a missing row
    ''' returns False and leaves Resources unchanged, and so does an exception, which is shown
    ''' through MostrarError.
    ''' </summary>
    Public Function EsGrupo(ByVal Grupo As String, ByRef Resources As String) As Boolean
        Try
            If Grupo.Length >= 15 And InStr(Grupo, " ") > 0 Then
                Grupo = VCad(Grupo).Trim
            Else
                Grupo = Grupo.Trim
            End If
            If Grupo = "" Then Return False

            Dim CMD As String = "SELECT GRUPO,RESOURCES FROM TB_KJ_DESTINOS_GRUPOS WHERE GRUPO=" & _Sesion.Db.SQL.PonComillas(Grupo)
            Dim DR As DataRow = _Sesion.Db.DimeDataRow(CMD)
            If DR Is Nothing Then Return False
            ' Index 1 is RESOURCES, the second column of the SELECT.
            Resources = DR(1).ToString
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function
    ''' <summary>
    ''' Cursor for DimeSiguienteResource: the list string last used and the entry last returned from
    ''' it.
    ''' </summary>
    Dim ResourcesActual As String
    Dim ResourceActualUtilizado As String

    ''' <summary>
    ''' Returns the entries of a ';' list in turn. With "A; B;;C" successive calls give A, B, C,
    ''' then wrap to A. Entries are trimmed and empty ones are skipped. A list with no non-empty
    ''' entry returns "".
    ''' </summary>
    Public Function DimeSiguienteResource(ByVal Resources As String) As String
        ' A different list string resets the cursor, so the first entry is returned next.
        If Resources <> ResourcesActual Then
            ResourceActualUtilizado = ""
            ResourcesActual = Resources
        End If
        Dim EncontradoUltimo As Boolean = False
        If ResourceActualUtilizado = "" Then EncontradoUltimo = True
        Dim Cads() As String = Resources.Split(";")
        Dim HayPrimero As Boolean = False
        Dim Primero As String = ""
        For Each Cad As String In Cads
            Cad = Cad.Trim
            If Cad <> "" Then
                If Not HayPrimero Then
                    Primero = Cad
                    HayPrimero = True
                End If
                If EncontradoUltimo Then
                    ResourceActualUtilizado = Cad
                    Return Cad
                End If
                ' The match is checked after the return test, so the entry following the last-used
                ' one is the one returned on the next pass.
                If ResourceActualUtilizado = Cad Then EncontradoUltimo = True

            End If
        Next
        ' Reached when the last-used entry was the final one, or was not found; the cursor wraps
        ' to the first entry.
        If HayPrimero Then
            ResourceActualUtilizado = Primero
            Return Primero
        End If
        Return ""

    End Function
    ''' <summary>
    ''' KJ connection kept for the life of the module and connected lazily on first registration.
    ''' </summary>
    Dim _DB_Registros As SW.__DB

    ''' <summary>
    ''' Returns True only when KJ accepts the container and the local ELEM_RECEPCION row has been
    ''' updated. Otherwise it returns False, with any exception text placed in RespError.
    ''' </summary>
    Public Function RegistrarEntradaKj(ByVal Id As String, IdContainer As Integer, Lote As String, ByRef LInfo As Label, ByRef RespError As String) As Boolean
        Try


            ' The label is refreshed so the user sees the status before the blocking connection
            ' attempt.
            If _DB_Registros Is Nothing OrElse _DB_Registros.Conectar = False Then
                LInfo.Text = "Conectando..."
                LInfo.Refresh()
                If StrT.Datos.Almacen.KJ.ConectarBBDD(_DB_Registros) = False Then
                    LInfo.Text = "ERROR CONECTANDO CON SERVIDOR KJ"
                    MsgBox("Error conectando con servidor de KJ....")
                    Return False
                Else
                    LInfo.Text = "Conectado a KJ"
                End If
            End If
            Do
                Dim Mov As New Elemento
                Mov.CargarDatos(Id, "")
                ' An IdContainer of 0 keeps the container number loaded with the element.
                If IdContainer <> 0 Then Mov.IdContainer = IdContainer
                If KJ_RegistraAlmacen(_DB_Registros, Mov.Logistica.CodArticulo, Mov.Logistica.PesoNeto, Mov.IdContainer, Lote, RespError) Then
                    ' Single quotes in Id are doubled before it is embedded in the UPDATE.
                    _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET COD_UBICACION='KJ',FECHA_UBICA=" & _Sesion.Db.SQL.A_Fecha(Now) & " WHERE ID='" & Replace(Id, "'", "''") & "'")
                    Return True
                End If
                Return False
            Loop

        Catch ex As Exception
            RespError = ex.ToString
        End Try

    End Function
    Public Function KJ_ProcesarSalidas() As Boolean
        Try

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Opens the grid over the table that EsGrupo reads, sorted by group.
    ''' </summary>
    Public Function KJ_DefinirDestinosGrupos() As Boolean
        Try

            Dim CMD As String = "SELECT * FROM TB_KJ_DESTINOS_GRUPOS ORDER BY Grupo"
            Dim Ventana As New FGrDatos
            Ventana.MostrarLista(_Sesion.Db, CMD, "Grupos de destinos KJ", True, True, True, False, True)
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    Public Function KJ_DefinirDestinos() As Boolean
        Try

            Dim CMD As String = "SELECT * FROM TB_KJ_DESTINOS ORDER BY LocationId"
            Dim Ventana As New FGrDatos
            Ventana.MostrarLista(_Sesion.Db, CMD, "Destinos KJ", True, True, True, False, True)
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' _ParametroPuestoKjDefinido marks KJ_Puesto as already read, so the configuration is queried
    ''' once per process even when the value is empty.
    ''' </summary>
    Dim _LecturaActivada As Boolean
    Dim _ParametroPuestoKj As String
    Dim _ParametroPuestoKjDefinido As Boolean

    ''' <summary>
    ''' Creates a production order in KJ through p_Host_CreateProductionOrder. When NumeroOrden is
    ''' 0, the next number is drawn from the "AL"/"KJ" counter for the current company, delegation
    ''' and year. It is written back through ByRef so the caller keeps it. Answer 1 returns True;
    ''' Answer 0 or any other value throws. Exceptions are not caught here, so they reach the
    ''' caller.
    ''' </summary>
    Public Function KJ_SolicitudMercancia(ByVal KJ_BBDD As SW.__DB, ByVal CodArticulo As String, Uds As Double, PesoNeto As Double, Linea As String,
                                          ByVal DesdeAlmacen As Boolean, ByVal DesdePesaje As Boolean, ByVal Activar As Boolean, Lote As String, Optional ByRef NumeroOrden As Integer = 0) As Boolean
        If _LecturaActivada = False Then
            _LecturaActivada = True
        End If

        If NumeroOrden = 0 Then
            NumeroOrden = _ST.Core.Empresa.Contadores.DimeNumero("AL", "KJ", _ST.Core.Sistema.Empresa.Codigo, _ST.Core.Sistema.Empresa.Delegacion, Format(_ST.Core.DimeFecha, "yyyy"))
        End If

        Dim StoredProcedureName As String = "p_Host_CreateProductionOrder"
        Dim Cmd As New SqlCommand(StoredProcedureName, KJ_BBDD.ConectarSql)
        Cmd.CommandType = CommandType.StoredProcedure

        Dim param As SqlParameter = Cmd.Parameters.Add("@OrderID", SqlDbType.Decimal)
        param.Value = NumeroOrden

        Dim param1 As SqlParameter = Cmd.Parameters.Add("@BatchNo", SqlDbType.VarChar, 12)
        ' An empty lot is sent as "0".
        If Lote = "" Then Lote = "0"
        param1.Value = Lote

        Dim param2 As SqlParameter = Cmd.Parameters.Add("@ProductInternalID", SqlDbType.VarChar, 6)
        param2.Value = CodArticulo

        Dim param3 As SqlParameter = Cmd.Parameters.Add("@StateID", SqlDbType.Int)
        ' In VB, CInt(True) is -1, so Math.Abs turns each flag into 1 or 0.
        param3.Value = Math.Abs(CInt(Activar))

        Dim param4 As SqlParameter = Cmd.Parameters.Add("@DestinationID", SqlDbType.Int)
        param4.Value = Linea.A_Integer()

        Dim param5 As SqlParameter = Cmd.Parameters.Add("@Amount", SqlDbType.Int)
        ' CInt rounds to even on halves: 12.5 becomes 12 and 13.5 becomes 14. The same applies to
        ' Uds.
        param5.Value = CInt(PesoNeto)

        Dim param6 As SqlParameter = Cmd.Parameters.Add("@CountContainers", SqlDbType.Int)
        param6.Value = CInt(Uds)

        Dim param7 As SqlParameter = Cmd.Parameters.Add("@ContainersPerMin", SqlDbType.Int)
        param7.Value = 0

        Dim param21 As SqlParameter = Cmd.Parameters.Add("@FromStore", SqlDbType.Int)
        param21.Value = Math.Abs(CInt(DesdeAlmacen))

        Dim param22 As SqlParameter = Cmd.Parameters.Add("@FromIDPoint", SqlDbType.Int)
        param22.Value = Math.Abs(CInt(DesdePesaje))

        Dim param23 As SqlParameter = Cmd.Parameters.Add("@Priority", SqlDbType.Int)
        param23.Value = 1

        Dim outParam As SqlParameter = Cmd.Parameters.Add("@Answer", SqlDbType.Int)
        outParam.Direction = ParameterDirection.Output
        Dim outParam2 As SqlParameter = Cmd.Parameters.Add("@MessageCode", SqlDbType.Int)
        outParam2.Direction = ParameterDirection.Output

        ' ADO.NET fills output parameters only after the reader is closed, so the Close must come
        ' before @Answer is read.
        Dim dr As SqlDataReader = Cmd.ExecuteReader()
        dr.Close()
        Select Case Format(Cmd.Parameters("@Answer").Value)
            Case "0"
                Dim Err As String
                Select Case Format(Cmd.Parameters("@MessageCode").Value)
                    ' Message code 340 is reported as a product not valid for the KJ warehouse.
                    ' The thrown text also includes the order number, Answer and MessageCode.
                    Case "340"
                        Err = "PRODUCTO INCORRECTO PARA ALMACEN KJ: " & CodArticulo
                    Case Else
                        Err = "ERROR MANDANDO ORDEN"
                End Select
                Err = Err & vbNewLine & " PARAMETROS DEVUELTOS:" & Format(NumeroOrden)
                Err = Err & vbNewLine & " ANSWER:" & Format(Cmd.Parameters("@Answer").Value)
                Err = Err & vbNewLine & " MessageCode:" & Format(Cmd.Parameters("@MessageCode").Value)
                Throw New Exception(Err)
            Case "1"
                Return True
            Case Else
                Throw New Exception("KJ-RESUPUESTA INCORRECTA:@Answer=" & Format(Cmd.Parameters("@Answer").Value))
        End Select


    End Function


    ''' <summary>
    ''' Registers a container in KJ under the warehouse code of the article's material type, using
    ''' the KJ_Puesto resource. It returns True only for Answer 1. Every failure path returns False
    ''' and shows a message box or DarMensaje.
    ''' </summary>
    Public Function KJ_RegistraAlmacen(ByVal KJ_BBDD As SW.__DB, ByVal CodArticulo As String, PesoNeto As Double, Numero As Integer, Lote As String, Optional ByRef RespError As String = "") As Boolean

        Try

            ' Read once; a later change to KJ_Puesto is not seen by this process.
            If Not _ParametroPuestoKjDefinido Then
                _ParametroPuestoKj = _ST.Core.ParametroConfiguracion("KJ_Puesto")
                _ParametroPuestoKjDefinido = True
            End If

            If _ParametroPuestoKj = "" Then
                MsgBox("No se ha definido el parámetro:  KJ_Puesto")
                Return False
            End If
            ' The article code is replaced by COD_ALMACEN from its TB_TIPO_MP row, and that
            ' warehouse code is what KJ receives. An empty result is treated as no material type.
            CodArticulo = _Sesion.Db.DimeValorCampo("SELECT COD_ALMACEN FROM TB_TIPO_MP T, ARTICULOS A WHERE A.COD_ARTICULO='" & Replace(CodArticulo, "'", "''") & "' AND A.TIPO_MP=T.TIPO_MP")
            If CodArticulo = "" Then
                MsgBox("EL ARTICULO NO TIENE MATERIA PRIMA ASOCIADA.  ** NO ES VALIDO **" & vbNewLine & RespError)
                Return False
            End If
            Dim StoredProcedureName As String = "p_sys_RegisterContainerFromLabel"
            Dim Cmd2 As New SqlCommand(StoredProcedureName, KJ_BBDD.ConectarSql)
            Cmd2.CommandType = CommandType.StoredProcedure


            Dim ResourceParam As SqlParameter = Cmd2.Parameters.Add("@ResourceID", SqlDbType.Int)
            ResourceParam.Value = _ParametroPuestoKj.A_Integer

            Dim InternalContainerIDParam As SqlParameter = Cmd2.Parameters.Add("@InternalContainerID", SqlDbType.VarChar, 20)
            ' The container number is sent as text.
            InternalContainerIDParam.Value = Format(Numero)

            Dim ProductIIDParam As SqlParameter = Cmd2.Parameters.Add("@ProductIID", SqlDbType.VarChar, 5)
            ProductIIDParam.Value = CodArticulo

            Dim AmountParam As SqlParameter = Cmd2.Parameters.Add("@Amount", SqlDbType.Float)
            AmountParam.Value = PesoNeto

            Dim InternalBAtchIDParam As SqlParameter = Cmd2.Parameters.Add("@InternalBatchID", SqlDbType.VarChar)
            InternalBAtchIDParam.Value = Lote

            Dim AnswerParam As SqlParameter = Cmd2.Parameters.Add("@Answer", SqlDbType.Int)
            AnswerParam.Direction = ParameterDirection.Output

            Dim MessageCodeParam As SqlParameter = Cmd2.Parameters.Add("@MessageCode", SqlDbType.Int)
            MessageCodeParam.Direction = ParameterDirection.Output

            Dim dr As SqlDataReader = Cmd2.ExecuteReader()
            dr.Close()
            Select Case Format(Cmd2.Parameters("@Answer").Value)
                Case "0"
                    Select Case Format(Cmd2.Parameters("@MessageCode").Value)
                        ' Code 71 only sets RespError, which is shown by the message box below.
                        Case "71"
                            RespError = "PRODUCTO INCORRECTO PARA ALMACEN KJ:" & CodArticulo
                        ' Code 72 reports the container as in use and returns at once, leaving
                        ' RespError untouched.
                        Case "72"
                            DarMensaje("EN USO " & Format(Numero))
                            Return False
                        ' Any other code with Answer 0 leaves RespError as passed in, so a message
                        ' appears only if the caller supplied text.
                        Case Else
                    End Select
                Case "1"
                    Return True
                Case Else
                    RespError = "RESUPUESTA INCORRECTA:@Answer=" & Format(Cmd2.Parameters("@Answer").Value)

            End Select
            If RespError <> "" Then
                MsgBox(RespError)
            End If
        Catch ex As Exception
            RespError = ex.ToString
            MsgBox(RespError)
        End Try

    End Function
End Module

''' <summary>
''' Builds the descriptors for the deposit header table TB_DEPO_CAB and the line table TB_DEPO_LIN,
''' then creates __DepCli with them. __DepProcesos receives only the connection.
''' </summary>
Class __Depositos
    Public ReadOnly Property DepCli As __DepCli
    Public ReadOnly Property DepProcesos As __DepProcesos

    Public Sub New(ByVal Conexion As NorsaNia.__Conexion, ByVal Clientes As NorsaNia.__Maestro, TiposTercero As NorsaNia.__Maestro, Centros As NorsaNia.__Maestro, Articulos As NorsaNia.__Maestro)

        Dim DatosMaestro_DD As NorsaNia.__Maestro.EstructuraDatosMaestros = NorsaNia.__Maestro.Crear_DD("TB_DEPO_CAB", "DC", "", "COD_DEPO", "", "Usuario", "Fecha_Crea", "", "", "", "", "Observacion", True, 22)
        ' The header uses the current company and delegation, and the series comes from the
        ' "AlbVEntradaSerie" configuration element.
        Dim DatosCab_Documentos As NorsaNia.__Documento.EstructuraDatosCab = NorsaNia.__Documento.Crear_DCab("FECHA", TiposTercero, "TIPO_TERCERO", Clientes, "COD_TERCERO", Centros, "COD_CENTRO",
                                "REF_TERCERO", "EMPRESA", "DELEGACION", "EJERCICIO", "SERIE", "NUMERO", _ST.Core.Sistema.Empresa.Codigo, _ST.Core.Sistema.Empresa.Delegacion, StrT.Doc.Depo.DimeElementoConfiguracion("AlbVEntradaSerie"))

        ' Line columns handed to Crear_DLin alongside the named key, quantity, weight and price
        ' fields.
        Dim Camposdet As String = "NUM_LINEA,UDS,KGS,COD_ARTICULO,CONCEPTO,DESCRIPCION,ENVASE,NUM_BULTOS,PRECIO,DIVISA,VALOR_DIV,VALOR_EUR,UBICACION,ESTADO,DUA,CODIGO_ADUANA,BRUTO_LIN,TARA_LIN,OBSERVACION,USUARIO,FECHA_CREA"
        Dim DatosDetalle_Documentos As NorsaNia.__Documento.__Lineas.EstructuraDatosLin = NorsaNia.__Documento.__Lineas.Crear_DLin("TB_DEPO_LIN", "DCL", "", "COD_DEPO,NUM_LINEA", "", "COD_DEPO", "NUM_LINEA", "NUM_LINEA",
                                                     "COD_ARTICULO", Articulos, "CONCEPTO", "DESCRIPCION", "", "PRECIO", "VALOR_DIV", "", "", "", "",
                                                     "", "", "", Camposdet, "", "UDS", "KGS", "TIPO_PRECIO", "OBSERVACION")
        Me._DepCli = New __DepCli(Conexion, DatosMaestro_DD, DatosCab_Documentos, DatosDetalle_Documentos)
        Me._DepProcesos = New __DepProcesos(Conexion)

    End Sub


End Class
End Namespace
