Imports System.IO
Imports StrControles.FDataGridEditarxEdBuscadorExt

Imports System.Text

Public Class FMain

#Region "Soporte de actualización "
    ''' <summary>
    ''' Shared default-instance slot. It is filled lazily by EvdebexInstance, or by the constructor when
    ''' FMain is the entry-point type.
    ''' </summary>
    Private Shared m_vb6FormEvdebexInstance As FMain
    ''' <summary>
    ''' True only while the getter below runs New FMain(), and False at every other time.
    ''' </summary>
    Private Shared m_InitializingEvdebexInstance As Boolean
    ''' <summary>
    ''' Returns the shared form and builds one on first use. The setter writes the slot directly, so
    ''' assigning Nothing makes the next Get create a fresh form.
    ''' </summary>
    Public Shared Property EvdebexInstance() As FMain
        Get
            ' A disposed form is treated like a missing one, so EvdebexInstance hands out a new form
            ' after the previous one closed.
            If m_vb6FormEvdebexInstance Is Nothing OrElse m_vb6FormEvdebexInstance.IsDisposed Then
                m_InitializingEvdebexInstance = True
                m_vb6FormEvdebexInstance = New FMain()
                m_InitializingEvdebexInstance = False
            End If
            ' Assigning to the property's own name inside the Get sets its return value. It does
            ' not call the setter.
            EvdebexInstance = m_vb6FormEvdebexInstance
        End Get
        Set(ByVal Value As FMain)
            m_vb6FormEvdebexInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' A non-empty command line is taken whole as an OLE DB connection string, so the program can
    ''' start already connected. The version label is set afterwards, so an exception while
    ''' connecting leaves it unset.
    ''' </summary>
    Private Sub FMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try
            Dim ParametroCarga As String
            Dim Archivo As String = ""

            ' Command() returns only the arguments as one string, without the program path. An
            ' empty result skips connecting entirely.
            ParametroCarga = Microsoft.VisualBasic.Command()
            If Not ParametroCarga = "" Then
                ' The connection type is fixed to OLEDB here. BSelConexion_Click instead uses the
                ' type chosen in its dialog, with the same remaining constructor arguments.
                StrDB = New SW.__DB(SL.__DB.TiposConexion.OLEDB, ParametroCarga, "", Nothing, "", "", 45, "")
                StrDB.Conectar()
            End If
            LVersion.Text = "Versión:" & SL.Sistema.Programa.version(System.Reflection.Assembly.GetExecutingAssembly().Location, 4)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Re-queries the table count each time the label is clicked. If StrDB is unset or cannot
    ''' answer, the exception text goes into the label instead of an error dialog.
    ''' </summary>
    Private Sub LInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LInfo.Click

        Try
            LInfo.Text = "Conectado " & StrDB.Info.NumeroTablas(False)
        Catch ex As Exception
            LInfo.Text = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the frame and every connection-dependent menu as one group, so the form shows a
    ''' consistent connected or disconnected state.
    ''' </summary>
    Private Function Visualizar(ByVal Ver As Boolean) As Boolean

        Try
            FrBase1.Visible = Ver
            MenuEstructuraVer.Enabled = Ver
            MenuEstructuraGenArchivo.Enabled = Ver
            MenuImportarSCH.Enabled = Ver
            MenuDatos.Enabled = Ver
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub MenuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles both the menu item and the button. The dialog's results are copied into locals
    ''' before it is disposed, and the UI is reset before any new connection is attempted.
    ''' </summary>
    Private Sub BSelConexion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuConectar.Click, BSelConexion.Click

        Try
            Dim NuevaConexion As New SW.FDbSeleccionarCnx
            Dim TipoBase As String
            Dim CcCnx As String
            Dim TipoConexion As SL.__DB.TiposConexion
            Dim Nombre As String
            If NuevaConexion.ShowDialog = Windows.Forms.DialogResult.OK Then
                TipoConexion = NuevaConexion.z_TipoCnx
                TipoBase = NuevaConexion.z_sTipo
                CcCnx = NuevaConexion.z_CadenaConexion
                Nombre = NuevaConexion.z_Nombre
                NuevaConexion.Dispose()
                ' Labels are cleared and features hidden first, so a cancelled or failed attempt
                ' does not keep showing the previous connection's details.
                LNombre.Text = "" : LConexion.Text = ""
                Visualizar(False)
                ' An empty connection string from the dialog leaves the form in the cleared,
                ' disconnected state.
                If CcCnx = "" Then Exit Sub
                Cursor.Current = Cursors.WaitCursor
                ' Refresh repaints the label immediately, because the connection call below blocks
                ' the UI thread before the next paint.
                LInfo.Text = "Conectando..." : LInfo.Refresh()
                StrDB = New SW.__DB(TipoConexion, CcCnx, "", Nothing, "", "", 45, "")
                ' Only a successful Conectar re-enables the features and fills the name,
                ' connection string and table count. The wait cursor is restored on both branches
                ' and in the Catch.
                If StrDB.Conectar Then
                    LInfo.Text = "Conectado..OK.." : LInfo.Refresh()
                    Visualizar(True)
                    LNombre.Text = Nombre : LConexion.Text = CcCnx
                    LInfo.Text = "Nº tablas:" & (StrDB.Info.NumeroTablas(False)).ToString
                Else
                    LInfo.Text = "Falló la conexión" : LConexion.Text = ""
                End If
                Cursor.Current = Cursors.Default
            Else
                NuevaConexion.Dispose()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            SW.Util.MostrarError(ex, "")
            ' The full exception text goes into the connection label, where LConexion_Click can
            ' display it in a message box.
            LInfo.Text = "" : LConexion.Text = ex.ToString
        End Try

    End Sub

    Private Sub LConexion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LConexion.Click

        ' Nothing is shown while the label is empty.
        If LConexion.Text = "" Then Exit Sub
        MsgBox(LConexion.Text)

    End Sub

    ''' <summary>
    ''' Runs the table-definition SQL that StrDB builds for each non-system source table against a
    ''' connection to a user-chosen Access file. It returns True only after the loop completes. A
    ''' cancelled file dialog, a failed destination connection or an exception ends with the default
    ''' False.
    ''' </summary>
    Private Function GenerarEstructuraAccess() As Boolean
        Try
            Dim Nombrearchivo As String
            Dim Err As String = ""
            Dim NombreTabla As String

            Dim Tablas As DataTable
            Dim RowTabla As DataRow
            Dim bsistema As Boolean

            ' The source must connect before the user is asked for a destination file.
            If StrDB.Conectar() = True Then
                Nombrearchivo = SW.Util.FormGuardarArchivo("Base a crear", "*.MDB", "Access|*.MDB")

                If Not Nombrearchivo = "" Then
                    Nombrearchivo = Nombrearchivo

                    Dim StrDB2 As SW.__DB

                    Dim cnxDestino As String
                    ' Builds a Jet OLE DB connection string for the chosen path. The copy proceeds
                    ' only if this connection opens.
                    cnxDestino = "provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Nombrearchivo


                    StrDB2 = New SW.__DB(SL.__DB.TiposConexion.OLEDB, cnxDestino, "", Nothing, "", "", 45, "")

                    If StrDB2.Conectar() = False Then
                        MsgBox("Error al conectar:" & vbCrLf & cnxDestino)
                        GoTo Salida
                    End If

                    'Buscamos las teblas
                    Tablas = StrDB.Info.Tablas(False)
                    If Not Err = "" Then
                        MsgBox("Error al leer las tablas del origen de datos " & Err)
                        GoTo Salida
                    End If

                    For Each RowTabla In Tablas.Rows
                        ' Column 2 of the OLE DB tables schema is TABLE_NAME, following
                        ' TABLE_CATALOG and TABLE_SCHEMA.
                        NombreTabla = RowTabla(2).ToString
                        'Comprobar si era de sistema o no
                        bsistema = False
                        ' Skips names starting with MSYS in any letter case. For example,
                        ' "MSysObjects" upper-cases to "MSYS" and is skipped. "Msg" is under four
                        ' characters, and the length test keeps Substring from throwing.
                        If NombreTabla.Length >= 4 AndAlso NombreTabla.Substring(0, 4).ToUpper = "MSYS" Then bsistema = True

                        If Not bsistema Then
                            Dim SqlDefinicion As String
                            ' The same name is passed as source and target, so each destination
                            ' table keeps its source name.
                            SqlDefinicion = StrDB.InstruccionSql_CreateTable(NombreTabla, NombreTabla, True)
                            ' An empty definition means no SQL was produced, and that table is
                            ' silently left out.
                            If Not SqlDefinicion = "" Then
                                StrDB2.EjecutarSql(SqlDefinicion, False)
                            End If
                        End If
                    Next
                    Return True

                Else
                    Exit Function
                End If

            Else
                MsgBox("Conectese a la base de datos a copiar")
                Exit Function
            End If

Salida:


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function


    ''' <summary>
    ''' Resets only the form to its disconnected look. StrDB itself is not touched here.
    ''' </summary>
    Private Sub MenuDesconectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDesconectar.Click
        Try
            Visualizar(False)
            LNombre.Text = "" : LConexion.Text = "" : LInfo.Text = ""
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Click opens the structure menu with -1, -1, while BSchema_MouseDown passes the pointer
    ''' coordinates. Both open it only if StrDB connects.
    ''' </summary>
    Private Sub BSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSchema.Click

        Try
            If StrDB.Conectar() Then
                SW.Form.Control.__Menu.__PopUp(Me.BSchema, MenuEstructura, -1, -1)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub MenuGenerarEstrAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGenerarEstrAccess.Click
        
        GenerarEstructuraAccess()

    End Sub

    Private Sub MenuGenerarEstrTexto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGenerarEstrTexto.Click


        ' Opened modally and disposed once closed, like the other tool forms below.
        Dim Ver As New FEstructura
        Ver.ShowDialog() : Ver.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the schema of every table, requested with "*", to the chosen XSD file and confirms
    ''' with its path.
    ''' </summary>
    Private Sub MenuGenerarEstrXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGenerarEstrXml.Click


        Try

            Dim NombreArchivo As String
            NombreArchivo = SW.Util.FormGuardarArchivo("Archivos XSD", "*.XSD", "Archivos XSD|*.XSD")

            If NombreArchivo <> "" Then

                Dim SchemaXml As String
                SchemaXml = StrDB.XML_GeneraSchemaTablas("*")

                ' Encoding.Unicode writes UTF-16 little-endian with a byte-order mark. Append =
                ' False overwrites any existing file.
                Dim Writer As New StreamWriter(NombreArchivo, False, System.Text.Encoding.Unicode)
                Writer.WriteLine(SchemaXml)
                Writer.Close()

                MsgBox("Archivo generado: " & NombreArchivo)
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub FrBase1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrBase1.Enter

    End Sub

    ''' <summary>
    ''' Loads the chosen XSD into a DataSet through StrDB, then imports that schema into the
    ''' connected database. The DataSet is disposed after the import.
    ''' </summary>
    Private Sub MenuImportarXSD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuImportarXSD.Click


        Try


            Dim NombreArchivo As String
            NombreArchivo = SW.Util.FormAbrirArchivo("Archivo XSD con la estructura", "*.XSD", "Archivos XSD|*.XSD", False)

            If NombreArchivo <> "" Then

                Dim Ds1 As New System.Data.DataSet
                Ds1 = StrDB.XML_GeneraDataSet("", NombreArchivo)

                StrDB.DataSetImportarSchema(Ds1)
                Ds1.Dispose()

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub MenuGenerarEstrSch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuGenerarEstrSch.Click

        Try


            Dim NombreArchivo As String
            NombreArchivo = SW.Util.FormGuardarArchivo("Archivo SCH a generar", "*.SCH", "Archivos SCH|*.SCH")

            If NombreArchivo <> "" Then

                Dim nomsChm As String
                ' InputBox returns an empty string if the user cancels. That empty name is passed
                ' on as is, with STR_SCHEMA offered only as the default text.
                nomsChm = InputBox("Nombre del Schema:", , "STR_SCHEMA")
                ' Success or failure is reported solely from the Boolean that SCH_GenerarSchema
                ' returns.
                If StrDB.Info.SCH_GenerarSchema(NombreArchivo, nomsChm) Then
                    MsgBox("Se ha generado el archivo:" & NombreArchivo)
                Else
                    MsgBox("Error generando el archivo " & NombreArchivo)
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub MenuImportarSCH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuImportarSCH.Click

        Try
            Dim NombreArchivo As String
            NombreArchivo = SW.Util.FormAbrirArchivo("Archivo SCH a importar", "*.SCH", "Archivos SCH|*.SCH", False)

            If NombreArchivo <> "" Then
                ' The message depends only on the Boolean result. An exception inside the import
                ' goes to the Catch instead.
                If StrDB.Info.SCH_ImportarSchema(NombreArchivo) = True Then
                    MsgBox("Esquema importado correctamente")
                Else
                    MsgBox("Error importando esquema")
                End If

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub MenuEstructuraVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEstructuraVer.Click


        Try
            ' The schema viewer opens only when StrDB connects, and it is disposed after closing.
            If StrDB.Conectar() = True Then
                Dim frm As New FSchema
                frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the schema viewer, the SQL manager opens without first checking the connection.
    ''' </summary>
    Private Sub BSqlManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSqlManager.Click
        Try
            Dim Frm As New FSQLManager
            Frm.ShowDialog() : Frm.Dispose()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Shows the structure menu at the pointer position as soon as the button is pressed, again
    ''' only if StrDB connects.
    ''' </summary>
    Private Sub BSchema_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSchema.MouseDown
        Try
            If StrDB.Conectar() Then
                SW.Form.Control.__Menu.__PopUp(Me.BSchema, MenuEstructura, e.X, e.Y)
            End If
        Catch ex As Exception

            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Modal copy form, disposed when closed. Any error opening it is reported through
    ''' MostrarError.
    ''' </summary>
    Private Sub MenuCopiarRegistros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCopiarRegistros.Click

        Try
            Dim frm As New FCopiar
            frm.ShowDialog() : frm.Dispose()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Same modal-then-dispose pattern for the equal-table transfer form.
    ''' </summary>
    Private Sub MenuTraspasoTablasIguales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuTraspasoTablasIguales.Click
        Try

            Dim frm As New FTraspasarTablas
            frm.ShowDialog() : frm.Dispose()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' The export button shows MenuTraspaso at the press point on mouse down. Its Click handler
    ''' below is empty, so all export actions come from that menu.
    ''' </summary>
    Private Sub _BExportar_0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _BExportar_0.MouseDown
        Try
            SW.Form.Control.__Menu.__PopUp(Me._BExportar_0, Me.MenuTraspaso, e.X, e.Y)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub _BExportar_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _BExportar_0.Click

    End Sub
End Class
