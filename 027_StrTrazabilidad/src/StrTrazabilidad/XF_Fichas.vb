' A form that edits one ClFicha record held in z_Ficha and shows its layout in LayoutControl1. On
' load the editors are filled from the record. Each size, position or anchor edit is copied back
' into the record at once and applied to the layout. Toolbar buttons swap z_Ficha for a new or
' chosen record and refill the form, or save, delete, edit the record's lines, and refresh, save
' or delete its layout. z_Ficha must be set before the form loads, because the open and save
' buttons use it without checking for Nothing.
Imports SW.Util

Namespace StrTrazabilidad
Public Class XF_Fichas
    ''' <summary>
    ''' The record being edited. New and Abrir replace it with a fresh instance, and every handler
    ''' reads it.
    ''' </summary>
    Public Property z_Ficha As ClFicha

    Private Sub XF_Fichas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' "Usuario" is the only type offered in the combo.
            Me.CoTipo.Properties.Items.Add("Usuario")

            Me.RellenaFicha()

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Copies the record into the editors and sets whether the code can be edited from EsNuevo. It
    ''' then lets the record rebuild its controls inside LayoutControl1. New, Abrir and the load
    ''' handler all use it, so it always works on the current z_Ficha.
    ''' </summary>
    Private Function RellenaFicha() As Boolean
        Dim bRes As Boolean
        Try

            TCodigo.Enabled = False

            With z_Ficha


                Me.TCodigo.Text = .Ficha
                Me.TNombre.Text = .Nombre
                Me.CoTipo.Text = .Tipo

                'POSICION
                Me.TTamaAncho.Text = .sWidth
                ' Setting these texts raises their EditValueChanged handlers. Each handler writes
                ' the same value back into z_Ficha and calls Situar, so the layout is repositioned
                ' while the form is being filled.
                Me.TTamaAlto.Text = .sHeight
                Me.TPosicionX.Text = .sPosicion_X
                Me.TPosicionY.Text = .sPosicion_Y

                'ANCLAJE
                Dim oAnchor As AnchorStyles = .Anchor
                ' The anchor was copied into oAnchor first because each Checked assignment raises
                ' the shared anchor handler. That handler rewrites z_Ficha.Anchor from the boxes
                ' set so far. For example, right after Bottom is set it briefly stores Bottom
                ' alone. The full value is back once all four boxes are set.
                Me.ChAnclajeBottom.Checked = oAnchor.HasFlag(AnchorStyles.Bottom)
                Me.ChAnclajeTop.Checked = oAnchor.HasFlag(AnchorStyles.Top)
                Me.ChAnclajeLeft.Checked = oAnchor.HasFlag(AnchorStyles.Left)
                Me.ChAnclajeRight.Checked = oAnchor.HasFlag(AnchorStyles.Right)

                ' A new record may have its code typed in. Its lines can't be edited until it has
                ' been saved.
                If .EsNuevo Then
                    TCodigo.Enabled = True
                    BBI_Controles.Enabled = False
                Else
                    TCodigo.Enabled = False
                    BBI_Controles.Enabled = True
                End If

                'LAYOUT CONTROLES
                .ActualizarControles(LayoutControl1)


            End With
        Catch ex As Exception
            MostrarError(ex, "")

        End Try

        Return bRes
    End Function
    Private Sub TTamaAncho_EditValueChanged(sender As Object, e As EventArgs) Handles TTamaAncho.EditValueChanged
        Try
            If Not Me.z_Ficha Is Nothing Then
                Me.z_Ficha.sWidth = Me.TTamaAncho.Text

                Me.z_Ficha.Situar(LayoutControl1)

            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TTamaAlto_EditValueChanged(sender As Object, e As EventArgs) Handles TTamaAlto.EditValueChanged
        Try
            If Not Me.z_Ficha Is Nothing Then
                Me.z_Ficha.sHeight = Me.TTamaAlto.Text
                Me.z_Ficha.Situar(LayoutControl1)

            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TPosicionX_EditValueChanged(sender As Object, e As EventArgs) Handles TPosicionX.EditValueChanged
        Try
            If Not Me.z_Ficha Is Nothing Then
                Me.z_Ficha.sPosicion_X = Me.TPosicionX.Text
                Me.z_Ficha.Situar(LayoutControl1)

            End If

        Catch ex As Exception
            MostrarError(ex, "")


        End Try
    End Sub

    Private Sub TPosicionY_EditValueChanged(sender As Object, e As EventArgs) Handles TPosicionY.EditValueChanged
        Try
            If Not Me.z_Ficha Is Nothing Then
                Me.z_Ficha.sPosicion_Y = Me.TPosicionY.Text
                Me.z_Ficha.Situar(LayoutControl1)

            End If

        Catch ex As Exception
            MostrarError(ex, "")


        End Try

    End Sub

    ''' <summary>
    ''' Shared by all four anchor boxes. It rebuilds the flags from scratch each time. For example,
    ''' Left and Top checked gives Left Or Top, and no box checked gives None. The result goes to
    ''' both the record and LayoutControl1 itself.
    ''' </summary>
    Private Sub ChAnclajeLeft_CheckedChanged(sender As Object, e As EventArgs) Handles ChAnclajeLeft.CheckedChanged, ChAnclajeRight.CheckedChanged, ChAnclajeTop.CheckedChanged, ChAnclajeBottom.CheckedChanged
        Dim bAncla As Boolean
        Try
            If Not Me.z_Ficha Is Nothing Then
                'ANCLAR:
                Dim oAnchor As AnchorStyles
                oAnchor = AnchorStyles.None
                If Me.ChAnclajeLeft.Checked Then
                    oAnchor = AnchorStyles.Left
                    bAncla = True
                End If

                If Me.ChAnclajeRight.Checked Then
                    oAnchor = oAnchor Or AnchorStyles.Right
                    bAncla = True
                End If

                If Me.ChAnclajeTop.Checked Then
                    oAnchor = oAnchor Or AnchorStyles.Top
                    bAncla = True
                End If

                If Me.ChAnclajeBottom.Checked Then
                    oAnchor = oAnchor Or AnchorStyles.Bottom
                    bAncla = True
                End If
                If Not bAncla Then
                    oAnchor = AnchorStyles.None
                End If
                Me.z_Ficha.Anchor = oAnchor
                Me.LayoutControl1.Anchor = oAnchor

            End If

        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Sub

    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Me.Close()
    End Sub

    Private Sub BBI_FichaNueva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_FichaNueva.ItemClick
        Try
            If Not Me.z_Ficha Is Nothing Then
                ' Starts a blank record with an empty code on the same connection. Nothing happens
                ' if there is no current record to take the connection from.
                Me.z_Ficha = New ClFicha(Me.z_Ficha.Conexion, "")

                Me.RellenaFicha()
            End If

        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Sub

    Private Sub BBI_FichaBorrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_FichaBorrar.ItemClick
        Try
            ' Only a record that has already been saved can be deleted. The form closes only when
            ' BorrarWin reports success.
            If Me.z_Ficha IsNot Nothing AndAlso Not Me.z_Ficha.EsNuevo AndAlso Me.z_Ficha.Fichas.BorrarWin(Me.z_Ficha.Ficha) Then Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_FichaAbrir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_FichaAbrir.ItemClick
        Try
            ' Shows a selection screen built from the code and name pattern. An empty result means
            ' nothing was chosen, and the current record stays loaded.
            Dim codigoFicha As String = Me.z_Ficha.Fichas.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}")
            If codigoFicha <> "" Then
                Me.z_Ficha = New ClFicha(Me.z_Ficha.Conexion, codigoFicha)
                Me.RellenaFicha()

            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_FichaGuardar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_FichaGuardar.ItemClick
        Try
            ' A name is required. Code, type and name are copied back here, while size, position
            ' and anchor are already in the record through the change handlers.
            If Me.TNombre.Text = "" Then
                MsgBox("Debe indicar el nombre")
                Exit Sub
            End If
            Me.z_Ficha.Ficha = Me.TCodigo.Text
            Me.z_Ficha.Tipo = Me.CoTipo.Text
            Me.z_Ficha.Nombre = Me.TNombre.Text
            ' After a successful save, the form is put in the same state as a loaded existing
            ' record: code locked and line editing enabled.
            If Me.z_Ficha.Grabar(Me.LayoutControl1) Then
                TCodigo.Enabled = False
                BBI_Controles.Enabled = True

            End If

        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Sub


    Private Sub BBI_Controles_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Controles.ItemClick
        Try
            If Not Me.z_Ficha Is Nothing Then
                ' Opens an editable grid over the record's line query, using the record's own
                ' database connection.
                DorraLor.XtraGridManager.MostrarGrid_Edicion("Controles", z_Ficha.SqlLineas, z_Ficha.Conexion.Db(), True, "FichasLin", "Defecto")
            End If

        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Sub

    Private Sub BBI_Actualizar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Actualizar.ItemClick
        Try
            If Not Me.z_Ficha Is Nothing Then
                'LAYOUT CONTROLES
                Me.z_Ficha.ActualizarControles(LayoutControl1)

            End If
        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Sub

    Private Sub BBI_LayoutGuardar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_LayoutGuardar.ItemClick
        Try
            If Not Me.z_Ficha Is Nothing Then
                ' Saving and deleting the layout are both handled by the record, which is given
                ' LayoutControl1.
                z_Ficha.GuardarLayout(Me.LayoutControl1)

            End If
        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Sub

    Private Sub BBI_LayoutEliminar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_LayoutEliminar.ItemClick
        Try
            If Not Me.z_Ficha Is Nothing Then
                ' Same as saving: the record removes the layout for LayoutControl1.
                z_Ficha.EliminarLayout(Me.LayoutControl1)

            End If
        Catch ex As Exception
            MostrarError(ex, "")

        End Try
    End Sub

End Class
End Namespace
