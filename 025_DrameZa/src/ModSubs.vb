Imports System.Drawing.Printing
Imports StrExtensiones

''' <summary>
''' Functions of the report library that the designer, the print engines and ControlImpresion
''' share: the connection of the configuration, the query of a section, the placeholders of a text
''' and the amount in words.
''' </summary>
Public Module ModSubs

#Region "Conexión"
    Private Const PrefijoTipo As String = "TipoConexion="

    ''' <summary>
    ''' The text that keeps a connection (Gl_Configuracion, ZI_INFORMES.CONEXION): the connection
    ''' string, preceded by "TipoConexion=Tipo;" when the type is not SQL Server.
    ''' </summary>
    Public Function FormaCadenaConexion(ByVal Cadena As String, Optional ByVal Tipo As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SqlServer) As String
        If Tipo = SL.__DB.TiposConexion.SqlServer OrElse Tipo = SL.__DB.TiposConexion.Ninguno Then Return Cadena
        Return PrefijoTipo & Tipo.ToString & ";" & Cadena
    End Function

    ''' <summary>
    ''' Opens the connection that Cadena describes (see FormaCadenaConexion) into DB, and the
    ''' resources of that database into Recursos. False when Cadena is empty or can't be opened.
    ''' </summary>
    Public Function IniciarBaseDatos(ByRef DB As SW.__DB, ByVal Cadena As String, ByRef Recursos As __Recursos) As Boolean
        If String.IsNullOrWhiteSpace(Cadena) Then Return False
        Dim Tipo As SL.__DB.TiposConexion = SL.__DB.TiposConexion.SqlServer
        Cadena = Cadena.Trim
        If Cadena.StartsWith(PrefijoTipo, StringComparison.OrdinalIgnoreCase) Then
            Cadena = Cadena.Substring(PrefijoTipo.Length)
            Tipo = SL.__DB.__DimeTipoConexion(VCad(Cadena, ";"))
        End If
        Dim Nueva As New SW.__DB(Tipo, Cadena, "Informes")
        If Not Nueva.Conectar Then Return False
        DB = Nueva
        Recursos = New __Recursos(Nueva)
        Return True
    End Function

    ''' <summary>The configuration file of the program: the report database and the last ones used.</summary>
    Public Function ArchivoConfiguracion() As String
        Return My.Application.Info.DirectoryPath & "\DorreRo.cfg"
    End Function

    ''' <summary>
    ''' Reads DorreRo.cfg (written by GrabarConfiguracion): BASE_REPORTS into Gl_Configuracion and
    ''' BASE1 to BASE5 into Base1 to Base5. False when there is no file.
    ''' </summary>
    Public Function LeerConfiguracion() As Boolean
        Dim Archivo As String = ArchivoConfiguracion()
        If Not IO.File.Exists(Archivo) Then Return False
        For Each Linea As String In IO.File.ReadAllLines(Archivo)
            Dim Valor As String = Linea
            Select Case VCad(Valor, "=").Trim.ToUpper
                Case "BASE_REPORTS" : Gl_Configuracion = Valor
                Case "BASE1" : Base1 = Valor
                Case "BASE2" : Base2 = Valor
                Case "BASE3" : Base3 = Valor
                Case "BASE4" : Base4 = Valor
                Case "BASE5" : Base5 = Valor
            End Select
        Next
        Return True
    End Function

    ''' <summary>
    ''' Opens the print buffer (ZI_BUFFER) of DB. With Iniciar the pending reports start printing
    ''' at once and keep printing as they arrive.
    ''' </summary>
    Public Function MostrarBuffer(ByVal DB As SW.__DB, ByVal Iniciar As Boolean) As Boolean
        Using F As New FBuffer(DB, Iniciar)
            F.ShowDialog()
        End Using
        Return True
    End Function
#End Region

#Region "Sql de una sección"
    ''' <summary>
    ''' The query of a section: its own instruction (ISql) or SELECT [DISTINCT] Campos FROM Tablas
    ''' with the relation, the common filter, the section's and the print condition joined with AND,
    ''' then GROUP BY and ORDER BY. "" when the section has no data.
    ''' </summary>
    Public Function DimeSqlSeccion(ByVal Informe As __Informe, ByVal Distinct As Boolean, ByVal Campos As String, ByVal Tablas As String,
                                   ByVal Relacion As String, ByVal FiltroComun As String, ByVal CondicionSeccion As String, ByVal Condicion As String,
                                   ByVal Variables() As String, ByVal Agrupacion As String, ByVal Orden As String, ByVal ISql As String,
                                   ByVal Copia As Integer, ByVal TipoConexion As SL.__DB.TiposConexion) As String
        Dim Relaciones As New List(Of String) From {Relacion}
        ' Without tables of its own the section reads the report's tables (ZI_TABLAS), joined by
        ' their relations.
        If (Tablas Is Nothing OrElse Tablas.Trim = "") AndAlso Informe IsNot Nothing AndAlso Informe.ColTablas.Count > 0 Then
            Tablas = String.Join(",", Informe.ColTablas.Cast(Of __Tabla).Select(Function(t) (t.Tabla & " " & t.Alias).Trim))
            Relaciones.AddRange(Informe.ColTablas.Cast(Of __Tabla).Select(Function(t) t.Relacion))
        End If
        Dim Filtro As String = ""
        Relaciones.AddRange({FiltroComun, CondicionSeccion, Condicion})
        For Each Parte As String In Relaciones
            If Parte Is Nothing OrElse Parte.Trim = "" Then Continue For
            If Filtro <> "" Then Filtro &= " AND "
            Filtro &= "(" & Parte & ")"
        Next

        Dim Sql As String
        If ISql IsNot Nothing AndAlso ISql.Trim <> "" Then
            Sql = ISql.Trim
            If Filtro <> "" Then Sql = SL.__DB.__SQL.__Select_ColocaCondicion(Sql, Filtro)
        ElseIf Campos IsNot Nothing AndAlso Campos.Trim <> "" AndAlso Tablas IsNot Nothing AndAlso Tablas.Trim <> "" Then
            Sql = "SELECT " & If(Distinct, "DISTINCT ", "") & Campos & " FROM " & Tablas.Replace(";", ",")
            If Filtro <> "" Then Sql &= " WHERE " & Filtro
            If Agrupacion <> "" Then Sql &= " GROUP BY " & Agrupacion
            If Orden <> "" Then Sql &= " ORDER BY " & Orden
        Else
            Return ""
        End If
        Return ReemplazaVariablesPrograma(Sql, Variables, Informe, Copia, TipoConexion)
    End Function
#End Region

#Region "Variables de texto"
    ''' <summary>Text variables: @@T1@@ (or §t01) gives Variables(1).</summary>
    Public Function ReemplazaVariablesTexto(ByVal Texto As String, ByVal Variables() As String) As String
        If String.IsNullOrEmpty(Texto) OrElse Variables Is Nothing Then Return Texto
        For I As Integer = Variables.GetUpperBound(0) To 0 Step -1
            Dim Valor As String = If(Variables(I), "")
            Texto = Strings.Replace(Texto, "@@T" & I & "@@", Valor, 1, -1, CompareMethod.Text)
            Texto = Strings.Replace(Texto, "§t" & I.ToString("00"), Valor, 1, -1, CompareMethod.Text)
        Next
        Return Texto
    End Function

    ''' <summary>
    ''' Numeric variables: @@N1@@ or @@N1:Formato@@ (or §01) gives Variables(1), formatted; @@X1@@,
    ''' @@Y1@@, @@X2@@ and @@Y2@@ give the object's position.
    ''' </summary>
    Public Function ReemplazaVariablesNumericas(ByVal Texto As String, ByVal Variables() As Double,
                                                Optional ByVal X1 As Double = 0, Optional ByVal Y1 As Double = 0,
                                                Optional ByVal X2 As Double = 0, Optional ByVal Y2 As Double = 0) As String
        If String.IsNullOrEmpty(Texto) Then Return Texto
        If Variables IsNot Nothing Then
            For I As Integer = Variables.GetUpperBound(0) To 0 Step -1
                Dim Clave As String = "@@N" & I
                Dim P As Integer = Texto.IndexOf(Clave & ":", StringComparison.OrdinalIgnoreCase)
                Do While P >= 0
                    Dim Fin As Integer = Texto.IndexOf("@@", P + Clave.Length + 1, StringComparison.Ordinal)
                    If Fin < 0 Then Exit Do
                    Dim Formato As String = Texto.Substring(P + Clave.Length + 1, Fin - P - Clave.Length - 1)
                    Texto = Texto.Substring(0, P) & Format(Variables(I), Formato) & Texto.Substring(Fin + 2)
                    P = Texto.IndexOf(Clave & ":", StringComparison.OrdinalIgnoreCase)
                Loop
                Texto = Strings.Replace(Texto, Clave & "@@", Variables(I).ToString, 1, -1, CompareMethod.Text)
                Texto = Texto.Replace("§" & I.ToString("00"), Variables(I).ToString)
            Next
        End If
        Texto = Texto.Replace("@@X1@@", X1.ToString).Replace("@@Y1@@", Y1.ToString).Replace("@@X2@@", X2.ToString).Replace("@@Y2@@", Y2.ToString)
        Return Texto
    End Function

    ''' <summary>
    ''' Program variables @@P.Nombre@@ (or @@P.Nombre:Formato@@) from the "Nombre=Valor" entries,
    ''' the environment @@E.x@@ and the condition @@C@@. Formats TSQL, NSQL, FSQL, FHSQL and BoolSql
    ''' give SQL literals of the connection; any other is a .NET format.
    ''' </summary>
    Public Function ReemplazaVariablesPrograma(ByVal Texto As String, ByVal Variables() As String, ByVal Informe As __Informe,
                                               ByVal Copia As Integer, ByVal TipoConexion As SL.__DB.TiposConexion) As String
        If String.IsNullOrEmpty(Texto) OrElse Texto.IndexOf("@@", StringComparison.Ordinal) < 0 Then Return Texto
        Dim Valores As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If Variables IsNot Nothing Then
            For Each V As String In Variables
                If V Is Nothing OrElse V.IndexOf("=") < 0 Then Continue For
                Dim Resto As String = V
                Valores("P." & VCad(Resto, "=").Trim) = Resto
            Next
        End If
        Valores("C") = If(Informe Is Nothing, "", Informe.Condicion)
        Valores("E.Informe") = If(Informe Is Nothing, "", Informe.Informe)
        Valores("E.Copia") = Copia.ToString
        Valores("E.Condicion") = Valores("C")
        Valores("E.Fecha") = Now.ToString
        Valores("E.Equipo") = Environment.MachineName
        Valores("E.Usuario") = Environment.UserName
        Valores("E.Directorio") = My.Application.Info.DirectoryPath
        Valores("E.Programa") = My.Application.Info.AssemblyName
        Valores("E.Version") = My.Application.Info.Version.ToString
        Valores("E.OS") = Environment.OSVersion.Platform.ToString
        Valores("E.Plataforma") = If(Environment.Is64BitProcess, "x64", "x86")
        Valores("E.OS_Version") = Environment.OSVersion.VersionString

        Dim Inicio As Integer = Texto.IndexOf("@@", StringComparison.Ordinal)
        Do While Inicio >= 0
            Dim Fin As Integer = Texto.IndexOf("@@", Inicio + 2, StringComparison.Ordinal)
            If Fin < 0 Then Exit Do
            Dim Nombre As String = Texto.Substring(Inicio + 2, Fin - Inicio - 2)
            Dim Formato As String = ""
            If Nombre.IndexOf(":") > 0 Then Formato = Nombre.Substring(Nombre.IndexOf(":") + 1) : Nombre = Nombre.Substring(0, Nombre.IndexOf(":"))
            If Valores.ContainsKey(Nombre) Then
                Dim Valor As String = FormatoVariable(Valores(Nombre), Formato, TipoConexion)
                Texto = Texto.Substring(0, Inicio) & Valor & Texto.Substring(Fin + 2)
                Inicio = Texto.IndexOf("@@", Inicio + Valor.Length, StringComparison.Ordinal)
            Else
                Inicio = Texto.IndexOf("@@", Fin + 2, StringComparison.Ordinal)
            End If
        Loop
        Return Texto
    End Function

    Private Function FormatoVariable(ByVal Valor As String, ByVal Formato As String, ByVal Tipo As SL.__DB.TiposConexion) As String
        Select Case Formato.Trim.ToUpper
            Case "" : Return Valor
            Case "TSQL", "TEXTOSQL", "SQLTEXT", "''" : Return "'" & Valor.Replace("'", "''") & "'"
            Case "NSQL", "NUMEROSQL", "SQLNUMBER" : Return SL.__DB.__SQL.__A_Numero(Valor.A_Double)
            Case "FSQL", "FECHASQL", "SQLDATE" : Return If(IsDate(Valor), SL.__DB.__SQL.__A_Fecha(CDate(Valor), False, Tipo), "NULL")
            Case "FHSQL", "FECHASQL_H", "FECHAHORASQL", "SQLDATETIME" : Return If(IsDate(Valor), SL.__DB.__SQL.__A_Fecha(CDate(Valor), True, Tipo), "NULL")
            Case "BOOLSQL", "BOOLEANSQL", "SQLBOOL", "SQLBOOLEAN" : Return If(SL.__DB.__A_Boolean(Valor), "1", "0")
        End Select
        If IsNumeric(Valor) Then Return Format(Valor.A_Double, Formato)
        If IsDate(Valor) Then Return Format(CDate(Valor), Formato)
        Return Valor
    End Function
#End Region

#Region "Importe en letra"
    Private ReadOnly Unidades() As String = {"", "UNO", "DOS", "TRES", "CUATRO", "CINCO", "SEIS", "SIETE", "OCHO", "NUEVE", "DIEZ",
        "ONCE", "DOCE", "TRECE", "CATORCE", "QUINCE", "DIECISEIS", "DIECISIETE", "DIECIOCHO", "DIECINUEVE", "VEINTE",
        "VEINTIUNO", "VEINTIDOS", "VEINTITRES", "VEINTICUATRO", "VEINTICINCO", "VEINTISEIS", "VEINTISIETE", "VEINTIOCHO", "VEINTINUEVE"}
    Private ReadOnly Decenas() As String = {"", "", "", "TREINTA", "CUARENTA", "CINCUENTA", "SESENTA", "SETENTA", "OCHENTA", "NOVENTA"}
    Private ReadOnly Centenas() As String = {"", "CIENTO", "DOSCIENTOS", "TRESCIENTOS", "CUATROCIENTOS", "QUINIENTOS", "SEISCIENTOS",
        "SETECIENTOS", "OCHOCIENTOS", "NOVECIENTOS"}

    ''' <summary>A whole number in Spanish words, upper case ("CIENTO VEINTITRES").</summary>
    Public Function NumeroEnLetra(ByVal Numero As Long) As String
        If Numero = 0 Then Return "CERO"
        If Numero < 0 Then Return "MENOS " & NumeroEnLetra(-Numero)
        Dim Partes As New List(Of String)
        If Numero >= 1000000 Then
            Dim M As Long = Numero \ 1000000
            Partes.Add(If(M = 1, "UN MILLON", NumeroEnLetra(M).Replace("UNO", "UN") & " MILLONES"))
            Numero = Numero Mod 1000000
        End If
        If Numero >= 1000 Then
            Dim M As Long = Numero \ 1000
            Partes.Add(If(M = 1, "MIL", NumeroEnLetra(M).Replace("VEINTIUNO", "VEINTIUN").Replace("UNO", "UN") & " MIL"))
            Numero = Numero Mod 1000
        End If
        If Numero > 0 Then
            If Numero = 100 Then
                Partes.Add("CIEN")
            Else
                If Numero >= 100 Then Partes.Add(Centenas(CInt(Numero \ 100)))
                Dim R As Integer = CInt(Numero Mod 100)
                If R < 30 Then
                    If R > 0 Then Partes.Add(Unidades(R))
                Else
                    Partes.Add(Decenas(R \ 10) & If(R Mod 10 > 0, " Y " & Unidades(R Mod 10), ""))
                End If
            End If
        End If
        Return String.Join(" ", Partes)
    End Function

    ''' <summary>
    ''' An amount in words ({CIFRA} format "2-euros-centimos-###-###"): the whole part and the unit
    ''' name, then, when the decimal part (Decimales digits) is not zero, the separator (CON when
    ''' none is given), the decimal part and its name. "###" stands for an empty part.
    ''' </summary>
    Public Function DimeTotalEnLetra(ByVal Importe As Double, ByVal Decimales As Short, ByVal Moneda As String, ByVal NombreDecimales As String,
                                     Optional ByVal Separador As String = "", Optional ByVal Centimos As String = "") As String
        Dim Limpia = Function(s As String) If(s Is Nothing OrElse s.Trim = "###", "", s.Trim)
        Moneda = Limpia(Moneda) : NombreDecimales = Limpia(NombreDecimales) : Separador = Limpia(Separador)
        If Separador = "" Then Separador = "CON"
        If Decimales < 0 Then Decimales = 0
        Dim Redondeado As Decimal = Math.Round(CDec(Math.Abs(Importe)), Decimales)
        Dim Entero As Long = CLng(Math.Truncate(Redondeado))
        Dim Fraccion As Long = CLng((Redondeado - Entero) * CDec(10 ^ Decimales))
        Dim Texto As String = If(Importe < 0, "MENOS ", "") & NumeroEnLetra(Entero)
        If Moneda <> "" Then Texto &= " " & Moneda.ToUpper
        If Fraccion > 0 Then
            Texto &= " " & Separador.ToUpper & " " & NumeroEnLetra(Fraccion)
            If NombreDecimales <> "" Then Texto &= " " & NombreDecimales.ToUpper
        End If
        Return Texto
    End Function
#End Region

#Region "Impresora y dibujo"
    ''' <summary>Selects the installed printer of that name in the settings; False when there is none.</summary>
    Public Function PonerImpresoraPredeterminada(ByVal Ajustes As PrinterSettings, ByVal Impresora As String) As Boolean
        If Ajustes Is Nothing OrElse String.IsNullOrEmpty(Impresora) Then Return False
        For Each Nombre As String In PrinterSettings.InstalledPrinters
            If String.Equals(Nombre, Impresora, StringComparison.OrdinalIgnoreCase) Then
                Ajustes.PrinterName = Nombre
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The resolution (as PrinterResolution.ToString) for a print quality: 1 the lowest of the
    ''' printer, 2 a middle one, 3 or more the highest. "" for 0 or when the printer lists none.
    ''' </summary>
    Public Function DimeResolucion(ByVal Calidad As Integer, ByVal Ajustes As PrinterSettings) As String
        If Calidad <= 0 OrElse Ajustes Is Nothing OrElse Not Ajustes.IsValid Then Return ""
        Dim Lista = Ajustes.PrinterResolutions.Cast(Of PrinterResolution).Where(Function(r) r.X > 0).OrderBy(Function(r) r.X).ToList
        If Lista.Count = 0 Then Return ""
        Select Case Calidad
            Case 1 : Return Lista.First.ToString
            Case 2 : Return Lista(Lista.Count \ 2).ToString
            Case Else : Return Lista.Last.ToString
        End Select
    End Function

    ''' <summary>Asks for a font; on OK its name, bold, italic and size come back.</summary>
    Public Function SeleccionaFuente(ByRef Fuente As String, ByRef Negrita As Boolean, ByRef Cursiva As Boolean, ByRef Tamano As Double) As Boolean
        Using Dlg As New FontDialog
            If Fuente <> "" AndAlso Tamano > 0 Then Dlg.Font = New Font(Fuente, CSng(Tamano), If(Negrita, FontStyle.Bold, FontStyle.Regular) Or If(Cursiva, FontStyle.Italic, FontStyle.Regular))
            If Dlg.ShowDialog <> DialogResult.OK Then Return False
            Fuente = Dlg.Font.Name
            Negrita = Dlg.Font.Bold
            Cursiva = Dlg.Font.Italic
            Tamano = Dlg.Font.SizeInPoints
            Return True
        End Using
    End Function

    ''' <summary>The largest size with the proportions of Original that fits in Caja.</summary>
    Public Function SizeFProporcional(ByVal Original As Size, ByVal Caja As SizeF) As SizeF
        If Original.Width <= 0 OrElse Original.Height <= 0 Then Return Caja
        Dim K As Single = Math.Min(Caja.Width / Original.Width, Caja.Height / Original.Height)
        Return New SizeF(Original.Width * K, Original.Height * K)
    End Function
#End Region

End Module
