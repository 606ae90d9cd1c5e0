' Gathers article-related lookups and pickers: reading one article's row into many ByRef outputs,
' opening selection dialogs for article types, third-party articles, weight ranges,
' classifications and despieces, and resolving ledger accounts. Queries are built as strings, with
' values quoted through _Sesion.Db.SQL.PonComillas or A_Numero, and read back through
' DimeValorCampos or DataTable. Most methods pass exceptions to MostrarError and return an empty
' or default result instead of rethrowing. Rows of TB_DESPIECE_ELEM form a tree, with COD_ARTICULO
' as parent and COD_ELEMENTO as child, which DimeHijos, DimeHijosFinales and DimePadre walk.
' Account resolution runs from Articulos.DimeCuentaContable through the family fallback, then
' Cuentas.ColocarPrefijoTipoTercero and Cuentas.QuitarPunto.
Imports System.Data.SqlClient
Imports NorsaNia
Imports SW
Imports StrExtensiones
Imports SW.Util

Namespace StrTrazabilidad.StrT

Partial Public Class Datos


  Partial Public Class Articulos


    ''' <summary>
    ''' Returns the article's NOMBRE and fills the ByRef outputs from the same row. An empty string
    ''' comes back for an empty code, a missing article or an error, so callers cannot tell these
    ''' apart from a blank name.
    ''' </summary>
    Public Function DimeDatosArticulo(Codigo As String, Optional ByRef Tara As Double = 0,
                                      Optional ByRef PesoMedio As Double = 0, Optional ByRef Id2 As String = "",
                                      Optional ByRef Id3 As String = "", Optional ByRef Id4 As String = "",
                                      Optional ByRef Id5 As String = "", Optional ByRef Id6 As String = "",
                                      Optional ByRef Id7 As String = "", Optional ByRef Id8 As String = "",
                                      Optional ByRef Id9 As String = "", Optional ByRef TipoArt As String = "",
                                      Optional ByRef Etiqueta As String = "", Optional ByRef Familia As String = "",
                                      Optional ByRef TipIvaCompra As String = "", Optional ByRef TipIvaVenta As String = "",
                                      Optional ByRef PrecioPVP As Double = 0, Optional ByRef SeriePr As String = "",
                                      Optional ByRef NEtiRecepcion As Integer = 0, Optional ByRef TipoPrecio As Integer = 0,
                                      Optional ByRef EstaBloqueado As Boolean = False) As String
      Try
        ' Only PrecioPVP is reset up front. Every other ByRef output keeps whatever the caller
        ' passed in when the code is empty or the article does not exist.
        PrecioPVP = 0
        If Codigo <> "" Then
          Dim s As String = "NOMBRE,IDIOMA_2,IDIOMA_3,IDIOMA_4,IDIOMA_5,IDIOMA_6,IDIOMA_7,IDIOMA_8,IDIOMA_9,TARA"
          ' The order of this column list fixes the Datos indexes read below: NOMBRE is 0,
          ' IDIOMA_2..9 are 1..8, TARA is 9, TIPO_PRECIO is 18, N_ETI_RECEPCION is 19 and
          ' FECHA_BLOQUEO is 20. Inserting a column shifts every later index.
          s = s & ",PESO_MEDIO,TIPO_ARTICULO,ETIQUETA,FAMILIA,TipoIvaCompra,TipoIvaVenta,PRECIO_PVP,SERIE_PR,TIPO_PRECIO,N_ETI_RECEPCION,FECHA_BLOQUEO"
          Dim Sql As String = "SELECT " & s & " FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(Codigo)
          Dim Datos() As Object = _Sesion.Db.DimeValorCampos(Sql)
          If Not Datos Is Nothing Then
            Id2 = Datos(1).ToString
            Id3 = Datos(2).ToString
            Id4 = Datos(3).ToString
            Id5 = Datos(4).ToString
            Id6 = Datos(5).ToString
            Id7 = Datos(6).ToString
            Id8 = Datos(7).ToString
            Id9 = Datos(8).ToString
            Tara = _Sesion.Db.A_Double(Datos(9))
            PesoMedio = _Sesion.Db.A_Double(Datos(10))
            TipoArt = Datos(11).ToString
            Etiqueta = Datos(12).ToString
            Familia = Datos(13).ToString
            TipIvaCompra = Datos(14).ToString
            TipIvaVenta = Datos(15).ToString
            PrecioPVP = _Sesion.Db.A_Double(Datos(16))
            SeriePr = Datos(17).ToString
            TipoPrecio = _Sesion.Db.A_Integer(Datos(18))
            ' A stored N_ETI_RECEPCION of 0 is reported as 1, so callers never receive a zero
            ' label count. For example, 0 gives 1 and 3 gives 3.
            If _Sesion.Db.A_Integer(Datos(19)) = 0 Then
              NEtiRecepcion = 1
            Else
              NEtiRecepcion = _Sesion.Db.A_Integer(Datos(19))
            End If
            ' Blocking is inferred only from FECHA_BLOQUEO holding something IsDate accepts. The
            ' date value itself is not returned.
            If IsDate(Datos(20)) Then
              EstaBloqueado = True
            Else
              EstaBloqueado = False
            End If
            Return Datos(0).ToString
          End If
        End If
        Return ""
      Catch ex As Exception
        MostrarError(ex)
        Return ""
      End Try
    End Function

    ''' <summary>
    ''' Offers TIPO and DESCRIPCION from TB_ART_TIPOS ordered by TIPO, with the text box as the
    ''' optional target.
    ''' </summary>
    Public Shared Function SeleccionarTipoArticulo(Optional ByRef CasillaTexto As TextBox = Nothing, Optional ByRef MultiSeleccion As Boolean = False) As String
      Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "TIPO,DESCRIPCION", "TB_ART_TIPOS", "", "", "TIPO", "Seleccione tipo de artículo",
                                             MultiSeleccion, Nothing, "")
    End Function

    Public Shared Function SeleccionarArtTercero(ByRef CasillaTexto As TextBox, CodTercero As String, MultiSeleccion As Boolean,
                                                 Optional CondicionAdicional As String = "", Optional ByRef RespNombre As String = "",
                                                 Optional IncluirBloqueados As Boolean = False,
                                                 Optional Campos As String = "AT.COD_ARTICULO,AT.COD_ART_TERCERO,COALESCE(AT.NOMBRE,A.NOMBRE),AT.EAN",
                                                 Optional CamposFiltro As String = "AT.COD_ARTICULO,AT.NOMBRE,A.NOMBRE",
                                                 Optional CamposOrden As String = "AT.COD_ARTICULO") As String
      Try
        Dim Filtro As String = ""
        ' The text already typed in the box becomes the initial filter for the article list. With
        ' no box the filter stays empty.
        If CasillaTexto IsNot Nothing Then Filtro = CasillaTexto.Text
        Dim Sql As String = _ST.Core.Empresa.Articulos.DimeSqlListaArticulos(CodTercero, Filtro, CamposFiltro, Campos, False, False,
                                                                             CondicionAdicional, IncluirBloqueados, CamposOrden, True, "", "")
        Dim Resultado As String = _ST.Core.Utilidades.Seleccionar(CasillaTexto, Sql, "Seleccione artículo", MultiSeleccion, Nothing, "")
        ' RespNombre is only written when something was picked. On cancel it keeps the caller's
        ' value.
        If Resultado <> "" Then
          RespNombre = _ST.Core.Empresa.Articulos.DimeNombre(Resultado)
          Return Resultado
        End If
        Return ""
      Catch ex As Exception
        MostrarError(ex)
        Return ""
      End Try
    End Function

    Public Class Rangos

      ' Pantalla de selección de rangos de pesos
      Public Shared Function Seleccionar(Optional ByRef CasillaTexto As TextBox = Nothing, Optional Multiseleccion As Boolean = False,
                                         Optional ByRef LDescripcion As Label = Nothing, Optional ByRef RespNombre As String = "") As String
        Try
          ' Ranges are listed in their ORDEN sequence, not alphabetically.
          Dim Sql As String = "SELECT Rango,Nombre,Orden FROM TB_ART_RANGOS ORDER BY ORDEN"
          Dim Filtro As String = ""
          If CasillaTexto IsNot Nothing Then Filtro = CasillaTexto.Text
          Return _ST.Core.Utilidades.W_Seleccion("StrT_Sel_ArticuloRangos", "-", CasillaTexto, Sql, Filtro, "Seleccione rango de pesos",
                                                 Multiseleccion, LDescripcion, RespNombre)
        Catch ex As Exception
          MostrarError(ex)
          Return ""
        End Try
      End Function

      'Función que devolverá el artículo que le corresponde a un peso, así como el rango al que este pertenece (si fuera necesario)
      Public Shared Function DimeRango(codArticulo As String, peso As Double, ByRef respRango As String, ByRef respCodRango As String, ByRef respCodArticulo As String,
                                       Optional ByRef respNombreCodRango As String = "") As Boolean
        Try
          respCodRango = ""
          respNombreCodRango = ""
          ' The incoming article is the default answer, so callers still get a usable article when
          ' no range line applies.
          respCodArticulo = codArticulo
          If codArticulo = "" Then
            respRango = ""
            Return False
          End If
          respRango = _ST.Core.Empresa.Articulos.ValorCampo_s(codArticulo, "RANGO", False)
          ' An article without a RANGO is not an error. The result is True with empty range codes
          ' and the original article.
          If respRango = "" Then Return True
          Dim Sql As String = "SELECT CODIGO,ARTICULO,NOMBRE FROM TB_ART_RANGOS_LIN"
          Sql = Sql & " WHERE RANGO=" & _Sesion.Db.SQL.PonComillas(respRango)
          ' Only lines whose upper limit covers the weight qualify, and the ascending order puts
          ' the smallest such PESO_HASTA first. For example, with bands up to 1.0, 2.0 and 3.0, a
          ' weight of 1.5 matches 2.0 and 3.0, and the 2.0 line is read.
          Sql = Sql & " AND PESO_HASTA>=" & _Sesion.Db.SQL.A_Numero(peso)
          Sql = Sql & " ORDER BY PESO_HASTA"
          Dim dRes() As Object = _Sesion.Db.DimeValorCampos(Sql)
          ' A weight above every band leaves respCodRango empty and respCodArticulo as the input
          ' article, yet still returns True.
          If dRes Is Nothing Then Return True
          respCodRango = dRes(0).ToString
          respCodArticulo = dRes(1).ToString
          respNombreCodRango = dRes(2).ToString
          Return True
        Catch ex As Exception
          MostrarError(ex)
        End Try
      End Function

    End Class

    Public Class Clasificacion

      Public Shared Function PantallaDefinir() As Boolean
        Try
          ' Tells the user that rows with TIPO=R are the ones used for receptions before the grid
          ' opens.
          MsgBox("TIPO=R para recepciones")
          Dim dg As New FGrDatos
          dg.MostrarLista(_Sesion.Db, "SELECT * FROM TB_CLASIFICACION ORDER BY TIPO,ORDEN,CODIGO",
                          "Clasificación", False, True, False, False, False, Nothing)
        Catch ex As Exception
          MostrarError(ex)
        End Try
      End Function

      Public Shared Function RellenaCombo(Tipo As String, ByRef Combo As ComboBox) As Boolean
        Try
          Dim Sql As String = "SELECT CODIGO FROM TB_CLASIFICACION "
          ' With an empty Tipo the combo gets codes of every type, still grouped by TIPO and then
          ' ORDEN.
          If Tipo <> "" Then Sql = Sql & " WHERE TIPO=" & _Sesion.Db.SQL.PonComillas(Tipo)
          Sql = Sql & " ORDER BY TIPO,ORDEN,CODIGO"
          _Sesion.Db.Combo_Rellenar(Sql, Combo, 15, True)
        Catch ex As Exception
          MostrarError(ex)
        End Try
      End Function

    End Class

    Public Class Despieces

      Public Shared Function PantallaDefinir(VentanaPadre As System.Windows.Forms.Form, Optional FinalizarAlCerrar As Boolean = False) As Boolean
        Try
          Dim Dp As New FDespieces
          Dp.FinalizarAlCerrar = FinalizarAlCerrar
          ' With no parent window the screen is modal and this call blocks. With a parent it opens
          ' as an MDI child and returns immediately.
          If VentanaPadre Is Nothing Then
            Dp.ShowDialog()
          Else
            Dp.MdiParent = VentanaPadre
            Dp.Show()
          End If
        Catch ex As Exception
          MostrarError(ex)
        End Try
      End Function

      Public Shared Function DimeEtiquetaCaja(CodDespiece As String) As String
        Try
          Dim Etiqueta As String = ""
          ' DimeEtiquetaCaja and DimeEtiquetaTotal differ only in which ByRef slot of
          ' DimeNombre_y_mas receives Etiqueta: the fifth argument here, the sixth in
          ' DimeEtiquetaTotal.
          _ST.Core.Empresa.Despieces.DimeNombre_y_mas(CodDespiece, "", "", "", Etiqueta, "", False)
          Return Etiqueta
        Catch ex As Exception
          MostrarError(ex)
          Return ""
        End Try
      End Function

      Public Shared Function DimeEtiquetaTotal(CodDespiece As String) As String
        Try
          Dim Etiqueta As String = ""
          _ST.Core.Empresa.Despieces.DimeNombre_y_mas(CodDespiece, "", "", "", "", Etiqueta, False)
          Return Etiqueta
        Catch ex As Exception
          MostrarError(ex)
          Return ""
        End Try
      End Function

      ' Función que devuelve una lista con los hijos finales de un cod de despiece
      Public Shared Function DimeHijosFinales(CodDespiece As String, Padre As String, Optional ByRef NivelesHijos As Integer = 0) As DataTable
        ' The result table has a single column. It holds the leaf element codes under Padre, in
        ' ORDEN order, depth first.
        Dim Tabla As New DataTable
        Tabla.Columns.Add("Cod_Elemento")
        Dim dt As DataTable = DimeHijos(CodDespiece, Padre)
        ' A node without children contributes depth 0 and an empty table. DimeHijos returning
        ' Nothing after an error is treated the same way.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
          NivelesHijos = 0
          Return Tabla
        End If
        ' NivelesHijos is added to rather than assigned, so the caller's starting value is
        ' included in the final depth. Recursive calls always start from 0.
        NivelesHijos = NivelesHijos + 1
        Dim NivMax As Integer = 0
        For Each r As DataRow In dt.Rows
          Dim CodElemento As String = r("COD_ELEMENTO").ToString
          Dim Niveles As Integer = 0
          Dim dt2 As DataTable = DimeHijosFinales(CodDespiece, CodElemento, Niveles)
          If Niveles > NivMax Then NivMax = Niveles
          ' A child with no children of its own is itself a leaf. Otherwise its own leaves replace
          ' it in the result.
          If dt2 Is Nothing OrElse dt2.Rows.Count = 0 Then
            Tabla.Rows.Add(CodElemento)
          Else
            For Each r2 As DataRow In dt2.Rows
              Tabla.Rows.Add(r2.Item(0))
            Next
          End If
        Next
        ' Depth is one level for these children plus the deepest child branch. For A→B, A→C and
        ' B→D, called with 0: B gives 1 and C gives 0, so A gives 2 and the leaves are D, C.
        NivelesHijos = NivelesHijos + NivMax
        Return Tabla
      End Function

      Public Shared Function DimeHijos(CodDespiece As String, Padre As String) As DataTable
        Try
          Dim Sql As String = "SELECT * FROM TB_DESPIECE_ELEM"
          Sql = Sql & " WHERE COD_DESPIECE=" & _Sesion.Db.SQL.PonComillas(CodDespiece)
          ' COD_ARTICULO holds the parent in this table, so this selects the direct children of
          ' Padre within one despiece.
          Sql = Sql & " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(Padre)
          Sql = Sql & " ORDER BY ORDEN"
          Return _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
        Catch ex As Exception
          MostrarError(ex)
          Return Nothing
        End Try
      End Function

      Public Shared Function DimePadre(CodDespiece As String, CodHijo As String, Optional ByRef RespNumeroElementos As Integer = 0) As String
        Try
          Dim Sql As String = "SELECT COD_ARTICULO,UDS_SALIDA_T FROM TB_DESPIECE_ELEM"
          Sql = Sql & " WHERE COD_DESPIECE=" & _Sesion.Db.SQL.PonComillas(CodDespiece)
          Sql = Sql & " AND COD_ELEMENTO=" & _Sesion.Db.SQL.PonComillas(CodHijo)
          ' When the child hangs from several parents, the rows are ordered by COD_ARTICULO and
          ' the parent read comes from that first row.
          Sql = Sql & " ORDER BY COD_ARTICULO"
          Dim dRes() As Object = _Sesion.Db.DimeValorCampos(Sql)
          If dRes Is Nothing Then Return ""
          RespNumeroElementos = _Sesion.Db.A_Integer(dRes(1))
          ' A zero or missing UDS_SALIDA_T is reported as one unit. When no parent exists, "" is
          ' returned and RespNumeroElementos keeps the caller's value.
          If RespNumeroElementos = 0 Then RespNumeroElementos = 1
          Return dRes(0).ToString
        Catch ex As Exception
          MostrarError(ex)
          Return ""
        End Try
      End Function

      Public Shared Function SeleccionarPadre(Despiece As String, ByRef CasillaTexto As TextBox, MultiSeleccion As Boolean,
                                              Optional CondicionAdicional As String = "D.COD_ARTICULO=A.COD_ARTICULO", Optional ByRef RespNombre As String = "",
                                              Optional Campos As String = "DISTINCT D.COD_ARTICULO,A.NOMBRE", Optional CamposFiltro As String = "",
                                              Optional CamposOrden As String = "D.COD_ARTICULO") As String
        Try
          ' The despiece filter is appended with AND, so CondicionAdicional must already hold a
          ' condition. A caller replacing the default must also repeat the D/A join, or the two
          ' tables are crossed.
          CondicionAdicional = CondicionAdicional & " AND D.COD_DESPIECE=" & _Sesion.Db.SQL.PonComillas(Despiece)
          Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, Campos, "TB_DESPIECE_ELEM D,ARTICULOS A", CamposFiltro,
                                                 CondicionAdicional, CamposOrden, "Seleccione despiece", MultiSeleccion, Nothing, RespNombre)
        Catch ex As Exception
          MostrarError(ex)
          Return ""
        End Try
      End Function

      Public Shared Function Seleccionar(ByRef CasillaTexto As TextBox, MultiSeleccion As Boolean, Optional CondicionAdicional As String = "",
                                         Optional ByRef RespNombre As String = "", Optional Campos As String = "COD_DESPIECE,DESCRIPCION",
                                         Optional CamposFiltro As String = "COD_DESPIECE,DESCRIPCION", Optional CamposOrden As String = "COD_DESPIECE") As String
        Try
          ' Lists COD_DESPIECE and DESCRIPCION from TB_DESPIECES by default. The text filter
          ' applies to the same two columns.
          Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, Campos, "TB_DESPIECES", CamposFiltro, CondicionAdicional, CamposOrden, "Seleccione despiece", MultiSeleccion, Nothing, RespNombre)
        Catch ex As Exception
          MostrarError(ex)
          Return ""
        End Try
      End Function

      ' Función que comprueba que no se esté intentando en una definición de despiece el padre con el mismo hijo que el 
      Public Shared Function ComprobarPadreDistintoHijo() As Boolean
        Try
          ' Rather than rejecting input, this removes any element row whose parent and child are
          ' the same article. That keeps DimeHijosFinales from recursing on a node that lists
          ' itself as its own child.
          Dim Sql As String = "DELETE FROM TB_DESPIECE_ELEM WHERE COD_ARTICULO=COD_ELEMENTO"
          ' The warning appears only when at least one row was deleted. The function returns True
          ' either way.
          If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then
            MsgBox("NO SE PUEDEN CREAR DESPIECES EN LOS QUE EL PADRE Y EL HIJO SEAN EL MISMO!!!")
          End If
          Return True
        Catch ex As Exception
          MostrarError(ex)
        End Try
      End Function

    End Class


  End Class

  Partial Public Class Envases




  End Class


  Public Class Cuentas

    'Cargamos la longitud de las cuentas a partir de la configuración
    Public Shared Function LongitudCuentas() As Integer
      ' A missing or zero A3LongCuenta falls back to 12 digits.
      Dim r As Integer = _ST.Core.ParametroConfiguracion("A3LongCuenta").A_Integer
      If r = 0 Then r = 12
      Return r
    End Function

    'Creamos una función que cambie el formato de las cuentas
    Public Shared Function QuitarPunto(Cuenta As String) As String
      Try
        If InStr(Cuenta, ".") > 0 Then
          ' Dot notation is expanded with zeros up to the configured length. With length 12 and
          ' "430.1" (5 characters), Longitud is 12-5+1 = 8, giving "430" + eight zeros + "1",
          ' which is 12 characters.
          Dim Longitud As Integer = LongitudCuentas() - Cuenta.Length + 1
          ' An account one character over the limit gets Longitud 0, so the dot is simply removed.
          ' A longer account is returned unchanged, dot included.
          If Longitud >= 0 Then
            Cuenta = Cuenta.Replace(".", StrDup(Longitud, "0"))
          End If
        End If
        Return Cuenta
      Catch ex As Exception
        MostrarError(ex)
        Return ""
      End Try
    End Function

    'Reemplazamos "PP" por el prefijo que hayamos seleccionado, o por "00" en caso de no haber
    Public Shared Function ColocarPrefijoTipoTercero(Cuenta As String, PrefijoTipoTercero As String) As String
      Try
        ' Accounts without "PP" are returned untouched whatever the prefix is.
        If InStr(Cuenta, "PP") > 0 Then
          If IsNumeric(PrefijoTipoTercero) Then
            ' A two-character numeric prefix is kept as is, and a one-character one is
            ' zero-padded, so "5" becomes "05". Longer or non-numeric prefixes, including an empty
            ' string, become "00".
            Select Case PrefijoTipoTercero.Length
              Case 2
              Case Is < 2
                PrefijoTipoTercero = Format(CInt(PrefijoTipoTercero), "00")
              Case Else
                PrefijoTipoTercero = "00"
            End Select
          Else
            PrefijoTipoTercero = "00"
          End If
          Cuenta = Cuenta.Replace("PP", PrefijoTipoTercero)
        End If
        Return Cuenta
      Catch ex As Exception
        MostrarError(ex)
        Return ""
      End Try
    End Function

  End Class

  Partial Public Class Articulos

    ' Dada una familia y un tipo de movimiento (es compra o venta), Se nos devuelve la cuenta de ventas o de compras
    Public Shared Function DimeCuentaContable(CodArticulo As String, EsCompra As Boolean, Optional EsAbono As Boolean = False, Optional PrefijoTipoTercero As String = "") As String
      Try
        Dim Resultado As String = ""
        Dim CodFamilia As String = ""
        ' The returned column indexes are: 0 purchases, 1 purchase credit notes, 2 sales, 3 sales
        ' credit notes, and 4 the family used as fallback.
        Dim Sql As String = "SELECT CUENTA_COMPRAS,CUENTA_COMPRAS_AB,CUENTA_VENTAS,CUENTA_VENTAS_AB,FAMILIA FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
        Dim Datos() As Object = _Sesion.Db.DimeValorCampos(Sql)
        If Not Datos Is Nothing Then
          If EsCompra = True Then
            If EsAbono = True Then
              Resultado = Datos(1).ToString
            Else
              Resultado = Datos(0).ToString
            End If
          Else
            If EsAbono = True Then
              Resultado = Datos(3).ToString
            Else
              Resultado = Datos(2).ToString
            End If
          End If
          CodFamilia = Datos(4).ToString
        End If
        ' A blank article account, or a missing article, falls back to the family's account. For a
        ' missing article CodFamilia is still "".
        If Resultado = "" Then
          Resultado = _ST.Core.Empresa.Familias.DimeCuentaContable(CodFamilia, EsCompra, EsAbono)
        End If
        ' The prefix is substituted before dot expansion. For example, "43PP." with prefix "3"
        ' becomes "4303.", and then with length 12 it becomes "430300000000".
        Resultado = Cuentas.ColocarPrefijoTipoTercero(Resultado, PrefijoTipoTercero)
        Resultado = Cuentas.QuitarPunto(Resultado)
        Return Resultado
      Catch ex As Exception
        MostrarError(ex)
        Return ""
      End Try
    End Function

  End Class

End Class

End Namespace
