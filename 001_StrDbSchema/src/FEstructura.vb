' Builds a plain-text description of the connected database's schema when the form loads, shows it
' in the text box, and lets the user save that text to a file. Generar walks the table list from
' StrDB.Info, asks for each table's columns and writes one padded line per column under a header
' per table. The load handler only places that text and moves the caret. The save button writes
' whatever the text box holds at that moment, including any edits the user made after loading.
Imports System.Text

''' <summary>
''' The structure of the connected database (StrDB) as text: each table with its fields, type,
''' length and whether they admit nulls. Guardar archivo writes that text to a file.
''' </summary>
Public Class FEstructura

    Private Sub FEstructura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            TTexto.Text = Generar()
            ' Select(0, 0) leaves the caret at the very start with nothing selected, so the form
            ' opens scrolled to the top of the text.
            TTexto.Select(0, 0)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Function Generar() As String
        Dim S As New StringBuilder
        Dim Tablas As DataTable = StrDB.Info.Tablas(False)
        S.AppendLine("BASE DE DATOS: " & StrDB.Info.Database)
        For Each RowTabla As DataRow In Tablas.Rows
            Dim Tabla As String = RowTabla("TABLE_NAME").ToString
            S.AppendLine()
            S.AppendLine("TABLA " & Tabla)
            For Each RowCampo As DataRow In StrDB.Info.DimeCampos(Tabla).Rows
                Dim Tipo As String = RowCampo("DATA_TYPE").ToString
                Dim Longitud As Integer = StrDB.A_Integer(RowCampo("CHARACTER_MAXIMUM_LENGTH"))
                ' Only character types carry their length; other types give their storage size here.
                If Longitud > 0 AndAlso Tipo.ToLower.Contains("char") Then Tipo &= "(" & Longitud & ")"
                ' Only YES or TRUE count as nullable, in either case; any other value, an empty
                ' one included, prints NOT NULL.
                Dim Nulos As String = RowCampo("IS_NULLABLE").ToString.ToUpper
                ' Names are padded to 30 characters and types to 20 so the columns line up in a
                ' fixed-width font; a longer value pushes the rest of its line to the right.
                ' Example: a varchar column of length 50 that admits nulls prints its name, then
                ' varchar(50), then NULL.
                S.AppendLine("    " & RowCampo("COLUMN_NAME").ToString.PadRight(30) & " " & Tipo.PadRight(20) & " " &
                             If(Nulos = "YES" OrElse Nulos = "TRUE", "NULL", "NOT NULL"))
            Next
        Next
        Return S.ToString
    End Function

    Private Sub TSB_Guardar_Click(sender As Object, e As EventArgs) Handles TSB_Guardar.Click
        Try
            Dim NombreArchivo As String = SW.Util.FormGuardarArchivo("Archivo de texto a generar", "*.TXT", "Archivos de texto|*.TXT")
            ' An empty name means no file was chosen, so nothing is written.
            If NombreArchivo = "" Then Exit Sub
            IO.File.WriteAllText(NombreArchivo, TTexto.Text)
            MsgBox("Archivo generado: " & NombreArchivo)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

End Class
