Namespace StrTrazabilidad
Module ModGlobal
  '==================================================================================
  '  M o d u l e   G l o b a l 
  '----------------------------------------------------------------------------------
  '   Contiene todas las "Variables GLOBALES", este modulo se almacenara como una 
  '      clase, de tal forma que podrán ser accedidas directamente todas
  '      las variables y funciones con tan solo poner 
  '
  '      ModGlobal.XXXXXX 
  '      
  '----------------------------------------------------------------------------------  

  '==================================================================================
  'V a r i a b l e s   P ú b l i c a s   G l o b a l e s 
  '----------------------------------------------------------------------------------  
  Public _GrabarLog As Boolean = False

  Public _ST As __StrTrazabilidad
  Public _Sesion As StrTrazabilidad.StrT.Sesion
  Public ReadOnly Property ST As __StrTrazabilidad
    Get
      Return _ST
    End Get
  End Property

  Public Gl_FinalizarAlCerrar As Boolean

  ''' <summary>
  ''' Separators follow the current culture, so 1234567.5 shows as 1,234,567.50.
  ''' </summary>
  Public Gl_FormatoEur As String = "#,###,##0.00"
  ''' <summary>
  ''' Both counts are 2, matching the two decimals in Gl_FormatoEur and Gl_FormatoPrecioEur.
  ''' </summary>
  Public Gl_NDecimalesEur As Integer = 2
  Public Gl_NDecimalesPrecioEur As Integer = 2
  ''' <summary>
  ''' No decimals are shown, so 1234567.4 shows as 1,234,567.
  ''' </summary>
  Public Gl_FormatoPts As String = "#,###,###,##0"
  Public Gl_FormatoPrecioEur As String = "#,###,##0.00"

  ''' <summary>
  ''' These table names stay Nothing until assigned, and this module never sets them.
  ''' </summary>
  Public TablaFraVCab As String
  Public TablaFraVLin As String
  Public TablaFraVRes As String
  Public TablaFraVObs As String
  Public TablaFraVVto As String

  Public TablaFraCCab As String
  Public TablaFraCLin As String
  Public TablaFraCRes As String
  Public TablaFraCObs As String
  Public TablaFraCVto As String

  Public TablaZonas As String
  Public TablaProvincias As String
  Public TablaTiposArt As String
  Public TablaContactos As String

End Module
End Namespace
