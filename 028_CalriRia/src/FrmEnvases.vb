' Maintains Envases data on two tabs: tab 0 is a generic master view built by FMaestro over the
' company's Envases entity, and tab 1 lists TB_P_VERDE codes in LVTipos with their TB_P_VERDE_LIN
' lines in LVPV. Every list refresh goes through RellenaLV, which chooses a loader by the selected
' tab index; F5, the reload button, tab changes and dialogs that return OK all call it. Selecting
' a code in LVTipos copies it into TST_PuntoVerde, and the detail list and new-line insertion read
' the current code from that text box. Closing the form sets any null CH_DESECHABLE to 0.
Imports NorsaNia
Imports SW.Util
Imports SW.Form.Control
Imports StrExtensiones.Extensiones
Imports CalriRia.__Core
Imports CalriRia.__Core.__Empresa

Public Class FrmEnvases

    ''' <summary>
    ''' Provides database access (dbE) and the Empresa entities; it is assigned once, in the
    ''' constructor.
    ''' </summary>
    Dim _core As __Core
    Dim _UltimaSql As String

    Public Sub New(ByVal core_ As __Core)

        InitializeComponent()

        _core = core_


    End Sub

    Private Sub FrmEnvases_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        Try


            ' Runs on every close; errors are swallowed so a failed update never stops the form
            ' from closing.
            _core.dbE.EjecutarSql("UPDATE TB_ENVASES SET CH_DESECHABLE=0 WHERE CH_DESECHABLE IS NULL", False)


        Catch ex As Exception

        End Try


    End Sub

    Private Sub FrmEnvases_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Try

            Select Case e.KeyCode

                Case Keys.F5
                    RellenaLV()

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns False for a tab index other than 0 or 1, or when an error has been reported through
    ''' MostrarError.
    ''' </summary>
    Private Function RellenaLV() As Boolean

        Try


            Select Case XtraTabC.SelectedTabPageIndex

                Case 0
                    Return _FMaestroEnvases.RellenaLista(False)


                Case 1
                    Return RellenaLVPVerde()

                Case Else

                    Return False

            End Select


        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function




    ''' <summary>
    ''' Created in Load; RellenaLV for tab 0 uses it, so a refresh before Load ends in an exception
    ''' that MostrarError reports.
    ''' </summary>
    Dim _FMaestroEnvases As FMaestro
    Private Sub FrmEnvases_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try


            ' The master view has to exist before GeneraControles places its controls on
            ' XtraTabPageEnvases and before the first fill.
            _FMaestroEnvases = New FMaestro(_core.Empresa.Envases, "")

            'VISTAS ENVASES

            _FMaestroEnvases.GeneraControles(XtraTabPageEnvases, Nothing, Nothing, Nothing, True)
            RellenaLV()


        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_TiposRehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_TiposRehacerLista.Click
        RellenaLV()
    End Sub


    Private Function RellenaLVPVerde() As Boolean

        Try

            Dim Sql As String = "SELECT * FROM TB_P_VERDE ORDER BY COD_VERDE"
            _core.dbE.LV_Rellenar(LVTipos, Sql, Nothing, Nothing, True, 0, True, False)

            Return True

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Sub TSB_TiposCopiar_Click(sender As Object, e As EventArgs) Handles TSB_TiposCopiar.Click
        LV.Copiar(LVTipos, True, False)
    End Sub

    Private Sub TSB_FPCopiar_Click(sender As Object, e As EventArgs) Handles TSB_FPCopiar.Click
        LV.Copiar(LVPV, True, False)
    End Sub

    Private Sub TSB_TiposImprimir_Click(sender As Object, e As EventArgs) Handles TSB_TiposImprimir.Click
        ' Prints LVTipos under the title "Punto verde".
        LV.Imprimir(LVTipos, "Punto verde", "", "", Nothing)
    End Sub

    Private Sub TSB_TiposCerrar_Click(sender As Object, e As EventArgs) Handles TSB_TiposCerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_TiposNuevo_Click(sender As Object, e As EventArgs) Handles TSB_TiposNuevo.Click

        Try


            Dim r = _core.Empresa.Envases.PuntoVerde.WinPantallaNuevo(-1, "", Nothing, Nothing, "")
            ' The list is reloaded only when the dialog returns OK.
            If r = DialogResult.OK Then RellenaLV()


        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_TiposEditar_Click(sender As Object, e As EventArgs) Handles TSB_TiposEditar.Click

        Try

            ' Called without an argument, so SeleccionId is asked to warn when nothing is
            ' selected; an empty string then skips the edit.
            Dim codVerde = DimeTipoActual()
            If codVerde <> "" Then

                Dim r = _core.Empresa.Envases.PuntoVerde.WinPantallaEditar(codVerde, "")
                If r = DialogResult.OK Then RellenaLV()

            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' The flag is inverted before it reaches SeleccionId, so the default False means a warning is
    ''' shown; on an exception it returns "".
    ''' </summary>
    Private Function DimeTipoActual(Optional ByVal NoAvisarFallo As Boolean = False) As String

        Try

            Return LV.SeleccionId(LVTipos, Not NoAvisarFallo)

        Catch ex As Exception
            MostrarError(ex, "")

            Return ""
        End Try

    End Function

    Private Sub TSB_TiposBorrar_Click(sender As Object, e As EventArgs) Handles TSB_TiposBorrar.Click

        Try

            Dim codVerde = DimeTipoActual()

            If codVerde <> "" Then

                ' The list is reloaded only when BorrarWin returns True.
                If _core.Empresa.Envases.PuntoVerde.BorrarWin(codVerde, True) Then RellenaLV()

            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub


    Private Sub LVTipos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LVTipos.SelectedIndexChanged

        Try

            ' Passes True so that losing the selection raises no warning; the text box then
            ' becomes "" and the detail list is emptied.
            Dim codVerde = DimeTipoActual(True)
            TST_PuntoVerde.Text = codVerde
            RellenaDetalle()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Function RellenaDetalle() As Boolean

        Try

            ' The code comes from the text box, not from LVTipos, so the detail always follows
            ' whatever TST_PuntoVerde holds.
            Dim CodigoPV = TST_PuntoVerde.Text

            ' Cleared first, so an empty code leaves the detail list empty.
            LVPV.Items.Clear()

            If CodigoPV <> "" Then

                Dim Sql As String


                ' The LEFT JOIN keeps lines whose article is missing from ARTICULOS, and NOMBRE is
                ' then empty. COD_ARTICULO is the second column, which the edit and delete
                ' handlers read as SubItems(1).
                Sql = "SELECT L.COD_VERDE,L.COD_ARTICULO,L.COD_ENVASE,L.PESO_MEDIO,L.N_UNIDADES,A.NOMBRE FROM TB_P_VERDE_LIN L LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO WHERE L.COD_VERDE=" & CodigoPV.SQL_EntreComillas("'") & " ORDER BY L.COD_VERDE,L.COD_ARTICULO"
                _core.dbE.LV_Rellenar(LVPV, Sql, Nothing, Nothing, True, 0, True, False)

            End If


            Return True


        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Sub TSB_FPRehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_FPRehacerLista.Click
        RellenaDetalle()
    End Sub

    Private Sub TSB_FPNuevo_Click(sender As Object, e As EventArgs) Handles TSB_FPNuevo.Click
        Try


            Dim CodigoPV = TST_PuntoVerde.Text

            If CodigoPV <> "" Then

                Dim codArticulo = _core.Empresa.Articulos.Preguntar("Artículo:", False, "")
                If codArticulo <> "" Then

                    Dim Sql As String

                    ' Starts with empty column and value lists, which the two ColocarCampoINSERT
                    ' calls fill in.
                    Sql = "INSERT INTO TB_P_VERDE_LIN () VALUES ()"

                    Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "COD_VERDE", CodigoPV, True)
                    Sql = _core.dbE.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", codArticulo, True)

                    ' Only the two key columns are inserted; the line dialog that follows is where
                    ' the rest is entered, and the detail list is reloaded whatever that dialog
                    ' returns.
                    _core.dbE.EjecutarSql(Sql, False)
                    _core.Empresa.Envases.PuntoVerde.WinPantallaEditarLinea(CodigoPV, codArticulo)

                    RellenaDetalle()

                End If

            Else
                ' Shown when no code has been selected in LVTipos.
                MsgBox("INDIQUE EL TIPO")
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_FPEditar_Click(sender As Object, e As EventArgs) Handles TSB_FPEditar.Click

        Try

            ' The selected row's id is treated as the code, and an empty result (no selection)
            ' skips the edit.
            Dim codVerde = LV.SeleccionId(LVPV, True)
            If codVerde <> "" Then


                ' With the detail query's column order, SubItems(1) holds COD_ARTICULO.
                Dim codArticulo = LVPV.SelectedItems(0).SubItems(1).Text

                If codArticulo <> "" Then

                    _core.Empresa.Envases.PuntoVerde.WinPantallaEditarLinea(codVerde, codArticulo)
                    RellenaDetalle()

                End If


            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_FPBorrar_Click(sender As Object, e As EventArgs) Handles TSB_FPBorrar.Click

        Try

            Dim codVerde = LV.SeleccionId(LVPV, True)

            If codVerde <> "" Then

                ' The line is identified by the code and article pair, the same columns the detail
                ' query orders by.
                Dim codArticulo = LVPV.SelectedItems(0).SubItems(1).Text


                If codArticulo <> "" Then

                    _core.Empresa.Envases.PuntoVerde.BorrarLinea(codVerde, codArticulo)
                    RellenaDetalle()

                End If

            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged

        ' Switching tabs reloads the page that has just been shown.
        RellenaLV()

    End Sub

End Class
