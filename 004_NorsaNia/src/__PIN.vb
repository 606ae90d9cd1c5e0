Imports System.Security.Cryptography

''' <summary>
''' Signatures of documents by users (S_PIN): a signature row per document and user, signed by
''' setting its digital fingerprint, a hash of the row's data that later tells whether the row
''' was changed after it was signed.
''' </summary>
Public Class __PIN

    Private ReadOnly _db As SW.__DB
    Private ReadOnly _usuario As String
    Public Property Tabla As String = "S_PIN"

    Public Sub New(db_ As SW.__DB, usuario_ As String)
        _db = db_
        _usuario = If(usuario_, "")
    End Sub

    Public Shared Function __ComprobarEstructuraPin(db As SW.__DB, Optional tabla As String = "S_PIN") As Boolean
        Dim est As New SL.__Estructura
        Dim tc = db.TipoConexion
        Dim t = est.IncrementarTablas(db.Info.Database, If(tc = SL.__DB.TiposConexion.SqlServer, "dbo", ""), tabla, "IdFirma", "", Nothing, "")
        t.IncrementarCampos(tc, "IdFirma", "INT", 0, 0, 0, True, "", False, True, False, "", "", "")
        t.IncrementarCampos(tc, "Documento", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
        t.IncrementarCampos(tc, "Codigo", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
        t.IncrementarCampos(tc, "Usuario", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
        t.IncrementarCampos(tc, "Fecha", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
        t.IncrementarCampos(tc, "Huella", "VARCHAR", 64, 0, 0, False, "", True, False, False, "", "", "")
        Dim errores As String() = {""}
        Return est.ComprobarEstructura(db, errores)
    End Function

    ''' <summary>Makes sure the user has a signature row for a document (a pending one is created when asked). True when it exists. perfilesQueHanFirmado gets the profiles of the users who have signed it, joined by ",".</summary>
    Public Function ComprobarDoc(documento As String, codigo As String, Optional crearSiNoExiste As Boolean = True, Optional ByRef perfilesQueHanFirmado As String = "") As Boolean
        Dim p As DataTable = __Consulta.Tabla(_db, "SELECT DISTINCT U.Perfil FROM " & Tabla & " F JOIN S_Usuarios U ON U.Usuario=F.Usuario WHERE F.Documento=@p0 AND F.Codigo=@p1 AND F.Fecha IS NOT NULL", documento, codigo)
        perfilesQueHanFirmado = If(p Is Nothing, "", String.Join(",", p.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)))
        Dim dt As DataTable = __Consulta.Tabla(_db, "SELECT IdFirma FROM " & Tabla & " WHERE Documento=@p0 AND Codigo=@p1 AND Usuario=@p2", documento, codigo, _usuario)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then Return True
        If Not crearSiNoExiste Then Return False
        Return _db.NuevoRegistro(Tabla, {"Documento", "Codigo", "Usuario"}, {documento, codigo, _usuario}) <> 0
    End Function

    Private Function Fila(idFirma As Integer) As DataRow
        Dim dt As DataTable = __Consulta.Tabla(_db, "SELECT * FROM " & Tabla & " WHERE IdFirma=@p0", idFirma)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>The fingerprint of a signature row: SHA-256 of its id, document, code, user and date.</summary>
    Private Shared Function Huella(r As DataRow) As String
        Dim f As String = If(IsDate(r("Fecha")), CDate(r("Fecha")).ToString("yyyyMMddHHmmss"), "")
        Dim datos As String = String.Join("|", r("IdFirma").ToString, r("Documento").ToString, r("Codigo").ToString, r("Usuario").ToString.ToUpperInvariant, f)
        Using sha As SHA256 = SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(datos))).Replace("-", "")
        End Using
    End Function

    ''' <summary>Signs a pending row of the user: dates it and stores its fingerprint. False for another user's row.</summary>
    Public Function ColocarHuellaDigital(idFirma As Integer) As Boolean
        Dim r As DataRow = Fila(idFirma)
        If r Is Nothing OrElse Not String.Equals(r("Usuario").ToString, _usuario, StringComparison.OrdinalIgnoreCase) Then Return False
        Dim fecha As New Date(Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second)
        r("Fecha") = fecha
        Return __Consulta.Ejecutar(_db, "UPDATE " & Tabla & " SET Fecha=@p0,Huella=@p1 WHERE IdFirma=@p2", fecha, Huella(r), idFirma) > 0
    End Function

    ''' <summary>True when the row is signed and unchanged since.</summary>
    Public Function ComprobarHuellaDigital(idFirma As Integer) As Boolean
        Dim r As DataRow = Fila(idFirma)
        If r Is Nothing OrElse IsDBNull(r("Huella")) Then Return False
        Return r("Huella").ToString = Huella(r)
    End Function

End Class
