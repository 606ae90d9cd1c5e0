' Looks up third parties (terceros) to return line discounts, names with status fields, and an
' overall discount percentage, and opens selection lists of them. DimeDescuentoLinea reads
' TB_TERC_DTO, first for the exact article and then for the article's family. DimePorcDescuento
' compounds the tercero, centro and promotion percentages into one total, which DimeDescuento
' passes on. SeleccionarPorTipo builds its WHERE clause from DimeCondPredefinida plus optional
' field filters, can UNION in a centros view, and hands the SQL to the selection window. Most
' methods catch errors, show them through SW.Util.MostrarError and return 0, "" or False.
Imports NorsaNia
Imports System.Windows.Forms
Imports System.Windows.Forms.AxHost
Imports SL.Datos
Imports StrExtensiones.Extensiones

Partial Public Class __Core
  Partial Public Class __Empresa
    Partial Public Class __Terceros
      Inherits NorsaNia.__Maestro


      ''' <summary>
      ''' Returns the line discount and, through the ByRef Dto2..Dto5, the four extra discounts, all
      ''' as percentages read from TB_TERC_DTO. A row whose tercero, type or centro is '*' matches
      ''' any value. The DESC ordering ranks specific codes ahead of '*', which sorts below digits
      ''' and letters in ASCII-based collations.
      ''' </summary>
      Public Function DimeDescuentoLinea(ByRef Tercero As String, ByRef Centro As String, ByRef TipoTercero As String,
                                         ByRef Articulo As String, Optional ByRef Dto2 As Double = 0, Optional ByRef Dto3 As Double = 0,
                                         Optional ByRef Dto4 As Double = 0, Optional ByRef Dto5 As Double = 0) As Double
        ' Outputs are zeroed first, so a search that finds no row leaves every extra discount at 0
        ' as well as the return value.
        Try
          Dto2 = 0
          Dto3 = 0
          Dto4 = 0
          Dto5 = 0

          Dim strOrden As String = "D.COD_TERCERO DESC,D.TIPO_TERCERO DESC,D.COD_CENTRO DESC,D.COD_ARTICULO DESC"
          ' The tercero, type and centro part is kept apart from the article test because the
          ' family fallback reuses it with a different article condition.
          Dim strCondicion As String = "(D.COD_TERCERO=" & Tercero.SQL_EntreComillas("'") &
                                       " OR D.COD_TERCERO='*') AND (D.TIPO_TERCERO=" & TipoTercero.SQL_EntreComillas("'") & " OR D.TIPO_TERCERO='*')" &
                                       " AND (D.COD_CENTRO='*' OR D.COD_CENTRO=" & Centro.SQL_EntreComillas("'") & ")"
          Dim strSQL As String
          strSQL = "SELECT PORC_DTO_LINEA,PORC_DTO2,PORC_DTO3,PORC_DTO4,PORC_DTO5 FROM TB_TERC_DTO D"
          strSQL &= " WHERE " & strCondicion & " AND (D.COD_ARTICULO=" & Articulo.SQL_EntreComillas("'") & ")"
          strSQL &= " ORDER BY " & strOrden

          Dim ValoresC As Object() = _DB.DimeValorCampos(strSQL)
          ' Nothing means neither the article nor any wildcard row matched. Only then are
          ' discounts defined for the whole family tried.
          If ValoresC Is Nothing Then
            '-Miro si existe el descuento para toda la familia...
            strSQL = "SELECT D.PORC_DTO_LINEA,D.PORC_DTO2,D.PORC_DTO3,D.PORC_DTO4,D.PORC_DTO5 FROM TB_TERC_DTO AS D JOIN ARTICULOS AS A ON D.FAMILIA=A.FAMILIA"
            strSQL &= " WHERE " & strCondicion & " AND D.COD_ARTICULO='*' AND A.COD_ARTICULO=" & Articulo.SQL_EntreComillas("'")
            strSQL &= " ORDER BY " & strOrden & ",D.FAMILIA DESC"
            ValoresC = _DB.DimeValorCampos(strSQL)
            If Not ValoresC Is Nothing Then
              Dto2 = _DB.A_Double(ValoresC(1))
              Dto3 = _DB.A_Double(ValoresC(2))
              Dto4 = _DB.A_Double(ValoresC(3))
              Dto5 = _DB.A_Double(ValoresC(4))
              Return _DB.A_Double(ValoresC(0))
            Else
              Return 0
            End If
          Else
            Dto2 = _DB.A_Double(ValoresC(1))
            Dto3 = _DB.A_Double(ValoresC(2))
            Dto4 = _DB.A_Double(ValoresC(3))
            Dto5 = _DB.A_Double(ValoresC(4))
            Return _DB.A_Double(ValoresC(0))
          End If

        Catch ex As Exception
          ' On an exception the error is shown and 0 is returned. Any Dto outputs assigned before
          ' the failure keep their values.
          SW.Util.MostrarError(ex)
          Return 0
        End Try
      End Function


      ''' <summary>
      ''' Returns NOMBRE for the code and fills the optional ByRef outputs with the other name,
      ''' default client type, supplier type, situation and block date. An empty code returns ""
      ''' without touching the outputs.
      ''' </summary>
      Public Function DimeNombre_y_mas(ByVal CodTercero As String, Optional ByRef RespOtroNombre As String = "",
                                       Optional ByRef RespCodTipoCliente As String = "", Optional ByRef RespCodTipoProveedor As String = "", Optional ByRef RespSituacion As String = "",
                                       Optional ByRef RespFechaBloqueo As String = "") As String
        Try
          If CodTercero = "" Then Return ""
          Dim strSQL As String
          strSQL = "SELECT NOMBRE,OTRO_NOMBRE,COD_TIPO_DEFECTO,COD_TIPO_P,SITUACION,FECHA_BLOQUEO FROM " & _DB.SQL.ColocarPrefijoTabla( _core.Empresa.TablaTerceros) & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'")
          Dim ValoresC As Object() = _DB.DimeValorCampos(strSQL)
          If ValoresC Is Nothing Then
            ' When the code does not exist, every output is cleared so the caller does not keep
            ' values from an earlier tercero.
            RespOtroNombre = "" : RespCodTipoCliente = "" : RespCodTipoProveedor = "" : RespSituacion = "" : RespFechaBloqueo = ""
            Return ""
          End If
          RespOtroNombre = ValoresC(1).ToString
          RespCodTipoCliente = ValoresC(2).ToString
          RespCodTipoProveedor = ValoresC(3).ToString
          RespSituacion = ValoresC(4).ToString
          RespFechaBloqueo = ValoresC(5).ToString
          Return ValoresC(0).ToString
        Catch ex As Exception
          SW.Util.MostrarError(ex)
          Return ""
        End Try
      End Function


      ''' <summary>
      ''' An empty code returns Cancel without checking any permission. Otherwise the profile needs
      ''' both ACCESO_TERCEROS and TERCEROS_EDITAR, or an exception is thrown that the caller must
      ''' handle.
      ''' </summary>
      Public Overrides Function WinPantallaEditar(ByRef codTercero As String, Optional filtro As String = "") As DialogResult
        If Not codTercero = "" Then
          If _core.Permisos.TienePermisos(_core.Conexion.Identificacion.Perfil, "ACCESO_TERCEROS") Then
            Dim Clave As String = "TERCEROS_EDITAR"
            If _core.Permisos.TienePermisos(_core.Conexion.Identificacion.Perfil, Clave, True) Then
              Return MyBase.WinPantallaEditar(codTercero, filtro)
            Else
              Throw New Exception("Sin permisos de editar tercero")
            End If
          Else
            Throw New Exception("Sin permisos de editar tercero")
          End If
        End If
        Return DialogResult.Cancel
      End Function

      ''' <summary>
      ''' Opens a selection list of terceros and returns the chosen value. Filtro is searched with
      ''' LIKE on the code, name and configured fields. TipoCorto, Tipo and the remaining parameters
      ''' narrow the list.
      ''' </summary>
      Public Function SeleccionarPorTipo(Filtro As String, Optional TipoCorto As String = "", Optional Tipo As String = "", Optional NoEditar As Boolean = False,
                                  Optional Agente As String = "", Optional Ruta As String = "", Optional Zona As String = "", Optional Tarifa As String = "",
                                  Optional Mercado As String = "", Optional Sector As String = "", Optional Situacion As String = "A", Optional Agente2 As String = "",
                                  Optional Agente3 As String = "", Optional ComercialInterno As String = "") As String

        Try
          Dim CondicionWhere As String = Filtro '-No toma bien las Ñ en la LIKE
          Dim strSQL As String
          Dim CondicionFiltro As String
          Dim CondicionEstado1 As String = ""
          Dim CampoBuscarTerceros As String

          ' "P", "C" and "T" restrict the list to suppliers, clients or carriers. Any other value,
          ' including "", lists all terceros.
          Select Case TipoCorto
            Case "P"
              CondicionFiltro = DimeCondPredefinida("T", "PROVEEDOR", CondicionWhere, Tipo, True)
            Case "C"
              CondicionFiltro = DimeCondPredefinida("T", "CLIENTE", CondicionWhere, Tipo, True)
            Case "T"
              CondicionFiltro = DimeCondPredefinida("T", "TRANSPORTISTA", CondicionWhere, Tipo, True)
            Case Else
              CondicionFiltro = DimeCondPredefinida("T", "TERCERO", CondicionWhere, Tipo, True)
          End Select

          ' Each non-empty parameter appends its own fragment on the T alias, with ";" passed as
          ' the separator argument.
          If Not Agente = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "AGENTE", Agente, , , ";")
          If Not Agente2 = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "AGENTE2", Agente2, , , ";")
          If Not Agente3 = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "AGENTE3", Agente3, , , ";")
          If Not ComercialInterno = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "COMERCIAL_INT", ComercialInterno, , , ";")
          If Not Ruta = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "RUTA", Ruta, , , ";")
          If Not Zona = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "COD_ZONA", Zona, , , ";")
          If Not Tarifa = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "TARIFA", Tarifa, , , ";")
          If Not Mercado = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "MERCADO", Mercado, , , ";")
          If Not Sector = "" Then CondicionEstado1 &= _DB.SQL.DimeFiltroSucesivo("T", "SECTOR", Sector, , , ";")

          ' Situacion defaults to "A". Passing "" removes the situation filter altogether.
          If Not Situacion = "" Then CondicionEstado1 = CondicionEstado1 & " AND T.SITUACION=" & Situacion.SQL_EntreComillas("'") & " "
          ' COALESCE lets rows with no EMPRESA count as belonging to the current company. Because
          ' this fragment is always added, CondicionEstado1 is never empty and begins with " AND",
          ' which the later Replace of " WHERE  AND " removes.
          CondicionEstado1 &= " AND COALESCE(T.EMPRESA," & _DB.SQL.PonComillas(_core.Sistema.Empresa.Codigo) & ")=" & _DB.SQL.PonComillas(_core.Sistema.Empresa.Codigo)

          ' CamposBuscarTerceros is a comma-separated column list. It is shown as extra columns
          ' here and also searched with LIKE in DimeCondPredefinida.
          CampoBuscarTerceros = _core.ParametroConfiguracion("CamposBuscarTerceros")
          ' NoEditar adds DIRECCION and POBLACION to the list and always names V_TERCEROS_TIPO in
          ' the FROM clause.
          If NoEditar Then
            '-Añado si lo he elegido los Centros (2020-12-22)
            strSQL = "SELECT DISTINCT T.COD_TERCERO,T.NOMBRE,"
            If CampoBuscarTerceros <> "" Then strSQL &= CampoBuscarTerceros & ","
            strSQL &= "T.DIRECCION,T.POBLACION"
            strSQL &= " FROM V_TERCEROS_TIPO," & _core.Empresa.TablaTerceros & " T"
            ' In this branch the state conditions follow the name or type condition when one
            ' exists, and stand alone otherwise.
            If Trim(CondicionFiltro) <> "" Then
              strSQL &= " WHERE " & CondicionFiltro & " " & CondicionEstado1
            ElseIf Not CondicionEstado1 = "" Then
              strSQL &= (" WHERE " & CondicionEstado1).Replace(" WHERE  AND ", " WHERE ")
            End If

            '-Une los datos de los Centros con los de terceros...
            If _core.ParametroConfiguracion("UnirDatosTerceroYCentro").A_Integer Then
              ' The finished query is duplicated: one copy reads V_TERC_TIPO and the other
              ' V_CENTROS_TIPO, and the two are joined by UNION. ORDER BY then applies to the
              ' combined result. This relies on every occurrence of the view name being swapped by
              ' Replace.
              CondicionFiltro = strSQL
              CondicionFiltro = CondicionFiltro.Replace("V_TERCEROS_TIPO", "V_TERC_TIPO")
              strSQL = strSQL.Replace("V_TERCEROS_TIPO", "V_CENTROS_TIPO")
              strSQL = CondicionFiltro & " UNION " & strSQL

              strSQL &= " ORDER BY COD_TERCERO"
            End If
            Return _DB.WPantalla_Seleccion(strSQL, "Seleccione tercero", "", "", False, 1, "~", ";")
          End If

          '-Con esto accedo a campos auxiliares de la tabla de Terceros para colocarlos en el select y me devuelva el dato correcto,
          '  lo utilizo a la vez para ver si si he hecho algun filtro por tipo
          If Trim(CondicionFiltro) <> "" Then
            ' A name or type condition exists, so DISTINCT removes duplicates produced by the join
            ' with the type view.
            strSQL = "SELECT DISTINCT T.COD_TERCERO,T.NOMBRE"
            If CampoBuscarTerceros <> "" Then strSQL &= "," & CampoBuscarTerceros
            strSQL &= " FROM " & _core.Empresa.TablaTerceros & " T"
            ' The view is added to FROM only when the condition refers to it, as it does for
            ' client, supplier and carrier searches or when a Tipo is given.
            If InStr(CondicionFiltro, "V_TERCEROS_TIPO") Then strSQL &= ",V_TERCEROS_TIPO"
            strSQL &= " WHERE " & CondicionFiltro & " " & CondicionEstado1
          Else
            ' No name or type filter, so only the state conditions apply, with their leading AND
            ' stripped.
            strSQL = "SELECT T.COD_TERCERO,T.NOMBRE FROM " & _core.Empresa.TablaTerceros & " T"
            If Not CondicionEstado1 = "" Then
              strSQL &= " WHERE " & CondicionEstado1
              strSQL = strSQL.Replace(" WHERE  AND ", " WHERE ")
            End If
          End If

          '-Une los datos de los Centros con los de terceros...
          If _core.ParametroConfiguracion("UnirDatosTerceroYCentro").A_Integer Then
            ' In this path the centros UNION is built only when the type view is part of the
            ' query. A plain list of all terceros is never unioned.
            If InStr(strSQL, "V_TERCEROS_TIPO") Then
              CondicionFiltro = strSQL
              CondicionFiltro = CondicionFiltro.Replace("V_TERCEROS_TIPO", "V_TERC_TIPO")
              strSQL = strSQL.Replace("V_TERCEROS_TIPO", "V_CENTROS_TIPO")
              strSQL = CondicionFiltro & " UNION " & strSQL

              strSQL &= " ORDER BY COD_TERCERO"
            End If
          End If

          Return _DB.WPantalla_Seleccion(strSQL, "Seleccione tercero", "", "", False, 1, "~", ";")
        Catch ex As Exception
          SW.Util.MostrarError(ex)
          Return ""
        End Try
      End Function

      ''' <summary>
      ''' Builds the condition text for one kind of tercero. With PonerLIKE, "ana" becomes "%ana%"
      ''' and is matched against COD_TERCERO, NOMBRE and each configured search field. Without it,
      ''' only an exact COD_TERCERO test is built.
      ''' </summary>
      Private Function DimeCondPredefinida(TablaT As String, TipoCondicion As String, Condicion As String, Tipo As String, Optional PonerLIKE As Boolean = False) As String
        Try
          Dim csTercero As String = ""
          Dim CondicionFiltroTipo As String = ""
          Dim csCliente As String = ""
          Dim strNombre As String
          Dim NombreTabla As String

          Select Case TipoCondicion
            Case "CLIENTE", "PROVEEDOR", "TRANSPORTISTA", "TERCERO"
              Condicion = Trim(Condicion)
              If Not Condicion = "" Then
                If PonerLIKE Then
                  If Not Strings.Left(Condicion, 1) = "%" Then Condicion = "%" & Condicion
                  If Not Strings.Right(Condicion, 1) = "%" Then Condicion = Condicion & "%"
                  csTercero = " (" + TablaT + ".COD_TERCERO LIKE " & Condicion.SQL_EntreComillas("'") & " OR " + TablaT + ".NOMBRE LIKE " & Condicion.SQL_EntreComillas("'")
                  strNombre = _core.ParametroConfiguracion("CamposBuscarTerceros")
                  ' The loop ends only when strNombre becomes empty, so it relies on VCad removing
                  ' each extracted field from strNombre.
                  While Not strNombre = ""
                    NombreTabla = Trim(VCad(strNombre, ","))
                    If Not NombreTabla = "" Then csTercero &= " OR " & TablaT & "." & NombreTabla & " LIKE " & Condicion.SQL_EntreComillas("'")
                  End While
                  csTercero &= ") "
                Else
                  csTercero = " " & TablaT & ".COD_TERCERO=" & Condicion.SQL_EntreComillas("'")
                End If
              End If
              If Not Tipo = "" Then
                ' With no name condition, the first four characters of the type fragment are
                ' removed so it can open the condition without a leading connector.
                CondicionFiltroTipo = _DB.SQL.DimeFiltroSucesivo("V_TERCEROS_TIPO", "COD_TIPO_TERCERO", Tipo,,, ";")
                If csTercero = "" Then
                  CondicionFiltroTipo = Strings.Right(CondicionFiltroTipo, Len(CondicionFiltroTipo) - 4)
                End If
                csTercero &= CondicionFiltroTipo
              End If
              ' CLIENTE, PROVEEDOR and TRANSPORTISTA, or any search with a Tipo, get the join
              ' between V_TERCEROS_TIPO and the tercero table. A plain TERCERO search with no Tipo
              ' never mentions the view, and SeleccionarPorTipo's InStr checks depend on that.
              If Not TipoCondicion = "TERCERO" Or Not Tipo = "" Then
                If Not csTercero = "" Then csTercero &= " AND "
                csCliente = csTercero & " (V_TERCEROS_TIPO.COD_TERCERO=" + TablaT + ".COD_TERCERO)"
              Else
                csCliente = csTercero
              End If
          End Select

          ' The view's TIPO column selects C for clients, P for suppliers and Y for carriers. Any
          ' unknown TipoCondicion shows a message and returns "", because csCliente was never set.
          Select Case TipoCondicion
            Case "CLIENTE"
              csCliente &= " AND V_TERCEROS_TIPO.TIPO='C'"
            Case "PROVEEDOR"
              csCliente &= " AND V_TERCEROS_TIPO.TIPO='P'"
            Case "TRANSPORTISTA"
              csCliente &= " AND V_TERCEROS_TIPO.TIPO='Y'"
            Case "TERCERO"
            Case Else
              MsgBox("Condición mal definida. Consulte al programador. Condición: " & TipoCondicion)
          End Select

          Return csCliente

        Catch ex As Exception
          SW.Util.MostrarError(ex)
          Return ""
        End Try
      End Function

      ''' <summary>
      ''' Lists the distinct terceros whose type is 'CI' and returns the chosen code. That code is
      ''' also written to Etiqueta when one is given, and EtiquetaNombre is passed through to the
      ''' selector.
      ''' </summary>
      Public Function SeleccionarTercerosInternos(ByRef Etiqueta As System.Windows.Forms.Label, Optional EtiquetaNombre As Label = Nothing) As String
        Try
          Dim RespTercero As String
          RespTercero = _core.Utilidades.Seleccionar(Nothing, "DISTINCT COD_TERCERO,NOMBRE", "V_TERCEROS_TIPO", "", "COD_TIPO_TERCERO='CI'", "COD_TERCERO", "Terceros internos", False, EtiquetaNombre)
          If Not Etiqueta Is Nothing Then
            Etiqueta.Text = RespTercero
          End If
          Return RespTercero
        Catch ex As Exception
          SW.Util.MostrarError(ex)
          Return ""
        End Try
      End Function


      ''' <summary>
      ''' Shows the text stored in the given field of the tercero as a message box titled with its
      ''' code and name. It returns True on every path, so the result does not tell whether an alarm
      ''' was shown.
      ''' </summary>
      Public Function Alarma(codTercero As String, Campo As String) As Boolean
        If Not Campo = "" Then
          Dim strAlarma As String
          strAlarma = Me.ValorCampo_s(codTercero, Campo)
          If Not strAlarma = "" Then
            MsgBox(strAlarma, MsgBoxStyle.OkOnly, "Alarma " & codTercero & " " & Me.DimeNombre(codTercero))
            Return True
          End If
        End If
        Return True
      End Function


      ''' <summary>
      ''' After the administrator key for "BLOQUEO" is accepted, FECHA_BLOQUEO is set to NULL. It
      ''' returns False if the key is refused or the update fails.
      ''' </summary>
      Public Function DesbloquearTercero(ByRef CodTercero As String) As Boolean
        If _core.ClaveAdministradorOK("", "BLOQUEO") Then
          If Me.Actualizar(CodTercero, {"FECHA_BLOQUEO"}, {"NULL"}) Then
            SW.Util.DarMensaje("OK")
            Return True
          End If
        End If
        Return False
      End Function


      ''' <summary>
      ''' TipoDesc becomes "P" only when the compounded total is non-zero, and is otherwise left as
      ''' passed. The result of DimePorcDescuento is ignored, so this returns True even when the
      ''' tercero or centro is not found.
      ''' </summary>
      Public Function DimeDescuento(CodTercero As String, CodCentro As String, TipoTercero As String, ByRef TipoDesc As String,
                                    ByRef DescuentoTotal As Double, ByRef DescComercial As Double, ByRef DescPromocion As Double,
                                    ByRef DescPP As Double, ByRef DescEspecial As Double) As Boolean
        Try
          DimePorcDescuento(CodTercero, CodCentro, TipoTercero, DescuentoTotal, DescComercial, DescPromocion, DescPP, DescEspecial)
          If Not DescuentoTotal = 0 Then
            TipoDesc = "P"
          End If
          Return True
        Catch ex As Exception
          SW.Util.MostrarError(ex)
          Return False
        End Try
      End Function

      ''' <summary>
      ''' Reads the tercero's commercial, prompt-payment, promotion and special discounts, and lets
      ''' the centro override the first two. It then adds any current promotion and compounds
      ''' everything into one total. Outputs are written only on the final success path.
      ''' </summary>
      Private Function DimePorcDescuento(CodTercero As String, Optional CodCentro As String = "", Optional TipoTercero As String = "", Optional ByRef RespDescuentoTotal As Double = 0,
                                         Optional ByRef RespDescComercial As Double = 0, Optional ByRef RespDescPromocion As Double = 0, Optional ByRef RespDescPP As Double = 0,
                                         Optional ByRef RespDescEspecial As Double = 0) As Boolean
        Try
          If Not CodTercero = "" Then
            Dim strSQL As String
            strSQL = "SELECT PORC_DESCUENTO,PORC_DTO_PP,P_DTO_PROMO,P_DTO_ESPECIAL FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'")
            Dim ValoresC As Object() = _DB.DimeValorCampos(strSQL)
            Dim Dto, DtoPP, DtoProm, DtoEspecial As Double
            ' Tercero not found: return False and leave every output untouched.
            If ValoresC Is Nothing Then
              Dto = 0
              DtoPP = 0
              DtoProm = 0
              DtoEspecial = 0
              Return False
            Else
              Dto = _DB.A_Double(ValoresC(0))
              DtoPP = _DB.A_Double(ValoresC(1))
              DtoProm = _DB.A_Double(ValoresC(2))
              DtoEspecial = _DB.A_Double(ValoresC(3))
            End If

            ' Centro values replace the tercero's only when they are non-zero. A missing centro
            ' row returns False before any output is written, even though the tercero exists.
            If Not CodCentro = "" And Not TipoTercero = "" Then
              strSQL = "SELECT PORC_DESCUENTO,PORC_DTO_PP FROM " & _core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'") & " AND COD_CENTRO=" & CodCentro.SQL_EntreComillas("'") & " AND COD_TIPO=" & TipoTercero.SQL_EntreComillas("'")
              ValoresC = _DB.DimeValorCampos(strSQL)
              If ValoresC Is Nothing Then
                Return False
              Else
                If Not _DB.A_Double(ValoresC(0)) = 0 Then Dto = _DB.A_Double(ValoresC(0))
                If Not _DB.A_Double(ValoresC(1)) = 0 Then DtoPP = _DB.A_Double(ValoresC(1))
              End If
            End If

            '-Miro si tiene alguna promoción
            If _core.ParametroConfiguracion("AlbVHayPromociones").A_Integer Then
              strSQL = "COD_TERCERO=" & CodTercero.SQL_EntreComillas("'")
              strSQL &= " AND (TIPO_TERCERO=" & TipoTercero.SQL_EntreComillas("'") & " OR TIPO_TERCERO='*')"
              strSQL &= " AND (COD_CENTRO=" & CodCentro.SQL_EntreComillas("'") & " OR COD_CENTRO='*')"
              strSQL &= " AND (FECHA_INICIO<=" & _DB.SQL.A_Fecha( _core.DimeFecha) & " OR FECHA_INICIO IS NULL) "
              strSQL &= " AND (FECHA_FINAL>=" & _DB.SQL.A_Fecha( _core.DimeFecha) & " OR FECHA_FINAL IS NULL) "
              strSQL = "SELECT DESCUENTO FROM TB_TERC_PROMOCION WHERE " & strSQL & " ORDER BY FECHA_ALTA DESC"
              ValoresC = _DB.DimeValorCampos(strSQL)
              If Not ValoresC Is Nothing Then
                DtoProm += _DB.A_Double(ValoresC(0))
              End If
            End If

            ' Discounts are applied one after another, not summed. For example, 10, 5, 2 and 0
            ' give (1 - 0.9*0.95*0.98*1)*100 = 16.21.
            RespDescuentoTotal = (1 - (1 - Dto / 100#) * (1 - DtoProm / 100#) * (1 - DtoPP / 100#) * (1 - DtoEspecial / 100#)) * 100.0#
            RespDescComercial = Dto
            RespDescPromocion = DtoProm
            RespDescPP = DtoPP
            RespDescEspecial = DtoEspecial
            Return True
          Else
            Return False
          End If
        Catch ex As Exception
          SW.Util.MostrarError(ex)
          Return False
        End Try
      End Function


    End Class

  End Class

End Class
