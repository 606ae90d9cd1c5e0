' Checks configurable production rules from P_Restricciones before an element, identified by id,
' is allowed through. ComprobarRestricciones builds name=value parameters for the current user,
' profile, post, machine and company. It then selects the non-voided rules of the requested type
' that apply to this post, machine, user and profile, and runs each through ComprobarRestriccion,
' stopping at the first refusal. Each rule's SQL condition and message have their placeholders
' filled from the parameters, the element's label values and general variables. A failed rule is
' logged, then, by its Accion, asks the user, warns and continues, or blocks. The master screen
' also gets a button for the rule-types table.
Imports DevExpress.XtraBars
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion
            Public Class __Restricciones
                Inherits NorsaNia.__Maestro

                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "RestrProduccion", Crear_DD("P_Restricciones", "RTC", "IdRestriccion", "Restriccion", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True), "Restricciones de producción", 15)
                    _core = core_
                End Sub
                Private _TiposRestricciones As __Core.__Empresa.__Produccion.__TiposRestricciones
                Public ReadOnly Property TiposRestricciones As __Core.__Empresa.__Produccion.__TiposRestricciones
                    Get
                        ' Created on first use from this table's connection and reused afterwards.
                        If _TiposRestricciones Is Nothing Then _TiposRestricciones = New __Core.__Empresa.__Produccion.__TiposRestricciones(Me.Conexion)
                        Return _TiposRestricciones
                    End Get
                End Property

                Public Overloads Overrides Function WinPantallaMaestro(Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
                    Dim fMaestro As NorsaNia.FMaestro = WinForm_Maestro(FormPadre, Filtro, False)
                    ' The button goes on the form's second bar and is added only once per created
                    ' form.
                    If fMaestro.FormularioRecienCreado Then
                        Dim bbi As BarButtonItem = New BarButtonItem
                        bbi.Caption = "Tipos de restricciones"
                        AddHandler bbi.ItemClick, AddressOf BBI_TiposRestricciones_ItemClick
                        fMaestro.Z_BarManager.Bars(1).AddItem(bbi)
                    End If
                    fMaestro.Mostrar()
                    Return fMaestro
                End Function
                Private Sub BBI_TiposRestricciones_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Try
                        Me.TiposRestricciones.WinPantallaMaestro(Nothing)
                    Catch ex As Exception
                        Call SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                Public Function ComprobarRestricciones(tipoRestriccion As String, id As String, Optional parametros As String = "") As Boolean
                    'Comprueba todas las restricciones del tipo de restricción para el id, siempre que las condiciones se cumplan (usuario, perfil, equipo, puesto)
                    'Devuelve true cuando  las cumple
                    If parametros <> "" Then parametros = parametros + vbCrLf
                    ' Each parameter is one line of name= followed by the value as an SQL literal.
                    ' Caller parameters come first, separated from these by a line break.
                    parametros = parametros + "Usuario=" + _core.Identificacion.Usuario.Codigo.SQL_EntreComillas
                    parametros = parametros + vbCrLf + "UsuarioWindows=" + My.User.Name.SQL_EntreComillas
                    parametros = parametros + vbCrLf + "Perfil=" + _core.Identificacion.Perfil.SQL_EntreComillas
                    parametros = parametros + vbCrLf + "Puesto=" + _core.Puesto.SQL_EntreComillas
                    parametros = parametros + vbCrLf + "Equipo=" + My.Computer.Name.SQL_EntreComillas
                    parametros = parametros + vbCrLf + "Empresa=" + _core.Sistema.Empresa.Nombre.SQL_EntreComillas

                    'obtiene restricciones
                    Dim condicion As String = "TipoRestriccion=" + tipoRestriccion.SQL_EntreComillas + " AND {OmitirAnulados}"
                    ' A null column means the rule applies to everyone. For example, a rule with
                    ' only Puesto set applies to every user, machine and profile at that post.
                    condicion = condicion + " AND (Puesto IS NULL OR Puesto=" + _core.Puesto.SQL_EntreComillas + ")"
                    condicion = condicion + " AND (Equipo IS NULL OR Equipo=" + My.Computer.Name.SQL_EntreComillas + ")"
                    condicion = condicion + " AND (Usuario IS NULL OR Usuario=" + _core.Identificacion.Usuario.Codigo.SQL_EntreComillas + ")"
                    condicion = condicion + " AND (Perfil IS NULL OR Perfil=" + _core.Conexion.Identificacion.Perfil.SQL_EntreComillas + ")"

                    Dim dt As DataTable = Me.DataTable("*", condicion)
                    ' No applicable rules means nothing blocks, so the check passes.
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
                    For Each dr As DataRow In dt.Rows
                        ' Rules run in row order, and the first refusal ends the loop, so later
                        ' rules are neither shown nor logged.
                        If Not ComprobarRestriccion(tipoRestriccion, id, dr, parametros) Then Return False
                    Next
                    Return True
                End Function
                ''' <summary>
                ''' Passes when ELEM_RECEPCION has a row with this id. Otherwise it shows a
                ''' not-found message and fails, and any exception is shown and also counts as
                ''' failure.
                ''' </summary>
                Public Function ValidarEnSGI(id As String) As Boolean
                    Try
                        'Devuelve true si el lote2origen existe en SGI
                        Dim sql As String = "SELECT LOTE2ORIGEN FROM ELEM_RECEPCION WHERE ID=" + Me._DB.SQL.PonComillas(id)
                        Dim dr As DataRow = Me._DB.DimeDataRow(sql)
                        If dr Is Nothing Then
                            _core.Utilidades.W_Ko("No encontrado " + id)
                            Return False
                        End If

                        Dim Lote2Origen As String = dr("Lote2Origen").ToString


                        Return True
                    Catch ex As Exception
                        Call SW.Util.MostrarError(ex, "")
                        Return False
                    End Try

                End Function

                Private Function ReemplazarParametros(cadena As String, parametros As String) As String
                    If parametros <> "" Then
                        ' Turning CRLF into LF first lets a single split on LF handle lines built
                        ' with either separator.
                        parametros = parametros.Replace(vbCrLf, vbLf)
                        Dim params As String() = parametros.Split(vbLf)
                        For Each param As String In params
                            ' Each placeholder {Variable:name}, {Var:name} or {V:name} is replaced
                            ' by the whole parameter line, not only its value; name is what
                            ' SL.Datos.VCad takes from the line with "=".
                            Dim nombre As String = SL.Datos.VCad(param, "=")
                            cadena = cadena.Replace("{Variable:" + nombre + "}", param)
                            cadena = cadena.Replace("{Var:" + nombre + "}", param)
                            cadena = cadena.Replace("{V:" + nombre + "}", param)
                        Next

                    End If
                    Return cadena
                End Function

                ''' <summary>
                ''' Comprueba la restricción, con los parámetros como variables, y el id etiquetado
                ''' </summary>
                Public Function ComprobarRestriccion(tipoRestriccion As String, id As String, dr As DataRow, parametros As String) As Boolean
                    Dim condicionSql = dr("CondicionSql").ToString
                    ' Substitution order: parameters first, then the element's label values for
                    ' id, then general variables.
                    condicionSql = ReemplazarParametros(condicionSql, parametros)
                    condicionSql = _core.Empresa.ProduccionElementos.ReemplazarValoresEtiqueta(id, condicionSql)
                    condicionSql = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(condicionSql)

                    Dim condCumplida As Boolean

                    ' The literal condition SGI selects the reception-table check instead of an
                    ' SQL expression.
                    If condicionSql = "SGI" Then
                        'validar existe lote2origen en SGI
                        condCumplida = ValidarEnSGI(id)
                    Else
                        condCumplida = _DB.ValidarCondicionExpresionSql(condicionSql)
                    End If

                    If condCumplida Then Return True 'restricción cumplida

                    Dim TipoMensajeError = dr("TipoMensajeError").ToString
                    Dim MensajeError As String = dr("MensajeError").ToString
                    MensajeError = ReemplazarParametros(MensajeError, parametros)
                    MensajeError = _core.Empresa.ProduccionElementos.ReemplazarValoresEtiqueta(id, MensajeError)
                    MensajeError = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(MensajeError)
                    Dim restriccion As String = dr("Restriccion").ToString
                    ' Default message when the rule has none, for example "El ID:123 NO CUMPLE la
                    ' restricción R1", followed by the rule's name on a new line.
                    If MensajeError = "" Then MensajeError = "El ID:" + id + " NO CUMPLE la restricción " + restriccion + vbCrLf + dr("Nombre").ToString
                    Dim Accion As String = dr("Accion").ToString.ToUpper

                    ' RegistrarLog is called for every failed rule, with its action and key,
                    ' before any message is shown, including rules the user later accepts.
                    _core.Empresa.Produccion.Restricciones.RegistrarLog(Accion, "Restriccion=" + restriccion.SQL_EntreComillas, id)

                    ' For PREGUNTAR, the user's yes/no answer decides the result and
                    ' TipoMensajeError is not consulted.
                    If Accion = "PREGUNTAR" Then
                        If _core.Utilidades.W_SiNo(MensajeError) Then
                            Return True
                        Else
                            Return False
                        End If
                    End If


                    ' MSGBOX shows a plain message box, OK uses W_Ok, and anything else, including
                    ' empty, uses W_Ko.
                    Select Case TipoMensajeError.ToUpper
                        Case "MSGBOX" : MsgBox(MensajeError)
                        Case "OK" : _core.Utilidades.W_Ok(MensajeError)
                        Case Else : _core.Utilidades.W_Ko(MensajeError)
                    End Select

                    ' AVISO and AVISAR only warn and let the element pass; any other action,
                    ' including empty, blocks it.
                    If Accion = "AVISO" OrElse Accion = "AVISAR" Then Return True

                    Return False
                End Function
            End Class

            Public Class __TiposRestricciones
                Inherits NorsaNia.__Maestro
                Sub New(cnx_ As NorsaNia.__Conexion)
                    MyBase.New(cnx_, "TiposRestricciones", Crear_DD("P_RestriccionesTipos", "PTR", "", "TipoRestriccion", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True), "Tipos de restricciones", 15)
                End Sub
            End Class
        End Class
    End Class
End Class
