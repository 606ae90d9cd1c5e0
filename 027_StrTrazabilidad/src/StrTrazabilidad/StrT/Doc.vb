' Holds a document's type, identifier, state and print count, and loads its data when the
' identifier is assigned for CPV or Vales documents. Because the Id setter reads the current type,
' Tipo must be set before Id for any loading to happen. A shared helper lets the user pick a
' counter series for the current year, company and delegation.
Imports SL
Imports DorraLor.DX

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

#Region " Propiedades "
    Private _Tipo As TiposDocumentos
    Private _Id As Integer
    Private _sId As String
    Private _Estado As Estados
    Private _NumImpresione As Integer
    Private _DRC As DataRow
    Private _DTL As DataTable
    Private _DTR As DataTable

    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal Value As Integer)
            _Id = Value

            ' Only CPV and Vales call CargarDatos, and they do so on every assignment, even when
            ' the value has not changed; other types just store the identifier.
            Select Case _Tipo
                Case TiposDocumentos.CPV, TiposDocumentos.Vales
                    CargarDatos()
            End Select


        End Set
    End Property

    Public Property sId() As String
        Get
            Return _sId
        End Get
        Set(ByVal Value As String)
            _sId = Value
        End Set
    End Property
    Public Property NumImpresione() As Integer
        Get
            Return _NumImpresione
        End Get
        Set(ByVal Value As Integer)
            _NumImpresione = Value
        End Set
    End Property
    Public Property Estado() As Estados
        Get
            Return _Estado
        End Get
        Set(ByVal Value As Estados)
            _Estado = Value
        End Set
    End Property
    Public Property Tipo() As TiposDocumentos
        Get
            Return _Tipo
        End Get
        Set(ByVal Value As TiposDocumentos)
            _Tipo = Value
        End Set
    End Property
#End Region

#Region " Metodos"

    Friend Shared Function SeleccionarSerie(tipo As String, ctr As Windows.Forms.Control) As String
        Try
            Dim SQL As String
            SQL = "SELECT DISTINCT SERIE,DESCRIPCION FROM TB_CONTADORES"
            SQL = SQL & " WHERE TIPO=" & _Sesion.Db.SQL.PonComillas(tipo)
            ' The year filter is the DimeFecha date formatted as yyyy and is left unquoted, so it
            ' is compared as a number.
            SQL = SQL & " AND EJERCICIO=" & Format(_ST.Core.DimeFecha(False), "yyyy")
            SQL = SQL & " AND EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
            SQL = SQL & " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
            SQL = SQL & " ORDER BY SERIE"
            Return _ST.Core.Utilidades.Seleccionar(ctr, SQL, "Serie", False, Nothing, "")
        Catch ex As Exception
            ' Any failure is shown to the user, and the caller gets an empty string instead of an
            ' exception.
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

#End Region

End Class
End Namespace
