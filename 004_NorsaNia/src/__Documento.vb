''' <summary>
''' A document master: a header table (the master itself) with third party, dates and numbering
''' fields, and its lines (__Lineas), a master on the lines table linked by the document code.
''' </summary>
Public Class __Documento
    Inherits __Maestro

    ''' <summary>
    ''' Kept by the document and read through TipoDoc; nothing in this class branches on it.
    ''' </summary>
    Public Enum TiposDoc
        Ninguno
        DepositoCli
        DepositoProcesos
    End Enum

    ''' <summary>Header fields of a document and the masters its codes refer to.</summary>
    Public Structure EstructuraDatosCab
        ''' <summary>
        ''' Campo* members are header field names, and TiposTercero, Terceros and Centros are the
        ''' masters their codes refer to. Empresa, Delegacion and Serie are values a new document
        ''' starts with.
        ''' </summary>
        Dim CampoFecha As String
        Dim TiposTercero As __Maestro
        Dim CampoTipoTercero As String
        Dim Terceros As __Maestro
        Dim CampoTercero As String
        Dim Centros As __Maestro
        Dim CampoCentro As String
        Dim CampoRefTercero As String
        Dim CampoEmpresa As String
        Dim CampoDelegacion As String
        Dim CampoEjercicio As String
        Dim CampoSerie As String
        Dim CampoNumero As String
        Dim Empresa As String
        Dim Delegacion As String
        Dim Serie As String
    End Structure

    ''' <summary>
    ''' Only the date field is required. A default whose field name is left empty is skipped when a
    ''' new header is filled.
    ''' </summary>
    Public Shared Function Crear_DCab(campoFecha As String, Optional tiposTercero As __Maestro = Nothing, Optional campoTipoTercero As String = "", Optional terceros As __Maestro = Nothing,
                                      Optional campoTercero As String = "", Optional centros As __Maestro = Nothing, Optional campoCentro As String = "", Optional campoRefTercero As String = "",
                                      Optional campoEmpresa As String = "", Optional campoDelegacion As String = "", Optional campoEjercicio As String = "", Optional campoSerie As String = "",
                                      Optional campoNumero As String = "", Optional empresa As String = "", Optional delegacion As String = "", Optional serie As String = "") As EstructuraDatosCab
        ' A structure value: any member not assigned would stay Nothing, so all of them are set
        ' from the arguments.
        Dim d As EstructuraDatosCab
        d.CampoFecha = campoFecha : d.TiposTercero = tiposTercero : d.CampoTipoTercero = campoTipoTercero : d.Terceros = terceros : d.CampoTercero = campoTercero
        d.Centros = centros : d.CampoCentro = campoCentro : d.CampoRefTercero = campoRefTercero : d.CampoEmpresa = campoEmpresa : d.CampoDelegacion = campoDelegacion
        d.CampoEjercicio = campoEjercicio : d.CampoSerie = campoSerie : d.CampoNumero = campoNumero : d.Empresa = empresa : d.Delegacion = delegacion : d.Serie = serie
        Return d
    End Function

    Private ReadOnly _tipoDoc As TiposDoc
    Private ReadOnly _cab As EstructuraDatosCab
    Private ReadOnly _lineas As __Lineas

    Public Sub New(cnx As __Conexion, tipoDoc As TiposDoc, nombre As String, ddDoc As EstructuraDatosMaestros, ddCab As EstructuraDatosCab, ddLin As __Lineas.EstructuraDatosLin,
                   Optional descripcion As String = "", Optional base As __Conexion.BasesDeDatos = __Conexion.BasesDeDatos.Principal)
        ' The base is built first because __Lineas reads the header's connection, name,
        ' description and database, so the lines are created last.
        MyBase.New(cnx, nombre, ddDoc, descripcion, 0, base)
        _tipoDoc = tipoDoc
        _cab = ddCab
        TipoMaestro = TiposDeMaestros.Documento
        ' A document's events are typed by its name; a master named "Pedidos" gets "Doc_Pedidos".
        TipoEvento = "Doc_" & nombre
        _lineas = New __Lineas(Me, ddLin)
    End Sub

    Public ReadOnly Property TipoDoc As TiposDoc
        Get
            Return _tipoDoc
        End Get
    End Property

    Public ReadOnly Property DatosCab As EstructuraDatosCab
        Get
            Return _cab
        End Get
    End Property

    ''' <summary>A new document's header starts with the company, branch and series it was made with, this year and today.</summary>
    Public Overrides Function WinForm_EdicionRelleno(ff As FEdicion) As Boolean
        If ff.EsNuevo Then
            ' Pairs of field and default: the structure's company, branch and series, the current
            ' year as text, and today in the current culture's short date format.
            For Each v In {(_cab.CampoEmpresa, _cab.Empresa), (_cab.CampoDelegacion, _cab.Delegacion), (_cab.CampoSerie, _cab.Serie), (_cab.CampoEjercicio, CStr(Today.Year)), (_cab.CampoFecha, Format(Today, "d"))}
                ' A pair with an empty field or value sets nothing, and a field for which
                ' DimeControl gives Nothing is skipped too.
                Dim c = If(String.IsNullOrEmpty(v.Item1) OrElse String.IsNullOrEmpty(v.Item2), Nothing, ff.DimeControl(v.Item1))
                ' Only empty controls take the default, so text already on a new record is kept.
                If c IsNot Nothing AndAlso c.Text = "" Then c.Text = v.Item2
            Next
        End If
        ' The base filling runs after the defaults, and its result is returned.
        Return MyBase.WinForm_EdicionRelleno(ff)
    End Function

    Public ReadOnly Property Lineas As __Lineas
        Get
            Return _lineas
        End Get
    End Property

    ''' <summary>The lines of a document: a master on the lines table whose document field holds the header's code.</summary>
    Public Class __Lineas
        Inherits __Maestro

        ''' <summary>
        ''' DD describes the lines table itself; the other members name its fields, and Articulos is
        ''' the master that CampoArticulo's codes refer to.
        ''' </summary>
        Public Structure EstructuraDatosLin
            Dim DD As EstructuraDatosMaestros
            Dim CampoDocumento As String
            Dim CampoLinea As String
            Dim CampoOrden As String
            Dim CampoArticulo As String
            Dim Articulos As __Maestro
            Dim CampoConcepto As String
            Dim CampoDescripcion As String
            Dim CamposDetalle As String
            Dim CampoUds As String
            Dim CampoKgs As String
            Dim CampoPrecio As String
            Dim CampoObservacion As String
        End Structure

        ''' <summary>Describes the lines table. The fields between the description and the detail list are kept by the callers' documents.</summary>
        Public Shared Function Crear_DLin(tabla As String, aliasTabla As String, campoId As String, camposCodigo As String, campoNombre As String, campoDocumento As String,
                                          campoLinea As String, campoOrden As String, Optional campoArticulo As String = "", Optional articulos As __Maestro = Nothing,
                                          Optional campoConcepto As String = "", Optional campoDescripcion As String = "", Optional campoUd As String = "", Optional campoPrecio As String = "",
                                          Optional campoImporteDivisa As String = "", Optional campoDto1 As String = "", Optional campoDto2 As String = "", Optional campoDto3 As String = "",
                                          Optional campoImporte As String = "", Optional campoIva As String = "", Optional campoRecargo As String = "", Optional campoLote As String = "",
                                          Optional camposDetalle As String = "", Optional campoTipoUd As String = "", Optional campoUds As String = "", Optional campoKgs As String = "",
                                          Optional campoTipoPrecio As String = "", Optional campoObservacion As String = "") As EstructuraDatosLin
            Dim d As EstructuraDatosLin
            ' The lines table has no audit fields: the creation, modification and cancellation
            ' names are empty, and the observation field serves as the master's observations
            ' field.
            d.DD = Crear_DD(tabla, aliasTabla, campoId, camposCodigo, campoNombre, "", "", "", "", "", "", campoObservacion, True, 0)
            d.CampoDocumento = campoDocumento : d.CampoLinea = campoLinea : d.CampoOrden = campoOrden : d.CampoArticulo = campoArticulo : d.Articulos = articulos
            d.CampoConcepto = campoConcepto : d.CampoDescripcion = campoDescripcion : d.CamposDetalle = camposDetalle : d.CampoUds = campoUds : d.CampoKgs = campoKgs
            d.CampoPrecio = campoPrecio : d.CampoObservacion = campoObservacion
            Return d
        End Function

        Private ReadOnly _doc As __Documento
        Private ReadOnly _lin As EstructuraDatosLin

        Public Sub New(doc As __Documento, ddLin As EstructuraDatosLin)
            ' The lines master shares the header's connection and database and is named after the
            ' header, as in "Pedidos_Lineas", with " (líneas)" added to the description.
            MyBase.New(doc.Conexion, doc.NombreMaestro & "_Lineas", ddLin.DD, doc.DescripcionMaestro & " (líneas)", 0, doc.Base)
            _doc = doc
            _lin = ddLin
            ' Lines are ordered by their own order field, set after the base constructor has run.
            CampoOrden = ddLin.CampoOrden
        End Sub

        ''' <summary>The condition of the lines of a document, given its id (or code when the header has no id).</summary>
        Public Function CondicionDocumento(idDocumento As Integer) As String
            ' When the header has no id field, the number itself is used as the code, so 12 gives
            ' "12". Otherwise the header's DimeCodigo turns the id into its code.
            Dim codigo As String = If(_doc.CampoId = "", idDocumento.ToString, _doc.DimeCodigo(idDocumento))
            ' The code is quoted by the database's SQL helper before it is joined to the lines'
            ' document field.
            Return _lin.CampoDocumento & "=" & Database.SQL.PonComillas(codigo)
        End Function

        ''' <summary>
        ''' The same condition, for a caller that already has the document's code.
        ''' </summary>
        Public Function CondicionDocumento(codigoDocumento As String) As String
            Return _lin.CampoDocumento & "=" & Database.SQL.PonComillas(codigoDocumento)
        End Function

    End Class

End Class
