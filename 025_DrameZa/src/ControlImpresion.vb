' Manages report definitions kept in the ZI_ tables and prints report documents queued in a
' ColDocumentos collection. The constructor creates that collection, and its db connection is the
' one every instance query and dialog uses; setting BaseDatosInformes replaces that connection. A
' typical caller constructs the class, may point BaseDatosInformes at the report database, adds
' documents with NuevoDocumento, and then calls ImprimeDocumentos with a ConfiguracionImpresion
' taken from an options or selection dialog. The shared ComprobarEstructura declares the eight ZI_
' tables and checks the database against them. CrearVistasInformes exposes those tables as views
' from another database, and ImportarArchivoXml loads XML_INFORME files, renaming report codes so
' they do not collide. Most methods catch exceptions, show them through SW.Util.MostrarError and
' return a default value instead of throwing.
Option Explicit On

Imports SL
Imports SL.__DB
Imports SW
Imports SW.__DB
Imports SW.Form
Imports SL.Sistema.Archivo
Imports DevExpress.Utils
Imports DevExpress.XtraCharts.Native
Imports StrExtensiones.Extensiones
Imports DorraLor

Public Class ControlImpresion
    ''' <summary>
    ''' Queued documents plus the connection (db) used by every instance method through DB(); set in
    ''' the constructor, so the BaseDatosInformes setter can rely on it being non-null.
    ''' </summary>
    Private _ColDocs As ColDocumentos
    Private _BaseDatosInformes As String ' Base de datos que almacena los informes(el diseño y los datos)

    ''' <summary>
    ''' Print settings filled by FOpcionesImpresion or FSeleccionaInforme and handed whole to
    ''' FEstadoImpresion; ImprimeDocumentos itself reads only GenerarPdf, EnviarMailPdf and
    ''' ArchivoPdf.
    ''' </summary>
    Public Structure ConfiguracionImpresion
        Public Motor As String   ' dataset o datatable
        Public Formato As String ''código del informe
        Public Impresora As String
        Public VistaPrevia As Boolean  ' Mostrcara una ventana con el informe ya sea HTML o PDF
        Public VistaPreviaNoModal As Boolean
        Public EsExcel As Boolean
        Public GenerarPdf As Boolean
        Public ArchivoPdf As String
        Public AbrirPdf As Boolean
        Public EnviarMailPdf As Boolean
        Public ImprimirEnBuffer As Boolean
        Public MostrarEstado As Boolean
        Public NumeroCopias As Integer
    End Structure

    ''' <summary>
    ''' Shows the options dialog seeded with the caller's settings; the ByRef value is replaced only
    ''' when the dialog is accepted, so Cancel or an exception leaves it untouched and returns
    ''' False.
    ''' </summary>
    Public Shared Function FijarOpcionesImpresion(ByRef ConfiguracionImpr As ConfiguracionImpresion) As Boolean
        Try
            Dim Dlg As New FOpcionesImpresion(ConfiguracionImpr)

            If Dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return False
            ConfiguracionImpr = Dlg.Configuracion
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Property BaseDatosDefecto As String ' Base de datos por defecto para los updates (puede ser distinta de la BD en la que está el informe)
    ''' <summary>
    ''' Returns True once FormaCadenaConexion has built the string; if that call throws, the error
    ''' is shown and the function falls through to its default False.
    ''' </summary>
    Public Function Asignar_BBDD_Defecto(ByVal Cadena As String, Optional ByVal Tipo As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SQLServer) As Boolean
        Try
            BaseDatosDefecto = FormaCadenaConexion(Cadena, Tipo)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Asigna la base de datos por la que debe trabajar la librería para guardar o leer informes
    ''' </summary>
    Public Property BaseDatosInformes As String
        Get
            Return _BaseDatosInformes
        End Get
        Set(ByVal vNewValue As String)
            ' The value is stored before the connection is opened, so the getter reports the new
            ' database even when the initialization below fails.
            _BaseDatosInformes = vNewValue
            Try
                Dim DB As SW.__DB = New SW.__DB

                ' The global is set before IniciarBaseDatos so the report designer sees the same
                ' database; the fresh connection then replaces _ColDocs.db, and from then on every
                ' instance method (via DB()) uses it.
                Gl_Configuracion = _BaseDatosInformes ' asignamos la BBDD para que tb la utilize el generador
                IniciarBaseDatos(DB, _BaseDatosInformes, Nothing)
                _ColDocs.db = DB 'Asignamos a la colección de documentos
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Set
    End Property


    ''' <summary>
    ''' The setter catches its own errors, so this returns True even when opening the connection
    ''' fails; it returns False only when FormaCadenaConexion throws.
    ''' </summary>
    Public Function Asignar_BBDD_Informes(ByVal Cadena As String, Optional ByVal Tipo As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SQLServer) As Boolean
        Try
            BaseDatosInformes = FormaCadenaConexion(Cadena, Tipo)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Abre la ventana con la aplicación que nos facilita la creación de informes
    ''' </summary>
    Public Function MostrarGeneradorInformes(Optional ByVal Informe As String = "",
                                             Optional ByRef FormPadre As Windows.Forms.Form = Nothing) As Boolean
        Try
            ' The designer works on the collection's current connection; Informe is passed
            ' through, so an empty string opens the designer with no specific report.
            Dim Forma As New FMain(_ColDocs.db, Informe)
            Forma.Tag = "StrInformes DX"

            With Forma
                ' Without a parent the designer is modal and this call blocks until it closes;
                ' with a parent it becomes an MDI child and True is returned as soon as it is
                ' shown.
                If FormPadre Is Nothing Then
                    .ShowDialog()
                Else
                    .MdiParent = FormPadre
                    .Show()
                End If
            End With

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    '''     Crea un nuevo documento en donde se añadirán bloques(tablas,subsecciones...)
    ''' </summary>
    Public Function NuevoDocumento(ByVal Informe As String,
                                   ByVal Condicion As String,
                                   Optional Variables As String() = Nothing) As Boolean
        Try
            ' The document is built against the collection's connection at the moment of the call,
            ' so a later change of BaseDatosInformes does not affect documents already queued.
            Dim Dcto As New __Informe(_ColDocs.db, Informe, Condicion, Variables, True)
            _ColDocs.Add(Dcto)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


    ''Crear vistas con las tablas de informes
    Public Function CrearVistasInformes(Optional ByRef baseDatos As String = "") As Boolean
        Try
            ' The target database comes from the ByRef argument, then from the "BaseDatosInformes"
            ' configuration parameter, and otherwise from a grid of the server's databases; the
            ' resolved name is written back to the caller.
            If baseDatos = "" Then
                baseDatos = SL.Sistema.Archivo.Configuracion.LeerParametro("BaseDatosInformes")
                If baseDatos = "" Then
                    ''Buscar el dato en la BBDD central
                    Dim T As DataTable = DB.Info.BasesDeDatos
                    Dim F As New FGridLista(FGridLista.Accion.Seleccion, T, "BasesDatos", "Defecto", _
                                            "Seleccione base de datos", False, baseDatos)
                    If F.ShowDialog() = DialogResult.OK Then
                        ' Element 0 of z_DR_Actual becomes the database name; closing the grid
                        ' without OK aborts with False.
                        baseDatos = F.z_DR_Actual(0).ToString
                    Else
                        Return False
                    End If
                Else
                    ' A configured value is not used silently; it only pre-fills the prompt, and
                    ' an empty answer falls into the "Cancelado" check below.
                    baseDatos = InputBox("Base de datos con las tablas de informes", "DrameZa", baseDatos)
                End If

                If baseDatos = "" Then
                    SW.Util.DarMensaje("Cancelado")
                    Return False
                End If
            End If

            ' The comparison ignores case, so "Informes" and "INFORMES" count as the same database
            ' and are refused.
            If DB.Info.Database.ToUpper = baseDatos.ToUpper Then
                MsgBox("La vista debe ser a otra base de datos!!")
                Return False
            End If

            If DB.Info.ExisteBaseDeDatos(baseDatos) Then
                Dim Resp As Boolean = False
                Try
                    ' The views are created one at a time in this order, and the first failure
                    ' stops the chain, leaving any earlier views in place; the eight names match
                    ' the tables declared in ComprobarEstructura.
                    If DB.DDL_CrearVista(baseDatos, "", "ZI_BUFFER") Then
                        If DB.DDL_CrearVista(baseDatos, "", "ZI_RECURSOS") Then
                            If DB.DDL_CrearVista(baseDatos, "", "ZI_VARIABLES") Then
                                If DB.DDL_CrearVista(baseDatos, "", "ZI_ESTILOS") Then
                                    If DB.DDL_CrearVista(baseDatos, "", "ZI_OBJETOS") Then
                                        If DB.DDL_CrearVista(baseDatos, "", "ZI_SECCIONES") Then
                                            If DB.DDL_CrearVista(baseDatos, "", "ZI_TABLAS") Then
                                                If DB.DDL_CrearVista(baseDatos, "", "ZI_INFORMES") Then
                                                    Resp = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Resp = False
                Finally
                    If Resp Then
                        If True = True Then
                            Resp = True
                            MsgBox("Se han creado correctamente las vistas con las tablas de informes")
                        Else
                            Resp = False
                        End If
                    Else
                        MsgBox("Falló la creación de las vistas.")
                    End If
                End Try
                ' The Finally block has already shown the success or failure message, so Resp only
                ' needs to be returned here.
                Return Resp
            Else
                MsgBox("No existe la base de datos " & baseDatos & vbCrLf & "Proceso cancelado")
                Return False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Queues an already built report object as is; nothing here changes its connection or code.
    ''' </summary>
    Public Function NuevoDocumento(ByVal informe As __Informe) As Boolean
        Try
            _ColDocs.Add(informe)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Imprime todos los documentos de la colección de documentos
    ''' </summary>
    Public Function ImprimeDocumentos(ByVal configuracion As ConfiguracionImpresion) As Boolean
        Try
            ' With an empty collection nothing is printed and the function falls through to its
            ' default False; True means at least one document was sent.
            If _ColDocs.Count > 0 Then
                Dim Forma As FEstadoImpresion

                ' The status form receives the whole collection and configuration, and the
                ' connection type is always SQL Server here, whatever type the collection's
                ' database has.
                Forma = New FEstadoImpresion(_ColDocs, configuracion, SL.__DB.TiposConexion.SQLServer)

                Try
                    Forma.ZI_ImprimirInformes()
                Finally
                    ' Disposed in Finally so the form is released even when printing throws; the
                    ' exception then reaches the outer Catch and the function returns False.
                    Forma.Dispose()
                End Try


                ' The mail form opens only when both GenerarPdf and EnviarMailPdf are set, and it
                ' receives ArchivoPdf as the only element of its file array.
                If configuracion.GenerarPdf Then
                    ''Si se ha marcado la opción de enviar por correo
                    If configuracion.EnviarMailPdf Then
                        Dim Correo As New SW.frmEmail("", "", "", "", "", "", {configuracion.ArchivoPdf})
                        Correo.ShowDialog()
                    End If

                End If

                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The given connection becomes _ColDocs.db; DB(), the selection dialogs and the existence
    ''' checks all depend on it until BaseDatosInformes replaces it.
    ''' </summary>
    Public Sub New(ByVal db_ As SW.__DB)
        _ColDocs = New ColDocumentos(db_)
    End Sub

    ''' <summary>
    ''' Returns only the Formato (report code) from the dialog's configuration; Nothing means the
    ''' dialog was cancelled or an error occurred.
    ''' </summary>
    Public Function SeleccionaInforme_Abrir(Optional ByVal Filtro As String = "") As String
        Try
            Dim Dlg As New FSeleccionaInforme(_ColDocs.db, FSeleccionaInforme.Acciones.Abrir, Filtro)

            If Dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return Nothing
            Return Dlg.Configuracion.Formato
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lets the user pick a report code from ZI_Informes, optionally limited to one chapter; filtro
    ''' is handed to the grid, not added to the SQL.
    ''' </summary>
    Public Function SeleccionaCodigoInforme(Optional ByVal filtro As String = "", Optional ByVal capitulo As String = "") As String
        Try
            Dim Titulo As String = "Seleccione informe"
            Dim SQL As String = "SELECT Informe,Nombre,Capitulo"
            SQL &= " FROM ZI_Informes"

            If capitulo <> "" Then
                ' For example, capitulo "Ventas" produces "... FROM ZI_Informes WHERE Capitulo="
                ' followed by "Ventas" as quoted by PonComillas, and the title becomes "Seleccione
                ' informe - Capítulo " plus the quoted name.
                SQL &= " WHERE Capitulo=" & DB.SQL.PonComillas(capitulo)
                Titulo &= " - Capítulo " & SQL_EntreComillas(capitulo)
            End If

            Dim TablaSel As DataTable = XtraGridManager.MostrarGrid_Seleccion(Titulo, DB, SQL, filtro, False, "SelCodigoInforme")

            ' A closed or empty selection yields "", while an exception yields Nothing, so callers
            ' that test only one of them miss the other case.
            If TablaSel Is Nothing OrElse TablaSel.Rows.Count = 0 Then Return ""

            Dim FilaSel As DataRow = TablaSel.Rows(0)
            ' Column 0 is Informe because it is the first field in the SELECT list.
            Return FilaSel(0).ToString
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Permite seleccionar un informe a imprimir de la Base de datos. Además podemos filtrarlo con la expresión del filtro
    ''' </summary>
    Public Function SeleccionaInforme_Imprimir(Optional ByVal Filtro As String = "", Optional ByVal capitulo As String = "") As ConfiguracionImpresion
        Try
            ' Uses the collection's current connection through DB(), passing capitulo as the fifth
            ' argument and leaving the fourth at its default.
            Dim Forma As New FSeleccionaInforme(DB, FSeleccionaInforme.Acciones.Imprimir, Filtro, , capitulo)

            ' Nothing in a Structure-returning function gives the default value: Formato and the
            ' other strings are Nothing, the flags are False and NumeroCopias is 0; the Catch path
            ' returns the same default.
            If Forma.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return Nothing _
                Else Return Forma.Configuracion
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Shared so it can run before an instance exists; with ListaLog supplied, problems are written
    ''' to the list box instead of being shown as error dialogs.
    ''' </summary>
    Public Shared Function ComprobarEstructura(ByRef DB As SW.__DB,
                                               Optional ByVal ListaLog As Windows.Forms.ListBox = Nothing) As Boolean
        Try
            ' Without a log list the message is thrown, but the function's own Catch receives it
            ' and shows it; with a list it is logged and the function exits returning its default
            ' False.
            If DB Is Nothing Then
                Dim Mens As String = "*** StrInformes:ComprobarEstructura: Conexión a la base de datos no definida"
                If ListaLog Is Nothing Then Throw New Exception(Mens)
                ListaLog.Items.Add(Mens)
                Exit Function
            End If

            ''Verificación de la estructura correcta: Lo que hacemos e crear todas las tablas y vistas que utiliza la aplicación
            Dim E As New __Estructura

            ''Tablas de informes
            Dim Base As String = DB.Info.Database
            Dim Tipo As SL.__DB.TiposConexion = DB.TipoConexion

            ' The schema is always "" at this point, so SQL Server connections get "dbo" and every
            ' other connection type uses no schema.
            Dim Esquema As String = "" 'Si es la misma base de datos y es una instrucción DDL, será dbo
            If Esquema = "" AndAlso Tipo = SL.__DB.TiposConexion.SQLServer Then Esquema = "dbo"

            ' Each block declares one table on the current database with its key list; the fields
            ' marked Clave:=True are exactly the columns named in that list (here only INFORME).
            With E.IncrementarTablas(Base, Esquema, "ZI_INFORMES", "INFORME", "")
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "NOMBRE", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "CAPITULO", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "IMPRESORA", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "N_COPIAS", "INT", 0, 0)
                .IncrementarCampos(Tipo, "CONDICION", "VARCHAR", 255) 'Si tiene filtro básico
                .IncrementarCampos(Tipo, "CONEXION", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "X_INI", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "Y_INI", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "COEF_X", "DECIMAL", 0, 8, 4)
                .IncrementarCampos(Tipo, "COEF_Y", "DECIMAL", 0, 8, 4)
                .IncrementarCampos(Tipo, "PAPEL", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "ALTO_PAPEL", "DECIMAL", 0, 8, 4)
                .IncrementarCampos(Tipo, "ANCHO_PAPEL", "DECIMAL", 0, 8, 4)
                .IncrementarCampos(Tipo, "ORIENTACION", "INT", 0, 0)
                .IncrementarCampos(Tipo, "CALIDAD", "INT", 0, 0)
                .IncrementarCampos(Tipo, "ACCION_OK", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "ACCION_KO", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "IMPRESORA2", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "IMPRESORA3", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "IMPRESORA4", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "IMPRESORA5", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "MOTOR", "VARCHAR", 7) ''Lo utilizaremos para indicar dataset o datatable
            End With

            ' Sections are keyed by report code plus section number, so each report holds numbered
            ' sections that ZI_OBJETOS and ZI_RECURSOS refer to.
            With E.IncrementarTablas(Base, Esquema, "ZI_SECCIONES", "INFORME,SECCION", "")
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "SECCION", "INT", 0, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "NOMBRE", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "ORDEN_SECCION", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "PAGINAS", "VARCHAR", 1, Decimales:=0)
                .IncrementarCampos(Tipo, "LINEAS", "INT")
                .IncrementarCampos(Tipo, "SALTO_LINEA", "DECIMAL", 0, 8, 4)
                .IncrementarCampos(Tipo, "INCR_X", "DECIMAL", 0, 8, 4)
                .IncrementarCampos(Tipo, "X_INI", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "Y_INI", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "INCR_Y_INI", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "X_MAX", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "Y_MAX", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "CAMPOS", "TEXT")
                .IncrementarCampos(Tipo, "TABLAS", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "RELACION", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "CONDICION", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "AGRUPACION", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "ORDEN", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "SUBSECCION", "INT")
                .IncrementarCampos(Tipo, "VARIABLES", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "SUBSECCION2", "INT")
                .IncrementarCampos(Tipo, "VARIABLES2", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "SUBSECCION3", "INT")
                .IncrementarCampos(Tipo, "VARIABLES3", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "SUBSECCION4", "INT")
                .IncrementarCampos(Tipo, "VARIABLES4", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "SUBSECCION5", "INT")
                .IncrementarCampos(Tipo, "VARIABLES5", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "CH_DISTINCT", "INT")
                .IncrementarCampos(Tipo, "LIN_SALTA_PAG", "INT")
                .IncrementarCampos(Tipo, "SALTO_PAG", "INT")
                .IncrementarCampos(Tipo, "CAMPO_UNICO", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "PREGUNTAR_COLUMNA", "INT")
                .IncrementarCampos(Tipo, "PREGUNTAR_LINEA", "INT")
                .IncrementarCampos(Tipo, "TIPO_COORDENADAS", "VARCHAR", 1) 'L=Lineas; C=Coord. Exactas(milímetros)
                .IncrementarCampos(Tipo, "SUBINFORME", "VARCHAR", 10) 'Código de informe que, si existe, se debe llamar en esta sección
                .IncrementarCampos(Tipo, "VAR_SUBINFORME", "VARCHAR", 255) ''Variables a pasar al subinforme
                .IncrementarCampos(Tipo, "ISQL", "TEXT") 'ISQL
                .IncrementarCampos(Tipo, "SS1_OMITIR_CONDI", "BIT") 'Indica si la subsección 1 omite o no la condición de la sección
                .IncrementarCampos(Tipo, "SS2_OMITIR_CONDI", "BIT") 'Indica si la subsección 2 omite o no la condición de la sección
                .IncrementarCampos(Tipo, "SS3_OMITIR_CONDI", "BIT") 'Indica si la subsección 3 omite o no la condición de la sección
                .IncrementarCampos(Tipo, "SS4_OMITIR_CONDI", "BIT") 'Indica si la subsección 4 omite o no la condición de la sección
                .IncrementarCampos(Tipo, "SS5_OMITIR_CONDI", "BIT") 'Indica si la subsección 5 omite o no la condición de la sección
                .IncrementarCampos(Tipo, "OMITIR_CONDICION", "BIT") 'Indica si la subsección ignora la condicón de la sección
            End With


            ' The four-part key nests resources under report, section and object, matching the
            ' first three key columns of ZI_OBJETOS.
            With E.IncrementarTablas(Base, Esquema, "ZI_RECURSOS", "INFORME,SECCION,OBJETO,RECURSO", "")
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "SECCION", "INT", 0, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "OBJETO", "INT", 0, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "RECURSO", "INT", 0, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "TIPO", "VARCHAR", 20)
                .IncrementarCampos(Tipo, "NOMBRE", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "VALOR", "NTEXT")
            End With

            With E.IncrementarTablas(Base, Esquema, "ZI_OBJETOS", "INFORME,SECCION,OBJETO", "")
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "SECCION", "INT", 0, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "OBJETO", "INT", 0, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "ORDEN", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "TIPO", "VARCHAR", 1)
                .IncrementarCampos(Tipo, "VALOR", "NTEXT")
                .IncrementarCampos(Tipo, "FORMATO", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "ESTILO", "VARCHAR", 10)

                ' SQL is a reserved word, so the column name is quoted with backticks on MySQL and
                ' with brackets on the other connection types.
                If Tipo = SL.__DB.TiposConexion.MySql Then
                    .IncrementarCampos(Tipo, "`SQL`", "VARCHAR", 255)
                Else
                    .IncrementarCampos(Tipo, "[SQL]", "VARCHAR", 255)
                End If
                .IncrementarCampos(Tipo, "LONG_CM", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "ALINEACION", "VARCHAR", 1)
                .IncrementarCampos(Tipo, "X1", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "Y1", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "X2", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "Y2", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "Y_MAX", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "INC_Y_PANTALLA", "DECIMAL", 0, 8, 2)
                .IncrementarCampos(Tipo, "GROSOR", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "OMITIR_CERO", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "COLOR", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "COLOR_NEG", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "DESP_SUBSECCION", "BIT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "COND_IMPR", "VARCHAR", 255, 0)
                .IncrementarCampos(Tipo, "AJUSTAR", "BIT", 0, 0)
                .IncrementarCampos(Tipo, "COPIA", "VARCHAR", 10, 0) 'Código de la columna/línea/formato de la que se copia
                .IncrementarCampos(Tipo, "MULTILINEA", "BIT", 0, 0) 'Si es multilínea, ajusta la misma columna y respeta los caracteres de salto de línea(VbCrLf)
                .IncrementarCampos(Tipo, "NO_INCREMENTA_Y", "BIT", 0, 0)
                .IncrementarCampos(Tipo, "SOLO_PRIMERA_LINEA", "BIT", 0, 0) 'Si es multilínea, no ajusta, sino que imprime sólo la primera línea(con caracteres de salto de línea(VbCrLf))
                .IncrementarCampos(Tipo, "PRIMERA_LINEA_DE_LA_PAGINA", "BIT", 0, 0) 'Si es VERDADERO, sólo se imprime si es la primera línea de la página
                .IncrementarCampos(Tipo, "SOLO_ULTIMA_LINEA", "BIT", 0, 0)
                .IncrementarCampos(Tipo, "GIRO", "FLOAT", 0, 0) 'Grados de giro del texto
                .IncrementarCampos(Tipo, "VARIABLE", "VARCHAR", 10, 0)
            End With

            ' Keyed by FECHA and USUARIO, so a given user can hold only one row per date value in
            ' this table.
            With E.IncrementarTablas(Base, Esquema, "ZI_BUFFER", "FECHA,USUARIO", "")
                .IncrementarCampos(Tipo, "FECHA", "DATE", 0, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "USUARIO", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10)
                .IncrementarCampos(Tipo, "CONDICION", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "OBSERVACION", "VARCHAR", 255)
            End With

            'Nuevo campo en ZI_ESTILOS
            With E.IncrementarTablas(Base, Esquema, "ZI_ESTILOS", "ESTILO,INFORME", "")
                .IncrementarCampos(Tipo, "ESTILO", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "NOMBRE", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "FUENTE", "VARCHAR", 100)
                .IncrementarCampos(Tipo, "TAMANO", "DECIMAL", 0, 6, 2)
                .IncrementarCampos(Tipo, "NEGRITA", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "CURSIVA", "INT", 0, Decimales:=0)
                .IncrementarCampos(Tipo, "SUBRAYADA", "INT", 0, Decimales:=0)
            End With

            'Nuevo campo RELACION en ZI_TABLAS
            With E.IncrementarTablas(Base, Esquema, "ZI_TABLAS", "INFORME,TABLA", "")
                ' One row per table and report; ALIAS and RELACION hold the join text used for
                ' that table.
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "TABLA", "VARCHAR", 50, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "ALIAS", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "RELACION", "VARCHAR", 200)
            End With

            ''Nueva tabla de variables
            With E.IncrementarTablas(Base, Esquema, "ZI_VARIABLES", "INFORME,ORDEN", "")
                ' Variables are ordered per report through ORDEN, which is part of the key, so two
                ' variables of one report cannot share an order number.
                .IncrementarCampos(Tipo, "INFORME", "VARCHAR", 10, Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "ORDEN", "INT", Decimales:=0, Clave:=True)
                .IncrementarCampos(Tipo, "DESCRIPCION", "VARCHAR", 50)
                .IncrementarCampos(Tipo, "TIPO", "VARCHAR", 1)
                .IncrementarCampos(Tipo, "CH_REQUERIDO", "INT")
                .IncrementarCampos(Tipo, "FORMATO", "VARCHAR", 15)
                .IncrementarCampos(Tipo, "VALOR_MINIMO", "VARCHAR", 25)
                .IncrementarCampos(Tipo, "VALOR_MAXIMO", "VARCHAR", 25)
                .IncrementarCampos(Tipo, "ORIGEN", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "CH_MULTISELECCION", "INT")
                .IncrementarCampos(Tipo, "VALORES_POSIBLES", "VARCHAR", 255)
                .IncrementarCampos(Tipo, "VALOR_DEFECTO", "VARCHAR", 30)
            End With

            'Ejecutar la comprobación de tablas y vistas
            Dim Resp As Boolean
            ' Starts as a one-element array with an empty string; ComprobarEstructura fills it
            ' with messages that are copied into ListaLog afterwards.
            Dim Err() As String = {""}


            ' The Boolean result of the structure check is the function's result; log lines are
            ' added whether it succeeded or failed.
            Resp = E.ComprobarEstructura(DB, Err)

            If Not ListaLog Is Nothing _
                Then SW.Form.Control.List.AgregarLineas(ListaLog, Err)

            Return Resp

        Catch ex As Exception
            ' Errors go to the list box when one was given, so a batch check can run without
            ' dialogs; either way the function returns False.
            If ListaLog Is Nothing _
                Then SW.Util.MostrarError(ex) _
                Else ListaLog.Items.Add(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' A function rather than a field so that every caller sees the connection currently held by
    ''' _ColDocs, including one replaced by the BaseDatosInformes setter.
    ''' </summary>
    Private Function DB() As SW.__DB
        Return _ColDocs.db
    End Function

    ''' <summary>
    ''' Checks against the collection's current connection through the overload below.
    ''' </summary>
    Public Function ExisteInforme(ByVal Informe As String) As Boolean
        Return ExisteInforme(DB, Informe)
    End Function
    ''' <summary>
    ''' A Nothing result from DimeValorCampos is taken to mean no matching row; any error is shown
    ''' and returns False, so failure is reported the same as "not found".
    ''' </summary>
    Public Function ExisteInforme(ByRef DB As SW.__DB, ByVal Informe As String) As Boolean
        Try
            Dim SQL As String = "SELECT INFORME FROM ZI_INFORMES WHERE INFORME=" & DB.SQL.PonComillas(Informe)
            Dim Dat As Object() = DB.DimeValorCampos(SQL)

            If Dat Is Nothing Then Return False

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function ExisteEstilo(ByRef DB As SW.__DB, ByVal Informe As String, ByVal Estilo As String) As Boolean
        Try
            Dim SQL As String = "SELECT INFORME FROM ZI_ESTILOS WHERE INFORME=" & DB.SQL.PonComillas(Informe) & _
                                " AND ESTILO=" & DB.SQL.PonComillas(Estilo)
            Dim Dat As Object() = DB.DimeValorCampos(SQL)

            If Dat Is Nothing Then Return False

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Counts the reports on the collection's current connection.
    ''' </summary>
    Public Function NumeroInformes() As Integer
        Return NumeroInformes(_ColDocs.db)
    End Function
    Public Shared Function NumeroInformes(ByVal DB As SW.__DB) As Integer
        Try
            Dim SQL As String = "SELECT COUNT(INFORME) FROM ZI_INFORMES"
            Dim Dat As Object() = DB.DimeValorCampos(SQL)

            ' False converted to Integer gives 0, so no result and an error (default return) both
            ' report zero reports.
            If Dat Is Nothing Then Return False

            Return DB.A_Integer(Dat(0))
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Importar XML_Informe en Bases de datos de tipo SQL Server
    ''' </summary>
    Public Function ImportarArchivoXml(Optional ByRef Archivos As String = "", Optional ByRef RespInforme As String = "") As Boolean
        ' Both ByRef arguments are outputs: Archivos receives the chosen paths joined with ";",
        ' and RespInforme collects the codes that were imported successfully, also joined with
        ' ";".
        Try
            ' The connection is opened before any dialog is shown, so no files are asked for when
            ' the report database cannot be reached.
            If DB() Is Nothing OrElse Not DB.Conectar() Then
                MsgBox("No existe conexión con la base de datos de informes")
                Return False
            End If

            ' Only an empty Archivos opens the file picker; a caller can pass a ready
            ' ";"-separated list and skip it.
            If Archivos = "" Then
                Dim Abrir As New OpenFileDialog
                With Abrir
                    .Title = "Archivos XML_INFORME"
                    .FileName = "*.XML_INFORME"
                    .Multiselect = True
                    .Filter = "Informe XML|*.XML_INFORME"
                    .ShowDialog()


                    If .FileNames Is Nothing Then Return False
                    ' For example, picking a.XML_INFORME and b.XML_INFORME gives
                    ' "a.XML_INFORME;b.XML_INFORME", the same format the Split below expects.
                    For Each Archivo As String In .FileNames
                        If Archivos <> "" Then Archivos &= ";"
                        Archivos &= Archivo
                    Next
                End With
            End If

            ''Y ahora los importamos
            If Archivos <> "" Then
                ' Resp starts True and any failed file sets it to False, but the loop continues,
                ' so one bad file does not stop the others from being imported.
                Dim Resp As Boolean = True
                Dim F As New FListaMensajes
                ' Splitting on ";" means a path containing that character would be cut in two;
                ' blank pieces are skipped by the Trim check below.
                Dim lista() As String = Archivos.Split(";"c)

                For Each archivo As String In lista
                    If archivo.Trim <> "" Then
                        If System.IO.File.Exists(archivo) Then
                            Dim DS As DataSet = DB.XML_ImportarArchivoDS(archivo)

                            If DS.Tables.Count > 0 Then
                                Dim TablaInforme As DataTable = DS.Tables("ZI_INFORMES")
                                ' A valid file must carry exactly one ZI_INFORMES row; zero rows,
                                ' several rows or a missing table marks the file as wrong content
                                ' and moves on to the next file.
                                If TablaInforme Is Nothing OrElse TablaInforme.Rows.Count <> 1 Then
                                    F.NuevaLinea("Contenido incorrecto" & vbCrLf & archivo)
                                    Resp = False
                                    Continue For
                                End If

                                ''Obtener su código
                                Dim CodInforme As String = TablaInforme.Rows(0)("INFORME").ToString
                                ' The code read from the file is kept so the renaming step runs
                                ' only when the final code differs from it.
                                Dim CodInformeAntiguo As String = CodInforme

                                If CodInforme = "" Then
                                    F.NuevaLinea("Informe incorrecto" & vbCrLf & archivo)
                                    Resp = False
                                    Continue For
                                End If

                                'Ver si existe en informes
                                If Me.ExisteInforme(DB, CodInforme) Then
                                    ' When the code is taken, up to 100 successors are tried; the
                                    ' loop stops early at the first free code or when
                                    ' STR_IncrementaCodigo returns its input unchanged, and the
                                    ' last code tried is only a suggestion for the prompt.
                                    Dim CodInformeInicial As String = CodInforme
                                    ''Buscamos uno posterior libre
                                    For I As Integer = 1 To 100 'Como máximo, que busque 100
                                        Dim NuevoCod As String = STR_IncrementaCodigo(CodInforme)

                                        ' A code that can no longer be incremented would otherwise
                                        ' repeat the same lookup until the 100 tries run out.
                                        If NuevoCod = CodInforme Then Exit For 'No puede incrementar más
                                        CodInforme = NuevoCod
                                        If Not Me.ExisteInforme(DB, CodInforme) Then Exit For
                                    Next
                                End If

                                'Ahora, pide el código de informe a asignar
                                Do While True
                                    ' The user can accept or replace the suggestion; the prompt
                                    ' repeats, pre-filled with the same suggestion, until a code
                                    ' that is not already in ZI_INFORMES is entered.
                                    Dim NCod As String = InputBox("Código del informe", , CodInforme)
                                    ' An empty answer cancels the whole import at once: files not
                                    ' yet processed are skipped, the message list is not shown,
                                    ' and False is returned even if earlier files were imported.
                                    If NCod = "" Then
                                        F.NuevaLinea("Proceso de importación cancelado")
                                        Resp = False
                                        Return False
                                    End If
                                    ' Cut to 10 characters because INFORME is declared VARCHAR(10)
                                    ' in ComprobarEstructura; the existence check then runs on the
                                    ' shortened code.
                                    If NCod.Length > 10 Then NCod = NCod.Substring(0, 10) 'Por si acaso tenga más caracteres que los permitidos en SQL Server

                                    If Not Me.ExisteInforme(DB, NCod) Then
                                        CodInforme = NCod
                                        Exit Do
                                    End If
                                Loop

                                ' Always true here, since the prompt loop exits only with a
                                ' non-empty code.
                                If CodInforme <> "" Then
                                    'Si hay que hacer el cambio de nombre, hacerlo
                                    If CodInforme <> CodInformeAntiguo Then
                                        ''Sustituir el código antiguo por el nuevo.
                                        'Ahora,cambiar el código del informe que tomamos como argumento
                                        For Each Tabla As DataTable In DS.Tables
                                            ' Table names are compared in upper case, so the
                                            ' ZI_ESTILOS check matches however the XML spells the
                                            ' name.
                                            Dim NombreTabla As String = Tabla.TableName.ToUpper

                                            ' Rows are walked backwards because Remove can delete
                                            ' the current row, and going down keeps the indexes of
                                            ' rows not yet visited valid.
                                            For I As Integer = Tabla.Rows.Count - 1 To 0 Step -1
                                                Dim Fila As DataRow = Tabla.Rows(I)

                                                If NombreTabla = "ZI_ESTILOS" And Fila("INFORME").ToString.ToUpper = "-TODOS-" Then
                                                    ''Si el estilo es común, no lo importa.
                                                    If Me.ExisteEstilo(DB, "-TODOS-", Fila("ESTILO").ToString) Then Tabla.Rows.Remove(Fila)
                                                Else
                                                    Fila("INFORME") = CodInforme
                                                End If
                                            Next
                                        Next
                                    End If


                                    ' The timestamp line goes into the same message list that
                                    ' reports the result of each file.
                                    F.NuevaLinea(Format(Now, "dd/MM/yyyy HH:mm:ss") & " - IMPORTANDO ARCHIVO: " & archivo)
                                    ' The code is appended to RespInforme only when the
                                    ' import succeeded. A failed import sets Resp to False.
                                    If DB.DataSetImportarDatos(DS, F) Then
                                        F.NuevaLinea("Importacion correcta ")
                                        ' For example, importing reports INF1 and then INF2 leaves
                                        ' RespInforme as "INF1;INF2" (or appends to whatever the
                                        ' caller passed in).
                                        If RespInforme <> "" Then RespInforme &= ";"
                                        RespInforme &= CodInforme
                                    Else
                                        F.NuevaLinea("Error importando datos " & CodInforme)
                                        Resp = False
                                    End If


                                End If
                            Else
                                MsgBox("El archivo no tiene datos" & vbCrLf & archivo)
                                Resp = False
                            End If
                        Else
                            MsgBox("Archivo no encontrado:" & vbCrLf & archivo)
                            Resp = False
                        End If
                    End If
                Next
                ' The message list is shown once, after every file has been processed, and Resp is
                ' True only if no file failed.
                F.ShowDialog()
                Return Resp
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function


End Class
