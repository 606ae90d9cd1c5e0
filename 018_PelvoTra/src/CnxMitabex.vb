''' <summary>
''' The mailbox ("buzón") that another program fills with sales documents for A3: tables of its
''' database whose columns are named as in the Excel import (__Importacion: TIPO, CIF, FECHA,
''' REFERENCIA, IMPORTE, CAB_, CLI_, LIN_, LINF_ ...): BUZON_FACTURAS, BUZON_ALBARANES, and
''' BUZON_CLIENTES with the fields of A3's customer record. What is imported leaves the mailbox;
''' the rows that fail stay in it. FBuzonFraImportar runs it.
''' </summary>
Public Class CnxMitabex

    Private ReadOnly _nxe As __NE

    Public Sub New(nxe As __NE)
        _nxe = nxe
    End Sub

    ''' <summary>Creates the customers of the mailbox that A3 lacks (and, with actualizar, updates the others); how many.</summary>
    Public Function BuzonImportarTerceros(db As SW.__DB, actualizar As Boolean, mostrarError As Boolean) As Integer
        Dim dt As DataTable = db.DataTable("SELECT * FROM BUZON_CLIENTES")
        If dt Is Nothing Then Return 0
        Dim campos() As String = dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper).ToArray
        Dim n As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim valores() As String = r.ItemArray.Select(Function(v) v.ToString).ToArray
            Dim cod As String = r("CODCLI").ToString
            If cod <> "" AndAlso _nxe.StrNax.ClienteExiste(cod) Then
                If Not actualizar Then Continue For
                Dim cli = _nxe.StrNax.ClienteBuscar(cod)
                If _nxe.StrNax.ClienteActualizar(cli, campos, valores, mostrarError) Then n += 1
                cli.Acabar()
            ElseIf _nxe.StrNax.ClienteNuevo_s(campos, valores) <> "" Then
                n += 1
            End If
        Next
        db.EjecutarSql("DELETE FROM BUZON_CLIENTES")
        _nxe.ActualizarCache()
        Return n
    End Function

    Public Function BuzonImportarFacturas(db As SW.__DB, infoLineas As Boolean, pb As ToolStripProgressBar, info As ToolStripStatusLabel) As Integer
        Return Importar(db, "BUZON_FACTURAS", infoLineas, pb, info)
    End Function

    Public Function BuzonImportarAlbV(db As SW.__DB, pb As ToolStripProgressBar, info As ToolStripStatusLabel) As Integer
        Return Importar(db, "BUZON_ALBARANES", False, pb, info)
    End Function

    ''' <summary>Imports the mailbox table as pasted rows; with infoLineas, lists each row's values afterwards.</summary>
    Private Function Importar(db As SW.__DB, tabla As String, infoLineas As Boolean, pb As ToolStripProgressBar, info As ToolStripStatusLabel) As Integer
        Dim dt As DataTable = db.DataTable("SELECT * FROM " & tabla)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then info.Text = "0" : Return 0
        Dim campos() As String = dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray
        Dim filas = dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(vbTab, r.ItemArray.Select(Function(v) v.ToString))).ToList
        pb.Maximum = filas.Count : pb.Value = 0

        Dim fallos As Integer = 0, sinProcesar As String = ""
        Dim n As Integer = New __Importacion(_nxe, String.Join(vbTab, campos), String.Join(vbCrLf, filas)).Procesar(fallos, sinProcesar)
        pb.Value = filas.Count
        db.EjecutarSql("DELETE FROM " & tabla)
        For Each l As String In sinProcesar.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            db.NuevoRegistro(tabla, campos, l.Split(vbTab))
        Next
        info.Text = n & " / " & fallos & " fallos"

        If infoLineas Then
            Dim f As New FListaMensajes
            For Each r As DataRow In dt.Rows
                f.NuevaLinea(String.Join("  ", campos.Select(Function(c) c & "=" & r(c).ToString)))
            Next
            f.ShowDialog()
        End If
        Return n
    End Function

End Class
