' Shows rows of the V_Cueros view in a grid managed by the _StrGrid field, or rows of
' V_CuerosTercero when ChIncluirTercero is ticked. Load prepares the two date boxes and creates
' _StrGrid on the Defecto layout. RellenaLista then builds a SELECT with a date condition, adds a
' CodTercero filter for the third-party view, and hands the query to _StrGrid. The list is
' refreshed only on demand, through F5 or the BBI_Lista button, and each calendar button writes
' its chosen date into its own box.
Namespace StrTrazabilidad
Public Class FMatVCueros

    ''' <summary>
    ''' Created once in Load and reused by every RellenaLista call, which switches its TipoLista
    ''' between Tercero and Defecto before loading rows.
    ''' </summary>
    Dim _StrGrid As DorraLor.XtraGridManager

    '--------------------------------------------------------------------------------
    '''<summary>
    '''Tecla pulsada
    '''</summary>
    '''<history>
    ''' 05/10/14   Creado
    ''' 14.08.06   Reorganización de líneas incluyendo el caso
    '''</history>
    '--------------------------------------------------------------------------------
    Private Sub FMatVCueros_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            ' Only F5 is handled; it reloads the list with the current filters, and any error
            ' raised here is swallowed without a message.
            Select Case e.KeyCode
                Case Keys.F5

                    RellenaLista()

            End Select

        Catch ex As Exception

        End Try

    End Sub

    '--------------------------------------------------------------------------------
    '''<summary>
    '''Carga la forma
    '''</summary>
    '''<history>
    ''' 05/10/14   Creado
    ''' 28/07/15   Gestión de la lista
    '''</history>
    '--------------------------------------------------------------------------------
    Private Sub FMatVCueros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                              Handles Me.Load

        Try

            SW.Form.Control.Text.EventoUsarFlechaParaFecha(BFechaDesde)

            SW.Form.Control.Text.EventoUsarFlechaParaFecha(BFechaHasta)

            DorraLor.ClXtraEditors.CargarFunciones(BFechaDesde)

            DorraLor.ClXtraEditors.CargarFunciones(BFechaHasta)

            ' This must succeed before any refresh, because RellenaLista uses this instance; the
            ' Defecto layout is the one RellenaLista also picks while ChIncluirTercero is
            ' unticked.
            _StrGrid = New DorraLor.XtraGridManager(GridControl1, _Sesion.Db, "MatVCueros", "Defecto", "")

        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    '--------------------------------------------------------------------------------
    '''<summary>
    '''Rellena la lista
    '''</summary>
    '''<history>
    ''' 05/10/14   Creado
    '''</history>
    '--------------------------------------------------------------------------------
    Private Function RellenaLista() As Boolean

        Try

            Dim Tabla As String

            ' One check box chooses both the grid layout and the source view, so they always
            ' change together: Tercero goes with V_CuerosTercero and Defecto goes with V_Cueros.
            If ChIncluirTercero.Checked Then

                _StrGrid.TipoLista = "Tercero"
                Tabla = "V_CuerosTercero"

            Else

                _StrGrid.TipoLista = "Defecto"
                Tabla = "V_Cueros"

            End If

            Dim Sql As String = "SELECT * FROM " & Tabla

            Dim WHERE As String

            ' Both date texts are passed exactly as typed; the fragment returned here starts the
            ' filter, and any third-party filter is appended after it.
            WHERE = _Sesion.Db.SQL.CondicionFechas("Fecha", BFechaDesde.Text, BFechaHasta.Text, True, False)

            ' The CodTercero filter, with ";" passed as the separator, is added only for the
            ' third-party view, so text left in the hidden TTercero box has no effect otherwise.
            If ChIncluirTercero.Checked Then

                WHERE += _Sesion.Db.SQL.DimeFiltroSucesivo("", "CodTercero", TTercero.Text, False, False, ";")

            End If

            If WHERE <> "" Then

                WHERE = WHERE.Trim()
                ' Drops the first four characters of the trimmed condition before prefixing WHERE,
                ' so the combined fragment must begin with a four-character lead-in. A trimmed
                ' string shorter than four characters throws here, and the error is shown through
                ' the Catch below.
                WHERE = WHERE.Substring(4)

                Sql = Sql & " WHERE " & WHERE

            End If

            ' Returns the grid manager's result. If anything above throws, the error is shown and
            ' the function ends without a Return, giving False, the Boolean default.
            Return _StrGrid.RellenaLista(Sql)


        Catch ex As Exception

            SW.Util.MostrarError(ex, "")

        End Try


    End Function


    '--------------------------------------------------------------------------------
    '''<summary>
    '''Botón para Rellenar lista
    '''</summary>
    '''<history>
    ''' 05/10/14   Creado
    ''' 12/08/15   Por si hay algún error en RellenaLista()
    '''</history>
    '--------------------------------------------------------------------------------
    Private Sub BBI_Lista_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                                                Handles BBI_Lista.ItemClick

        ' Has no Try of its own, because RellenaLista already catches and reports its own errors.
        RellenaLista()

    End Sub

    '--------------------------------------------------------------------------------
    '''<summary>
    '''Botón cerrar la ventana
    '''</summary>
    '''<history>
    ''' 05/10/14   Creado
    '''</history>
    '--------------------------------------------------------------------------------
    Private Sub BBI_Cerrar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                                   Handles BBI_Cerrar.ItemClick

        Try

            Me.Close()

        Catch ex As Exception

        End Try

    End Sub

    '--------------------------------------------------------------------------------
    '''<summary>
    '''Rellena fecha, calendario
    '''</summary>
    '''<remarks>
    ''' Llamada: desde el Click.
    ''' </remarks>
    '''<history>
    ''' 05/10/14   Creado
    '''</history>
    '--------------------------------------------------------------------------------
    Private Sub BFechaDesde_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
                                                                                          Handles BFechaDesde.ButtonClick
        Try

            Dim Salida As String = ""

            ' The box changes only when MostrarCalendario returns True; otherwise the date already
            ' typed is kept.
            If SW.Util.MostrarCalendario(Salida) Then

                BFechaDesde.Text = Salida

            End If


        Catch ex As Exception

        End Try


    End Sub

    '--------------------------------------------------------------------------------
    '''<summary>
    '''Rellena fecha, calendario
    '''</summary>
    '''<remarks>
    ''' Llamada: desde el Click.
    ''' </remarks>
    '''<history>
    ''' 05/10/14   Creado
    '''</history>
    '--------------------------------------------------------------------------------
    Private Sub BFechaHasta_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
                                                                                          Handles BFechaHasta.ButtonClick
        Try

            Dim Salida As String = ""

            ' Same rule as the Desde button: Salida is copied into the box only when
            ' MostrarCalendario returns True.
            If SW.Util.MostrarCalendario(Salida) Then

                BFechaHasta.Text = Salida

            End If


        Catch ex As Exception

        End Try


    End Sub

    '--------------------------------------------------------------------------------
    '''<summary>
    '''Sirve para mostrar o no el tercero
    '''</summary>
    '''<history>
    ''' 05/10/14   Creado
    '''</history>
    '--------------------------------------------------------------------------------
    Private Sub ChIncluirTercero_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChIncluirTercero.CheckedChanged

        Try

            ' The label and the text box follow the check box together; the list itself is not
            ' reloaded until F5 or BBI_Lista is used.
            LTercero.Visible = ChIncluirTercero.Checked
            TTercero.Visible = ChIncluirTercero.Checked


        Catch ex As Exception

        End Try


    End Sub

End Class
End Namespace
