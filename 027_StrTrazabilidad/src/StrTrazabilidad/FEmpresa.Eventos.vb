' Handles the events of a company properties form: saving edits back to the company's T_Empresas
' row, marking edited fields in red, and showing each focused field's Tag text in LCampo. Several
' handlers keep controls in step with one another: image path boxes reload their previews, the
' four connection fields rebuild TConexion, and the date radio buttons and three-letter codes in
' TTarifaCFecha and TTarifaVFecha update each other. The shared _Rellenando flag stops the change
' handlers from marking fields while it is set, so it should be set before values are loaded into
' the controls. Menu options that open related masters need z_Empresa filled in, and centres of
' cost also need it to match the system's current company.
Namespace StrTrazabilidad
Partial Public Class FEmpresa
    Inherits System.Windows.Forms.Form

#Region "Grabar"
    ''' <summary>
    ''' Builds a single UPDATE for the current company row, using the result of AsignarValores as
    ''' the SET list and always appending the background colour as its ARGB integer; for example, a
    ''' pure red label adds "ColorFondo=-65536". Returns True only when EjecutarSql reports a
    ''' nonzero count. When it reports zero, the statement is shown and the function returns False.
    ''' An exception is shown and also leaves the default False.
    ''' </summary>
    Private Function GrabarDatos() As Boolean
        Try
            Dim sDatos As String
            Dim sDatos2 As String
            With _FormDatos
                sDatos = .AsignarValores(Me, "T_Empresas", _ST.Core.dbComunes)
                sDatos2 = "ColorFondo=" & LColorFondo.BackColor.ToArgb.ToString
                If sDatos = "" Then
                    sDatos = sDatos2
                Else
                    sDatos += "," & sDatos2
                End If
                If sDatos <> "" Then
                    sDatos = "UPDATE T_Empresas SET " & sDatos
                    ' The WHERE clause runs z_Empresa through PonComillas, which limits the update
                    ' to the row whose Empresa matches the edited company.
                    sDatos += " WHERE Empresa=" & _ST.Core.dbComunes.SQL.PonComillas(z_Empresa)
                    If _ST.Core.dbComunes.EjecutarSql(sDatos) <> 0 Then
                        GrabarDatos = True
                    Else
                        MsgBox("Error grabando cambios: " & sDatos)
                    End If
                Else
                    GrabarDatos = True
                End If
            End With
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
#End Region

#Region "Eventos datos"
    ''' <summary>
    ''' The change handlers below all follow one rule: while _Rellenando is False, a change turns
    ''' the control's text red to flag it as edited, and while the form is being filled, colours are
    ''' left alone.
    ''' </summary>
    Private Sub ChDatos_CheckStateChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Campo As CheckBox
            ' Sender is converted implicitly, so a sender that is not a CheckBox throws here, and
            ' the Catch shows the error.
            Campo = Sender
            If Not _Rellenando Then
                Campo.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the Tag as a caption in LCampo. Unlike the combo and text versions, it does not clear
    ''' LCampo first, so a check box without a Tag leaves the previous caption in place.
    ''' </summary>
    Private Sub ChDatos_Enter(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Campo As CheckBox
            Campo = Sender
            If Campo.Tag IsNot Nothing Then
                LCampo.Text = Campo.Tag.ToString
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub Combo_SelectedIndexChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Campo As ComboBox
            Campo = Sender
            If Not _Rellenando Then
                Campo.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub Combo_Enter(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            ' Cleared first so that a control with no Tag does not keep the caption of the
            ' previously focused field.
            LCampo.Text = ""
            Dim Campo As ComboBox
            Campo = Sender
            If Campo.Tag IsNot Nothing Then
                LCampo.Text = Campo.Tag.ToString
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TDato_KeyPress(ByVal Sender As Object, ByVal e As KeyPressEventArgs)
        Try
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TDato_TextChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Campo As TextBox
            If Not _Rellenando Then
                Campo = Sender
                Campo.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub CoDato_TextChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Campo As ComboBox
            If Not _Rellenando Then
                Campo = Sender
                Campo.ForeColor = Color.Red
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TDato_Enter(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            LCampo.Text = ""
            Dim Campo As TextBox
            Campo = Sender
            ' Selecting all on entry means that typing replaces the whole value instead of
            ' inserting into it.
            Campo.SelectAll()
            If Campo.Tag IsNot Nothing Then
                LCampo.Text = Campo.Tag.ToString

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub CoDato_Enter(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            LCampo.Text = ""
            Dim Campo As ComboBox
            Campo = Sender
            Campo.SelectAll()
            If Campo.Tag IsNot Nothing Then
                LCampo.Text = Campo.Tag.ToString
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
#Region "Teclas acceso rapido"
    ''' <summary>
    ''' F12 opens the Siglas selection screen, passing this text box and the pattern
    ''' "{Codigo},{Nombre}". Other keys pass through untouched.
    ''' </summary>
    Private Sub TSigla_KeyDown(sender As Object, e As KeyEventArgs) Handles TSigla.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F12
                    _ST.Core.Empresa.Siglas.WinPantallaSeleccionar(CType(sender, TextBox), "{Codigo},{Nombre}")
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
#Region "Opciones"
    Private Sub DelegacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DelegacionesMenuItem.Click
        ' An empty z_Empresa means the company has no saved code yet. Otherwise the delegations
        ' master opens, filtered by a quoted Empresa= condition.
        If z_Empresa <> "" Then
            _ST.Core.Empresa.Delegaciones.WinPantallaMaestro(, "Empresa=" & _Sesion.Db.SQL.PonComillas(z_Empresa))
        Else
            MsgBox("Debe grabar antes la empresa")
        End If
    End Sub

    Private Sub CentrosCosteMenuItem_Click(sender As Object, e As EventArgs) Handles CentrosCosteMenuItem.Click
        ' The centres of cost master opens without a company filter, so it is only allowed when
        ' the edited company is the system's current one.
        If z_Empresa = _ST.Core.Sistema.Empresa.Codigo Then
            _ST.Core.Empresa.CentrosCoste.WinPantallaMaestro()
        Else
            MsgBox("Seleccione la empresa como actual, y luego entre de nuevo en propiedades de la empresa para definir los centros de coste")
        End If
    End Sub

    ''' <summary>
    ''' Resolves this company's connection string and connects as SQL Server. It then lists the
    ''' structure-check messages from the company's dictionary. An empty connection string skips all
    ''' of this, so an empty list is shown.
    ''' </summary>
    Private Sub ComprobarEstructuraMenuItem_Click(sender As Object, e As EventArgs) Handles ComprobarEstructuraMenuItem.Click
        Try
            Dim Lista As New SW.FListaMensajes

            Dim Conexion As String = _ST.Core.Sistema.Empresa.Conexion(Me.z_Empresa)

            If Conexion <> "" Then
                Dim DB = New SW.__DB(SL.__DB.TiposConexion.SqlServer, Conexion, "")
                If DB.Conectar Then
                    Lista.NuevaLinea("Conexión correcta")

                    ' Mensajes starts with one empty element, is passed to ComprobarEstructura and
                    ' is then appended to the list.
                    Dim Mensajes() As String = {""}
                    _ST.Core.CargarDiccionario(z_Empresa).ComprobarEstructura(DB, Mensajes)
                    SW.Form.Control.List.AgregarLineas(Lista.Lista, Mensajes)

                Else
                    Lista.NuevaLinea("Error conectando")
                End If

            End If

            Lista.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


#End Region

#Region "Imagen"
    ''' <summary>
    ''' The three buttons share this handler and pick their path box by button Name, so a name
    ''' missing from the cases ends in the error message. Writing the chosen path fires
    ''' TImagen_TextChanged, which reloads the preview.
    ''' </summary>
    Private Sub BImagen_Click(sender As Object, e As EventArgs) Handles BImagenFondo.Click, BImagenLogo.Click, BImagenSello.Click
        Try
            Dim Campo As TextBox = Nothing
            Select Case CType(sender, Button).Name
                Case "BImagenFondo"
                    Campo = TImagenFondo
                Case "BImagenLogo"
                    Campo = TImagenLogo
                Case "BImagenSello"
                    Campo = TImagenSello
            End Select
            If Campo Is Nothing Then
                MsgBox("Error seleccionando control")
            Else
                Dim IF1 As String = SW.Util.FormAbrirArchivo("Imagen de fondo", Campo.Text, "*.*|*.*")
                If IF1 <> "" Then
                    Campo.Text = IF1
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub TImagen_TextChanged(sender As Object, e As EventArgs) Handles TImagenFondo.TextChanged, TImagenLogo.TextChanged, TImagenSello.TextChanged
        Try
            Dim Campo As PictureBox = Nothing
            ' Picks the picture box by the sender's Name, matching the three cases in
            ' BImagen_Click.
            Dim TCampo As TextBox = sender
            Select Case CType(sender, TextBox).Name
                Case "TImagenFondo"
                    Campo = PImagenFondo
                Case "TImagenLogo"
                    Campo = PImagenLogo
                Case "TImagenSello"
                    Campo = PImagenSello
            End Select
            If Campo Is Nothing Then
                MsgBox("Error seleccionando control")
            Else
                Dim F1 As String = TCampo.Text
                Dim Anterior As Image = Campo.Image
                If F1 <> "" AndAlso IO.File.Exists(F1) Then
                    ' The file bitmap is copied into a new Bitmap and then disposed. The picture
                    ' box therefore holds an independent copy, and GDI+ does not keep the file
                    ' locked.
                    Using BMP0 As New Bitmap(F1)
                        Dim BMP1 As New Bitmap(BMP0)
                        Campo.Image = BMP1
                    End Using
                Else
                    ' An empty path or a missing file clears the preview without raising an error.
                    Campo.Image = Nothing
                End If
                ' The old image is disposed only after the box has been given its replacement, so
                ' the box never points at a disposed image.
                If Anterior IsNot Nothing Then
                    Anterior.Dispose()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

#End Region
#Region "Color Fondo"
    ''' <summary>
    ''' The chosen colour is stored only in LColorFondo.BackColor, which GrabarDatos later reads.
    ''' </summary>
    Private Sub LColorFondo_Click(sender As Object, e As EventArgs) Handles LColorFondo.Click
        Try
            Dim Dlg As New ColorDialog
            If Dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                LColorFondo.BackColor = Dlg.Color
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
#Region "Conexion"
    ''' <summary>
    ''' Rebuilds TConexion whenever any of the four fields changes. Integrated security is used only
    ''' when both user and password are empty. For example, server "S1" and database "D" give
    ''' "Server=S1;Database=D;Integrated Security=SSPI", and adding user "u" and password "p" gives
    ''' "Server=S1;Database=D;User=u;Password=p".
    ''' </summary>
    Private Sub TServidorSql_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TServidorSql.TextChanged, TBaseDatos.TextChanged, TUsuario.TextChanged, TPassword.TextChanged
        Try
            Dim Usuario As String = TUsuario.Text
            Dim Clave As String = TPassword.Text
            Dim Conexion As String = "Server=" & TServidorSql.Text & ";Database=" & TBaseDatos.Text
            If Usuario = "" And Clave = "" Then
                Conexion += ";Integrated Security=SSPI"
            Else
                Conexion = Conexion & ";User=" & Usuario & ";Password=" & Clave
            End If
            TConexion.Text = Conexion
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub LLColorFondo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLColorFondo.Click

    End Sub

    ''' <summary>
    ''' A double-click resets the background to the AppWorkspace system colour.
    ''' </summary>
    Private Sub LLColorFondo_DoubleClick(sender As Object, e As EventArgs) Handles LLColorFondo.DoubleClick
        Try
            LColorFondo.BackColor = Color.FromName("AppWorkspace")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
#End Region
#Region "Fechas máximas y mínimas"
    ''' <summary>
    ''' Opens a calendar that fills TFechaMinima; the maximum date button does the same for
    ''' TFechaMaxima.
    ''' </summary>
    Private Sub BFechaMinima_Click(sender As Object, e As EventArgs) Handles BFechaMinima.Click
        SW.Util.MostrarCalendario(TFechaMinima)
    End Sub

    Private Sub BFechaMaxima_Click(sender As Object, e As EventArgs) Handles BFechaMaxima.Click
        SW.Util.MostrarCalendario(TFechaMaxima)
    End Sub

    ''' <summary>
    ''' TConexion can only be edited directly after a double-click on its label; otherwise it just
    ''' mirrors the four connection fields.
    ''' </summary>
    Private Sub LConexion_DoubleClick(sender As Object, e As EventArgs) Handles LConexion.DoubleClick
        TConexion.Enabled = True
    End Sub

#End Region
#Region "Tarifas temporales"
    ''' <summary>
    ''' Writes the code of whichever radio button is checked into TTarifaCFecha, which is the value
    ''' the form loads and saves.
    ''' </summary>
    Private Sub RaTarifaCFechaSistema_CheckedChanged(sender As Object, e As EventArgs) Handles RaTarifaCFechaSistema.CheckedChanged, RaTarifaCFechaStr.CheckedChanged, RaTarifaCFechaPedido.CheckedChanged, RaTarifaCFechaDoc.CheckedChanged
        Try
            If RaTarifaCFechaSistema.Checked Then
                TTarifaCFecha.Text = "SIS"
            ElseIf RaTarifaCFechaStr.Checked Then
                TTarifaCFecha.Text = "STR"
            ElseIf RaTarifaCFechaPedido.Checked Then
                TTarifaCFecha.Text = "PED"
            ElseIf RaTarifaCFechaDoc.Checked Then
                TTarifaCFecha.Text = "DOC"
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub RaTarifaVFecha_CheckedChanged(sender As Object, e As EventArgs) Handles RaTarifaVFechaSistema.CheckedChanged, RaTarifaVFechaStr.CheckedChanged, RaTarifaVFechaPedido.CheckedChanged, RaTarifaVFechaDoc.CheckedChanged
        Try
            If RaTarifaVFechaSistema.Checked Then
                TTarifaVFecha.Text = "SIS"
            ElseIf RaTarifaVFechaStr.Checked Then
                TTarifaVFecha.Text = "STR"
            ElseIf RaTarifaVFechaPedido.Checked Then
                TTarifaVFecha.Text = "PED"
            ElseIf RaTarifaVFechaDoc.Checked Then
                TTarifaVFecha.Text = "DOC"
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works as the reverse mapping. Setting a radio button fires the handler above, which writes
    ''' the code back, and since TextChanged only fires on an actual change, the loop stops. For
    ''' example, "ped" becomes "PED", checks Pedido, and is rewritten as "PED". An empty or unknown
    ''' code checks the document button and is rewritten as "DOC".
    ''' </summary>
    Private Sub TTarifaCFecha_TextChanged(sender As Object, e As EventArgs) Handles TTarifaCFecha.TextChanged
        Try
            Select Case TTarifaCFecha.Text.ToUpper
                Case "SIS"
                    RaTarifaCFechaSistema.Checked = True
                Case "STR"
                    RaTarifaCFechaStr.Checked = True
                Case "PED"
                    RaTarifaCFechaPedido.Checked = True
                Case Else
                    'Documento, ..
                    RaTarifaCFechaDoc.Checked = True
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same code-to-radio mapping and the same write-back cycle for the TTarifaVFecha
    ''' group.
    ''' </summary>
    Private Sub TTarifaVFecha_TextChanged(sender As Object, e As EventArgs) Handles TTarifaVFecha.TextChanged
        Try
            Select Case TTarifaVFecha.Text.ToUpper
                Case "SIS"
                    RaTarifaVFechaSistema.Checked = True
                Case "STR"
                    RaTarifaVFechaStr.Checked = True
                Case "PED"
                    RaTarifaVFechaPedido.Checked = True
                Case Else
                    'Documento, ..
                    RaTarifaVFechaDoc.Checked = True
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
