' Helpers of Doc map each TiposDocumentos value to a permission key, header/line/summary table
' names, an ID filter, a print format and a list of states. The instance overloads pass the
' object's _Tipo, _Id and _Estado on to the shared versions. DimeTabla and DimeCondicionId are the
' base on which Imprimir and ActualizarCabecera build their SQL. DimeCondicionId returns a filter
' only for offers, so printing and header updates act only on offers and stop on the empty
' condition for other types. Errors are caught and shown through SW.Util.MostrarError instead of
' being thrown to the caller.
Imports System.Windows.Forms
Imports DrameZa
Imports StrTrazabilidad.StrT
Imports CalriRia.__Core
Imports CalriRia.__Core.__InventariableMiembros

Namespace StrTrazabilidad.StrT

	Partial Public Class Doc

#Region "Atributos readonly"
#End Region

#Region "Métodos generales"

		''' <summary>
		''' Picks a permission key from the type and from whether _Id is still 0 (new) or set
		''' (existing). New documents accept offers, orders and invoices; existing ones accept only
		''' offers. Without permission, or after an error, the function ends without a Return and
		''' yields False.
		''' </summary>
		Public Function Mostrar(Optional ByRef FormPadre As Form = Nothing, Optional CodTercero As String = "", Optional Fecha As String = "") As Boolean
			Try
				Dim Tag As String
				Dim Comprobacion As String

				' --------------------------------------------------------------
				' Documento nuevo
				' --------------------------------------------------------------
				If _Id = 0 Then
					Select Case Tipo
						Case TiposDocumentos.OfeC
							Comprobacion = "OFEC_NUEVO"
						Case TiposDocumentos.OfeV
							Comprobacion = "OFEV_NUEVO"
						Case TiposDocumentos.PedC
							Comprobacion = "PEDC_NUEVO"
						Case TiposDocumentos.PedV
							Comprobacion = "PEDV_NUEVO"
						Case TiposDocumentos.FraC
							Comprobacion = "FRAC_NUEVA"
						Case TiposDocumentos.FraV
							Comprobacion = "FRAV_NUEVA"
						Case Else
							MsgBox("No disponible")
							Return False
					End Select
					' --------------------------------------------------------------
					' Documento existente
					' --------------------------------------------------------------
				Else
					Select Case Tipo
						Case TiposDocumentos.OfeC
							Comprobacion = "OFEC_EDITAR"
						Case TiposDocumentos.OfeV
							Comprobacion = "OFEV_EDITAR"
						Case Else
							MsgBox("No disponible")
							Return False
					End Select
				End If

				' --------------------------------------------------------------
				' Si tiene permisos se muestra el formulario del documento
				' --------------------------------------------------------------
				If _ST.Core.Permisos.TienePermisos(Comprobacion, True) Then
					' The form receives this document plus the optional third-party code and date
					' strings exactly as given.
					Dim FDoc As New FDoc() With {
					.z_Doc = Me,
					.z_CodTercero = CodTercero,
					.z_Fecha = Fecha
				}

					Tag = SL.Datos.VCad(Comprobacion, "_")

					' With no parent, the form opens modally and blocks until it is closed. With a
					' parent, it becomes an MDI child tagged through TagFormulario, and Show
					' returns at once, so True here does not mean the form was closed.
					If FormPadre Is Nothing Then
						FDoc.Tag = Tag
						FDoc.ShowDialog()
					Else
						FDoc.Tag = _ST.Core.Utilidades.TagFormulario(FormPadre, Tag)
						FDoc.MdiParent = FormPadre
						FDoc.Show()
					End If

					Return True
				End If
			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
			End Try
		End Function

		''' <summary>
		''' Maps a type and a table letter (C, L or R, case-insensitive) to a table name. Any other
		''' letter or type gives an empty string, which callers treat as no table. Offer names are
		''' fixed, e.g. OfeV with "l" gives DocOfeVLin, while invoice names come from
		''' Doc.Fra.DimeTablas.
		''' </summary>
		Public Shared Function DimeTabla(Tipo As TiposDocumentos, TipoTabla_CLRD As String) As String
			Try
				Select Case Tipo
					Case TiposDocumentos.OfeC
						Select Case TipoTabla_CLRD.ToUpper
							Case "C" : Return "DocOfeCCab"
							Case "L" : Return "DocOfeCLin"
							Case "R" : Return "DocOfeCRes"
							Case Else : Return ""
						End Select
					Case TiposDocumentos.OfeV
						Select Case TipoTabla_CLRD.ToUpper
							Case "C" : Return "DocOfeVCab"
							Case "L" : Return "DocOfeVLin"
							Case "R" : Return "DocOfeVRes"
							Case Else : Return ""
						End Select
					Case TiposDocumentos.FraC
						Dim TablaC As String = "", TablaL As String = "", TablaR As String = "", NombreTabla As String = ""
						' FraC passes True and FraV passes False. Only the header, line and
						' summary outputs are used; NombreTabla is discarded.
						Doc.Fra.DimeTablas(True, TablaC, TablaL, TablaR, NombreTabla)
						Select Case TipoTabla_CLRD.ToUpper
							Case "C" : Return TablaC
							Case "L" : Return TablaL
							Case "R" : Return TablaR
							Case Else : Return ""
						End Select
					Case TiposDocumentos.FraV

						Dim TablaC As String = "", TablaL As String = "", TablaR As String = "", NombreTabla As String = ""
						Doc.Fra.DimeTablas(False, TablaC, TablaL, TablaR, NombreTabla)
						Select Case TipoTabla_CLRD.ToUpper
							Case "C" : Return TablaC
							Case "L" : Return TablaL
							Case "R" : Return TablaR
							Case Else : Return ""
						End Select
					Case Else
						Return ""
				End Select
			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
				Return ""
			End Try
		End Function

		Public Function DimeTabla(TipoTabla_CLRD As String) As String
			Try
				Return DimeTabla(_Tipo, TipoTabla_CLRD)
			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
				Return ""
			End Try
		End Function

		''' <summary>
		''' Builds the WHERE fragment for one document, optionally prefixed with a table alias:
		''' OfeV, 42, "C" gives "C.Id=42". Other types return an empty string, which makes Imprimir
		''' and ActualizarCabecera do nothing.
		''' </summary>
		Public Shared Function DimeCondicionId(TipoDoc As TiposDocumentos, IdDoc As Integer, Optional Tabla As String = "") As String
			Try

				If Not Tabla = "" Then Tabla = Tabla & "."

				Select Case TipoDoc
					Case TiposDocumentos.OfeC, TiposDocumentos.OfeV
						Return Tabla & "Id=" & IdDoc.ToString
				End Select

				Return ""
			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
				Return ""
			End Try
		End Function

		Public Function DimeCondicionId(Optional Tabla As String = "") As String
			Return DimeCondicionId(_Tipo, _Id, Tabla)
		End Function

		''' <summary>
		''' Prints through the report engine using the C-prefixed condition, so the report's query
		''' must expose the header table as C for the filter C.Id to resolve.
		''' </summary>
		Friend Shared Function Imprimir(TipoDoc As TiposDocumentos, IdDoc As Integer, Conf As ControlImpresion.ConfiguracionImpresion) As Boolean
			Try
				Dim Formato As String

				Formato = Conf.Formato
				' The literal "(Defecto)" from the configuration is treated like an empty format,
				' so the type's default code is filled in below.
				If Formato = "(Defecto)" Then Formato = ""

				Dim condicion = DimeCondicionId(TipoDoc, IdDoc, "C")

				If Not condicion = "" Then

					' Completamos el formato predeterminado en función del tipo de documento
					If Formato = "" Then
						Select Case TipoDoc
							Case TiposDocumentos.OfeC
								Formato = "OFEC"
							Case TiposDocumentos.OfeV
								Formato = "OFEV"
							Case TiposDocumentos.PedC
								Formato = "PEDC"
							Case TiposDocumentos.PedV
								Formato = "PEDV"
							Case TiposDocumentos.AlbC
								Formato = "ALBC"
							Case TiposDocumentos.AlbV
								Formato = "ALBV"
							Case Else
						End Select
					End If

					' The chosen format is written back into Conf, so the caller's configuration
					' object keeps it after the call.
					Conf.Formato = Formato
					If _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Conf, condicion, #1/1/1900#, False, Nothing, Nothing) Then
						' Incrementamos el contador de impresiones
						If Not Conf.VistaPrevia Then
							Dim Sql = "UPDATE " & DimeTabla(TipoDoc, "C") & " SET NumImpresiones=COALESCE(NumImpresiones,0)+1 WHERE " & DimeCondicionId(TipoDoc, IdDoc, "")
							_Sesion.Db.EjecutarSql(Sql, False)
						End If
						Return True
					End If

				End If

			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
			End Try
		End Function

		Friend Function Imprimir(Conf As ControlImpresion.ConfiguracionImpresion) As Boolean
			Return Imprimir(Tipo, Id, Conf)
		End Function

#End Region

#Region "Métodos de datos"
		''' <summary>
		''' Updates one header column in the database and, on success, copies the value into _DRC so
		''' the in-memory row matches. Valor is SQL literal text: "" becomes DBNull, and a quoted
		''' literal such as 'O''Neil' is unwrapped and unescaped to O'Neil. Anything else, such as
		''' 12.5, is stored as the raw text.
		''' </summary>
		Private Function ActualizarCabecera(Campo As String, Valor As String, Optional ByRef TablaC As String = "") As Boolean
			Try
				If ActualizarCabecera({Campo},
				   {Valor}, TablaC) Then
					' OJO! Es necesario gestionar la actualización de los datos en la fila asociada al documento
					If Not _DRC Is Nothing Then
						If Valor = "" Then
							_DRC.Item(Campo) = DBNull.Value
						ElseIf Valor.Length >= 2 AndAlso Valor.StartsWith("'") AndAlso Valor.EndsWith("'") Then
							_DRC.Item(Campo) = Valor.Substring(1, Valor.Length - 2).Replace("''", "'")
						Else
							_DRC.Item(Campo) = Valor
						End If
					End If
					Return True
				End If
			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
			End Try
		End Function

		''' <summary>
		''' Joins each non-empty field name with its value into one UPDATE on the header table; an
		''' empty value becomes NULL, and an entry with an empty field name is skipped along with
		''' its value. E.g. {"Estado","","Obs"} with {"1","x",""} gives "UPDATE DocOfeVCab SET
		''' Estado=1, Obs=NULL WHERE Id=42". Values are pasted in verbatim, so the caller must
		''' already have quoted any text.
		''' </summary>
		Private Function ActualizarCabecera(Campos As String(), Valores As String(), Optional ByRef TablaC As String = "") As Boolean
			Try
				' TablaC is ByRef: when it is left empty it is resolved here, and the resolved
				' name flows back to the caller.
				If TablaC = "" Then TablaC = DimeTabla("C")
				If TablaC = "" Then
					MsgBox("No se ha indicado la tabla")
					Exit Function
				End If

				Dim Condicion = DimeCondicionId("")
				If Condicion = "" Then
					MsgBox("No existe la condición para el ID actual")
					Exit Function
				End If

				Dim Sql As String = "UPDATE " & TablaC & " SET "
				Dim contador As Integer = 0
				For n = 0 To Campos.GetUpperBound(0)
					Dim Campo = Campos(n)
					If Not Campo = "" Then
						Dim Valor = Valores(n)
						If Valor = "" Then Valor = "NULL"
						' Para el primer campo cambiado no se pone la coma
						contador = contador + 1
						If contador > 1 Then Sql = Sql & ", "
						Sql = Sql & Campo & "=" & Valor
					End If
				Next n
				Sql = Sql & " WHERE " & Condicion

				Dim NumAfectadas = _Sesion.Db.EjecutarSql(Sql, False)

				' Success means at least one row matched the ID. Zero affected rows, a missing
				' table or a missing condition all end with the default False.
				If Not NumAfectadas = 0 Then Return True

			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
			End Try
		End Function
#End Region

#Region "Métodos de interface"

		''' <summary>
		''' Appends the state names to whatever the combo already holds and selects the one matching
		''' EstadoDoc. The selected index is the position in this list, not the enum value. Offers
		''' fall back to Provisional for unknown states, and orders fall back to Servido. This
		''' overload adds nothing for invoice types.
		''' </summary>
		Public Shared Function RellenaComboEstados(Combo As ComboBox, TipoDoc As TiposDocumentos, EstadoDoc As Estados) As Boolean
			Try
				Dim Num As Integer
				Select Case TipoDoc
					Case TiposDocumentos.OfeC, TiposDocumentos.OfeV
						Combo.Items.Add("Provisional")
						Combo.Items.Add("Definitivo")
						Combo.Items.Add("Aceptado")
						Select Case EstadoDoc
							Case Estados.Provisional
								Num = 0
							Case Estados.Definitivo
								Num = 1
							Case Estados.Aceptado
								Num = 2
							Case Else
								Num = 0
						End Select
						Combo.SelectedIndex = Num
					Case TiposDocumentos.PedV, TiposDocumentos.PedC
						Combo.Items.Add("Provisional")
						Combo.Items.Add("Definitivo")
						Combo.Items.Add("Servido")
						Select Case EstadoDoc
							Case Estados.Provisional
								Num = 0
							Case Estados.Definitivo
								Num = 1
							Case Else
								Num = 2
						End Select
						Combo.SelectedIndex = Num
				End Select
			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
			End Try
		End Function

		''' <summary>
		''' Builds the same lists as the ComboBox overload, plus invoices with only Provisional and
		''' Definitivo. For invoices, any state other than Provisional selects Definitivo (index 1).
		''' </summary>
		Public Shared Function RellenaComboEstados(Combo As ToolStripComboBox, TipoDoc As TiposDocumentos, EstadoDoc As Estados) As Boolean
			Try
				Dim Num As Integer
				Select Case TipoDoc
					Case TiposDocumentos.OfeV, TiposDocumentos.OfeC
						Combo.Items.Add("Provisional")
						Combo.Items.Add("Definitivo")
						Combo.Items.Add("Aceptado")
						Select Case EstadoDoc
							Case Estados.Provisional
								Num = 0
							Case Estados.Definitivo
								Num = 1
							Case Estados.Aceptado
								Num = 2
							Case Else
								Num = 0
						End Select
						Combo.SelectedIndex = Num
					Case TiposDocumentos.PedV, TiposDocumentos.PedC
						Combo.Items.Add("Provisional")
						Combo.Items.Add("Definitivo")
						Combo.Items.Add("Servido")
						Select Case EstadoDoc
							Case Estados.Provisional
								Num = 0
							Case Estados.Definitivo
								Num = 1
							Case Else
								Num = 2
						End Select
						Combo.SelectedIndex = Num
					Case TiposDocumentos.FraV, TiposDocumentos.FraC
						Combo.Items.Add("Provisional")
						Combo.Items.Add("Definitivo")
						Select Case EstadoDoc
							Case Estados.Provisional
								Num = 0
							Case Estados.Definitivo
								Num = 1
							Case Else
								Num = 1
						End Select
						Combo.SelectedIndex = Num
				End Select
			Catch ex As Exception
				SW.Util.MostrarError(ex, "")
			End Try
		End Function

		''' <summary>
		''' The instance forms pass the document's own _Tipo and _Estado to the shared versions.
		''' </summary>
		Public Function RellenaComboEstados(Combo As ToolStripComboBox) As Boolean
			Return RellenaComboEstados(Combo, _Tipo, _Estado)
		End Function

		Public Function RellenaComboEstados(Combo As ComboBox) As Boolean
			Return RellenaComboEstados(Combo, _Tipo, _Estado)
		End Function

#End Region

	End Class


End Namespace
