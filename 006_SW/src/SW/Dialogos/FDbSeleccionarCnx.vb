' Two database dialogs. FDbSeleccionarCnx lists connection types found by reflection over the
' TiposConexion enum and can try a connection on demand. On Aceptar it copies the type, its name,
' the trimmed string and the name into its z_ properties, where the caller reads them once
' ShowDialog returns OK. FTablasYCampos lists either the table names from the database's schema
' info or the column names of one table. Its Seleccion strings are built from the items selected
' at the moment they are read.
Imports WF = System.Windows.Forms

Namespace SW
''' <summary>
''' Chooses a database connection: its type, connection string and name. Probar tries it;
''' Aceptar returns them in z_TipoCnx, z_sTipo, z_CadenaConexion and z_Nombre.
''' </summary>
Public Class FDbSeleccionarCnx
    Inherits WF.Form

    Friend ReadOnly CoTipo As New WF.ComboBox With {.DropDownStyle = WF.ComboBoxStyle.DropDownList, .Dock = WF.DockStyle.Fill}
    Friend ReadOnly TCadena As New WF.TextBox With {.Dock = WF.DockStyle.Fill, .Multiline = True, .Height = 60}
    Friend ReadOnly TNombre As New WF.TextBox With {.Dock = WF.DockStyle.Fill}
    Friend ReadOnly LAviso As New WF.Label With {.Dock = WF.DockStyle.Bottom, .Height = 22}
    Private WithEvents BProbar As New WF.Button With {.Text = "Probar"}
    Private WithEvents BAceptar As New WF.Button With {.Text = "Aceptar"}
    Private ReadOnly BCancelar As New WF.Button With {.Text = "Cancelar", .DialogResult = WF.DialogResult.Cancel}

    ''' <summary>
    ''' These are set only when Aceptar passes its check; after a cancel they keep their initial
    ''' values.
    ''' </summary>
    Public Property z_TipoCnx As SL.__DB.TiposConexion
    Public Property z_sTipo As String = ""
    Public Property z_CadenaConexion As String = ""
    Public Property z_Nombre As String = ""

    Public Sub New()
        Dim tabla As New WF.TableLayoutPanel With {.Dock = WF.DockStyle.Fill, .ColumnCount = 2}
        tabla.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Absolute, 100))
        tabla.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 100))
        tabla.Controls.Add(New WF.Label With {.Text = "Tipo:", .AutoSize = True})
        tabla.Controls.Add(CoTipo)
        tabla.Controls.Add(New WF.Label With {.Text = "Cadena:", .AutoSize = True})
        tabla.Controls.Add(TCadena)
        tabla.Controls.Add(New WF.Label With {.Text = "Nombre:", .AutoSize = True})
        tabla.Controls.Add(TNombre)
        Dim vistos As New HashSet(Of SL.__DB.TiposConexion)   ' an alias shares its value: the first name (as declared) is listed
        ' The combo holds member names rather than values, and Tipo turns the chosen name back
        ' into the enum through __DimeTipoConexion. Ninguno is never offered.
        For Each f In GetType(SL.__DB.TiposConexion).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
            Dim v = CType(f.GetValue(Nothing), SL.__DB.TiposConexion)
            If v <> SL.__DB.TiposConexion.Ninguno AndAlso vistos.Add(v) Then CoTipo.Items.Add(f.Name)
        Next
        ' Preselects the first listed type, so Tipo has a name to convert from the start.
        If CoTipo.Items.Count > 0 Then CoTipo.SelectedIndex = 0
        Dim botones As New WF.FlowLayoutPanel With {.Dock = WF.DockStyle.Bottom, .Height = 36, .FlowDirection = WF.FlowDirection.RightToLeft}
        ' With right-to-left flow the first control added sits at the right: Cancelar, then
        ' Aceptar, then Probar.
        botones.Controls.AddRange({BCancelar, BAceptar, BProbar})
        Controls.Add(tabla)
        Controls.Add(LAviso)
        Controls.Add(botones)
        AcceptButton = BAceptar
        CancelButton = BCancelar
        StartPosition = WF.FormStartPosition.CenterScreen
        ClientSize = New Size(480, 200)
        Text = "Seleccionar conexión"
    End Sub

    Private Function Tipo() As SL.__DB.TiposConexion
        Return SL.__DB.__DimeTipoConexion(CoTipo.Text)
    End Function

    ''' <summary>
    ''' Each press builds a new __DB from the current type and trimmed string. The outcome, or the
    ''' exception message, goes to the warning label, so a failed test never closes the dialog.
    ''' </summary>
    Private Sub BProbar_Click(sender As Object, e As EventArgs) Handles BProbar.Click
        Try
            Dim db As New SL.__DB(Tipo(), TCadena.Text.Trim)
            LAviso.Text = If(db.Conectar, "Conexión correcta", "No se pudo conectar")
        Catch ex As Exception
            LAviso.Text = ex.Message
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' The Aceptar button has no DialogResult of its own, so returning here keeps the dialog
        ' open with the warning shown.
        If TCadena.Text.Trim = "" Then
            LAviso.Text = "Indique la cadena de conexión"
            Return
        End If
        z_TipoCnx = Tipo()
        z_sTipo = CoTipo.Text
        z_CadenaConexion = TCadena.Text.Trim
        z_Nombre = TNombre.Text.Trim
        ' Setting DialogResult closes the modal form, and ShowDialog returns OK.
        DialogResult = WF.DialogResult.OK
    End Sub
End Class

''' <summary>
''' Picks tables of the database, or columns of one table; with multiSeleccion several, returned
''' comma separated in Seleccion and semicolon separated in SeleccionPuntoYComa.
''' </summary>
Public Class FTablasYCampos
    Inherits WF.Form

    Public Enum tiposSeleccion
        tablas
        campos
    End Enum

    Friend WithEvents Lista As New WF.ListBox With {.Dock = WF.DockStyle.Fill}
    Private WithEvents BAceptar As New WF.Button With {.Text = "Aceptar"}
    Private ReadOnly BCancelar As New WF.Button With {.Text = "Cancelar", .DialogResult = WF.DialogResult.Cancel}

    Public Sub New(db As SL.__DB, tipo As tiposSeleccion, multiSeleccion As Boolean, tabla As String)
        ' MultiExtended allows Shift and Ctrl selection; with One, Seleccion holds at most one
        ' name.
        Lista.SelectionMode = If(multiSeleccion, WF.SelectionMode.MultiExtended, WF.SelectionMode.One)
        Dim botones As New WF.FlowLayoutPanel With {.Dock = WF.DockStyle.Bottom, .Height = 36, .FlowDirection = WF.FlowDirection.RightToLeft}
        botones.Controls.AddRange({BCancelar, BAceptar})
        Controls.Add(Lista)
        Controls.Add(botones)
        AcceptButton = BAceptar
        CancelButton = BCancelar
        StartPosition = WF.FormStartPosition.CenterScreen
        ClientSize = New Size(320, 420)
        If tipo = tiposSeleccion.tablas Then
            Text = "Tablas"
            ' Names are read from the TABLE_NAME column of the table that Info.Tablas returns; a
            ' Nothing table leaves the list empty.
            Dim dt = db.Info.Tablas(True)
            If dt IsNot Nothing Then
                For Each r As DataRow In dt.Rows
                    Lista.Items.Add(r("TABLE_NAME").ToString)
                Next
            End If
        Else
            Text = "Campos de " & tabla
            ' The condition 1=0 returns no rows but still the column structure, so only the column
            ' names are used.
            Dim dt = db.DataTable("SELECT * FROM " & tabla & " WHERE 1=0")
            If dt IsNot Nothing Then
                For Each c As DataColumn In dt.Columns
                    Lista.Items.Add(c.ColumnName)
                Next
            End If
        End If
    End Sub

    Public ReadOnly Property Seleccion As String
        Get
            ' Joins the selected items with commas; with nothing selected the result is an empty
            ' string.
            Return String.Join(",", Lista.SelectedItems.Cast(Of Object).Select(Function(o) o.ToString))
        End Get
    End Property

    Public ReadOnly Property SeleccionPuntoYComa As String
        Get
            Return Seleccion.Replace(",", ";")
        End Get
    End Property

    ''' <summary>
    ''' Double-clicking the list also accepts; with nothing selected, neither a click nor a
    ''' double-click closes the dialog.
    ''' </summary>
    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click, Lista.DoubleClick
        If Lista.SelectedItems.Count > 0 Then DialogResult = WF.DialogResult.OK
    End Sub
End Class
End Namespace
