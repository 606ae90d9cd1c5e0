' Contract, contract-line and renewal masters plus delegations, cut-up ("despiece") and cuarteo
' masters, and a date check for documents, all built on the shared __Maestro base. The contract
' ribbon handlers resolve the selected contract id through DimeIdContrato, then renew it,
' recalculate it, or generate an order, delivery note or invoice from it. Renovar depends on
' __RenovacionesContrato to open the new-renewal screen and find the source renewal, then copies
' that renewal's lines through __LineasContrato's table. Delegation and despiece lookups query
' their tables directly and return empty strings on failure after reporting the error.
Imports DevExpress.Utils
Imports DevExpress.Utils.About
Imports DevExpress.Utils.CommonDialogs
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports StrControles
Imports StrControles.FRibbon
Imports ZalsaNia
Imports NorsaNia
Imports NorsaNia.__Maestro
Imports CalriRia.__Core.__Empresa.__Magnitudes
Imports CalriRia.__Core.__Empresa.__Presentaciones
Imports CalriRia.__Core.__Empresa.__Tamanios
Imports CalriRia.__Core.__Empresa.__Variedades
Imports System.Net.Mail

Imports StrAuth
Imports SW.Implementacion_de_Informes_DevExpress
Imports StrControles.Macros
Imports StrGeneradorArchivos.ClGeneradorArchivos
Imports NorsaNia.__Conexion
Imports SL.Windows_Registro
Imports SW
Imports SW.Util
Imports StrExtensiones

Partial Public Class __Core

#Region "Empresa"
    Partial Public Class __Empresa

#Region "Pedidos,albaranes y facturas"
        Partial Public Class __Contratos
            Inherits __Maestro

            ''' <summary>
            ''' Contract lines and renewals used by Renovar and ClonarLineasContrato; both must be
            ''' set before a renewal runs, or those calls fail and end in MostrarError.
            ''' </summary>
            Private _lineasContrato As __LineasContrato
            Private _renovacionesContrato As __RenovacionesContrato

            ''' <summary>
            ''' Gets the id selected in the FMaestro that raised the ribbon event and passes that
            ''' form back through formMaestro so the caller can refresh it. With nothing selected
            ''' the user is prompted and the id (zero or less) is still returned, so callers must
            ''' test for a value of zero or less themselves. An exception gives 0.
            ''' </summary>
            Private Function DimeIdContrato(sender As Object, Optional ByRef formMaestro As FMaestro = Nothing) As Integer
                Try
                    formMaestro = DimeFormMaestro(sender)
                    DimeIdContrato = formMaestro.DimeIdSeleccionado()
                    If DimeIdContrato <= 0 Then
                        DarMensaje("Seleccione antes un registro")
                        Exit Function
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                    DimeIdContrato = 0
                End Try
            End Function

            ''' <summary>
            ''' Runs when the "current" submenu opens. It enables each generate button only if
            ''' PuedoGenerar allows the matching document code ("P" for order, "A" for delivery
            ''' note, "F" for invoice) for the selected contract. With no selection all three are
            ''' disabled. On an exception the buttons keep their previous state.
            ''' </summary>
            Private Sub BSI_Actual_Popup(sender As Object, e As EventArgs)
                Try
                    Dim manager As DevExpress.XtraBars.BarManager = CType(sender, DevExpress.XtraBars.BarSubItem).Manager
                    Dim form As FMaestro
                    Dim idContrato As Integer
                    form = DimeFormMaestro(manager)
                    idContrato = form.DimeIdSeleccionado()
                    If idContrato <= 0 Then
                        _BI_ActualGenerarPedido.Enabled = False

                        _BI_ActualGenerarAlbaran.Enabled = False

                        _BI_ActualGenerarFactura.Enabled = False
                    Else
                        _BI_ActualGenerarPedido.Enabled =
                            PuedoGenerar(idContrato, "P")

                        _BI_ActualGenerarAlbaran.Enabled =
                            PuedoGenerar(idContrato, "A")

                        _BI_ActualGenerarFactura.Enabled =
                            PuedoGenerar(idContrato, "F")
                    End If
                Catch ex As Exception

                End Try
            End Sub

            ''' <summary>
            ''' Renews the selected contract and, on success, reloads the master list with
            ''' RellenaLista so the new renewal appears.
            ''' </summary>
            Private Sub BBI_ActualRenovar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                Dim idContrato As Integer
                Dim f As FMaestro = Nothing


                Try
                    idContrato = DimeIdContrato(sender, f)
                    If idContrato <= 0 Then Exit Sub

                    If Renovar(idContrato) Then
                        DarMensaje("Ok")
                        If f IsNot Nothing Then f.RellenaLista(True)
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Sub
            ''' <summary>
            ''' Opens the new-renewal screen with its VigenteDesde defaulted to the contract's
            ''' current VigenteHasta, then copies the lines of the latest renewal into the new one.
            ''' idRen starts at -1 and is filled by WinPantallaNuevo when the user accepts. It is
            ''' left unchanged on cancel and set to 0 on an exception.
            ''' </summary>
            Public Overloads Function Renovar(idContrato As Integer, Optional ByRef idRen As Integer = 0) As Boolean
                Try
                    idRen = -1
                    Dim vigenteDesde As Date = VigenteHasta(idContrato)
                    Dim condicion As String = "IdContrato=" & idContrato.ToString
                    ' The source renewal is read before the new one is created, so the new row
                    ' cannot be picked as its own source.
                    Dim idRenOrigen As Integer = _renovacionesContrato.DimeUltimaRenovacion(idContrato)
                    ' The date is written in the short "d" format of the current culture, so the
                    ' text in the condition follows the user's regional settings.
                    condicion += " AND VigenteDesde=" & Format(vigenteDesde, "d")
                    If _renovacionesContrato.WinPantallaNuevo(idRen, , , , condicion) = DialogResult.OK Then
                        ClonarLineasContrato(idContrato, idRenOrigen, idRen)

                        Renovar = True
                    Else
                        Renovar = False
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                    idRen = 0
                    Renovar = False
                End Try
            End Function

            ''' <summary>
            ''' Copies every line of the contract that belongs to the source renewal back into the
            ''' same lines table. IdRen is overwritten with the destination renewal and Estado is
            ''' reset to "P", so the cloned lines start pending whatever state the originals had.
            ''' Returns what _DB.CopiarRegistros returns.
            ''' </summary>
            Private Function ClonarLineasContrato(idContrato As Integer, idRenovacionOrigen As Integer, idRenovacionDestino As Integer) As Integer
                Dim sql As String
                ' Dim Campos(1) gives two elements (indices 0 and 1), one for each overridden
                ' field.
                Dim Campos(1) As SL.__DB.CampoValor

                sql = "SELECT * FROM " & _lineasContrato.Tabla
                sql += " WHERE IdContrato=" & idContrato
                sql += " AND IdRen=" & idRenovacionOrigen

                Campos(0).Campo = "IdRen"
                Campos(0).Valor = idRenovacionDestino

                Campos(1).Campo = "Estado"
                Campos(1).Valor = "P"


                ClonarLineasContrato = _DB.CopiarRegistros(sql, _lineasContrato.Tabla, Campos)

            End Function

            ''' <summary>
            ''' Runs Calcular on the selected contract, confirms with "Ok" and reloads the list.
            ''' Errors from Calcular are reported by MostrarError, and the list is then not
            ''' refreshed.
            ''' </summary>
            Private Sub BBI_ActualCalcular_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                Dim idContrato As Integer, f As FMaestro = Nothing

                Try
                    idContrato = DimeIdContrato(sender, f)
                    If idContrato <= 0 Then Exit Sub
                    Calcular(idContrato)
                    DarMensaje("Ok")

                    If f IsNot Nothing Then f.RellenaLista(True)


                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Sub


            ''' <summary>
            ''' Generates an order from the selected contract; an empty id from GenerarPedido means
            ''' generation failed. If the user chooses to open it, a purchase contract launches the
            ''' external StrTrazabilidad program in ALBC edit mode. A sales contract opens the
            ''' in-app AlbV editor instead.
            ''' </summary>
            Private Sub BBI_ActualGenerarPedido_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                Try

                    Dim idContrato As Integer
                    Dim idPed As String
                    Dim form As FMaestro = Nothing
                    idContrato = DimeIdContrato(sender, form)
                    If idContrato <= 0 Then Exit Sub

                    idPed = GenerarPedido(idContrato)
                    If idPed = "" Then
                        MsgBox("Hubo errores generando el pedido")
                        Exit Sub
                    End If
                    If MsgBox("Se ha generado el pedido " & idPed & vbCrLf & "¿Desea abrirlo?", vbYesNo) = vbYes Then
                        If EsCompra(idContrato) Then
                            ' On a 32-bit system the executable name gets "32", e.g.
                            ' "...\StrTrazabilidad32.exe"; otherwise "...\StrTrazabilidad.exe".
                            Dim path As String = My.Application.Info.DirectoryPath & "\StrTrazabilidad" & If(SL.Sistema.es32bits, "32", "") & ".exe"
                            ' The arguments pass the logged-in user code and a start command, e.g.
                            ' "USUARIO:ADM INICIAR:ALBC:EDITAR:123".
                            SW.Sistema.EjecutarArchivo(path, "USUARIO:" & _core.Identificacion.Usuario.Codigo & " INICIAR:ALBC:EDITAR:" & idPed)
                        Else
                            _core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(idPed)
                        End If

                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try

            End Sub


            ''' <summary>
            ''' Generates a delivery note from the selected contract and offers to open it. Both
            ''' branches launch the external StrTrazabilidad program, with ALBC for purchase
            ''' contracts and ALBV for sales contracts.
            ''' </summary>
            Private Sub BBI_ActualGenerarAlbaran_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                Try
                    Dim idContrato As Integer
                    Dim idAlb As String
                    Dim form As FMaestro = Nothing

                    idContrato = DimeIdContrato(sender, form)
                    If idContrato <= 0 Then Exit Sub

                    idAlb = GenerarAlbaran(idContrato)
                    If idAlb = "" Then
                        MsgBox("Hubo errores generando el albarán")
                        Exit Sub
                    End If
                    If MsgBox("Se ha generado el albarán " & idAlb & vbCrLf & "¿Desea abrirlo?", vbYesNo) = vbYes Then
                        Dim A As String = ""
                        If SL.Sistema.es32bits Then A = "32" Else A = ""
                        If EsCompra(idContrato) Then
                            Dim path As String = My.Application.Info.DirectoryPath & "\StrTrazabilidad" + A + ".exe"
                            SW.Sistema.EjecutarArchivo(path, "USUARIO:" & _core.Identificacion.Usuario.Codigo & " INICIAR:ALBC:EDITAR:" & idAlb)
                        Else
                            Dim path2 As String = My.Application.Info.DirectoryPath & "\StrTrazabilidad" + A + ".exe"
                            SW.Sistema.EjecutarArchivo(path2, "USUARIO:" & _core.Identificacion.Usuario.Codigo & " INICIAR:ALBV:EDITAR:" & idAlb)
                        End If

                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try

            End Sub

            ''' <summary>
            ''' Asks GenerarFactura for an invoice for the selected contract. Unlike the order and
            ''' delivery-note handlers, no result is checked and no confirmation is shown here.
            ''' </summary>
            Private Sub BBI_ActualGenerarFactura_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                Try
                    Dim idContrato As Integer
                    Dim form As FMaestro = Nothing
                    idContrato = DimeIdContrato(sender, form)
                    If idContrato <= 0 Then Exit Sub

                    GenerarFactura(idContrato)
                Catch ex As Exception
                    MostrarError(ex)
                End Try

            End Sub


        End Class

        ''' <summary>
        ''' Master for contract lines, which are keyed by contract and line number and listed in
        ''' Orden order. Renovar clones these rows per renewal.
        ''' </summary>
        Public Class __LineasContrato
            Inherits __Maestro

            Public Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "LineasContrato",
                           __Maestro.Crear_DD("ContratosLin", "L", "", "IdContrato,Linea", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion",
                                     "FechaAnulacion", "Observacion", True),
                           "Líneas de contrato", 300, __Conexion.BasesDeDatos.Actual)
                ' Sets the field used to order records in lists of this master.
                MyBase.CampoOrden = "Orden"
            End Sub
        End Class

        ''' <summary>
        ''' Master for contract types, stored in ContratosTipos under the current database.
        ''' </summary>
        Public Class __TiposContrato
            Inherits __Maestro

            Public Sub New(cnx_ As __Conexion)
                MyBase.New(cnx_, "TiposContrato",
                           Crear_DD("ContratosTipos", "T", "IdTipo", "Tipo", "Nombre", "UsuarioCrea",
                                    "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion",
                                    "FechaAnulacion", "Observacion", True),
                           "Tipos de contratos", 15, __Conexion.BasesDeDatos.Actual)
            End Sub
        End Class

        ''' <summary>
        ''' Master for contract renewals, keyed by IdRen per contract. It answers validity-window
        ''' questions and finds neighbouring renewals by id.
        ''' </summary>
        Public Class __RenovacionesContrato
            Inherits __Maestro

            Private _core As __Core

            Public Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "RenovContrato",
                           Crear_DD("ContratosRenova", "R", "IdRen", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica",
                                    "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True),
                           "Renovaciones de contratos", 300,
                   __Conexion.BasesDeDatos.Actual)
                _core = core_

            End Sub

            ''' <summary>
            ''' Runs before the new-renewal form is shown and enables the VigenteDesde control so
            ''' its value, defaulted by Renovar's condition, can be edited. If the form has no such
            ''' control, nothing changes.
            ''' </summary>
            Private Sub __Contratos_WinPantallaNuevoAntes(ByRef FormEditar As FEdicion, ByRef Cancelar As Boolean) _
                Handles MyBase.WinPantallaNuevoAntes
                Try
                    Dim control = FormEditar.DimeControl("VigenteDesde")
                    If control IsNot Nothing Then control.Enabled = True
                Catch ex As Exception

                End Try
            End Sub

            ''' <summary>
            ''' Returns the VigenteHasta field of the record, or Date.MaxValue when it is empty or
            ''' not a date, so a renewal with no end date counts as open-ended.
            ''' </summary>
            Public Function VigenteHasta(idContrato As Integer) As DateTime
                Dim valor = ValorCampo(idContrato, "VigenteHasta")
                If IsDate(valor) = True Then Return CType(valor, Date) Else Return Date.MaxValue
            End Function

            ''' <summary>
            ''' Both bounds are inclusive. A date equal to VigenteDesde or VigenteHasta is in force,
            ''' and with both fields empty every date is in force because the bounds become MinValue
            ''' and MaxValue.
            ''' </summary>
            Public Function EstaVigente(idContrato As Integer, fecha As Date) As Boolean
                If fecha < VigenteDesde(idContrato) Then Return False
                If fecha > VigenteHasta(idContrato) Then Return False
                Return True
            End Function

            ''' <summary>
            ''' Returns the VigenteDesde field of the record, or Date.MinValue when it is empty or
            ''' not a date, so a missing start never rejects a date in EstaVigente.
            ''' </summary>
            Public Function VigenteDesde(idContrato As Integer) As DateTime
                Dim valor = ValorCampo(idContrato, "VigenteDesde")
                If IsDate(valor) = True Then Return CType(valor, Date) Else Return Date.MinValue
            End Function

            ''' <summary>
            ''' Highest IdRen below idRen for the contract among rows whose FechaAnulacion is set.
            ''' For example, with such rows 2, 4 and 7 and idRen 5, the descending order makes TOP 1
            ''' return 4.
            ''' </summary>
            Public Function DimeRenovacionAnterior(idContrato As Integer, idRen As Integer) As Integer
                Dim Sql As String = "SELECT TOP 1 IdRen FROM " & Tabla & " WHERE IdContrato=" & idContrato
                Sql += " AND FechaAnulacion IS NOT NULL"
                Sql += " AND IdRen<" & idRen.ToString
                Sql += " ORDER BY IdRen DESC"
                Return _DB.DimeValorCampo(Sql).A_Integer
            End Function
            ''' <summary>
            ''' Mirror of DimeRenovacionAnterior: the lowest IdRen above idRen among rows with
            ''' FechaAnulacion set. With rows 2, 4 and 7 and idRen 5 it returns 7.
            ''' </summary>
            Public Function DimeRenovacionSiguiente(idContrato As Integer, idRen As Integer) As Integer
                Dim Sql As String = "SELECT TOP 1 IdRen FROM " & Tabla & " WHERE IdContrato=" & idContrato
                Sql += " AND FechaAnulacion IS NOT NULL"
                Sql += " AND IdRen>" & idRen.ToString
                Sql += " ORDER BY IdRen ASC"
                Return _DB.DimeValorCampo(Sql).A_Integer
            End Function
            ''' <summary>
            ''' Largest IdRen of the contract among rows with FechaAnulacion set. Renovar uses it as
            ''' the source whose lines are copied.
            ''' </summary>
            Public Function DimeUltimaRenovacion(idContrato As Integer) As Integer
                Dim Sql As String = "SELECT TOP 1 IdRen FROM " & Tabla & " WHERE IdContrato=" & idContrato & " AND FechaAnulacion IS NOT NULL ORDER BY IdRen DESC"
                DimeUltimaRenovacion = _DB.DimeValorCampo(Sql).A_Integer
            End Function
        End Class
#End Region

        ''' <summary>
        ''' Master for cuarteo records in TB_ART_CUARTEO, identified by a parent article and two
        ''' child articles.
        ''' </summary>
        Public Class __Cuarteos
            Inherits __Maestro

            Private _core As __Core

            Public Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "Cuarteos",
                           __Maestro.Crear_DD("TB_ART_CUARTEO", "CUART", "Id", "ArticuloPadre,ArticuloHijo1,ArticuloHijo2", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica",
                                     "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 7),
                           "Cuarteos", 300, 0)
                _core = core_
            End Sub

        End Class


        ''' <summary>
        ''' Master for company delegations in TB_DELEGACIONES, keyed by company and delegation. Its
        ''' lookups default to the current company of _core.Sistema.
        ''' </summary>
        Public Class __Delegaciones
            Inherits __Maestro
            Private _core As __Core

            Public Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "Delegaciones",
                           __Maestro.Crear_DD("TB_DELEGACIONES", "DEL", "", "Empresa,Delegacion", "Nombre_Delega", "UsuarioCrea", "FechaCrea", "UsuarioModifica",
                                     "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True),
                           "", 300)
                _core = core_
            End Sub


            ''' <summary>
            ''' Returns the first delegation of a company in delegation-code order, using the
            ''' current company when Empresa is empty. A company with no rows raises an exception
            ''' that is reported and turned into an empty string.
            ''' </summary>
            Public Function DimePrimeraDelegacion(Empresa As String) As String
                Try
                    Dim Valores As Object()
                    Dim Sql As String

                    If Empresa = "" Then Empresa = _core.Sistema.Empresa.Codigo
                    If Empresa = "" Then Return ""

                    Sql = "SELECT DELEGACION FROM TB_DELEGACIONES"
                    Sql += " WHERE EMPRESA=" & _DB.SQL.PonComillas(Empresa)
                    Sql += " ORDER BY DELEGACION"
                    ' The query runs on _core.dbE rather than this master's own _DB.
                    Valores = _core.dbE.DimeValorCampos(Sql)
                    If Valores Is Nothing Then Throw New Exception("No se han definido delegaciones en la empresa: " & Empresa)
                    Return Valores(0).ToString
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Fills the combo with the company's active delegations (FechaAnulacion empty) and
            ''' selects the first one. With exactly one entry the combo is disabled because there is
            ''' nothing to choose. An empty list leaves the selection and enabled state untouched.
            ''' </summary>
            Public Function WinRellenaCombo(ByRef CoDelegacion As ComboBox, Optional Empresa As String = "") As Boolean
                Dim Condicion As String
                Try
                    If Empresa = "" Then Empresa = _core.Sistema.Empresa.Codigo
                    Condicion = "FechaAnulacion IS NULL AND EMPRESA=" & _core.dbE.SQL.PonComillas(Empresa)
                    WinRellenaCombo = MyBase.WinRellenaCombo(CoDelegacion, False, Condicion, "Delegacion", True, True,
                        "", True, "Delegacion")
                    If CoDelegacion.Items.Count > 0 Then
                        CoDelegacion.SelectedIndex = 0
                        If CoDelegacion.Items.Count = 1 Then
                            CoDelegacion.Enabled = False
                        Else
                            CoDelegacion.Enabled = True
                        End If
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Shows the selection screen for delegations of the current company and returns the
            ''' chosen code, or an empty string on cancel or error. With cambiarDelegacion the
            ''' choice also becomes the current delegation of _core.Sistema.Empresa.
            ''' </summary>
            Public Function Seleccionar(Optional cambiarDelegacion As Boolean = False,
                                      Optional casillaTexto As TextBox = Nothing, Optional multiseleccion As Boolean = False) As String
                Try
                    Dim Sql As String
                    Dim delegacion As String
                    Dim t As DataTable = Nothing

                    Sql = "EMPRESA=" & _DB.SQL.PonComillas(_core.Sistema.Empresa.Codigo)

                    If WinPantallaSeleccionar(casillaTexto, "{Codigo},{Nombre}", "",
                                         multiseleccion, Sql, "Delegacion", False, t, "") = DialogResult.OK Then
                        ' Only the first returned row is read, so with multiseleccion just one
                        ' delegation comes back. Column 1 of the table holds the code.
                        delegacion = t.Rows(0)(1).ToString
                        If delegacion = "" Then Return "" 'no debe ocurrir
                        If cambiarDelegacion Then _core.Sistema.Empresa.Delegacion = delegacion
                        Return delegacion


                    Else
                        Return ""
                    End If


                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function


            ''' <summary>
            ''' Looks up a delegation of the current company and returns its name, filling the
            ''' optional ByRef values from the same row. If the delegation is not found a message is
            ''' shown and "" is returned, and the ByRef values keep whatever the caller passed in.
            ''' </summary>
            Public Function DimeNombre_Y_Mas(Delegacion As String, Optional ByRef RazonSocial As String = "", Optional ByRef Sigla As String = "", Optional ByRef Direccion As String = "",
                    Optional ByRef CodPostal As String = "", Optional ByRef Poblacion As String = "", Optional ByRef Provincia As String = "", Optional ByRef NRSanitario As String = "") As String

                Try


                    Dim Sql As String
                    Dim ValoresCampos() As Object
                    Dim Nombre As String

                    Sql = "SELECT RAZON_SOCIAL,NOMBRE_DELEGA,SIGLA,DIRECCION,COD_POSTAL,LOCALIDAD,PROVINCIA,N_REG_SANITARIO"
                    Sql += " FROM TB_DELEGACIONES"
                    Sql += " WHERE EMPRESA=" & _core.Sistema.Empresa.Codigo.SQL_EntreComillas & " AND DELEGACION=" & Delegacion.SQL_EntreComillas
                    ValoresCampos = _DB.DimeValorCampos(Sql)
                    If ValoresCampos IsNot Nothing Then
                        ' Indices follow the SELECT list: 0 is RAZON_SOCIAL, 1 is NOMBRE_DELEGA
                        ' (the return value), 2 is SIGLA, and 3 to 7 are the address fields and
                        ' sanitary number.
                        RazonSocial = ValoresCampos(0).ToString
                        Sigla = ValoresCampos(2).ToString
                        Direccion = ValoresCampos(3).ToString
                        CodPostal = ValoresCampos(4).ToString
                        Poblacion = ValoresCampos(5).ToString
                        Provincia = ValoresCampos(6).ToString
                        NRSanitario = ValoresCampos(7).ToString

                        Nombre = ValoresCampos(1).ToString
                        Return Nombre
                    Else
                        MsgBox("DELEGACION NO ENCONTRADA " & _core.Sistema.Empresa.Codigo & "-" & Delegacion)
                        Return ""
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function


        End Class

        ''' <summary>
        ''' Master for cut-up definitions in TB_DESPIECES. Its element rows in TB_DESPIECE_ELEM are
        ''' deleted and cloned together with the header.
        ''' </summary>
        Public Class __Despieces
            Inherits __Maestro

            Private _core As __Core

            Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "Despieces",
                           __Maestro.Crear_DD("TB_DESPIECES", "D", "", "Cod_Despiece", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica",
                                     "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 6),
                           "Despieces", 300)
                _core = core_
            End Sub

            ''' <summary>
            ''' Returns the description of a despiece and fills its label, location and total
            ''' settings. The string outputs are cleared first, so an empty code or a missing row
            ''' leaves them empty and returns "".
            ''' </summary>
            Public Function DimeNombre_y_mas(CodDespiece As String, Optional ByRef RespEtiqueta As String = "", Optional ByRef RespEtiquetaExt As String = "",
                                         Optional ByRef RespUbicacion As String = "",
                                         Optional ByRef RespEtiquetaCaja As String = "",
                                         Optional ByRef RespEtiquetaTotal As String = "", Optional ByRef RespTotalPorArticulo As Boolean = False) As String
                Try
                    Dim Sql As String
                    Dim Valores() As Object

                    RespEtiqueta = ""
                    RespEtiquetaExt = ""
                    RespUbicacion = ""
                    RespEtiquetaCaja = ""
                    RespEtiquetaTotal = ""

                    If CodDespiece = "" Then Return ""

                    RespEtiqueta = ""
                    ' RespTotalPorArticulo is reset only after the empty-code check, so with an
                    ' empty code it keeps the caller's value.
                    RespTotalPorArticulo = False

                    Sql = "SELECT DESCRIPCION,ETIQUETA,ETIQUETA_EXT,UBICACION,ETIQUETA_CAJA,ETIQUETA_TOTAL,CH_TOTAL_POR_ARTICULO FROM TB_DESPIECES WHERE COD_DESPIECE=" & _DB.SQL.PonComillas(CodDespiece)
                    Valores = _DB.DimeValorCampos(Sql)

                    If Valores Is Nothing Then Return ""
                    RespEtiqueta = Valores(1).ToString
                    RespEtiquetaExt = Valores(2).ToString
                    RespUbicacion = Valores(3).ToString
                    RespEtiquetaCaja = Valores(4).ToString
                    RespEtiquetaTotal = Valores(5).ToString
                    ' CH_TOTAL_POR_ARTICULO is converted to Boolean by _DB.A_Boolean.
                    RespTotalPorArticulo = _DB.A_Boolean(Valores(6))

                    Return Valores(0).ToString

                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Deletes the element rows first and then the header with the same condition. The
            ''' condition must therefore use column names that exist in both TB_DESPIECE_ELEM and
            ''' TB_DESPIECES.
            ''' </summary>
            Public Overrides Function Borrar_C(condicionUnica As String) As Boolean
                Dim sql As String
                sql = "DELETE FROM TB_DESPIECE_ELEM WHERE " & condicionUnica
                _DB.EjecutarSql(sql)
                Return MyBase.Borrar_C(condicionUnica)
            End Function

            ''' <summary>
            ''' Clones the header through the base class, then copies the element rows of the
            ''' original code under the new code. If the base clone returns Nothing, an error
            ''' message is shown and no elements are copied.
            ''' </summary>
            Public Overrides Function Clonar(codigo As String, codigoNuevo As String) As Object
                Dim idNuevo As Object
                Dim condicion As String
                idNuevo = MyBase.Clonar(codigo, codigoNuevo)
                If idNuevo Is Nothing Then
                    MsgBox("Hubo errores clonando el registro " & codigo)
                    Return Nothing
                End If
                ' The id returned by the base clone replaces the requested code, so the elements
                ' follow whatever code was actually created.
                codigoNuevo = idNuevo.ToString

                'despiece lin
                condicion = "COD_DESPIECE=" & codigo.SQL_EntreComillas
                ' The last argument is a field name and value separated by a tab, overriding
                ' COD_DESPIECE in the copied rows with the new code.
                _DB.ClonarRegistros("TB_DESPIECE_ELEM", "TB_DESPIECE_ELEM", condicion, "COD_DESPIECE" & vbTab & codigoNuevo)

                Return idNuevo
            End Function

        End Class

        Partial Public Class __Docs

            Private _core As __Core
            Private _albC As __AlbC
            Private _albV As __AlbV
            ''' <summary>
            ''' Table names for sales delivery-note header, lines and another related table, held as
            ''' public fields so other code can read or set them.
            ''' </summary>
            Public TablaAlbVCab As String
            Public TablaAlbVLin As String
            Public TablaAlbVRes As String
            Private _fraV As __Fra
            Private _fraC As __Fra

            Public Sub New(core_ As __Core)
                _core = core_
            End Sub


            ''' <summary>
            ''' Checks that a document date lies within the company's FechaMinima and FechaMaxima,
            ''' bounds included. Out of range, it returns False and shows InfoMensaje with the
            ''' exceeded limit unless OmitirMensaje is set. An exception is reported and also gives
            ''' False.
            ''' </summary>
            Public Function ComprobarFecha(Fecha As Date, Optional InfoMensaje As String = "", Optional OmitirMensaje As Boolean = False) As Boolean
                Try
                    If Fecha < _core.Sistema.Empresa.FechaMinima() Then
                        If OmitirMensaje = False Then
                            MsgBox(InfoMensaje & vbCrLf & "La fecha es anterior a la fecha mínima" & vbCrLf & _core.Sistema.Empresa.FechaMinima())

                        End If
                        Return False
                    End If
                    If Fecha > _core.Sistema.Empresa.FechaMaxima() Then
                        If OmitirMensaje = False Then
                            MsgBox(InfoMensaje & vbCrLf & "La fecha es posterior a la fecha máxima" & vbCrLf & _core.Sistema.Empresa.FechaMaxima())
                        End If
                        Return False
                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try
            End Function

        End Class

    End Class
#End Region

End Class
