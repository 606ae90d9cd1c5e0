' Drives the purchase order and delivery note documents kept in TB_ALBC_CAB (header) and
' TB_ALBC_LIN (lines): opening the edit form, closing a document and cloning it under a new
' number. Before a new document's form opens for a third party, the code may generate a document
' from that party's contract instead. Cerrar is the main path. It runs the quality and incident
' screens, then either asks for confirmation or opens a line grid built from
' SqlLineasPedidoOriginal. On a partial close it calls Clonar, links the clone to the chain
' through COD_PEDIDO_ORI and loads the quantities still to arrive before closing the current
' document. COD_PEDIDO_ORI is the shared state that ties every partial receipt to the first
' document of its chain.
Imports StrExtensiones.Extensiones
Imports StrLib
Imports CalriRia.StrT.COP
Imports SL
Imports SW

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc
        Partial Friend Class AlbC

            ''' <summary>
            ''' Returns True whenever the third party requires a contract, even when no contract is
            ''' selected, the contract has no document type or the user declines; callers read that
            ''' as "handled, do not open a blank form". Returns False when no contract is required.
            ''' codPedidoGenerado is written only when generation succeeds, which is how callers
            ''' tell a generated document from an abandoned one.
            ''' </summary>
            Public Shared Function RequiereContrato(codTercero As String, Optional ByRef codPedidoGenerado As String = "") As Boolean
                If ST.Core.Empresa.Terceros.RequiereContrato(True, codTercero) Then
                    Dim idContrato As Integer = ST.Core.Empresa.Contratos.SeleccionarContratoVigente(codTercero, True)
                    ' An id of 0 or less means no current contract was chosen; nothing is
                    ' generated, but True is still returned below.
                    If idContrato > 0 Then
                        Dim queGenerar = ST.Core.Empresa.Contratos.DocumentoAGenerar(idContrato)
                        If queGenerar = "" Then
                            MsgBox("El contrato " & idContrato & " no tiene documento asociado")
                        Else
                            ' empezar por una entrada.
                            If MsgBox("Se va a generar un '" & queGenerar & "' basado en el contrato seleccionado", vbYesNo) = vbYes Then
                                Dim codPedidoG As String = ""
                                ' Only the first letter of the document type is tested: "P"
                                ' generates an order, "A" or "F" a delivery note. Any other letter
                                ' leaves codPedidoG empty and ends in the error message. The
                                ' string is known to be non-empty here, so Substring cannot fail.
                                Select Case queGenerar.Substring(0, 1)
                                    Case "P" ''  "Pedidos compra"
                                        codPedidoG = ST.Core.Empresa.Contratos.GenerarPedido(idContrato)
                                    Case "A", "F" ''  "Albaranes compra", "Materia prima"
                                        codPedidoG = ST.Core.Empresa.Contratos.GenerarAlbaran(idContrato)
                                End Select
                                If codPedidoG <> "" Then
                                    codPedidoGenerado = codPedidoG
                                    ' Re-enters PantallaEditar with a non-empty code, so the
                                    ' contract check there is skipped and the generated document
                                    ' opens directly.
                                    PantallaEditar(codPedidoG, False)
                                Else
                                    MsgBox("Error generando el " & queGenerar)
                                End If
                            End If
                        End If
                    End If
                    Return True
                End If
            End Function

            Public Shared Function PantallaNuevo(Optional CodTercero As String = "") As Boolean
                Try
                    ' When the permission is denied or an exception occurs, the function ends
                    ' without a Return and yields False. The empty code makes PantallaEditar treat
                    ' the form as a new document.
                    If ST.Core.Permisos.TienePermisos(ST.Core.Identificacion.Perfil, "ALBC_NUEVO", True) Then
                        Return PantallaEditar("", False, CodTercero)
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
            End Function
            ''' <summary>
            ''' Opens the modal edit form and returns True once it closes. The result is False when
            ''' permission is denied, on an exception or when a contract-driven generation produced
            ''' nothing.
            ''' </summary>
            Public Shared Function PantallaEditar(CodPedido As String, Optional EsBackup As Boolean = False, Optional CodTercero As String = "", Optional preparar As Boolean = False) As Boolean
                Try
                    If ST.Core.Permisos.TienePermisos(ST.Core.Identificacion.Perfil, "ALBC_LISTA", True) Then
                        ' Only a new document with a known third party goes through the contract
                        ' check. If a contract is required, the blank form is never shown: the
                        ' result is False when nothing was generated and True when
                        ' RequiereContrato already opened the generated document.
                        If CodPedido = "" AndAlso CodTercero <> "" Then
                            Dim codPedidoG = ""
                            If RequiereContrato(CodTercero, codPedidoG) Then
                                If codPedidoG = "" Then
                                    Return False
                                End If
                                Return True
                            End If
                        End If
                        ' The form's fields are set before ShowDialog because the modal form reads
                        ' them while loading; preparar travels as _PrepararPedido.
                        Dim frm As New FAlbCEditar
                        frm._CodigoPedido = CodPedido
                        frm._EsBackup = EsBackup
                        frm.TTercero.Text = CodTercero
                        frm._PrepararPedido = preparar
                        frm.ShowDialog()
                        Return True
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Builds, but does not run, the SELECT used by the closing grid. The non-detailed
            ''' version returns one row per line of the chain's first document, with totals over the
            ''' whole chain. The detailed version returns every line of every document in the chain.
            ''' </summary>
            Public Shared Function SqlLineasPedidoOriginal(codPedido As String, Optional detallado As Boolean = False) As String
                Dim sql As String
                Dim codPedidoO As String

                ' TENEMOS DOS FORMAS:
                ' 1.- El pedido actual tiene el campo COD_PEDIDO_ORI informado, luego cogeremos este para dar el DETALLADO
                ' 2.- El pedido actual no es ni sucesivo ni anterior, es decir no hay ningún pedido original, en este caso mostramos un resumen 
                ' 2.1.- El RESUMEN es un resumen de TODOS los albaranes y todas las lineas del pedido original, informando la cantidad pedida y la cantidad del reparto-cierre 
                '       para que el usuario indique en cada linea la cantidad recibida
                ' 2.2.- En el DETALLADO son las mismas lineas con el mismo codigo de articulo (pedido de origen), pero todos los pedidos detallados y todas las lineas,mostrando tambien 
                ' los parciales de las recepciones PARCIALES
                ' El número de lineas en el DETALLADO será múltiplo del RESUMEN

                If detallado Then
                    ' COD_PEDIDO_ORI
                    codPedidoO = DimeValorCampo(codPedido, "COD_PEDIDO_ORI")
                    ' A document with no COD_PEDIDO_ORI is itself the head of its chain, so its
                    ' own code becomes the chain key.
                    If codPedidoO = "" Then codPedidoO = codPedido

                    sql = "SELECT L.NUM_Linea Linea,L.Cod_Articulo CodArticulo,L.Concepto,C.COD_PEDIDO,C.Fecha_Entrega FechaEntrega,C.FECHA_CIERRE FechaCierre,NULLIF(L.UD_INI,0) UdPedido,NULLIF(L.KG_INI,0) kgPedido"
                    sql += ",NULLIF(L.UD_REAL,0) UdAlbaran,NULLIF(L.KG_REAL,0) kgAlbaran"

                    sql += " FROM TB_ALBC_CAB C"
                    sql += " JOIN TB_ALBC_LIN L On L.COD_PEDIDO=C.COD_PEDIDO"
                    ' COALESCE gives the head (null COD_PEDIDO_ORI) and each of its clones
                    ' (COD_PEDIDO_ORI = head) the same key, so every document of the chain
                    ' matches. Ordering by line and then by document groups each line's partial
                    ' receipts together.
                    sql += " WHERE COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO)=" & ST.Core.dbE.SQL.PonComillas(codPedidoO)
                    sql += " ORDER BY L.NUM_LINEA,C.COD_PEDIDO"
                Else
                    ' buscar TODOS los albaranes relacionados con el pedido original del pedido actual
                    sql = "SELECT LO.NUM_Linea Linea,LO.Cod_Articulo CodArticulo,LO.Concepto,NULLIF(LO.UD_INI,0) UdPedido,NULLIF(LO.KG_INI,0) kgPedido"
                    sql += ",NULLIF(L.UD_REAL,0) UdDocActual,NULLIF(L.KG_REAL,0) kgDocActual"
                    ' Each correlated subquery sums over every document in the chain, matched on
                    ' line number and article. Example: UD_INI 100 with receipts of 40 and 35
                    ' gives UdAlbaranes 75 and UdFaltan 25. NULLIF turns a zero ordered quantity
                    ' into NULL, so its "Faltan" column is NULL instead of negative.
                    sql += ",(SELECT SUM(UD_REAL) FROM TB_ALBC_CAB CA JOIN TB_ALBC_LIN LA ON LA.COD_PEDIDO=CA.COD_PEDIDO WHERE COALESCE(CA.COD_PEDIDO_ORI,CA.COD_PEDIDO)=COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO) AND LA.NUM_LINEA=L.NUM_LINEA And LA.COD_ARTICULO=L.COD_ARTICULO) UdAlbaranes"
                    sql += ",(SELECT SUM(KG_REAL) FROM TB_ALBC_CAB CA JOIN TB_ALBC_LIN LA ON LA.COD_PEDIDO=CA.COD_PEDIDO WHERE COALESCE(CA.COD_PEDIDO_ORI,CA.COD_PEDIDO)=COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO) AND LA.NUM_LINEA=L.NUM_LINEA And LA.COD_ARTICULO=L.COD_ARTICULO) kgAlbaranes"
                    sql += ",NULLIF(LO.UD_INI,0)-(SELECT SUM(UD_REAL) FROM TB_ALBC_CAB CA JOIN TB_ALBC_LIN LA ON LA.COD_PEDIDO=CA.COD_PEDIDO WHERE COALESCE(CA.COD_PEDIDO_ORI,CA.COD_PEDIDO)=COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO) AND LA.NUM_LINEA=L.NUM_LINEA And LA.COD_ARTICULO=L.COD_ARTICULO) UdFaltan"
                    sql += ",NULLIF(LO.KG_INI,0)-(Select SUM(KG_REAL) FROM TB_ALBC_CAB CA JOIN TB_ALBC_LIN LA On LA.COD_PEDIDO=CA.COD_PEDIDO WHERE COALESCE(CA.COD_PEDIDO_ORI,CA.COD_PEDIDO)=COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO) AND LA.NUM_LINEA=L.NUM_LINEA And LA.COD_ARTICULO=L.COD_ARTICULO) kgFaltan"

                    sql += " FROM TB_ALBC_CAB C"
                    ' LO supplies the head document's lines, and so the ordered quantities. L is
                    ' left-joined so that head lines missing from the current document still
                    ' appear, with NULL current quantities.
                    sql += " JOIN TB_ALBC_LIN LO On LO.COD_PEDIDO=COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO)"
                    sql += " LEFT JOIN TB_ALBC_LIN L On L.COD_PEDIDO=C.COD_PEDIDO  And LO.NUM_LINEA=L.NUM_LINEA And LO.COD_ARTICULO=L.COD_ARTICULO"
                    sql += " WHERE C.COD_PEDIDO=" & ST.Core.dbE.SQL.PonComillas(codPedido)
                    sql += " ORDER By L.NUM_LINEA"
                End If
                Return sql
            End Function
            ''' <summary>
            ''' Cerrar un pedido y actualizar stock 
            ''' </summary>
            ''' <param name="CodPedido"></param>
            ''' <param name="preguntarSiCierro">[optional] indica si se puede o no emitir el mensaje de "se ha terminado de recepcionar el pedido?"   (valor por defecto false)</param>
            ''' <returns></returns>
            Public Shared Function Cerrar(codPedido As String, Optional ByRef preguntarSiCierro As Boolean = False, Optional NoDarMensajes As Boolean = False, Optional SacarEtiquetaResumen As Boolean = False, Optional fechaCierreDada As String = "", Optional numAlbaran As String = "", Optional Ref_SGI As Integer = 0, Optional cierreParcial As Boolean = False) As Boolean
                ' Returns True if the document is already closed or the close succeeds. Returns
                ' False for an empty code, when the user answers No or cancels the grid, when
                ' cloning fails or when the close is refused. After an exception the result is
                ' also False.
                Try
                    ' comprobar si esta cerrado
                    Dim fechaCierre As Date
                    ' An empty code stops here, before any lookup.
                    If codPedido = "" Then Return False
                    If ST.Core.Empresa.Docs.AlbC.EstaCerrado(codPedido, fechaCierre, False) Then
                        If Not NoDarMensajes Then Util.DarMensaje("Ya estaba cerrado " & Format(fechaCierre, "d"))
                        Return True
                    End If

                    ' Documents of type "D" skip the quality and incident screens. Every other
                    ' type, including NULL, shows them unless NoDarMensajes is set.
                    Dim tipo As String = ST.Core.Empresa.Docs.AlbC.ValorCampo_s(codPedido, "TIPO", False)
                    Select Case tipo
                        Case "D" ' Devoluciones
                        Case Else 'S / "" (NULL) tratamos a los albaranes
                            If Not NoDarMensajes Then

                                ' Each of the two quality screens depends on its own configuration
                                ' parameter, so either, both or neither may appear.
                                If A_Boolean(ST.Core.ParametroConfiguracion("AlbCMostrarFichaCalD")) Then MostrarFichaCalidad(codPedido, False)
                                ' mostrar las fichas de calidad WIP
                                If A_Boolean(ST.Core.ParametroConfiguracion("AlbCMostrarFichaCal")) Then
                                    Datos.FichasCalidad.MostrarPantallaCalidadAlbC(codPedido)
                                End If


                                ' This screen runs before the close decision, so a document closed
                                ' from here has already been through incident registration.
                                ST.Core.Empresa.Produccion.Incidencias.WinPantallaRegistrarIncidenciasObligatorias(codPedido, "S")
                            End If
                    End Select

                    ' si el pedido-albarán es sucesivo 
                    If Not cierreParcial AndAlso A_Boolean(ST.Core.ParametroConfiguracion("AlbCNoCerrarParcial")) Then
                        If preguntarSiCierro And Not NoDarMensajes Then
                            If MsgBox("¿Se ha terminado de recepcionar el pedido TOTALMENTE?" & vbCrLf & "Pulse NO en caso de que queden más conceptos que recepcionar", vbYesNo) = vbNo Then
                                Return False
                            End If
                        End If
                    Else
                        ' cierre parcial 
                        If True Then
                            ' buscar las lineas del pedido y presentar un formulario para ir poniendo las unidades recibidas reales
                            Dim sql As String

                            sql = SqlLineasPedidoOriginal(codPedido)
                            Dim frm As New CalriRia.XF_DocCerrar(ST.Core, sql, False)
                            ' Cancelling the grid returns False without closing. OK with no
                            ' partial close falls through to a normal close.
                            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                If frm.EsCierreParcial Then
                                    ' The chain key is worked out as in SqlLineasPedidoOriginal,
                                    ' so the clone joins the same chain instead of starting one
                                    ' under the current document.
                                    Dim codPedidoOrigen = DimeValorCampo(codPedido, "COD_PEDIDO_ORI")
                                    If codPedidoOrigen = "" Then codPedidoOrigen = codPedido
                                    ' Clonar clears COD_PEDIDO_ORI on the copy, so the link to the
                                    ' chain must be written afterwards. An empty result aborts
                                    ' before the current document is changed.
                                    Dim codPedidoNuevo = Clonar(codPedido)
                                    If codPedidoNuevo = "" Then Return False
                                    sql = "UPDATE TB_ALBC_CAB Set COD_PEDIDO_ORI=" & ST.Core.dbE.SQL.PonComillas(codPedidoOrigen)
                                    sql &= " WHERE COD_PEDIDO=" & ST.Core.dbE.SQL.PonComillas(codPedidoNuevo)
                                    Sesion.Db.EjecutarSql(sql, False)

                                    ' The current document's planned quantities are set to what
                                    ' actually arrived, so it closes showing only the received
                                    ' amounts.
                                    sql = "UPDATE TB_ALBC_LIN Set UDS=UD_REAL,KGS=KG_REAL"
                                    sql &= " WHERE COD_PEDIDO=" & ST.Core.dbE.SQL.PonComillas(codPedido)
                                    Sesion.Db.EjecutarSql(sql, False)


                                    ' insertar n lineas en el nuevo pedido con la recepcion de las unidades y kg recibidas
                                    If frm.dtLineas IsNot Nothing Then
                                        ' The grid's first two columns hold the line number and
                                        ' article, and its last two the units and kg typed by the
                                        ' user for the new document. Negative entries are clamped
                                        ' to zero. Lines absent from the grid keep the UDS/KGS
                                        ' that Clonar copied. The clone's lines match by NUM_LINEA
                                        ' and COD_ARTICULO because Clonar copies them with only
                                        ' the code changed.
                                        Dim numColumnas As Integer = frm.dtLineas.Columns.Count
                                        For Each dr As DataRow In frm.dtLineas.Rows
                                            Dim linea = A_Integer_O(dr(0))
                                            Dim codArticulo = dr(1).ToString
                                            Dim udReales = A_Double_O(dr(numColumnas - 2))
                                            Dim kgReales = A_Double_O(dr(numColumnas - 1))
                                            If udReales < 0.0 Then udReales = 0.0
                                            If kgReales < 0.0 Then kgReales = 0.0
                                            sql = "UPDATE TB_ALBC_LIN Set"
                                            sql &= " UDS=" & Sesion.Db.SQL.A_Numero(udReales)
                                            sql &= ",KGS=" & Sesion.Db.SQL.A_Numero(kgReales)
                                            sql &= " WHERE COD_PEDIDO=" & ST.Core.dbE.SQL.PonComillas(codPedidoNuevo)
                                            sql &= " And NUM_LINEA=" & linea.ToString
                                            sql &= " And COD_ARTICULO=" & Sesion.Db.SQL.PonComillas(codArticulo)
                                            Sesion.Db.EjecutarSql(sql, False)
                                        Next
                                    End If

                                    ' mostrar el nuevo pedido
                                    PedC.PantallaEditar(codPedidoNuevo, False)
                                End If
                            Else
                                Return False
                            End If
                        End If
                    End If

                    ' The close itself happens here, after any clone was created. Recalculation
                    ' and the optional summary label run only when the close succeeds.
                    If ST.Core.Empresa.Docs.AlbC.Cerrar(codPedido, NoDarMensajes, fechaCierreDada, numAlbaran, Ref_SGI) Then
                        ST.Core.Empresa.Docs.AlbC.Calcular(codPedido, 0, 0, False)

                        If SacarEtiquetaResumen Then
                            EtiquetaResumenRecepcion(codPedido)
                        End If
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Sums KG_REAL over every line of one document. When no row comes back or an exception
            ''' is shown, the function ends without a Return and yields 0.
            ''' </summary>
            Public Function DimeKgRecibidos(CodPedido As String) As Double
                Try
                    Dim sql As String = "SELECT SUM(KG_REAL) FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim vtr() As Object = Sesion.Db.DimeValorCampos(sql)
                    If vtr IsNot Nothing Then
                        Return Sesion.Db.A_Double(vtr(0))
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
            End Function
            ''' <summary>
            ''' Permite clonar mas de una vez indicando un periodo para las fechas
            ''' </summary>
            ''' <param name="CodPedido"></param>
            ''' <returns></returns>
            Public Shared Function ClonarVarios(CodPedido As String) As Boolean
                Try
                    Dim fcp As New FClonarFechasPeriodo
                    fcp.ShowDialog()
                    ' Nothing converts to False for a Boolean result, so cancelling the dialog
                    ' returns False.
                    If fcp.Cancelado Then Return Nothing
                    Dim FLog As New FListaMensajes
                    ' OLE Automation dates count days, so each step of 1 below is one calendar
                    ' day.
                    Dim desde = fcp.Desde.ToOADate()
                    Dim hasta = fcp.Hasta.ToOADate()
                    ' Clones once per day, starting at Desde and continuing while the value does
                    ' not pass Hasta. Example: three consecutive days with equal times produce
                    ' three clones.
                    For fecha As Double = desde To hasta
                        Dim dtFecha = Date.FromOADate(fecha)
                        ' Passing FLog sends "not found" and copy errors to the list shown at the
                        ' end, instead of one message box per day.
                        Clonar(CodPedido, dtFecha, FLog)
                    Next
                    FLog.ShowDialog()
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                End Try
            End Function
            ''' <summary>
            ''' Returns the new document code, or "" on any failure. The 1900 default for NuevaFecha
            ''' is below the 1990 threshold used further down, which is what makes the user be asked
            ''' for a delivery date.
            ''' </summary>
            Public Shared Function Clonar(CodPedido As String, Optional NuevaFecha As Date = #1/1/1900#, Optional ByRef FLog As FListaMensajes = Nothing, Optional nuevoNumero As Long = 0) As String
                Try
                    Dim NuevoCodPedido, serie, ejercicio As String

                    Dim sql, where As String, vtr() As Object
                    where = "COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedido)
                    sql = "SELECT SERIE,EJERCICIO,FECHA_ENTREGA,IdContrato FROM TB_ALBC_CAB WHERE " & where
                    vtr = Sesion.Db.DimeValorCampos(sql)
                    If vtr Is Nothing Then
                        Dim msg = "***  Pedido/albarán no encontrado " & CodPedido
                        If FLog Is Nothing Then
                            MsgBox(msg)
                        Else
                            FLog.NuevaLinea(msg)
                        End If
                        Return ""
                    End If
                    serie = vtr(0).ToString
                    ejercicio = vtr(1).ToString
                    ' The year used for numbering and for the new code is the current year,
                    ' whatever the source document's year.
                    ejercicio = Format(Now, "yyyy")

                    Dim idContrato As Integer = A_Integer_O(vtr(3))
                    ' Documents created from a contract are refused and must be regenerated from
                    ' the contract. This check shows a message box even when FLog is given.
                    If idContrato <> 0 Then
                        MsgBox("Este documento no se puede clonar, ya que se realizó desde un contrato. Genere el nuevo documento desde el contrato")
                        Return ""
                    End If

                    Dim numero As Long
                    Dim dt As DataTable
                    ' sin fecha de entrega 
                    If NuevaFecha.Year < 1990 Then
                        Dim ent As String = ""
                        ' The typed text is converted with CDate, so the accepted date format
                        ' follows the current culture. Cancelling returns "" and copies nothing.
                        If Util.StrInputBox("FECHA DE ENTREGA", ent, False, True, "", False, False, False, False) Then
                            NuevaFecha = CDate(ent)
                        Else
                            Util.DarMensaje("Proceso cancelado")
                            Return ""
                        End If
                    End If

                    ' An explicit nuevoNumero bypasses the series counter; 0 or less asks
                    ' SiguienteNumero for the next one.
                    If nuevoNumero > 0 Then
                        numero = nuevoNumero
                    Else
                        numero = ST.Core.Empresa.Docs.AlbC.SiguienteNumero(ST.Core.Sistema.Empresa.Codigo, ST.Core.Sistema.Empresa.Delegacion, ejercicio, serie)
                    End If

                    ' The code joins company, delegation, year, series and number with "~". The
                    ' number is padded to five digits, so 42 becomes "00042"; larger numbers keep
                    ' all their digits.
                    NuevoCodPedido = ST.Core.Sistema.Empresa.Codigo & "~" & ST.Core.Sistema.Empresa.Delegacion & "~" & ejercicio & "~" & serie & "~" & Format(numero, "00000")

                    sql = "SELECT * FROM TB_ALBC_CAB WHERE " & where
                    dt = Sesion.Db.DataTable(sql, Nothing, "Table", False)
                    ' The header is read again only to confirm it still exists before copying.
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        If FLog Is Nothing Then
                            Util.MostrarError(New Exception("Error CLONANDO"), "")
                        Else
                            FLog.NuevaLinea("Error CLONANDO")
                        End If
                        Return ""
                    End If


                    ' The override list alternates column name and value, separated by tabs. The
                    ' copied header gets the new code and number, today as order date, the chosen
                    ' delivery date and a NULL REF_TERCERO.
                    Sesion.Db.ClonarRegistros("TB_ALBC_CAB", "TB_ALBC_CAB", where, "COD_PEDIDO" & vbTab & NuevoCodPedido & vbTab &
                        "NUMERO" & vbTab & numero &
                        vbTab & "FECHA_PEDIDO" & vbTab & Format(Now, "d") &
                        vbTab & "FECHA_ENTREGA" & vbTab & Format(NuevaFecha, "d") &
                        vbTab & "REF_TERCERO" & vbTab & "NULL", "")

                    ' Lines are copied with only COD_PEDIDO changed, so line numbers and articles
                    ' stay identical to the source.
                    Sesion.Db.ClonarRegistros("TB_ALBC_LIN", "TB_ALBC_LIN", where, "COD_PEDIDO" & vbTab & NuevoCodPedido, "")

                    ' ponerlo como que no se ha modificado nada 
                    sql = "UPDATE TB_ALBC_CAB Set"
                    ' Resets the copy as not yet processed: it is open again, and its references,
                    ' costing, export, approval, cancellation, lot, check and e-mail fields are
                    ' cleared.
                    sql &= " FECHA_CIERRE=NULL"
                    sql &= ",REF_TERCERO=NULL, REF_ORIGEN=NULL, PROV_ORIGEN=NULL,IdContrato=NULL"
                    ' The copy is recorded as ordered by the current user, whose value is quoted
                    ' for the SQL.
                    sql &= ",PEDIDO_POR=" & ST.Usuario.SQL_EntreComillas("'")
                    sql &= ",CENTRO_COSTE=NULL, CENTRO_COSTE2=NULL, CENTRO_COSTE3=NULL"
                    sql &= ",CH_EXPORTADO=NULL"
                    sql &= ",COD_FRA=NULL,EXPEDIENTE=NULL"
                    sql &= ",ESTADO=NULL"
                    sql &= ",MODIFICADO_POR=NULL"
                    sql &= ",FECHA_ULT_MOD=NULL"
                    sql &= ",FECHA_CONFORM=NULL"
                    sql &= ",CONDICIONES=NULL"
                    sql &= ",CONFORMADO_POR=NULL"
                    sql &= ",FECHA_ANULACION=NULL"
                    sql &= ",ANULADO_POR=NULL"
                    sql &= ",FECHA_DES=NULL"
                    sql &= ",FECHA_CAD=NULL"
                    sql &= ",LOTE_DES=NULL"
                    sql &= ",LOTE_ORIGEN=NULL"
                    sql &= ",PARTIDAT=NULL"
                    sql &= ",CH_CL_TEMP=NULL"
                    sql &= ",CL_TEMP_TEXTO=NULL"
                    sql &= ",CL_TEMP_NO_APTO=NULL"
                    sql &= ",CH_CL_PH=NULL"
                    sql &= ",CL_PH_TEXTO=NULL"
                    sql &= ",CL_PH_NO_APTO=NULL"
                    sql &= ",EmailFecha=null, EmailUsuario=NULL"
                    ' These extra synchronisation columns are cleared only when the company flag
                    ' tested here is set.
                    If ST.Core.Sistema.Empresa.EsMELVAVEL Then
                        sql &= ",FechaSincroRoss=null, FechaSincroSGI=NULL, REF_SGI=NULL"
                    End If
                    ' Clearing COD_PEDIDO_ORI makes each clone start its own chain; Cerrar sets it
                    ' again afterwards when the clone is a partial receipt.
                    sql &= ",COD_PEDIDO_ORI=NULL,OBSERVACIONES=NULL"
                    sql &= " WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(NuevoCodPedido)
                    Sesion.Db.EjecutarSql(sql, False)

                    ' Initial and real quantities are zeroed, while UDS and KGS keep the copied
                    ' planned amounts.
                    Sesion.Db.EjecutarSql("UPDATE TB_ALBC_LIN Set UD_INI=0,KG_INI=0,UD_REAL=0,KG_REAL=0 WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(NuevoCodPedido), False)

                    ' ponerle los precios
                    AsignarPrecios(NuevoCodPedido, FLog)

                    ' A success line is logged only in batch mode; a single clone reports nothing
                    ' here.
                    If FLog IsNot Nothing Then
                        FLog.NuevaLinea("Grabado " & NuevoCodPedido)
                    End If
                    ' recalcular el peso del pedido según los articulos  /cajas /kgs/udsRead   /   /fechas de recepcion/fecha de entrega
                    ST.Core.Empresa.Docs.AlbC.Calcular(NuevoCodPedido, 0, 0, False)
                    Return NuevoCodPedido
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    ' Returning "" on an exception is what makes Cerrar abort its partial close.
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' me devuelve el número de linea de un articulo desde el pedido
            ''' </summary>
            ''' <param name="CodPedidoCompra"></param>
            ''' <param name="CodArt"></param>
            ''' <param name="RespKg">obtengo los Kg reales de esa linea</param>
            ''' <returns></returns>
            Public Shared Function DimeLinea(CodPedidoCompra As String, CodArt As String, Optional ByRef RespKg As Double = 0, Optional ByRef RespUd As Double = 0, Optional ByRef RespPrecioEur As Double = 0, Optional BuscarPorDescripcion As Boolean = False, Optional Descripcion As String = "") As Integer
                ' Returns the lowest matching line number, or 0 when no line matches. On 0 the
                ' ByRef outputs are left unchanged, so callers should not rely on them then.
                Try
                    Dim sql As String = "SELECT NUM_LINEA,KG_REAL,UD_REAL,PRECIO_EUR"
                    sql &= " FROM TB_ALBC_LIN"
                    sql &= " WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedidoCompra)
                    sql &= " AND COD_ARTICULO=" & Sesion.Db.SQL.PonComillas(CodArt)
                    If BuscarPorDescripcion Then
                        ' When the description filter is on, an empty Descripcion matches only
                        ' lines whose DESCRIPCION is NULL; any other text is trimmed and must
                        ' match exactly.
                        If Descripcion = "" Then
                            sql &= " AND DESCRIPCION IS NULL"
                        Else
                            sql &= " AND DESCRIPCION=" & Sesion.Db.SQL.PonComillas(Descripcion.Trim)
                        End If
                    End If
                    ' The order makes the first returned row the lowest line number when one
                    ' article appears on several lines.
                    sql &= " ORDER BY NUM_LINEA"
                    Dim vtr() As Object = Sesion.Db.DimeValorCampos(sql)
                    If vtr Is Nothing Then Return 0
                    Dim numLinea As Integer = Sesion.Db.A_Integer(vtr(0))
                    RespKg = Sesion.Db.A_Double(vtr(1))
                    RespUd = Sesion.Db.A_Double(vtr(2))
                    RespPrecioEur = Sesion.Db.A_Double(vtr(3))
                    Return numLinea
                Catch ex As Exception
                    ' After the error is shown, the function ends without a Return and yields 0,
                    ' the same as "not found".
                    Util.MostrarError(ex, "")
                End Try
            End Function

        End Class
    End Class
End Namespace
