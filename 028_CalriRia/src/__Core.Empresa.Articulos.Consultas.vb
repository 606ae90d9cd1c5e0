' Answers article-level questions for the company core: whether a production-to-delivery gap is
' allowed, the maximum shipping box weight, the billing article, article names and codes as seen
' by a third party, the price type, shelf-life values and dates, and which article a scanned EAN
' belongs to. Most lookups read ARTICULOS and then fall back in steps: a third-party or family
' row, and finally a configuration parameter. Shelf-life dates flow from DimeFechaCaducidadFresco
' through DimeCaducidades into Familias.DimeCaducidades and Caducidad. Names flow from
' DimeNombreArti into DimeNombreArticuloCliente. One method also fills a DevExpress layout with
' one toggle button per article type or group, each wired to a click handler that the caller
' supplies.
Imports CalriRia.__Core.__Empresa

Imports SL
Imports SW
Imports DevExpress.XtraEditors
Imports CalriRia.__Core
Imports NorsaNia
Imports StrExtensiones

Partial Public Class __Core
	Partial Public Class __Empresa
		Partial Public Class __Articulos
			Inherits __Maestro

			''' <summary>
			''' Gives access to configuration parameters, the dbE database helper and the sibling
			''' masters (ArticulosCentro, ArticulosTercero, Familias, Articulos) that these lookups
			''' use.
			''' </summary>
			Private _core As __Core
			''' <summary>
			''' Cached value of parameter AlbVComprArtCentros; together with the next flag it is
			''' read only once per instance, so later changes to the parameter are not seen.
			''' </summary>
			Private _usarArtCentros As Boolean
			Private _usarArtCentrosLeido As Boolean

			''' <summary>
			''' Reads the article's control flag and its day count, then hands them to the overload
			''' below; an unknown article returns False with a message in respErr.
			''' </summary>
			Public Function CumpleDiasParaExpedicion(codArticulo As String, fechaProduccion As Date, fechaEntrega As Date, Optional nDiasForzados As Integer = -999, Optional ByRef respErr As String = "") As Boolean
				' v is Nothing when no article row exists; v(0) and v(1) follow the order of the
				' field list.
				Dim v = ValorCampos(codArticulo, "CH_CONTROLAR_DIAS_EXP,DIAS_EXP", False)
				If v Is Nothing Then
					respErr = "Articulo no encontrado:" & codArticulo
					Return False
				End If

				Dim c As Boolean = Extensiones.A_Boolean_O(v(0))
				Dim n As Integer = Extensiones.A_Integer_O(v(1))

				Return CumpleDiasParaExpedicion(c, n, fechaProduccion, fechaEntrega, nDiasForzados, respErr)
			End Function

			''' <summary>
			''' The article flag takes precedence and uses the article's own day count; otherwise a
			''' positive nDiasForzados turns the check on. With the default -999, or any value of
			''' zero or less, no check is made and the result is True.
			''' </summary>
			Public Function CumpleDiasParaExpedicion(controlarDias As Boolean, nDiasFichaArt As Integer, fechaProduccion As Date, fechaEntrega As Date, Optional nDiasForzados As Integer = -999, Optional ByRef respErr As String = "") As Boolean
				'' Devuelve FALSE cuando NO se cumple respresto a NºDiasDiferenciaMinimo
				Dim nDias As Integer = 0
				If controlarDias Then
					nDias = nDiasFichaArt
				Else
					If nDiasForzados > 0 Then
						controlarDias = True
						nDias = nDiasForzados
					End If
				End If

				If controlarDias Then
					' The "d" interval counts calendar-day boundaries from production to delivery.
					' Example: delivery three days after production gives 3, which fails with
					' nDias 2 and passes with 3. Delivery before production gives a negative
					' value, which also fails.
					Dim dif As Long = DateDiff("d", fechaProduccion, fechaEntrega, vbSunday)
					If dif > nDias Or dif < 0 Then
						respErr = "Fecha de ID=" & Format(fechaProduccion, "d") & "Fecha de entrega: " & Format(fechaEntrega, "d") & ". Diferencia máxima " & nDias.ToString
						Return False
					End If
				End If

				Return True
			End Function

			''' <summary>
			''' Uses the article's EXP_PESO_MAX when it is nonzero, else parameter
			''' AlbVPesoMaximoCaja, else pesoMaximoDefecto. Example: article 0, parameter 0, default
			''' 25 gives 25. On any exception the error is shown and 0 is returned.
			''' </summary>
			Public Function DimePesoMaximoCajaExpedicion(codArticulo As String, Optional pesoMaximoDefecto As Double = 0) As Double
				Try
					Dim defaultEnAlbaranes As Double = _core.ParametroConfiguracion("AlbVPesoMaximoCaja").A_Double
					If defaultEnAlbaranes = 0 Then defaultEnAlbaranes = pesoMaximoDefecto
					Dim sql = "SELECT EXP_PESO_MAX FROM ARTICULOS"
					sql &= " WHERE COD_ARTICULO=" & _DB.SQL.PonComillas(codArticulo)
					Dim v = _DB.DimeValorCampos(sql)
					If v Is Nothing Then Return defaultEnAlbaranes
					Dim peso = _DB.A_Double(v(0))
					If peso = 0 Then Return defaultEnAlbaranes
					Return peso
				Catch ex As Exception
					Util.MostrarError(ex, "")
					Return 0
				End Try
			End Function

			''' <summary>
			''' Empties the layout, queries distinct article types (when tipoGrupo is empty) or the
			''' active groups of that TipoGrupo, and adds one fixed-size CheckButton per row to a
			''' flow group named TIPOS. numTipos receives the row count. Exceptions raised while
			''' clearing are swallowed; exceptions raised later propagate.
			''' </summary>
			Public Function WinRellenaLayoutTipos(tipoGrupo As String, parte As String, ordenProd As String, codArticulos As String, layOutTipos As DevExpress.XtraLayout.LayoutControl, Sub_BotonClick As EventHandler, Optional ByRef numTipos As Integer = 0, Optional coefW As Double = 1, Optional coefH As Double = 1, Optional coefF As Double = 1, Optional campoParte As String = "COD_PIEZAS") As Boolean

				' Zero coefficients are treated as 1 so that button sizes and fonts never collapse
				' to zero.
				If coefW = 0 Then coefW = 1
				If coefH = 0 Then coefH = 1
				If coefF = 0 Then coefF = 1
				numTipos = 0

				Dim sql As String
				Dim tbGrupos As DataTable
				Dim lgItem As DevExpress.XtraLayout.LayoutGroup
				Dim sizeTipo As Drawing.Size
				Dim nc As Integer ' numColumnas

				' Limpiamos el panel 
				' ------------------------------------
				Dim i As Integer
				' Buttons are named BTipo_0, BTipo_1 and so on, matching the nt counter used
				' below, so they can be found by index and disposed. When Find returns no match,
				' indexing it throws, and the empty Catch skips that index.
				Try
					While layOutTipos.Root.Items.Count > 0
						lgItem = layOutTipos.Root.Items.Item(0)
						If lgItem.IsGroup Then
							For i = 0 To lgItem.Items.Count - 1
								Try
									layOutTipos.Controls.Find("BTipo_" & i.ToString, True)(0).Dispose()
								Catch ex As Exception
								End Try
							Next
							While lgItem.Items.Count > 0
								lgItem.RemoveAt(0)
							End While
							lgItem.Clear()
							layOutTipos.Root.Remove(lgItem)
						End If
					End While
				Catch ex As Exception
					' bastante normal que pase por aqui

				End Try


				' Averiguamos las líneas correspondientes a las uds del grupo
				' ---------------------------------------------------------------
				If tipoGrupo = "" Then
					' Usamos el tipo de articulo que es como antes
					' ----------------------------------------------------
					sql = "SELECT DISTINCT A.TIPO_ARTICULO,T.Descripcion FROM ARTICULOS A"
					' parte takes precedence over ordenProd. campoParte chooses which TB_PARTES_PT
					' column holds the article code; it defaults to COD_PIEZAS.
					If parte <> "" Then
						sql &= " JOIN TB_PARTES_PT P ON P." & campoParte & "=A.COD_ARTICULO"
					ElseIf ordenProd <> "" Then
						sql &= " JOIN P_OrdenProdPt P ON P.CodArticulo=A.COD_ARTICULO"
					End If
					sql &= " JOIN TB_ART_TIPOS T ON T.TIPO=A.TIPO_ARTICULO"
					' An always-true condition, so every optional filter that follows can begin
					' with AND.
					sql &= " WHERE 0<1"
					If parte <> "" Then
						sql &= " AND P.PARTE=" & _DB.SQL.PonComillas(parte)
					ElseIf ordenProd <> "" Then
						sql &= " AND P.OrdenProd=" & _DB.SQL.PonComillas(ordenProd)
					End If
					If codArticulos <> "" Then
						' codArticulos is inserted verbatim inside IN (...), so the caller must
						' pass an already-quoted, comma-separated list.
						sql &= " AND A.COD_ARTICULO IN (" & codArticulos & ")"
					End If
					sql &= " ORDER BY A.TIPO_ARTICULO"
				Else
					' In group mode row(0) is the group code and row(1) its name, ordered by
					' G.Orden; annulled groups are excluded.
					sql = "SELECT DISTINCT G.Grupo,G.Nombre,G.Orden"
					sql &= " FROM UT_Grupos G"
					sql &= " JOIN UT_GruposLin L ON L.TipoGrupo=G.TipoGrupo AND L.Grupo=G.Grupo"
					If parte <> "" Then
						sql &= " JOIN TB_PARTES_PT P ON P." & campoParte & "=L.Codigo"
					ElseIf ordenProd <> "" Then
						sql &= " JOIN P_OrdenProdPt P ON P.CodArticulo=L.Codigo"
					End If
					sql &= " WHERE G.FechaAnulacion IS NULL"
					sql &= " AND G.TipoGrupo=" & _DB.SQL.PonComillas(tipoGrupo)
					If codArticulos <> "" Then
						sql &= " AND L.Codigo IN (" & codArticulos & ")"
					End If
					If parte <> "" Then
						sql &= " AND P.PARTE=" & _DB.SQL.PonComillas(parte)
					ElseIf ordenProd <> "" Then
						sql &= " AND P.OrdenProd=" & _DB.SQL.PonComillas(ordenProd)
					End If
					sql &= " ORDER BY G.Orden"
				End If


				' With no rows the method returns True, leaving numTipos at 0 and the layout
				' empty.
				tbGrupos = _DB.DataTable(sql, Nothing, "Table", False)
				If tbGrupos Is Nothing OrElse tbGrupos.Rows.Count = 0 Then Return True


				numTipos = tbGrupos.Rows.Count

				If tbGrupos Is Nothing OrElse tbGrupos.Rows.Count = 0 Then Return True


				nc = 0

				' Acumulador de columnas + 1
				' -------------------------------------------------
				Dim nt As Integer = 0


				layOutTipos.BeginUpdate()

				' The base cell is 105 by 50, scaled by the coefficients. A control 50 pixels tall
				' or less uses 75% of its height instead; for example, height 40 with coefH 1
				' gives a cell 30 high.
				Dim h As Integer = layOutTipos.Height
				If h > 50 Then
					sizeTipo = New Size(105 * coefW, 50 * coefH)
				Else
					sizeTipo = New Size(105 * coefW, h * 0.75 * coefH)
				End If

				' grupo TIPOS
				Dim lgTipos As DevExpress.XtraLayout.LayoutGroup
				lgTipos = layOutTipos.Root.AddGroup("TIPOS")
				lgTipos.TextLocation = DevExpress.Utils.Locations.Left
				' Flow mode wraps the fixed-size cells across the available width, one cell per
				' button.
				lgTipos.LayoutMode = DevExpress.XtraLayout.Utils.LayoutMode.Flow
				lgTipos.CellSize = sizeTipo


				Dim lgItemTipo As DevExpress.XtraLayout.LayoutControlItem
				' After the loop btTipo holds the last button created, which the single-type case
				' below relies on.
				Dim btTipo As New DevExpress.XtraEditors.CheckButton

				For Each row As DataRow In tbGrupos.Rows

					Dim tipo As String
					tipo = row(0).ToString

					' nuevo elemento control para ese Grupo
					' -------------------------------------
					lgItemTipo = New DevExpress.XtraLayout.LayoutControlItem

					' Generamos esteLayoutControlItem
					' -------------------------------------------------------------
					lgItemTipo.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
					' Custom constraints with equal min and max sizes lock each item to sizeTipo.
					lgItemTipo.MaxSize = sizeTipo
					lgItemTipo.MinSize = sizeTipo
					lgItemTipo.Name = "LayoutItem_Tipo_" & nt
					lgItemTipo.Text = " "

					' Presentación
					' --------------------------------------------------------------
					btTipo = New DevExpress.XtraEditors.CheckButton

					' The font is rebuilt only when a real scale factor applies.
					If coefF = 1 OrElse coefF = 0 Then
					Else
						btTipo.Font = New Font(btTipo.Font.FontFamily, btTipo.Font.Size * coefF)
					End If

					btTipo.Name = "BTipo_" & nt.ToString
					' The caption shows the code and the description on two lines. Tag keeps only
					' the code, so the click handler can read the selected type from its sender.
					btTipo.Text = tipo & vbCrLf & row(1).ToString
					btTipo.Tag = tipo
					AddHandler btTipo.Click, Sub_BotonClick


					lgItemTipo.Control = btTipo
					lgItemTipo.ControlAlignment = System.Drawing.ContentAlignment.TopLeft


					' mas columnas
					' -----------------------------------------------------------------
					nc = nc + sizeTipo.Width

					lgTipos.AddItem(lgItemTipo)


					' incrementamos contador de Tipo
					' --------------------------------------------------
					nt = nt + 1
				Next

				numTipos = nt

				layOutTipos.EndUpdate()

				' Si sólo hay un TIPO C, lo activamos directamente
				' -------------------------------------------------------------
				If numTipos = 1 Then
					' With exactly one type, the button is checked and its click is raised, so the
					' handler runs as if the user had picked it.
					btTipo.Checked = True
					btTipo.PerformClick()
				End If

				Return True
			End Function

			''' <summary>
			''' Devuelve el artículo respuesta del fichero, que puede ser el mismo que el de base de produccion
			''' Esta función puede ampliarse en EmpresaX para complicar la lógica
			''' </summary>
			''' <param name="codArticulo"></param>
			''' <returns></returns>
			Public Function DimeCodArticuloFacturacion(codArticulo As String) As String
				' Returns ART_FACTURACION when it is not blank; otherwise the article bills as
				' itself.
				Dim fact As String = ValorCampo_s(codArticulo, "ART_FACTURACION", False)
				If String.IsNullOrWhiteSpace(fact) Then Return codArticulo
				Return fact
			End Function

			''' <summary>
			''' Fills the ByRef outputs from the article row, then lets the third-party name replace
			''' the article name and prefixes the third-party code. Example: article name "Tomate",
			''' third-party code "X9" and no third-party name returns "X9-Tomate".
			''' </summary>
			Public Function DimeNombreArti( _
			ByVal Codigo As String, _
			Optional ByVal CodTercero As String = "", _
			Optional ByVal CodCentro As String = "", _
			Optional ByRef TipoPrecio As Integer = Nothing, _
			Optional ByRef TipIvaCompra As String = "", _
			Optional ByRef TipIvaVenta As String = "", _
			Optional ByRef TipoAlmacen As String = "", _
			Optional ByRef PrecioCompra As Double = Nothing, _
			Optional ByRef FechaBloqueo As Date = Nothing, _
			 Optional ByRef PrecioRef As Double = Nothing, _
			Optional ByRef TipoMP As String = "", _
			Optional ByRef UdFact As String = "", _
			Optional ByRef CodigoArtTercero As String = "", _
			Optional ByRef NombreArtTercero As String = "" _
			) As String

				Try

					Dim sql As String = "SELECT NOMBRE,TIPO_PRECIO,TipoIvaCompra,TipoIvaVenta,TIPO_ALMACEN,PRECIO_COMPRA,FECHA_BLOQUEO,PRECIO_REF,UD_FACT,TIPO_MP FROM ARTICULOS WHERE COD_ARTICULO='" & Replace(Codigo, "'", "''") & "'"
					Dim resp As String = ""
					' An empty code returns "" before any query, leaving every ByRef output
					' unchanged.
					If Codigo = "" Then Return ""

					Dim v = _core.dbE.DimeValorCampos(sql)
					If Not v Is Nothing Then

						resp = v(0).ToString

						TipoPrecio = _core.dbE.A_Integer(v(1))
						TipIvaCompra = v(2).ToString
						TipIvaVenta = v(3).ToString
						TipoAlmacen = v(4).ToString
						PrecioCompra = _core.dbE.A_Double(v(5))
						' FechaBloqueo is only assigned when the stored value is a date, so a null
						' keeps the caller's value.
						If IsDate(v(6)) Then FechaBloqueo = v(6)
						PrecioRef = _core.dbE.A_Double(v(7))
						UdFact = v(8).ToString
						TipoMP = v(9).ToString
					End If

					' Hay que hacerlo en dos pasos para que siempre ejecute el DimeNombreArticuloCliente
					NombreArtTercero = DimeNombreArticuloCliente(Codigo, CodTercero, CodCentro, CodigoArtTercero)
					' When no third-party name exists, NombreArtTercero receives the article's own
					' name, so the output is filled whenever the article exists. A missing article
					' can still be named by a third-party row.
					If NombreArtTercero <> "" Then
						resp = NombreArtTercero
					Else
						NombreArtTercero = resp
					End If

					' DimeNombreArticuloCliente clears CodigoArtTercero before its lookup, so this
					' test only sees a code found for this third party. Without one, the output
					' falls back to the article code.
					If CodigoArtTercero <> "" Then
						resp = CodigoArtTercero & "-" & resp
					Else
						CodigoArtTercero = Codigo
					End If

					Return resp

				Catch ex As Exception
					Util.MostrarError(ex, "")
					Return ""
				End Try


			End Function

			''' <summary>
			''' First tries the per-centre row (third party + centre + article) when a centre is
			''' given and the parameter allows it. Then it tries the per-third-party row. The NOMBRE
			''' of the first row found is returned and its fields are copied to the ByRef outputs.
			''' When neither row exists it returns "", and Observacion and UdCaja keep their
			''' incoming values.
			''' </summary>
			Public Function DimeNombreArticuloCliente(ByRef CodArticulo As String, ByRef CodTercero As String, ByRef CodCentro As String, Optional ByRef CodigoPropioCliente As String = "", Optional ByRef EanTercero As String = "", Optional ByRef Observacion As String = "", Optional ByRef UdCaja As Integer = 0) As String
				Try
					' Averiguar si desde ArticulosPorClientes queremos coger los nombres personalizados
					' ----------------------------------------------------------------------------------
					If Not _usarArtCentrosLeido Then
						_usarArtCentros = _core.ParametroConfiguracion("AlbVComprArtCentros").A_Integer <> 0
						_usarArtCentrosLeido = True
					End If


					CodigoPropioCliente = ""
					EanTercero = ""

					Dim str As String
					' When the centre row is missing, execution falls through to the third-party
					' lookup below.
					If CodCentro <> "" And _usarArtCentros Then
						' Desde "ArticulosCentro"
						' -----------------------------------------------------------------
						str = "COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' AND COD_CENTRO='" & Replace(CodCentro, "'", "''") & "' AND COD_ARTICULO='" & Replace(CodArticulo, "'", "''") & "'"
						Dim d = _core.Empresa.ArticulosCentro.DataRow_C(str, False)

						If Not d Is Nothing Then
							CodigoPropioCliente = d("COD_ART_TERCERO").ToString
							EanTercero = d("EAN").ToString
							Observacion = d("OBSERVACION").ToString
							UdCaja = _core.dbE.A_Integer(d("UDS_CAJA"))
							Return d("NOMBRE").ToString
						End If
					End If

					str = "COD_ARTICULO='" & Replace(CodArticulo, "'", "''") & "' AND COD_TERCERO='" & Replace(CodTercero, "'", "''") & "'"
					Dim r = _core.Empresa.ArticulosTercero.DataRow_C(str, False)

					If Not r Is Nothing Then
						CodigoPropioCliente = r("COD_ART_TERCERO").ToString
						EanTercero = r("EAN").ToString
						Observacion = r("OBSERVACION").ToString
						UdCaja = _core.dbE.A_Integer(r("UDS_CAJA"))
						Return r("NOMBRE").ToString
					End If


					Return ""
				Catch ex As Exception
					Util.MostrarError(ex, "")
					Return ""
				End Try

			End Function

			''' <summary>
			''' Devuelve nº que puede ser 0=NOTHING, 1= x Nº C, 2= x KG, 3= x MM, 4= x Cm2
			''' </summary>
			''' <param name="codArticulo"></param>
			''' <returns></returns>
			Public Function DimeTipoPrecio(codArticulo As String) As Integer
				Return ValorCampo_s(codArticulo, "TIPO_PRECIO", False).A_Integer
			End Function

			''' <summary>
			''' Order of precedence: article fields, with zero fields filled from the family; then
			''' nonzero third-party values override; finally each value still zero takes its
			''' configuration parameter. Example: article fresh 0, family 5, third party 7 gives 7;
			''' with third party 0 it gives 5. Returns False only for an unknown article or an
			''' exception.
			''' </summary>
			Public Function DimeCaducidades(codArticulo As String, codTercero As String, ByRef diasCadFresco As Integer, ByRef mesesCadCongelado As Integer, Optional ByRef diasConsumoPref As Integer = 0) As Boolean
				Try
					Dim sql As String = "SELECT DIAS_CADUCIDAD_FRESCO,MESES_CADUCIDAD_CONG,DIAS_PREF"
					Dim v = _core.dbE.DimeValorCampos(sql & ",FAMILIA FROM ARTICULOS WHERE COD_ARTICULO='" & Replace(codArticulo, "'", "''") & "'")
					If v Is Nothing Then Return False

					Dim cfp As Integer = _core.dbE.A_Integer(v(0))
					Dim ccp As Integer = _core.dbE.A_Integer(v(1))
					Dim dpc As Integer = _core.dbE.A_Integer(v(2))
					' Any single zero triggers the family lookup, but only the zero fields are
					' replaced.
					If cfp = 0 Or ccp = 0 Or dpc = 0 Then
						' cogemos por familia
						' ----------------------------
						Dim CodFamilia As String = v(3).ToString
						If CodFamilia <> "" Then
							Dim dcf As Integer
							Dim mcc As Integer
							Dim dcfp As Integer
							Dim s = _core.Empresa.Familias.DimeCaducidades(CodFamilia, dcf, mcc, dcfp)
							If s Then
								If cfp = 0 Then cfp = dcf
								If ccp = 0 Then ccp = mcc
								If dpc = 0 Then dpc = dcfp
							Else
								' no hacemos nada. tenemos la caducidad a 0 y ya toca k modifique manual.
							End If
						End If
					End If

					If codTercero <> "" Then
						' caducidad particular de Tercero
						' ------------------------------------
						Dim cft As Integer
						Dim cct As Integer
						Dim dft As Integer
						' Caducidad returns False when the row is missing or when both DCF and MCC
						' are zero. In that case a nonzero DCP from the third party is not
						' applied.
						Dim t = _core.Empresa.Articulos.Caducidad(codTercero, codArticulo, cft, cct, dft)
						If t Then
							If cft <> 0 Then cfp = cft
							If cct <> 0 Then ccp = cct
							If dft <> 0 Then dpc = dft
						Else
							' estas obligado a tener caducidades en el articulo?
							' ------------------------------------------------
							If _core.ParametroConfiguracion("CadClienteObligada").A_Boolean Then
								MsgBox("NO ESTÁ DEFINIDA LA CADUCIDAD DEL ARTÍCULO " & codArticulo & " EN EL CLIENTE " & codTercero)
							End If
						End If
					End If


					diasCadFresco = cfp
					mesesCadCongelado = ccp
					diasConsumoPref = dpc

					' Each of the three values falls back to its own parameter, independently of
					' the others.
					If diasCadFresco = 0 Then diasCadFresco = _core.ParametroConfiguracion("CaducidadFrescoDias").A_Integer
					If mesesCadCongelado = 0 Then mesesCadCongelado = _core.ParametroConfiguracion("CaducidadCongMeses").A_Integer
					If diasConsumoPref = 0 Then diasConsumoPref = _core.ParametroConfiguracion("DiasConsumoPref").A_Integer

					Return True
				Catch ex As Exception
					Util.MostrarError(ex, "")
					Return False
				End Try
			End Function

			''' <summary>
			''' Normalises the code: a 14-character input loses its first character, and a
			''' 13-character result keeps its first 12. Example: 14 digits become 13, then 12. It
			''' then tries COD_EAN prefix matches, a seven-character ETI_EAN_PRE_IMPORTE match, the
			''' EsMELVAVEL slice, IDIOMA_7, and finally parameter ArticuloSinEan.
			''' </summary>
			Public Function DimeArticuloEan(ean As String) As String
				' Ean es toda secuencia numérica que proporciona el articulo
				' --------------------------------------------------------------

				'Buscar por codArticulo
				'Si es de 14 quitar el primer numero

				Dim codArticulo As String

				' para varios eans
				' -----------------------------
				codArticulo = ean
				If Len(codArticulo) = 14 Then codArticulo = codArticulo.Substring(1)
				If Len(codArticulo) = 13 Then codArticulo = codArticulo.Substring(0, 12)

				Dim sql As String
				' Matches COD_EAN by prefix of either the raw input or the normalised code; the
				' first row returned wins.
				sql = "SELECT COD_ARTICULO FROM ARTICULOS WHERE COD_EAN LIKE '" & Replace(ean, "'", "''") & "%'"
				If codArticulo <> "" Then sql = sql & " OR COD_EAN LIKE '" & Replace(codArticulo, "'", "''") & "%'"
				Dim ok = _core.dbE.DimeValorCampos(sql)
				If ok Is Nothing Then

					If codArticulo <> "" Then
						If codArticulo.Length >= 7 AndAlso codArticulo.Substring(0, 1) = "2" Then
							sql = "SELECT COD_ARTICULO FROM ARTICULOS WHERE ETI_EAN_PRE_IMPORTE=" & codArticulo.Substring(0, 7).SQL_EntreComillas("'")
							ok = _core.dbE.DimeValorCampos(sql)
							If Not ok Is Nothing Then Return ok(0).ToString
						End If
					End If

					If codArticulo <> "" Then
						' Returns five characters taken after the two-character prefix without
						' checking any table. Example: "2312345…" returns "12345".
						If codArticulo.Length >= 7 AndAlso codArticulo.Substring(0, 2) = "23" AndAlso _core.Sistema.Empresa.EsMELVAVEL Then
							' Eliminamos prefijo 23
							' Eliminamos número de control
							Return codArticulo.Substring(2).Substring(0, 5)
						End If
					End If

					' Matches either the exact raw input or a prefix of the normalised code.
					If _core.ParametroConfiguracion("EanIdioma7").A_Boolean Then
						sql = "SELECT COD_ARTICULO FROM ARTICULOS WHERE IDIOMA_7='" & Replace(ean, "'", "''") & "' OR IDIOMA_7 LIKE '" & Replace(codArticulo, "'", "''") & "%'"
						ok = _core.dbE.DimeValorCampos(sql)
						If Not ok Is Nothing Then Return ok(0).ToString
					End If

					' The parameter value is returned as the article code when nothing matched.
					Return _core.ParametroConfiguracion("ArticuloSinEan")
				End If

				Return ok(0).ToString
			End Function

			''' <summary>
			''' A blank input returns "". Under EsMELVAVEL, a 14-character code is first checked for
			''' the fixed pattern below. Next the third party's own EAN table is searched by prefix,
			''' and finally the general lookup runs on the raw input.
			''' </summary>
			Public Function DimeArticuloEan(codTercero As String, ean As String) As String
				Try
					If String.IsNullOrWhiteSpace(ean) Then Return ""

					If ean.Length = 14 Then
						' escala carnicera
						' ----------------------------
						If _core.Sistema.Empresa.EsMELVAVEL Then
							' On a 14-character string, Substring(6, 7) covers indexes 6 to 12 and
							' stays in range. When they match, either the five characters after a
							' three-character prefix or the first six are returned.
							If ean.Substring(6, 7) = "0000000" Then
								If ean.Substring(0, 3) = "923" Then
									Return ean.Substring(3, 5)
								Else
									Return ean.Substring(0, 6)
								End If
							End If
						End If
					End If

					' para varios eans
					' -----------------------------
					Dim codArticulo = ean
					If Len(codArticulo) = 14 Then codArticulo = codArticulo.Substring(1)
					If Len(codArticulo) = 13 Then codArticulo = codArticulo.Substring(0, 12)


					' EAN del Tercero
					' -----------------------------------------
					If codTercero <> "" Then
						Dim sql As String = "SELECT COD_ARTICULO"
						sql &= " FROM TB_DESCRIP_ARTICULOS"
						sql &= " WHERE COD_TERCERO=" & _DB.SQL.PonComillas(codTercero)
						' The % sits inside the quoted value, so LIKE does a prefix match on the
						' normalised code.
						sql &= " AND EAN LIKE " & _DB.SQL.PonComillas(codArticulo & "%")
						Dim vEan = _DB.DimeValorCampos(sql)
						If Not vEan Is Nothing Then Return vEan(0).ToString
					End If


					Return DimeArticuloEan(ean)
				Catch ex As Exception
					Util.MostrarError(ex, "")
					Return ""
				End Try
			End Function

			''' <summary>
			''' Devuelve FALSE si no hay Caducidad o ni siquiera está definido el registro de caducidades
			''' </summary>
			''' <returns>False si no está definido el registro</returns>
			Public Function Caducidad(ByVal CodTercero As String, ByVal CodArticulo As String, ByRef DCF As Integer, ByRef MCC As Integer, ByRef DCP As Integer) As Boolean

				' Estamos en el fichero de Descripciones
				' ------------------------------------------
				Try
					' Fills DCF, MCC and DCP whenever the row exists, but returns True only when
					' DCF or MCC is positive. Example: DCF 0, MCC 0, DCP 10 returns False with the
					' outputs already set.
					Dim sql As String = "SELECT DCF,MCC,DCP"
					sql &= " FROM TB_DESCRIP_ARTICULOS"
					sql = sql & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'") & " AND COD_ARTICULO=" & CodArticulo.SQL_EntreComillas("'")
					Dim rs = _core.dbE.DimeValorCampos(sql)
					If rs Is Nothing Then Return False

					DCF = _core.dbE.A_Integer(rs(0))
					MCC = _core.dbE.A_Integer(rs(1))
					DCP = _core.dbE.A_Integer(rs(2))

					If DCF > 0 Or MCC > 0 Then Return True

					Return False

				Catch ex As Exception
					Util.MostrarError(ex, "")
					Return False

				End Try


			End Function

			''' <summary>
			''' Devuelve fecha de caducidad tanto fresco como congelado
			''' </summary>
			''' <param name="CodArticulo"></param>
			''' <param name="FechaProduccion"></param>
			''' <param name="CodTercero"></param>
			''' <returns></returns>
			Public Function DimeFechaCaducidadFresco(CodArticulo As String, FechaProduccion As Date, CodTercero As String, Optional ByRef RespFechaCadCongelado As Date = Nothing, Optional ByRef RespFechaConsumoPref As Date = Nothing) As Date
				' Fresh expiry is production plus dcf days, frozen expiry is plus mcc months, and
				' preferred consumption is plus dcp days. Adding months to the 31st lands on the
				' last day of a shorter month.
				Try

					Dim dcf As Integer
					Dim mcc As Integer
					Dim dcp As Integer

					If _core.Empresa.Articulos.DimeCaducidades(CodArticulo, CodTercero, dcf, mcc, dcp) Then
						RespFechaCadCongelado = DateAdd(DateInterval.Month, mcc, FechaProduccion)
						RespFechaConsumoPref = DateAdd(DateInterval.Day, dcp, FechaProduccion)
						Return DateAdd(DateInterval.Day, dcf, FechaProduccion)
					End If

					' When DimeCaducidades fails, the fixed sentinel date is returned and the two
					' ByRef dates are left unchanged.
					Return CDate("01/01/1900")

				Catch ex As Exception
					Util.MostrarError(ex, "")
					Return CDate("01/01/1900")

				End Try

			End Function

		End Class
	End Class
End Class
