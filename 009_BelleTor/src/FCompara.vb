''' <summary>
''' Compares the structure of two databases A and B: the tables only one of them has, and for the
''' tables of both, the columns B lacks (their ALTER TABLE, run when asked) and those B has over.
''' </summary>
Public Class FCompara

    ''' <summary>
    ''' Set only by Seleccionar after Conectar succeeds; BComparar refuses to run while either is
    ''' still Nothing.
    ''' </summary>
    Private _dbA As SW.__DB
    Private _dbB As SW.__DB

    Private Sub BConexionA_Click(sender As Object, e As EventArgs) Handles BConexionA.Click
        Seleccionar(_dbA, LConexionA)
    End Sub

    Private Sub BConexionB_Click(sender As Object, e As EventArgs) Handles BConexionB.Click
        Seleccionar(_dbB, LConexionB)
    End Sub

    ''' <summary>
    ''' Takes the field ByRef so one routine fills A or B. A cancelled choice changes nothing; a
    ''' failed Conectar changes only the label, so the field keeps whatever connection it held
    ''' before.
    ''' </summary>
    Private Sub Seleccionar(ByRef db As SW.__DB, etiqueta As Label)
        Try
            Dim nueva = SW.__DB.__WPantalla_SeleccionarCnx()
            If nueva Is Nothing Then Exit Sub
            If nueva.Conectar Then
                db = nueva
                etiqueta.Text = nueva.TipoConexion.ToString & ": " & nueva.CnxCadena
            Else
                etiqueta.Text = "FALLO de conexión"
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BComparar_Click(sender As Object, e As EventArgs) Handles BComparar.Click
        Try
            If _dbA Is Nothing OrElse _dbB Is Nothing Then
                SW.Util.DarMensaje("Seleccione las bases de datos A y B")
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Each difference becomes one line of the text box; the Finally restores the cursor
            ' even when the comparison throws.
            TResultado.Text = String.Join(vbCrLf, Comparar(_dbA, _dbB, ChAnadirColumnas.Checked))
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>The differences, one per line; with anadirColumnas the columns B lacks are added to it.</summary>
    Public Shared Function Comparar(dbA As SL.__DB, dbB As SL.__DB, Optional anadirColumnas As Boolean = False) As List(Of String)
        ' Table names come from Info.Tablas and are sorted, so each group of output lines comes
        ' out in name order.
        Dim nombres = Function(db As SL.__DB) db.Info.Tablas().AsEnumerable.Select(Function(r) r("TABLE_NAME").ToString).OrderBy(Function(n) n).ToList
        Dim tablasA = nombres(dbA), tablasB = nombres(dbB)
        Dim lineas As New List(Of String)
        ' Names are matched ignoring case, so Clientes in A and CLIENTES in B count as one table
        ' that both databases have.
        For Each t In tablasA.Except(tablasB, StringComparer.OrdinalIgnoreCase)
            lineas.Add("Tabla sólo en A: " & t)
        Next
        For Each t In tablasB.Except(tablasA, StringComparer.OrdinalIgnoreCase)
            lineas.Add("Tabla sólo en B: " & t)
        Next
        ' Intersect yields the name as spelled in A, and that one name is passed for both sides of
        ' the column comparison.
        For Each t In tablasA.Intersect(tablasB, StringComparer.OrdinalIgnoreCase)
            Dim faltan As String = "", sobran As String = ""
            ' The strings are read only when __CompararCampos returns False; faltan is multi-line
            ' text, so it goes under its heading after a line break.
            If Not SL.__DB.__CompararCampos(dbA, dbB, t, t, anadirColumnas, Nothing, False, False, faltan, sobran) Then
                If faltan <> "" Then lineas.Add("Tabla " & t & ", columnas que faltan en B" & If(anadirColumnas, " (añadidas)", "") & ":" & vbCrLf & faltan.TrimEnd)
                If sobran <> "" Then lineas.Add("Tabla " & t & ", columnas sólo en B: " & sobran)
            End If
        Next
        ' An empty result still gets one line, so the text box never comes back blank.
        If lineas.Count = 0 Then lineas.Add("Las dos bases de datos tienen las mismas tablas y columnas")
        Return lineas
    End Function

End Class
