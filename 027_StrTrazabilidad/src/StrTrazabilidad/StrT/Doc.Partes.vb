' Gathers shared entry points for several document areas: sale-price calculation for slaughter
' batch lines, opening offer, order, part-list and POS screens, part lookups and export, and
' delivery-note maintenance. In the price calculation, data flows from MV_PartidasLin and
' ELEM_RECEPCION into per-category arrays, through CalculaExpedicion, and back into MV_PartidasLin
' with a single UPDATE. Every method works through the shared _Sesion.Db connection and the
' _ST.Core context. Most methods catch exceptions, show them with MostrarError and return the
' type's default value. Looking up part fields by article first resolves the line through
' DimeLinea and then queries by that line.
Imports StrExtensiones
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports SW

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc

#Region "MatV"

        Partial Friend Class MatV


            Partial Public Class Partidas

                Partial Public Class Linea

                    ''' <summary>
                    ''' Computes and stores the sale figures of one batch line. It checks
                    ''' permission, optionally skips lines already calculated, buckets the
                    ''' expedition pieces of the line's slaughter order into category slots, hands
                    ''' them to CalculaExpedicion and writes the results. It returns True only when
                    ''' CalculaExpedicion succeeded and the UPDATE ran; YaEstaba is set only on the
                    ''' early-exit path.
                    ''' </summary>
                    Public Shared Function CalcularPrecioVenta(ByVal Id As Integer, ByVal Linea As Integer, ByVal PrecioDelantero As Double, ByVal PrecioBola As Double,
                                                       ByVal Recalcular As Boolean, ByRef FLog As FListaMensajes, Optional ByRef YaEstaba As Boolean = False) As Boolean
                        Try
                            ' Leaving here returns False and writes nothing to FLog, so callers
                            ' cannot tell a missing permission from an empty order.
                            If _ST.Core.Permisos.TienePermisos("Matanza_V_Analisis", False) = False Then Exit Function

                            ' Only when Recalcular is False are lines already calculated returned
                            ' as True untouched; with Recalcular True they are always recomputed
                            ' and overwritten.
                            If Recalcular = False Then
                                If EstaCalculadoPrecioVenta(Id, Linea) Then
                                    YaEstaba = True
                                    Return True
                                End If
                            End If

                            ' The order number is the link to the ELEM_RECEPCION pieces; zero or
                            ' negative is logged and stops the calculation.
                            Dim Orden As Integer = DimeOrdenMatanza(Id, Linea)
                            If Orden <= 0 Then
                                FLog.NuevaLinea("ID:" & Id.ToString & "-" & Linea.ToString & " No tiene un nº de matanza válido")
                                Return False
                            End If

                            ' Peso is the reference weight: it is the divisor of DesvPeso and the
                            ' threshold base for whole carcasses, so zero or negative must stop
                            ' here.
                            Dim Peso As Double = DimePeso(Id, Linea)
                            If Peso <= 0 Then
                                FLog.NuevaLinea("ID:" & Id.ToString & "-" & Linea.ToString & " No tiene peso")
                                Return False
                            End If

                            ' Rows are later read by name except for the article name, which is
                            ' read by position 1, so A.NOMBRE must stay second in this list.
                            Dim Sql As String = "SELECT P.COD_ARTICULO,A.NOMBRE,P.COD_PEDIDO_VENTA,LIN_PEDIDO,P.PESO_BRUTO-P.TARA NETO,P.NUM_BULTOS,P.PrecioVenta"
                            Sql += " FROM ELEM_RECEPCION P JOIN ARTICULOS A ON A.COD_ARTICULO=P.COD_ARTICULO"
                            Sql &= " WHERE P.ORDEN=" & Orden
                            Sql &= " AND P.Destino='Expedicion'"

                            Dim Tabla As System.Data.DataTable = _Sesion.Db.DataTable(Sql)
                            ' With no expedition rows the function returns False without logging
                            ' and without updating the line.
                            If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then Exit Try

                            ' PARTE is an in-memory column that receives the category letter of
                            ' each row; it is not written back.
                            Tabla.Columns.Add("PARTE")

                            ' Slots 0 to 4 hold the M, L, P, B and Z categories in that order (0
                            ' M, 1 P, 2 L, 3 B, 4 Z), slot 5 the total of all rows, slot 6 a copy
                            ' of the total, slot 7 is read back after CalculaExpedicion, and
                            ' Pesos(8) alone keeps the reference weight.
                            Dim Pesos(8) As Double
                            Dim Piezas(7) As Integer
                            Dim Importes(7) As Double
                            Pesos(8) = Peso

                            For Each Pieza As System.Data.DataRow In Tabla.Rows
                                Dim Pzas As Integer = _Sesion.Db.A_Integer(Pieza("NUM_BULTOS"))
                                Dim PesoNeto As Double = _Sesion.Db.A_Double(Pieza("NETO"))
                                ' A row with zero packages still counts as one piece in every slot
                                ' it reaches.
                                If Pzas = 0 Then Pzas = 1
                                Dim PrecioVenta As Double = _Sesion.Db.A_Double(Pieza("PRECIOVENTA"))
                                Dim ImporteVenta As Double = PrecioVenta * PesoNeto

                                Piezas(5) += Pzas
                                Pesos(5) += PesoNeto
                                Importes(5) += ImporteVenta

                                ' Column 1 is the article name; upper-casing makes the keyword
                                ' tests case-insensitive.
                                Dim Cad As String = Pieza(1).ToString.ToUpper
                                ' The first matching case wins, so a name containing both PISTOLA
                                ' and BOLA is classed as P, and one containing both LOMO and CANAL
                                ' as L.
                                Select Case True
                                    Case InStr(Cad, "PISTOLA") > 0
                                        Pieza("PARTE") = "P" : Piezas(1) += Pzas : Pesos(1) += PesoNeto : Importes(1) += ImporteVenta
                                    Case InStr(Cad, "BOLA") > 0
                                        Pieza("PARTE") = "B" : Piezas(3) += Pzas : Pesos(3) += PesoNeto : Importes(3) += ImporteVenta
                                    Case InStr(Cad, "LOMO") > 0
                                        Pieza("PARTE") = "L" : Piezas(2) += Pzas : Pesos(2) += PesoNeto : Importes(2) += ImporteVenta
                                    ' ESPALDA rows share category L and slot 2 with LOMO.
                                    Case InStr(Cad, "ESPALDA") > 0
                                        Pieza("PARTE") = "L" : Piezas(2) += Pzas : Pesos(2) += PesoNeto : Importes(2) += ImporteVenta
                                    Case InStr(Cad, "CANAL") > 0
                                        ' A single-piece CANAL row heavier than 80% of the
                                        ' reference counts as two pieces: with Peso 300, a 250 kg
                                        ' row exceeds 240 and adds 2 to Piezas(0). Slot 5 was
                                        ' incremented before this change, so the total keeps the
                                        ' count of 1.
                                        Pieza("PARTE") = "M" : If Pzas = 1 And PesoNeto > 0.8 * Peso Then Pzas = 2
                                        Piezas(0) += Pzas : Pesos(0) += PesoNeto : Importes(0) += ImporteVenta
                                    Case Else
                                        ' Anything not matched above goes to category Z in slot 4.
                                        Pieza("PARTE") = "Z" : Piezas(4) += Pzas : Pesos(4) += PesoNeto : Importes(4) += ImporteVenta
                                End Select
                            Next

                            ' Slot 6 starts as a copy of the totals before the arrays are passed
                            ' on.
                            Piezas(6) = Piezas(5)
                            Pesos(6) = Pesos(5)
                            Importes(6) = Importes(5)

                            Dim Obs As String = ""
                            Dim Partes As String = ""
                            Dim DesvPeso As Double = 0

                            ' Ok decides below whether the sale weight, amount, price and
                            ' shrinkage are written; the pack totals and observations are written
                            ' either way.
                            Dim Ok As Boolean = CalculaExpedicion(0, Piezas, Pesos, Importes, Partes, Obs, PrecioDelantero, PrecioBola, 2)

                            If Ok Then
                                ' Percentage deviation of the sold weight from the reference: 340
                                ' against 300 gives 13.3%, which is above 10 and prefixes Obs with
                                ' "** "; 330 gives exactly 10% and is not marked.
                                DesvPeso = 100 * (((Pesos(7) - Peso) / Peso))
                                If Math.Abs(DesvPeso) > 10 Then Obs = "** " & Obs
                            Else
                                ' A failed calculation is logged but the UPDATE still runs with
                                ' the pack figures and observation.
                                FLog.NuevaLinea("Id:" & Id.ToString & "-" & Linea.ToString & " No calculado: " & Obs)
                            End If

                            Dim DVenta As Double = 0
                            ' Passing through Format and back into the Double rounds the values to
                            ' the display formats before they are divided and stored.
                            Importes(7) = Format(Importes(7), Gl_FormatoEur)
                            Pesos(7) = Format(Pesos(7), _ST.Core.FormatoPeso)
                            ' The division is guarded, so a zero sold weight leaves the average
                            ' price at 0.
                            If Pesos(7) <> 0 Then
                                DVenta = Importes(7) / Pesos(7)
                                DVenta = Format(DVenta, Gl_FormatoPrecioEur)
                            End If

                            Dim DVentaPack As Double = 0
                            ' The pack price is the average over all expedition rows: 1200 euros
                            ' over 400 kg gives 3 euros per kg.
                            If Pesos(5) <> 0 Then
                                DVentaPack = Importes(5) / Pesos(5)
                                DVentaPack = Format(DVentaPack, Gl_FormatoPrecioEur)
                            End If

                            Sql = "UPDATE MV_PartidasLin SET"
                            Sql &= " V_PartesVendidas=" & _Sesion.Db.SQL.PonComillas(Partes.AjustaLongitud(20))
                            Sql &= ",V_ImpVentaPack=" & _Sesion.Db.SQL.A_Numero(Importes(5))
                            Sql &= ",V_PrVentaPack=" & _Sesion.Db.SQL.A_Numero(DVentaPack)
                            Sql &= ",V_PesoVentaPack=" & _Sesion.Db.SQL.A_Numero(Pesos(5))
                            Sql &= ",V_FechaCalculo=" & _Sesion.Db.SQL.A_Fecha(Now)

                            ' Truncation happens after the "** " prefix, so the marker uses three
                            ' of the 20 characters.
                            If Obs.Length > 20 Then Obs = Obs.Substring(0, 20)
                            Sql &= ",V_Obs=" & _Sesion.Db.SQL.PonComillas(Obs)

                            ' When Ok is False these four columns keep their previous values.
                            ' V_Merma is reference weight minus sold weight, e.g. 300 - 270 = 30.
                            If Ok Then
                                Sql &= ",V_PesoVenta=" & _Sesion.Db.SQL.A_Numero(Pesos(7))
                                Sql &= ",V_ImpVenta=" & _Sesion.Db.SQL.A_Numero(Importes(7))
                                Sql &= ",V_PrVenta=" & _Sesion.Db.SQL.A_Numero(DVenta)
                                Sql &= ",V_Merma=" & _Sesion.Db.SQL.A_Numero(Pesos(8) - Pesos(7))
                            End If

                            ' DesvPeso is always written and stays 0 when the calculation failed.
                            Sql &= ",V_DesvPeso=" & _Sesion.Db.SQL.A_Numero(DesvPeso)
                            Sql &= " WHERE Id=" & Id.ToString & " AND Linea=" & Linea.ToString

                            ' A failed UPDATE falls through and the function returns False even if
                            ' the calculation succeeded.
                            If _Sesion.Db.EjecutarSql(Sql) Then
                                Return Ok
                            End If

                        Catch ex As Exception
                            ' Errors are shown to the user and the function returns False.
                            Util.MostrarError(ex)
                        End Try
                    End Function

                End Class

            End Class

            Public Class Operaciones

                ''' <summary>
                ''' Returns True once the modal ear-tag form closes, and False without permission or
                ''' on error.
                ''' </summary>
                Public Shared Function PantallaRegistroOrden() As Boolean
                    Try
                        If _ST.Core.Permisos.TienePermisos("Acceso_Matanza_Vacuno") = False Then Exit Function
                        Dim FC As New FMatVCrotales
                        FC.ShowDialog()
                        Return True
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                End Function

            End Class

            Public Enum Procesos
                Crotales = 0
                Clasificacion = 1
            End Enum

        End Class

#End Region

        Public Class Ofertas

            ''' <summary>
            ''' Picks the purchase or sale offer type and shows an empty document. Nothing assigns
            ''' the result, so it returns False on every path.
            ''' </summary>
            Public Shared Function PantallaNuevo(ByVal EsCompra As Boolean, Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
                Try

                    Dim Doc As New Doc
                    If EsCompra Then
                        Doc.Tipo = TiposDocumentos.OfeC
                    Else
                        Doc.Tipo = TiposDocumentos.OfeV
                    End If

                    Doc.Mostrar(FormPadre, "", "")

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try

            End Function

            ''' <summary>
            ''' Same as PantallaNuevo but sets Id before Mostrar so the screen is tied to that
            ''' document; it also always returns False.
            ''' </summary>
            Public Shared Function PantallaEditar(ByVal EsCompra As Boolean, ByVal Id As Integer, Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
                Try

                    Dim Doc As New Doc
                    If EsCompra Then
                        Doc.Tipo = TiposDocumentos.OfeC
                    Else
                        Doc.Tipo = TiposDocumentos.OfeV
                    End If
                    Doc.Id = Id

                    Doc.Mostrar(FormPadre, "", "")

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

        End Class

        Public Class Partes

            ''' <summary>
            ''' Exports one or more parts with a file-generation template. Formato is ByRef, so a
            ''' format chosen in the prompt is returned to the caller and can be reused in the next
            ''' call without asking again.
            ''' </summary>
            Public Shared Function ExportarAArchivo(ByVal partes As String, Optional ByRef Formato As String = "") As Boolean
                Try

                    If partes = "" Then Exit Function

                    ' The configured default is only a suggestion shown in the prompt; cancelling
                    ' or clearing it ends the export with False.
                    If Formato = "" Then
                        Formato = _ST.Core.ParametroConfiguracion("FmtExportParte")
                        Formato = InputBox("Formato de exportación:", "", Formato)
                    End If

                    If Formato = "" Then Exit Function

                    Dim GA As New StrGeneradorArchivos.ClGeneradorArchivos

                    Dim Filtro As String = ""
                    ' Commas and tabs are turned into semicolons so any of the three separators
                    ' works.
                    partes = partes.Replace(",", ";")
                    partes = partes.Replace(vbTab, ";")
                    If InStr(partes, ";") > 0 Then
                        ' The leading " AND " that the helper may return is removed because this
                        ' filter is passed on alone; the length test keeps Substring(0, 5) within
                        ' range.
                        Filtro = _Sesion.Db.SQL.DimeFiltroSucesivo("C", "PARTE", partes,, False, ";")
                        If Filtro <> "" Then
                            If Filtro.Length > 4 Then
                                If Filtro.Substring(0, 5).ToUpper = " AND " Then Filtro = Filtro.Substring(5)
                            End If
                        End If
                    Else
                        ' A single part becomes a plain equality on C.PARTE.
                        Filtro = "C.PARTE=" & partes.SQL_EntreComillas("'")
                    End If

                    ' Returns True only when the template ran; otherwise a generic error is shown
                    ' and False is returned.
                    If GA.EjecutarPlantilla(_Sesion.Db, Formato, Filtro) Then Return True

                    MostrarError(New Exception("Fallo exportando a archivo"))

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Campos goes into the SELECT list as given, so it may name several columns; the
            ''' values of the TB_PARTES row come back in that order, or Nothing when there is no row
            ''' or an error.
            ''' </summary>
            Public Shared Function DimeValorCampos(ByVal Parte As String, ByVal Campos As String) As Object()
                Try

                    Dim Sql As String = "SELECT " & Campos
                    Sql &= " FROM TB_PARTES"
                    Sql &= " WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte)

                    Dim Valores() As Object
                    Valores = _Sesion.Db.DimeValorCampos(Sql)

                    If Valores Is Nothing Then Return Nothing
                    Return Valores

                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try
            End Function


            ''' <summary>
            ''' Resolves the line of the article within the part and delegates to the overload by
            ''' line; a line of 0 means not found and gives Nothing.
            ''' </summary>
            Public Shared Function DimeValorCamposL(ByVal Parte As String, ByVal CodArticulo As String, ByVal Campos As String, Optional ByVal EsPT As Boolean = False) As Object()
                Try
                    Dim Linea As Integer = DimeLinea(Parte, CodArticulo, EsPT)

                    If Linea > 0 Then Return DimeValorCamposL(Parte, Linea, Campos, EsPT)
                    Return Nothing

                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' EsPT chooses the finished-product lines table (TB_PARTES_PT) or the raw-material
            ''' lines table (TB_PARTES_MP).
            ''' </summary>
            Public Shared Function DimeValorCamposL(ByVal Parte As String, ByVal Linea As Integer, ByVal Campos As String, Optional ByVal EsPT As Boolean = False) As Object()
                Try

                    Dim Sql As String = "SELECT " & Campos
                    If EsPT Then
                        Sql &= " FROM TB_PARTES_PT"
                    Else
                        Sql &= " FROM TB_PARTES_MP"
                    End If
                    Sql &= " WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte)
                    Sql &= " AND LINEA=" & Linea.ToString

                    Dim Valores() As Object
                    Valores = _Sesion.Db.DimeValorCampos(Sql)

                    If Valores Is Nothing Then Return Nothing

                    Return Valores

                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' The article key column depends on the table: COD_CAJAS for PT lines, CODIGO for MP
            ''' lines. Returns 0 when no row matches or an error occurs, which callers treat as not
            ''' found.
            ''' </summary>
            Public Shared Function DimeLinea(ByVal Parte As String, ByVal CodArticulo As String, ByVal EsPt As Boolean) As Integer
                Try

                    Dim CodCampo As String
                    Dim Sql As String = "SELECT LINEA"
                    If EsPt Then
                        CodCampo = "COD_CAJAS"
                        Sql &= " FROM TB_PARTES_PT"
                    Else
                        CodCampo = "CODIGO"
                        Sql &= " FROM TB_PARTES_MP"
                    End If
                    Sql &= " WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte)
                    Sql &= " AND " & CodCampo & "=" & _Sesion.Db.SQL.PonComillas(CodArticulo)

                    Dim Valores() As Object
                    Valores = _Sesion.Db.DimeValorCampos(Sql)

                    If Not Valores Is Nothing Then Return _Sesion.Db.A_Integer(Valores(0))

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Without a parent the list opens maximized and modal; with a parent it opens as an
            ''' MDI child tagged PARTES_LISTA, and nothing happens if one is already loaded. The
            ''' function returns False on every path.
            ''' </summary>
            Public Shared Function MostrarPantallaLista(Optional ByVal FormPadre As System.Windows.Forms.Form = Nothing, Optional TipoParte_DFP As String = "D") As Boolean
                Try

                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TRANSFORMACION") = False Then
                        Return False
                    End If

                    If FormPadre Is Nothing Then
                        Dim F As New StrTrazabilidad.FPartes
                        F.WindowState = FormWindowState.Maximized
                        F.Tipo_DFP = TipoParte_DFP
                        F.ShowDialog()
                        Exit Function
                    Else
                        Dim KeyForm As String = "PARTES_LISTA"
                        If SW.Form.MDI.EstaCargado(FormPadre, KeyForm) = False Then
                            Dim F As New StrTrazabilidad.FPartes
                            F.WindowState = FormWindowState.Maximized
                            F.Tag = KeyForm
                            F.MdiParent = FormPadre
                            F.Tipo_DFP = TipoParte_DFP
                            F.Show()
                            Exit Function
                        End If
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
        End Class

        Public Class Pedidos

#Region "PantallasOrigen"

            ''' <summary>
            ''' Like the offer version, but the third-party code and date are passed to Mostrar to
            ''' prefill the new order. It always returns False.
            ''' </summary>
            Public Shared Function PantallaNuevo(ByVal EsCompra As Boolean,
                                                 Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing,
                                                 Optional CodTercero As String = "",
                                                 Optional Fecha As String = "") As Boolean
                Try

                    Dim Doc As New Doc
                    If EsCompra Then
                        Doc.Tipo = TiposDocumentos.PedC
                    Else
                        Doc.Tipo = TiposDocumentos.PedV
                    End If

                    Doc.Mostrar(FormPadre, CodTercero, Fecha)

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try

            End Function

            ''' <summary>
            ''' Sets Id before Mostrar to tie the order screen to that document; returns False on
            ''' every path.
            ''' </summary>
            Public Shared Function PantallaEditar(ByVal EsCompra As Boolean, ByVal Id As Integer, Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
                Try

                    Dim Doc As New Doc
                    If EsCompra Then
                        Doc.Tipo = TiposDocumentos.PedC
                    Else
                        Doc.Tipo = TiposDocumentos.PedV
                    End If
                    Doc.Id = Id

                    Doc.Mostrar(FormPadre, "", "")

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

#End Region

        End Class

        Public Class TPV

            ''' <summary>
            ''' Opens the POS form modally; the result is never set, so it is always False.
            ''' </summary>
            Public Shared Function Iniciar() As Boolean
                Try

                    Dim F As New FTpv
                    F.ShowDialog()

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
        End Class

        Partial Friend Class AlbV

            ''' <summary>
            ''' Writes the invoice code into every header row of the order. There is no Try, so
            ''' database exceptions propagate; a False from EjecutarSql is shown as an error and
            ''' returns False.
            ''' </summary>
            Public Shared Function MarcarComoFacturado(ByVal codPedido As String, ByVal codFra As String) As Boolean
                If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(codFra) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedido)) Then
                    Return True
                Else
                    MostrarError(New Exception("Error marcando el documento " & codPedido & " como facturado en la factura:" & codFra))
                End If
            End Function

            ''' <summary>
            ''' Returns True once the import form closes, False only on error.
            ''' </summary>
            Public Shared Function ImportarDeSGI() As Boolean
                Try
                    Dim F As New XF_ImportarDeSgi
                    F.ShowDialog()
                    Return True
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' campos and valores are parallel arrays applied to the header rows of the given
            ''' order.
            ''' </summary>
            Public Shared Function Actualizar(ByVal CodPedido As String, ByVal campos() As String, valores() As Object) As Boolean
                Dim Condicion As String = "COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Return _Sesion.Db.Actualizar(_ST.Core.Empresa.Docs.TablaAlbVCab, Condicion,
                                             campos, valores)
            End Function

            ''' <summary>
            ''' Shows the modification reasons table as a list; the result is never set, so it
            ''' returns False.
            ''' </summary>
            Public Shared Function DefinirMotivosModificacion() As Boolean
                Try
                    Dim F As New SW.FGrDatos
                    Dim Sql As String = "SELECT * FROM TB_ALB_MODIFICACION ORDER BY CODIGO"
                    F.MostrarLista(_Sesion.Db, Sql, "Motivos de modificación de albaranes")
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Counts the lines whose article is not a container, with a null EsEnvase treated as
            ''' 0. A note with only containers or with no lines gives 0 and returns True; any other
            ''' line gives False.
            ''' </summary>
            Public Shared Function SoloTieneEnvases(ByVal codPedido As String) As Boolean
                Dim Sql As String = "SELECT COUNT(COD_PEDIDO) FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L"
                Sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                Sql &= " WHERE L.COD_PEDIDO=" & codPedido.SQL_EntreComillas("'")
                Sql &= " AND COALESCE(A.EsEnvase,0)=0"

                Dim F As DataRow = _Sesion.Db.DimeDataRow(Sql)
                If F Is Nothing OrElse CInt(F(0)) = 0 Then
                    Return True
                End If
            End Function

            ''' <summary>
            ''' The condition uses alias C, which is the header alias inside
            ''' ReasignarPrecioVentaDetalle_C.
            ''' </summary>
            Public Shared Function ReasignarPrecioVentaDetalle(ByVal CodPedido As String) As Boolean
                Dim Condicion As String = "C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Return ReasignarPrecioVentaDetalle_C(Condicion)
            End Function

            ''' <summary>
            ''' Returns the result of EjecutarSql.
            ''' </summary>
            Public Shared Function ReasignarPrecioVentaDetalle_C(ByVal Condicion As String) As Boolean
                ' An empty condition would update every matched piece, so it is rejected with an
                ' exception.
                If Condicion = "" Then Throw New Exception("No se ha indicado la condición")

                Dim Sql As String

                ' Copies each delivery line's PRECIO_EUR into the matching pieces, matched by sale
                ' order and line number; CalcularPrecioVenta later reads this PRECIOVENTA.
                Sql = "UPDATE ELEM_RECEPCION Set PRECIOVENTA=L.PRECIO_EUR FROM ELEM_RECEPCION E "
                Sql &= " JOIN " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C On C.COD_PEDIDO=E.COD_PEDIDO_VENTA"
                Sql &= " JOIN " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L On L.COD_PEDIDO=E.COD_PEDIDO_VENTA And E.LIN_PEDIDO=L.SIGES_NMLINEA"
                Sql &= " WHERE " & Condicion

                Return _Sesion.Db.EjecutarSql(Sql)
            End Function

            ''' <summary>
            ''' Asks for the series once, then for note numbers until the number prompt is
            ''' cancelled. Each note is looked up by delegation, series, two-digit year of the
            ''' working date and number, then conformed. The result is never set, so it returns
            ''' False.
            ''' </summary>
            Public Shared Function ConformarVarios() As Boolean
                Try

                    Dim Cont = 0
                    Dim Serie As String = InputBox("SERIE de los albaranes a conformar")

                    Do
                        Dim NumDoc As String = ""
                        If StrInputBox("Nº de albarán", NumDoc,,,, False) Then
                            ' A non-numeric entry makes CInt throw; the outer Catch shows it and
                            ' the loop ends without the final count message.
                            Dim N As Integer = CInt(NumDoc)
                            ' Zero or negative numbers are ignored and the prompt repeats.
                            If N > 0 Then
                                Dim Sql As String = "SELECT COD_PEDIDO FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab
                                Sql &= " WHERE SIGES_CDDELEGA=" & "'" & _ST.Core.Sistema.Empresa.Delegacion & "'"
                                Sql &= " AND SIGES_CDSERIE=" & _Sesion.Db.SQL.PonComillas(Serie)
                                Sql &= " AND SIGES_CDEJERCI=" & "'" & Format(_ST.Core.Fecha, "yy") & "'"
                                Sql &= " AND SIGES_CDNUMERO=" & N

                                Dim Cab As DataTable = _Sesion.Db.DataTable(Sql)

                                ' A number with no matching note is skipped silently; only the
                                ' first row found is conformed.
                                If Not Cab Is Nothing AndAlso Cab.Rows.Count > 0 Then
                                    Dim CodPedido As String = Cab.Rows(0).Item(0).ToString
                                    If Conformar(CodPedido) Then
                                        Cont += 1
                                    Else
                                        MsgBox("Hubo errores conformando el documento " & CodPedido)
                                    End If
                                End If
                            End If
                        Else
                            Exit Do
                        End If
                    Loop

                    ' The count covers only notes that Conformar accepted.
                    MsgBox(Cont & " albaranes conformados")

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

        End Class

    End Class

End Namespace
