' Provides company-level helpers: modal dialogs to pick, edit, create and delete companies, plus a
' family of lookups that read a per-company field and may fall back to a configuration parameter.
' Each lookup keeps two Static locals: the company code it last resolved for and the value it
' found. Repeated calls for the same current company therefore skip the database, and a company
' switch forces a fresh read on the next call. DimeEmpresa feeds SeleccionarEmpresa, which then
' requests the connection. Errors go to MostrarError and become an empty, default or False result
' instead of propagating.
Imports SW.Util
Imports System.Windows.Forms

Namespace StrTrazabilidad
Public Class __Empresa

    ''' <summary>
    ''' The Using block disposes the dialog on every path. Passing an empty title keeps the form's
    ''' own caption.
    ''' </summary>
    Public Function DimeEmpresa(accion As FEmpresaSeleccionar.AccionesSeleccionEmpresa, Optional Titulo As String = "Seleccione empresa") As String
        Using f As New FEmpresaSeleccionar(accion)
            If Titulo <> "" Then f.Text = Titulo
            ' Only an OK close returns the form's chosen company. Any other close returns an empty
            ' string, which callers read as a cancelled choice.
            If f.ShowDialog() = DialogResult.OK Then
                Return f.z_Empresa
            Else
                Return ""
            End If
        End Using

    End Function

    ''' <summary>
    ''' Returns True only when a company was chosen and the connection to it succeeded. A cancelled
    ''' dialog returns False silently, while a failed connection reports the company code before
    ''' returning False.
    ''' </summary>
    Public Function SeleccionarEmpresa() As Boolean
        Try
            Dim empresa = DimeEmpresa(FEmpresaSeleccionar.AccionesSeleccionEmpresa.CambioEmpresa, "Seleccione empresa")
            If empresa <> "" Then
                If _ST.ConectarEmpresa(empresa) Then
                    Return True
                Else
                    MsgBox("Error conectando empresa:" & empresa)
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Shows the company form modally for the given code and disposes it afterwards. The function
    ''' never assigns its result, so it returns False.
    ''' </summary>
    Public Function PantallaPropiedades(Empresa As String) As Boolean
        Try
            Using f As New FEmpresa
                f.z_Empresa = Empresa
                f.ShowDialog()
            End Using
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the current company's background colour, read from its ColorFondo field, or else
    ''' from the ColorFondo configuration parameter.
    ''' </summary>
    Public Function ColorFondo() As Color
        ' Static locals in an instance method persist between calls on the same __Empresa
        ' instance. They act as a one-entry cache keyed by company code.
        Static EmpresaCacheada As String
        Static ColorCacheado As Color
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ColorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "ColorFondo", False)
            ' This is a two-step fallback. A non-numeric company value defers to the configuration
            ' parameter, and if that is also non-numeric the system AppWorkspace colour is used.
            If Not IsNumeric(valor) Then
                valor = _ST.Core.ParametroConfiguracion("ColorFondo")
                If Not IsNumeric(valor) Then
                    ' This fallback is returned without being cached, so every later call reads
                    ' both sources again until a numeric value appears.
                    Return Color.FromName("AppWorkspace")
                End If
            End If
            ' The numeric string is converted implicitly to an Integer and taken as a packed ARGB
            ' value. The cache is updated only after the conversion succeeds, so a failing value
            ' leaves the previous cache untouched.
            Dim colorActual As Color = Color.FromArgb(valor)
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ColorCacheado = colorActual
            Return colorActual

        Catch ex As Exception
            MostrarError(ex)
            Return Color.FromName("AppWorkspace")

        End Try
    End Function

    ''' <summary>
    ''' Returns the default purchase VAT regime: the company's RegIvaCompra field, or the
    ''' RegIvaCompraDefecto parameter when that field is empty.
    ''' </summary>
    Public Function RegIvaCompraDefecto() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "RegIvaCompra", False)
            ' Whatever results, including an empty string when both sources are empty, is cached.
            ' A later edit to either source is therefore not seen until the current company code
            ' changes.
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("RegIvaCompraDefecto")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Follows the same cached pattern: the TipoIvaVenta field falls back to the
    ''' TipoIvaVentaDefecto parameter.
    ''' </summary>
    Public Function TipoIvaVentaDefecto() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "TipoIvaVenta", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("TipoIvaVentaDefecto")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Follows the same cached pattern: the TipoIvaCompra field falls back to the
    ''' TipoIvaCompraDefecto parameter.
    ''' </summary>
    Public Function TipoIvaCompraDefecto() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "TipoIvaCompra", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("TipoIvaCompraDefecto")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Follows the same cached pattern. Note that the field is FormaPagoVenta but the fallback
    ''' parameter is named FPagoVentaDefecto.
    ''' </summary>
    Public Function FormaPagoVentaDefecto() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "FormaPagoVenta", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("FPagoVentaDefecto")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Follows the same cached pattern. The field is FormaPagoCompra and the fallback parameter is
    ''' FPagoCompraDefecto.
    ''' </summary>
    Public Function FormaPagoCompraDefecto() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "FormaPagoCompra", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("FPagoCompraDefecto")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Follows the same cached pattern. The field is TipoCliDefecto and the fallback parameter is
    ''' TipoClienteDefecto.
    ''' </summary>
    Public Function TipoClienteDefecto() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "TipoCliDefecto", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("TipoClienteDefecto")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Follows the same cached pattern. The field is TipoProDefecto and the fallback parameter is
    ''' TipoProveDefecto.
    ''' </summary>
    Public Function TipoProveedorDefecto() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "TipoProDefecto", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("TipoProveDefecto")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Unlike the lookups above, this reads only the company field CampoTipoContableCliNexus with
    ''' no configuration fallback. An empty value is returned and cached as is.
    ''' </summary>
    Public Function NexusCampoTipoContableCli() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "CampoTipoContableCliNexus", False)
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Reads only the company field CampoTipoContableProNexus, with no fallback. Its result is
    ''' cached per company like the others.
    ''' </summary>
    Public Function NexusCampoTipoContablePro() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "CampoTipoContableProNexus", False)
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Reads only the company field TipoContableNexus, with no fallback. Its result is cached per
    ''' company.
    ''' </summary>
    Public Function NexusTipoContable() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "TipoContableNexus", False)
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the EmpresaNexus field first and falls back to the NexusEmpresa parameter. The result
    ''' is cached per company.
    ''' </summary>
    Public Function NexusEmpresa() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "EmpresaNexus", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("NexusEmpresa")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the BaseDatosNexus field first and falls back to the NexusBaseDatos parameter. The
    ''' result is cached per company.
    ''' </summary>
    Public Function NexusBaseDatos() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "BaseDatosNexus", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("NexusBaseDatos")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the ConexionNexus field first and falls back to the NexusCadenaConexion parameter. The
    ''' result is cached per company.
    ''' </summary>
    Public Function NexusConexion() As String
        Static EmpresaCacheada As String
        Static ValorCacheado As String
        Try
            If EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo Then
                'Optimizacion datos cacheados
                Return ValorCacheado
            End If
            Dim valor As String = _ST.Core.Sistema.Empresa.DimeValorCampo(_ST.Core.Sistema.Empresa.Codigo, "ConexionNexus", False)
            If valor = "" Then valor = _ST.Core.ParametroConfiguracion("NexusCadenaConexion")
            EmpresaCacheada = _ST.Core.Sistema.Empresa.Codigo
            ValorCacheado = valor
            Return valor

        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the T_Empresas row whose Empresa column matches the code, reading from dbComunes. An
    ''' empty code short-circuits to Nothing without querying, and the code is quoted through
    ''' PonComillas before being embedded.
    ''' </summary>
    Public Function DataRow(Empresa As String) As DataRow
        If Empresa = "" Then Return Nothing
        Dim sql = "SELECT * FROM T_Empresas "
        sql = sql & " WHERE Empresa=" & _ST.Core.dbComunes.SQL.PonComillas(Empresa)
        Return _ST.Core.dbComunes.DimeDataRow(sql)
    End Function
    ''' <summary>
    ''' Only administrators reach the new-record screen over T_Empresas, and its result is returned.
    ''' For anyone else, or after an error, the result is the default False.
    ''' </summary>
    Public Function Nueva() As Boolean
        Try
            If _ST.Core.Sistema.EsAdministrador(False, "") Then
                Dim sql = "SELECT * FROM T_Empresas "
                Return _ST.Core.Sistema.W_PantallaNuevoRegistro(sql,
                                                              "Nueva empresa")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Requires an administrator and an explicit Yes before anything is deleted. Declining, lacking
    ''' rights or an exception all return False.
    ''' </summary>
    Public Function Borrar(Empresa As String) As Boolean
        Try
            If _ST.Core.Sistema.EsAdministrador(False, "") Then
                If MsgBox("¿Está seguro de que desea eliminar la empresa " & Empresa &
                       "?" & vbCrLf &
                       "Se perderá el acceso. No se borrará la base de datos.", vbYesNo) = vbYes Then
                    ' Only the T_Empresas row is deleted, which matches the warning that the
                    ' company's database itself is kept.
                    Dim sql = "DELETE FROM T_Empresas "
                    sql = sql & " WHERE Empresa=" & _ST.Core.dbComunes.SQL.PonComillas(Empresa)
                    ' Returns True only when EjecutarSql reports success; otherwise an error
                    ' message names the company.
                    If _ST.Core.dbComunes.EjecutarSql(sql, False) Then
                        Return True
                    Else
                        MsgBox("Error borrando empresa " & Empresa)
                    End If
                End If
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

End Class
End Namespace
