' Turns a purchase delivery note into invoice lines, and offers a few delivery-note screens and
' updates. FacturaAlbaranProve copies the note's consignee data onto the invoice header. It then
' adds either one invoice line per row of the note's tax summary or one line per note line, each
' numbered after the invoice's current highest line. Once any line is added, it stamps the note
' with the invoice code and state 'F' and recalculates the invoice. The quality-sheet methods only
' display data, and ActualizarDepartamento writes a department and its responsible user's profile
' onto the note.
Imports StrCore.StrCore
Imports StrExtensiones
Imports SL
Imports SW

Imports LorvaRa.StrT.DocComponentes
Imports LorvaRa.StrT.DocEstados
Imports LorvaRa.StrT.DocEventos
Imports LorvaRa.StrT.DocRef
Imports LorvaRa.StrT.DocTipos

Namespace StrTrazabilidad.StrT
#Region "Doc"
Partial Public Class Doc


	Partial Friend Class AlbC

#Region "Facturas"

		''' <summary>
		''' Returns True only when at least one invoice line was added; every validation failure
		''' shows a message and returns False, and exceptions are reported through
		''' Util.MostrarError. EsElPrimero and DescuentoCabecera are passed by value, so the
		''' discount bookkeeping below lasts only for this call.
		''' </summary>
		Public Shared Function FacturaAlbaranProve(ByRef CodFra As String, ByRef CodAlb As String, ByRef UnaLineaPorAlbaran As Boolean, EsElPrimero As Boolean, DescuentoCabecera As Double) As Boolean

			Dim Encontrado As Boolean,
			Serie As String = "",
			NumFra As Integer,
			Base As Double,
			Iva As Double,
			CentroCoste As String,
			Divisa As String,
			RefTercero As String,
			CodIva As String,
			TipoIRPF As Double,
			TipoRegIva As String,
			LinFra As Integer,
			CuentaCompras As String = ""
			Dim EImputCCosteObli As Boolean

			Try
				Dim CodArticulo As String,
						NovedadBaseDiv As Double,
						NovedadIvaDiv As Double

				Dim RsTemp As DataTable,
						TablaRes As DataTable,
						TablaLin As DataTable,
						FilaRes As DataRow,
						FilaLin As DataRow

				Dim CampoDatos As Object()

				' Cost centres become mandatory when either of the two configuration parameters is
				' non-zero.
				EImputCCosteObli = (_ST.Core.ParametroConfiguracion("CentroCosteObligat").A_Integer <> 0 OrElse _ST.Core.ParametroConfiguracion("CentroCosteObligatC").A_Integer <> 0)

				Dim FechaFra As String = Fra.DimeValorCampo(True, CodFra, "FECHA")
				' An unparsable invoice date makes CDate throw, which lands in the Catch and
				' yields False before anything is written.
				Dim DFecha As DateTime = CDate(FechaFra)
				Dim Sql As String = "SELECT G_NIF,G_RAZON_SOCIAL,G_CONTACTO,G_DIRECCION,G_CDPOSTAL"
				Sql &= ",G_COD_PROVINCIA,G_PROVINCIA,G_TELEFONO,G_EMAIL"
				Sql &= " FROM TB_ALBC_CAB"
				Sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodAlb)
				Dim dr As DataRow = _Sesion.Db.DimeDataRow(Sql)

				If dr IsNot Nothing Then
					Dim datoCampos As String(),
							datos As Object()
					' The consignee data is copied onto the invoice only when the note carries a
					' NIF.
					If dr(0).ToString <> "" Then
						Dim G_NIF As String = dr(0).ToString
						Dim G_RAZON_SOCIAL As String = dr(1).ToString
						Dim Contacto As String = dr(2).ToString
						Dim G_DIRECCION As String = dr(3).ToString
						Dim G_COD_POSTAL As String = dr(4).ToString
						Dim G_PROVINCIA As String = dr(6).ToString
						' Contact, phone and email are joined on separate lines into the consignee
						' observations field.
						Dim Direcciones As String = "Contacto:" & Contacto & vbCrLf & "Tel:" & dr(7).ToString & vbCrLf & "Email:" & dr(8).ToString

						datoCampos = {"NIF", "RAZON_SOCIAL", "DIRECCION", "COD_POSTAL", "PROVINCIA", "OBS_CONSIGNATARIO"}
						datos = {G_NIF, G_RAZON_SOCIAL, G_DIRECCION, G_COD_POSTAL, G_PROVINCIA, Direcciones}
						Fra.Actualizar(CodFra, True, datoCampos, datos)
					End If
				End If

				If UnaLineaPorAlbaran = True Then ' SI UNA LINEA POR ALBARAN
					Sql = "SELECT L.COD_ARTICULO,F.CODIGO,F.CUENTA_COMPRAS"
					Sql &= " FROM TB_ALBC_LIN AS L"
					Sql &= " JOIN ARTICULOS AS A ON A.COD_ARTICULO=L.COD_ARTICULO"
					Sql &= " LEFT JOIN TB_FAMILIAS F ON A.FAMILIA=F.CODIGO"
					Sql &= " WHERE L.COD_PEDIDO=" & CodAlb.SQL_EntreComillas("'")

					RsTemp = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
					If RsTemp Is Nothing Then
					Else
						' The family purchase account is used only if every line's family gives
						' the same one; e.g. 600, 600 keeps 600, while 600, 601 sets the -MAL-
						' marker, stops the scan and ends up blank.
						For Each dr In RsTemp.Rows
							'La cuenta de compras se toma de la familia del artículo
							If CuentaCompras = "" Then
								CuentaCompras = dr(2).ToString
							Else
								'primer campo es la ref. y el segundo la familia
								If dr(2).ToString <> CuentaCompras Then
									CuentaCompras = "-MAL-"
									Exit For
								End If
							End If
						Next
					End If
					If CuentaCompras = "-MAL-" Then CuentaCompras = ""

					' Each summary row, ordered by R.LINEA, becomes one invoice line with the
					' generic article ALB, price type 1, one unit, no kilos and the summary base
					' as price.
					Sql = "SELECT C.SERIE,C.NUMERO,R.BASE_DIV,R.IVA_DIV,C.COD_CENTRO,C.DIVISA,C.REF_TERCERO,R.CodIva,R.TIPO_IRPF,C.RegIva," &
										"C.CENTRO_COSTE "
					Sql &= " FROM " & Tabla("C", False) & " C"
					Sql &= " JOIN TB_ALBC_RES R ON R.COD_PEDIDO=C.COD_PEDIDO"
					Sql &= " WHERE C.COD_PEDIDO=" & CodAlb.SQL_EntreComillas("'") & " ORDER BY R.LINEA"

					TablaRes = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
					If TablaRes Is Nothing Then
						MsgBox("NO ENCONTRADO RESUMEN DE ALBARAN " & CodAlb)
					Else
						For Each FilaRes In TablaRes.Rows
							Serie = FilaRes(0).ToString
							NumFra = _Sesion.Db.A_Integer(FilaRes(1))
							Base = _Sesion.Db.A_Double(FilaRes(2))
							Iva = _Sesion.Db.A_Double(FilaRes(3))
							CentroCoste = FilaRes(4).ToString
							Divisa = FilaRes(5).ToString
							RefTercero = FilaRes(6).ToString
							CodIva = FilaRes(7).ToString
							TipoIRPF = _Sesion.Db.A_Double(FilaRes(8))
							TipoRegIva = FilaRes(9).ToString
							Dim CentroCosteAux As String = FilaRes("CENTRO_COSTE").ToString

							If EImputCCosteObli Then
								If CentroCosteAux = "" Then
									MsgBox("EL ALBARAN NO TIENE CENTRO DE COSTE")
									Return False
								End If
							End If

							' This branch uses the date overload of DimeTipos; a False answer
							' aborts the whole call, and lines already added in earlier iterations
							' stay on the invoice.
							If _ST.Core.Sistema.TiposOperacion.DimeTipos(DFecha, TipoRegIva, CodIva, NovedadBaseDiv, NovedadIvaDiv) = True Then
								Sql = "SELECT NUM_LINEA FROM " & TablaFraCLin & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra) & " ORDER BY NUM_LINEA DESC"
								CampoDatos = _Sesion.Db.DimeValorCampos(Sql)
								If CampoDatos IsNot Nothing Then
									LinFra = _Sesion.Db.A_Integer(CampoDatos(0)) + 1
								Else
									LinFra = 1
								End If

								If Doc.Fra.NuevaLinea(True, DFecha, TablaFraCCab, TablaFraCLin, CodFra, LinFra, 1,
																							CentroCoste, 1, 0, "ALB", "Albarán " & RefTercero & " (" & Serie & "-" & NumFra & ")",
																							"Imp " & Format(_ST.Core.DimeFecha(False), "d") & " por " & _ST.Usuario,
																							Base, Divisa, 0, 0, 0, 0, CodIva, NovedadBaseDiv, NovedadIvaDiv, TipoIRPF, Serie & "-" & NumFra, Nothing, Nothing, False,
																							CodAlb, Serie & "-" & NumFra, CuentaCompras, False, "", CentroCosteAux, "", "") = True Then
									Encontrado = True
								Else
									MsgBox("ERROR AL CREAR LA LINEA " & LinFra & vbLf & "Compruebe que existe el artículo ALB")
								End If
							Else
								MsgBox("Cod Iva mal definido en resumen de albarán")
								Return False
							End If
						Next
					End If
				Else
					' Columns 0-9 and 17-18 are read by position and the rest by name, so the
					' select order must be kept; index 18 is the note's header discount C.P_DESC.
					Sql = "SELECT C.SERIE,C.NUMERO,L.BASE_DIV,L.IVA_DIV,C.COD_CENTRO,C.DIVISA,C.REF_TERCERO,L.CodIva,C.TIPO_IRPF,C.RegIva," &
										"L.TIPO_PRECIO,L.UD_REAL,L.KG_REAL,L.COD_ARTICULO,L.CONCEPTO,L.P_DESC1,L.PRECIO_DIV," &
										"L.DESCRIPCION,C.P_DESC,C.CENTRO_COSTE,L.CENTRO_COSTE AS CentroCosteLin"
					Sql &= " FROM " & Tabla("C", False) & " C,TB_ALBC_LIN L" &
									" WHERE C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodAlb) &
									" AND C.COD_PEDIDO=L.COD_PEDIDO ORDER BY L.NUM_LINEA"

					TablaLin = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
					If TablaLin Is Nothing Then
						MsgBox("NO ENCONTRADO RESUMEN DE ALBARAN " & CodAlb)
					Else
						' Every line is checked before any invoice line is created.
						For Each FilaLin In TablaLin.Rows
							If EImputCCosteObli AndAlso FilaLin("CENTRO_COSTE").ToString = "" AndAlso FilaLin("CentroCosteLin").ToString = "" Then
								MsgBox("EL ALBARAN NO TIENE CENTRO DE COSTE")
								Return False
							End If
							If FilaLin(9).ToString = "" Or FilaLin(7).ToString = "" Then
								MsgBox("Régimen/códigos de iva incorrectos:" & vbCrLf &
											 "Reg.iva:" & FilaLin(9).ToString & vbCrLf &
											 "CodIva:" & FilaLin(7).ToString)
								Return False
							End If
						Next
						For Each FilaLin In TablaLin.Rows
							Serie = FilaLin(0).ToString
							NumFra = _Sesion.Db.A_Integer(FilaLin(1))
							Base = _Sesion.Db.A_Double(FilaLin(2))
							Iva = _Sesion.Db.A_Double(FilaLin(3))
							CentroCoste = FilaLin(4).ToString
							Divisa = FilaLin(5).ToString
							RefTercero = FilaLin(6).ToString
							CodIva = FilaLin(7).ToString
							TipoIRPF = _Sesion.Db.A_Double(FilaLin(8))
							TipoRegIva = FilaLin(9).ToString
							Dim CentroCosteAux As String = FilaLin("CENTRO_COSTE").ToString
							Dim CentroCosteAuxLin As String = FilaLin("CentroCosteLin").ToString

							' A cost centre on the line overrides the one on the note header.
							If CentroCosteAuxLin <> "" Then
								CentroCosteAux = CentroCosteAuxLin
							End If

							If EImputCCosteObli Then
								If CentroCosteAux = "" Then
									MsgBox("EL ALBARAN NO TIENE CENTRO DE COSTE")
									Return False
								End If
							End If

							Dim Descuento1 As Double = _Sesion.Db.A_Double(FilaLin(18))

							' Only the first note processed may push its header discount onto the
							' invoice's P_DESC1, and only when it differs from DescuentoCabecera;
							' the flag is then cleared so later lines of this note skip the
							' update.
							If Descuento1 <> DescuentoCabecera Then
								If EsElPrimero = True Then
									If _Sesion.Db.EjecutarSql("UPDATE " & TablaFraCCab & " SET P_DESC1=" & _Sesion.Db.SQL.A_Numero(Descuento1) & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra), False) Then
										DescuentoCabecera = Descuento1
									Else
										MsgBox("Error actualizando descuento factura.")
									End If

									EsElPrimero = False
								End If
							End If
							'--Datos Líneas
							Dim CodIvaLin As String = FilaLin(17).ToString, ValorCodIvaLin As String = CodIvaLin
							' The line DESCRIPCION, processed by VCad with '-' and then trimmed
							' and upper-cased, is kept only when it is C or F and is passed to
							' NuevaLinea; any other value becomes blank.
							ValorCodIvaLin = VCad(ValorCodIvaLin, "-").Trim.ToUpper
							If ValorCodIvaLin <> "C" AndAlso ValorCodIvaLin <> "F" Then
								ValorCodIvaLin = ""
							End If

							If TipoRegIva = "" Or CodIva = "" Then
								MsgBox("Régimen/códigos de iva incorrectos:" & vbCrLf &
											 "Reg.iva:" & TipoRegIva & vbCrLf &
											 "CodIva:" & CodIva)
								Return False
							End If

							NovedadBaseDiv = 0
							NovedadIvaDiv = 0
							' The counters are reset first so that values from the previous line
							' do not carry over into this lookup.
							If _ST.Core.Sistema.TiposOperacion.DimeTipos(TipoRegIva, CodIva, NovedadBaseDiv, NovedadIvaDiv) = True Then
								CodArticulo = FilaLin("COD_ARTICULO").ToString
								Sql = "SELECT NUM_LINEA FROM " & TablaFraCLin & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra) & " ORDER BY NUM_LINEA DESC"
								Dim dato() As Object = _Sesion.Db.DimeValorCampos(Sql)
								If dato IsNot Nothing Then
									LinFra = _Sesion.Db.A_Integer(dato(0)) + 1
								Else
									LinFra = 1
								End If
								' In this mode the purchase account comes from each article
								' instead of from the family check used for one line per note.
								CuentaCompras = Datos.Articulos.DimeCuentaContable(CodArticulo, True, False, "")

								If Doc.Fra.NuevaLinea(True, DFecha, TablaFraCCab, TablaFraCLin, CodFra, LinFra, _Sesion.Db.A_Integer(FilaLin("TIPO_PRECIO")), CentroCoste,
																					_Sesion.Db.A_Decimal(FilaLin("UD_REAL")), _Sesion.Db.A_Double(FilaLin("KG_REAL")), CodArticulo, FilaLin("CONCEPTO").ToString,
																					"Albarán " & RefTercero & " (" & Serie & "-" & NumFra & ")", _Sesion.Db.A_Double(FilaLin("PRECIO_DIV")), Divisa, _Sesion.Db.A_Double(FilaLin("P_DESC1")),
																					0, 0, Descuento1, CodIva, NovedadBaseDiv, NovedadIvaDiv, TipoIRPF, Serie & "-" & NumFra,
																					Nothing, Nothing, False, CodAlb, Serie & "-" & NumFra, CuentaCompras, False, ValorCodIvaLin,
																					CentroCosteAux, "", "") Then
									Encontrado = True
								Else
									MsgBox("ERROR AL CREAR LA LINEA " & LinFra & vbCrLf & "Compruebe que existe el artículo " & FilaLin("COD_ARTICULO").ToString)
								End If
							Else
								' Unlike the one-line mode, a tax-code failure here only skips
								' this line and the loop goes on.
								MsgBox("Régimen o códigos de iva incorrectos:" & vbCrLf & "Reg. iva:" & TipoRegIva & vbCrLf & "CodIva:" & CodIva)
							End If
						Next
					End If
				End If

				If Encontrado = True Then
					' The confirmation message depends on the note update succeeding, but
					' recalculation and the True result follow either way.
					If _Sesion.Db.EjecutarSql("UPDATE " & Tabla("C", False) & " SET COD_FRA =" & _Sesion.Db.SQL.PonComillas(CodFra) & ",ESTADO='F' WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodAlb), False) Then _
							Util.DarMensaje("Grabado " & Serie & "-" & NumFra)
					Fra.Calcular(True, CodFra, True)
					Return True
				End If
			Catch ex As Exception
				Util.MostrarError(ex, "")
			End Try
		End Function

#End Region

		Public Shared Function MostrarFichaCalidad(ByVal CodPedido As String, ByVal EsBackup As Boolean) As Boolean
			Try
				' The quality form is modal and is disposed by the Using block once it closes. The
				' Boolean result is never assigned, so it comes back as False whether or not the
				' form opened.
				Using frm As FAlbCCalidad = New FAlbCCalidad(CodPedido, EsBackup)
					frm.ShowDialog()
				End Using
			Catch ex As Exception
				Util.MostrarError(ex, "")
			End Try
		End Function

		Public Shared Function MostrarFichasCalidad(ByVal CodPedido As String) As Boolean
			Try
				' Lists every quality record of the note in a generic grid; returns True once the
				' grid call returns, and False only through the exception path.
				Dim Sql As String = "SELECT * FROM TB_CALIDAD_ALBC"
				Sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
				Sql &= " ORDER BY COD_PEDIDO,NUM_LINEA,CONCEPTO"
				Dim frm As New FGrDatos
				frm.MostrarLista(_Sesion.Db, Sql, "FICHAS DE CALIDAD", False, False, False, False, False, Nothing)
				Return True
			Catch ex As Exception
				Util.MostrarError(ex, "")
			End Try
		End Function

		''' <summary>
		''' Returns True only when the department has a responsible user and the note update
		''' succeeds; an empty department or responsible writes nothing.
		''' </summary>
		Public Shared Function ActualizarDepartamento(ByVal codPedido As String, ByVal departamento As String) As Boolean
			If departamento <> "" Then
				Dim responsable As String = _ST.Core.Sistema.Departamentos.ValorCampo(departamento, "Responsable", False).ToString
				If responsable <> "" Then
					' The responsible user's PERFIL is stored in FIRMAS_PTES_APR together with the
					' department.
					Dim Perfil As String = _ST.Seguridad.Usuario.DimeValorCampo(responsable, "PERFIL")

					If Doc.AlbC.Actualizar(codPedido,
																 {"DEPARTAMENTO", "FIRMAS_PTES_APR"},
									{departamento, Perfil}, False) Then
						Return True
					End If
				End If
			End If
		End Function

	End Class

End Class
#End Region
End Namespace
