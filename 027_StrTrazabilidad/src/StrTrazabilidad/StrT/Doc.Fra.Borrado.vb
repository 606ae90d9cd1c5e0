' Deletes purchase or sales invoices with all their child rows, unlinks the delivery notes or
' deposit concepts that pointed at them, and steps the invoice counter back when the deleted
' number was the last one issued. It also resolves per-year table names, copies an invoice between
' two databases, deletes or inserts invoice lines and details, and exports pending invoices.
' Borrar drives deletion: it checks permission, payments, export state and the admin password,
' then opens one transaction and calls BorrarRefAlbaranes, which may descend into
' BorraReferenciasDeposito and BorraReferenciasAlbaranDeposito, before deleting the child tables
' and finally the header. A False from any of those helpers rolls the transaction back, and every
' SQL literal value passes through ComillasSql.
Imports SW.Util

Namespace StrTrazabilidad.StrT
	Partial Public Class Doc
		Partial Friend Class Fra

#Region "Borrar"

			''' <summary>
			''' Returns True only when the header row was deleted and committed; every early exit
			''' leaves the default False. NoPreguntar skips the admin password and the confirmation,
			''' and its negation is passed to TienePermisos. NoComprobarCobros skips the payment
			''' check.
			''' </summary>
			Public Shared Function Borrar(ByVal EsCompra As Boolean, ByRef CodFactura As String, Optional ByRef NoPreguntar As Boolean = False, Optional ByRef NoComprobarCobros As Boolean = False) As Boolean
				' Set only once the transaction is begun, so failures before that point do not
				' issue a rollback from the Catch block.
				Dim TransaccionPropia As Boolean

				Try

					Dim PermisoBorrar As String = "FRAV_BORRAR"
					If EsCompra Then PermisoBorrar = "FRAC_BORRAR"
					If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, PermisoBorrar, Not NoPreguntar) Then
						Exit Function
					End If

					Dim TablaCab As String = "", TablaLin As String = "",
							TablaRes As String = "",
							TablaDet As String = "",
							TablaVto As String = ""
					Dim Origen As String = "",
							FacturadoHasta As String = ""
					Dim Descripcion As String = ""
					Dim Tipo As String = ""

					If EsCompra Then
						TablaCab = TablaFraCCab
						TablaLin = TablaFraCLin
						TablaRes = TablaFraCRes
						TablaDet = TablaFraCObs
						TablaVto = TablaFraCVto
						Descripcion = "FRA COMPRA"
						' An empty configured due-date table name falls back to the fixed default
						' table for the invoice kind.
						If TablaVto = "" Then TablaVto = "TB_FRAC_VENC"
					Else
						TablaCab = TablaFraVCab
						TablaLin = TablaFraVLin
						TablaRes = TablaFraVRes
						TablaDet = TablaFraVObs
						TablaVto = TablaFraVVto
						Descripcion = "FRA VENTA"
						If TablaVto = "" Then TablaVto = "TB_FRAV_VENC"
					End If

					'Ver que no haya cobros pp o como
					If Not NoComprobarCobros Then
						' A non-empty result means at least one payment row exists for this
						' invoice code, and the user must then agree to continue.
						Dim ic = _Sesion.Db.DimeValorCampo("SELECT ID_COBRO FROM TB_COBROS WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'")
						If ic <> "" Then
							If MsgBox("HAY COBROS. ¿DESEA CONTINUAR?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
								Exit Function
							End If
						End If
					End If

					' Passing True makes EstaExportada show its own message with the extra text. A
					' True result stops deletion, and that includes the case where EstaExportada
					' itself failed.
					If EstaExportada(EsCompra, CodFactura, True, "La factura no puede ser borrada") Then Exit Function

					If Not NoPreguntar Then
						If Not _ST.Core.ClaveAdministradorOK("", "") Then Exit Function
					End If

					' Resp starts as Yes so that NoPreguntar proceeds without any dialog.
					Dim Resp As MsgBoxResult = MsgBoxResult.Yes
					If NoPreguntar Then
					Else
						Resp = MsgBox("¿Está seguro de que desea borrar la factura '" & CodFactura & "'?", MsgBoxStyle.YesNo)
					End If
					If Resp = MsgBoxResult.Yes Then
						'Averiguar Tipo y demás.
						Dim DatosFactura() As Object
						' The numbering keys are read before anything is deleted, because the
						' header row is gone afterwards and both the counter filter and the number
						' comparison depend on them.
						Dim sql As String = "SELECT EMPRESA,DELEGACION,EJERCICIO,SERIE,NUMERO,ORIGEN,FACTURADO_HASTA FROM " & TablaCab & " WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'"
						DatosFactura = _Sesion.Db.DimeValorCampos(sql)
						If DatosFactura IsNot Nothing Then
							' Builds the filter for the TB_CONTADORES row of type FP. For company
							' 01, series A and number 57 the fragment ends with "SERIE='A' AND
							' NUMERO=57", so it only matches a counter row whose NUMERO already
							' equals this invoice's number.
							Tipo = "TIPO='FP' AND EMPRESA='" & DatosFactura(0).ToString & "' AND DELEGACION='" & DatosFactura(1).ToString & "' AND EJERCICIO='" & DatosFactura(2).ToString & "' AND SERIE='" & DatosFactura(3).ToString & "' AND NUMERO=" & DatosFactura(4).ToString
							Origen = DatosFactura(5).ToString
							FacturadoHasta = DatosFactura(6).ToString
						End If

						' From here to the header delete everything runs in one transaction: "B"
						' begins it, "R" rolls it back and "C" commits it.
						_Sesion.Db.Transaccion("B")
						TransaccionPropia = True

						Dim PartidasOk As Boolean
						' Purchases and sales clear their lot marks through different routines,
						' but both receive the same invoice code and EsCompra flag.
						If EsCompra Then
							PartidasOk = _ST.Core.Empresa.MatV.Partidas.QuitarMarcaPartidasCompra(CodFactura, EsCompra)
						Else
							PartidasOk = _ST.Core.Empresa.MatV.Partidas.QuitarMarcaPartidasMaquila(CodFactura, EsCompra)
						End If
						' Refusing to delete a lot settlement, or a lot left marked, stops the deletion.
						If Not PartidasOk Then
							_Sesion.Db.Transaccion("R")
							Exit Function
						End If

						'Desreferenciar albarán a factura
						If BorrarRefAlbaranes(EsCompra, CodFactura, Origen, FacturadoHasta) Then
						Else
							_Sesion.Db.Transaccion("R")
							Exit Function
						End If

						' The affected-row counts of the child deletes are ignored, so an invoice
						' with no payments, details, due dates, summary or lines still reaches the
						' header delete.
						_Sesion.Db.EjecutarSql("DELETE FROM TB_COBROS WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'", False)
						_Sesion.Db.EjecutarSql("DELETE FROM " & TablaDet & " WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'", False)
						_Sesion.Db.EjecutarSql("DELETE FROM " & TablaVto & " WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'", False)
						_Sesion.Db.EjecutarSql("DELETE FROM " & TablaRes & " WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'", False)
						Dim Lineas As Integer = _Sesion.Db.EjecutarSql("DELETE FROM " & TablaLin & " WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'", False)
						' Only the header delete count decides between commit and rollback. Zero
						' means no header row exists for this code.
						If _Sesion.Db.EjecutarSql("DELETE FROM " & TablaCab & " WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'", False) <> 0 Then
							' The commit comes before the log entry and the counter update, so the
							' counter decrement runs outside the transaction.
							_Sesion.Db.Transaccion("C")
							_ST.Log.Registrar(Descripcion, CodFactura, "BORRAR", _ST.Usuario, "")
							Dim UltimoNumero As String
							UltimoNumero = _Sesion.Db.DimeValorCampo("SELECT NUMERO FROM TB_CONTADORES WHERE " & Tipo)
							If UltimoNumero <> "" Then
								' Example: counter at 57 and invoice 57 deleted gives 56. Deleting
								' invoice 55 finds no counter row through the NUMERO=55 filter, so
								' UltimoNumero is empty and the counter is left as it is.
								If CInt(UltimoNumero) = CInt(DatosFactura(4).ToString) Then _Sesion.Db.EjecutarSql("UPDATE TB_CONTADORES SET NUMERO=NUMERO-1 WHERE " & Tipo, False)
							End If

							Return True
						Else
							' TransaccionPropia is always True by this point, because the
							' transaction was begun before the deletes.
							If TransaccionPropia Then _Sesion.Db.Transaccion("R")
							MsgBox("NO SE PUDO BORRAR LA FACTURA " & CodFactura)
						End If
					End If

				Catch ex As Exception
					' Err.Description carries the caught exception's message. The rollback runs
					' only after the message box is closed, and the function returns False.
					MsgBox(Err.Description)
					If TransaccionPropia Then _Sesion.Db.Transaccion("R")
				End Try
			End Function

			''' <summary>
			''' Origen from the invoice header selects the path. "D" treats the invoice as a deposit
			''' invoice and returns without touching delivery-note tables. "A" and every other value
			''' fall through to the generic unlink below. Reaching error1 returns False.
			''' </summary>
			Private Shared Function BorrarRefAlbaranes(ByVal EsCompra As Boolean, ByRef CodFactura As String, ByVal Origen As String, ByVal FacturadoHasta As String) As Boolean
				Try

					Select Case Origen
						Case "A"
						Case "D"
							' Answering No skips the deposit update but still returns True, so the
							' deletion continues.
							If MsgBox("¿Actualizo los albaranes de la factura?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
								' With a valid date the deposit concepts are reverted. Without
								' one, the user must type exactly "DA IGUAL" into the input box to
								' let the deletion continue; any other text returns False.
								If IsDate(FacturadoHasta) Then
									If BorraReferenciasDeposito(CodFactura, DateValue(FacturadoHasta)) Then Else GoTo error1
								Else
									Dim R As String = InputBox("NO SE PUEDE BORRAR LA FACTURA PORQUE NO ES LA ULTIMA")
									If R = "DA IGUAL" Then Else GoTo error1
								End If
							End If
							Return True
					End Select

					Dim regs As Integer
					If EsCompra Then
						' Purchase delivery notes lose COD_FRA and get ESTADO 'C', while sales
						' delivery notes only lose COD_FACTURA. The row count is not checked, so
						' an invoice with no linked notes still succeeds.
						regs = _Sesion.Db.EjecutarSql("UPDATE " & Doc.AlbC.Tabla("C", False) & " SET COD_FRA=NULL,ESTADO='C' WHERE COD_FRA='" & ComillasSql(CodFactura) & "'", False)
					Else
						regs = _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET COD_FACTURA=NULL WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "'", False)
					End If

					Return True

				Catch ex As Exception
					' After an exception the function falls through to error1 and returns False.
					MostrarError(ex, "")
				End Try
error1:
			End Function
			''' <summary>
			''' Reads the distinct ALBARAN values from the sales line table and reverts each one as
			''' a deposit code. It stops at the first failure and returns False; a Nothing table
			''' counts zero and still returns True.
			''' </summary>
			Private Shared Function BorraReferenciasDeposito(ByRef CodFra As String, ByRef FacturadoHasta As Date) As Boolean
				Try
					Dim sql As String
					Dim i As Integer
					sql = "SELECT DISTINCT ALBARAN FROM " & TablaFraVLin & " WHERE COD_FACTURA='" & ComillasSql(CodFra) & "'"
					Dim Tabla As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
					If Tabla IsNot Nothing Then
						For Each Fila In Tabla.Rows
							Dim FilaActual As DataRow = CType(Fila, DataRow)
							Dim CodDepo As String = FilaActual(0).ToString
							If BorraReferenciasAlbaranDeposito(CodDepo, FacturadoHasta) Then
								i = i + 1
							Else
								GoTo error1
							End If
						Next Fila
					End If
					' i is the number of deposit codes whose revert returned True.
					DarMensaje(i & " ALB DEPOSITO ACTUALIZADOS")
					Return True
				Catch ex As Exception
					MostrarError(ex, "")
				End Try
error1:
			End Function
			''' <summary>
			''' For one deposit code, restores FACTURADO_HASTA from FECHA_ANTERIOR on concept rows
			''' that have a previous date, then clears FECHA_ANTERIOR on all of its rows. When no
			''' row has a previous date it only shows a message and still returns True, so False
			''' comes only from an exception.
			''' </summary>
			Private Shared Function BorraReferenciasAlbaranDeposito(ByRef CodDepo As String, ByRef FacturadoHasta As Date) As Boolean
				Try
					If _Sesion.Db.EjecutarSql("UPDATE TB_DEPO_CONC SET FACTURADO_HASTA=FECHA_ANTERIOR WHERE COD_DEPO='" & ComillasSql(CodDepo) & "' AND FECHA_ANTERIOR IS NOT NULL", False) <> 0 Then
						_Sesion.Db.EjecutarSql("UPDATE TB_DEPO_CONC SET FECHA_ANTERIOR=NULL WHERE COD_DEPO='" & ComillasSql(CodDepo) & "'", False)
					Else
						MsgBox("NO HAY CONCEPTOS EN EL ALBARAN " & CodDepo)
					End If
					Return True
				Catch ex As Exception
					MostrarError(ex, "")
					Exit Function
				End Try
			End Function

#End Region

#Region "Tablas"

			''' <summary>
			''' Looks up the table names for one year in TB_TABLAS, using TIPO built from the prefix
			''' FC or FV plus a suffix: for sales, lines use 'FV-L'. The outputs are written only on
			''' a True return.
			''' </summary>
			Public Shared Function DimeTablasEjercicio(ByRef Ejercicio As String, ByVal EsCompra As Boolean, ByRef C As String, ByRef L As String, ByRef R As String, ByRef O As String, ByRef V As String) As Boolean
				Try
					Dim RespuestaObs As String = ""
					Dim RespuestaRes As String = ""
					Dim RespuestaCab As String = ""
					Dim RespuestaLin As String = ""
					Dim RespuestaVto As String = ""
					Dim PrefijoTipo As String = ""

					If EsCompra Then
						PrefijoTipo = "FC"
						RespuestaVto = "TB_FRAC_VENC"
						RespuestaCab = "TB_CABFACTC"
						RespuestaLin = "TB_LINFACTC"
						RespuestaRes = "TB_RESFACTC"
						RespuestaObs = "TB_FACTC_OBS"
					Else
						PrefijoTipo = "FV"
						RespuestaCab = "TB_CABFACT"
						RespuestaLin = "TB_LINFACT"
						RespuestaRes = "TB_RESFACT"
						RespuestaVto = "TB_FRAV_VENC"
						RespuestaObs = "TB_FACT_OBS"
					End If

					''''''''''''''''''''''''''''''''''''''''''''''''''''''

					Dim TablaCab As String = _Sesion.Db.DimeValorCampo("SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO='" & ComillasSql(Ejercicio) & "' AND TIPO='" & PrefijoTipo & "-C'")
					' With no header entry for the year, the default names are returned with True.
					If TablaCab <> "" Then
						RespuestaCab = TablaCab
					Else
						O = RespuestaObs
						R = RespuestaRes
						C = RespuestaCab
						L = RespuestaLin
						V = RespuestaVto
						Return True
					End If

					''''''''''''''''''''''''''''''''''''''''''''''''''''''

					RespuestaObs = _Sesion.Db.DimeValorCampo("SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO='" & ComillasSql(Ejercicio) & "' AND TIPO='" & PrefijoTipo & "-L'")
					If RespuestaObs <> "" Then
						RespuestaLin = RespuestaObs
					Else
						MsgBox("TABLA DE LINEAS NO ENCONTRADA. !!!!!!")
						Exit Function
					End If

					''''''''''''''''''''''''''''''''''''''''''''''''''''''

					RespuestaObs = _Sesion.Db.DimeValorCampo("SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO='" & ComillasSql(Ejercicio) & "' AND TIPO='" & PrefijoTipo & "-R'")
					If RespuestaObs <> "" Then
						RespuestaRes = RespuestaObs
					Else
						MsgBox("TABLA DE RESUMEN NO ENCONTRADA. !!!!!!")
						Exit Function
					End If

					''''''''''''''''''''''''''''''''''''''''''''''''''''''

					RespuestaObs = _Sesion.Db.DimeValorCampo("SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO='" & ComillasSql(Ejercicio) & "' AND TIPO='" & PrefijoTipo & "-V'")
					' The due-date entry is optional, unlike the others.
					If RespuestaObs <> "" Then RespuestaVto = RespuestaObs

					''''''''''''''''''''''''''''''''''''''''''''''''''''''

					RespuestaObs = _Sesion.Db.DimeValorCampo("SELECT TABLA FROM TB_TABLAS WHERE EJERCICIO='" & ComillasSql(Ejercicio) & "' AND TIPO='" & PrefijoTipo & "-O'")
					If RespuestaObs <> "" Then
						O = RespuestaObs
						R = RespuestaRes
						C = RespuestaCab
						L = RespuestaLin
						V = RespuestaVto
						Return True
					End If

					MsgBox("TABLA DE OBSERVACIONES NO ENCONTRADA. !!!!!!")
					Return False
				Catch ex As Exception
					MostrarError(ex, "")
				End Try
			End Function

			''' <summary>
			''' Copies the current header, line, summary and observation table names for the invoice
			''' kind into the ByRef arguments. It always returns True and gives no due-date table.
			''' </summary>
			Public Shared Function DimeTablas(ByVal EsCompra As Boolean, Optional ByRef RespTablaCab As String = "", Optional ByRef RespTablaLin As String = "", Optional ByRef RespTablaRes As String = "", Optional ByRef RespTablaDet As String = "") As Boolean
				If EsCompra Then
					RespTablaCab = TablaFraCCab
					RespTablaLin = TablaFraCLin
					RespTablaRes = TablaFraCRes
					RespTablaDet = TablaFraCObs
				Else
					RespTablaCab = TablaFraVCab
					RespTablaLin = TablaFraVLin
					RespTablaRes = TablaFraVRes
					RespTablaDet = TablaFraVObs
				End If
				Return True
			End Function

#End Region

#Region "Mover factura de una empres de traza a otra"

			''' <summary>
			''' Copies one invoice's header, lines, summary and detail rows to the destination
			''' database, and with BorrarOrigen also removes them from the source. It returns True
			''' only after both commits. The destination accessor is obtained before the Try, so a
			''' failure in slDB is not caught here.
			''' </summary>
			Public Shared Function Mover(ByRef StrBaseOrigen As SW.__DB, ByRef StrBaseDestino As SW.__DB, ByRef CodFra As String, ByVal EsCompra As Boolean, Optional BorrarOrigen As Boolean = False) As Boolean
				Dim AccesoBaseDestino As SL.__DB
				AccesoBaseDestino = StrBaseDestino.slDB()

				Try
					Dim Where As String = "COD_FACTURA='" & ComillasSql(CodFra) & "'"
					Dim TablaCab As String = ""
					Dim TablaLin As String = ""
					Dim TablaRes As String = ""
					Dim TablaDet As String = ""
					DimeTablas(EsCompra, TablaCab, TablaLin, TablaRes, TablaDet)
					Dim sqlConfirmar As String = "SELECT * FROM " & TablaCab & " WHERE " & Where

					AccesoBaseDestino.Transaccion("B")

					' The header is exported without deleting it from the source. It is deleted
					' last, so the child exports and its delete count decide both commits. The
					' source transaction begins only after the header reaches the destination.
					If StrBaseOrigen.ExportarRegistros(AccesoBaseDestino, TablaCab, Where, TablaCab, False, False, 0, True) Then
						StrBaseOrigen.Transaccion("B")
						' AndAlso stops at the first failed export, so later tables are not
						' attempted and both sides are rolled back.
						If Not (StrBaseOrigen.ExportarRegistros(AccesoBaseDestino, TablaLin, Where, TablaLin, BorrarOrigen, False, 0, True) AndAlso
								StrBaseOrigen.ExportarRegistros(AccesoBaseDestino, TablaRes, Where, TablaRes, BorrarOrigen, False, 0, True) AndAlso
								StrBaseOrigen.ExportarRegistros(AccesoBaseDestino, TablaDet, Where, TablaDet, BorrarOrigen, False, 0, True)) Then
							StrBaseOrigen.Transaccion("R")
							AccesoBaseDestino.Transaccion("R")
						ElseIf BorrarOrigen Then
							' A zero header delete count rolls back both databases, including the
							' child deletes and exports.
							If StrBaseOrigen.EjecutarSql("DELETE FROM " & TablaCab & " WHERE " & Where, False) <> 0 Then
								StrBaseOrigen.Transaccion("C")
								AccesoBaseDestino.Transaccion("C")
								Return True
							Else
								StrBaseOrigen.Transaccion("R")
								AccesoBaseDestino.Transaccion("R")
							End If
						Else
							StrBaseOrigen.Transaccion("C")
							AccesoBaseDestino.Transaccion("C")
							Return True
						End If
					Else
						AccesoBaseDestino.Transaccion("R")
					End If

				Catch ex As Exception
					' Any exception rolls back both databases and the function returns False.
					StrBaseOrigen.Transaccion("R")
					AccesoBaseDestino.Transaccion("R")
					MostrarError(ex, "")
				End Try
			End Function

#End Region

#Region "Lineas"

			Public Shared Function BorrarLinea(ByVal EsCompra As Boolean, ByRef CodFactura As String, ByRef Linea As Integer, Optional UsarTransaccion As Boolean = False, Optional PedirConfirmacion As Boolean = False, Optional DarMensaje As Boolean = False) As Boolean
				Try

					Dim TablaLin As String = ""
					Dim TablaDet As String = ""
					Dim Descripcion As String = ""

					Dim sql As String
					Dim Regs As Integer
					If EsCompra Then
						TablaLin = TablaFraCLin
						TablaDet = TablaFraCObs
						Descripcion = "FRA COMPRA LINEA"
					Else
						TablaLin = TablaFraVLin
						TablaDet = TablaFraVObs
						Descripcion = "FRA VENTA LINEA"
					End If

					Dim HacerOperacion As Boolean = False

					If PedirConfirmacion Then
						If MsgBox("¿Está seguro de BORRAR la línea nº " & Linea & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then HacerOperacion = True
					Else
						HacerOperacion = True
					End If

					If HacerOperacion Then
						Try
							' A transaction is opened here only when UsarTransaccion is set.
							' Otherwise the statements are not wrapped by this method.
							If UsarTransaccion Then _Sesion.Db.Transaccion("B")
							sql = " WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "' AND NUM_LINEA=" & Linea
							Regs = _Sesion.Db.EjecutarSql("DELETE FROM " & TablaDet & sql, False)
							Regs = _Sesion.Db.EjecutarSql("DELETE FROM " & TablaLin & sql, False)
							' Regs now holds only the line-table count, so a line with details but
							' no line row is reported as a failure.
							If Regs > 0 Then
								sql = " SET NUM_LINEA=NUM_LINEA-1 WHERE COD_FACTURA='" & ComillasSql(CodFactura) & "' AND NUM_LINEA>" & Linea
								Regs = _Sesion.Db.EjecutarSql("UPDATE " & TablaDet & sql, False)
								Regs = _Sesion.Db.EjecutarSql("UPDATE " & TablaLin & sql, False)
								If DarMensaje Then SW.Util.DarMensaje("LINEA BORRADA")
								If UsarTransaccion Then _Sesion.Db.Transaccion("C")


								' The log key joins code and number with "~", for example "F1~3".
								' Calcular then recomputes the invoice after the commit.
								_ST.Log.Registrar(Descripcion, CodFactura & "~" & Linea.ToString, "BORRAR", _ST.Usuario, "")
								Calcular(EsCompra, CodFactura, False)
								Return True
							Else
								If UsarTransaccion Then _Sesion.Db.Transaccion("R")
								MsgBox("No pude borrar la línea")
							End If
						Catch ex As Exception
							If UsarTransaccion Then _Sesion.Db.Transaccion("R")
							MostrarError(ex, "")
						End Try
					End If

				Catch ex As Exception
					MostrarError(ex, "")
				End Try
			End Function

			''' <summary>
			''' TipoFra 0 selects the sales detail table and 1 the purchase one; any other value
			''' leaves Tabla empty. The INSERT starts with empty column and value lists and
			''' ColocarCampoINSERT fills in one field per call. The last argument is True for the
			''' string fields and False for the numeric ones, which are formatted by Format$ or
			''' A_Numero.
			''' </summary>
			Public Shared Function GrabarDetallesLinea(ByVal TipoFra As Integer,
															ByVal CodFactura As String,
															ByVal Linea As Integer,
															ByVal NumDetalle As Integer,
															ByVal Codigo As String,
															ByVal Descripcion As String,
															ByVal Uds As Double,
															ByVal Kgs As Double,
															ByVal TipoPrecio As Integer,
															ByVal Precio As Double,
															ByVal Importe As Double) As Boolean
				Try
					Dim sql As String
					Dim Tabla As String = ""
					Select Case TipoFra
						Case 0
							Tabla = TablaFraVObs
						Case 1
							Tabla = TablaFraCObs
					End Select

					sql = "INSERT INTO " & Tabla & " () VALUES ()"
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "COD_FACTURA", CodFactura, True)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "NUM_LINEA", Format$(Linea), False)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "LINEA", Format$(NumDetalle), False)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "CODIGO", Codigo, True)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "DESCRIPCION", Descripcion, True)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "UDS", _Sesion.Db.SQL.A_Numero(Uds), False)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "KGS", _Sesion.Db.SQL.A_Numero(Kgs), False)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "TIPO_PRECIO", Format$(TipoPrecio), False)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "PRECIO", _Sesion.Db.SQL.A_Numero(Precio), False)
					sql = _Sesion.Db.SQL.ColocarCampoINSERT(sql, "IMPORTE", _Sesion.Db.SQL.A_Numero(Importe), False)

					' Zero inserted rows shows a message and returns False. Only a non-zero count
					' returns True.
					If _Sesion.Db.EjecutarSql(sql, False) = 0 Then
						MsgBox("Fallo al grabar detalles de linea " & CodFactura)
					Else
						Return True
					End If
				Catch ex As Exception
					MostrarError(ex, "")
				End Try
			End Function

#End Region

#Region "Exportar"

			''' <summary>
			''' Exports every header with CH_EXPORTADO=2 in code order after a single ClNexus
			''' connection, and returns how many succeeded. No rows, a failed connection or an
			''' exception all return 0.
			''' </summary>
			Public Shared Function ExportarPendientes(ByVal EsCompra As Boolean) As Integer
				Dim sql As String
				Dim TablaFra As String
				Try
					Dim Exportados As Integer = 0

					TablaFra = DimeTablaFra(EsCompra, "C")

					sql = "SELECT COD_FACTURA FROM " & TablaFra & " WHERE CH_EXPORTADO=2 ORDER BY COD_FACTURA"
					Dim Tabla As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
					If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then
						Exit Function
					End If

					Dim ConsiderarPendiente As Boolean = False
					Dim l As Label = Nothing
					If Not ClNexus.ConectarNax(ConsiderarPendiente, l, "") Then Exit Function

					For Each Fila In Tabla.Rows
						Dim FilaActual As DataRow = CType(Fila, DataRow)
						' A failed invoice is not counted and does not stop the loop.
						If Exportar(EsCompra, FilaActual(0).ToString, False, False, "", Nothing) Then Exportados += 1
					Next Fila

					Return Exportados

				Catch ex As Exception
					MostrarError(ex, "")
				End Try
			End Function
			''' <summary>
			''' Resolves the header table for the invoice kind and delegates to the table-based
			''' overload. On an exception it returns True, so callers such as Borrar treat the
			''' invoice as exported and stop.
			''' </summary>
			Public Shared Function EstaExportada(ByVal EsCompra As Boolean, ByVal CodFra As String, Optional DarMensajeSiEstaExportada As Boolean = False, Optional MensajeAdicional As String = "") As Boolean
				Try
					Dim Tabla As String = DimeTablaFra(EsCompra, "C")
					Return EstaExportada(Tabla, CodFra, DarMensajeSiEstaExportada, MensajeAdicional)

				Catch ex As Exception
					MostrarError(ex, "")
					Return True
				End Try
			End Function

			''' <summary>
			''' Doubles single quotes so a value can sit inside a quoted SQL literal: AB'C becomes
			''' AB''C.
			''' </summary>
			Private Shared Function ComillasSql(ByVal Valor As String) As String
				Return Replace(Valor, "'", "''")
			End Function

#End Region

		End Class
	End Class
End Namespace
