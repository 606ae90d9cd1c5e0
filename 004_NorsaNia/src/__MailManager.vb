' Sets up the mail helpers on one shared connection and declares the four mail tables the
' application expects. Each helper property builds its object from the connection given to the
' constructor. Structure checking runs through a shared function, so any database object can use
' it. That function opens the connection and describes UT_MailSmtp, UT_MailFirmas, UT_MailUsuarios
' and UT_Mail column by column into an SL.__Estructura. It then hands that description, with the
' same log list, to the database object's own ComprobarEstructura.
Imports NorsaNia.__Conexion

Public Class __MailManager

    ''' <summary>
    ''' Connection given at construction; the three helpers and the db property all use it, and db
    ''' reads it on every access, so it must be set before structure checking runs.
    ''' </summary>
    Private _cnx As __Conexion

    Sub New(cnx_ As __Conexion)
        _cnx = cnx_
    End Sub


    ''' <summary>
    ''' Firmas, Smtp and MailUsuarios each build their helper on first read and return that same
    ''' instance afterwards, so all callers of one manager share three objects bound to _cnx.
    ''' </summary>
    Private _Firmas As __MailFirmas
    Public ReadOnly Property Firmas As __MailFirmas
        Get
            If _Firmas Is Nothing Then _Firmas = New __MailFirmas(_cnx)
            Return _Firmas
        End Get
    End Property

    Private _SMTP As __MailSMTP
    Public ReadOnly Property Smtp As __MailSMTP
        Get
            If _SMTP Is Nothing Then _SMTP = New __MailSMTP(_cnx)
            Return _SMTP
        End Get
    End Property

    Private _MailUsuarios As __MailUsuarios
    Public ReadOnly Property MailUsuarios As __MailUsuarios
        Get
            If _MailUsuarios Is Nothing Then _MailUsuarios = New __MailUsuarios(_cnx)
            Return _MailUsuarios
        End Get
    End Property

    ''' <summary>
    ''' Asks the connection for the principal database on every access instead of caching it, so the
    ''' instance check uses whatever object the connection returns at that moment.
    ''' </summary>
    Private ReadOnly Property db As SW.__DB
        Get
            Return _cnx.Db(__Conexion.BasesDeDatos.Principal)
        End Get
    End Property

    ''' <summary>
    ''' Instance entry point that passes the principal database to the shared check; listaLog may be
    ''' Nothing, in which case a connection failure is shown in a message box instead of the list.
    ''' </summary>
    Public Function ComprobarEstructura(ByVal listaLog As System.Windows.Forms.ListBox) As Boolean
        Return __ComprobarEstructura(db, listaLog)
    End Function

    ''' <summary>
    ''' Returns False without building anything when db is Nothing or Conectar returns False;
    ''' otherwise the result is what db.ComprobarEstructura reports. Any exception is shown through
    ''' SW.Util.MostrarError and yields False, including one from Conectar or from building the
    ''' description.
    ''' </summary>
    Public Shared Function __ComprobarEstructura(ByVal db As SW.__DB, ByVal listaLog As System.Windows.Forms.ListBox) As Boolean
        Try
            ' OrElse keeps Conectar from being called on Nothing.
            If db Is Nothing OrElse Not db.Conectar() Then
                Dim txt As String = "No se ha podido conectar con la base de datos"
                If listaLog Is Nothing Then
                    MsgBox(txt)
                Else
                    listaLog.Items.Add(txt)
                End If
                Return False
            End If

            Dim estructura As New SL.__Estructura
            Dim tipoConexion As SL.__DB.TiposConexion = db.TipoConexion
            ' The schema stays empty except for SQL Server, where it becomes dbo; the same value
            ' is used for all four tables.
            Dim esquema As String = ""

            'Específico de BBDD
            If esquema = "" AndAlso tipoConexion = SL.__DB.TiposConexion.SQLServer Then esquema = "dbo"

            Dim t As SL.__Estructura.EstructuraTabla
            ' Passed to every IncrementarTablas call and set back to Nothing before each later
            ' table, so no table starts from what the previous call left in it.
            Dim extra As String() = Nothing

            ' Each table is named with its key column, then its columns are added in order. In
            ' every table the key column is the only one whose first and third Boolean arguments
            ' are True, and the second Boolean is True for every column here.
            t = estructura.IncrementarTablas(db.Info.Database, esquema, "UT_MailSmtp", "IdSmtp", "", extra, "")
            t.IncrementarCampos(tipoConexion, "IdSmtp", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Email", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Servidor", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Puerto", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_SSL", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Anonimo", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_AutenticacionRed", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Usuario", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Password", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            ' The last seven columns, UsuarioCrea through Observaciones, recur with identical
            ' types and sizes at the end of every table: three 20-character VARCHAR user columns,
            ' each followed by a DATETIME, then a TEXT column.
            t.IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

            extra = Nothing
            ' Its Usuario column is 200 characters wide, unlike the 20-character audit user
            ' columns at the end.
            t = estructura.IncrementarTablas(db.Info.Database, esquema, "UT_MailFirmas", "IdFirma", "", extra, "")
            t.IncrementarCampos(tipoConexion, "IdFirma", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Nombre", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Usuario", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Firma", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Html", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

            extra = Nothing
            t = estructura.IncrementarTablas(db.Info.Database, esquema, "UT_MailUsuarios", "IdMailUsu", "", extra, "")
            t.IncrementarCampos(tipoConexion, "IdMailUsu", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Usuario", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            ' Same name and INT type as the key of UT_MailSmtp; UT_Mail also has an IdSmtp column.
            t.IncrementarCampos(tipoConexion, "IdSmtp", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Maestro", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

            extra = Nothing
            t = estructura.IncrementarTablas(db.Info.Database, esquema, "UT_Mail", "IdMail", "", extra, "")
            t.IncrementarCampos(tipoConexion, "IdMail", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
            ' Mail is the only column in the file whose fourth Boolean argument is True; it is 15
            ' characters, the same width as Informe.
            t.IncrementarCampos(tipoConexion, "Mail", "VARCHAR", 15, 0, 0, False, "", True, False, True, "", "", "")
            t.IncrementarCampos(tipoConexion, "Descripcion", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SelectSql", "text", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "RutaDocumento", "VARCHAR", 250, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "BorrarSiExiste", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "BorrarTrasEnvio", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Informe", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Condicion", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UpdateSql_OK", "text", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UpdateSql_KO", "text", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "EjecutarTrasEnvio", "VARCHAR", 250, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "ArchivoLog", "VARCHAR", 250, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Mail_De", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Mail_Para", "text", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Mail_CC", "text", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Mail_CCO", "text", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Mail_Asunto", "varchar", 250, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Mail_Cuerpo", "text", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Html", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UnCorreoPorDestinatario", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            ' UT_Mail carries its own IdSmtp and a subset of the SMTP_* columns, without
            ' SMTP_Email or SMTP_AutenticacionRed, with the same types and sizes as in
            ' UT_MailSmtp.
            t.IncrementarCampos(tipoConexion, "IdSmtp", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Servidor", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Puerto", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_SSL", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Anonimo", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Usuario", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "SMTP_Password", "VARCHAR", 200, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "PROG_Desde", "datetime", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "PROG_Hasta", "datetime", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "PROG_MinutosIntervalo", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "PROG_Ultima", "datetime", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "PROG_UltimaOK", "datetime", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "PROG_Siguiente", "datetime", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Enviados", "int", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioCrea", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaCrea", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioAnulacion", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "UsuarioModifica", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "FechaModifica", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
            t.IncrementarCampos(tipoConexion, "Observaciones", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")

            ' The complete four-table description goes over in a single call together with the log
            ' list, and its Boolean becomes this function's result.
            __ComprobarEstructura = db.ComprobarEstructura(estructura, listaLog)
        Catch ex As Exception
            ' The error is shown with an empty extra text and is not added to listaLog, even when
            ' one was supplied.
            SW.Util.MostrarError(ex, "")
            __ComprobarEstructura = False
        End Try
    End Function
End Class
