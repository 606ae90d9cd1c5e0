' Finds and reads the centres (sites) of third parties and the headers of contracts, and it also
' declares the cost-centre master. DimeCentro resolves free text typed by a user into one centre.
' It searches an in-memory table of active client or supplier centres, filling in values from the
' third party first and then letting the centre's own non-empty values override them. The other
' lookups build a WHERE condition from type, third party and centre code and read the database
' directly. A lookup that reads a single centre field can fall back to the third party's value.
' The contract members read header fields by IdContrato, treat missing validity dates as
' open-ended, and let the user pick one contract that is in force.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports SW
Imports DorraLor
Imports DorraLor.DX_Funciones
Imports StrExtensiones.Extensiones
Imports StrLib.LIB_Funciones
Imports NorsaNia
Imports StrSincro.ClSincro

Partial Public Class __Core
  Partial Class __Empresa
    Partial Public Class __Centros : Inherits __Maestro

      ''' <summary>
      ''' Gives access to the company objects (third parties, utilities, working date) that the
      ''' lookups below call into.
      ''' </summary>
      Private _core As __Core

      ''' <summary>
      ''' Cache of active client centres, filled on first use by CargarDataTableCentros and kept
      ''' until someone sets it back to Nothing, which forces a reload on the next lookup.
      ''' </summary>
      Public z_DT_ClientesCentros As DataTable 'Temporal para rendimiento
      ''' <summary>
      ''' Same cache for supplier centres; DimeCentro and DimeNumeroCentros with esCompra = True
      ''' both read from it.
      ''' </summary>
      Public z_DT_ProveedoresCentros As DataTable 'Temporal para rendimiento

      ''' <summary>
      ''' A centre is keyed by type, third party and centre code (see DimeCodigoCentro).
      ''' </summary>
      Public Sub New(ByVal core_ As __Core)
        ' The key fields are given in the order type, third party, centre, the same order
        ' DimeCodigoCentro uses to join a code.
        MyBase.New(core_.Conexion, "Centros", Crear_DD(core_.Empresa.TablaCentros, "C", "", "COD_TIPO,COD_TERCERO,COD_CENTRO", "NOMBRE", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 12), "Centros", 300)
        _core = core_
      End Sub

      ''' <summary>
      ''' Returns how many active centres matched, taking the first match as the answer; on any
      ''' error it shows the error and returns 0. The ByRef outputs start from the third party's
      ''' values and are then overridden by the centre's non-empty or non-zero values. DV is handed
      ''' back so the caller can inspect every match, not just the first.
      ''' </summary>
      Public Function DimeCentro(ByVal esCompra As Boolean,
                                 ByVal DatoCentro As String,
                                 Optional ByRef CodTercero As String = "", Optional ByRef CodCentro As String = "",
                                 Optional ByRef TipoTercero As String = "", Optional ByRef NombreTercero As String = "", Optional ByRef NombreCentro As String = "",
                                 Optional ByRef RegIva As String = "", Optional ByRef CodIva As String = "", Optional ByRef PDto1 As Double = 0, Optional ByRef PDto2 As Double = 0, Optional ByRef PDto3 As Double = 0,
                                 Optional ByRef PRappel As Double = 0, Optional ByRef PProntoPago As Double = 0,
                                 Optional ByRef FormaPago As String = "", Optional ByRef Tarifa As String = "", Optional ByRef Moneda As String = "",
                                 Optional ByRef AplicarTasas As Boolean = False, Optional ByRef CentroCoste As String = "",
                                 Optional ByVal PermitirInactivos As Boolean = False,
                                 Optional ByRef PorcRetencion As Double = 0,
                                 Optional ByRef CentroCoste2 As String = "", Optional ByRef CentroCoste3 As String = "",
                                 Optional ByRef DV As DataView = Nothing
                                 ) As Integer


        Try
          NombreTercero = ""
          NombreCentro = ""
          RegIva = ""
          CodIva = ""
          FormaPago = ""
          Tarifa = ""

          ' Quotes are removed so the text cannot break out of the quoted literals in the
          ' RowFilter expressions built below.
          DatoCentro = DatoCentro.Trim
          DatoCentro = DatoCentro.Replace("'", "")

          CentroCoste = ""
          CentroCoste2 = ""
          CentroCoste3 = ""

          ' Reads the cached table, so annulled centres are never found here and centres added
          ' after the first load stay invisible until the cache is cleared.
          Dim DT As DataTable = CargarDataTableCentros(esCompra)
          If DT Is Nothing Then Return 0

          Dim Reg As Integer = 0

          DV = New DataView
          DV.Table = DT

          Dim RowFilter As String = ""
          ' CodTercero and TipoTercero act as input filters when given, and are overwritten with
          ' the found centre's values on a match.
          If CodTercero <> "" Then
            RowFilter = "COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero)
          End If
          If TipoTercero <> "" Then
            If RowFilter <> "" Then RowFilter &= " AND "
            RowFilter &= "COD_TIPO=" & _DB.SQL.PonComillas(TipoTercero)
          End If
          ' Always-true placeholder so every later filter can simply append " AND ...".
          If RowFilter = "" Then RowFilter = "0<1"

          Dim CondicionDatoCentro = " AND COD_CENTRO=" & SQL_EntreComillas(DatoCentro, "'")

          DV.RowFilter = RowFilter & CondicionDatoCentro

          ' Searches step by step, each step tried only if the previous one found nothing: exact
          ' code, then partial code, name, email, web, address, and finally the phone and fax
          ' columns.
          If DV.Count = 0 Then
            Dim datoCentroLike = SQL_EntreComillas("%" & DatoCentro & "%", "'")

            ' With an empty search text every non-null code matches, so the result is simply the
            ' first centre of the filtered third party or type.
            If DatoCentro = "" Then datoCentroLike = "'%'"

            DV.RowFilter = RowFilter & " AND COD_CENTRO LIKE " & datoCentroLike

            If DV.Count = 0 Then
              DV.RowFilter = RowFilter & " AND NOMBRE LIKE " & datoCentroLike

              If DV.Count = 0 Then
                DV.RowFilter = RowFilter & " AND EMAIL LIKE " & datoCentroLike
                If DV.Count = 0 Then
                  DV.RowFilter = RowFilter & " AND WWW LIKE " & datoCentroLike

                  If DV.Count = 0 Then
                    DV.RowFilter = RowFilter & " AND DIRECCION LIKE " & datoCentroLike

                    If DV.Count = 0 Then
                      ' Strips phone labels and separators so that, for example, "TEL: 91 555.12"
                      ' ends up as the pattern '%9155512%'. The longer labels go before "TEL" so
                      ' that "TELÉFONO" is not left as "ÉFONO", and only upper-case labels are
                      ' removed.
                      datoCentroLike = datoCentroLike.Replace("TELÉFONO", "")
                      datoCentroLike = datoCentroLike.Replace("TELEFONO", "")
                      datoCentroLike = datoCentroLike.Replace("FAX", "")
                      datoCentroLike = datoCentroLike.Replace("TFNO", "")
                      datoCentroLike = datoCentroLike.Replace("TELEF", "")
                      datoCentroLike = datoCentroLike.Replace("TEL", "")
                      datoCentroLike = datoCentroLike.Replace(":", "")
                      datoCentroLike = datoCentroLike.Replace(" ", "")
                      datoCentroLike = datoCentroLike.Replace(".", "")
                      datoCentroLike = datoCentroLike.Replace("-", "")
                      datoCentroLike = datoCentroLike.Replace("/", "")
                      ' The phone and fax columns were loaded with dots already removed, which
                      ' lets a cleaned pattern match them.
                      DV.RowFilter = RowFilter & " AND TELEFONO1 LIKE " & datoCentroLike

                      If DV.Count = 0 Then
                        DV.RowFilter = RowFilter & " AND TELEFONO2 LIKE " & datoCentroLike
                        If DV.Count = 0 Then
                          DV.RowFilter = RowFilter & " AND FAX LIKE " & datoCentroLike
                          If DV.Count = 0 Then
                          End If
                        End If
                      End If
                    End If
                  End If
                End If
              End If
            End If
          End If

          ' The DataView has no sort, so DV(0) is the first matching row in the order the table
          ' was loaded.
          Reg = DV.Count
          If Reg > 0 Then
            ' Column 0 is COD_TERCERO, because it is the first column in the SELECT of
            ' CargarDataTableCentros.
            CodTercero = DV(0).Item(0).ToString
            CodCentro = DV(0).Item("COD_CENTRO").ToString
            TipoTercero = DV(0).Item("COD_TIPO").ToString
            NombreCentro = DV(0).Item("NOMBRE").ToString

            ' Loads the third party's defaults into the same ByRef variables first, so that each
            ' centre field below only replaces a value when the centre has its own.
            _core.Empresa.Terceros.DimeTercero(esCompra, CodTercero, "", NombreTercero, "",
                                               RegIva, CodIva,
                                               PDto1, PDto2, PDto3,
                                               PRappel, PProntoPago,
                                               FormaPago, Tarifa, Moneda, False, CentroCoste, False,
                                               Nothing, PermitirInactivos, "",
                                               PorcRetencion,
                                               CentroCoste2,
                                               CentroCoste3)

            Dim _RegIva As String
            If esCompra Then
              ' The centre's VAT regime is chosen by side, purchase or sale, and is kept only if
              ' it is not blank.
              _RegIva = DV(0).Item("RegIvaCompra").ToString.Trim
            Else
              _RegIva = DV(0).Item("RegIvaVenta").ToString.Trim
            End If
            If _RegIva <> "" Then RegIva = _RegIva

            ' A zero percentage on the centre means "not set", so the third party's figure stays;
            ' a centre therefore cannot force a percentage down to 0 here.
            Dim _PorcRetencion = _DB.A_Double(DV(0).Item("PORC_RETENCION"))
            If _PorcRetencion <> 0 Then PorcRetencion = _PorcRetencion

            Dim _Dto1 = _DB.A_Double(DV(0).Item("PORC_DESCUENTO"))
            If _Dto1 <> 0 Then PDto1 = _Dto1

            Dim _Dto2 = _DB.A_Double(DV(0).Item("P_DTO_PROMO"))
            If _Dto2 <> 0 Then PDto2 = _Dto2

            Dim _Dto3 = _DB.A_Double(DV(0).Item("P_DTO_ESPECIAL"))
            If _Dto3 <> 0 Then PDto3 = _Dto3

            Dim _Rappel = _DB.A_Double(DV(0).Item("PORC_RAPPEL"))
            If _Rappel <> 0 Then PRappel = _Rappel

            Dim _PP = _DB.A_Double(DV(0).Item("PORC_DTO_PP"))
            If _PP <> 0 Then PProntoPago = _PP

            Dim _FormaPago As String = DV(0).Item("FORMA_PAGO").ToString
            If _FormaPago <> "" Then FormaPago = _FormaPago

            Dim _Tarifa As String = DV(0).Item("TARIFA").ToString
            If _Tarifa <> "" Then Tarifa = _Tarifa

            Dim _Moneda As String = DV(0).Item("DIVISA").ToString
            If _Moneda <> "" Then Moneda = _Moneda

            ' Unlike the other fields, the tax flag is always taken from the centre, even when it
            ' is false.
            Dim _AplicarTasas = _DB.A_Boolean(DV(0).Item("CH_APLICAR_TASAS"))
            AplicarTasas = _AplicarTasas

            ' Purchases use the supplier cost-centre columns (_PRO) and sales use the plain ones;
            ' again only non-empty values replace the third party's.
            If esCompra Then
              Dim CentroCoste_ As String = DV(0).Item("CENTRO_COSTE_PRO").ToString
              Dim CentroCoste2_ As String = DV(0).Item("CENTRO_COSTE_PRO2").ToString
              Dim CentroCoste3_ As String = DV(0).Item("CENTRO_COSTE_PRO3").ToString
              If CentroCoste_ <> "" Then CentroCoste = CentroCoste_
              If CentroCoste2_ <> "" Then CentroCoste2 = CentroCoste2_
              If CentroCoste3_ <> "" Then CentroCoste3 = CentroCoste3_
            Else
              Dim CentroCoste_ As String = DV(0).Item("CENTRO_COSTE").ToString
              Dim CentroCoste2_ As String = DV(0).Item("CENTRO_COSTE2").ToString
              Dim CentroCoste3_ As String = DV(0).Item("CENTRO_COSTE3").ToString
              If CentroCoste_ <> "" Then CentroCoste = CentroCoste_
              If CentroCoste2_ <> "" Then CentroCoste2 = CentroCoste2_
              If CentroCoste3_ <> "" Then CentroCoste3 = CentroCoste3_
            End If
          Else
            If DatoCentro.Length <= 10 Then
              If DatoCentro.Length > 6 Then
              End If
            End If
          End If

          Return Reg

        Catch ex As Exception
          Util.MostrarError(ex, "")
          Return 0
        End Try

      End Function

      ''' <summary>
      ''' A plant (supplier centre) is homologated while its homologation is in process, or when it
      ''' has a homologation date and its expiry, if any, has not passed. Without a centre there is
      ''' nothing to check. A refusal is shown to the operator.
      ''' </summary>
      Public Function EstaHomologado(tipo As String, tercero As String, centro As String) As Boolean
        ' An empty centre code means the document has no centre, so nothing blocks it.
        If centro = "" Then Return True
        Dim dr As DataRow = _DB.DimeDataRow("SELECT FechaHomologacion,FechaCadHomologacion,HomologacionEnProceso FROM " & Tabla & " WHERE " & DimeCondicionCentro(tipo, tercero, centro))
        If dr Is Nothing Then
          _core.Utilidades.W_Ko("Centro no encontrado: " & tercero & " " & centro)
          Return False
        End If
        If _DB.A_Boolean(dr("HomologacionEnProceso")) Then Return True
        ' Expiry is compared inclusively against the working date of the core: an expiry equal to
        ' that day still passes, and one the day before fails.
        If IsDate(dr("FechaHomologacion")) AndAlso (Not IsDate(dr("FechaCadHomologacion")) OrElse CDate(dr("FechaCadHomologacion")) >= _core.Fecha.Date) Then Return True
        _core.Utilidades.W_Ko("Centro no homologado: " & tercero & " " & centro)
        Return False
      End Function

      ''' <summary>
      ''' With "Sólo artículos asociados al centro" the article must be among the centre's articles
      ''' (TB_DESCRIP_ARTICULOS2), and with "Sólo artículos con fecha de homologación" that row must
      ''' carry a homologation date. Otherwise every article is accepted.
      ''' </summary>
      Public Function EstaHomologadoArticulo(tipo As String, tercero As String, centro As String, codArticulo As String) As Boolean
        If centro = "" Then Return True
        Dim dr As DataRow = _DB.DimeDataRow("SELECT HomologacionArtCentro,HomologacionArtFecha FROM " & Tabla & " WHERE " & DimeCondicionCentro(tipo, tercero, centro))
        ' Unlike EstaHomologado, an unknown centre here is rejected without a message.
        If dr Is Nothing Then Return False
        Dim soloAsociados As Boolean = _DB.A_Boolean(dr("HomologacionArtCentro"))
        Dim soloConFecha As Boolean = _DB.A_Boolean(dr("HomologacionArtFecha"))
        If Not soloAsociados AndAlso Not soloConFecha Then Return True
        Dim art As DataRow = _DB.DimeDataRow("SELECT FechaHomologacion FROM TB_DESCRIP_ARTICULOS2 WHERE COD_TERCERO=" & SQL_EntreComillas(tercero, "'") &
                                             " AND COD_CENTRO=" & SQL_EntreComillas(centro, "'") & " AND COD_ARTICULO=" & SQL_EntreComillas(codArticulo, "'"))
        If art Is Nothing Then Return False
        ' With only "associated" required, the existence of the article row is enough; with the
        ' date rule also on, the row must hold a valid date.
        Return Not soloConFecha OrElse IsDate(art("FechaHomologacion"))
      End Function

      ''' <summary>
      ''' Picks a centre of the third party (or of any of a ";" list): the chosen code goes into the
      ''' box and comes back; tipoTercero, when empty, receives the centre's type. tipoBasico limits
      ''' the types to clients' or suppliers'; omitirAnulados leaves out annulled centres.
      ''' </summary>
      Public Function WinPantallaSeleccionarCentro(casilla As Control, codTercero As String, ByRef tipoTercero As String,
                                                   Optional tipoBasico As __Terceros.tiposBasicos = __Terceros.tiposBasicos.Todos,
                                                   Optional omitirAnulados As Boolean = True, Optional multiseleccion As Boolean = False,
                                                   Optional campos As String = "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION") As String
        Try
          Dim terceros As New List(Of String)
          ' Each ";"-separated code is trimmed and blanks are skipped, so "A;;B" yields two codes
          ' in the IN list.
          For Each t In codTercero.Split(";"c)
            If t.Trim <> "" Then terceros.Add(SQL_EntreComillas(t.Trim, "'"))
          Next
          Dim sql As String = "SELECT " & campos & " FROM " & Tabla & " C WHERE 1=1"
          If terceros.Count > 0 Then sql &= " AND C.COD_TERCERO IN (" & String.Join(",", terceros) & ")"
          If tipoTercero <> "" Then sql &= " AND C.COD_TIPO=" & SQL_EntreComillas(tipoTercero, "'")
          Select Case tipoBasico
            Case __Terceros.tiposBasicos.Cliente : sql &= " AND C.COD_TIPO IN (SELECT COD_TIPO_TERCERO FROM TB_TIPOS_TERCERO WHERE TIPO='C')"
            Case __Terceros.tiposBasicos.Proveedor : sql &= " AND C.COD_TIPO IN (SELECT COD_TIPO_TERCERO FROM TB_TIPOS_TERCERO WHERE TIPO='P')"
          End Select
          If omitirAnulados Then sql &= " AND C.FechaAnulacion IS NULL"
          sql &= " ORDER BY C.COD_CENTRO"
          Dim codigo As String = _core.Utilidades.Seleccionar(casilla, sql, "Seleccione centro", multiseleccion)
          ' The type is looked up only when it can point to a single centre: one code chosen, one
          ' third party given, and no type already known.
          If codigo <> "" AndAlso tipoTercero = "" AndAlso Not multiseleccion AndAlso terceros.Count = 1 Then
            tipoTercero = _DB.DimeValorCampo("SELECT COD_TIPO FROM " & Tabla & " WHERE COD_TERCERO=" & terceros(0) & " AND COD_CENTRO=" & SQL_EntreComillas(codigo, "'"))
          End If
          Return codigo
        Catch ex As Exception
          ' On error the message is shown and an empty code comes back, the same as when nothing
          ' is chosen.
          Util.MostrarError(ex, "")
          Return ""
        End Try
      End Function

      ''' <summary>
      ''' Builds the three-field equality that identifies one centre; with aliasDeLaTabla "C" the
      ''' result reads C.COD_TIPO=... AND C.COD_TERCERO=... AND C.COD_CENTRO=..., ready to follow
      ''' WHERE or AND.
      ''' </summary>
      Public Function DimeCondicionCentro(ByVal tipo As String, ByVal tercero As String, ByVal centro As String,
                                          Optional ByVal aliasDeLaTabla As String = "") As String
        If aliasDeLaTabla <> "" Then aliasDeLaTabla &= "."
        Dim condi = aliasDeLaTabla & "COD_TIPO=" & SQL_EntreComillas(tipo, "'")
        condi &= " AND " & aliasDeLaTabla & "COD_TERCERO=" & SQL_EntreComillas(tercero, "'")
        condi &= " AND " & aliasDeLaTabla & "COD_CENTRO=" & SQL_EntreComillas(centro, "'")
        Return condi
      End Function


      ''' <summary>
      ''' Joins the key as "tipo,tercero,centro", for example "C,0001,02", in the same order as the
      ''' key fields given to the constructor.
      ''' </summary>
      Public Function DimeCodigoCentro(ByVal tipo As String, ByVal tercero As String, ByVal centro As String) As String
        Return tipo & "," & tercero & "," & centro
      End Function

      ''' <summary>
      ''' Returns "" when any argument is empty, Nothing when the centre does not exist, and
      ''' otherwise the raw first column, which may be DBNull.
      ''' </summary>
      Public Function DimeDatoCentro(ByVal tipo As String, ByVal tercero As String, ByVal centro As String, ByVal campo As String) As Object

        If campo = "" OrElse tipo = "" OrElse tercero = "" OrElse centro = "" Then Return ""

        Dim sql = "SELECT " & campo & " FROM " & Tabla & " WHERE " & DimeCondicionCentro(tipo, tercero, centro, "")

        Dim DR = _DB.DimeDataRow(sql)
        If DR Is Nothing Then
          Return Nothing
        Else
          Return DR(0)
        End If

      End Function

      ''' <summary>
      ''' Returns the requested third-party fields with NOMBRE added last, after overwriting each of
      ''' them with the centre's value whenever that value is not empty. Both names come back
      ''' through the ByRef arguments, and Nothing comes back when the third party is missing or on
      ''' error.
      ''' </summary>
      Public Function DimeDatosTerceroC(ByVal Tipo As String, ByVal Tercero As String, ByVal Centro As String, Optional ByRef NombreTercero As String = "", Optional ByRef NombreCentro As String = "", Optional ByVal Campos As String = "") As Object()

        Try

          NombreTercero = ""
          NombreCentro = ""

          ' Adding NOMBRE as the final column means the last array element is always the name, on
          ' both the third-party and the centre side.
          Campos &= ",NOMBRE"

          Dim ValTercero As Object() = _DB.DimeValorCampos("SELECT " & Campos & " FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & SQL_EntreComillas(Tercero, "'"))
          If Not ValTercero Is Nothing Then
            NombreTercero = ValTercero(ValTercero.GetUpperBound(0)).ToString

            ' Without a type or centre there is nothing to overlay, so the plain third-party
            ' values are returned.
            If Tipo = "" Or Centro = "" Then Return ValTercero

            ' The centre table names these two columns differently from the third-party table;
            ' renaming them keeps the positions of both arrays aligned.
            Campos = Campos.Replace("COD_TIPO_DEFECTO", "COD_TIPO")
            Campos = Campos.Replace("DIA_PAGO_PRO", "DIA_PAGO")

            Dim Ca = Campos.Split(",")

            Dim ValCentro As Object() = _DB.DimeValorCampos("SELECT " & Campos & " FROM " & _core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & SQL_EntreComillas(Tercero, "'") & " AND COD_TIPO=" & SQL_EntreComillas(Tipo, "'") & " AND COD_CENTRO=" & SQL_EntreComillas(Centro, "'"))
            If Not ValCentro Is Nothing Then
              NombreCentro = ValCentro(ValCentro.GetUpperBound(0)).ToString
              ' The loop stops one short of the upper bound so that NOMBRE, the last column, is
              ' never copied over the third party's name.
              For n = 0 To ValCentro.GetUpperBound(0) - 1
                Dim campo As String = Ca(n).Trim.ToUpper
                If ValCentro(n).ToString <> "" Then

                  Select Case campo
                    Case "CH_CONTROL_ENVASES"
                      ' The envase-control flag overrides only when the centre's value is numeric
                      ' and converts to True, so a 0 on the centre never clears the third party's
                      ' setting.
                      If IsNumeric(ValCentro(n).ToString) AndAlso ValCentro(n).ToString Then
                        ValTercero(n) = ValCentro(n)
                      End If
                      Continue For
                    Case Else
                      ValTercero(n) = ValCentro(n)
                  End Select

                End If
              Next
            End If

            Return ValTercero

          Else
            Return Nothing
          End If

        Catch ex As Exception
          Util.MostrarError(ex, "")
          Return Nothing
        End Try
      End Function

      ''' <summary>
      ''' Falls back to the third party's field when the centre does not exist or its value is
      ''' empty; DBNull converts to "" and so also falls back.
      ''' </summary>
      Public Function DimeDatoTerceroCentro_s(ByVal tipo As String, ByVal tercero As String, ByVal centro As String, ByVal campo As String) As String
        Dim val = DimeDatoCentro(tipo, tercero, centro, campo)
        If val Is Nothing OrElse val.ToString = "" Then
          Return _core.Empresa.Terceros.ValorCampo_s(tercero, campo, False)
        Else
          Return val.ToString
        End If
      End Function

      ''' <summary>
      ''' Centre-only version: a missing centre and a DBNull value both come back as "".
      ''' </summary>
      Public Function DimeDatoCentro_s(ByVal tipo As String, ByVal tercero As String, ByVal centro As String, ByVal campo As String) As String
        Dim val = DimeDatoCentro(tipo, tercero, centro, campo)
        If val Is Nothing Then
          Return ""
        Else
          Return val.ToString
        End If
      End Function


      Public Function DimeNombreCentro(ByVal tipo As String, ByVal tercero As String, ByVal centro As String) As String
        Dim nombre = DimeDatoCentro_s(tipo, tercero, centro, "NOMBRE")
        Return nombre
      End Function

      ''' <summary>
      ''' Returns the cached table for the requested side, or loads it once. It holds only active
      ''' centres, carries the columns DimeCentro filters and reads, and has a composite ID_CENTRO
      ''' in the form type~third party~centre. On error it shows the message and returns Nothing,
      ''' which the callers treat as "no centres".
      ''' </summary>
      Private Function CargarDataTableCentros(ByVal EsCompra As Boolean) As DataTable

        Try

          Dim tabla As String

          If EsCompra Then
            If Not z_DT_ProveedoresCentros Is Nothing Then
              Return z_DT_ProveedoresCentros
            End If
            tabla = "TB_CENTROS_PRO"
          Else
            If Not z_DT_ClientesCentros Is Nothing Then
              Return z_DT_ClientesCentros
            End If
            tabla = "TB_CENTROS_CLI"
          End If

          Dim Sql As String = "SELECT C.COD_TERCERO,C.COD_CENTRO,C.COD_TIPO,C.NOMBRE"

          Sql &= ",C.SERIE_IVA"

          Sql &= ",C.CH_APLICAR_TASAS,C.CENTRO_COSTE"

          Sql &= ",C.TARIFA,C.FORMA_PAGO,C.EMAIL,C.WWW,C.DIRECCION"

          Sql &= ",C.NUESTRO_CODIGO,C.EDI_EanComprador"
          ' Dots are removed from the phone and fax numbers at load time, to match the cleaned
          ' search pattern used in DimeCentro.
          Sql &= ",REPLACE(C.TELEFONO1,'.','') AS TELEFONO1"
          Sql &= ",REPLACE(C.TELEFONO2,'.','') AS TELEFONO2"
          Sql &= ",REPLACE(C.FAX,'.','') AS FAX"

          Sql &= ",C.PORC_DESCUENTO,C.P_DTO_PROMO,C.P_DTO_ESPECIAL,C.PORC_RAPPEL,C.PORC_DTO_PP"
          Sql &= ",C.DIVISA"
          Sql &= ",RegIvaCompra,RegIvaVenta,PORC_RETENCION"

          Sql &= ",C.CENTRO_COSTE2,C.CENTRO_COSTE3"
          Sql &= ",C.CENTRO_COSTE_PRO,C.CENTRO_COSTE_PRO2,C.CENTRO_COSTE_PRO3"
          Sql &= ",C.COD_TIPO+'~'+C.COD_TERCERO+'~'+C.COD_CENTRO ID_CENTRO"
          Sql &= " FROM " & tabla & " C"
          Sql &= " WHERE C.FechaAnulacion IS NULL"

          If EsCompra Then
            z_DT_ProveedoresCentros = _DB.DataTable(Sql, Nothing, "Table", False)
            z_DT_ProveedoresCentros.TableName = "ProCentros"
            Return z_DT_ProveedoresCentros
          Else
            z_DT_ClientesCentros = _DB.DataTable(Sql, Nothing, "Table", False)
            z_DT_ClientesCentros.TableName = "CliCentros"
            Return z_DT_ClientesCentros
          End If


        Catch ex As Exception
          Util.MostrarError(ex, "")
          Return Nothing
        End Try

      End Function

      ''' <summary>
      ''' Counts active centres of one third party on the chosen side using the same cache, so
      ''' centres added after the load are not counted.
      ''' </summary>
      Public Function DimeNumeroCentros(ByVal EsCompra As Boolean, ByVal CodTercero As String) As Integer
        Try

          Dim DT As DataTable = CargarDataTableCentros(EsCompra)
          If DT Is Nothing Then Return 0

          Dim Reg As Integer = 0

          Dim DV As New DataView
          DV.Table = DT
          DV.RowFilter = "COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero)
          Return DV.Count

        Catch ex As Exception
          Util.MostrarError(ex, "")
          Return 0
        End Try
      End Function

    End Class

    ''' <summary>
    ''' The cost-centre master has a single key, Centro_Coste.
    ''' </summary>
    Public Class __CentrosCoste : Inherits __Maestro
      Public Sub New(ByVal core_ As __Core)
        MyBase.New(core_.Conexion, "CentrosCoste", Crear_DD("TB_CENTROS_COSTE", "CCT", "", "Centro_Coste", "Nombre",
                                                            "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Centros de coste", 300)
      End Sub

    End Class
    Partial Public Class __Contratos : Inherits __Maestro

      ''' <summary>
      ''' Created on first access and reused afterwards.
      ''' </summary>
      Public ReadOnly Property LineasContrato() As __LineasContrato
        Get
          If _lineasContrato Is Nothing Then _lineasContrato = New __LineasContrato(_core)
          Return _lineasContrato
        End Get
      End Property

      ''' <summary>
      ''' Created on first access and reused afterwards, like LineasContrato.
      ''' </summary>
      Public ReadOnly Property RenovacionesContrato() As __RenovacionesContrato
        Get
          If _renovacionesContrato Is Nothing Then _renovacionesContrato = New __RenovacionesContrato(_core)
          Return _renovacionesContrato
        End Get
      End Property

      Public Sub New(ByVal core_ As __Core)
        MyBase.New(core_.Conexion, "Contratos",
                   Crear_DD("ContratosCab", "C", "IdContrato", "Contrato", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Contratos", 0)
        _core = core_

      End Sub

      Public Function EsCompra(idContrato As Integer) As Boolean
        Return A_Boolean_O(ValorCampo(idContrato, "EsCompra"))
      End Function

      ''' <summary>
      ''' A missing or non-date value means no end date, so Date.MaxValue keeps any date inside the
      ''' range.
      ''' </summary>
      Public Function VigenteHasta(idContrato As Integer) As Date
        Dim val = ValorCampo(idContrato, "VigenteHasta")
        If IsDate(val) Then
          Return val
        Else
          Return Date.MaxValue
        End If
      End Function

      ''' <summary>
      ''' The check is inclusive at both ends. With no VigenteDesde and an end day D, every date up
      ''' to D counts as in force. Outside the range the function falls through and returns False,
      ''' the default for Boolean.
      ''' </summary>
      Public Function EstaVigente(idContrato As Integer, fecha As Date) As Boolean
        If fecha >= VigenteDesde(idContrato) Then
          If fecha <= VigenteHasta(idContrato) Then
            Return True
          End If
        End If
      End Function

      ''' <summary>
      ''' A missing start date becomes Date.MinValue, so there is no lower limit.
      ''' </summary>
      Public Function VigenteDesde(idContrato As Integer) As Date
        Dim val = ValorCampo(idContrato, "VigenteDesde")
        If IsDate(val) Then
          Return val
        Else
          Return Date.MinValue
        End If
      End Function

      Public Function DocumentoAGenerar(idContrato As Integer) As String
        Return ValorCampo_s(idContrato, "DocumentoGenerar")
      End Function

      ''' <summary>
      ''' The values come back in the order requested: index 0 third party, 1 centre, 2 type. When
      ''' the contract is not found, "" is returned and the ByRef outputs are left untouched.
      ''' </summary>
      Public Function DimeTercero(idContrato As Integer, Optional ByRef respTipoTercero As String = "", Optional ByRef respCodCentro As String = "") As String
        Dim vals = ValorCampos(idContrato, "CodTercero,CodCentro,TipoTercero")
        If vals Is Nothing Then Return ""
        respTipoTercero = vals(2).ToString
        respCodCentro = vals(1).ToString
        Return vals(0).ToString
      End Function

      Public Function HayContratosVigentes(codTercero As String, esCompra As Boolean, Optional ByRef dtVigentes As DataTable = Nothing) As Boolean
        ' In VB True is -1, so esCompra * 1 gives -1 or 0 and Math.Abs turns it into the 1 or 0
        ' stored in EsCompra.
        Dim sql = "SELECT IdContrato,Contrato,Nombre " &
                  "FROM ContratosCab " &
                  "WHERE CodTercero=" & codTercero.SQL_EntreComillas("'") &
                  " AND Estado='A' AND EsCompra=" & Math.Abs(esCompra * 1)

        ' A NULL bound counts as open, the same rule VigenteDesde and VigenteHasta apply in code,
        ' but here the bounds are compared with the current clock rather than the core's working
        ' date.
        sql &= " AND (VigenteDesde IS NULL OR VigenteDesde<=" & _DB.SQL.A_Fecha(Now, False) & ")"
        sql &= " AND (VigenteHasta IS NULL OR VigenteHasta>=" & _DB.SQL.A_Fecha(Now, False) & ")"

        ' The table is handed back through the ByRef argument so SeleccionarContratoVigente can
        ' show these same rows without a second query.
        dtVigentes = _DB.DataTable(sql, Nothing, "Table", False)
        If dtVigentes Is Nothing OrElse dtVigentes.Rows.Count = 0 Then Return False

        Return True
      End Function

      ''' <summary>Devuelve 0 si seleccionan "Sin contrato" o ha cancelado</summary>
      Public Function SeleccionarContratoVigente(codTercero As String, esCompra As Boolean) As Integer
        Dim dtVigentes As DataTable = Nothing
        If HayContratosVigentes(codTercero, esCompra, dtVigentes) Then
          Dim f As New FGridLista(FGridLista.Accion.Seleccion, dtVigentes, "SelContrato", "Defecto", "Seleccione contrato", False, "", "", "")
          If f.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If f.z_DR_Actual Is Nothing Then Return 0
            ' The first column of the chosen row is IdContrato, following the column order of the
            ' query in HayContratosVigentes.
            Return _DB.A_Integer(f.z_DR_Actual(0))
          Else
            Return 0
          End If
        Else
          ' When no contract is in force, the user is told and 0 is returned, the same as a
          ' cancelled choice.
          Dim aux = If(esCompra, "proveedor", "cliente")
          MsgBox("No hay contratos vigentes con el " & aux & ": " & codTercero)
          Return 0
        End If
      End Function

    End Class

  End Class

End Class
