''' <summary>
''' Rounds the values of a numeric column of a table of z_DB to the decimals chosen
''' (UPDATE ... SET c = ROUND(c, n) on the rows whose value changes).
''' </summary>
Public Class FRedondeo

    ''' <summary>
    ''' Set by the caller before the window loads; when it is Nothing, Load disables BAplicar and
    ''' fills no tables.
    ''' </summary>
    Public z_DB As SW.__DB

    ''' <summary>
    ''' Matched as prefixes of the lowercased DATA_TYPE, so a type written as decimal(18,4) also
    ''' qualifies; integer types are never offered.
    ''' </summary>
    Private Shared ReadOnly TiposNumericos() As String = {"decimal", "numeric", "float", "real", "money", "smallmoney", "double"}

    Private Sub FRedondeo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If z_DB Is Nothing Then
                LInfo.Text = "Sin conexión: seleccione una base de datos"
                BAplicar.Enabled = False
                Exit Sub
            End If
            Dim dt As DataTable = z_DB.Info.Tablas()
            If dt IsNot Nothing Then
                ' An empty filter with TABLE_NAME as the sort returns every row, ordered by name.
                For Each r As DataRow In dt.Select("", "TABLE_NAME")
                    CoTabla.Items.Add(r("TABLE_NAME").ToString)
                Next
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub CoTabla_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTabla.SelectedIndexChanged
        Try
            ' Cleared first so the columns of the previously chosen table never stay in the list.
            CoCampo.Items.Clear()
            Dim dt As DataTable = z_DB.Info.DimeCampos(CoTabla.Text)
            If dt Is Nothing Then Exit Sub
            For Each r As DataRow In dt.Rows
                If TiposNumericos.Any(Function(t) r("DATA_TYPE").ToString.ToLower.StartsWith(t)) Then CoCampo.Items.Add(r("COLUMN_NAME").ToString)
            Next
            LInfo.Text = CoCampo.Items.Count & " campos con decimales"
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BAplicar_Click(sender As Object, e As EventArgs) Handles BAplicar.Click
        Try
            If CoTabla.Text = "" OrElse CoCampo.Text = "" Then
                SW.Util.DarMensaje("Seleccione la tabla y el campo")
                Exit Sub
            End If
            If MsgBox("¿Redondear " & CoTabla.Text & "." & CoCampo.Text & " a " & NDecimales.Value & " decimales?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            LInfo.Text = Redondear(z_DB, CoTabla.Text, CoCampo.Text, CInt(NDecimales.Value)) & " registros redondeados"
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>Rounds the column to that many decimals; returns the rows changed.</summary>
    Public Shared Function Redondear(db As SL.__DB, tabla As String, campo As String, decimales As Integer) As Integer
        ' The decimals travel as parameter {0}, while the table and column names are joined into
        ' the text. The WHERE keeps only rows whose value changes, so the count leaves out values
        ' already rounded: with 2 decimals 3.456 becomes 3.46 and 3.45 is skipped. Rows holding
        ' NULL fail the comparison and are left alone.
        Return db.EjecutarSqlParametros("UPDATE " & tabla & " SET " & campo & " = ROUND(" & campo & ", {0}) WHERE " & campo & " <> ROUND(" & campo & ", {0})", {decimales})
    End Function

End Class
