' Refreshes the dynamic properties of a panel's controls from monitoring checks. Each property row
' has a value template: placeholders are filled from the related panel, control, sensor, company
' and device records, and then a check is run according to the row's sensor type (database
' connection and embedded queries, SNMP get, or ping). The outcome is stamped in Ultimo_Ok or
' Ultimo_Ko, and the finished text is run as a SELECT on the main database. The first column of
' the result is assigned to the named property of a control found under the parent. Tooltips share
' one ToolTip instance per object, created on first use.
Imports System.Windows.Forms
Imports SL.Application
Imports SL.Datos
Imports SW.Util
Imports StrExtensiones
Imports NorsaNia.__Maestro

Public Class __Propiedades : Inherits __Maestro
   Dim _Cnn As __SnmpDb
   Dim _ToolTip As ToolTip
   Public Sub New(Cnn As __SnmpDb)
      MyBase.New(DbCnx:= Cnn.DbCnx, Name:="Propiedades",
          DD:=Crear_DD("T_Propiedades", "PROP", , "Panel,Control,Propiedad", "Nombre", "UsuarioCrea", _
          "FechaCrea", "UsuarioModifica", "FechaModifica", , , "Observaciones"))
      _Cnn = Cnn
   End Sub

#Region "Cargar"
   Enum tiposSensores
      TarjetaRed
      Snmp
      DB
   End Enum
   ''' <summary>
   ''' Devuelve el número de sensores correctamente cargados
   ''' </summary>
   Public Function CargarSensores(controlPadre As Control, panel As String,
                                  Optional ByRef dtSensores As DataTable = Nothing, Optional ByRef numeroSensoresOk As Integer = 0,
                                  Optional ByRef numeroMalDefinidos As Integer = 0) As Integer
      numeroSensoresOk = 0
      numeroMalDefinidos = 0
      If dtSensores Is Nothing Then
         ' With no table passed in, this panel's rows are loaded in "Orden" order, with the panel
         ' name quoted through PonComillas.
         dtSensores = DataTable(, "Panel=" & _Cnn.db.SQL.PonComillas(panel) & " AND {OmitirAnulados}", "Orden")
      End If
      ' With nothing to process, the result is 0 and both ByRef counters stay at zero.
      If dtSensores Is Nothing OrElse dtSensores.Rows.Count = 0 Then Return 0

      Dim sensoresOk As Integer = 0
      Dim malDefinido As Integer = 0

      For Each drSensor As DataRow In dtSensores.Rows
         Dim drSql As DataRow, drControl As DataRow, drEmpresa As DataRow, drDB As DataRow
         Dim dispositivo As String, empresa As String, sensor As String
         Dim propiedadTexto As Boolean = False
         Dim valido As Boolean = False

         Dim control As String = drSensor("Control").ToString
         Dim propiedad As String = drSensor("Propiedad").ToString
         Dim tipoSensor As String = drSensor("TipoSensor").ToString
         empresa = drSensor("Empresa").ToString
         dispositivo = drSensor("Dispositivo").ToString
         sensor = drSensor("Sensor").ToString
         ' Composite key for the BBDD, Snmps and Interfaces lookups, e.g. "E1,D2,S3".
         Dim dispositivoSensor As String = empresa & "," & dispositivo & "," & sensor
         Dim valor As String = drSensor("Valor").ToString
         ' Each related record is fetched only when its marker appears in the template, so unused
         ' records are never read.
         If InStr(valor, "{Panel:") > 0 Then
            drSql = _Cnn.Paneles.DataRow(panel)
            ReemplazarCamposEntreTexto(valor, drSql, , "{Panel:")
         End If
         If InStr(valor, "{Control:") > 0 Then
            drControl = _Cnn.Controles.DataRow(panel & "," & control)
            ReemplazarCamposEntreTexto(valor, drControl, , "{Control:")
         End If
         If InStr(valor, "{Sensor:") > 0 Then
            ReemplazarCamposEntreTexto(valor, drSensor, , "{Sensor:")
         End If
         If InStr(valor, "{Empresa:") > 0 Then
            drEmpresa = _Cnn.Empresas.DataRow(empresa)
            ReemplazarCamposEntreTexto(valor, drEmpresa, , "{Empresa:")
         End If
         If InStr(valor, "{Dispositivo:") > 0 Then
            drControl = _Cnn.Dispositivos.DataRow(empresa & "," & dispositivo)
            ReemplazarCamposEntreTexto(valor, drControl, , "{Dispositivo:")
         End If
         Select Case tipoSensor
            Case "DB"

               drDB = _Cnn.BBDD.DataRow(dispositivoSensor)
               If InStr(valor, "{DB:") > 0 Then
                  ReemplazarCamposEntreTexto(valor, drDB, , "{DB:")
               End If
               Dim cnx As String, db As SW.__DB
               ' A connection is opened only when the template needs one; otherwise the check
               ' counts as valid.
               If InStr(valor, "{DB}") > 0 Or InStr(valor, "{Sql:") > 0 Then
                  Dim tipoConexion As SL.__DB.TiposConexion
                  cnx = _Cnn.BBDD.DimeCadenaConexion(drDB, tipoConexion)
                  db = New SW.__DB(tipoConexion, cnx)
                  Try
                     ' An empty connection string or a failing or throwing Conectar marks the
                     ' check invalid.
                     If cnx = "" Then
                        valido = False
                     Else
                        If db.Conectar Then
                           valido = True
                        Else
                           valido = False
                        End If
                     End If
                  Catch ex As Exception
                     valido = False
                  End Try
                  If valido Then
                     valor = valor.Replace("{DB}", "1")
                  Else
                     valor = valor.Replace("{DB}", "0")
                  End If
                  If valido Then
                     Dim contador As Integer = 0
                     ' Each pass takes the first "{Sql:...}" query, runs it on the sensor's
                     ' database and replaces every copy with the first column of its first row, or
                     ' with "" if there is no row. An empty query such as "{Sql:}" is never
                     ' replaced, so the counter stops the loop after 1001 passes.
                     Do While InStr(valor, "{Sql:") > 0
                        contador += 1
                        Dim consulta As String = Extensiones.STR_TextoEntreTexto(valor, "{Sql:", "}", 0)
                        If consulta <> "" Then
                           Dim sql As String, resultadoSql As String
                           sql = consulta
                           drSql = db.DimeDataRow(consulta)
                           If drSql Is Nothing Then
                              resultadoSql = ""
                           Else
                              resultadoSql = drSql(0).ToString
                           End If
                           valor = valor.Replace("{Sql:" & sql & "}", resultadoSql)
                        End If
                        If contador > 1000 Then
                           Exit Do
                        End If
                     Loop
                  End If
               Else
                  valido = True
               End If

            Case "Snmp"
               If InStr(valor, "{Snmp:") > 0 Then

                  Dim drSnmp As DataRow = _Cnn.Snmps.DataRow(dispositivoSensor)
                  ReemplazarCamposEntreTexto(valor, drSnmp, , "{Snmp:")
               End If

               Dim host As String
               host = _Cnn.Dispositivos.ValorCampo_s(empresa & "," & dispositivo, "SnmpHost")
               ' With no SnmpHost on the device, the check is invalid and the SNMP placeholders
               ' are left as they are.
               If host = "" Then
                  valido = False
               Else
                  ' The "{Snmp" prefix covers {Snmp}, {SnmpOID} and {SnmpValue}.
                  If InStr(valor, "{Snmp") > 0 Then
                     Dim comunity As String = _Cnn.Dispositivos.ValorCampo_s(empresa & "," & dispositivo, "SnmpComunidad")
                     Dim oid As String = _Cnn.Snmps.ValorCampo_s(dispositivoSensor, "OID")
                     Dim version As Integer = _Cnn.Snmps.ValorCampo_s(dispositivoSensor, "Version").A_Integer

                     Dim snmp As New __Snmp(host, comunity)
                     Dim rdo As String = snmp.SnmpGet(snmp.DimeVersion(version), oid)
                     ' "(Sin respuesta)" is compared as the no-answer result; it marks the check
                     ' invalid and blanks the value.
                     If rdo = "(Sin respuesta)" Then
                        valido = False
                        rdo = ""
                     Else
                        valido = True
                     End If
                     If valido Then
                        valor = valor.Replace("{Snmp}", "1")
                     Else
                        valor = valor.Replace("{Snmp}", "0")
                     End If
                     valor = valor.Replace("{SnmpOID}", oid)
                     ' Quotes are doubled because the template is later run as SQL, so O'Neil
                     ' becomes O''Neil.
                     valor = valor.Replace("{SnmpValue}", rdo.Replace("'", "''"))
                  Else
                     valido = True
                  End If

               End If

            Case "Interface", "TarjetaRed"
               Dim drInterface As DataRow
               If InStr(valor, "{Interface:") > 0 Then

                  drInterface = _Cnn.Interfaces.DataRow(dispositivoSensor)
                  ReemplazarCamposEntreTexto(valor, drInterface, , "{Interface:")
               End If
               ' If IpV4 is empty, valido stays False and {Ping} becomes "0".
               If InStr(valor, "{Ping}") > 0 Then
                  Dim ipV4 As String
                  ipV4 = _Cnn.Interfaces.ValorCampo_s(dispositivoSensor, "IpV4")
                  If ipV4 <> "" Then
                     Try
                        valido = My.Computer.Network.Ping(ipV4)
                     Catch ex As Exception
                        valido = False
                     End Try
                  End If
                  If valido Then
                     valor = valor.Replace("{Ping}", "1")
                  Else
                     valor = valor.Replace("{Ping}", "0")
                  End If
               Else
                  valido = True
               End If
            ' An unknown type skips the timestamp update and the control assignment, and counts as
            ' badly defined.
            Case Else
               DarMensaje("Tipo de sensor incorrecto: " & tipoSensor)
               propiedadTexto = True
               malDefinido += 1
         End Select
         If Not propiedadTexto Then


            Dim campoSql As String
            ' {Ultimo_OK} is filled with the current time in general "G" format only when the
            ' check passed.
            If valido Then
               numeroSensoresOk += 1
               valor = valor.Replace("{Ultimo_OK}", Format(Now, "G"))
               campoSql = "Ultimo_Ok"
            Else
               campoSql = "Ultimo_Ko"
            End If
            Dim sql As String
            ' Stamps the time with the database's DATETIME() on the row keyed by panel, control
            ' and property, before the value is queried.
            sql = "UPDATE T_Propiedades SET " & campoSql & "=DATETIME()"
            sql &= " WHERE Panel=" & _Cnn.db.SQL.PonComillas(panel)
            sql &= " AND Control=" & _Cnn.db.SQL.PonComillas(control)
            sql &= " AND Propiedad=" & _Cnn.db.SQL.PonComillas(propiedad)
            _Cnn.db.EjecutarSql(sql)

            ' The text is prefixed with "SELECT " unless it already starts with it in any case.
            ' For example, "5" becomes "SELECT 5", while "select 5" is kept. Any text shorter than
            ' 7 characters is always prefixed.
            valor = valor.TrimStart
            If valor.Length > 6 Then

               If valor.Substring(0, 7).ToUpper = "SELECT " Then

               Else
                  valor = "SELECT " & valor
               End If
            Else
               valor = "SELECT " & valor
            End If

            ' A missing row or any query error falls back to the row's ValorError.
            Try
               Dim drDato As DataRow = _Cnn.db.DimeDataRow(valor)
               If drDato Is Nothing Then
                  Throw New Exception("Error")
               End If
               valor = drDato(0).ToString
            Catch ex As Exception
               valor = drSensor("ValorError").ToString
            End Try

            ' Controls are searched recursively by name, and the first match is used. With no
            ' match, the row counts as badly defined and is not counted in the result.
            Dim arrCtrl() As Control = controlPadre.Controls.Find(control, True)
            Dim ctrl As Control
            If arrCtrl Is Nothing OrElse arrCtrl.Length = 0 Then
               malDefinido += 1
            Else
               Dim control_asignado As Boolean = False
               ctrl = arrCtrl(0)
               If propiedad = "ToolTip" Then
                  ' For names starting with "DX", control_asignado stays False, so the ToolTip
                  ' name is passed to PropiedadAsignar like any other property.
                  If control.ToUpper.StartsWith("DX") Then
                     '-> BasedX manejarlo en la propia clase
                  Else
                     If _ToolTip Is Nothing Then _ToolTip = New ToolTip()
                     Dim toolTip1 As ToolTip = _ToolTip
                     toolTip1.SetToolTip(ctrl, valor)
                     control_asignado = True
                  End If
               End If
               If Not control_asignado Then
                  SW.Form.Control.PropiedadAsignar(ctrl, propiedad, valor)
               End If
               ' This counts every control that gets a value, whether the check passed or not.
               ' Passed checks are counted separately in numeroSensoresOk.
               sensoresOk += 1
            End If
         End If
      Next
      numeroMalDefinidos = malDefinido
      Return sensoresOk
   End Function
#End Region
End Class
