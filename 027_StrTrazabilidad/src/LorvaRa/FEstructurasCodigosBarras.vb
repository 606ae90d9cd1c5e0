' Manages barcode structures in two linked lists: the upper list holds the structure headers from
' TB_ESTR_CODIGO, and the lower list holds the lines of one structure from TB_ESTR_CODIGO_LIN.
' RellenaLV reloads the header list and empties the line list. Picking a header copies its key
' into the TST_Estructura box, and RellenaDetalle loads lines for whatever that box holds. Every
' create, edit or delete button calls the matching StrT.Datos routine first and then reloads the
' affected list, so the screen shows the stored state again.
Namespace LorvaRa
Public Class FEstructurasCodigosBarras

    Dim _UltimaSql As String

    Private Sub FEstructurasCodigosBarras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F5 reloads only the header list; any exception raised here is discarded without a
            ' message.
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLV()
                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FEstructurasCodigosBarras_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Both lists are cleared before reloading, so after any header refresh the line list stays
    ''' empty until a header is selected again. The function returns True only when the fill
    ''' succeeds.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            LVEst.Items.Clear()
            LVLineas.Items.Clear()

            Dim sql As String
            sql = "SELECT ESTRUCTURA,DESCRIPCION,N_CODIGOS,COD_PROVEEDOR,CH_RECEPCION,CH_EXPEDICION FROM TB_ESTR_CODIGO "
            sql = sql & " ORDER BY ESTRUCTURA"
            _UltimaSql = sql

            _Sesion.Db.LV_Rellenar(LVEst, sql, Nothing, Nothing, True, 0, True, False)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Changing tab also reloads the headers, which drops the lines being shown.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        RellenaLV()
    End Sub

    Private Sub TSB_EstRehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_EstRehacerLista.Click
        RellenaLV()
    End Sub

    ''' <summary>
    ''' The flag is inverted before it reaches SeleccionId, so passing True asks it not to warn. On
    ''' an exception the error is shown and "" is returned, which callers treat as no selection.
    ''' </summary>
    Private Function DimeEstructuraActual(Optional NoAvisarFallo As Boolean = False) As String
        Try
            DimeEstructuraActual = SW.Form.Control.LV.SeleccionId(LVEst, Not NoAvisarFallo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            DimeEstructuraActual = ""
        End Try
    End Function

    Private Sub TSB_EstEditar_Click(sender As Object, e As EventArgs) Handles TSB_EstEditar.Click
        Try
            Dim Estructura As String
            Estructura = DimeEstructuraActual(False)
            If Estructura <> "" Then
                StrT.Datos.EstructurasCodigosBarras.PantallaEditar(Estructura)
                RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_EstCopiar_Click(sender As Object, e As EventArgs) Handles TSB_EstCopiar.Click
        SW.Form.Control.LV.Copiar(LVEst, True, False)
    End Sub

    Private Sub TSB_FPCopiar_Click(sender As Object, e As EventArgs) Handles TSB_FPCopiar.Click
        SW.Form.Control.LV.Copiar(LVLineas, True, False)
    End Sub

    Private Sub TSB_EstBorrar_Click(sender As Object, e As EventArgs) Handles TSB_EstBorrar.Click
        Try
            Dim Estructura As String
            Estructura = DimeEstructuraActual(False)
            If Estructura <> "" Then
                StrT.Datos.EstructurasCodigosBarras.Borrar(Estructura)
                RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_EstImprimir_Click(sender As Object, e As EventArgs) Handles TSB_EstImprimir.Click
        SW.Form.Control.LV.Imprimir(LVEst, "Estructuras de códigos de barras", "", "", Nothing)
    End Sub

    Private Sub TSB_EstCerrar_Click(sender As Object, e As EventArgs) Handles TSB_EstCerrar.Click
        Me.Close()
    End Sub

    Private Sub LVEst_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LVEst.SelectedIndexChanged
        Try
            Dim Estructura As String
            ' Passes True so that losing the selection fills the box with no warning; an empty key
            ' then just clears the line list.
            Estructura = DimeEstructuraActual(True)
            TST_Estructura.Text = Estructura
            RellenaDetalle()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' The key comes from the TST_Estructura text box, not from the list selection, so the lines
    ''' match whatever that box holds. It returns True only when a non-empty key was queried.
    ''' </summary>
    Private Function RellenaDetalle() As Boolean
        Try
            Dim Estructura As String
            Estructura = TST_Estructura.Text

            LVLineas.Items.Clear()
            If Estructura <> "" Then
                Dim sql As String
                sql = "SELECT ESTRUCTURA,LINEA,N_CODIGO,CARACTER_INI,CARACTER_FIN,CAMPO,EQUIVALENCIA,FORMATO "
                sql = sql & " FROM TB_ESTR_CODIGO_LIN "
                ' Single quotes are doubled so the key stays inside the SQL literal; for example
                ' O'K becomes 'O''K'.
                sql = sql & " WHERE ESTRUCTURA='" & Replace(Estructura, "'", "''") & "'"
                sql = sql & " ORDER BY LINEA"
                _Sesion.Db.LV_Rellenar(LVLineas, sql, Nothing, Nothing, True, 0, True, False)
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_FPRehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_FPRehacerLista.Click
        RellenaDetalle()
    End Sub

    Private Sub TSB_Campos_Click(sender As Object, e As EventArgs) Handles TSB_Campos.Click
        Try
            ' Shows a notice first, then opens the field catalogue with SW.FGrDatos.
            MsgBox("LOS CAMPOS POSIBLES SON PREDEFINIDOS Y SOLO SE PUEDEN AGREGAR NORVEX")
            Dim sql As String
            sql = "SELECT * FROM TB_ESTR_CODIGO_CAMPO ORDER BY CODIGO"
            Dim FGrDatos As New SW.FGrDatos
            FGrDatos.MostrarLista(_Sesion.Db, sql, "", False, False, False, False, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_FPEditar_Click(sender As Object, e As EventArgs) Handles TSB_FPEditar.Click
        Try
            Dim Estructura As String
            ' Reads the key of the selected line row; an empty result means no row is selected.
            Estructura = SW.Form.Control.LV.SeleccionId(LVLineas, False)
            If Estructura <> "" Then
                ' SubItems(1) is the second column, which the detail query sets to LINEA. CInt
                ' throws if that text is not numeric, and the Catch then shows the error.
                Dim Linea As Integer = CInt(LVLineas.SelectedItems(0).SubItems(1).Text)
                StrT.Datos.EstructurasCodigosBarras.PantallaEditarLinea(Estructura, Linea)
                RellenaDetalle()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_FPBorrar_Click(sender As Object, e As EventArgs) Handles TSB_FPBorrar.Click
        Try
            Dim Estructura As String
            Estructura = SW.Form.Control.LV.SeleccionId(LVLineas, False)
            If Estructura <> "" Then
                ' Relies on the same column order as the edit handler to get the line number.
                Dim Linea As Integer = CInt(LVLineas.SelectedItems(0).SubItems(1).Text)
                StrT.Datos.EstructurasCodigosBarras.BorrarLinea(Estructura, Linea)
                RellenaDetalle()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_FPNuevo_Click(sender As Object, e As EventArgs) Handles TSB_FPNuevo.Click
        Try
            ' The new line goes under the structure in the text box, even when that box is empty.
            StrT.Datos.EstructurasCodigosBarras.PantallaNuevaLinea(TST_Estructura.Text)
            RellenaDetalle()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Equivalencias_Click(sender As Object, e As EventArgs) Handles TSB_Equivalencias.Click
        ' Opens the equivalences list under this form's MDI parent.
        StrT.Datos.Equivalencias.PantallaLista(Me.ParentForm)
    End Sub

    Private Sub TSB_EstNuevo_Click(sender As Object, e As EventArgs) Handles TSB_EstNuevo.Click
        ' Unlike most other handlers, this has no Try block, so an error from creating a structure
        ' is not caught here.
        StrT.Datos.EstructurasCodigosBarras.PantallaNuevo()
        RellenaLV()
    End Sub
End Class
End Namespace
