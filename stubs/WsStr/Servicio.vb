' Stand-in for the WS_STR web service (a server, not rebuilt): the SOAP 1.1 service that 027's
' Pocket PC link (FPocketPc, timer task POCKET) calls through its proxy WS_StrDatos to reach the
' salesmen's database. It answers the four calls the program makes, each running the SQL it is
' given on the SQL Server stand-in, in the database the call's connection string names
' (Database=str → str.db in the data folder): HelloWorld; STRDB_DimeRegistros, the rows as text
' (fields by tab, rows by line feed); STRDB_DimeDT, the rows as a DataTable; STRDB_EjecutarSql, the
' number of rows touched, or the error's text. WsStr.exe [port] [data folder]: port 8091 by
' default (the program's setting StrTrazabilidad_WS_STR_WS_StrDatos), data folder "data" beside
' it. It says where it listens on its first line of output.
Imports System.Xml

Public Module Programa

    Private Const Tns As String = "http://tempuri.org/"

    Public Sub Main(args As String())
        Dim puerto As Integer = If(args.Length > 0, CInt(args(0)), 8091)
        If args.Length > 1 Then
            ' The SQL Server stand-in reads its data folder from this appSetting of the .config.
            Dim cfg = Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.None)
            cfg.AppSettings.Settings.Remove("SqlServerStandIn.DataFolder")
            cfg.AppSettings.Settings.Add("SqlServerStandIn.DataFolder", IO.Path.GetFullPath(args(1)))
            cfg.Save(Configuration.ConfigurationSaveMode.Modified)
            Configuration.ConfigurationManager.RefreshSection("appSettings")
        End If
        Dim escucha As New Net.HttpListener
        escucha.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        escucha.Start()
        Console.WriteLine("WS_STR en http://127.0.0.1:" & puerto & "/ws_strDatos.asmx")
        Do
            Dim c = escucha.GetContext()
            Try
                Responder(c)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString)
                c.Response.StatusCode = 500
                c.Response.Close()
            End Try
        Loop
    End Sub

    Private Sub Responder(c As Net.HttpListenerContext)
        Dim peticion As New XmlDocument
        peticion.Load(c.Request.InputStream)
        Dim ns As New XmlNamespaceManager(peticion.NameTable)
        ns.AddNamespace("s", "http://schemas.xmlsoap.org/soap/envelope/")
        Dim llamada = DirectCast(peticion.SelectSingleNode("/s:Envelope/s:Body/*", ns), XmlElement)
        Dim Valor = Function(n As String) llamada.Item(n, Tns)?.InnerText
        Dim resultado As String
        Select Case llamada.LocalName
            Case "HelloWorld"
                resultado = Texto("Hello World")
            Case "STRDB_DimeRegistros"
                Dim t = Consultar(Valor("SQL"), Valor("CadenaConexion"))
                resultado = Texto(String.Join(vbLf, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(vbTab, r.ItemArray.Select(Function(v) Campo(v))))))
            Case "STRDB_DimeDT"
                Dim t = Consultar(Valor("SQL"), Valor("CadenaConexion"))
                ' Schema and rows under one data set name, as the client reads them back.
                Dim ds As New DataSet("NewDataSet")
                ds.Tables.Add(t)
                Dim sw As New IO.StringWriter
                t.WriteXmlSchema(sw)
                Dim esquema = sw.ToString
                sw = New IO.StringWriter
                t.WriteXml(sw, XmlWriteMode.DiffGram)
                ' The rows are in no namespace, not the service's.
                resultado = QuitarDeclaracion(esquema) & QuitarDeclaracion(sw.ToString).Replace("<NewDataSet>", "<NewDataSet xmlns="""">")
            Case "STRDB_EjecutarSql"
                Try
                    Using cn = Conectar(Valor("CadenaConexion")), cmd = cn.CreateCommand
                        cmd.CommandText = Valor("SQL")
                        resultado = Texto(cmd.ExecuteNonQuery().ToString)
                    End Using
                Catch ex As Exception
                    resultado = Texto(ex.Message)
                End Try
            Case Else
                Throw New NotSupportedException("WS_STR stand-in: " & llamada.LocalName)
        End Select
        Dim xml = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">" &
                  "<soap:Body><" & llamada.LocalName & "Response xmlns=""" & Tns & """><" & llamada.LocalName & "Result>" & resultado &
                  "</" & llamada.LocalName & "Result></" & llamada.LocalName & "Response></soap:Body></soap:Envelope>"
        Dim datos = Text.Encoding.UTF8.GetBytes(xml)
        c.Response.ContentType = "text/xml; charset=utf-8"
        c.Response.ContentLength64 = datos.Length
        c.Response.OutputStream.Write(datos, 0, datos.Length)
        c.Response.Close()
    End Sub

    Private Function Conectar(cadena As String) As Data.Common.DbConnection
        Dim cn As New SqlServerStandIn.StandInConnection(cadena)
        cn.Open()
        Return cn
    End Function

    Private Function Consultar(sql As String, cadena As String) As DataTable
        Dim t As New DataTable("Table")
        Using cn = Conectar(cadena), cmd = cn.CreateCommand
            cmd.CommandText = sql
            Using r = cmd.ExecuteReader
                t.Load(r)
            End Using
        End Using
        Return t
    End Function

    Private Function Campo(v As Object) As String
        If TypeOf v Is Date Then Return CDate(v).ToString("dd/MM/yyyy HH:mm:ss")
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function Texto(s As String) As String
        Return Security.SecurityElement.Escape(s)
    End Function

    Private Function QuitarDeclaracion(x As String) As String
        Return If(x.StartsWith("<?xml"), x.Substring(x.IndexOf("?>") + 2), x)
    End Function

End Module
