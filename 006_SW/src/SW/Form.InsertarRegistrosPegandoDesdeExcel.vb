' Inserts rows into a database table from text pasted as tab-separated lines, such as cells copied
' from a spreadsheet. The user picks the table and a comma-separated column list, either by hand,
' through table and column pickers, or from a saved entry in TB_IMPORTACION_EXCEL. BProcesar then
' splits the pasted text into records and each record into values, in the same order as the
' columns. It inserts each record through the shared connection and keeps separate logs for
' successes and failures.
Imports SL

Namespace SW
Friend Class FInsertarRegistros

    ''' <summary>
    ''' Connection supplied by the caller and used by every handler for lookups, value formatting
    ''' and inserts.
    ''' </summary>
    Private _db As __DB

    Public Sub New(ByVal db_ As __DB)
        InitializeComponent()

        Me._db = db_
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub BSeleccionar_Click(sender As Object, e As EventArgs) Handles BSeleccionar.Click
        Try
            Dim fila As String
            Dim F As New FGrDatos
            Dim sSQL As String = "SELECT * FROM TB_IMPORTACION_EXCEL ORDER BY CODIGO"

            F.MostrarLista(_db, sSQL, "Seleccione importación", False, False, True, True, False, Nothing)
            fila = F.Seleccion
            ' An empty selection means the list was closed without choosing, so the fields stay
            ' unchanged.
            If fila <> "" Then
                ' Single quotes are doubled so the chosen code stays inside the SQL string
                ' literal.
                sSQL = "SELECT TABLA,CAMPOS FROM TB_IMPORTACION_EXCEL WHERE CODIGO='" + fila.Replace("'", "''") + "'"
                Dim valores As Object() = Me._db.DimeValorCampos(sSQL)

                ' A lookup that finds no row shows the failing query instead of filling the
                ' fields.
                If valores IsNot Nothing Then
                    TTabla.Text = valores(0).ToString
                    TCampos.Text = valores(1).ToString
                Else
                    MsgBox("ERROR " + vbCrLf + sSQL)
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub FInsertarRegistros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Form.__Eventos.ColocarEventosSeleccionarF12(TTabla)
            Form.__Eventos.ColocarEventosSeleccionarF12(TCampos)
            Dim propietario As String = ""
            Dim baseDatos As String = Me._db.Info.IS_BaseDatosActual(propietario)
            ' The saved-import button stays disabled unless TB_IMPORTACION_EXCEL exists in the
            ' current database.
            If Me._db.Info.ExisteTabla(baseDatos, propietario, "TB_IMPORTACION_EXCEL") Then
                BSeleccionar.Enabled = True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BProcesar_Click(sender As Object, e As EventArgs) Handles BProcesar.Click
        Try
            Dim vCampos() As String = Nothing
            Dim registros As String
            Dim campos As String
            Dim Cad As String
            Dim vRegistro As String
            Dim T As String
            Dim tabla As String
            Dim r_campos As Integer
            Dim SQL As String
            Dim i As Integer
            Dim ko, nc As Integer
            Dim Log As String = ""
            Dim l_registro As String
            Dim s_registrosKo As String = ""

            tabla = Trim(TTabla.Text)
            If tabla = "" Then
                MsgBox("Tabla incorrecta")
                Exit Sub
            End If
            campos = Trim(TCampos.Text)
            If campos = "" Then
                MsgBox("Campos incorrectos")
                Exit Sub
            End If

            registros = String.Join(vbCrLf, TRegistros.Lines)
            If registros = "" Then
                MsgBox("Registros incorrectos")
                Exit Sub
            End If
            ' The loop ends only once VCad has used up all of campos. Column names are stored from
            ' index 1 and slot 0 is never used, so the record loop below runs 1 to r_campos.
            r_campos = 0
            Do While Len(campos) > 0
                Cad = Trim(Datos.VCad(campos, ","))
                r_campos = r_campos + 1
                ReDim Preserve vCampos(r_campos)
                vCampos(r_campos) = Cad
            Loop
            Do While Len(registros) > 0
                vRegistro = Datos.VCad(registros, vbCrLf)
                l_registro = vRegistro
                If Len(vRegistro) > 0 Then
                    ' A leading line feed is removed before the values are read.
                    If vRegistro.Substring(0, 1) = Chr(10) Then
                        vRegistro = vRegistro.Substring(1)
                    End If
                    If Len(vRegistro) > 0 Then
                        SQL = ""
                        ' Values are matched to columns by position. A row with fewer
                        ' tab-separated values than columns gets empty values for the remaining
                        ' columns.
                        For i = 1 To r_campos
                            Cad = vCampos(i)
                            T = ""
                            T = Datos.VCad(vRegistro, vbTab)
                            ' Each raw value is formatted for its table column, and the
                            ' text-adjust checkbox is passed along.
                            T = Me._db.Info.FormateaValor(tabla, Cad, T, ChAjustarTexto.Checked, True, Nothing, Nothing, 0)

                            If InStr(T, vbTab) > 0 Then
                                ' Tabs act as separators in the string given to NuevoRegistro, so
                                ' any tab left in a value is replaced with a marker.
                                T = T.Replace(vbTab, "##{TAB}##")
                            End If
                            ' With columns "A,B" and the row "1<tab>2", this builds
                            ' "A<tab>1<tab>B<tab>2<tab>", with each value already formatted.
                            SQL = SQL + Cad + vbTab + T + vbTab
                        Next
                        If Me._db.NuevoRegistro(tabla, SQL, False, Log) Then
                            nc = nc + 1

                            TLogOk.Text += vbCrLf + Log
                        Else
                            ko = ko + 1

                            ' The original line text is kept so failed rows can be copied back and
                            ' fixed.
                            s_registrosKo += l_registro
                            TLogKo.Text += vbCrLf + Log
                        End If
                        LInfo.Text = "OK:" + CStr(nc) + " / KO:" + CStr(ko)
                        ' The form is repainted after each row so the OK/KO counter shows progress
                        ' during long pastes.
                        Me.Refresh()
                    End If
                End If
            Loop
            If ko > 0 Then
                Sistema.CopiarTexto(s_registrosKo)
                ' l_registro is reused here as the clipboard notice in the final message.
                l_registro = vbCrLf + "Fallos en el portapapeles" + vbCrLf
            Else
                l_registro = ""
            End If

            MsgBox("Registros insertados:" + CStr(nc) + l_registro + vbCrLf + "Registros que fallaron:" + CStr(ko) + vbCrLf + s_registrosKo)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCampos_Click(sender As Object, e As EventArgs) Handles BCampos.Click
        Try
            Dim tabla As String = TTabla.Text

            'Permitimos selección múltiple
            If tabla <> "" Then
                Using f As New FTablasYCampos(Me._db, FTablasYCampos.tiposSeleccion.campos, True, tabla)

                    If (f.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                        Dim sel As String = f.SeleccionPuntoYComa

                        ' The picker returns names separated by semicolons, and BProcesar splits
                        ' columns on commas.
                        sel = sel.Replace(";", ",")
                        TCampos.Text = sel
                    End If
                End Using
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BTabla_Click(sender As Object, e As EventArgs) Handles BTabla.Click
        Try
            'Pasamos db
            Using f As New FTablasYCampos(Me._db, FTablasYCampos.tiposSeleccion.tablas, False, "")

                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Only the table name is filled in here. Columns still have to be chosen with
                    ' BCampos or typed in.
                    TTabla.Text = f.Seleccion

                End If
            End Using

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
