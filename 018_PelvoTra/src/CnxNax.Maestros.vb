Imports System.Data.Common
Imports a3ERPActiveX

''' <summary>
''' What the fast entry of purchase documents (013 DocusOCR) asks of the link: A3's windows of the
''' masters, the choice of a company, supplier or VAT type, and the payment data, accounts and
''' purchase prices read from the company database.
''' </summary>
Partial Public Class CnxNax

    Public Sub Acabar()
        Dispose()
    End Sub

    ''' <summary>The user the link works as; "" before it is started.</summary>
    Public Function UsuarioActual() As String
        If _enlace Is Nothing Then Return ""
        Return _enlace.Usuario
    End Function

    ''' <summary>A3's window of the master: all of it, or the record of the code given.</summary>
    Private Function MaestroMostrar(nombre As String, Optional codigo As String = "") As Boolean
        Try
            Dim m As Maestro = MaestroIniciar(nombre)
            m.Mostrar(codigo)
            m.Acabar()
            Return True
        Catch ex As Exception
            MostrarError(ex, nombre & " " & codigo)
            Return False
        End Try
    End Function

    Public Function ClientesNexusLista() As Boolean
        Return MaestroMostrar("Clientes")
    End Function

    Public Function ProveedoresNexusLista() As Boolean
        Return MaestroMostrar("Proveedores")
    End Function

    Public Function ArticulosNexusLista() As Boolean
        Return MaestroMostrar("Articulos")
    End Function

    Public Function CuentasNexusLista() As Boolean
        Return MaestroMostrar("Cuentas")
    End Function

    Public Function ProveedorNexusEditar(codPro As String) As Boolean
        Return MaestroMostrar("Proveedores", codPro)
    End Function

    Public Function CuentaExiste(cuenta As String) As Boolean
        Return Existe("Cuentas", cuenta)
    End Function

    ''' <summary>
    ''' Creates the master's record from the fields (its code among them) or, when it exists and
    ''' actualizar, updates it. True when A3 took it.
    ''' </summary>
    Public Function MaestroImportar(nombre As String, clave As String, campos() As String, valores() As String, actualizar As Boolean) As Boolean
        Dim i As Integer = Array.IndexOf(campos, clave)
        Dim codigo As String = If(i < 0, "", valores(i))
        If codigo = "" OrElse Not Existe(nombre, codigo) Then Return Nuevo_s(nombre, clave, campos, valores) <> ""
        If Not actualizar Then Return False
        Dim m As Maestro = Buscar(nombre, codigo)
        MaestroImportar = Grabar(m, clave, campos, valores, True) <> ""
        m.Acabar()
    End Function

    ''' <summary>The company the user picks among A3's (FEmpresaSeleccionar); "" when none.</summary>
    Public Function EmpresaMostrarLista(dbSistema As SW.__DB) As String
        Using f As New FEmpresaSeleccionar(Me, dbSistema)
            If f.ShowDialog() <> DialogResult.OK Then Return ""
            Return If(f.Empresa, "")
        End Using
    End Function

    ''' <summary>The supplier the user picks, the list first filtered by texto; its code, "" when none.</summary>
    Public Shared Function DB_SeleccionarProveedor(db As SW.__DB, texto As String, multiSeleccion As Boolean) As String
        Return db.WPantalla_Seleccion("SELECT CODPRO, NOMPRO, NIFPRO FROM PROVEED ORDER BY NOMPRO", "Proveedores", "", texto, multiSeleccion, 1, "~", ",")
    End Function

    Public Shared Function DB_SeleccionarTipIva(db As SW.__DB, texto As String, multiSeleccion As Boolean) As String
        Return db.WPantalla_Seleccion("SELECT TIPIVA, DESCRIPCION, PORIVA FROM TIPIVA WHERE FECHABAJA IS NULL ORDER BY TIPIVA", "Tipos de IVA", "", texto, multiSeleccion, 1, "~", ",")
    End Function

    ''' <summary>The payment document's name; esRemesable when its entries go to the bank to collect.</summary>
    Public Function DB_DocPagoDimeNombre(db As SW.__DB, docPago As String, ByRef esRemesable As Boolean) As String
        Dim dt As DataTable = Consulta(db, "SELECT DESCDOC, REMESABLE FROM DOCPAG WHERE DOCPAG=@p0", docPago)
        esRemesable = dt.Rows.Count > 0 AndAlso dt.Rows(0)(1).ToString = "T"
        Return If(dt.Rows.Count = 0, "", dt.Rows(0)(0).ToString)
    End Function

    Public Function DB_DocPagRellenaCombo(db As SW.__DB, combo As Object) As Boolean
        Return db.Combo_Rellenar("SELECT DOCPAG FROM DOCPAG ORDER BY DOCPAG", combo)
    End Function

    Public Function DB_FormaPagoDimeNombre(db As SW.__DB, formaPago As String) As String
        Return Valor(db, "SELECT DESCFOR FROM FORMAPAG WHERE FORPAG=@p0", formaPago)
    End Function

    Public Function DB_BancoDimeNombre(db As SW.__DB, codBanco As String, Optional porDefecto As String = "") As String
        Dim nombre As String = Valor(db, "SELECT NOMBAN FROM BANCOS WHERE CODBAN=@p0", codBanco)
        Return If(nombre = "", porDefecto, nombre)
    End Function

    ''' <summary>
    ''' The purchase price of the article in the tariff (the supplier's) and currency on fecha for
    ''' cantidad units: the tariff's line of the latest start date and the greatest quantity reached,
    ''' with its discounts; else the article's purchase price, without discounts.
    ''' </summary>
    Public Function DB_PrecioCompra(db As SW.__DB, codPro As String, tarifa As String, codArt As String, fecha As Date, cantidad As Double, moneda As String,
                                    ByRef dto1 As Double, ByRef dto2 As Double, ByRef dto3 As Double, ByRef dto4 As Double) As Double
        dto1 = 0 : dto2 = 0 : dto3 = 0 : dto4 = 0
        If tarifa = "" Then tarifa = Valor(db, "SELECT TARIFA FROM PROVEED WHERE CODPRO=@p0", codPro)
        Dim dt As DataTable = Consulta(db, "SELECT PRECIO, DESC1, DESC2, DESC3, DESC4 FROM TARIFAC WHERE TARIFA=@p0 AND CODART=@p1 AND MONEDA=@p2 " &
                                           "AND (FECINI IS NULL OR FECINI<=@p3) AND DESDEUNI<=@p4 ORDER BY FECINI DESC, DESDEUNI DESC", tarifa, codArt, moneda, fecha.Date, Math.Abs(cantidad))
        If dt.Rows.Count = 0 Then Return Valor(db, "SELECT PRCCOMPRA FROM ARTICULO WHERE CODART=@p0", codArt).A_Double
        Dim r As DataRow = dt.Rows(0)
        dto1 = db.A_Double(r(1)) : dto2 = db.A_Double(r(2)) : dto3 = db.A_Double(r(3)) : dto4 = db.A_Double(r(4))
        Return db.A_Double(r(0))
    End Function

    ''' <summary>
    ''' What a purchase line of the article takes from A3: its description, purchase account and VAT
    ''' type, and the supplier's price and discounts for one unit today. False when A3 has no such article.
    ''' </summary>
    Public Function DB_ArticuloProDimeDatosCompra(db As SW.__DB, codPro As String, codArt As String, ByRef descripcion As String, ByRef cuenta As String, ByRef tipIva As String,
                                                  ByRef dto1 As Double, ByRef dto2 As Double, ByRef dto3 As Double, ByRef dto4 As Double, ByRef precio As Double) As Boolean
        Dim dt As DataTable = Consulta(db, "SELECT DESCART, CTACOM, TIPIVA FROM ARTICULO WHERE CODART=@p0", codArt)
        If dt.Rows.Count = 0 Then Return False
        descripcion = dt.Rows(0)(0).ToString
        cuenta = dt.Rows(0)(1).ToString
        tipIva = dt.Rows(0)(2).ToString
        precio = DB_PrecioCompra(db, codPro, "", codArt, Today, 1, "EURO", dto1, dto2, dto3, dto4)
        Return True
    End Function

    ''' <summary>Rows of a query of the company database, its values as parameters @p0, @p1...</summary>
    Friend Shared Function Filas(db As SW.__DB, sql As String, ParamArray valores() As Object) As DataTable
        Return Consulta(db, sql, valores)
    End Function

End Class
