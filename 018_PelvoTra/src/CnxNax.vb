Imports System.Data.Common
Imports a3ERPActiveX

''' <summary>
''' The link with A3ERP: its COM objects (a3ERPActiveX, made by CreateObject from their ProgId)
''' post masters and documents; its company database is read through the __DB the caller hands in.
''' </summary>
Partial Public Class CnxNax
    Implements IDisposable

    Private ReadOnly _version As Integer
    Private _enlace As Enlace

    Public Sub New(Optional versionA3 As Integer = 0)
        _version = versionA3
    End Sub

    Public ReadOnly Property Version As Integer
        Get
            Return _version
        End Get
    End Property

#Region "Enlace y empresas"

    Public Function Iniciar() As Boolean
        Try
            _enlace = CreateObject("a3ERPActiveX.Enlace")
            Return _enlace.Iniciar()
        Catch ex As Exception
            _enlace = Nothing
            MostrarError(ex, "No se puede iniciar el enlace con A3ERP")
            Return False
        End Try
    End Function

    ''' <summary>True when the link is started; with iniciar, starts it when it is not.</summary>
    Public Function EnlaceComprobar(Optional iniciar As Boolean = True) As Boolean
        If _enlace IsNot Nothing Then Return True
        Return iniciar AndAlso Me.Iniciar()
    End Function

    Public Function EmpresaLista() As String()
        If Not EnlaceComprobar() Then Return Nothing
        Return _enlace.Empresas()
    End Function

    ''' <summary>Connects the link to the company; info, when given, tells how it went.</summary>
    Public Function EmpresaSeleccionar(empresa As String, info As Label) As Boolean
        Dim ok As Boolean = False
        Dim msg As String
        Try
            If info IsNot Nothing Then info.Text = "Conectando " & empresa : info.Refresh()
            ok = EnlaceComprobar() AndAlso _enlace.SeleccionarEmpresa(empresa)
            msg = If(ok, "Conectado a " & empresa, "No existe la empresa " & empresa)
        Catch ex As Exception
            msg = "Error conectando " & empresa & ": " & ex.Message
        End Try
        If info IsNot Nothing Then info.Text = msg : info.Refresh()
        Return ok
    End Function

    Public Function EmpresaActual() As String
        If _enlace Is Nothing Then Return ""
        Return _enlace.EmpresaActual
    End Function

    ''' <summary>The A3 version of the company, from the system database.</summary>
    Public Function DB_Version(dbSistema As SW.__DB, empresa As String) As String
        Return Valor(dbSistema, "SELECT VERSION FROM EMPRESAS WHERE DESCRIPCION=@p0", empresa)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _enlace IsNot Nothing Then _enlace.Acabar()
        _enlace = Nothing
    End Sub

#End Region

#Region "Clientes y proveedores"

    Private Function MaestroIniciar(nombre As String) As Maestro
        Dim m As Maestro = CreateObject("a3ERPActiveX.Maestro")
        m.Iniciar(nombre)
        Return m
    End Function

    Private Function Existe(nombre As String, codigo As String) As Boolean
        Dim m As Maestro = MaestroIniciar(nombre)
        Existe = m.Buscar(codigo)
        m.Acabar()
    End Function

    Private Function Buscar(nombre As String, codigo As String) As Maestro
        Dim m As Maestro = MaestroIniciar(nombre)
        If m.Buscar(codigo) Then Return m
        m.Acabar()
        Return Nothing
    End Function

    ''' <summary>Sets each named field (an empty name is skipped, the code too) and saves the record.</summary>
    Private Function Grabar(m As Maestro, clave As String, campos() As String, valores() As String, mostrarError As Boolean) As String
        Try
            For i As Integer = 0 To If(campos Is Nothing, -1, campos.GetUpperBound(0))
                If String.IsNullOrEmpty(campos(i)) Then Continue For
                If campos(i).ToUpper = clave AndAlso Not m.Campo(clave) = "" Then Continue For
                m.PonCampo(campos(i), If(valores(i), ""))
            Next
            Return m.Guardar()
        Catch ex As Exception
            If mostrarError Then Util.MostrarError(ex, clave & " " & m.Campo(clave))
            Return ""
        End Try
    End Function

    ''' <summary>A new record needs its fields: with none given nothing is created ("").</summary>
    Private Function Nuevo_s(nombre As String, clave As String, campos() As String, valores() As String) As String
        If campos Is Nothing OrElse campos.All(Function(c) String.IsNullOrEmpty(c)) Then Return ""
        Dim m As Maestro = MaestroIniciar(nombre)
        m.Nuevo()
        Nuevo_s = Grabar(m, clave, campos, valores, True)
        m.Acabar()
    End Function

    Public Function ProveedorExiste(codPro As String) As Boolean
        Return Existe("Proveedores", codPro)
    End Function

    Public Function ProveedorBuscar(codPro As String) As Maestro
        Return Buscar("Proveedores", codPro)
    End Function

    Public Function ProveedorActualizar(pro As Maestro, campos() As String, valores() As String, Optional mostrarError As Boolean = True) As Boolean
        Return Grabar(pro, "CODPRO", campos, valores, mostrarError) <> ""
    End Function

    ''' <summary>Creates the supplier from the fields; its code, or "" when A3 refuses it.</summary>
    Public Function ProveedorNuevo_s(campos() As String, valores() As String) As String
        Return Nuevo_s("Proveedores", "CODPRO", campos, valores)
    End Function

    Public Function ClienteExiste(codCli As String) As Boolean
        Return Existe("Clientes", codCli)
    End Function

    Public Function ClienteBuscar(codCli As String) As Maestro
        Return Buscar("Clientes", codCli)
    End Function

    Public Function ClienteActualizar(cli As Maestro, campos() As String, valores() As String, Optional mostrarError As Boolean = True) As Boolean
        Return Grabar(cli, "CODCLI", campos, valores, mostrarError) <> ""
    End Function

    Public Function ClienteNuevo_s(campos() As String, valores() As String) As String
        Return Nuevo_s("Clientes", "CODCLI", campos, valores)
    End Function

#End Region

#Region "Consultas de la base de datos de la empresa"

    Private Shared Function Consulta(db As SW.__DB, sql As String, ParamArray valores() As Object) As DataTable
        Using cmd As DbCommand = db.Conexion.CreateCommand()
            cmd.CommandText = sql
            For i As Integer = 0 To valores.GetUpperBound(0)
                Dim p As DbParameter = cmd.CreateParameter()
                p.ParameterName = "@p" & i
                p.Value = If(valores(i), DBNull.Value)
                cmd.Parameters.Add(p)
            Next
            Dim dt As New DataTable
            Using r = cmd.ExecuteReader()
                dt.Load(r)
            End Using
            Return dt
        End Using
    End Function

    ''' <summary>First column of the first row as text; "" when there is none.</summary>
    Friend Shared Function Valor(db As SW.__DB, sql As String, ParamArray valores() As Object) As String
        If db Is Nothing OrElse Not db.Conectar() Then Return ""
        Dim dt As DataTable = Consulta(db, sql, valores)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
        Return dt.Rows(0)(0).ToString.Trim
    End Function

    ''' <summary>
    ''' The VAT type that applies on fecha: a type withdrawn on or before that date (FECHABAJA)
    ''' gives way to the one that replaced it (TIPIVASUST), e.g. ORD18 becomes ORD21 from 1/9/2012.
    ''' </summary>
    Public Shared Function DB_CalculaCorrespondenciaTipIva(db As SW.__DB, tipIva As String, fecha As Date) As String
        For vueltas As Integer = 1 To 10
            If Not db.Conectar() Then Exit For
            Dim dt As DataTable = Consulta(db, "SELECT TIPIVASUST FROM TIPIVA WHERE TIPIVA=@p0 AND FECHABAJA<=@p1", tipIva, fecha.Date)
            If dt.Rows.Count = 0 OrElse dt.Rows(0)(0).ToString.Trim = "" Then Exit For
            tipIva = dt.Rows(0)(0).ToString.Trim
        Next
        Return tipIva
    End Function

    ''' <summary>The VAT type in force with that percentage; "" when there is none.</summary>
    Public Function DB_IvaDimeTipo(db As SW.__DB, porcentaje As Double) As String
        Return Valor(db, "SELECT TIPIVA FROM TIPIVA WHERE PORIVA=@p0 AND FECHABAJA IS NULL ORDER BY TIPIVA", porcentaje)
    End Function

    Public Function DB_IvaDimePorcentaje(db As SW.__DB, tipIva As String) As Double
        Return Valor(db, "SELECT PORIVA FROM TIPIVA WHERE TIPIVA=@p0", tipIva).A_Double
    End Function

    ''' <summary>
    ''' The supplier's default article: the one in its field campoArtDefecto, else (with
    ''' buscarPrimeraReferencia) its first article in ARTICULO, else porDefecto.
    ''' </summary>
    Public Function DB_ProveedorDimeArticuloDefecto(db As SW.__DB, codPro As String, Optional porDefecto As String = "", Optional campoArtDefecto As String = "", Optional buscarPrimeraReferencia As Boolean = False) As String
        Dim art As String = ArticuloDeCampo(db, "PROVEED", "CODPRO", codPro, campoArtDefecto)
        If art = "" AndAlso buscarPrimeraReferencia Then art = Valor(db, "SELECT CODART FROM ARTICULO WHERE CODPRO=@p0 ORDER BY CODART", codPro)
        Return If(art = "", porDefecto, art)
    End Function

    Public Function DB_ClienteDimeArticuloDefecto(db As SW.__DB, codCli As String, Optional porDefecto As String = "", Optional campoArtDefecto As String = "", Optional buscarPrimeraReferencia As Boolean = False) As String
        Dim art As String = ArticuloDeCampo(db, "CLIENTES", "CODCLI", codCli, campoArtDefecto)
        Return If(art = "", porDefecto, art)
    End Function

    ''' <summary>The field is a column name from the settings, so it goes into the SQL only when it is one word.</summary>
    Private Shared Function ArticuloDeCampo(db As SW.__DB, tabla As String, clave As String, codigo As String, campo As String) As String
        If Not System.Text.RegularExpressions.Regex.IsMatch(If(campo, ""), "^\w+$") Then Return ""
        Return Valor(db, "SELECT " & campo & " FROM " & tabla & " WHERE " & clave & "=@p0", codigo)
    End Function

#End Region

#Region "Documentos"

    ''' <summary>Type OC/PC/AC/FC (offer, order, delivery note, invoice; C purchase, V sale) and its A3 class.</summary>
    Private Shared Function ClaseDocumento(tipo As String) As String
        Select Case tipo.Trim.ToUpper.Substring(0, 1)
            Case "O" : Return "Oferta"
            Case "P" : Return "Pedido"
            Case "A" : Return "Albaran"
            Case "F" : Return "Factura"
        End Select
        Throw New ArgumentException("Tipo de documento no definido: " & tipo)
    End Function

    Private Shared Function EsCompra(tipo As String) As Boolean
        Return tipo.Trim.ToUpper.EndsWith("C")
    End Function

    ''' <summary>
    ''' Starts a document of the type for the third party, with the header fields given (an empty
    ''' name is skipped). Nothing when A3 refuses it (the error is shown).
    ''' </summary>
    Public Function docNuevaCabecera(tipo As String, fecha As String, referencia As String, codTercero As String,
                                     campos() As String, valores() As String, camposF() As String, valoresF() As Double,
                                     Optional esContable As Boolean = False) As Object
        Try
            Dim doc As Documento = CreateObject("a3ERPActiveX." & ClaseDocumento(tipo))
            doc.Nuevo(CDate(fecha), codTercero, EsCompra(tipo))
            If referencia <> "" Then doc.PonCampo("REFERENCIA", referencia)
            PonerCampos(AddressOf doc.PonCampo, campos, valores, {"CODCLI", "CODPRO"})
            PonerCampos(AddressOf doc.PonCampo, camposF, valoresF, Nothing)
            Return doc
        Catch ex As Exception
            MostrarError(ex, "Cabecera " & tipo & " " & codTercero & " " & fecha)
            Return Nothing
        End Try
    End Function

    Private Shared Sub PonerCampos(poner As Action(Of String, Object), campos() As String, valores As Array, excepto() As String)
        If campos Is Nothing OrElse valores Is Nothing Then Exit Sub
        For i As Integer = 0 To Math.Min(campos.GetUpperBound(0), valores.GetUpperBound(0))
            If String.IsNullOrEmpty(campos(i)) Then Continue For
            If excepto IsNot Nothing AndAlso excepto.Contains(campos(i).ToUpper) Then Continue For
            poner(campos(i), valores.GetValue(i))
        Next
    End Sub

    ''' <summary>
    ''' Adds a line: article or account, units (given back with devolucion), price without VAT,
    ''' discounts (999 leaves A3's own), VAT type, and other line fields by name (text, whole and
    ''' decimal ones). False when A3 refuses it, e.g. an article it does not have (the error is shown).
    ''' recargo and portes are not kept by A3's lines here.
    ''' </summary>
    Public Function docNuevaLinea(tipo As String, doc As Object, cuenta As String, concepto As String, codArticulo As String,
                                  unidades As Double, devolucion As Boolean, precio As Double,
                                  desc1 As Double, desc2 As Double, desc3 As Double, desc4 As Double, tipIva As String,
                                  recargo As Double, portes As Double,
                                  campos() As String, valores() As String, camposI() As String, valoresI() As Integer,
                                  camposF() As String, valoresF() As Double) As Boolean
        Dim d As Documento = doc
        Try
            d.NuevaLinea()
            If codArticulo <> "" Then d.PonCampoLinea("CODART", codArticulo)
            If concepto <> "" Then d.PonCampoLinea("DESCLIN", concepto)
            If cuenta <> "" Then d.PonCampoLinea("CTACONL", cuenta)
            If tipIva <> "" Then d.PonCampoLinea("TIPIVA", tipIva)
            If devolucion Then unidades = -unidades
            d.PonCampoLinea("UNIDADES", unidades)
            d.PonCampoLinea("PRECIO", precio)
            Dim descuentos() As Double = {desc1, desc2, desc3, desc4}
            For i As Integer = 0 To 3
                If descuentos(i) <> 999 Then d.PonCampoLinea("DESC" & (i + 1), descuentos(i))
            Next
            PonerCampos(AddressOf d.PonCampoLinea, campos, valores, Nothing)
            PonerCampos(AddressOf d.PonCampoLinea, camposI, valoresI, Nothing)
            PonerCampos(AddressOf d.PonCampoLinea, camposF, valoresF, Nothing)
            d.AnadirLinea()
            Return True
        Catch ex As Exception
            MostrarError(ex, "Línea " & tipo & " artículo " & codArticulo)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the document in A3 and gives back its series, number, total and id. The accounting
    ''' entries are A3's own (the stand-in keeps none: asiento and asientoPago stay 0). With
    ''' fechaPago, an invoice is paid on that date; with usarPagarNax the payment carries the
    ''' header's cost centre. abrir opens the document afterwards; avisarPago tells of the payment.
    ''' </summary>
    Public Function docFinalizar(tipo As String, doc As Object, ByRef serie As String, ByRef numero As Integer, ByRef importe As Double,
                                 abrir As Boolean, ByRef id As Long, ByRef asiento As Long, fechaPago As String, avisarPago As Boolean,
                                 ByRef asientoPago As Long, Optional usarPagarNax As Boolean = False) As Boolean
        Dim d As Documento = doc
        Try
            id = d.Guardar()
            serie = d.Serie
            numero = d.Numero
            importe = d.Total
            asiento = 0
            asientoPago = 0
            If fechaPago <> "" AndAlso ClaseDocumento(tipo) = "Factura" Then
                Dim cartera As Cartera = CreateObject("a3ERPActiveX.Cartera")
                Dim idPago As Long = cartera.Pagar(tipo.Trim.ToUpper, id, CDate(fechaPago), If(usarPagarNax, d.Campo("CENTROCOSTE"), ""))
                If avisarPago Then Util.DarMensaje(If(idPago > 0, "Pago registrado", "No hay vencimiento pendiente"))
            End If
            d.Acabar()
            If abrir Then Editar(tipo, id)
            Return True
        Catch ex As Exception
            MostrarError(ex, "Finalizar " & tipo)
            Return False
        End Try
    End Function

    Private Function Editar(tipo As String, id As Long) As Boolean
        Try
            Dim d As Documento = CreateObject("a3ERPActiveX." & ClaseDocumento(tipo))
            d.Mostrar(id, EsCompra(tipo))
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>Opens the document (its id) in A3; compra for a purchase one.</summary>
    Public Function OfeNexusEditar(id As Long, compra As Boolean) As Boolean
        Return Editar(If(compra, "OC", "OV"), id)
    End Function

    Public Function PedNexusEditar(id As Long, compra As Boolean) As Boolean
        Return Editar(If(compra, "PC", "PV"), id)
    End Function

    Public Function AlbNexusEditar(id As Long, compra As Boolean) As Boolean
        Return Editar(If(compra, "AC", "AV"), id)
    End Function

    ''' <summary>esContable: an accounting-only company edits the entry in A3; the stand-in has one window for both.</summary>
    Public Function FraNexusEditar(id As Long, compra As Boolean, Optional esContable As Boolean = False) As Boolean
        Return Editar(If(compra, "FC", "FV"), id)
    End Function

#End Region

End Class
