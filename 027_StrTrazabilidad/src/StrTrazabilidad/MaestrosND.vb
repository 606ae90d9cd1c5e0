' Provides the deposit-process, client-deposit and slaughter-type objects, built on the NorsaNia
' master and document base classes and sharing the session, database and user context those bases
' expose. __DepProcesos is a master of process codes and also writes process movements for
' deposited elements, deriving shrinkage from the element's stored weights. __DepCli opens a
' weighing form for a new deposit entry, fills null header columns with defaults, and then reopens
' the deposit for editing. __Matanza only holds a __MatanzaTipos master, which is set up the same
' way as the process master.
Namespace StrTrazabilidad

Friend Class __DepProcesos
    Inherits NorsaNia.__Maestro


    Sub New(ByVal Conexion As NorsaNia.__Conexion)
        ' The data dictionary from Crear_DD maps this master onto TB_DEPO_PROCESOS, listing its
        ' code, name and audit columns.
        MyBase.New(Conexion, "DepoCliProcesos", NorsaNia.__Maestro.Crear_DD("TB_DEPO_PROCESOS", "DCP", "", "Proceso", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "Procesos de depósito", 300)
    End Sub

    ''' <summary>
    ''' Always returns an empty string, whether the user picks a process, cancels or an error is
    ''' shown.
    ''' </summary>
    Public Function NuevoRegistroProceso() As String
        Try

            ' An empty code means the selection screen was closed without choosing, so no movement
            ' form opens.
            Dim Id As String = _Sesion.Depositos.DepProcesos.WinPantallaSeleccionarCodigo
            If Id <> "" Then
                Dim fProc As New FDepoMovimiento(Id)
                fProc.ShowDialog()
            End If

            Return ""

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Removes every process row stored for the element, not just one. It returns True only when
    ''' the database reports success, and the confirmation message is shown only then.
    ''' </summary>
    Public Function BorrarProcesos(ByVal Id As String) As Boolean

        Dim Sql As String = "DELETE FROM TB_DEPO_ELEM_PROC WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
        If _Sesion.Db.EjecutarSql(Sql) Then
            SW.Util.DarMensaje("Procesos borrados" & vbCrLf & Id)
            Return True
        End If
        Return False

    End Function

    Public Function RegistrarProceso(ByVal Id As String, ByVal Fecha As Date, ByVal Proceso As String, ByVal Ubicacion As String, ByVal Observacion As String, Optional ByVal UsuarioForzado As String = "", Optional ByVal FechaHoraForzado As Date = Nothing) As Boolean
        Try

            ' A Nothing result means the element does not exist, and Exit Function then returns
            ' False.
            Dim Datos As Object() = Doc.Depo.DimeValorCamposElem(Id, "N_Bultos,Bruto_S,Tara_S,Bruto,Tara")
            If Datos Is Nothing Then
                MsgBox("No se ha encontrado el ID:" & Id)
                Exit Function
            End If
            Dim _N_Bultos As Double = StrExtensiones.Extensiones.A_Double_O(Datos(0))
            Dim Bruto_S As Double = StrExtensiones.Extensiones.A_Double_O(Datos(1))
            Dim Tara_S As Double = StrExtensiones.Extensiones.A_Double_O(Datos(2))
            Dim Bruto As Double = StrExtensiones.Extensiones.A_Double_O(Datos(3))
            Dim Tara As Double = StrExtensiones.Extensiones.A_Double_O(Datos(4))

            ' When no secondary gross weight is stored, the primary weights are copied, which
            ' makes Merma zero.
            If Bruto_S = 0 Then
                Bruto_S = Bruto
                Tara_S = Tara
            End If

            ' With Bruto 1000 and Tara 100, Neto_S is 900. With Bruto_S 980 and Tara_S 100,
            ' Envase_S is 880, so Merma is 20 and PorcMerma is 20 / 900 * 100 ≈ 2.22.
            Dim Neto_S As Double = Bruto - Tara
            Dim Envase_S As Double = Bruto_S - Tara_S
            Dim Merma As Double = Neto_S - Envase_S

            Dim PorcMerma As Double
            ' A zero net weight gives zero percent instead of dividing by zero.
            If Neto_S = 0 Then PorcMerma = 0 Else PorcMerma = (Merma / Neto_S) * 100


            ' With no location passed, the stored location is read, and a lookup failure leaves it
            ' empty. A passed location is written to the element before the movement row is
            ' inserted.
            If Ubicacion = "" Then
                Try   'si es pesaje no lo tenemos
                    Ubicacion = Doc.Depo.DimeValorCamposElem(Id, "Ubicacion")(0).ToString
                Catch ex As Exception

                End Try
            Else
                Dim SqlUbi As String = "UPDATE TB_DEPO_ELEM SET UBICACION=" & _Sesion.Db.SQL.PonComillas(Ubicacion)
                SqlUbi &= " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                _DB.EjecutarSql(SqlUbi)
            End If

            ' Comparing the short-date text means a date for today is replaced by the current
            ' time, so today's movements keep a time of day.
            If Format(Fecha, "d") = Format(Now, "d") Then Fecha = Now

            Dim Usuario As String
            If UsuarioForzado = "" Then Usuario = _ST.Usuario Else Usuario = UsuarioForzado

            Dim Fh As Date
            ' The default Nothing date has year 1, so it fails this test and the registration time
            ' falls back to Now.
            If FechaHoraForzado.Year > 1950 Then
                Fh = FechaHoraForzado
            Else
                Fh = Now
            End If


            ' The INSERT starts with empty column and value lists, and each ColocarCampoINSERT
            ' call adds one pair. Text fields pass True, while values already formatted by A_Fecha
            ' or A_Numero pass False.
            Dim SqlMov As String = "INSERT INTO TB_DEPO_ELEM_PROC () VALUES ()"
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Id", Id, True)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Proceso", Proceso, True)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Fecha", _DB.SQL.A_Fecha(Fecha), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Bruto_S", _DB.SQL.A_Numero(Bruto_S), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Tara_S", _DB.SQL.A_Numero(Tara_S), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Merma", _DB.SQL.A_Numero(Merma), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "PorcMerma", _DB.SQL.A_Numero(PorcMerma), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "N_Bultos", _DB.SQL.A_Numero(_N_Bultos), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Ubicacion", Ubicacion, True)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Observaciones", Observacion, True)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "FechaHora", _DB.SQL.A_Fecha(Fecha, True), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "FechaRegistro", _DB.SQL.A_Fecha(Fh, True), False)
            SqlMov = _DB.SQL.ColocarCampoINSERT(SqlMov, "Usuario", Usuario, True)

            ' If execution fails, the function falls through and returns False.
            If _DB.EjecutarSql(SqlMov) Then Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Function

End Class

Friend Class __DepCli
    Inherits NorsaNia.__Documento
    Sub New(ByVal Conexion As NorsaNia.__Conexion, ByVal DD_Doc As NorsaNia.__Maestro.EstructuraDatosMaestros, ByVal DD_Cab As NorsaNia.__Documento.EstructuraDatosCab, ByVal DD_Lin As NorsaNia.__Documento.__Lineas.EstructuraDatosLin)
        MyBase.New(Conexion, NorsaNia.__Documento.TiposDoc.DepositoCli, "DepositoCli", DD_Doc, DD_Cab, DD_Lin, "Depósito de clientes")
    End Sub

    Public Function NuevaEntradaDeposito() As String

        Try
            Dim IdDeposito As String = ""

            ' Only a confirmed new-document screen goes on to weighing, and the IdDeposito code is
            ' passed to both the weighing form and the editor.
            If Me.WinPantallaNuevo(-1, IdDeposito, Nothing) = DialogResult.OK Then
                Dim fOpPes As New FOpPesaje(FOpPesaje.TiposOperacion.Deposito)
                fOpPes.z_CodDeposito = IdDeposito
                fOpPes.ShowDialog()

                Dim Sql As String
                ' These updates run after the weighing form closes. They apply to every header row
                ' whose column is still null, not only to this deposit, and their results are not
                ' checked.
                Sql = "UPDATE TB_DEPO_CAB SET ESTADO='A' WHERE ESTADO IS NULL"
                _Sesion.Db.EjecutarSql(Sql)
                Sql = "UPDATE TB_DEPO_CAB SET NOMBRE_CLIENTE=T.NOMBRE FROM TB_DEPO_CAB C JOIN TB_TERCEROS T ON T.COD_TERCERO=C.COD_TERCERO WHERE NOMBRE_CLIENTE IS NULL"
                _Sesion.Db.EjecutarSql(Sql)
                Sql = "UPDATE TB_DEPO_CAB SET TIPO_DOC='E' WHERE TIPO_DOC IS NULL AND SERIE='DE'"
                _Sesion.Db.EjecutarSql(Sql)
                Sql = "UPDATE TB_DEPO_CAB SET DIVISA='EUR' WHERE DIVISA IS NULL"
                _Sesion.Db.EjecutarSql(Sql)
                Sql = "UPDATE TB_DEPO_CAB SET TIPO_DOC='E' WHERE TIPO_DOC IS NULL AND SERIE='DE'"
                _Sesion.Db.EjecutarSql(Sql)
                Sql = "UPDATE TB_DEPO_CAB SET TIPO_DEPO='F' WHERE TIPO_DEPO IS NULL"
                _Sesion.Db.EjecutarSql(Sql)
                Sql = "UPDATE TB_DEPO_CAB SET TIPO_MOV='E' WHERE TIPO_MOV IS NULL AND SERIE='DE'"
                _Sesion.Db.EjecutarSql(Sql)

                ' The deposit's editor is reopened, and its code is returned to the caller.
                Me.WinPantallaEditar(IdDeposito)
                Return IdDeposito
            End If


            Return ""

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try

    End Function

    Public Function NuevaSalidaDeposito() As String

        Try
            ' Reuses the movement form with the process fixed to "Expedición", and always returns
            ' an empty string.
            Dim fProc As New FDepoMovimiento("Expedición")
            fProc.ShowDialog()
            Return ""
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try


    End Function


End Class

Friend Class __Matanza

    Private WithEvents _Tipos As __MatanzaTipos

    Friend ReadOnly Property Tipos As __MatanzaTipos
        Get
            Return _Tipos
        End Get
    End Property

    Public Sub New(ByVal Conexion As NorsaNia.__Conexion)
        ' The types master is created with the same connection this object receives.
        _Tipos = New __MatanzaTipos(Conexion)
    End Sub


End Class

Friend Class __MatanzaTipos
    Inherits NorsaNia.__Maestro

    Sub New(ByVal Conexion As NorsaNia.__Conexion)
        ' Built like the process master, but over the Mat_Tipos table, with "Tipo" as its code
        ' column.
        MyBase.New(Conexion, "Mat_Tipos", NorsaNia.__Maestro.Crear_DD("Mat_Tipos", "Mat_T", "", "Tipo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Tipos de sacrificio", 300)

    End Sub


End Class

End Namespace
