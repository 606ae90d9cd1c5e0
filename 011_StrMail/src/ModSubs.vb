' Entry point for unattended or interactive use: it reads the dictionary path and two connection
' settings from configuration, opens both databases and wraps them in one connection for a
' __StrMailManager. Each numeric command-line argument is run as a mail id through
' manager.Mails.Ejecutar. When there is none, the main form opens modally, and the process ends
' either way.
Imports NorsaNia
Imports SL
Imports SW
Imports StrExtensiones

Module ModSubs

    Public Sub main()
        Dim ArchivoDiccionario As String
        Dim ArchivoConexionSistema As String
        Dim ArchivoConexionDB As String

        ArchivoDiccionario = SL.Sistema.Archivo.Configuracion.LeerParametro("ArchivoDiccionario")
        ArchivoConexionSistema = SL.Sistema.Archivo.Configuracion.LeerParametro("ConexionSistema")
        ArchivoConexionDB = SL.Sistema.Archivo.Configuracion.LeerParametro("ConexionDB")

        ' The dictionary path may contain %App%, which becomes the executable's folder, so
        ' "%App%\dic.xml" resolves beside the program.
        ArchivoDiccionario = ArchivoDiccionario.Replace("%App%", My.Application.Info.DirectoryPath)

        Dim Diccionario As New SW.__Diccionario
        Diccionario.Leer(ArchivoDiccionario)
        Dim dbSistema As New SW.__DB(SL.__DB.TiposConexion.SqlServer, ArchivoConexionSistema, "StrTrazabilidad", Nothing)
        Dim DB As New SW.__DB(SL.__DB.TiposConexion.SqlServer, ArchivoConexionDB, "SCIC", Diccionario)

        Dim dbMaestro As String
        dbMaestro = dbSistema.Info.Database & ".." & "G_Maestros"

        Dim Cnx As New NorsaNia.__Conexion(DB, Nothing, dbSistema, Nothing, "", __Listados.__EstructuraListadosStrTrazabilidad())

        Dim manager As New __StrMailManager(Cnx)

        Dim i As Integer = 0

        For Each comando As String In My.Application.CommandLineArgs
            If comando <> "" Then
                ' Empty and non-numeric arguments are skipped and not counted, so "abc" alone
                ' still opens the form.
                If IsNumeric(comando) Then
                    i = i + 1
                    manager.Mails.Ejecutar(CInt(comando))
                End If
            End If
        Next

        If i = 0 Then
            Dim f As New FMain(manager)
            f.ShowDialog()
        End If

        End
    End Sub


End Module
