' Builds SQL to look up third parties (terceros) and their centres, shows the results in a pick
' grid or a combo, and works out the ledger accounts for a supplier or a customer.
' SeleccionarTercerosPorTipo gets its base condition from DimeCondPredefinida, adds the per-field
' filters, and builds either a read-only DISTINCT list or a full-row editable query. When the
' UnirDatosTercCentro setting is on, it unions a copy of the query over V_TERC_TIPO with one over
' V_CENTROS_TIPO. Configuration values are cached in shared fields on first use. The account
' methods start from the defaults of the third-party type and let non-empty columns of the
' third-party row override them; DimeCuentaCliente picks one of those accounts and falls back to
' the centre's account.
Imports SW.Util
Imports SL
Imports SW
Imports StrExtensiones
Namespace StrTrazabilidad.StrT
Partial Public Class Datos

  Partial Public Class Terceros

    ''' <summary>
    ''' Extra column list for the read-only search grid, read from the CamposBuscarTerceros setting.
    ''' It is reloaded on each call while it is empty, so an empty setting is read again every time.
    ''' </summary>
    Private Shared _CamposBuscarTerc As String
    ''' <summary>
    ''' True when UnirDatosTercCentro is non-zero. It is loaded together with _CamposBuscarTerc, so
    ''' it is only refreshed when that field is empty.
    ''' </summary>
    Private Shared _UnirDatosTerCen As Boolean

    ' DA TODAS LAS CONDICIONES PREDEFINIDAS PARA TERCEROS Y CENTROS
    ' Y LAS DEVUELVE EN EL CAMPO CONDICION QUE SERVIRA PARA UTILIZAR
    ' EN LA SELECT
    Private Shared Function DimeCondPredefinida(ByRef TipoCondicion As String, ByRef Condicion As String, ByRef Tipo As String, Optional ByRef PonerLIKE As Boolean = False) As String
      ' Returns a WHERE fragment without the WHERE keyword. For CLIENTE, PROVEEDOR and
      ' TRANSPORTISTA, and for TERCERO with a Tipo, the fragment joins V_TERCEROS_TIPO to the
      ' third-party table; the first three also fix V_TERCEROS_TIPO.TIPO. Example: CLIENTE with
      ' empty Condicion and empty Tipo gives " (V_TERCEROS_TIPO.COD_TERCERO=<table>.COD_TERCERO)
      ' AND V_TERCEROS_TIPO.TIPO='C'". Any other TipoCondicion shows a message and returns "", and
      ' an exception also returns "".
      Try

        Dim _Condicion As String = ""
        Dim CondTerc As String = ""
        Dim Filtro, Campo As String

        Select Case TipoCondicion

          Case "CLIENTE", "PROVEEDOR", "TRANSPORTISTA", "TERCERO"

            ' Condicion is ByRef, so the trimmed value goes back into the caller's variable.
            Condicion = Trim(Condicion)
            If Condicion <> "" Then
              ' With PonerLIKE the match is built by DimeCamposFiltroTerceros, which receives
              ' CondTerc. Otherwise it is an exact, quoted COD_TERCERO equality.
              If PonerLIKE Then
                Campo = _ST.Core.Empresa.Terceros.DimeCamposFiltroTerceros(_ST.Core.Empresa.TablaTerceros, , Condicion, CondTerc)
              Else
                CondTerc = " " & _ST.Core.Empresa.TablaTerceros & ".COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Condicion)
              End If
            End If

            If Tipo <> "" Then
              ' AQUI EN CASO DE QUE ME HAYAN PUESTO UN TIPO
              ' DE TERCERO CONCRETO
              Filtro = _Sesion.Db.SQL.DimeFiltroSucesivo("V_TERCEROS_TIPO", "COD_TIPO_TERCERO", Tipo, , , ";")
              ' When a code condition already exists, the type filter is appended as returned.
              ' When the filter is the first piece, its first four characters are cut off so it
              ' can stand at the start of the fragment.
              If CondTerc <> "" Then
              Else
                Filtro = Right(Filtro, Len(Filtro) - 4)
              End If

              CondTerc += Filtro
            End If

            ' The join to V_TERCEROS_TIPO is added whenever the fragment will reference that view,
            ' either through a type filter or through the TIPO test added below. A plain TERCERO
            ' with no Tipo keeps only the code condition.
            If TipoCondicion <> "TERCERO" Or Tipo <> "" Then
              If CondTerc <> "" Then
                CondTerc &= " AND "
              End If
              _Condicion = CondTerc & " (V_TERCEROS_TIPO.COD_TERCERO=" & _ST.Core.Empresa.TablaTerceros & ".COD_TERCERO)"
            Else
              _Condicion = CondTerc
            End If

        End Select

        ' Appends the letter for the kind of third party. These pieces start with " AND ", which
        ' relies on _Condicion already holding the join built above; TERCERO adds nothing.
        Select Case TipoCondicion
          Case "CLIENTE"
            _Condicion += " AND V_TERCEROS_TIPO.TIPO='C'"
          Case "PROVEEDOR"
            _Condicion += " AND V_TERCEROS_TIPO.TIPO='P'"
          Case "TRANSPORTISTA"
            _Condicion += " AND V_TERCEROS_TIPO.TIPO='Y'"
          Case "TERCERO"
          Case Else
            MsgBox("Condición mal definida. Consulte al programador. Condición: " & TipoCondicion)
        End Select

        Return _Condicion

      Catch ex As Exception
        MostrarError(ex)
      End Try
      Return ""

    End Function

    ''' <summary>
    ''' Opens a grid to pick a third party, filtered by the box text, the kind (P, C, T, or anything
    ''' else for all kinds), the type and the optional field filters, and writes the picked value
    ''' into CasillaTexto. Returns True only when a row was chosen; no selection or an exception
    ''' gives False. NoEditar chooses a read-only DISTINCT list of a few columns instead of a
    ''' full-row list.
    ''' </summary>
    Public Shared Function SeleccionarTercerosPorTipo(ByVal CasillaTexto As TextBox, Optional ByVal TipoCorto As String = "", Optional ByRef Tipo As String = "", Optional NoEditar As Boolean = False, Optional ByVal Agente As String = "", Optional ByVal Ruta As String = "", Optional ByVal Zona As String = "", Optional ByVal Tarifa As String = "", Optional ByVal Mercado As String = "", Optional ByVal Sector As String = "", Optional ByVal Situacion As String = "", Optional ByVal AbrirDynaset As Boolean = False, Optional ByVal Agente2 As String = "", Optional ByVal Agente3 As String = "", Optional ByVal ComercialInterno As String = "") As Boolean

      Try
        Dim Donde As String = ""

        ' A Nothing box searches with an empty code, so only the type and field filters apply.
        If CasillaTexto IsNot Nothing Then Donde = CasillaTexto.Text

        Dim StrTerce, Select_, Where As String
        Dim Filtro As String = ""

        ' 8-10-2010: Ha pasado al Statico

        If _CamposBuscarTerc = "" Then
          ' Both settings are read once here and cached in shared fields for later calls.
          _CamposBuscarTerc = _ST.Core.ParametroConfiguracion("CamposBuscarTerceros")
          _UnirDatosTerCen = _ST.Core.ParametroConfiguracion("UnirDatosTercCentro").A_Integer <> 0
        End If

        ' StrTerce is a copy, so the trimming done by DimeCondPredefinida does not change the box
        ' text.
        StrTerce = Donde
        Select Case TipoCorto
          Case "P"
            Where = DimeCondPredefinida("PROVEEDOR", StrTerce, Tipo, True)
          Case "C"
            Where = DimeCondPredefinida("CLIENTE", StrTerce, Tipo, True)
          Case "T"
            Where = DimeCondPredefinida("TRANSPORTISTA", StrTerce, Tipo, True)
          Case Else
            Where = DimeCondPredefinida("TERCERO", StrTerce, Tipo, True)
        End Select

        ' Each filter is appended to Filtro in this order, and only when its argument is
        ' non-empty. Situacion is a single exact value, while the others go through
        ' DimeFiltroSucesivo with ";" passed as the separator.
        If Agente <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "AGENTE", Agente, , , ";")
        End If

        If Agente2 <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "AGENTE2", Agente2, , , ";")
        End If

        If Agente3 <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "AGENTE3", Agente3, , , ";")
        End If

        If ComercialInterno <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "COMERCIAL_INT", ComercialInterno, , , ";")
        End If

        If Ruta <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "RUTA", Ruta, , , ";")
        End If

        If Zona <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "COD_ZONA", Zona, , , ";")
        End If

        If Tarifa <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "TARIFA", Tarifa, , , ";")
        End If

        If Mercado <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "MERCADO", Mercado, , , ";")
        End If

        If Sector <> "" Then
          Filtro += _Sesion.Db.SQL.DimeFiltroSucesivo(_ST.Core.Empresa.TablaTerceros, "SECTOR", Sector, , , ";")
        End If

        If Situacion <> "" Then
          ' Built by hand with its own leading " AND ", matching how Filtro is joined after Where
          ' below.
          Filtro += " AND " & _ST.Core.Empresa.TablaTerceros & ".SITUACION=" & _Sesion.Db.SQL.PonComillas(Situacion) & " "
        End If

        If NoEditar Then
          ' The FROM clause lists both V_TERCEROS_TIPO and the third-party table even when Where
          ' has no join; DISTINCT collapses the repeated rows this produces.
          Select_ = "SELECT DISTINCT " & _ST.Core.Empresa.TablaTerceros & ".COD_TERCERO," & _ST.Core.Empresa.TablaTerceros & ".NOMBRE,"

          ' Extra columns from the setting go between NOMBRE and DIRECCION.
          If _CamposBuscarTerc <> "" Then
            Select_ &= _CamposBuscarTerc & ","
          End If

          Select_ &= _ST.Core.Empresa.TablaTerceros & ".DIRECCION," & _ST.Core.Empresa.TablaTerceros & ".POBLACION"
          Select_ &= " FROM V_TERCEROS_TIPO," & _ST.Core.Empresa.TablaTerceros & " "

          ' If Where is blank but Filtro is not, the filter becomes the whole WHERE and the
          ' Replace removes its leading AND. For example, " WHERE  AND T.SITUACION='A' " becomes "
          ' WHERE T.SITUACION='A' ".
          If Trim(Where) <> "" Then
            Select_ &= " WHERE " & Where & " " & Filtro
          ElseIf Filtro <> "" Then
            Select_ &= " WHERE " & Filtro
            Select_ = Select_.Replace(" WHERE  AND ", " WHERE ")
          End If

          ' The statement is duplicated, with one copy reading V_TERC_TIPO and the other
          ' V_CENTROS_TIPO. The copies are joined with UNION and sorted by COD_TERCERO, so rows
          ' from both views appear in one list.
          If _UnirDatosTerCen Then
            Where = Select_
            Where = Where.Replace("V_TERCEROS_TIPO", "V_TERC_TIPO")
            Select_ = Select_.Replace("V_TERCEROS_TIPO", "V_CENTROS_TIPO")

            Select_ = Where & " UNION " & Select_
            Select_ &= " ORDER BY COD_TERCERO"
          End If

          Dim F As New FGrDatos
          F.MostrarLista(_Sesion.Db, Select_, "", False, False, True, True, True, Nothing)
          ' Seleccion stays empty when the grid closes with no pick, and the method then falls
          ' through to False.
          If F.Seleccion <> "" Then
            If CasillaTexto IsNot Nothing Then
              CasillaTexto.Text = F.Seleccion
            End If
            Return True
          End If
        Else

          ' Full rows of the third-party table are returned. V_TERCEROS_TIPO is added to FROM only
          ' when Where references it, so a plain TERCERO search reads the table alone.
          If Trim(Where) <> "" Then
            Select_ = "SELECT " & _ST.Core.Empresa.TablaTerceros & ".* FROM " & _ST.Core.Empresa.TablaTerceros & " "
            If InStr(Where, "V_TERCEROS_TIPO") <> 0 Then
              Select_ &= ",V_TERCEROS_TIPO"
            End If
            Select_ &= " WHERE " & Where & " " & Filtro
          Else
            Select_ = "SELECT " & _ST.Core.Empresa.TablaTerceros & ".* FROM " & _ST.Core.Empresa.TablaTerceros & " "
            If Filtro <> "" Then
              Select_ &= " WHERE " & Filtro
              Select_ = Select_.Replace(" WHERE  AND ", " WHERE ")
            End If
          End If

          ' The union is only built when the view name appears, since otherwise both copies would
          ' be identical.
          If _UnirDatosTerCen Then
            If InStr(Select_, "V_TERCEROS_TIPO") <> 0 Then
              Where = Select_
              Where = Where.Replace("V_TERCEROS_TIPO", "V_TERC_TIPO")
              Select_ = Select_.Replace("V_TERCEROS_TIPO", "V_CENTROS_TIPO")
              Select_ = Where & " UNION " & Select_
              Select_ &= " ORDER BY COD_TERCERO"
            End If
          End If

          Dim F As New FGrDatos
          F.MostrarLista(_Sesion.Db, Select_, "Terceros", False, True, True, False, True, Nothing)

          If F.Seleccion <> "" Then
            If CasillaTexto IsNot Nothing Then
              CasillaTexto.Text = F.Seleccion
            End If
            Return True
          End If

        End If

      Catch ex As Exception
        MostrarError(ex)
      End Try

    End Function

    ''' <summary>
    ''' Separate cache used by RellenaComboTerceros. _ComprobarConfig makes the setting be read only
    ''' on the first call, even when its value is zero.
    ''' </summary>
    Private Shared _UnirDatosTercCent, _ComprobarConfig As Boolean
    Public Shared Sub RellenaComboTerceros(ByRef ComboTerceros As ComboBox, ByRef TipoTercero As String)

      ' Fills ComboTerceros with a blank first item, then one item per third party of TipoTercero,
      ' sorted by code. It reads from the combined views when UnirDatosTercCentro is set.
      Try

        Dim Strn As String
        Dim Codigo As String = ""
        Dim DT As DataTable

        If Not _ComprobarConfig Then
          _UnirDatosTercCent = _ST.Core.ParametroConfiguracion("UnirDatosTercCentro").A_Integer <> 0
          _ComprobarConfig = True
        End If

        ComboTerceros.Items.Clear()
        ' The blank item is added before the type check, so an empty TipoTercero leaves a combo
        ' holding only the blank entry after the message.
        ComboTerceros.Items.Add("")

        If TipoTercero = "" Then
          DarMensaje("TIPO TERCERO!")
          Exit Sub
        End If

        If _UnirDatosTercCent Then
          Strn = "SELECT COD_TERCERO,NOMBRE FROM V_TERC_TIPO "

          If TipoTercero <> "" Then
            ' The fixed inequality gives each SELECT a WHERE clause, so the type filter from
            ' DimeFiltroSucesivo can be appended after it.
            Strn += " WHERE COD_TERCERO<>'ññññññ' "
            Strn &= _Sesion.Db.SQL.DimeFiltroSucesivo("V_TERC_TIPO", "COD_TIPO_TERCERO", TipoTercero, , , ";")
          End If

          ' Each half of the UNION carries its own WHERE, and the ORDER BY added later sorts the
          ' combined result.
          Strn &= " UNION SELECT COD_TERCERO,NOMBRE FROM V_CENTROS_TIPO "

          If TipoTercero <> "" Then
            Strn += " WHERE COD_TERCERO<>'ññññññ' "
            Strn &= _Sesion.Db.SQL.DimeFiltroSucesivo("V_CENTROS_TIPO", "COD_TIPO_TERCERO", TipoTercero, , , ";")
          End If

        Else
          Strn = "SELECT COD_TERCERO,NOMBRE FROM V_TERCEROS_TIPO "

          If TipoTercero <> "" Then
            Strn += " WHERE COD_TERCERO<>'ññññññ' "
            Strn &= _Sesion.Db.SQL.DimeFiltroSucesivo("V_TERCEROS_TIPO", "COD_TIPO_TERCERO", TipoTercero, , , ";")
          End If

        End If

        Strn += "ORDER BY COD_TERCERO"

        ' A Nothing table leaves the combo holding only the blank item.
        DT = _Sesion.Db.DataTable(Strn, , , False)

        If DT Is Nothing Then Exit Sub
        For Each DR As DataRow In DT.Rows
          ' The item text is the code passed through STR_PonEspacios(12), then a space, then the
          ' name, so the code sits at the start of each item.
          Codigo = DR(0).ToString.STR_PonEspacios(12) & " "
          Codigo += DR(1).ToString
          ComboTerceros.Items.Add(Codigo)
        Next

      Catch ex As Exception
        MostrarError(ex)
      End Try

    End Sub

    Public Shared Function ComprobarTercero(ByRef Tercero As String, ByRef Tipo As String, ByRef Centro As String) As Boolean
      ' Returns True when a NOMBRE is found. Without Centro, it searches the third-party table for
      ' that code where Tipo equals COD_TIPO_DEFECTO or COD_TIPO_P; with Centro, it searches the
      ' centres table matching code, COD_TIPO and COD_CENTRO. An empty Tercero or Tipo, a missing
      ' or empty name, or an exception all fall through to the default False.
      Try

        If Tercero <> "" And Tipo <> "" Then
          Dim SQL As String
          If Centro = "" Then
            SQL = "SELECT NOMBRE FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero) & " AND (COD_TIPO_DEFECTO=" & _Sesion.Db.SQL.PonComillas(Tipo) & " OR COD_TIPO_P=" & _Sesion.Db.SQL.PonComillas(Tipo) & ")"
          Else
            SQL = "SELECT NOMBRE FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero) & " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(Tipo) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(Centro)
          End If
          Dim Nom As String = _Sesion.Db.DimeValorCampo(SQL)
          If Nom <> "" Then
            Return True
          End If
        End If

      Catch ex As Exception
        MostrarError(ex)
      End Try
    End Function

    Public Shared Function DimeCuentasProveedor(ByVal CodTercero As String, ByVal TipoTercero As String, ByRef CtaProveedor As String, ByRef CtaCompras As String, ByRef CtaAbonos As String, ByRef CtaEfectos As String, ByRef CtaAnticipos As String, ByRef CtaIrpf As String, ByRef CtaIrpfAlquiler As String, Optional ByRef PrefijoCont As String = "") As Boolean
      ' Fills the seven supplier accounts. It first takes the defaults of TipoTercero from
      ' TiposTercero.DimeCuentasProveedor, then lets any non-empty column of the third-party row
      ' replace its default, and finally passes each value through CorregirCuenta with the code
      ' and the prefix. Returns False when the type lookup fails or on an exception.
      Try

        ' The outputs are cleared first, so a failed type lookup leaves them empty rather than
        ' holding the caller's old values.
        CtaProveedor = ""
        CtaCompras = ""
        CtaAbonos = ""
        CtaEfectos = ""
        CtaAnticipos = ""
        CtaIrpf = ""
        CtaIrpfAlquiler = ""

        If _ST.Core.Empresa.TiposTercero.DimeCuentasProveedor(TipoTercero, CtaProveedor, CtaCompras, CtaAbonos, CtaEfectos, CtaAnticipos, CtaIrpf, CtaIrpfAlquiler, PrefijoCont) Then
          Dim Select_ As String = "SELECT CUENTA_PROVEEDOR,CUENTA_COMPRAS,CPRO_ABONOS"
          Select_ &= ",CPRO_EFECTOS_PAGAR,CPRO_ANTICIPOS"
          Select_ &= ",CPRO_IRPF,CPRO_IRPF_ALQUILER"

          Select_ &= " FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
          ' The Dt indexes follow the column order of the SELECT above, so adding or moving a
          ' column means shifting every index. If no row comes back, the type defaults are
          ' returned uncorrected and the result is still True.
          Dim Dt As Object() = _Sesion.Db.DimeValorCampos(Select_)
          If Dt IsNot Nothing Then
            Dim CtaProveedor1 As String = Dt(0).ToString
            Dim CtaCompras1 As String = Dt(1).ToString
            Dim CtaAbonos1 As String = Dt(2).ToString
            Dim CtaEfectos1 As String = Dt(3).ToString
            Dim CtaAnticipos1 As String = Dt(4).ToString
            Dim CtaIrpf1 As String = Dt(5).ToString
            Dim CtaIrpfAlquiler1 As String = Dt(6).ToString

            If CtaProveedor1 <> "" Then
              CtaProveedor = CtaProveedor1
            End If
            If CtaCompras1 <> "" Then
              CtaCompras = CtaCompras1
            End If
            If CtaAbonos1 <> "" Then
              CtaAbonos = CtaAbonos1
            End If
            If CtaEfectos1 <> "" Then
              CtaEfectos = CtaEfectos1
            End If
            If CtaAnticipos1 <> "" Then
              CtaAnticipos = CtaAnticipos1
            End If
            If CtaIrpf1 <> "" Then
              CtaIrpf = CtaIrpf1
            End If
            If CtaIrpfAlquiler1 <> "" Then
              CtaIrpfAlquiler = CtaIrpfAlquiler1
            End If

            ' Correction runs after the override, so type defaults and row values are treated
            ' alike.
            CtaProveedor = CorregirCuenta(CodTercero, CtaProveedor, PrefijoCont)
            CtaCompras = CorregirCuenta(CodTercero, CtaCompras, PrefijoCont)
            CtaAbonos = CorregirCuenta(CodTercero, CtaAbonos, PrefijoCont)
            CtaEfectos = CorregirCuenta(CodTercero, CtaEfectos, PrefijoCont)
            CtaAnticipos = CorregirCuenta(CodTercero, CtaAnticipos, PrefijoCont)
            CtaIrpf = CorregirCuenta(CodTercero, CtaIrpf, PrefijoCont)
            CtaIrpfAlquiler = CorregirCuenta(CodTercero, CtaIrpfAlquiler, PrefijoCont)

          End If
          Return True
        End If

      Catch ex As Exception
        MostrarError(ex)
      End Try
    End Function

    Public Shared Function DimeCuentaCliente(ByVal EsCompras As Boolean, ByVal Tipo As String, ByVal Tercero As String, ByVal Centro As String, ByRef PrefijoCont As String) As String
      ' Returns one account: the supplier account when EsCompras, otherwise the customer account,
      ' using only the first output of the lookup. The literal arguments receive the other
      ' outputs, which are discarded. When the result is empty, NUM_CUENTA of the centre from
      ' Centros.DimeDatosTerceroC is used instead; an exception returns "".
      Try
        Dim Cta As String = ""
        If EsCompras Then
          DimeCuentasProveedor(Tercero, Tipo, Cta, "", "", "", "", "", "", PrefijoCont)
        Else
          DimeCuentasCliente(Tercero, Tipo, Cta, "", "", "", "", "", "", "", "", "", PrefijoCont)
        End If
        If Cta = "" Then
          'COGER LA DEL CENTRO
          Cta = CType(_ST.Core.Empresa.Centros.DimeDatosTerceroC(Tipo, Tercero, Centro, "", "", "NUM_CUENTA"), Object())(0).ToString
        End If
        Return Cta
      Catch ex As Exception
        MostrarError(ex)
        Return ""
      End Try
    End Function

    Public Shared Function DimeCuentasCliente(ByVal CodTercero As String, ByVal TipoTercero As String, ByRef CtaCliente As String, ByRef CtaVentas As String, ByRef CtaAbonos As String, ByRef CtaEfectosCartera As String, ByRef CtaEfectosDto As String, ByRef CtaAnticipos As String, ByRef CtaProvision As String, ByRef CtaPagosCtaCliente As String, ByRef CtaIrpf As String, ByRef CtaIrpfAlquiler As String, Optional ByRef PrefijoCont As String = "") As Boolean

      ' Follows the same scheme as DimeCuentasProveedor with ten customer accounts: clear the
      ' outputs, take the type defaults from TiposTercero.DimeCuentasCliente, override them with
      ' non-empty row columns, then pass each through CorregirCuenta. Returns False only when the
      ' type lookup fails or on an exception.
      Try
        CtaCliente = ""
        CtaVentas = ""
        CtaAbonos = ""
        CtaEfectosCartera = ""
        CtaEfectosDto = ""
        CtaAnticipos = ""
        CtaProvision = ""
        CtaPagosCtaCliente = ""
        CtaIrpf = ""
        CtaIrpfAlquiler = ""

        If _ST.Core.Empresa.TiposTercero.DimeCuentasCliente(TipoTercero, CtaCliente, CtaVentas, CtaAbonos, CtaEfectosCartera, CtaEfectosDto, CtaAnticipos, CtaProvision, CtaPagosCtaCliente, CtaIrpf, CtaIrpfAlquiler, PrefijoCont) Then
          Dim Select_ As String = "SELECT CUENTA_CLIENTE,CUENTA_VENTAS,CCLI_ABONOS"
          Select_ &= ",CCLI_EFECTOS_CARTERA,CCLI_EFECTOS_DTO,CCLI_ANTICIPOS"
          Select_ &= ",CCLI_PROVISION,CCLI_PAGOS_CUENTA"
          Select_ &= ",CCLI_IRPF,CCLI_IRPF_ALQUILER"
          Select_ &= " FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
          ' Dt positions 0 to 9 follow the SELECT column order. A missing row keeps the type
          ' defaults uncorrected.
          Dim Dt As Object() = _Sesion.Db.DimeValorCampos(Select_)
          If Dt IsNot Nothing Then
            Dim CtaCliente1 As String = Dt(0).ToString
            Dim CtaVentas1 As String = Dt(1).ToString
            Dim CtaAbonos1 As String = Dt(2).ToString
            Dim CtaEfectosCartera1 As String = Dt(3).ToString
            Dim CtaEfectosDto1 As String = Dt(4).ToString
            Dim CtaAnticipos1 As String = Dt(5).ToString
            Dim CtaProvision1 As String = Dt(6).ToString
            Dim CtaPagosCtaCliente1 As String = Dt(7).ToString
            Dim CtaIrpf1 As String = Dt(8).ToString
            Dim CtaIrpfAlquiler1 As String = Dt(9).ToString

            If CtaCliente1 <> "" Then
              CtaCliente = CtaCliente1
            End If
            If CtaVentas1 <> "" Then
              CtaVentas = CtaVentas1
            End If
            If CtaAbonos1 <> "" Then
              CtaAbonos = CtaAbonos1
            End If
            If CtaEfectosCartera1 <> "" Then
              CtaEfectosCartera = CtaEfectosCartera1
            End If
            If CtaEfectosDto1 <> "" Then
              CtaEfectosDto = CtaEfectosDto1
            End If
            If CtaAnticipos1 <> "" Then
              CtaAnticipos = CtaAnticipos1
            End If
            If CtaProvision1 <> "" Then
              CtaProvision = CtaProvision1
            End If
            If CtaPagosCtaCliente1 <> "" Then
              CtaPagosCtaCliente = CtaPagosCtaCliente1
            End If
            If CtaIrpf1 <> "" Then
              CtaIrpf = CtaIrpf1
            End If
            If CtaIrpfAlquiler1 <> "" Then
              CtaIrpfAlquiler = CtaIrpfAlquiler1
            End If
            ' Correction uses CodTercero and the PrefijoCont value as it stands after the type
            ' lookup.
            CtaCliente = CorregirCuenta(CodTercero, CtaCliente, PrefijoCont)
            CtaVentas = CorregirCuenta(CodTercero, CtaVentas, PrefijoCont)
            CtaAbonos = CorregirCuenta(CodTercero, CtaAbonos, PrefijoCont)
            CtaEfectosCartera = CorregirCuenta(CodTercero, CtaEfectosCartera, PrefijoCont)
            CtaEfectosDto = CorregirCuenta(CodTercero, CtaEfectosDto, PrefijoCont)
            CtaAnticipos = CorregirCuenta(CodTercero, CtaAnticipos, PrefijoCont)
            CtaProvision = CorregirCuenta(CodTercero, CtaProvision, PrefijoCont)
            CtaProvision = CorregirCuenta(CodTercero, CtaProvision, PrefijoCont)
            CtaPagosCtaCliente = CorregirCuenta(CodTercero, CtaPagosCtaCliente, PrefijoCont)
            CtaProvision = CorregirCuenta(CodTercero, CtaProvision, PrefijoCont)
            CtaIrpf = CorregirCuenta(CodTercero, CtaIrpf, PrefijoCont)
            CtaProvision = CorregirCuenta(CodTercero, CtaProvision, PrefijoCont)
            CtaIrpfAlquiler = CorregirCuenta(CodTercero, CtaIrpfAlquiler, PrefijoCont)
          End If
          Return True
        End If

      Catch ex As Exception
        MostrarError(ex)
      End Try
    End Function

  End Class

End Class
End Namespace
