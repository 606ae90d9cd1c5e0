' Defines master-data handlers for the company area: substitute articles, article classes, types
' and costing types, production zones, lines and shifts, and MRP formulas with their types and
' lines. Each handler passes its table descriptor, built by Crear_DD, to the __Maestro base.
' Formulas keep their lines in step with the header: cloning a formula also clones its lines under
' a new version, and deleting a formula deletes its lines first. The tools section creates its
' report, file-generator, grid-rule and serial-port helpers only on first access, all sharing the
' one core passed in. Listing type codes are mapped between strings and the Tipos enum.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports SL
Imports SL.Datos
Imports StrConfig
Imports StrConfig.ClConfig
Imports StrControles
Imports DorraLor
Imports NorsaNia
Imports NorsaNia.__Conexion
Imports SW.__DB.ResEjecutarOrdenes
Imports SW.Util
Imports StrExtensiones.Extensiones
Imports StrDibal
Imports StrPrint

Partial Public Class __Core

#Region " **************************** EMPRESA  ****************************"

    Partial Class __Empresa



        Class __ArticulosSustitutivos
            Inherits __Maestro

            ''' <summary>
            ''' The key is the composite of article and substitute codes, so one article can list
            ''' several substitutes and each pair appears once.
            ''' </summary>
            Sub New(cnxE As __Conexion)
                MyBase.New(cnxE, "ArtSustitutivos", __Maestro.Crear_DD("TB_ART_SUSTITUTIVOS", "ASUS", "", "COD_ARTICULO,COD_SUSTITUTIVO", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 7))
            End Sub

            ''' <summary>
            ''' Returns the code of the chosen substitute. It returns "" when the user cancels, when
            ''' there are no rows, or when any error occurs. The optional tipo_CTV narrows the list
            ''' to substitutes flagged for purchases, sales or production.
            ''' </summary>
            Function WinPantallaSeleccionarSustitutivo(codArticulo As String, Optional tipo_CTV As String = "") As String
                Try
                    Dim cAux As String
                    Dim s As String

                    ' Up to nine rows are shown in the button form below; larger lists use the
                    ' grid.
                    s = "SELECT S.COD_SUSTITUTIVO CodArticulo,A.Nombre"
                    s = s & " FROM " & Tabla & " S"
                    s = s & " JOIN ARTICULOS A ON A.COD_ARTICULO=S.COD_SUSTITUTIVO"
                    ' An empty article code lists substitutes for every article; "WHERE 0=0" keeps
                    ' the SQL valid, so the AND filters appended below can always follow a WHERE.
                    If codArticulo <> "" Then
                        s = s & " WHERE S.COD_ARTICULO=" & codArticulo.SQL_EntreComillas("'")
                    Else
                        s = s & " WHERE 0=0"
                    End If

                    cAux = ""
                    ' "C" adds CH_COMPRAS, "V" adds CH_VENTAS, and "T" or "P" adds
                    ' CH_TRANSFORMACION. Any other value, including "", adds no filter and leaves
                    ' cAux empty. cAux only completes the "no substitutes" message below.
                    Select Case tipo_CTV
                        Case "C"
                            s = s & " AND CH_COMPRAS=1"
                            cAux = "de compras."
                        Case "V"
                            s = s & " AND CH_VENTAS=1"
                            cAux = "de ventas."
                        Case "T", "P"
                            s = s & " AND CH_TRANSFORMACION=1"
                            cAux = "de producción."
                        Case Else
                    End Select

                    s = s & " ORDER BY S.COD_SUSTITUTIVO"

                    Dim dt As System.Data.DataTable
                    dt = _DB.DataTable(s)

                    ' A null or empty result shows a message that names the article, and returns
                    ' "" without opening a form.
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        MsgBox("El artículo '" & codArticulo & "' no tiene artículos sustitutivos " & cAux)
                        Return ""
                    End If

                    ' For example, 9 rows open the button form and 10 rows fall through to the
                    ' grid.
                    If dt.Rows.Count < 10 Then
                        Dim FSB As New FSeleccionBotones("Seleccione artículo sustitutivo", dt)
                        If FSB.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Return FSB.z_SeleccionCodigo
                        Else
                            Return ""
                        End If
                    End If

                    ' FGridLista needs a DataSet and a table name, so a table that is not already
                    ' in a DataSet is wrapped in a new one.
                    Dim ds = dt.DataSet
                    If ds Is Nothing Then
                        ds = New System.Data.DataSet
                        ds.Tables.Add(dt)
                    End If
                    Dim fGrid As New FGridLista(FGridLista.Accion.Seleccion, ds, ds.Tables(0).TableName,
                                                                                   "SelSustutituvo", "Evdebex", "Seleccione sustitutivo")
                    If fGrid.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim dr = fGrid.z_DR_Actual
                        ' Column 0 is the CodArticulo alias in the SELECT, so this is the
                        ' substitute code, not the original article.
                        If dr IsNot Nothing Then Return dr(0).ToString
                        Return ""
                    Else
                        Return ""

                    End If

                Catch ex As Exception
                    ' Any exception is shown to the user and treated as if nothing had been
                    ' selected.
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function
        End Class


        Class __ArticulosClases
            Inherits __Maestro

            Sub New(cnxE As __Conexion)
                MyBase.New(cnxE, "ClasesArticulo", __Maestro.Crear_DD("TB_ART_CLASES", "CLA", "", "Clase", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 10))
            End Sub

        End Class

        Class __ArticulosTipos
            Inherits __Maestro

            Sub New(cnxE As __Conexion)
                MyBase.New(cnxE, "TiposArticulo", __Maestro.Crear_DD("TB_ART_TIPOS", "AT", "", "Tipo", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 10))
            End Sub

        End Class

        Class __ArticulosTiposEscandallo
            Inherits __Maestro

            Sub New(cnxE As __Conexion)
                MyBase.New(cnxE, "ArtTiposEscandallo", __Maestro.Crear_DD("TB_ART_TIPOS_ESCANDALLO", "AE", "", "TipoEsc", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 10))
            End Sub

        End Class

        Class __ProduccionZonas
            Inherits __Maestro

            Sub New(cnxE As __Conexion)
                ' The production zone, line and shift masters also pass a display title and a
                ' further numeric argument to the base constructor.
                MyBase.New(cnxE, "ZonasProduccion", __Maestro.Crear_DD("P_ZonasProduccion", "PZP", "", "ZonaProd", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Zonas de producción", 15)
            End Sub

        End Class

        Class __ProduccionLineas
            Inherits __Maestro

            Sub New(cnxE As __Conexion)
                MyBase.New(cnxE, "LineasProduccion", __Maestro.Crear_DD("P_LineasProduccion", "PLP", "", "LineaProduccion", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Líneas de producción", 15)
            End Sub

        End Class

        Class __ProduccionTurnos
            Inherits __Maestro

            Sub New(cnxE As __Conexion)
                MyBase.New(cnxE, "TurnosProduccion", __Maestro.Crear_DD("P_TurnosProduccion", "PTP", "", "TurnoProd", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Turnos de producción", 15)
            End Sub

        End Class


        Class __Formulas
            Inherits __Maestro

            ''' <summary>
            ''' Kept to open the formula window and to reach the shared connection.
            ''' </summary>
            Dim _core As __Core

            ''' <summary>
            ''' Both sibling masters use the same connection as the header. _Lineas is what Clonar
            ''' and Borrar_C use to keep lines consistent with the formula header.
            ''' </summary>
            Public WithEvents _Tipos As __FormulasTipos
            Friend WithEvents _Lineas As __FormulasLineas

            Sub New(core_ As __Core)
                ' The key is TipoFormula,Formula,Version, so formula codes travel as comma-joined
                ' strings, for example "A,F1,2".
                MyBase.New(core_.Conexion, "Formulas", Crear_DD("MRP_Formulas", "Formu", "", "TipoFormula,Formula,Version", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Formulas")
                _core = core_
                _Tipos = New __FormulasTipos(_core.Conexion)
                _Lineas = New __FormulasLineas(_core.Conexion)
            End Sub

            ''' <summary>
            ''' Opens XF_Formulas without blocking, as an MDI child when a parent is given. The
            ''' filtro argument is not used here.
            ''' </summary>
            Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional filtro As String = "") As Form
                Dim fp As New XF_Formulas(_core)
                If FormPadre IsNot Nothing Then fp.MdiParent = FormPadre
                fp.Show()
                Return fp
            End Function

            ''' <summary>
            ''' The new version is one above the highest stored version of the same type and
            ''' formula, not one above the version being cloned. For example, cloning "A,F1,2" while
            ''' versions 1 to 3 exist gives "A,F1,4". The new code is also returned through
            ''' codigoNuevo.
            ''' </summary>
            Public Overrides Function WinClonar(codigo As String, Optional ByRef codigoNuevo As String = "") As Object
                If codigo = "" Then
                    MsgBox("No se ha indicado el código")
                    Return Nothing
                End If
                Dim c As String = codigo
                ' The successive VCad calls on c read the type, the formula and then the version
                ' part. A code missing the type or formula is rejected before any database access.
                Dim TipoF As String = VCad(c, ",")
                Dim Formula As String = VCad(c, ",")
                If TipoF = "" OrElse Formula = "" Then
                    MsgBox("Código incorrecto:'" & codigo & "'")
                    Return Nothing
                End If
                Dim versionC As Integer = VCad(c, ",").A_Integer
                Dim cW As String
                cW = "TipoFormula=" & _DB.SQL.PonComillas(TipoF)
                cW = cW & " AND Formula=" & _DB.SQL.PonComillas(Formula)
                ' Only the first row is read, so the descending order makes it the highest
                ' existing version.
                Dim dr = _DB.DimeDataRow("SELECT VERSION FROM " & Tabla & " WHERE " & cW & " ORDER BY Version DESC")
                Dim version As Integer
                If dr Is Nothing Then
                    ' Falls back to the parsed version plus one only when no row matches the type
                    ' and formula.
                    version = versionC + 1
                Else
                    version = A_Integer_O(CObj(dr(0))) + 1
                End If
                codigoNuevo = TipoF & "," & Formula & "," & version.ToString
                Return Clonar(codigo, codigoNuevo)
            End Function

            Public Overrides Function Clonar(codigo As String, codigoNuevo As String) As Object
                Dim c As String = codigo
                Dim TipoF As String = VCad(c, ",")
                Dim Formula As String = VCad(c, ",")
                If TipoF = "" OrElse Formula = "" Then
                    Throw New Exception("Código incorrecto:'" & codigo & "'")
                End If
                Dim versionC As Integer = VCad(c, ",").A_Integer

                ' The header is cloned first. If that fails, no lines are copied and Nothing is
                ' returned.
                Dim oResult = MyBase.Clonar(codigo, codigoNuevo)
                If oResult Is Nothing Then
                    MsgBox("Hubo errores clonando el registro " & codigo)
                    Return Nothing
                End If

                Dim cWL As String
                cWL = "TipoFormula=" & _DB.SQL.PonComillas(TipoF)
                cWL = cWL & " AND Formula=" & _DB.SQL.PonComillas(Formula)
                ' versionC comes from the source code, so only lines of the version being copied
                ' are selected.
                cWL = cWL & " AND Version=" & versionC.ToString
                Dim nCorrectos As Integer = 0
                Dim nErrores As Integer = 0
                Dim DT As System.Data.DataTable = _Lineas.DataTable("*", cWL, "{CampoCodigo}")
                For Each DR As DataRow In DT.Rows
                    Dim Linea As Integer = A_Integer_O(CObj(DR("Linea")))
                    Dim codigoLinea As String = codigo & "," & Linea.ToString
                    Dim codigoNuevoLinea As String = codigoNuevo & "," & Linea.ToString
                    ' A failed line does not stop the loop; it is only counted, so the clone can
                    ' end up with some lines missing.
                    If _Lineas.Clonar(codigoLinea, codigoNuevoLinea) Is Nothing Then
                        nErrores += 1
                    Else
                        nCorrectos += 1
                    End If
                Next
                ' Full success shows a DarMensaje message, while any line error shows a MsgBox
                ' with both counts. The header result is returned either way.
                Dim msg As String = nCorrectos & " líneas clonadas"
                If nErrores = 0 Then
                    DarMensaje(msg)
                Else
                    msg &= vbCrLf & nErrores & " errores clonando líneas *********"
                    MsgBox(msg)
                End If
                Return oResult
            End Function

            ''' <summary>
            ''' Lines are deleted with the same condition before the header, so the condition must
            ''' only use columns that both tables share, such as TipoFormula, Formula and Version.
            ''' The result of the line delete is ignored, and the return value reflects only the
            ''' header.
            ''' </summary>
            Public Overrides Function Borrar_C(condicionUnica As String) As Boolean
                _Lineas.Borrar_C(condicionUnica)
                Return MyBase.Borrar_C(condicionUnica)
            End Function

        End Class

        Public Class __FormulasTipos
            Inherits __Maestro

            Sub New(Cnx As __Conexion)
                MyBase.New(Cnx, "FormulasTipos", Crear_DD("MRP_FormulasTipos", "FormuT", "", "TipoFormula", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Tipos de fórmulas")
            End Sub

        End Class

        ''' <summary>
        ''' The line key extends the formula key with Linea, which is how Clonar builds line codes
        ''' from formula codes.
        ''' </summary>
        Friend Class __FormulasLineas
            Inherits __Maestro

            Sub New(Cnx As __Conexion)
                MyBase.New(Cnx, "FormulasLineas", Crear_DD("MRP_FormulasLin", "FormuL", "", "TipoFormula,Formula,Version,Linea", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Líneas de fórmulas")
            End Sub

        End Class

    End Class


#End Region

#Region " --------------           H E R R A M I E N T A S   ---------------"
    Partial Class __Herramientas

        ''' <summary>
        ''' Backing fields for the properties below. Each helper is created on first read and then
        ''' reused.
        ''' </summary>
        Private _GeneradorArchivos As __GeneradorArchivos
        Private _Listados As __Listados
        Private _reglasFormatogrid As __ReglasFormatoGrid
        Private _StrInformes As __StrInformes
        Private _core As __Core
        Private _puertoSerie As __PuertoSerie

        Public ReadOnly Property GeneradorArchivos As __GeneradorArchivos
            Get
                If _GeneradorArchivos Is Nothing Then _GeneradorArchivos = New __GeneradorArchivos(_core)
                Return _GeneradorArchivos
            End Get
        End Property

        Public ReadOnly Property Listados As __Listados
            Get
                If _Listados Is Nothing Then _Listados = New __Listados(_core)
                Return _Listados
            End Get
        End Property

        Public ReadOnly Property ReglasFormatoGrid As __ReglasFormatoGrid
            Get
                ' Unlike the other helpers, this one receives only the connection, not the whole
                ' core.
                If _reglasFormatogrid Is Nothing Then _reglasFormatogrid = New __ReglasFormatoGrid(_core.Conexion)
                Return _reglasFormatogrid
            End Get
        End Property

        Public ReadOnly Property StrInformes As __StrInformes
            Get
                If _StrInformes Is Nothing Then _StrInformes = New __StrInformes(_core)
                Return _StrInformes
            End Get
        End Property

        ''' <summary>
        ''' The serial port reads UsarFuncionRs232 and msTimeOutRs232 only when it is first created,
        ''' so later configuration changes do not reach the existing instance.
        ''' </summary>
        Public ReadOnly Property PuertoSerie As __PuertoSerie
            Get
                If _puertoSerie Is Nothing Then
                    Dim usarRs232 As Boolean = _core.ParametroConfiguracion("UsarFuncionRs232").A_Boolean
                    Dim msTimeOut As Integer = _core.ParametroConfiguracion("msTimeOutRs232").A_Integer
                    _puertoSerie = New __PuertoSerie(usarRs232, msTimeOut)
                End If
                Return _puertoSerie
            End Get
        End Property

        ''' <summary>
        ''' Every lazy property relies on _core, so it must be set before any helper is requested.
        ''' </summary>
        Sub New(core_ As __Core)
            _core = core_
        End Sub


        Partial Class __Listados

            Private _core As __Core

            Sub New(core_ As __Core)
                _core = core_
            End Sub

            ''' <summary>
            ''' Returns 24 entries: index 0 is empty, and indexes 1 to 23 are the codes DimeTipo
            ''' recognises, in the same order as its cases.
            ''' </summary>
            Public Function DimeTipos() As String()
                Dim res(23) As String
                res(0) = ""
                res(1) = "AlbC"
                res(2) = "AlbV"
                res(3) = "FraC"
                res(4) = "FraV"
                res(5) = "Elem"
                res(6) = "MatV"
                res(7) = "RomV"
                res(8) = "Arti"
                res(9) = "MatP_Plan"
                res(10) = "AlbVL"
                res(11) = "DepoCli"
                res(12) = "DepoCliLin"
                res(13) = "DepoCliMov"
                res(14) = "DepoCliMovCli"
                res(15) = "DepoCliElem"
                res(16) = "RomP"
                res(17) = "Terceros"
                res(18) = "Centros"
                res(19) = "Contactos"
                res(20) = "ControlTte"
                res(21) = "AlbCL"
                res(22) = "StrTrazabilidad"
                res(23) = "MRP"
                Return res
            End Function

            ''' <summary>
            ''' Matching ignores case because both sides are upper-cased. Any unrecognised text,
            ''' including "", maps to Tipos.AlbC, so it cannot be told apart from a real "AlbC".
            ''' </summary>
            Public Function DimeTipo(Texto As String) As Tipos
                Select Case Texto.ToUpper
                    Case "ALBC"
                        Return Tipos.AlbC
                    Case "ALBV"
                        Return Tipos.AlbV
                    Case "FRAC"
                        Return Tipos.FraC
                    Case "FRAV"
                        Return Tipos.FraV
                    Case "ELEM"
                        Return Tipos.Elem
                    Case "MATV"
                        Return Tipos.MatV
                    Case "ROMV"
                        Return Tipos.RomV
                    Case "ARTI"
                        Return Tipos.Arti
                    Case "MATP_PLAN"
                        Return Tipos.MatP_Plan
                    Case "ALBVL"
                        Return Tipos.AlbVL
                    Case "DEPOCLI"
                        Return Tipos.DepoCli
                    Case "DEPOCLILIN"
                        Return Tipos.DepoCliLin
                    Case "DEPOCLIMOV"
                        Return Tipos.DepoCliMov
                    ' Mixed-case literals are upper-cased so they compare the same way as the
                    ' literals already written in capitals.
                    Case "DepoCliMovCli".ToUpper
                        Return Tipos.DepoCliMovCli
                    Case "DepoCliElem".ToUpper
                        Return Tipos.DepoCliElem
                    Case "ROMP"
                        Return Tipos.RomP
                    Case "Terceros".ToUpper
                        Return Tipos.Terceros
                    Case "Centros".ToUpper
                        Return Tipos.Centros
                    Case "Contactos".ToUpper
                        Return Tipos.Contactos
                    Case "ControlTte".ToUpper
                        Return Tipos.ControlTte
                    Case "ALBCL"
                        Return Tipos.AlbCL
                    Case "StrTrazabilidad".ToUpper
                        Return Tipos.StrTrazabilidad
                    Case "MRP"
                        Return Tipos.MRP
                    Case Else
                        Return Tipos.AlbC

                End Select
            End Function

        End Class


        Public Class __GeneradorArchivos
            Private _Core As __Core

            Sub New(core_ As __Core)
                _Core = core_
            End Sub

            ''' <summary>
            ''' A blank template returns False. "{PREGUNTAR}", ignoring case and surrounding spaces,
            ''' becomes the wildcard "%". Any template that contains % opens the selection dialog
            ''' with that text as the filter, and an empty choice returns False. Otherwise the
            ''' template runs on the core's dbE with condicion, and its result is returned.
            ''' </summary>
            Function Ejecutar(plantilla As String, condicion As String) As Boolean
                Try
                    If String.IsNullOrWhiteSpace(plantilla) Then Return False
                    If plantilla.ToUpper.Trim = "{PREGUNTAR}" Then
                        plantilla = "%"
                    End If
                    If InStr(plantilla, "%") > 0 Then
                        plantilla = WinPantallaSeleccionar(plantilla)
                    End If
                    If plantilla <> "" Then
                        Dim genA As New StrGeneradorArchivos.ClGeneradorArchivos
                        ' Errors thrown by the generator are caught below, shown, and reported as
                        ' False.
                        If genA.EjecutarPlantilla(_Core.dbE, plantilla, condicion) Then Return True
                        Return False
                    End If
                    Return False
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' The filter is passed unchanged, so callers may include % wildcards.
            ''' </summary>
            Function WinPantallaSeleccionar(Optional filtro As String = "") As String
                Return StrGeneradorArchivos.ClGeneradorArchivos.SeleccionarPlantilla(_Core.dbE, filtro)
            End Function

            ''' <summary>
            ''' With no parent the generator window is modal; with a parent it opens as a
            ''' non-blocking MDI child.
            ''' </summary>
            Function Mostrar(Optional ByRef Padre As Form = Nothing) As Boolean
                Try
                    Dim f As New StrGeneradorArchivos.FMain(_Core.dbE)
                    If Padre Is Nothing Then
                        f.ShowDialog()
                    Else
                        f.MdiParent = Padre
                        f.Show()
                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Caches the resolved executable path between calls.
            ''' </summary>
            Private Property Ruta As String

            ''' <summary>
            ''' Uses the StrGeneradorArchRuta parameter first, otherwise StrGeneradorArchivosExe.Exe
            ''' in the startup folder. That fallback is never empty, so the configuration is read
            ''' only on the first call.
            ''' </summary>
            Function DimeRutaExe() As String
                Try
                    If Ruta = "" Then

                        Ruta = _Core.ParametroConfiguracion("StrGeneradorArchRuta")
                        If Ruta = "" Then
                            Ruta = Application.StartupPath & "\StrGeneradorArchivosExe.Exe"
                        End If
                    End If
                    Return Ruta
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

        End Class

    End Class

#End Region

End Class
