' Runs one action given as text with a type prefix such as SQL:, MSG:, SHELL:, LIST:, OPEN: or
' SINCRO:. The constructor only stores the text, an optional database and an optional data row.
' Ejecutar first fills ##field## placeholders from that row, then picks a branch by prefix, strips
' the prefix and runs the rest. The returned value differs by branch, and text without a known
' prefix is either launched as a program or rejected with an exception.
Imports SW
Imports SL
Imports DorraLor

Public Class __Accion
    Private _accion As String
    Private _db As SW.__DB
    Private _dr_Datos As DataRow
    Private _porDefectoEjecutarShell As Boolean

    ''' <summary>
    ''' Shows the list of supported prefixes to the user. It never returns a value explicitly, so
    ''' its Boolean result is always False.
    ''' </summary>
    Public Shared Function MensajesConTiposDeAccion() As Boolean

        Dim Mensaje As String = "Tipos de acción a ejecutar:"
        Mensaje &= vbNewLine & vbNewLine & "· SQL:Instrucción SQL"
        Mensaje &= vbNewLine & vbNewLine & "· MSG:Mensaje"
        Mensaje &= vbNewLine & vbNewLine & "· SHELL:Programa"
        Mensaje &= vbNewLine & vbNewLine & "· SHELL_MIN:Programa"
        Mensaje &= vbNewLine & vbNewLine & "· SHELL_MAX:Programa"
        Mensaje &= vbNewLine & vbNewLine & "· SHELL_HIDE:Programa"
        Mensaje &= vbNewLine & vbNewLine & "· LIST:Instrucción SQL"
        Mensaje &= vbNewLine & vbNewLine & "· OPEN:Archivo"
        Mensaje &= vbNewLine & vbNewLine & "· SINCRO:Plantilla Condicion"

        MsgBox(Mensaje)

    End Function


    ''' <summary>
    ''' Declared without a return type, so it returns Object: the SQL call's result, the message
    ''' text, the process ID from Shell, the LIST query, or 1/0 for OPEN and SINCRO. It returns
    ''' Nothing when the text is empty or when SQL or LIST has no database. Each branch overwrites
    ''' _accion with the text after the prefix, so calling it again on the same instance works on
    ''' the stripped text.
    ''' </summary>
    Public Function Ejecutar()

        If _accion = "" Then Exit Function

        ' Sustituir los campos de la tabla (sql) indicada entre dobles almohadillas

        If Not _dr_Datos Is Nothing Then
            Datos.ReemplazarCamposEntreTexto(_accion, _dr_Datos, SL.__DB.TiposConexion.SQLServer, "##", "##", False)
        End If

        ' Prefix checks are case sensitive. 'SQL:' is 4 characters, so Length > 3 only guarantees
        ' that Substring(0, 4) cannot fail; 'sql:' would fall through to the final branch.
        If _accion.Length > 3 AndAlso _accion.Substring(0, 4) = "SQL:" Then
            If _db Is Nothing Then Exit Function
            _accion = _accion.Substring(4)
            Return _db.EjecutarSql(_accion, False)
        ElseIf _accion.Length > 3 AndAlso _accion.Substring(0, 4) = "MSG:" Then
            _accion = _accion.Substring(4)
            MsgBox(_accion)
            Return _accion
        ElseIf _accion.Length > 6 AndAlso _accion.Substring(0, 6) = "SHELL:" Then

            ' SHELL:programa
            ' -----------------------------------------------------------------------------------------------
            _accion = _accion.Substring(6)
            ' Shell does not wait for the program; it returns the new process ID at once.
            Dim Lanzamiento As Integer = Shell(_accion, AppWinStyle.NormalFocus, False, -1)
            Return Lanzamiento

        ElseIf _accion.Length > 10 AndAlso _accion.Substring(0, 10) = "SHELL_MIN:" Then

            ' SHELL_MIN:programa
            ' -----------------------------------------------------------------------------------------------
            _accion = _accion.Substring(10)
            Dim Lanzamiento As Integer = Shell(_accion, AppWinStyle.MinimizedNoFocus, False, -1)
            Return Lanzamiento

        ElseIf _accion.Length > 10 AndAlso _accion.Substring(0, 10) = "SHELL_MAX:" Then

            ' SHELL_MAX:programa
            ' -----------------------------------------------------------------------------------------------
            _accion = _accion.Substring(10)
            Dim Lanzamiento As Integer = Shell(_accion, AppWinStyle.MaximizedFocus, False, -1)
            Return Lanzamiento

        ElseIf _accion.Length > 11 AndAlso _accion.Substring(0, 11) = "SHELL_HIDE:" Then

            ' SHELL_HIDE:programa
            ' -----------------------------------------------------------------------------------------------
            _accion = _accion.Substring(11)
            ' 'SHELL_HIDE:' is 11 characters, one more than the MIN and MAX prefixes, hence its
            ' own length and Substring offsets; the program runs with no visible window.
            Dim Lanzamiento As Integer = Shell(_accion, AppWinStyle.Hide, False, -1)
            Return Lanzamiento

        ElseIf _accion.Length > 5 AndAlso _accion.Substring(0, 5) = "LIST:" Then

            ' LIST:instruccion sql
            ' -----------------------------------------------------------------------------------------------
            If _db Is Nothing Then Exit Function
            _accion = _accion.Substring(5)
            ' The remaining text is given as the query for a grid listing titled 'Lista' on the
            ' same database.
            XtraGridManager.MostrarGrid_Listado("Lista", _accion, "", _db, "", "", "", False, Nothing)
            Return _accion

        ElseIf _accion.Length > 5 AndAlso _accion.Substring(0, 5) = "OPEN:" Then

            ' OPEN:archivo
            ' -----------------------------------------------------------------------------------------------
            _accion = _accion.Substring(5)
            ' The file is opened with the 'open' verb. The Boolean outcome becomes 1 or 0, so OPEN
            ' and SINCRO report success the same way.
            Dim Abrir As Boolean = SW.Sistema.EjecutarArchivo(_accion, "", "", ProcessWindowStyle.Normal, "open", 0)
            If Abrir = True Then Return 1 Else Return 0

        ElseIf _accion.Length > 7 AndAlso _accion.Substring(0, 7) = "SINCRO:" Then

            ' SINCRO:plantilla + condicion
            ' -----------------------------------------------------------------------------------------------
            _accion = _accion.Substring(7)
            ' Datos.VCad takes the template value from the text, while the whole remainder is
            ' still passed on below alongside it.
            Dim Plantilla As String = Datos.VCad(_accion, "")

            Dim ClsS As New ClSincro

            Dim MensajeError As String = ""

            ' Runs the template against the action's database, with Nothing as the second database
            ' argument.
            Dim Traspasar As Boolean = ClsS.EjecutarPlantilla(_db, Nothing,
                Plantilla, _accion, "",
                MensajeError)

            If Traspasar = True Then Return 1 Else Return 0

        Else
            ' The fallback runs the whole text, with placeholders already filled, as a program
            ' only when the constructor enabled it; otherwise an unknown prefix ends in an
            ' exception that names the text.
            If _porDefectoEjecutarShell = True Then
                Dim Lanzamiento As Integer = Shell(_accion, AppWinStyle.NormalFocus, False, -1)
                Return Lanzamiento
            End If

            Throw New Exception("Acción mal definida: " & _accion)

        End If

    End Function

    ''' <summary>
    ''' Nothing runs here; all values are kept for Ejecutar. db_ and dr_Datos_ may stay Nothing when
    ''' the action needs neither a database nor field substitution.
    ''' </summary>
    Public Sub New(ByVal accion_ As String, Optional ByVal db_ As SW.__DB = Nothing, Optional ByVal dr_Datos_ As DataRow = Nothing,
                   Optional ByVal porDefectoEjecutarShell_ As Boolean = False)

        _accion = accion_
        _db = db_
        _dr_Datos = dr_Datos_
        _porDefectoEjecutarShell = porDefectoEjecutarShell_

    End Sub

End Class
