#Region "Imports"
Imports System.Windows.Forms
Imports StrControles.Extensiones
Imports StrExtensiones.Extensiones
Imports SL
#End Region
''' <summary>
''' Form que muestra la estructura de la base de datos.
''' </summary>
Friend Class FSchema

#Region "Declaraciones"
    ''' <summary>
    ''' This is the default-instance pattern. EvdebexInstance hands out this shared form, and the
    ''' constructor also stores itself here on first creation.
    ''' </summary>
    Private Shared m_vb6FormEvdebexInstance As FSchema
    ''' <summary>
    ''' This flag is True only while the EvdebexInstance getter is constructing, so New registers that
    ''' instance as the default.
    ''' </summary>
    Private Shared m_InitializingEvdebexInstance As Boolean
    Private _TablaSeleccionada As String
#End Region

#Region "Inicios"
    Sub New()
        If m_vb6FormEvdebexInstance Is Nothing Then
            If m_InitializingEvdebexInstance Then
                m_vb6FormEvdebexInstance = Me
            Else
                Try
                    'el primer formulario de inicio creado es la instancia por defecto
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormEvdebexInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        Me.InitializeComponent()
    End Sub

    Public Shared Property EvdebexInstance() As FSchema
        Get
            ' A closed form is disposed, so a new one is built instead of returning a dead
            ' instance.
            If m_vb6FormEvdebexInstance Is Nothing OrElse m_vb6FormEvdebexInstance.IsDisposed Then
                m_InitializingEvdebexInstance = True
                m_vb6FormEvdebexInstance = New FSchema()
                m_InitializingEvdebexInstance = False
            End If
            Return m_vb6FormEvdebexInstance
        End Get
        Set(value As FSchema)
            m_vb6FormEvdebexInstance = value
        End Set
    End Property
#End Region

#Region "Teclas especiales"

    Private Sub FSchema_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode


                Case Keys.F5
                    ' KeyPreview is True, so F5 reaches the form even while the tree or list has
                    ' focus.
                    RellenaArbol()

                Case Else
                    'Do Nothing

            End Select

        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "Rutinas"

    ''' <summary>
    ''' Rellena el arbol de la base de datos
    ''' </summary>
    Private Function RellenaArbol() As Boolean

        Dim N As TreeNode
        Dim N1 As TreeNode
        Dim I As Integer = 0
        Dim RowTabla As Data.DataRowView
        Dim Vista As Data.DataView

        Try
            Cursor.Current = Cursors.WaitCursor
            TV.Nodes.Clear()
            N = TV.Nodes.Add(StrDB.Info.Database)
            ' AfterSelect and AfterExpand dispatch on these Tag strings, so tags and Select cases
            ' must stay in step.
            N.Tag = "DATABASE_NAME"

            'rellenando las tablas
            Vista = StrDB.Info.Tablas(False).DefaultView
            ' By this point the tree holds only the database node.
            If Vista Is Nothing Then
                Return False
            End If

            ' The header first counts every row in the table, and is set after the loop to the
            ' tables actually added.
            N = N.Nodes.Add("Tablas (" & Format(Vista.Table.Rows.Count, "") & ")")
            N.Tag = "RAIZ_TABLAS"
            For Each RowTabla In Vista
                ' Column 2 of each row is taken as the table name.
                Dim Tabla = RowTabla.Item(2).ToString

                Dim TablaX = Tabla.ToUpper
                Select Case TablaX
                    ' The comparison runs on the upper-cased name, so these tables are skipped
                    ' whatever their case.
                    Case "DTPROPERTIES", "SYSDIAGRAMS"
                        Continue For
                    Case Else
                        'Do Nothing
                End Select
                N1 = N.Nodes.Add(Tabla)
                N1.Tag = "TABLA"
                ' This placeholder child makes the node show an expand glyph. RellenaCampos
                ' replaces it with the real fields on expand.
                N1.Nodes.Add("~CAMPOS")
                I += 1
            Next
            N.Text = "Tablas (" & Format(I, "") & ")"

            Return True

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(Err.Description)

        Finally
            ' This runs on both success and failure, so the wait cursor never stays on.
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Rutina que rellena las relaciones
    ''' </summary>
    Private Function RellenaRelaciones(ByRef Relacion As Integer) As Boolean

        Return True

    End Function

    ''' <summary>
    ''' rutina que rellena los campos de una tabla en el arbol de la base de datos
    ''' </summary>
    Private Function RellenaCampos(TablaNode As TreeNode) As Boolean

        Dim DT As New DataTable
        Dim N As String
        Dim N1 As TreeNode
        Dim RowCampo As Data.DataRow

        N = TablaNode.Text
        ' For an empty name nothing is queried and the function returns False by default.
        If N = "" Then
        Else
            ' Only names containing a space are wrapped in double quotes. Other names go into the
            ' SQL as they are.
            If InStr(N, " ") > 0 Then
                N = """" & N & """"
            End If

            ' Each row of the returned table describes one column, and its ColumnName value
            ' becomes a field node.
            DT = StrDB.DimeSchemaTable("SELECT * FROM " & N)

            'borrado de los nodos de la tabla
            TablaNode.Nodes.Clear()

            For Each RowCampo In DT.Rows
                N1 = TablaNode.Nodes.Add(RowCampo("ColumnName").ToString)
                N1.Tag = "CAMPO"
            Next
            Return True
        End If

    End Function

    ''' <summary>
    ''' Extrae las propiedades de un campo dado para ponerlas en una lista
    ''' </summary>
    Private Function DimePropiedadesCampo(Campo As DataColumn) As String()

        Try
            ' On error the message is shown and Nothing is returned.
            DimePropiedadesCampo = {
           "Tabla=" & Campo.Table.ToString,
           "NombreCampo=" & Campo.ColumnName, 'Gets or sets the name of the column within the DataColumnCollection.
           "Caption=" & Campo.Caption, 'Gets or sets the caption for this column.
           "GetType=" & Campo.GetType.ToString, 'Gets the type of this instance.(inherited from Object)
           "DataType=" & Campo.DataType.ToString, 'Gets or sets the type of data stored in the column.
           "MaximaLongitud=" & Campo.MaxLength, 'Gets or sets the maximum length of a text column.
           "AdmiteNulos=" & Campo.AllowDBNull, 'Gets or sets a value indicating whether null values are allowed in this column.
           "ValorDefecto=" & Campo.DefaultValue.ToString, 'Gets or sets the default value for the column when values are added to a table.
           "EsAutoIncremental=" & Campo.AutoIncrement,
           "Expression=" & Campo.Expression, 'Gets or sets the expression used to create a calculated column.
           "Orden=" & Campo.Ordinal, 'Gets the position of the column in the DataColumnCollection.
           "Prefijo=" & Campo.Prefix, 'Gets or sets the namespace for the DataTable.
           "SoloLectura=" & Campo.ReadOnly, 'Gets or sets whether the column allows changes once a row has been added to the table.
           "ToString=" & Campo.ToString, 'Gets the name of the column as it is displayed in the Expression Editor.
           "ValoresUnicos=" & Campo.Unique 'Gets or sets a value indicating whether the values in each row of the column must be unique.
        }
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Extrae las propiedades de una tabla dada para ponerlas en una lista
    ''' </summary>
    Private Function DimePropiedadesTabla(Tabla As Data.DataTable) As String()

        Dim I As Integer
        Dim J As String = ""
        Dim K As String = ""

        Try
            I = 0
            ' Only the values are joined, not the keys. Values "a" and "b" give "a;b".
            For Each Valor As Object In Tabla.ExtendedProperties.Values
                If I <> 0 Then
                    J &= ";"
                End If
                J &= Convert.ToString(Valor)
                I += 1
            Next

            ' With no primary key, K stays empty and the line shows "PrimaryKey=".
            If Tabla.PrimaryKey.Length > 0 Then
                For I = 0 To Tabla.PrimaryKey.Length - 1
                    If I <> 0 Then
                        K &= ";"
                    End If
                    K &= Tabla.PrimaryKey(I).ToString
                Next
            End If

            DimePropiedadesTabla =
            {
               "NOMBRE=" & Tabla.TableName,
               "NUMERO_FILAS=" & Tabla.Rows.Count,
               "NUMERO_CAMPOS=" & Tabla.Columns.Count,
               "PREFIJO=" & Tabla.Prefix.ToString,
               "DISTIGUE_MAYUSCULAS=" & Tabla.CaseSensitive,
               "OTRAS_PROPIEDADES=" & J,
               "PrimaryKey=" & K,
               "ToString=" & Tabla.ToString,
               "=",
               "=",
               "="
             }


        Catch ex As Exception
            Throw
        End Try

    End Function

#End Region

#Region "Eventos"

    Private Sub FSchema_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        RellenaArbol()

    End Sub

    Private Sub TV_AfterExpand(sender As Object, e As TreeViewEventArgs) Handles TV.AfterExpand
        Try
            Cursor.Current = Cursors.WaitCursor

            Select Case e.Node.Tag.ToString
                Case "TABLA"
                    RellenaCampos(e.Node)
                Case "~RELATION"

            End Select
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub TV_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV.AfterSelect

        Dim Tabla As String
        Dim Campo As String
        Dim pa() As String
        Dim I As Integer
        Dim DT As DataTable
        Dim Relacion As String

        Try

            ' The buttons and the selected table are reset on every selection, so they are enabled
            ' only while a table node is selected.
            TSB_Propiedades.Enabled = False
            _TablaSeleccionada = ""
            L1.Items.Clear()
            Dim Etiqueta As String = e.Node.Tag.ToString
            TSB_AbrirTabla.Enabled = False
            Select Case Etiqueta
                Case "DATABASE_NAME"

                Case "RAIZ_TABLAS"
                    L1.Items.Clear()

                Case "RELATIONS"
                    L1.Items.Clear()


                Case "TABLA"
                    TSB_AbrirTabla.Enabled = True
                    Tabla = e.Node.Text
                    _TablaSeleccionada = Tabla
                    ' Open table is enabled for any table node, but Properties only for a
                    ' non-empty name.
                    If Tabla <> "" Then
                        TSB_Propiedades.Enabled = True
                    End If

                Case "CAMPO"
                    Campo = e.Node.Text
                    ' A field node's parent is always its table node.
                    Tabla = e.Node.Parent.Text
                    If InStr(Tabla, " ") > 0 Then
                        Tabla = """" & Tabla & """"
                    End If
                    DT = StrDB.DataTable("SELECT * FROM " & Tabla, Nothing, "Table", False)

                    pa = DimePropiedadesCampo(DT.Columns(Campo))

                    For I = 0 To pa.Length - 1
                        ' Nothing entries are skipped rather than added as blank lines.
                        If IsNothing(pa(I)) = False Then
                            L1.Items.Add(pa(I))
                        End If
                    Next

                Case "RELACION"
                    Relacion = e.Node.Text

            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        RellenaArbol()

    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_Propiedades_Click(sender As Object, e As EventArgs) Handles TSB_Propiedades.Click

        Dim pa() As String
        Dim I As Integer
        Dim Tabla As String
        Dim DT As DataTable

        Try
            Tabla = _TablaSeleccionada
            If InStr(Tabla, " ") > 0 Then
                Tabla = """" & Tabla & """"
            End If
            DT = StrDB.DataTable("SELECT * FROM " & Tabla, Nothing, "Table", False)

            pa = DimePropiedadesTabla(DT)
            L1.Items.Clear()

            For I = 0 To pa.Length - 1
                If IsNothing(pa(I)) = False Then
                    L1.Items.Add(pa(I))
                End If
            Next

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub


    Private Sub TSB_MostrarTablas_Click(sender As Object, e As EventArgs) Handles TSB_MostrarTablas.Click

        Dim S As String
        Dim I As Integer
        Dim Restr() As String
        Dim J As Integer
        Dim J1 As String

        Try
            S = ""
            Dim Grid As New SW.FGrDatos

            ' InputBox returns "" on Cancel or empty input, and then the schema is requested with
            ' no collection name.
            J1 = InputBox("MetaDatos", "", "Tables")
            If J1 = "" Then
                Grid.DataSource = StrDB.Info.DimeSchema("", Nothing)
            Else
                J = InputBox("Número de restricciones").A_Integer
                ' A restriction count of 0 requests the collection without restrictions.
                If J = 0 Then
                    Grid.DataSource = StrDB.Info.DimeSchema(J1, Nothing)
                    GoTo Salir
                End If

                ' The array holds J entries, but prompts exist only for positions 0 to 3. With J =
                ' 6, entries 4 and 5 stay Nothing.
                ReDim Restr(J - 1)

                For I = 0 To J - 1
                    Select Case I
                        Case 0
                            Restr(0) = InputBox("Base de datos")
                        Case 1
                            Restr(1) = InputBox("Propietario")
                        Case 2
                            Restr(2) = InputBox("Tabla")
                        Case 3
                            Restr(3) = InputBox("Tipo")
                    End Select
                Next

                Grid.DataSource = StrDB.Info.DimeSchema(J1, Restr)

Salir:



            End If

            If S <> "" Then
                MsgBox(S)
            Else
                Grid.ShowDialog()
            End If

            ' ShowDialog does not dispose the form on close, so it is disposed here.
            Grid.Dispose()


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_AbrirTabla_Click(sender As Object, e As EventArgs) Handles TSB_AbrirTabla.Click

        Dim Tabla As String

        Try

            ' This relies on the button being enabled only while a table node is selected.
            Tabla = TV.SelectedNode.Text
            Dim DG As New SW.FGrDatos
            If Tabla <> "" Then
                DG.MostrarLista(StrDB, "SELECT * FROM " & If(InStr(Tabla, " ") > 0, """" & Tabla & """", Tabla), Tabla, True, False, False, False, False, Nothing)
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub


#End Region

End Class
