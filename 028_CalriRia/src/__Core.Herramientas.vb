' Extends the core object with tool submodules: listings, serial-port sending, report printing,
' and lazily built system masters. A listing code is resolved to a stored SQL template, its
' session placeholders are filled, and the result is shown in either a grid or a pivot grid.
' Listado wires combos and menus to that same path: menu click, then ImprimirListado, then
' DimeInstruccionSql, then the optional SQL-correcting delegate, then the viewer. Report printing
' either queues a row in the ZI_BUFFER table or prints directly through ControlImpresion, always
' with a shared set of session variables. The __Sistema properties create each master object on
' first access and reuse the cached instance afterwards.
Imports NorsaNia
Imports DorraLor.XtraGridManager
Imports SW.Util

Partial Public Class __Core

#Region "SUBMODULOS:"

#Region "HERRAMIENTAS"
    Partial Public Class __Herramientas

        Partial Public Class __Listados

#Region "DAME INFORMACION"
            ''' <summary>
            ''' Retorna el SQL con las directrices proporcionada
            ''' </summary>
            ''' <param name="EsTablaDinamica">Indica si se debe cargar una tabla dinámica y devuelve si el listado es tabla dinámica</param>
            Public Function DimeInstruccionSql(ByVal Codigo As String, Optional ByRef RespFormatos As String = "", Optional ByRef EsTablaDinamica As Boolean = False) As String
                ' Any exception is shown to the user and turned into an empty string, which is
                ' also the result for an unknown code.
                Try
                    Dim Reg As DataRow

                    ' The requested column order (ISql, Formatos, Codigo, TablaDinamica) fixes the
                    ' indexes used below: 0 is the SQL template, 1 is the formats and 3 is the
                    ' pivot flag.
                    Reg = _core.Conexion.Listados.Registro_C(_core.Conexion.Listados.Condicion(Codigo), False, "ISql,Formatos,Codigo,TablaDinamica")
                    ' On a missing row the ByRef outputs RespFormatos and EsTablaDinamica are left
                    ' exactly as the caller passed them.
                    If Reg Is Nothing Then
                        Return ""

                    End If
                    ' The ByRef outputs are written only once a row has been found.
                    EsTablaDinamica = _core.dbE.A_Boolean(Reg.Item(3))
                    RespFormatos = Reg.Item(1).ToString
                    Dim stmp As String = Reg.Item(0).ToString
                    ' Placeholders are replaced verbatim and case-sensitively, with no quoting.
                    ' "WHERE EMPRESA='{Empresa}'" therefore needs the quotes in the template, and
                    ' "{empresa}" would stay untouched.
                    stmp = stmp.Replace("{T}", _core.Empresa.TablaTerceros)
                    stmp = stmp.Replace("{A}", "ARTICULOS")
                    stmp = stmp.Replace("{Empresa}", _core.Sistema.Empresa.Codigo)
                    stmp = stmp.Replace("{Puesto}", _core.Puesto)

                    stmp = stmp.Replace("{Usuario}", _core.Identificacion.Usuario.Codigo)
                    stmp = stmp.Replace("{Perfil}", _core.Conexion.Identificacion.Perfil)
                    stmp = stmp.Replace("{Maquina}", My.Computer.Name)
                    ' "{Fecha}" cannot match inside "{FechaSql}" because of its closing brace, so
                    ' the two replacements do not interfere. The "d" format yields the current
                    ' culture's short date, so this text depends on regional settings.
                    stmp = stmp.Replace("{Fecha}", Format(_core.Fecha, "d"))
                    ' Uses the database layer's own date-literal conversion, unlike the
                    ' culture-dependent "{Fecha}" above.
                    stmp = stmp.Replace("{FechaSql}", _core.dbE.SQL.A_Fecha(_core.Fecha))
                    stmp = stmp.Replace("{Version}", My.Application.Info.Version.ToString)
                    Return stmp

                Catch ex As Exception
                    ' Shows the full exception text, stack included, before returning the empty
                    ' string.
                    MsgBox(ex.ToString)

                    Return ""

                End Try

            End Function

#End Region

#Region "LISTADOS"

            ''' <summary>
            ''' Muestra el contenido del DataSet rellenado con SSQL, tanto si es una tabla dinámica o no. Permite también editar
            ''' (avanzados y cerrados)
            ''' </summary>
            ''' <param name="Titulo">Titulo a mostrar en la ventana de resultados</param>
            ''' <param name="SSQL">Instrucción SQL o DS a mostrar</param>
            ''' <param name="TipoListado">Tipo de listado dado en maestro 'listados'</param>
            ''' <param name="CodigoListado">Codigo del listado dado en maestro 'listados'</param>
            ''' <param name="permitirEdicion">Permite hacer modificaciones sobre los datos. Si los hace, al cerrar la ventana se hará un update</param>
            Public Function MostrarListado(Titulo As String, SSQL As String, Optional TipoListado As String = "", Optional CodigoListado As String = "",
                                       Optional EsTablaDinamica As Boolean = False, Optional permitirEdicion As Boolean = False,
                                       Optional ByVal FormPadre As Form = Nothing) As Boolean

                Try
                    ' The pivot flag is normally the value DimeInstruccionSql returned for the
                    ' same listing code.
                    If EsTablaDinamica Then
                        ' The pivot viewer gets the connection type and connection string rather
                        ' than the dbE object, so it works from those two values.
                        Return DorraLor.__XtraPivotGrid.__MostrarPivotGrid(Titulo, SSQL, _core.dbE.TipoConexion, _core.dbE.CnxCadena, TipoListado, CodigoListado, FormPadre)

                    Else
                        ' permitirEdicion is forwarded as given; the empty-string arguments are
                        ' passed through unchanged.
                        Return MostrarGrid_Listado(Titulo, SSQL, "", _core.dbE, "", TipoListado, CodigoListado, permitirEdicion, FormPadre)

                    End If

                Catch ex As Exception
                    ' Errors from either viewer are reported here and the caller receives False.
                    MostrarError(ex)

                    Return False
                End Try

            End Function

            '*********CONTROLES PARA MOSTRAR LISTADOS EN PANTALLAS***************
            '    CoLista: Combo donde se mostrará la lista de listados de maestro
            '    tipo_: Tipo de listados a cargar
            Public Class Listado
                ''' <summary>
                ''' _Listados is the route to the core, _tipo supplies the listing-type key and
                ''' _functionCorregirSql is the optional hook applied to every SQL before display.
                ''' </summary>
                Dim _Listados As __Core.__Herramientas.__Listados
                Dim _tipo As __Core.__Herramientas.__Listados.Tipos
                Dim _functionCorregirSql As __Core.__Herramientas.__Listados.Listado.CorrigeSqlListado

                ''' <summary>
                ''' Resolves through _Listados, so both constructors assign _Listados before
                ''' anything that reads core.
                ''' </summary>
                Private ReadOnly Property core As __Core
                    Get
                        Return _Listados._core
                    End Get
                End Property

                ''' <summary>
                ''' WinForms overload: fills the combo if one is given, builds the menu under
                ''' informesMenuItem_ with clicks routed to Imprimir, then stores the hook. The hook
                ''' only runs on later clicks, so storing it last is enough.
                ''' </summary>
                Public Sub New(listados_ As __Core.__Herramientas.__Listados, coLista_ As ComboBox, tipo_ As __Core.__Herramientas.__Listados.Tipos,
                               informesMenuItem_ As ToolStripMenuItem, functionCorregirSql_ As CorrigeSqlListado,
                               Optional menu As NorsaNia.__Listados.TiposMenus = NorsaNia.__Listados.TiposMenus.Normal,
                               Optional borrarMenusExistentes As Boolean = False)
                    _Listados = listados_
                    _tipo = tipo_
                    ' tipo_.ToString gives the enum name, e.g. Tipos.AlbV becomes "AlbV", which is
                    ' the listing type looked up. The menu argument affects only this combo.
                    If coLista_ IsNot Nothing Then _Listados._core.Conexion.Listados.WinRellenaComboListados(coLista_, _tipo.ToString, 10, menu, True)
                    ' The menu is always built grouped, whatever value the menu parameter holds.
                    CargaMenuListados(_tipo, informesMenuItem_, borrarMenusExistentes, NorsaNia.__Listados.TiposMenus.Agrupado)
                    _functionCorregirSql = functionCorregirSql_
                End Sub

                ''' <summary>
                ''' DevExpress overload: same sequence, but clicks are routed to BBI_Imprimir and
                ''' the menu load passes no user or profile.
                ''' </summary>
                Public Sub New(listados_ As __Core.__Herramientas.__Listados, coLista_ As DevExpress.XtraBars.BarEditItem, tipo_ As __Core.__Herramientas.__Listados.Tipos,
                               ByRef menuPadre As DevExpress.XtraBars.BarSubItem, functionCorregirSql_ As CorrigeSqlListado)
                    _Listados = listados_
                    _tipo = tipo_
                    If coLista_ IsNot Nothing Then _Listados._core.Conexion.Listados.WinRellenaComboListados(coLista_, _tipo.ToString, NorsaNia.__Listados.TiposMenus.Normal)
                    CargaMenuListados(_tipo, menuPadre, NorsaNia.__Listados.TiposMenus.Agrupado, False)
                    _functionCorregirSql = functionCorregirSql_
                End Sub

                ''' <summary>
                ''' Returns False when there is no parent item. Existing items are cleared only on
                ''' request, otherwise new entries are appended after them.
                ''' </summary>
                Private Function CargaMenuListados(Tipo As __Core.__Herramientas.__Listados.Tipos, ByRef MenuPadre As ToolStripMenuItem, vaciarExistentes As Boolean,
                                                   Optional tipoMenu As NorsaNia.__Listados.TiposMenus = NorsaNia.__Listados.TiposMenus.Agrupado) As Boolean
                    Try
                        If MenuPadre Is Nothing Then
                            Return False
                        End If
                        If vaciarExistentes Then MenuPadre.DropDownItems.Clear()
                        ' Unlike the DevExpress overload, this passes the current user code and
                        ' profile to the menu loader.
                        Return _Listados._core.Conexion.Listados.WinCargaMenuListados(Tipo.ToString, MenuPadre, tipoMenu, AddressOf Imprimir, _Listados._core.Identificacion.Usuario.Codigo, _Listados._core.Conexion.Identificacion.Perfil)

                    Catch ex As Exception
                        MostrarError(ex, "")
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Handles a click on a generated WinForms item: the caption carries the listing
                ''' code and items without a Tag are ignored.
                ''' </summary>
                Private Sub Imprimir(Sender As Object, e As EventArgs)
                    Try
                        Dim Item As ToolStripMenuItem = CType(Sender, ToolStripMenuItem)
                        If Item.Tag Is Nothing Then Return
                        Dim Texto As String = Item.Text
                        Dim tagListado As String = Item.Tag.ToString
                        ' Looks for the form through the parent item's strip. For a deeper nested
                        ' item it retries one level up, and a failure there leaves FormPadre as
                        ' Nothing.
                        Dim FormPadre As Form = Item.OwnerItem.Owner.FindForm
                        If FormPadre Is Nothing Then
                            Try
                                FormPadre = Item.OwnerItem.OwnerItem.Owner.FindForm
                            Catch ex As Exception
                            End Try
                        End If
                        ' A Nothing form is accepted; ImprimirListado then shows the listing
                        ' without a parent.
                        ImprimirListado(Texto, tagListado, FormPadre)

                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try

                End Sub

                Private Function CargaMenuListados(Tipo As __Core.__Herramientas.__Listados.Tipos, ByRef menuPadre As DevExpress.XtraBars.BarSubItem,
                                                   tipoMenu As NorsaNia.__Listados.TiposMenus, vaciarExistentes As Boolean) As Boolean
                    Try
                        If menuPadre Is Nothing Then
                            Return False
                        End If
                        ' The user and profile are passed as empty strings here, unlike the
                        ' ToolStrip overload.
                        Return _Listados._core.Conexion.Listados.WinCargaMenuListados(Tipo.ToString, menuPadre, tipoMenu, AddressOf BBI_Imprimir, "", "")

                    Catch ex As Exception
                        MostrarError(ex, "")
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Ribbon variant: the sender is expected to be the RibbonBarManager, and the
                ''' button's Caption and Tag play the roles that Text and Tag play in Imprimir.
                ''' </summary>
                Private Sub BBI_Imprimir(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Dim Manager As DevExpress.XtraBars.Ribbon.RibbonBarManager = CType(sender, DevExpress.XtraBars.Ribbon.RibbonBarManager)
                    Dim FormPadre As Form = Manager.Form.FindForm
                    Dim Boton As DevExpress.XtraBars.BarButtonItem = CType(e.Item, DevExpress.XtraBars.BarButtonItem)
                    If Boton.Tag Is Nothing Then Return
                    Dim Texto As String = Boton.Caption
                    Dim tagListado As String = Boton.Tag.ToString
                    ImprimirListado(Texto, tagListado, FormPadre)
                End Sub

                Private Function ImprimirListado(textoListado As String, tag As String, formPadre As Form) As Boolean
                    ' The listing code is taken from the caption with ": " as separator; an empty
                    ' code makes the method return False without showing anything.
                    Dim Codigo As String = SL.Datos.VCad(textoListado, ": ")
                    Dim Formatos As String
                    Dim EsTablaDinamica As Boolean
                    If Codigo <> "" Then
                        ' Starts empty so that a missing listing row still leaves a defined value
                        ' to hand to the hook.
                        Formatos = ""
                        Dim Sql As String = _Listados.DimeInstruccionSql(Codigo, Formatos, EsTablaDinamica)
                        ' The hook receives Sql ByRef, so it may rewrite the statement before
                        ' display; its Boolean result is not checked.
                        If _functionCorregirSql IsNot Nothing Then _functionCorregirSql.Invoke(Sql, Formatos)
                        ' The form is kept only when it is an MDI container; any other form is
                        ' replaced by Nothing before display.
                        If formPadre IsNot Nothing Then
                            If formPadre.IsMdiContainer Then
                            Else
                                formPadre = Nothing
                            End If
                        End If
                        If EsTablaDinamica Then
                            ' The type key is built from the enum name, e.g. Tipos.FraV gives
                            ' "StrT_BI_FraV" for the pivot view.
                            Return DorraLor.__XtraPivotGrid.__MostrarPivotGrid(textoListado, Sql, core.dbE.TipoConexion, core.dbE.CnxCadena, "StrT_BI_" & _tipo.ToString, Codigo, formPadre, True, True)
                        Else
                            ' The grid key is "StrT_" plus the type name, e.g. "StrT_FraV". False
                            ' sits where MostrarListado passes permitirEdicion, so these listings
                            ' open without editing.
                            Return MostrarGrid_Listado(textoListado, Sql, "", core.dbE, "", "StrT_" & _tipo.ToString, Codigo, False, formPadre)
                        End If
                    Else
                        Return False
                    End If

                End Function

                ''' <summary>
                ''' ssql is ByRef so an implementation can replace the statement; formato_DS is only
                ''' an input.
                ''' </summary>
                Public Delegate Function CorrigeSqlListado(ByRef ssql As String, formato_DS As String) As Boolean

            End Class

            ''' <summary>
            ''' Names are turned into keys with ToString (combo, menus, "StrT_" keys), so renaming a
            ''' member changes the key it looks up.
            ''' </summary>
            Public Enum Tipos As Integer
                AlbC = 0
                AlbV = 1
                FraC = 2
                FraV = 3
                Elem = 4
                MatV = 5
                RomV = 6
                Arti = 7
                MatP_Plan = 8
                AlbVL = 9
                DepoCli = 10
                DepoCliLin = 11
                DepoCliMov = 12
                DepoCliMovCli = 13
                DepoCliElem = 14
                RomP = 15
                Terceros = 16
                Centros = 17
                Contactos = 18
                ControlTte = 19
                AlbCL = 20
                StrTrazabilidad = 21
                MRP = 22
                ' Lists 027 names.
                Cabecera = 23
                Linea = 24
                Lineas = 25
                Seleccion = 26
                MrpLinea = 27
                MatPlanificacion = 28
            End Enum

#End Region
        End Class

    End Class

#End Region

#Region "PUERTO SERIE"
    Partial Class __Herramientas
        ''' <example>
        ''' conf-> velocidad,bits,paridad,bits de parada+;+inicio?????+;+secuencia de lectura+;caracter+;espera+color de pantalla de acumulación ????
        ''' conf=9600,8,N,1;4;S;3,4,0,255,128
        ''' </example>
        Public Class __PuertoSerie
            ''' <summary>
            ''' Passed through untouched to the serial layer on every send.
            ''' </summary>
            Dim _usarFuncionRs232 As Boolean
            ''' <summary>
            ''' Zero means "use the default"; Enviar replaces it with 10000 ms on first use.
            ''' </summary>
            Dim _msTimeOut As Integer

            Sub New(ByVal usarFuncionRs232_ As Boolean, ByVal msTimeOut_ As Integer)
                _usarFuncionRs232 = usarFuncionRs232_
                _msTimeOut = msTimeOut_

            End Sub

            ''' <summary>
            ''' Realiza una transacción con el puerto serie. Se abre , envía el mensaje, recibe respuesta y se cierra
            ''' </summary>
            ''' <param name="configuracion">VELOCIDAD,bits,paridad,bits de parada+;+inicio?????+;+secuencia de lectura+;caracter+;espera+color de pantalla de acumulación ????</param>
            ''' <param name="grabarLog">Indica que deben crearse archivos de log en /TEMP para mostrar qué se ha enviado/recibido tanto desde PC como desde los dispositivos
            ''' dispositivos</param>
            Public Function Enviar(puerto As Integer, configuracion As String, mensaje As String, EsperarRespuesta As Boolean,
                                   Optional ByRef respuesta As String = "",
                                   Optional grabarLog As Boolean = False, Optional controlInfo As Control = Nothing) As Boolean
                Try
                    ' Port 0 is rejected before any attempt is made to open a port.
                    If puerto = 0 Then
                        Return False
                    End If
                    ' The default is written back into the field, so every later call on this
                    ' instance also uses 10000 ms. Negative values are not altered.
                    If _msTimeOut = 0 Then _msTimeOut = 10000
                    ' respuesta is ByRef, so any reply the serial layer returns reaches the
                    ' caller; True is returned only when that layer reports success.
                    If SW.Sistema.PuertosSerie.Enviar(puerto, configuracion, mensaje, EsperarRespuesta, respuesta, _msTimeOut, grabarLog, controlInfo, _usarFuncionRs232) Then
                        Return True
                    End If

                    Return False

                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try

            End Function

        End Class

    End Class
#End Region

#End Region

#Region "INFORMES (STRINFORMES)"
    Partial Class __Herramientas
        ''' <summary>
        ''' Report helper; _MotorInformes caches the chosen engine code after its first resolution.
        ''' </summary>
        Public Class __StrInformes
            Dim _Core As __Core
            Dim _MotorInformes As String

            Public Sub New(core_ As __Core)
                _Core = core_
            End Sub

            Public Function ModificarInforme(informe As String) As Boolean
                ' Only administrators get past this check.
                If Not _Core.Sistema.EsAdministrador() Then
                    Return False
                End If

                MsgBox("pendiente")
                Return False
            End Function
            ''' <summary>
            ''' Getter: resolves once, first from the local configuration file (upper-cased), then
            ''' from the core parameter, and keeps VA, VS or DX, otherwise VA. The core value is not
            ''' upper-cased, so "dx" from there ends up as "VA".
            ''' </summary>
            Public Property MotorInformes As String
                Get
                    ' Once non-empty the value is never re-read, so configuration changes need a
                    ' new instance or the setter.
                    If _MotorInformes = "" Then
                        _MotorInformes = SL.Sistema.Archivo.Configuracion.LeerParametro("MotorInformes").ToUpper
                        If _MotorInformes = "" Then _MotorInformes = _Core.ParametroConfiguracion("MotorInformes")
                        Select Case _MotorInformes
                            Case "VA"
                            Case "VS"
                            Case "DX"
                            Case Else
                                _MotorInformes = "VA"
                        End Select
                    End If
                    Return _MotorInformes

                End Get
                Set(value As String)
                    ' The setter accepts only VA or DX, although the getter also keeps VS.
                    Select Case value
                        Case "VA", "DX"
                            _MotorInformes = value
                        Case Else
                            ' On a rejected value the current setting survives if it is VA or DX,
                            ' otherwise it becomes DX. For example, current "VS" and value "XX"
                            ' give "DX", plus the message.
                            Select Case _MotorInformes
                                Case "VA", "DX"
                                Case Else
                                    _MotorInformes = "DX"
                            End Select
                            DarMensaje("Valor incorrecto " & value)
                    End Select
                End Set

            End Property

            ''' <summary>
            ''' Imprime el informe indicado
            ''' </summary>
            ''' <param name="informe">Nombre del archivo a usar para el informe</param>
            ''' <param name="condicion">Filtro </param>
            Public Function ImprimirInforme(ByVal informe As String, ByVal condicion As String,
                                            Optional vistaPrevia As Boolean = False, Optional variables As String() = Nothing, Optional impresora As String = "") As Boolean

                If True Then
                    ' Builds a print configuration from the arguments; the printer is set only
                    ' when one is named.
                    Dim conf As New DrameZa.ControlImpresion.ConfiguracionImpresion With {
                        .Formato = informe,
                        .VistaPrevia = vistaPrevia
                    }
                    If impresora <> "" Then
                        conf.Impresora = impresora

                    End If

                    ' The 01/01/1900 date is the sentinel that ImprimirInformeDX reads as "use the
                    ' current time".
                    Return _Core.Herramientas.StrInformes.ImprimirInformeDX(conf, condicion, fechaDada:=CDate("01/01/1900"), VariablesAdicionales:=variables)

                Else
                    Return False

                End If

            End Function

            ''' <param name="condicion">Filtro que se aplica al informe</param>
            Public Function ImprimirInformeDX(ByVal Conf As DrameZa.ControlImpresion.ConfiguracionImpresion,
                                              ByVal condicion As String,
                                              Optional fechaDada As Date = #1/1/1900#,
                                              Optional NoFinalizarImpresion As Boolean = False,
                                              Optional ByRef StrInf As DrameZa.ControlImpresion = Nothing,
                                              Optional VariablesAdicionales() As String = Nothing) As Boolean
                Try
                    Dim Formato As String
                    Dim SSql As String
                    Dim TodoBien As Boolean
                    Dim EsAhora As Boolean
                    Formato = Conf.Formato
                    ' A format starting with "*" is not printed: "*EXPORT" runs
                    ' GeneradorArchivos.Ejecutar("EXPORT", condicion) and returns its result.
                    If Formato <> "" Then

                        'COMPROBAMOS EXTENSIÓN
                        If Formato.Substring(0, 1) = "*" Then
                            Formato = Formato.Substring(1)
                            Return _Core.Herramientas.GeneradorArchivos.Ejecutar(Formato, condicion)
                        End If

                    End If

                    TodoBien = False
                    ' Every "+" is stripped, e.g. "FRA+V" becomes "FRAV", before the emptiness
                    ' check below.
                    Formato = Formato.Replace("+", "")
                    ' The sentinel date is swapped for Now, and EsAhora records that, which
                    ' enables the one retry further down.
                    If fechaDada = CDate("01/01/1900") Then
                        fechaDada = Now()
                        EsAhora = True

                    End If
                    If Formato = "" Then
                        DarMensaje("No hay formato")
                        Return False

                    End If
                    ' Buffer mode applies only when not previewing: a ZI_BUFFER row is queued
                    ' instead of printing. Single quotes become double quotes, e.g. CODIGO='A1' is
                    ' stored as CODIGO="A1".
                    If Conf.ImprimirEnBuffer And Not Conf.VistaPrevia Then
                        condicion = condicion.Replace("'", """")

                        ' Starts from an empty column and value list that each ColocarCampoINSERT
                        ' call below extends.
                        SSql = "INSERT INTO " & _Core.dbE.SQL.ColocarPrefijoTabla("ZI_BUFFER") & " () VALUES ()"
                        SSql = _Core.dbE.SQL.ColocarCampoINSERT(SSql, "FECHA", _Core.dbE.SQL.A_Fecha(fechaDada, True))
                        SSql = _Core.dbE.SQL.ColocarCampoINSERT(SSql, "USUARIO", _Core.Identificacion.Usuario.Codigo, True)
                        SSql = _Core.dbE.SQL.ColocarCampoINSERT(SSql, "INFORME", Formato, True)
                        ' The CONDICION column is written only for a non-empty filter.
                        If condicion <> "" Then SSql = _Core.dbE.SQL.ColocarCampoINSERT(SSql, "CONDICION", condicion, True)

                        If _Core.dbE.EjecutarSql(SSql) Then
                            TodoBien = True

                        Else
                            ' When the insert fails and the time was taken from Now, the latest
                            ' FECHA for this user is read and the call is repeated one second
                            ' later.
                            If EsAhora Then
                                Dim Fec As Date
                                Dim Ds() As Object
                                Ds = _Core.dbE.DimeValorCampos("SELECT FECHA FROM " & _Core.dbE.SQL.ColocarPrefijoTabla("ZI_BUFFER") & " WHERE USUARIO='" & _Core.Identificacion.Usuario.Codigo.Replace("'", "''") & "' ORDER BY FECHA DESC")
                                If Ds Is Nothing Then
                                    MsgBox("Error al imprimir en Buffer " & Formato & "-" & condicion)

                                Else
                                    Ds = _Core.dbE.DimeValorCampos("SELECT FECHA FROM " & _Core.dbE.SQL.ColocarPrefijoTabla("ZI_BUFFER") & " WHERE USUARIO='" & _Core.Identificacion.Usuario.Codigo.Replace("'", "''") & "' ORDER BY FECHA DESC")
                                    If Ds Is Nothing Then
                                        MsgBox("ERROR AL GRABAR BUFFER")
                                    Else
                                        If IsDate(Ds(0)) Then
                                            Fec = Ds(0)
                                            ' Example: a latest FECHA of 10:00:05 gives a retry at
                                            ' 10:00:06. The retry carries an explicit date, so its
                                            ' EsAhora is False and it cannot retry again.
                                            Fec = DateAdd("S", 1, Fec)
                                            TodoBien = ImprimirInformeDX(Conf, condicion, Fec)
                                        End If
                                    End If
                                End If

                            Else
                                MsgBox("Error al imprimir en Buffer " & Formato & "-" & condicion)
                            End If
                        End If
                    Else
                        'gestion de otros parametros
                        If StrInf Is Nothing Then
                            ' StrInf is ByRef: a caller can pass Nothing, receive the new
                            ' instance, add more documents with NoFinalizarImpresion=True and
                            ' print them together later.
                            StrInf = New DrameZa.ControlImpresion(_Core.dbE)
                        End If
                        ' Merges the standard session variables with the caller's extras, in the
                        ' format produced by GeneraVariables.
                        Dim AddVariables As String() = GeneraVariables(VariablesAdicionales)
                        TodoBien = StrInf.NuevoDocumento(Formato, condicion, AddVariables)
                        ' Printing is deferred when the caller asked not to finish, leaving the
                        ' documents in StrInf.
                        If Not NoFinalizarImpresion Then
                            StrInf.ImprimeDocumentos(Conf)
                        End If
                    End If

                    Return TodoBien

                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Permite seleccionar e imprimir un documento
            ''' </summary>
            Public Function SeleccionarImprimirInforme(Optional FiltroTipoListado As String = "", Optional Condicion As String = "", Optional VariablesInforme() As String = Nothing) As Boolean

                Try
                    If _Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                        ' A fresh ControlImpresion lets the user pick a report filtered by
                        ' FiltroTipoListado.
                        Dim StrInf As New DrameZa.ControlImpresion(_Core.dbE)
                        Dim conf As DrameZa.ControlImpresion.ConfiguracionImpresion
                        conf = StrInf.SeleccionaInforme_Imprimir(FiltroTipoListado)

                        ' An empty Formato means the selection was cancelled; the method still
                        ' returns True in that case, and False only on an exception.
                        If conf.Formato = "" Then
                            DarMensaje("Cancelado")

                        Else
                            ' The report gets the same standard variables as ImprimirInformeDX,
                            ' plus VariablesInforme.
                            Dim AddVariables As String() = _Core.Herramientas.StrInformes.GeneraVariables(VariablesInforme)
                            StrInf.NuevoDocumento(conf.Formato, Condicion, AddVariables)
                            StrInf.ImprimeDocumentos(conf)

                        End If
                        StrInf = Nothing

                        Return True

                    End If

                    Return False

                Catch ex As Exception
                    MostrarError(ex)
                    Return False

                End Try

            End Function

            ''' <summary>
            ''' Builds "Name=value" strings: 12 fixed session entries at indexes 0 to 11, then the
            ''' caller's extras in order. Values are not escaped.
            ''' </summary>
            Public Function GeneraVariables(Optional VariablesAdicionales() As String = Nothing) As String()

                Try
                    Dim AddVariables() As String
                    Dim N As Integer = 0
                    Dim I As Integer
                    If Not VariablesAdicionales Is Nothing Then
                        ' GetUpperBound(0)+1 is the element count; Nothing or an empty array
                        ' leaves N at 0.
                        N = VariablesAdicionales.GetUpperBound(0) + 1
                    End If
                    ' An upper bound of 11+N gives 12+N slots. Example: extras {"Serie=A","Num=5"}
                    ' give N=2, 14 slots, with the extras at 12 and 13.
                    ReDim AddVariables(11 + N)
                    AddVariables(0) = "Empresa=" & _Core.Sistema.Empresa.Codigo
                    AddVariables(1) = "Delegacion=" & _Core.Sistema.Empresa.Delegacion
                    AddVariables(2) = "Usuario=" & _Core.Identificacion.Usuario.Codigo
                    AddVariables(3) = "Perfil=" & _Core.Conexion.Identificacion.Perfil
                    AddVariables(4) = "Puesto=" & _Core.Puesto
                    AddVariables(5) = "Maquina=" & _Core.NombreMaquina
                    AddVariables(6) = "Fecha=" & Format(_Core.Fecha, "d")
                    AddVariables(7) = "FechaSql=" & _Core.dbE.SQL.A_Fecha(_Core.Fecha)
                    ' The program name is this fixed literal for every caller.
                    AddVariables(8) = "Programa=StrTrazabilidad"
                    AddVariables(9) = "Version=" & My.Application.Info.Version.ToString
                    AddVariables(10) = "Logo=" & _Core.Sistema.Empresa.ImagenLogo
                    AddVariables(11) = "Sello=" & _Core.Sistema.Empresa.ImagenSello
                    If N > 0 Then
                        ' Extra I, counted from 1, goes to slot 11+I, which preserves the caller's
                        ' order.
                        For I = 1 To N
                            AddVariables(11 + I) = VariablesAdicionales(I - 1)

                        Next I

                    End If

                    Return AddVariables

                Catch ex As Exception
                    MostrarError(ex)
                    ' On error Nothing is returned and is handed on as the variables argument.
                    Return Nothing

                End Try

            End Function
        End Class


    End Class
#End Region

#Region "SISTEMA"
    Partial Class __Sistema
        ''' <summary>
        ''' Each field caches one master object, created on first property access and reused
        ''' afterwards. _core has to be assigned before any property is read.
        ''' </summary>
        Dim _irpfTipos As __Sistema.__IrpfTipos
        Dim _irpfClaves As __Sistema.__IrpfClaves
        Dim _irpfSubClaves As __Sistema.__IrpfSubClaves
        Dim _perfiles As __Sistema.__Perfiles
        Dim _puestos As __Sistema.__Puestos
        Dim _puntosRed As NorsaNia.__Maestro
        Dim _localidades As NorsaNia.__Maestro
        Dim _idiomas As NorsaNia.__Maestro
        Dim _departamentos As NorsaNia.__Maestro
        Dim _tiposFactura As __Sistema.__TiposFactura
        Dim _bancos As __Sistema.__Bancos
        Dim _comunidades As __Sistema.__Comunidades
        Dim _Empresa As __Sistema.__Empresa
        Dim _monedas As __Sistema.__Monedas
        Dim _tiposIva As __Sistema.__TiposIva
        Dim _tiposOperacion As __Sistema.__TiposOperacion
        Dim _usuarios As __Sistema.__Usuarios
        Dim _version As __Sistema.__Version
        Dim _core As __Core

        ''' <summary>
        ''' Every property below follows the same create-once pattern; most build their object from
        ''' _core.Conexion.
        ''' </summary>
        Public ReadOnly Property IrpfTipos() As __Sistema.__IrpfTipos
            Get
                If _irpfTipos Is Nothing Then
                    _irpfTipos = New __Sistema.__IrpfTipos(_core.Conexion)

                End If
                Return _irpfTipos

            End Get
        End Property

        Public ReadOnly Property IrpfClaves() As __Sistema.__IrpfClaves
            Get
                If _irpfClaves Is Nothing Then
                    _irpfClaves = New __Sistema.__IrpfClaves(_core.Conexion)

                End If
                Return _irpfClaves

            End Get
        End Property
        Public ReadOnly Property IrpfSubClaves() As __Sistema.__IrpfSubClaves
            Get
                If _irpfSubClaves Is Nothing Then
                    _irpfSubClaves = New __Sistema.__IrpfSubClaves(_core.Conexion)

                End If
                Return _irpfSubClaves

            End Get
        End Property

        Public ReadOnly Property Perfiles() As __Sistema.__Perfiles
            Get
                If _perfiles Is Nothing Then
                    _perfiles = New __Sistema.__Perfiles(_core.Conexion)

                End If
                Return _perfiles

            End Get
        End Property
        Public ReadOnly Property Puestos() As __Sistema.__Puestos
            Get
                If _puestos Is Nothing Then
                    _puestos = New __Sistema.__Puestos(_core.Conexion)

                End If
                Return _puestos

            End Get
        End Property

        Public ReadOnly Property PuntosRed() As __Maestro
            Get
                If _puntosRed Is Nothing Then
                    ' A generic master built from a Crear_DD structure; the column names passed
                    ' must match the S_PuntosRed table, which is stored in the auxiliary database.
                    _puntosRed = New __Maestro(_core.Conexion, "PuntosRed", __Maestro.Crear_DD("S_PuntosRed", "S_PR",
                                                                                               "", "Codigo", "Descripcion", "UsuarioCrea",
                                                                                               "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                                                               "UsuarioAnulacion", "FechaAnulacion", "", True, 0), "Puntos de red", 300, __Conexion.BasesDeDatos.Auxiliar)
                End If
                Return _puntosRed

            End Get

        End Property
        Public ReadOnly Property Localidades() As __Maestro
            Get
                If _localidades Is Nothing Then
                    ' Same pattern over L_Localidades, with Localidad and Poblacion as columns, an
                    ' Observacion column and an empty caption.
                    _localidades = New __Maestro(_core.Conexion, "Localidades", __Maestro.Crear_DD("L_Localidades", "L_LOC",
                                                                                               "", "Localidad", "Poblacion", "UsuarioCrea",
                                                                                               "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                                                               "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "", 300, __Conexion.BasesDeDatos.Auxiliar)
                End If
                Return _localidades

            End Get
        End Property

        Public ReadOnly Property Idiomas() As __Maestro
            Get
                If _idiomas Is Nothing Then
                    _idiomas = New __Maestro(_core.Conexion, "Idiomas", __Maestro.Crear_DD("L_Idiomas", "L_Id",
                                                                                               "", "Idioma", "Descripcion", "UsuarioCrea",
                                                                                               "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                                                               "UsuarioAnulacion", "FechaAnulacion", "", True, 0), "Idiomas", 300, __Conexion.BasesDeDatos.Auxiliar)
                End If
                Return _idiomas

            End Get
        End Property
        Public ReadOnly Property Departamentos() As __Maestro
            Get
                If _departamentos Is Nothing Then
                    ' The structure is prepared in a local first and then handed to the master,
                    ' with the same result as the inline form above.
                    Dim EstructuraDatos As __Maestro.EstructuraDatosMaestros
                    EstructuraDatos = __Maestro.Crear_DD("S_Departamentos", "DEP",
                                                                                               "", "Departamento", "Nombre", "UsuarioCrea",
                                                                                               "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                                                               "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20)
                    _departamentos = New __Maestro(_core.Conexion, "Departamentos", EstructuraDatos, "Departamentos", 300, __Conexion.BasesDeDatos.Auxiliar)

                End If
                Return _departamentos

            End Get
        End Property

        Public ReadOnly Property TiposFactura() As __Sistema.__TiposFactura
            Get
                If _tiposFactura Is Nothing Then
                    _tiposFactura = New __Sistema.__TiposFactura(_core.Conexion)

                End If
                Return _tiposFactura

            End Get
        End Property

        Public ReadOnly Property Bancos() As __Sistema.__Bancos
            Get
                If _bancos Is Nothing Then
                    _bancos = New __Sistema.__Bancos(_core.Conexion)

                End If
                Return _bancos

            End Get
        End Property
        Public ReadOnly Property Comunidades() As __Sistema.__Comunidades
            Get
                If _comunidades Is Nothing Then
                    _comunidades = New __Sistema.__Comunidades(_core.Conexion)

                End If
                Return _comunidades

            End Get
        End Property

        Public ReadOnly Property Empresa() As __Sistema.__Empresa
            Get
                If _Empresa Is Nothing Then
                    ' Empresa and Monedas receive the whole core rather than only its connection.
                    _Empresa = New __Sistema.__Empresa(_core)

                End If
                Return _Empresa

            End Get
        End Property

        Public ReadOnly Property Monedas() As __Sistema.__Monedas
            Get
                If _monedas Is Nothing Then
                    _monedas = New __Sistema.__Monedas(_core)

                End If
                Return _monedas

            End Get
        End Property

    End Class
#End Region

End Class
