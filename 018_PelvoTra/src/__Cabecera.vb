' Splits one tab-separated header line into column names. For each of six prefixes (CLI_, PRO_,
' CAB_, CABF_, LIN_, LINF_), it collects the names of the columns that carry that prefix, with the
' prefix removed. The constructor runs Procesar at once. Procesar calls DimeCampos once per prefix
' and stores each list and its count. The public Valores arrays are not filled here; code using
' this class reads them by the same index as the matching Campos…Evdebex list.
Imports SW.Util

Public Class __Cabecera

#Region "Datos de la cabecera"

    Private _lineaCabecera As String

    Private _Campos As String()
    Private _nCampos As Integer

    ''' <summary>
    ''' Each Campos…Evdebex list holds column names stripped of their prefix, in header order. The
    ''' matching _NCampos… field is its real length, because with no match the array still has one
    ''' Nothing element.
    ''' </summary>
    Private _CamposCliEvdebex As String() = Nothing
    Private _NCamposCli As Integer
    Public ValoresCli As String() = Nothing
    Private _CamposProEvdebex As String() = Nothing
    Private _NCamposPro As Integer
    Public ValoresPro As String() = Nothing
    Private _CamposCabEvdebex As String() = Nothing
    Private _NCamposCab As Integer
    Public ValoresCab As String() = Nothing
    Private _CamposCabFEvdebex As String() = Nothing
    Private _NCamposCabF As Integer
    ''' <summary>
    ''' The CABF_ and LINF_ values are numeric (Double); the other groups are text.
    ''' </summary>
    Public ValoresCabF As Double() = Nothing
    Private _CamposLinEvdebex As String() = Nothing
    Private _NCamposLin As Integer
    Public ValoresLin As String() = Nothing
    Private _CamposLinFEvdebex As String() = Nothing
    Private _NCamposLinF As Integer
    Public ValoresLinF As Double() = Nothing

    Public ReadOnly Property Campos As String()
        Get
            Return _Campos
        End Get
    End Property
    Public ReadOnly Property NCampos As Integer
        Get
            Return _nCampos
        End Get
    End Property
    Public ReadOnly Property NCamposCli As Integer
        Get
            Return _NCamposCli
        End Get
    End Property
    Public ReadOnly Property NCamposPro As Integer
        Get
            Return _NCamposPro
        End Get
    End Property
    Public ReadOnly Property NCamposCab As Integer
        Get
            Return _NCamposCab
        End Get
    End Property
    Public ReadOnly Property NCamposCabF As Integer
        Get
            Return _NCamposCabF
        End Get
    End Property
    Public ReadOnly Property NCamposLin As Integer
        Get
            Return _NCamposLin
        End Get
    End Property
    Public ReadOnly Property NCamposLinF As Integer
        Get
            Return _NCamposLinF
        End Get
    End Property

    Public ReadOnly Property CamposCliEvdebex As String()
        Get
            Return _CamposCliEvdebex
        End Get
    End Property
    Public ReadOnly Property CamposProEvdebex As String()
        Get
            Return _CamposProEvdebex
        End Get
    End Property
    Public ReadOnly Property CamposCabEvdebex As String()
        Get
            Return _CamposCabEvdebex
        End Get
    End Property
    Public ReadOnly Property CamposCabFEvdebex As String()
        Get
            Return _CamposCabFEvdebex
        End Get
    End Property
    Public ReadOnly Property CamposLinEvdebex As String()
        Get
            Return _CamposLinEvdebex
        End Get
    End Property
    Public ReadOnly Property CamposLinFEvdebex As String()
        Get
            Return _CamposLinFEvdebex
        End Get
    End Property

    Public Sub New(lineaCabecera_ As String)
        _lineaCabecera = lineaCabecera_

        Procesar()
    End Sub

    Private Function Procesar() As Boolean
        Try
            _Campos = _lineaCabecera.Split(vbTab)
            ' Holds the upper bound, not the count: a header of five fields gives 4, and a header
            ' with a single field gives 0.
            _nCampos = _Campos.GetUpperBound(0)
            _NCamposCli = DimeCampos("CLI_", _Campos, _CamposCliEvdebex)
            _NCamposPro = DimeCampos("PRO_", _Campos, _CamposProEvdebex)
            _NCamposCab = DimeCampos("CAB_", _Campos, _CamposCabEvdebex)
            _NCamposCabF = DimeCampos("CABF_", _Campos, _CamposCabFEvdebex)
            _NCamposLin = DimeCampos("LIN_", _Campos, _CamposLinEvdebex)
            _NCamposLinF = DimeCampos("LINF_", _Campos, _CamposLinFEvdebex)
        Catch ex As Exception
            MostrarError(ex, "Función Procesar (__Cabecera)")
            Throw ex
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Matching ignores case and needs the column name to be longer than the prefix, so a bare
    ''' "CLI_" is ignored; for example "cli_NOMCLI" with prefix "CLI_" yields "NOMCLI". The fourth
    ''' character differs ("F" versus "_"), so CABF_ and LINF_ columns never land in the CAB_ or
    ''' LIN_ lists.
    ''' </summary>
    Private Function DimeCampos(Prefijo As String, Campos As String(), ByRef CamposCalc As String()) As Integer
        Dim n As Integer = 0
        ' Resets the output first, so the caller's previous array is never kept; a prefix with no
        ' matches leaves one Nothing element and returns 0.
        ReDim CamposCalc(0)
        If Prefijo = "" Then Return 0
        Dim lArticulo As Integer = Prefijo.Length
        For Each CampoArticulo As String In Campos
            If CampoArticulo = "" Then Continue For
            If CampoArticulo.Length > lArticulo Then
                If CampoArticulo.Substring(0, lArticulo).ToUpper = Prefijo.ToUpper Then
                    n += 1
                    ' Grows the array by one slot per match, keeping the names already found.
                    ReDim Preserve CamposCalc(n - 1)
                    CamposCalc(n - 1) = CampoArticulo.Substring(lArticulo)
                End If
            End If
        Next

        Return n
    End Function

#End Region

End Class
