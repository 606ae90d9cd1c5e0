' Reads single values from a TB_DEPO_CAB document header or from the CFG_Deposito row of the
' current company and delegation. It builds pick-lists through _ST.Core.Utilidades.Seleccionar and
' opens the related forms. Several Pantalla* methods first check the profile's ACCESO_DEPOSITO
' permission, and some also check DEPOSITO_CONSULTAS. Given a parent form, the three that check
' both open their window as a maximized MDI child whose Tag keeps a second copy from loading;
' without a parent they show it modally. In most methods an exception goes to MostrarError and the
' result is "" or the Boolean default False.
Imports SW.Util

Namespace StrTrazabilidad.StrT
	Partial Public Class Doc
		Partial Public Class Depo
#Region "CONSULTAS"
#Region "TERCERO"
			''' <summary>
			''' Returns the document's COD_TERCERO and hands TIPO_TERCERO and COD_CENTRO back
			''' through the ByRef parameters. When DimeValorCampos gives Nothing or an exception
			''' occurs, it returns "" and leaves both ByRef arguments as the caller passed them.
			''' </summary>
			Public Shared Function DimeTercero(ByVal Documento As String, Optional ByRef RespTipoTercero As String = "", Optional ByRef RespCentro As String = "") As String
				Try
					Dim strSQL As String = "SELECT TIPO_TERCERO,COD_TERCERO,COD_CENTRO"
					strSQL += " FROM TB_DEPO_CAB WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(Documento)
					Dim Aux As Object() = _Sesion.Db.DimeValorCampos(strSQL)
					If Aux Is Nothing Then Return ""

					' Values are taken by position, so the indexes must follow the SELECT order: 0
					' is TIPO_TERCERO, 1 is COD_TERCERO and 2 is COD_CENTRO.
					RespTipoTercero = Aux(0).ToString
					RespCentro = Aux(2).ToString
					Return Aux(1).ToString
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function
			''' <summary>
			''' Each of these four wrappers only names one CFG_Deposito column and passes it to
			''' DimeElementoConfiguracion, so they share its filtering and its "" result.
			''' </summary>
			Public Shared Function DimeTipoTerceroDefecto() As String
				Return DimeElementoConfiguracion("TipoTerceroDefecto")
			End Function
			Public Shared Function DimeSerieFra() As String
				Return DimeElementoConfiguracion("FraVSerieDefecto")
			End Function
			Public Shared Function DimeFormatoE() As String
				Return DimeElementoConfiguracion("AlbVEntradaFormato")
			End Function
			Public Shared Function DimeFormatoS() As String
				Return DimeElementoConfiguracion("AlbVSalidaFormato")
			End Function
			''' <summary>
			''' Campo is placed in the SQL as a column name, not a quoted value, so it must be an
			''' existing CFG_Deposito column. Only element 0 of the result is read, so a single
			''' column is expected. The row is chosen by the company code and delegation of
			''' _ST.Core.Sistema.Empresa.
			''' </summary>
			Public Shared Function DimeElementoConfiguracion(ByVal Campo As String) As String
				Try
					Dim strSQL As String = "SELECT " & Campo & " FROM CFG_Deposito"
					strSQL += " WHERE Empresa=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
					strSQL += " AND Delegacion=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
					Dim aux As Object() = _Sesion.Db.DimeValorCampos(strSQL)
					If aux Is Nothing Then Return ""
					Return aux(0).ToString
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function
			''' <summary>
			''' Offers only the types used by headers with ESTADO='A', each shown once because of
			''' DISTINCT, with its description from TB_TIPOS_TERCERO.
			''' </summary>
			Public Shared Function SeleccionarTipoTercero(Optional ByRef CasillaTexto As TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
				Try
					Dim strSQL As String = "SELECT DISTINCT C.TIPO_TERCERO,TT.DS_TIPO"
					strSQL = strSQL & " FROM TB_DEPO_CAB C"
					strSQL = strSQL & " JOIN TB_TIPOS_TERCERO TT ON C.TIPO_TERCERO=TT.COD_TIPO_TERCERO"
					strSQL = strSQL & " WHERE C.ESTADO='A'"
					Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, strSQL, "Seleccione tipo de tercero", Multiseleccion)
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function
			''' <summary>
			''' The table of terceros is named at run time by _ST.Core.Empresa.TablaTerceros and
			''' joined on COD_TERCERO; only active headers count, and TipoTercero narrows the list
			''' when it is not empty.
			''' </summary>
			Public Shared Function SeleccionarTercero(Optional ByRef CasillaTexto As TextBox = Nothing, Optional ByVal TipoTercero As String = "", Optional ByVal Multiseleccion As Boolean = False) As String
				Try
					Dim strSQL As String = "SELECT DISTINCT TB_DEPO_CAB.COD_TERCERO,TB_DEPO_CAB.COD_CENTRO," & _ST.Core.Empresa.TablaTerceros & ".NOMBRE"
					strSQL = strSQL & " FROM TB_DEPO_CAB," & _ST.Core.Empresa.TablaTerceros
					strSQL = strSQL & " WHERE TB_DEPO_CAB.COD_TERCERO=" & _ST.Core.Empresa.TablaTerceros & ".COD_TERCERO AND TB_DEPO_CAB.ESTADO='A'"
					If TipoTercero <> "" Then
						strSQL += " AND TB_DEPO_CAB.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero) & " "
					End If
					' Text already typed in the box filters the list by substring on either the
					' code or the name. For example, "12" is wrapped as "%12%" before quoting and
					' used in both LIKE conditions.
					If Not CasillaTexto Is Nothing AndAlso CasillaTexto.Text <> "" Then
						strSQL += " AND (TB_DEPO_CAB.COD_TERCERO LIKE " & _Sesion.Db.SQL.PonComillas("%" & CasillaTexto.Text & "%") & " OR " & _ST.Core.Empresa.TablaTerceros & ".NOMBRE LIKE " & _Sesion.Db.SQL.PonComillas("%" & CasillaTexto.Text & "%") & ")"
					End If
					Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, strSQL, "Seleccione cliente", Multiseleccion)
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function
			Public Shared Function SeleccionarCentro(Optional ByRef CasillaTexto As TextBox = Nothing, Optional ByVal TipoTercero As String = "", Optional ByVal Tercero As String = "", Optional ByVal Multiseleccion As Boolean = False) As String
				Try
					' Both the tercero and its type are required, because centres are listed per
					' tercero and type. If either is empty, the user gets a message and the method
					' returns "" without querying.
					If Tercero <> "" And TipoTercero <> "" Then
						Dim strSQL As String = "SELECT DISTINCT COD_CENTRO FROM TB_DEPO_CAB "
						strSQL += "WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero) & " AND TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
						Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, strSQL, "Seleccione centro")
					Else
						DarMensaje("Seleccione tipo,tercero")
						Return ""
					End If
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function
#End Region

			''' <summary>
			''' An empty CodDepo returns "" without touching the database. The returned TIPO_DOC is
			''' what ImprimeAlbaranDepo and EsEntrada compare with "E" and "S".
			''' </summary>
			Public Shared Function DimeTipoDoc(ByVal CodDepo As String) As String
				Try
					If CodDepo <> "" Then
						Dim strSQL As String = "SELECT TIPO_DOC FROM TB_DEPO_CAB WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo)
						Dim Aux As Object() = _Sesion.Db.DimeValorCampos(strSQL)
						If Aux Is Nothing Then Return ""
						Return Aux(0).ToString
					Else
						Return ""
					End If
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function

			''' <summary>
			''' Both permissions must pass, or it returns False without opening anything. When
			''' CodDepo is given, its TIPO_DOC becomes the first constructor argument; otherwise an
			''' empty string is passed.
			''' </summary>
			Public Shared Function PantallaElementos(ByRef FormularioPadre As Form, Optional ByVal CodDepo As String = "", Optional ByVal Pedido As String = "", Optional ByVal CodAduana As String = "", Optional ByVal Articulo As String = "") As Boolean
				Try
					If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then Return False
					If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "DEPOSITO_CONSULTAS") Then Return False
					Dim Documento As String = ""
					If CodDepo <> "" Then Documento = DimeTipoDoc(CodDepo)
					If FormularioPadre Is Nothing Then
						Dim F As New FDepoPesadas(Documento, CodDepo, Articulo, CodAduana, Pedido)
						F.TPedido.Text = Pedido
						F.ShowDialog()
					Else
						Dim strTagFormulario As String = "DEPOSITO_ELEMENTOS"
						' With a parent, a window already loaded under the DEPOSITO_ELEMENTOS tag
						' suppresses opening another, and the method still returns True.
						If Not SW.Form.MDI.EstaCargado(FormularioPadre, strTagFormulario) Then
							Dim F As New FDepoPesadas(Documento, CodDepo, Articulo, CodAduana, Pedido)
							F.WindowState = FormWindowState.Maximized
							F.Tag = strTagFormulario
							F.MdiParent = FormularioPadre
							F.Show()
						End If
					End If
					Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			''' <summary>
			''' Follows the same permission and MDI pattern as PantallaElementos, using the
			''' DEPOSITO_SALDOS tag. The modal path also maximizes the form.
			''' </summary>
			Public Shared Function PantallaSaldos(ByRef FormularioPadre As Form) As Boolean
				Try
					If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then Return False
					If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "DEPOSITO_CONSULTAS") Then Return False

					Dim Documento As String = ""
					If FormularioPadre Is Nothing Then
						Dim F As New FDepoSaldos
						F.WindowState = FormWindowState.Maximized
						F.ShowDialog()
					Else
						Dim strTagFormulario As String = "DEPOSITO_SALDOS"
						If Not SW.Form.MDI.EstaCargado(FormularioPadre, strTagFormulario) Then
							Dim F As New FDepoSaldos
							F.WindowState = FormWindowState.Maximized
							F.Tag = strTagFormulario
							F.MdiParent = FormularioPadre
							F.Show()
						End If
					End If
					Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			''' <summary>
			''' Follows the same permission and MDI pattern, using the DEPOSITO_LISTA tag.
			''' </summary>
			Public Shared Function PantallaLista(ByRef FormularioPadre As Form) As Boolean
				Try
					If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then Return False
					If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "DEPOSITO_CONSULTAS") Then Return False
					If FormularioPadre Is Nothing Then
						Dim F As New FDepoDoc
						F.WindowState = FormWindowState.Maximized
						F.ShowDialog()
					Else
						Dim strTagFormulario As String = "DEPOSITO_LISTA"
						If Not SW.Form.MDI.EstaCargado(FormularioPadre, strTagFormulario) Then
							Dim F As New FDepoDoc
							F.WindowState = FormWindowState.Maximized
							F.Tag = strTagFormulario
							F.MdiParent = FormularioPadre
							F.Show()
						End If
					End If
					Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			Public Shared Function PantallaGenerarFacturas() As Boolean
				Try
					' Used as a value, the form class name refers to the Visual Basic default
					' instance of FDepoFact rather than a new one. This method checks no
					' permission.
					Dim F As FDepoFact = FDepoFact
					F.ShowDialog()
					Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			''' <summary>
			''' A new FDepoMovCliente is created on every call with no tag check, so repeated calls
			''' with a parent open several child windows. This method checks no permission.
			''' </summary>
			Public Shared Function PantallaMovimientosCliente(Optional ByRef FormularioPadre As Form = Nothing, Optional ByVal Tipo As String = "", Optional ByVal Tercero As String = "", Optional ByVal Centro As String = "", Optional ByVal Articulo As String = "") As Boolean
				Try
					Dim Formulario As New FDepoMovCliente(Tipo, Tercero, Centro, Articulo)
					If FormularioPadre Is Nothing Then
						Formulario.ShowDialog()
					Else
						Formulario.MdiParent = FormularioPadre
						Formulario.Show()
					End If
					Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			Public Shared Function PantallaMovimientos(ByVal Tipo As String, ByVal Tercero As String, ByVal Centro As String, ByVal Articulo As String) As Boolean
				Try
					' An empty Tipo falls back to the TipoTerceroDefecto configuration value, and
					' the four boxes are filled before the form is shown.
					If Tipo = "" Then Tipo = DimeElementoConfiguracion("TipoTerceroDefecto")
					Dim F As New FDepoMovim
					F.TTipoTercero.Text = Tipo
					F.TTercero.Text = Tercero
					F.TCentro.Text = Centro
					F.TArticulo.Text = Articulo
					F.ShowDialog()
					Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function

			''' <summary>
			''' Lists the whole TB_DEPO_TIPO table ordered by TIPO_DEPO; the selection and textbox
			''' handling belong to Seleccionar.
			''' </summary>
			Public Shared Function SeleccionarTipoDeposito(Optional ByRef CasillaTexto As TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
				Try
					Dim strSQL As String = "SELECT * FROM TB_DEPO_TIPO ORDER BY TIPO_DEPO"
					Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, strSQL, "Tipo de depósito", Multiseleccion)
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function
			Public Shared Function SeleccionarTipoMovimiento(Optional ByVal CasillaTexto As TextBox = Nothing, Optional ByVal Multiseleccion As Boolean = False) As String
				Try
					Dim strSQL As String = "SELECT * FROM TB_DEPO_TIPOS_MOV ORDER BY TIPO"
					Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, strSQL, "Seleccione tipo de movimiento", Multiseleccion)
				Catch ex As Exception
					Call MostrarError(ex)
					Return ""
				End Try
			End Function

			''' <summary>
			''' Returns True only when the dialog closes with OK. Any other result, or an exception,
			''' leaves the Boolean default False.
			''' </summary>
			Public Shared Function PantallaConfiguracion() As Boolean
				Try
					Dim F As New FDepoConfiguracion
					If F.ShowDialog() = DialogResult.OK Then Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function

			''' <summary>
			''' Without ACCESO_DEPOSITO the form is not shown and the result is the default False.
			''' z_Documento is set before ShowDialog.
			''' </summary>
			Public Shared Function PantallaConceptos(ByVal Documento As String) As Boolean
				Try
					If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then
						Dim F As New FDepoConceptos
						F.z_Documento = Documento
						F.ShowDialog()
						Return True
					End If
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function

			Public Shared Function PantallaDefinirConceptos() As Boolean
				Try
					If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then
						' The selected columns of TB_DEPO_CONC_EVDEBEX are shown in an SW.FGrDatos
						' grid through the session's database connection.
						Dim strSQL As String = "SELECT CODIGO,CONCEPTO,PERIOCIDAD,PRECIO_KG,PRECIO_PALET,PORC_VALOR,DIVISA,OBSERVACION,CH_POR_DEFECTO,CodIva FROM TB_DEPO_CONC_EVDEBEX ORDER BY CODIGO"
						Dim F As New SW.FGrDatos
						F.MostrarLista(_Sesion.Db, strSQL, "Conceptos a facturar")
						Return True
					End If
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			Public Shared Function PantallaEditarDocumento(ByVal Documento As String) As Boolean
				Try
					' An empty Documento skips the call; otherwise editing is handed to
					' _Sesion.Depositos.DepCli.WinPantallaEditar.
					If Documento <> "" Then _Sesion.Depositos.DepCli.WinPantallaEditar(Documento)
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function

			Public Shared Function PantallaDefinirTiposDeposito() As Boolean
				Try
					' Shows all of TB_DEPO_TIPO in an SW.FGrDatos grid when the profile has
					' ACCESO_DEPOSITO.
					If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then
						Dim strSQL As String = "SELECT * FROM TB_DEPO_TIPO ORDER BY TIPO_DEPO"
						Dim F As New SW.FGrDatos
						F.MostrarLista(_Sesion.Db, strSQL, "Tipos de depósito")
					End If
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			Public Shared Function PantallaDefinirTiposMovimientos() As Boolean
				Try
					' Shows all of TB_DEPO_TIPOS_MOV in an SW.FGrDatos grid when the profile has
					' ACCESO_DEPOSITO.
					If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then
						Dim strSQL As String = "SELECT * FROM TB_DEPO_TIPOS_MOV ORDER BY TIPO"
						Dim F As New SW.FGrDatos
						F.MostrarLista(_Sesion.Db, strSQL, "Tipos de movimientos")
					End If
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
			Public Shared Function PantallaTarifas(ByVal TipoTercero As String, ByVal CodTercero As String, ByVal CodCentro As String) As Boolean
				Try
					If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_DEPOSITO") Then
						Dim f As New FDepoTarifas
						f.TTipoTercero.Text = TipoTercero
						f.TTercero.Text = CodTercero
						f.TCentro.Text = CodCentro
						' RellenaLV is called only after the three filter boxes hold their values,
						' and before the dialog is shown.
						f.RellenaLV()
						f.ShowDialog()
					End If
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function
#End Region

#Region "FUNCIONES DEPOSITO"
			''' <summary>
			''' Returns "" when all three filters are empty; otherwise it returns a fragment that
			''' begins with " AND " and can be appended to an existing WHERE. Headers with no
			''' FechaCambioPropietario are matched on TIPO_TERCERO, COD_TERCERO and COD_CENTRO.
			''' Headers that have one are matched on TipoPropietario, CodPropietario and
			''' CentroPropietario. So after a change of owner, a row is found by its owner columns
			''' and not by its original tercero. Tabla prefixes the filtered columns, and the
			''' caller's query must use that alias; FechaCambioPropietario is written without the
			''' prefix.
			''' </summary>
			Public Shared Function FiltroTercero(ByVal TextoFiltroTercero As String, Optional ByVal TextoFiltroTipo As String = "", Optional ByVal TextoFiltroCentro As String = "", Optional ByVal Tabla As String = "C") As String
				Dim strFitro As String = ""
				If TextoFiltroTercero <> "" Or TextoFiltroTipo <> "" Or TextoFiltroCentro <> "" Then

					strFitro = " AND ((FechaCambioPropietario IS NULL "
					strFitro = strFitro & _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "TIPO_TERCERO", TextoFiltroTipo, False, False, ";")
					strFitro = strFitro & _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "COD_TERCERO", TextoFiltroTercero, False, False, ";")
					strFitro = strFitro & _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "COD_CENTRO", TextoFiltroCentro, False, False, ";")
					strFitro = strFitro & ") OR (FechaCambioPropietario IS NOT NULL "
					strFitro = strFitro & _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "TipoPropietario", TextoFiltroTipo, False, False, ";")
					strFitro = strFitro & _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "CodPropietario", TextoFiltroTercero, False, False, ";")
					strFitro = strFitro & _Sesion.Db.SQL.DimeFiltroSucesivo(Tabla, "CentroPropietario", TextoFiltroCentro, False, False, ";")
					strFitro = strFitro & "))"
				End If
				Return strFitro
			End Function

			Public Shared Function ImprimeAlbaranDepo(ByVal CodDepo As String, Optional ByVal Formato As String = "", Optional ByVal NoDarMensajeSiFalla As Boolean = False, Optional ByVal vistaPrevia As Boolean = False, Optional ByVal Impresora As String = "") As Boolean
				Try
					' When no format is passed, the document type chooses it: "E" uses
					' AlbVEntradaFormato and "S" uses AlbVSalidaFormato. Any other type leaves the
					' format empty.
					If Formato = "" Then
						Dim Config As String = DimeTipoDoc(CodDepo)
						Select Case Config
							Case "E" : Formato = Depo.DimeFormatoE()
							Case "S" : Formato = Depo.DimeFormatoS()
						End Select
					End If
					' If configuration gave no format either, the user is asked to type one.
					' Cancelling the prompt leaves the format empty and leads to the message
					' branch.
					If Formato = "" Then Formato = InputBox("Formato de impresión:")
					If Formato <> "" Then
						If CodDepo <> "" Then
							' The report is limited to the document by a condition on alias C, so
							' the chosen report must query TB_DEPO_CAB as C.
							_ST.Core.Herramientas.StrInformes.ImprimirInforme(Formato, "C.COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo), vistaPrevia, , Impresora)
						Else
							If Not NoDarMensajeSiFalla Then MsgBox("¿CÓDIGO?")
						End If
					Else
						If Not NoDarMensajeSiFalla Then MsgBox("NO HA DEFINIDO EL FORMATO DEL ALBARAN")
					End If

					' Returns True whenever no exception occurred, including the branches that
					' only show a message or show nothing because NoDarMensajeSiFalla is set.
					Return True
				Catch ex As Exception
					Call MostrarError(ex)
				End Try
			End Function

			Public Shared Function EsEntrada(ByVal CodDepo As String) As Boolean
				Dim Aux As Object() = DimeValorCampoCab(CodDepo, "TIPO_DOC")
				' Return Nothing in a Boolean function yields False, so a document that cannot be
				' read counts as not being an entry.
				If Aux Is Nothing Then Return Nothing
				' Comparison is made after ToUpper, so both "e" and "E" return True.
				Select Case Aux(0).ToString.ToUpper
					Case "E" : Return True
					Case Else : Return False
				End Select
			End Function
			''' <summary>
			''' Campos goes into the SQL unchanged as the select list, so several comma-separated
			''' columns can be requested. With no Try block here or in EsEntrada, database
			''' exceptions reach the caller.
			''' </summary>
			Public Shared Function DimeValorCampoCab(ByVal CodDepo As String, ByVal Campos As String) As Object()
				Dim strSQL As String = "SELECT " & Campos & " FROM TB_DEPO_CAB WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo)
				Return _Sesion.Db.DimeValorCampos(strSQL)
			End Function
#End Region

		End Class
	End Class
End Namespace
