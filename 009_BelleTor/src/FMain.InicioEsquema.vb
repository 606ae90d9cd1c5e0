' Main form that groups desktop utilities (email, calculator, browser, serial ports, locking or
' shutting down the PC), an environment information panel and a small database explorer. The
' explorer depends on one order of calls: BSeleccionarConexion_Click sets the shared db connection
' and loads _DtMetaData. After that, choosing a collection in CoEsquemaColeccion shows as many
' restriction boxes as that metadata allows, and BObtenerEsquema_Click passes the visible,
' non-empty boxes to db.Info.DimeSchema. The table, view, schema, SQL and links handlers all use
' db, so before a connection is chosen their errors go to the catch blocks. FMain_Load fills the
' combos, upgrades user settings and restores the saved layout, which FMain_FormClosing writes
' back.
Imports System.IO.Ports
Imports DevExpress.XtraBars.Alerter
Imports SL.__DB
Imports DorraLor.XtraGridManager
Imports StrExtensiones.Extensiones
Imports SL.Datos
Imports SW

Partial Public Class FMain
    Inherits System.Windows.Forms.Form

#Region "Cliente tcp/ip"

    ' Establecer conexiones TCP/IP
    Private WithEvents _TcpAgente As StrL.Utils.TcpIp.AgenteEscucha
    Private WithEvents _ClienteTcp As StrL.Utils.TcpIp.Cliente

#End Region

    ''' <summary>
    ''' WithEvents lets Handles clauses on this form react to the custom system menu's events.
    ''' </summary>
    Private WithEvents MySystemMenu As SW.Form.__CustomSystemMenu

    Private Sub BEmailAuto_Click(sender As Object, e As EventArgs) Handles BEmailAuto.Click
        Try
            ' Shown modeless and not disposed here, so each click opens another independent
            ' window.
            Dim F = New FEmailFolder
            F.Show()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BConversorValores_Click(sender As Object, e As EventArgs) Handles BConversorValores.Click
        Try
            Dim F = New StrL.FConversionValores
            F.Show()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Sub

    Private Sub BEmail_Click(sender As Object, e As EventArgs) Handles BEmail.Click
        Try
            ' Opened modally inside Using, so the email dialog is disposed as soon as ShowDialog
            ' returns.
            Using M = New SW.frmEmail("", "", "", "", "", "", Nothing, "")
                M.ShowDialog()
            End Using
        Catch ex As Exception
            ' Shows the full exception text, stack trace included, in a plain message box rather
            ' than through Util.MostrarError.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub PictBorde_Paint(sender As Object, e As PaintEventArgs) Handles PictBorde.Paint
        ' Repaints the whole clip area on every Paint with a vertical orange-to-coral gradient and
        ' the caption "Utilidades".
        SL.Dibujo.RellenaEfectoGradiente(e.Graphics, e.Graphics.ClipBounds, Color.Orange, Color.Coral, System.Drawing.Drawing2D.LinearGradientMode.Vertical, "Utilidades", 10, 10)
    End Sub

    Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Settings are saved first, so a failure in Posicion.Guardar cannot lose them.
            My.Settings.Save()
            ' The layout is saved together with TEvalua's Text, so the last expression typed there
            ' is restored on the next run; the empty catch lets the form close even if saving
            ' fails.
            SW.Form.Posicion.Guardar(Me, , , {TEvalua}, {"Text"}, {TEvalua.Text})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Installs the shared F12 selection events on this form before any control is filled.
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me)

            SW.Form.Control.Text.ColocarMascaraFecha(TMFecha, False)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha)
            ComboBox1.Items.Add("01 Pepe")
            ComboBox1.Items.Add("02 Juan")
            ComboBox1.Items.Add(" 3 Pedro")

            SW.Form.Control.LV.Evento_MouseDown_PopUpMenuCopiar(LV)


            ' Its Boolean result is ignored here; on failure CargarInfo has already shown the
            ' error, and the load goes on.
            CargarInfo()

            ' These names are passed verbatim to DimeSchema and are matched case-insensitively
            ' both against _DtMetaData and in the Select Case of CoEsquemaColeccion_TextChanged.
            CoEsquemaColeccion.Items.Add("Databases")
            CoEsquemaColeccion.Items.Add("Tables")
            CoEsquemaColeccion.Items.Add("Views")
            CoEsquemaColeccion.Items.Add("Columns")
            CoEsquemaColeccion.Items.Add("AllColumns")
            CoEsquemaColeccion.Items.Add("Users")
            CoEsquemaColeccion.Items.Add("MetaDataCollections")
            CoEsquemaColeccion.Items.Add("DataSourceInformation")
            CoEsquemaColeccion.Items.Add("DataTypes")
            CoEsquemaColeccion.Items.Add("Restrictions")
            CoEsquemaColeccion.Items.Add("ReservedWords")

            Try
                If My.Settings.Version <> My.Application.Info.Version.ToString Then
                    My.Settings.Upgrade()
                    My.Settings.Version = My.Application.Info.Version.ToString
                    My.Settings.Save()
                End If
            Catch ex As Exception

            End Try

            ' Counterpart of the Posicion.Guardar call in FMain_FormClosing; it runs after the
            ' settings upgrade above.
            SW.Form.Posicion.Recuperar(Me)

            CoIdioma.Items.Add("Español")
            CoIdioma.Items.Add("Inglés")
            CoIdioma.Items.Add("Francés")
            ' Selecting index 0 makes "Español" the initial language every time the form loads.
            CoIdioma.SelectedIndex = 0

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the environment panel in one pass and returns True; any exception shows the error and
    ''' returns False, so fields after the failing line stay unfilled.
    ''' </summary>
    Private Function CargarInfo() As Boolean
        Try

            ' ----- Windows --------------------------------------------------------------------------------------
            TInfoEntornoCarpetaDatosUsuarioRaiz.Text = SL.Sistema.Carpeta.datosUsuarioRaiz
            TInfoEntornoCarpetaDatosUsuarioConVersion.Text = SW.Sistema.CarpetaDatosUsuarioConVersion
            TInfoEntornoCarpetaDatosUsuarioSinVersion.Text = SL.Sistema.Carpeta.datosUsuario()
            TInfoEntornoCarpetaDatosUsuarioLocal.Text = SL.Sistema.Carpeta.datosUsuarioLocal
            TInfoEntornoCarpetaRaizDatosPrograma.Text = SL.Sistema.Carpeta.datosProgramaRaiz
            TInfoEntornoCarpetaDatosPrograma.Text = SL.Sistema.Carpeta.datosPrograma()
            TInfoEntornoCarpetaDocumentos.Text = SL.Sistema.Carpeta.documentos
            TInfoEntornoCarpetaSistema.Text = SL.Sistema.Carpeta.sistema
            TInfoEntornoCarpetaWindows.Text = SL.Sistema.Carpeta.windows
            TSeparadorDecimal.Text = SYS_SeparadorDecimal

            TInfoEquipo.Text = My.Computer.Name
            TInfoClaveEquipo.Text = SL.Sistema.claveEquipo
            TWindowsInfoArchivosRutaEnsambladoStrLib.Text = SL.Sistema.Programa.rutaEnsambladoStrLibrary
            ' Format "d" here, and "G" below, follow the current culture, so the displayed dates
            ' change with regional settings.
            TFechaActual.Text = Fecha.sFecha(Now, "d")
            Dim aux As Date = SL.Sistema.ultimaFechaPC

            If IsDate(aux) Then _
                TUltimaFecha.Text = Format(aux, "G")
            TWindowsInfoRutaPrograma.Text = SL.Sistema.Programa.ruta
            TWindowsInfoVersionPrograma.Text = SL.Sistema.Programa.version
            ' Connectivity is checked only once, at load, and the label is not refreshed later.
            If SL.Sistema.HayConexionInternet Then
                LConexionInternet.Text = "Conexión correcta"
            Else
                LConexionInternet.Text = "Sin conexión a internet"
            End If
            LBits.Text = SL.Sistema.bits.ToString & " bits"

            ' Passes True as the second argument of RellenaCombo.
            SW.Impresora.RellenaCombo(CoImpresoras, True)

            Return True

        Catch ex As Exception
            Util.MostrarError(ex)
            Return False
        End Try

    End Function

    Private Sub BCalculadora_Click(sender As Object, e As EventArgs) Handles BCalculadora.Click
        SW.App.AbrirCalculadora()

        ' Passes AlertControl1_AlertClick as the click callback, so clicking the alert shows a
        ' message box.
        DorraLor.__XtraAlerta.sh_mostrar(Me, "Calculadora iniciada", "Fecha: " & Format(Now, "G"), "Se ha iniciado la calculadora sin problemas", Nothing, AddressOf AlertControl1_AlertClick)
    End Sub

    Private Sub AlertControl1_AlertClick(sender As Object, e As AlertClickEventArgs)
        MsgBox("Hola!!!!")
    End Sub

    Private Sub BNavegador_Click(sender As Object, e As EventArgs) Handles BNavegador.Click
        SW.App.AbrirNavegador()
    End Sub

    Private Sub TEvalua_TextChanged(sender As Object, e As EventArgs) Handles TEvalua.TextChanged
        Try
            ' The empty catch leaves LEvalua showing its previous value whenever the conversion
            ' throws on partial or invalid input.
            LEvalua.Text = TEvalua.Text.A_Double.ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBloquearWindows_Click(sender As Object, e As EventArgs) Handles BBloquearWindows.Click
        SL.Sistema.BloquearEquipo()
    End Sub

    Private Sub BApagar_Click(sender As Object, e As EventArgs) Handles BApagar.Click
        SL.Sistema.ApagarEquipo()
    End Sub

    Private Sub BPuertosSerie_Click(sender As Object, e As EventArgs) Handles BPuertosSerie.Click
        Try
            Using F As New FPuertoSerie
                F.ShowDialog()
            End Using
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TSqlDescomponer_TextChanged(sender As Object, e As EventArgs) Handles TSqlDescomponer.TextChanged
        Try
            Dim CadenaCampos As String = ""
            Dim CadenaTabla As String = ""
            Dim CadenaCondicion As String = ""
            Dim campoAgrupacion As String = ""
            Dim campoOrden As String = ""
            ' Both outcomes copy the five by-reference results into the boxes, so whatever the
            ' parser filled before returning, or the initial empty strings, is shown.
            If __SQL.__SELECT_Descomponer(TSqlDescomponer.Text, CadenaCampos, CadenaTabla, CadenaCondicion, campoAgrupacion, campoOrden) Then
                TSqlCampos.Text = CadenaCampos
                TSqlTablas.Text = CadenaTabla
                TSqlCondicion.Text = CadenaCondicion
                TSqlAgrupacion.Text = campoAgrupacion
                TSqlOrden.Text = campoOrden
            Else
                TSqlCampos.Text = CadenaCampos
                TSqlTablas.Text = CadenaTabla
                TSqlCondicion.Text = CadenaCondicion
                TSqlAgrupacion.Text = campoAgrupacion
                TSqlOrden.Text = campoOrden
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BSeleccionarConexion_Click(sender As Object, e As EventArgs) Handles BSeleccionarConexion.Click
        Try
            ' Clearing _BaseDatos and db first means a cancelled selection, which returns Nothing,
            ' leaves no previous connection in use.
            _BaseDatos = ""
            db = Nothing
            db = SW.__DB.__WPantalla_SeleccionarCnx()

            If db IsNot Nothing Then
                If db.Conectar Then
                    LInfoConexion.Text = "OK"
                    ' Builds text such as "Versión SqlServer: <server version>", and SQL Server
                    ' connections get the numeric version appended in parentheses.
                    LVersionSql.Text = "Versión " & db.TipoConexion.ToString & ": " & db.Info.ServerVersion()
                    If db.TipoConexion = TiposConexion.SqlServer Then
                        LVersionSql.Text &= " (" & db.Info.SqlServer_iVersion().ToString & ")"
                    End If
                    GrDB.Visible = True
                    ' _DtMetaData is loaded only here; until a connection succeeds,
                    ' CoEsquemaColeccion_TextChanged cannot read it, its exception is swallowed,
                    ' and all restriction boxes stay hidden.
                    _DtMetaData = db.Info.DimeSchema("MetaDataCollections")
                    _BaseDatos = db.Info.Database
                Else
                    ' On a failed connect the links menu and the database group are hidden, so
                    ' options from an earlier connection cannot be used.
                    LinksMenuItem.Visible = False
                    LInfoConexion.Text = "FALLO"
                    GrDB.Visible = False
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
            LInfoConexion.Text = "ERROR"
        End Try

    End Sub

    ''' <summary>
    ''' Has no Handles clause in this file; when attached, it hides GrDB, so the database group
    ''' shows only after the next successful connection.
    ''' </summary>
    Private Sub TCadenaConexion_TextChanged(sender As Object, e As EventArgs)
        LInfoConexion.Text = ""
        GrDB.Visible = False
    End Sub

    Private Sub BObtenerEsquema_Click(sender As Object, e As EventArgs) Handles BObtenerEsquema.Click
        Try
            ' Restrictions are positional. With box 1 set to "master", box 2 empty and box 3 set
            ' to "T1", the array ends as {"master", Nothing, "T1"}, so each value keeps its slot.
            ' If no box qualifies, Nothing is passed and the collection is not filtered.
            Dim Restriccion() As String = Nothing
            If Me.CoEsquemaRestriccion1.Visible And Me.CoEsquemaRestriccion1.Text <> "" Then
                ReDim Restriccion(0)
                Restriccion(0) = (CoEsquemaRestriccion1.Text)
            End If
            If Me.CoEsquemaRestriccion2.Visible And Me.CoEsquemaRestriccion2.Text <> "" Then
                ' ReDim Preserve also works while Restriccion is still Nothing; it creates the
                ' array with the earlier slots set to Nothing.
                ReDim Preserve Restriccion(1)
                Restriccion(1) = (CoEsquemaRestriccion2.Text)
            End If
            If Me.CoEsquemaRestriccion3.Visible And CoEsquemaRestriccion3.Text <> "" Then
                ReDim Preserve Restriccion(2)
                Restriccion(2) = (Me.CoEsquemaRestriccion3.Text)
            End If
            If Me.CoEsquemaRestriccion4.Visible And CoEsquemaRestriccion4.Text <> "" Then
                ReDim Preserve Restriccion(3)
                Restriccion(3) = (Me.CoEsquemaRestriccion4.Text)
            End If
            If Me.CoEsquemaRestriccion5.Visible And CoEsquemaRestriccion5.Text <> "" Then
                ReDim Preserve Restriccion(4)
                Restriccion(4) = (Me.CoEsquemaRestriccion5.Text)
            End If
            ' Uses the combo's Text, so a collection name typed by hand is passed through as well.
            Dim NombreColeccion As String = CoEsquemaColeccion.Text
            Dim Dt As DataTable = db.Info.DimeSchema(NombreColeccion, Restriccion)
            Dim M As New DataSet
            ' The schema table is wrapped in a DataSet because MostrarGrid_Listado takes a
            ' DataSet.
            M.Tables.Add(Dt)

            MostrarGrid_Listado("Esquema", M, "", "", "DbEsquema", NombreColeccion)
        Catch ex As Exception
            Util.MostrarError(ex)

        End Try
    End Sub

    Private Sub CoTablas_DropDown(sender As Object, e As EventArgs) Handles CoTablas.DropDown
        Try
            ' Filled lazily only on the first drop-down; ChIncluirBaseDatos_CheckedChanged empties
            ' the list, so the next drop-down reloads it with the new options.
            If CoTablas.Items.Count <= 0 Then
                Call db.Info.RellenaTablas(CoTablas, , ChIncluirBaseDatos.Checked, ChIncluirPropietario.Checked)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_MostrarDatos_Click(sender As Object, e As EventArgs) Handles TSB_MostrarDatos.Click
        Try

            Dim Sql As String = TEjecutarSql.Text

            ' Runs the text of TEjecutarSql as typed, against the current db, in the edit grid.
            Call MostrarGrid_Edicion("Listado", Sql, db)

            Dim s As String = db.SQL.PonComillas("qqq'sss")
        Catch ex As Exception
            Util.MostrarError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Handles both checkboxes. DataSource is cleared before Items.Clear because WinForms rejects
    ''' changes to Items while a DataSource is bound.
    ''' </summary>
    Private Sub ChIncluirBaseDatos_CheckedChanged(sender As Object, e As EventArgs) Handles ChIncluirBaseDatos.CheckedChanged, ChIncluirPropietario.CheckedChanged
        CoTablas.DataSource = Nothing
        CoVistas.DataSource = Nothing
        CoTablas.Items.Clear()
        CoVistas.Items.Clear()
    End Sub

    Private Sub CoVistas_DropDown(sender As Object, e As EventArgs) Handles CoVistas.DropDown
        Try
            If CoVistas.Items.Count <= 0 Then
                Call db.Info.RellenaVistas(CoVistas, ChIncluirBaseDatos.Checked, ChIncluirPropietario.Checked)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoEsquemaColeccion_TextChanged(sender As Object, e As EventArgs) Handles CoEsquemaColeccion.TextChanged
        Try
            LRestriccion1.Visible = False
            LRestriccion2.Visible = False
            LRestriccion3.Visible = False
            LRestriccion4.Visible = False
            LRestriccion5.Visible = False
            Me.CoEsquemaRestriccion1.Visible = False
            Me.CoEsquemaRestriccion2.Visible = False
            Me.CoEsquemaRestriccion3.Visible = False
            Me.CoEsquemaRestriccion4.Visible = False
            Me.CoEsquemaRestriccion5.Visible = False
            Dim I As Integer = 0
            If CoEsquemaColeccion.Text <> "" Then
                For Each FilaRestriccion As DataRow In _DtMetaData.Rows
                    ' Compares column 0 of the metadata row (the collection name) without regard
                    ' to case, and reads column 1 as the restriction count.
                    If CoEsquemaColeccion.Text.ToUpper = FilaRestriccion(0).ToString.ToUpper Then
                        I = db.A_Integer(FilaRestriccion(1))
                        ' The count opens boxes cumulatively up to five. A count of 4 for "Tables"
                        ' shows boxes 1 to 4, and counts above 5 still show only five.
                        If I > 0 Then
                            LRestriccion1.Visible = True
                            Me.CoEsquemaRestriccion1.Visible = True
                        End If
                        If I > 1 Then
                            LRestriccion2.Visible = True
                            Me.CoEsquemaRestriccion2.Visible = True
                        End If
                        If I > 2 Then
                            LRestriccion3.Visible = True
                            Me.CoEsquemaRestriccion3.Visible = True
                        End If
                        If I > 3 Then
                            LRestriccion4.Visible = True
                            Me.CoEsquemaRestriccion4.Visible = True
                        End If
                        If I > 4 Then
                            LRestriccion5.Visible = True
                            Me.CoEsquemaRestriccion5.Visible = True
                        End If
                    End If
                Next
            End If
            '        [ Table_Catalog, ]
            '[ Table_Schema, ]
            '[Table_Name, ]
            '[table_type ]
            LRestriccion1.Text = "Restricción 1"
            LRestriccion2.Text = "Restricción 2"
            LRestriccion3.Text = "Restricción 3"
            LRestriccion4.Text = "Restricción 4"
            LRestriccion5.Text = "Restricción 5"
            Select Case CoEsquemaColeccion.Text.ToUpper
                ' These captions only rename labels; which boxes are visible still depends on the
                ' metadata count set above.
                Case "DATABASES"
                    LRestriccion1.Text = "Base de datos"
                Case "TABLES"
                    LRestriccion1.Text = "Base de datos"
                    LRestriccion2.Text = "Propietario"
                    LRestriccion3.Text = "Tabla"
                    LRestriccion4.Text = "Tipo"
                Case "VIEWS"
                    LRestriccion1.Text = "Base de datos"
                    LRestriccion2.Text = "Propietario"
                    LRestriccion3.Text = "Vista"
                Case "COLUMNS"
                    LRestriccion1.Text = "Base de datos"
                    LRestriccion2.Text = "Propietario"
                    LRestriccion3.Text = "Tabla"
                    LRestriccion4.Text = "Columna"
                Case "USERS"
                    LRestriccion1.Text = "Nombre de usuario"
                Case "METADATACOLLECTIONS"
                Case "DATASOURCEINFORMATION"
                Case "DATATYPES"
                Case "RESTRICTIONS"
                Case "RESERVEDWORDS"
                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoEsquemaColeccion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEsquemaColeccion.SelectedIndexChanged

    End Sub

    Private Sub BBuscarTabla_Click(sender As Object, e As EventArgs) Handles BBuscarTabla.Click
        Try
            ' InputBox returns an empty string on Cancel, so cancelling ends the search.
            Dim Tabla As String = InputBox("Tabla:")
            If Tabla <> "" Then
                Dim aBaseDatos As String = ""
                Dim aPropietario As String = ""
                ' The message shows aBaseDatos and aPropietario as they stand after ExisteTabla
                ' returns.
                If db.Info.ExisteTabla(aBaseDatos, aPropietario, Tabla) Then
                    MsgBox("Encontrada la tabla:" & aBaseDatos & "." & aPropietario & "." & Tabla)
                Else
                    MsgBox("Tabla NO encontrada" & vbCrLf & Tabla)
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)

        End Try
    End Sub

    Private Sub BBuscarColumna_Click(sender As Object, e As EventArgs) Handles BBuscarColumna.Click
        Try
            Dim Tabla As String = InputBox("Tabla:")
            If Tabla <> "" Then
                ' A second prompt runs only after a table name is given, and both names must be
                ' non-empty to search.
                Dim col As String = InputBox("Columna:")

                If col <> "" Then
                    Dim aBaseDatos As String = ""
                    Dim aPropietario As String = ""
                    Dim aTipo As String = ""
                    Dim aTam As Integer = 0
                    If db.Info.ExisteColumna(aBaseDatos, aPropietario, Tabla, col, aTipo, aTam) Then
                        ' Prints database, owner, table and column joined by dots, followed by the
                        ' type and size values as they stand after the call.
                        MsgBox("Encontrada la columna:" & aBaseDatos & "." & aPropietario & "." & Tabla & "." & col & " " & aTipo & " " & aTam.ToString)
                    Else
                        MsgBox("Columna NO encontrada" & vbCrLf & Tabla & vbCrLf & col)
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)

        End Try
    End Sub

    Private Sub AcercaDeDalteTixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcercaDeDalteTixToolStripMenuItem.Click
        MsgBox("Nortec Sistemas " & Format(Now, "yyyy") & vbCrLf & "nortec.example")
    End Sub

    Private Sub BLinksCargar_Click(sender As Object, e As EventArgs) Handles BLinksCargar.Click
        Try
            ' Each click builds a new __Links object over the current db, and the structure is
            ' checked before the group menu is filled.
            Dim Links As New StrL.__Links(db)
            Links.ComprobarEstructura()
            Links.RellenaMenuGrupos(LinksMenuItem)
            ' Shown only after the menu is filled; a failed connection hides it again.
            LinksMenuItem.Visible = True
        Catch ex As Exception
            Util.MostrarError(ex)

        End Try
    End Sub

    Private Sub BLinksDefinir_Click(sender As Object, e As EventArgs) Handles BLinksDefinir.Click
        Try
            Dim Links As New StrL.__Links(db)
            ' The same structure check runs before the definition screen opens, so both link
            ' buttons work against a checked structure.
            Links.ComprobarEstructura()
            Links.PantallaLista()

        Catch ex As Exception
            Util.MostrarError(ex)

        End Try
    End Sub
End Class
