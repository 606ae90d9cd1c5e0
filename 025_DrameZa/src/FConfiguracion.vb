''' <summary>
''' Chooses a database: a recent one of the configuration or a type and connection string, which
''' can be tried. _BaseDeDatos receives it (see FormaCadenaConexion) on OK.
''' </summary>
Public Class FConfiguracion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The title is copied into LTitulo when the form loads, so callers must change it before
    ''' showing the form.
    ''' </summary>
    Public _Titulo As String = "Base de datos de informes:"
    ''' <summary>
    ''' This stays "" unless the user presses OK with a connection text that is not blank.
    ''' </summary>
    Public _BaseDeDatos As String = ""
    Friend WithEvents CoRecientes As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents CoTipo As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents TCadena As New TextBox With {.Dock = DockStyle.Fill}
    Friend WithEvents LTitulo As New Label With {.AutoSize = True}
    Friend WithEvents BProbar As New Button With {.Text = "Probar"}
    Friend WithEvents BAceptar As New Button With {.Text = "Aceptar"}
    Friend WithEvents BCancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Dim Panel As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(6)}
        Panel.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Panel.Controls.Add(LTitulo, 0, 0) : Panel.SetColumnSpan(LTitulo, 2)
        Panel.Controls.Add(New Label With {.Text = "Recientes", .AutoSize = True}, 0, 1) : Panel.Controls.Add(CoRecientes, 1, 1)
        Panel.Controls.Add(New Label With {.Text = "Tipo", .AutoSize = True}, 0, 2) : Panel.Controls.Add(CoTipo, 1, 2)
        Panel.Controls.Add(New Label With {.Text = "Conexión", .AutoSize = True}, 0, 3) : Panel.Controls.Add(TCadena, 1, 3)
        Dim Botones As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Fill, .AutoSize = True}
        Botones.Controls.AddRange({BCancelar, BAceptar, BProbar})
        Panel.Controls.Add(Botones, 1, 4)
        Controls.Add(Panel)
        ' The connection types fill CoTipo. CoRecientes_SelectedIndexChanged matches these item
        ' texts by name.
        SW.__DB.__ComboRellenarTipoConexion(CoTipo)
        AcceptButton = BAceptar
        CancelButton = BCancelar
        ClientSize = New Size(560, 170)
        StartPosition = FormStartPosition.CenterParent
        Text = "Configuración"
    End Sub

    Private Sub FConfiguracion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LTitulo.Text = _Titulo
        ' Duplicates and blanks are skipped, so the current configuration comes first whenever it
        ' is set.
        For Each B As String In {Gl_Configuracion, Base1, Base2, Base3, Base4, Base5}
            If B <> "" AndAlso Not CoRecientes.Items.Contains(B) Then CoRecientes.Items.Add(B)
        Next
        ' The default type is chosen before a recent entry is selected. Selecting the recent entry
        ' fires SelectedIndexChanged, which can override this default; in the reverse order, the
        ' default would overwrite the recent entry's type.
        CoTipo.SelectedIndex = 0
        If CoRecientes.Items.Count > 0 Then CoRecientes.SelectedIndex = 0
    End Sub

    ''' <summary>A recent configuration is split back into its type and connection string.</summary>
    Private Sub CoRecientes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoRecientes.SelectedIndexChanged
        Dim Cadena As String = CoRecientes.Text
        Dim Tipo As String = "SqlServer"
        ' Without the TipoConexion= prefix, the whole text is treated as the connection string and
        ' the type stays SqlServer.
        If Cadena.StartsWith("TipoConexion=", StringComparison.OrdinalIgnoreCase) Then
            Cadena = Cadena.Substring("TipoConexion=".Length)
            Tipo = SL.__DB.__DimeTipoConexion(VCad(Cadena, ";")).ToString
        End If
        For I As Integer = 0 To CoTipo.Items.Count - 1
            ' The type name is matched without regard to case. When nothing matches, CoTipo keeps
            ' its current selection.
            If String.Equals(CoTipo.Items(I).ToString, Tipo, StringComparison.OrdinalIgnoreCase) Then CoTipo.SelectedIndex = I
        Next
        TCadena.Text = Cadena
    End Sub

    Private Function Configuracion() As String
        ' Probar and Aceptar both use this same combined text, so a successful test checks exactly
        ' what will be stored.
        Return FormaCadenaConexion(TCadena.Text.Trim, SL.__DB.__DimeTipoConexion(CoTipo.Text))
    End Function

    Private Sub BProbar_Click(sender As Object, e As EventArgs) Handles BProbar.Click
        Dim DB As SW.__DB = Nothing
        ' Probar only opens a connection to test it. It changes nothing in the dialog.
        If IniciarBaseDatos(DB, Configuracion(), Nothing) Then
            MsgBox("Conexión correcta: " & DB.Info.Database)
        Else
            MsgBox("No se pudo conectar")
        End If
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' A blank connection text leaves the dialog open and _BaseDeDatos unchanged.
        If TCadena.Text.Trim = "" Then Return
        _BaseDeDatos = Configuracion()
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
