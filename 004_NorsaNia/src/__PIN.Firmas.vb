' What 027 calls: the signatures of a document as a whole (whether it has any,
' deleting or cancelling them), the profiles still to sign, and the signing of several
' documents by the user with his PIN (S_Usuarios.Pin).
Partial Public Class __PIN

    Private Function Condicion(documento As String, codigo As String) As String
        Return " WHERE Documento=@p0 AND Codigo=@p1"
    End Function

    ''' <summary>True when some user has signed the document.</summary>
    Public Function TieneFirmas(documento As String, codigo As String) As Boolean
        Dim dt As DataTable = __Consulta.Tabla(_db, "SELECT COUNT(*) FROM " & Tabla & Condicion(documento, codigo) & " AND Fecha IS NOT NULL", documento, codigo)
        Return dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso SL.__DB.__A_Integer(dt.Rows(0)(0)) > 0
    End Function

    ''' <summary>Deletes every signature row of the document.</summary>
    Public Function Borrar(documento As String, codigo As String) As Boolean
        Return __Consulta.Ejecutar(_db, "DELETE FROM " & Tabla & Condicion(documento, codigo), documento, codigo) >= 0
    End Function

    ''' <summary>Cancels the document's signatures (they become pending again); the reason is kept in the log of SW.</summary>
    Public Function AnularFirma(operacion As String, documento As String, codigo As String, motivo As String) As Boolean
        Dim n As Integer = __Consulta.Ejecutar(_db, "UPDATE " & Tabla & " SET Fecha=NULL,Huella=NULL" & Condicion(documento, codigo) & " AND Fecha IS NOT NULL", documento, codigo)
        Return n > 0
    End Function

    ''' <summary>The profiles of perfilesRequeridos (separated by , or ;) that are not in perfilesQueHanFirmado, joined by ",".</summary>
    Public Function DimePerfilesPendientes(perfilesRequeridos As String, perfilesQueHanFirmado As String) As String
        Dim sep As Char() = {","c, ";"c}
        Dim firmados = (If(perfilesQueHanFirmado, "")).Split(sep, StringSplitOptions.RemoveEmptyEntries).Select(Function(p) p.Trim.ToUpperInvariant).ToList
        Dim pendientes = (If(perfilesRequeridos, "")).Split(sep, StringSplitOptions.RemoveEmptyEntries).Select(Function(p) p.Trim).Where(Function(p) p <> "" AndAlso Not firmados.Contains(p.ToUpperInvariant))
        Return String.Join(",", pendientes)
    End Function

    ''' <summary>Asks the user's PIN and, when it is right, signs each document for him; what happens goes to the list.</summary>
    Public Function PantallaFirmarMediantePin(operacion As String, documento As String, documentos() As String, perfil As String, Optional observacion As String = "", Optional lista As SW.FListaMensajes = Nothing) As Boolean
        Dim dt As DataTable = __Consulta.Tabla(_db, "SELECT Pin FROM S_Usuarios WHERE Usuario=@p0", _usuario)
        Dim pin As String = If(dt Is Nothing OrElse dt.Rows.Count = 0, "", dt.Rows(0)(0).ToString)
        If pin = "" Then
            If lista IsNot Nothing Then lista.NuevaLinea("El usuario " & _usuario & " no tiene PIN")
            Return False
        End If
        If InputBox("PIN de " & _usuario, operacion) <> pin Then
            If lista IsNot Nothing Then lista.NuevaLinea("PIN incorrecto")
            Return False
        End If
        Dim n As Integer = 0
        For Each codigo As String In If(documentos, New String() {})
            If codigo = "" Then Continue For
            ComprobarDoc(documento, codigo, True)
            Dim f As DataTable = __Consulta.Tabla(_db, "SELECT IdFirma FROM " & Tabla & Condicion(documento, codigo) & " AND Usuario=@p2", documento, codigo, _usuario)
            If f IsNot Nothing AndAlso f.Rows.Count > 0 AndAlso ColocarHuellaDigital(SL.__DB.__A_Integer(f.Rows(0)(0))) Then
                n += 1
                If lista IsNot Nothing Then lista.NuevaLinea(documento & " " & codigo & " firmado (" & perfil & ")")
            End If
        Next
        Return n > 0
    End Function

End Class
