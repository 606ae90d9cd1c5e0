' Static helpers for pig slaughter (matanza porcino) handling: they open the related forms behind
' permission checks, maintain slaughter records in a table whose name the caller passes in, turn a
' record into a purchase reception element, and compute settlements (liquidaciones) held in
' TB_CABLIQ and TB_LINLIQ. Slaughter rows can have their article rewritten by weight range
' (ActualizaCodigoArticulos, also triggered from DatosMatanzaTercero). Settlement lines are
' written by NuevaLineaLiq, totalled into the header by RecalcularLiquidacion, and turned into an
' invoice by Liquidaciones.Exportar, which then marks the header exported. CalcularPrecioPrimera
' derives a reference carcass price from header amounts, weights per article and stored price
' differences, prompting for and saving any missing inputs. Most methods catch exceptions and
' report them with Util.MostrarError, so a failure yields the return type's default (False, empty,
' zero or Nothing) unless the method returns a value explicitly.
Imports StrAuth
Imports SW.WinForm
Imports StrGeneradorArchivos
Imports StrMenuDesign
Imports StrSincro
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports System.Web.Services
Imports StrMail
Imports StrOffice
Imports StrProduccion
Imports SL
Imports SW
Imports StrLib
Imports StrPrint
Imports StrDbSchema
Imports CalriRia
Imports StrTrazabilidad
Imports DevExpress.XtraBars
Imports DorraLor
Imports StrDiagram
Imports DevExpress.Utils
Imports DevExpress.XtraLayout
Imports StrExtensiones
Imports DevExpress.Pdf.Contents
Imports System.Security.Policy
Imports System.Speech
Imports PelveDor
Imports StrVNC
Imports StrModbusTcp
Imports StrVoz
Imports DevExpress.XtraGrid.Columns
Imports Libnodave_WinAC.Simatic
Imports DrameZa

Namespace StrTrazabilidad

    ''' <summary>
    ''' Holds no state of its own: every member is Shared and works through the global _ST.Core and
    ''' _Sesion.Db objects, so callers never create an instance.
    ''' </summary>
    Public Class ClMatanzaPorcino

        ''' <summary>
        ''' Opens the condemnation form for record Id with the given slaughter type; returns True
        ''' only when the dialog closes with OK, and False for any other dialog result or after an
        ''' exception.
        ''' </summary>
        Public Shared Function PantallaRegistrarDecomiso(ByVal Id As String, TipoMat As String) As Boolean

            Try

                Dim F As New FMatanzaPorcinoDecomiso(TipoMat)
                F.Id = Id
                If F.ShowDialog() = DialogResult.OK Then Return True

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try

        End Function

        ''' <summary>
        ''' Reads the configuration parameter ArticulosMatanza and splits it on semicolons, so
        ''' "P01;P02" yields two codes. Returns Nothing after a message when the parameter is empty,
        ''' and Nothing after an error; String.Split keeps empty entries, so "P01;;P02" gives three
        ''' items, one of them empty.
        ''' </summary>
        Public Shared Function ArticulosMatanza() As String()
            Try
                Dim S As String = _ST.Core.ParametroConfiguracion("ArticulosMatanza")
                If S = "" Then
                    MsgBox("No se ha definido el parámetro 'ArticulosMatanza'")
                    Return Nothing
                End If
                ' The returned array is consumed by RellenaComboArticulosMatanza, which adds one
                ' combo line per element, empty ones included.
                Return S.Split(";"c)

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Rebuilds the combo from scratch: a blank first item, then one item per configured
        ''' article made of the code passed through STR_PonEspacios(7), a space and the article
        ''' name. Returns True only when the article list was found; if the parameter is missing the
        ''' combo keeps just the blank item and the result is False.
        ''' </summary>
        Public Shared Function RellenaComboArticulosMatanza(Combo As System.Windows.Forms.ComboBox) As Boolean
            Try
                Combo.Items.Clear()
                ' The blank entry lets the user select no article; item indexes of real articles
                ' therefore start at 1.
                Combo.Items.Add("")
                Dim S() As String = ArticulosMatanza()
                If S IsNot Nothing Then
                    For Each Articulo As String In S
                        Dim Tx As String = Articulo.STR_PonEspacios(7) + " " + _ST.Core.Empresa.Articulos.DimeNombre(Articulo)
                        Combo.Items.Add(Tx)
                    Next

                    Return True
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try

        End Function

        ''' <summary>
        ''' Partidas que han entrado en matanza
        ''' </summary>
        Public Shared Function PantallaPartidas(Optional ByRef Padre As System.Windows.Forms.Form = Nothing) As Boolean
            ' Requires ACCESO_MATANZA_PORCINO. Without a parent form the screen is shown modally;
            ' with one it opens as an MDI child tagged "Partidas". Returns True once shown and
            ' False without permission. Unlike Liquidaciones.PantallaLista, it does not look for
            ' an already open child, so each call opens a new window.
            Try
                If _ST.Core.Permisos.TienePermisos("ACCESO_MATANZA_PORCINO") Then
                    Dim F As New FMatanzaPorcinoPartidas
                    If Padre Is Nothing Then
                        F.ShowDialog()
                    Else
                        ' The Tag is set before MdiParent and Show, so the child carries its label
                        ' from the moment it appears.
                        F.Tag = "Partidas"
                        F.MdiParent = Padre
                        F.Show()
                    End If

                    Return True
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try

        End Function


        ''' <summary>
        ''' Pantalla donde se planifica la matanza
        ''' </summary>
        Shared Function MostrarPantallaPlanificacion(frmPadre As System.Windows.Forms.Form) As Boolean
            ' Requires MATANZA_P_PLANIFICACION; modal when frmPadre is Nothing, otherwise an MDI
            ' child tagged "Planificacion". The function assigns no return value, so it yields
            ' False in every path and callers cannot use it to tell whether the screen opened.
            Try
                If _ST.Core.Permisos.TienePermisos("MATANZA_P_PLANIFICACION") Then
                    Dim F As New FMatanzaPorcinoPlanificacion
                    If frmPadre Is Nothing Then
                        F.ShowDialog()
                    Else
                        F.Tag = "Planificacion"
                        F.MdiParent = frmPadre
                        F.Show()
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Pantalla de clasificación manual
        ''' </summary>
        Shared Function MostrarPantallaClasificacion() As Boolean
            ' Requires MATANZA_P_CLASIFICACION and always shows the weighing form modally; no
            ' parent window is accepted, and like the planning screen it yields False in every
            ' path.
            Try
                If _ST.Core.Permisos.TienePermisos("MATANZA_P_CLASIFICACION") Then


                    Dim F As New FMatanzaPorcinoPesaje
                    F.ShowDialog()
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Same pattern as PantallaPartidas, under the same permission, but the MDI child is tagged
        ''' "ResumenMatanza" and opened maximized; modal display keeps the form's own window state.
        ''' </summary>
        Public Shared Function MostrarResumen(Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos("ACCESO_MATANZA_PORCINO") Then


                    Dim F As New FMatanzaPorcinoResumen
                    If FormPadre Is Nothing Then
                        F.ShowDialog()
                    Else
                        F.Tag = "ResumenMatanza"
                        F.MdiParent = FormPadre
                        F.WindowState = FormWindowState.Maximized
                        F.Show()
                    End If

                    Return True
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Opens the main slaughter list under ACCESO_MATANZA_PORCINO, optionally pre-filtered by a
        ''' sales order code. Returns True once shown, False without permission.
        ''' </summary>
        Public Shared Function MostrarLista(Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing, Optional CodPedidoVenta As String = "") As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos("ACCESO_MATANZA_PORCINO") Then


                    Dim F As New FMatanzaPorcino
                    ' The order code is assigned before ShowDialog or Show so it is already set
                    ' when the form loads; the default empty string means no order was chosen.
                    F.z_CodPedidoVenta = CodPedidoVenta
                    If FormPadre Is Nothing Then
                        F.ShowDialog()
                    Else
                        F.Tag = "Matanza"
                        F.MdiParent = FormPadre
                        F.Show()
                    End If

                    Return True
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Adds Numero head of a generic article for a date in TB_MATANZA_GENERICOS. It first tries
        ''' an INSERT; when that does not succeed it treats the FECHA/COD_ARTICULO pair as already
        ''' present and adds Numero to its NUMERO instead. Example: an existing row with NUMERO 5
        ''' and a call with Numero 3 ends with 8. Returns True when either statement succeeds.
        ''' </summary>
        Shared Function GenericoNuevo(ByVal Fecha As Date, ByVal Articulo As String, ByVal Numero As Integer, Optional ByRef RespPeso As Double = 0) As Boolean
            Try
                ' An empty article or a count of zero or less is refused before any database
                ' access, so RespPeso keeps the value the caller passed in.
                If Articulo = "" Or Numero <= 0 Then Return False
                ' The empty column and value lists are filled one field at a time by the
                ' ColocarCampoINSERT calls that follow.
                Dim Sql As String = "INSERT INTO TB_MATANZA_GENERICOS () VALUES ()"
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA", _Sesion.Db.SQL.A_Fecha(Fecha))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", Articulo, True)
                ' RespPeso hands the article's PESO_MEDIO back to the caller and is also written
                ' as PESO_UD; it is set even when the later fallback UPDATE is what succeeds.
                RespPeso = _Sesion.Db.A_Double(_ST.Core.Empresa.Articulos.ValorCampo(Articulo, "PESO_MEDIO"))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PESO_UD", _Sesion.Db.SQL.A_Numero(RespPeso))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUMERO", Numero.ToString)
                If _Sesion.Db.EjecutarSql(Sql) Then Return True

                ' The fallback touches only NUMERO, so an existing row keeps the PESO_UD it was
                ' created with.
                Sql = "UPDATE TB_MATANZA_GENERICOS SET NUMERO=NUMERO+" + Numero.ToString
                Sql = Sql &
                " WHERE FECHA=" + _Sesion.Db.SQL.A_Fecha(Fecha) +
                " AND COD_ARTICULO=" + _Sesion.Db.SQL.PonComillas(Articulo)
                If _Sesion.Db.EjecutarSql(Sql) Then Return True

                Return False

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Crear un nuevo registro
        ''' </summary>
        ''' <param name="TablaMat">
        ''' Tabla de matanza
        ''' </param>
        Shared Function NuevoRegistro(ByVal TablaMat As String) As Boolean
            ' Blocks every user, administrators included, when SoloVisualiza is set; otherwise
            ' opens the generic record editor over SELECT * of the given table. No return value is
            ' assigned, so the result is False in every path.
            Try
                ' A_Integer is used as a flag here: any nonzero parameter value counts as set,
                ' while zero or an empty parameter lets creation go ahead.
                If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer Then
                    Util.DarMensaje("No tiene permisos")
                    Exit Function
                End If

                Dim Sql As String
                Sql = "SELECT * FROM " + TablaMat

                Dim F As New FEdRegistro
                F.NuevoRegistro(_Sesion.Db, Sql, "Nuevo registro de matanza")

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Edita un registro
        ''' </summary>
        ''' <param name="Id">
        ''' Id del registro
        ''' </param>
        Shared Function EditarRegistro(ByVal Id As String, ByVal TablaMat As String) As Boolean
            ' Opens the generic editor on the single row ID=Id of TablaMat using layout key
            ' "StrT_MatP_Reg"; returns True only when the editor closes with OK. An empty Id
            ' returns False without opening anything.
            Try
                If Id = "" Then Exit Function
                Dim PermiteEditar As Boolean = True
                Dim PermiteBorrar As Boolean = True
                Dim PermiteNuevas As Boolean = True
                ' Administrators skip the SoloVisualiza restriction; for other users it disables
                ' editing and deleting but keeps creating new rows allowed.
                If Not _ST.Core.Sistema.EsAdministrador Then
                    If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer Then
                        PermiteEditar = False
                        PermiteBorrar = False
                        PermiteNuevas = True
                    End If
                End If

                ' The settled check runs for every user after the SoloVisualiza check, so a record
                ' with a settlement code is read-only even for administrators; the new-record flag
                ' is left as it was.
                If EstaLiquidadaLiq(Id, TablaMat) Then
                    MsgBox("El registro ya está liquidado")
                    PermiteEditar = False
                    PermiteBorrar = False
                End If

                If ClXtraEditors.PantallaEditarRegistro(_Sesion.Db,
                                          "Registro de sacrificio",
                                          "StrT_MatP_Reg",
                                          "*",
                                          TablaMat,
                                          "ID=" + _Sesion.Db.SQL.PonComillas(Id),
                                          PermiteEditar, PermiteNuevas, PermiteBorrar) = DialogResult.OK Then

                    Return True
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Borra la fila de recepción asociada, y el propio registro
        ''' </summary>        
        Shared Function BorrarRegistro(ByVal Id As String, ByVal TablaMat As String) As Boolean
            ' Deletes a slaughter record together with the production element recorded in its
            ' ID_COMPRA (the reception created by PasarARecepcion). ID_COMPRA has to be read
            ' before the row is deleted, otherwise the link would be lost. Returns True only when
            ' the DELETE succeeds; the outcome of the element deletion is not checked.
            Try
                Dim Sql As String
                Sql = "SELECT ID_COMPRA FROM " + TablaMat
                Sql = Sql + " WHERE ID=" + _Sesion.Db.SQL.PonComillas(Id)
                Dim IdCompra As String

                Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                ' When the row is not found, no element is deleted but the DELETE below still
                ' runs.
                If M IsNot Nothing Then
                    IdCompra = M(0).ToString
                    If IdCompra <> "" Then
                        _ST.Core.Empresa.ProduccionElementos.BorrarElemento(IdCompra)
                    End If
                End If

                ' The table name is concatenated into the statement, so TablaMat must be a valid
                ' table name such as the one returned by Liquidaciones.TablaMatP.
                Sql = "DELETE FROM " + TablaMat + " WHERE ID=" + _Sesion.Db.SQL.PonComillas(Id)
                If _Sesion.Db.EjecutarSql(Sql) Then
                    Return True
                Else
                    MsgBox("ERROR BORRANDO ID=" + Id)
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' A record counts as settled when its COD_LIQ is not empty, and RespCodLiq receives that
        ''' code. If the row is missing or an error occurs the result is False and RespCodLiq keeps
        ''' the caller's value.
        ''' </summary>
        Public Shared Function EstaLiquidadaLiq(ByVal Id As String, ByVal TablaMat As String, Optional ByRef RespCodLiq As String = "") As Boolean

            Try
                Dim Sql As String
                Sql = "SELECT COD_LIQ FROM " + TablaMat
                Sql = Sql + " WHERE ID=" + _Sesion.Db.SQL.PonComillas(Id)
                Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If M IsNot Nothing Then
                    RespCodLiq = M(0).ToString
                    If RespCodLiq = "" Then
                        Return False
                    Else
                        Return True
                    End If
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try

        End Function

        ''' <summary>
        ''' Resolves the purchase price of an article for a supplier. It starts from zero, reads
        ''' TIPO_PRECIO and PRECIO_COMPRA from the article, and if the supplier has a purchase
        ''' tariff asks it for the price of one unit weighing PesoNeto on Fecha. A nonzero tariff
        ''' price wins; otherwise PRECIO_COMPRA is used. Example: tariff 1.85 gives 1.85; tariff 0
        ''' with PRECIO_COMPRA 1.70 gives 1.70. Returns False with both outputs at zero when the
        ''' article row is not found.
        ''' </summary>
        Public Shared Function DimePrecioCompra(ByVal Tercero As String, ByVal CodArticulo As String, ByVal Fecha As Date,
                                                ByVal PesoNeto As Double,
                                                ByRef Precio As Double, ByRef TipoPrecio As Integer) As Boolean
            Try
                TipoPrecio = 0
                Precio = 0
                Dim R = StrT.Datos.Articulos.DimeValorCampos(CodArticulo, "TIPO_PRECIO,PRECIO_COMPRA")
                If R IsNot Nothing Then
                    ' TipoPrecio always comes from the article, even when the tariff supplies the
                    ' price; PasarARecepcion treats 1 as a per-animal price and any other value as
                    ' a per-kg price.
                    TipoPrecio = _Sesion.Db.A_Integer(R(0))

                    Dim TipoTar As String = _ST.Core.Empresa.Tarifas.DimeTarifa(True, "", Tercero)

                    If TipoTar <> "" Then
                        ' The date is passed to the tariff lookup as a short-date string formatted
                        ' with "d".
                        Dim Tarifa As Double = _ST.Core.Empresa.Tarifas.DimePrecio(True, TipoTar, CodArticulo, 1, PesoNeto, "", Format(Fecha, "d"))

                        If Tarifa <> 0 Then Precio = Tarifa
                    End If

                    If Precio = 0 Then Precio = _Sesion.Db.A_Double(R(1))

                    Return True
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try

        End Function
        ''' <summary>
        ''' Pasa el registro a recepción de compra
        ''' </summary>
        ''' <param name="Id">
        ''' Identificador de la matanza     
        ''' </param>        
        ''' <param name="TablaMat">
        ''' Tabla de matanza
        ''' </param>
        ''' <returns>
        ''' Id de la recepción
        ''' </returns>
        Public Shared Function PasarARecepcion(ByVal Id As String, ByVal TablaMat As String, Optional ByVal soloSiNoEstabaYaCreado As Boolean = False) As String
            ' Turns a slaughter row into a purchase reception element. Steps: read the row,
            ' optionally stop if ID_COMPRA is already filled, resolve the price, delete any
            ' element already keyed by this Id, build and save a new element under the same Id,
            ' then write ID_COMPRA, PRECIO_KG, PRECIO_UD and TIPO_PRECIO back to the row. Returns
            ' the reception id, or an empty string when the Id is empty, the row is missing, the
            ' record was refused, or an error occurred.
            Try
                If Id = "" Then Return ""

                Dim Sql As String
                ' The column order here fixes the M(...) indexes read below; adding or moving a
                ' column shifts every later index.
                Sql = "SELECT COD_TERCERO,PARTIDA,COD_ARTICULO,FECHA,N_ANIMAL,NETO_MODIF,TARA,RANGO,COD_RANGO,DESTINO,ID_COMPRA,LoteMatanza"
                Sql = Sql & " FROM " & TablaMat
                Sql = Sql & " WHERE ID=" + _Sesion.Db.SQL.PonComillas(Id)

                Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If M Is Nothing Then
                    MsgBox("Registro no encontrado " + Id + vbCrLf + Sql)
                    Return ""
                End If
                Dim PrecioUd As Double = 0
                Dim PrecioK As Double
                Dim TipoPrecio As Integer = 0
                Dim Tercero As String = M(0).ToString
                Dim Partida As String = M(1).ToString
                Dim CodArticulo As String = M(2).ToString
                ' A row without a valid FECHA uses the current moment both for the price lookup
                ' and for the element dates.
                Dim Fecha As Date = Now
                If IsDate(M(3)) Then Fecha = M(3)
                Dim NumeroAnimal As Integer = _Sesion.Db.A_Integer(M(4))
                Dim PesoKg As Decimal = _Sesion.Db.A_Decimal(M(5))
                Dim Tara As Decimal = _Sesion.Db.A_Decimal(M(6))
                Dim Rango As String = M(9).ToString
                Dim IdCompra As String = M(10).ToString
                Dim MatriculaOrigen As String = M(11).ToString
                ' An existing ID_COMPRA stops the process only when soloSiNoEstabaYaCreado is
                ' True; otherwise the reception is rebuilt and ID_COMPRA overwritten.
                If IdCompra <> "" Then
                    If soloSiNoEstabaYaCreado Then
                        Util.DarMensaje(Id + " ya existía !!!")
                        Return ""
                    End If
                End If

                ' The Boolean result is ignored: if the article is not found, price and TipoPrecio
                ' stay at zero and the element is saved with a zero price.
                DimePrecioCompra(Tercero, CodArticulo, Fecha, PesoKg, PrecioUd, TipoPrecio)

                Dim IdRecepcion As String
                ' With MatP_NoGrabarId set no element is created at all, yet the fixed id string
                ' below is still written to ID_COMPRA together with the prices.
                If _ST.Core.ParametroConfiguracion("MatP_NoGrabarId").A_Integer Then
                    IdRecepcion = "00000000"
                Else
                    'Borrar el elemento si preexistiera
                    Try
                        If _ST.Core.Empresa.ProduccionElementos.Existe(Id) Then
                            _ST.Core.Empresa.ProduccionElementos.BorrarElemento(Id, False, "", False, False, False, False)
                        End If
                    Catch

                    End Try
                    Dim Eq As New Elemento
                    ' The logistics object is built from the article, tare, net kilos and one
                    ' unit, and then feeds AsignarDatosBasicos.
                    Dim Log As CalriRia.__Logistica = CalriRia.__Logistica.__NuevaLogistica_CT(_ST.Core, CodArticulo, Tara, PesoKg, 1)
                    Eq.AsignarDatosBasicos(Log, "", "Matanza", "Almacen", Fecha, Fecha, Partida, Rango, "0", "", "", 0, 0, "", "", "", "", False)
                    Eq.AsignarDatosCompra(Fecha, Tercero, "", 0, PrecioUd, Partida)
                    Eq.FechaMatanza = Format(Fecha, "d")
                    Eq.NumeroMatanza = NumeroAnimal
                    Eq.Lote2Origen = MatriculaOrigen
                    ' GrabarNuevo is given the slaughter Id and the ELEM_RECEPCION category;
                    ' whatever id it returns becomes ID_COMPRA, and an empty return skips the
                    ' write-back.
                    IdRecepcion = Eq.GrabarNuevo(Id, "ELEM_RECEPCION")
                End If


                If IdRecepcion <> "" Then
                    Dim PrecioUnidad As Double
                    ' TipoPrecio 1 means the resolved price is per animal: 180 for a 100 kg animal
                    ' gives PRECIO_UD 180 and PRECIO_KG 1.8. Any other type means per kg: 1.8 for
                    ' 100 kg gives PRECIO_KG 1.8 and PRECIO_UD 180. With zero kilos and a
                    ' per-animal price, PRECIO_KG stays 0.
                    If TipoPrecio = 1 Then
                        PrecioUnidad = PrecioUd
                        If PesoKg <> 0 Then PrecioK = PrecioUd / PesoKg
                    Else
                        PrecioK = PrecioUd
                        PrecioUnidad = PesoKg * PrecioUd
                    End If
                    Sql = "UPDATE " + TablaMat
                    Sql = Sql & " SET ID_COMPRA=" + _Sesion.Db.SQL.PonComillas(IdRecepcion)
                    Sql = Sql & ",PRECIO_KG=" + _Sesion.Db.SQL.A_Numero(PrecioK)
                    Sql = Sql & ",PRECIO_UD=" + _Sesion.Db.SQL.A_Numero(PrecioUnidad)
                    Sql = Sql & ",TIPO_PRECIO=" + TipoPrecio.ToString
                    Sql = Sql & " WHERE ID=" + _Sesion.Db.SQL.PonComillas(Id)
                    ' A failed update is only reported; the reception id is still returned, so the
                    ' element can exist while the row does not point to it.
                    If _Sesion.Db.EjecutarSql(Sql) Then

                    Else
                        MsgBox("Error actualizando registro")
                    End If
                End If
                Return IdRecepcion

            Catch ex As Exception
                Util.MostrarError(ex)
                Return ""
            End Try

        End Function

        ''' <summary>
        ''' Counts the slaughter rows assigned to settlement CodLiq and sums their NETO_MODIF,
        ''' reading from the table resolved by Liquidaciones.TablaMatP. Returns the count and passes
        ''' the sum back in RespNetoModif; on error the count is 0.
        ''' </summary>
        Shared Function DimeNumeroCochinos(ByVal CodLiq As String, Optional ByRef RespNetoModif As Double = 0) As Integer
            Try
                Dim Sql As String

                Sql = "SELECT COUNT(ID),SUM(NETO_MODIF) FROM " + Liquidaciones.TablaMatP(CodLiq)
                Sql = Sql &
                " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If M IsNot Nothing Then
                    RespNetoModif = _Sesion.Db.A_Double(M(1))
                    Return _Sesion.Db.A_Integer(M(0))
                End If


            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Loads the settlement terms of a supplier from TB_TERC_MATANZA into the ByRef outputs. A
        ''' missing row shows a message and returns False with the outputs unchanged. When a
        ''' TIPO_CAMBIO_ART is configured, this call also rewrites article codes of the supplier's
        ''' slaughter rows for the batch, so calling it changes data and not only reads it.
        ''' </summary>
        Shared Function DatosMatanzaTercero(ByVal TablaMat As String,
                                            ByVal CodTercero As String, ByVal Partida As String,
                                            ByRef RespPorcRendimiento As Double, ByRef RespTipoDto As String,
                                            ByRef RespTipoPrecioCanal As String,
                                            ByRef RespTipoCambioArt As String,
                                            ByRef RespDescuentoPP As Double,
                                            ByRef RespIncrVivo As Double, ByRef RespIncrCanal As Double) As Boolean
            Try
                Dim S As String
                S = "SELECT PORC_RENDIMIENTO,TIPO_DTO,TIPO_PRECIOS_CANAL,TIPO_CAMBIO_ART,CH_DTO_PP,DTO_PP,INCR_VIVO,INCR_CANAL"
                S = S + " FROM TB_TERC_MATANZA WHERE COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(CodTercero)
                Dim M() As Object = _Sesion.Db.DimeValorCampos(S)
                If M Is Nothing Then
                    MsgBox("DEBE DEFINIR LOS DATOS DE LIQUIDACIÓN ASOCIADOS AL TERCERO" + vbCrLf + "(Menú ACTUAL)")
                    Exit Function
                End If
                RespPorcRendimiento = _Sesion.Db.A_Double(M(0))
                RespTipoDto = M(1).ToString
                RespTipoPrecioCanal = M(2).ToString
                RespTipoCambioArt = M(3).ToString
                ' The early-payment discount is passed back only when its flag CH_DTO_PP is set;
                ' otherwise the output is forced to 0 whatever DTO_PP holds.
                If _Sesion.Db.A_Boolean(M(4)) Then
                    RespDescuentoPP = _Sesion.Db.A_Double(M(5))
                Else
                    RespDescuentoPP = 0
                End If
                RespIncrVivo = _Sesion.Db.A_Double(M(6))
                RespIncrCanal = _Sesion.Db.A_Double(M(7))

                If RespTipoCambioArt <> "" Then
                    ' An empty IdMatanza means every row of this supplier and batch that matches a
                    ' weight range is considered.
                    Dim N As Integer = ActualizaCodigoArticulos(TablaMat, RespTipoCambioArt, CodTercero, Partida, "")
                    If N > 0 Then MsgBox("SE HA MODIFICADO EL ARTICULO DE " & N & " REGISTROS")
                End If

                Return True

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Recomputes NETO_MODIF for one row from its TARA and BRUTO through CalculaNetoModif.
        ''' Returns True only when the row exists and the update succeeds. This method has no Try
        ''' block, so database errors reach the caller instead of being shown here.
        ''' </summary>
        Shared Function ActualizarPesos(ByVal Id As String, ByVal TablaMat As String) As Boolean
            Dim Condicion As String = "ID=" + _Sesion.Db.SQL.PonComillas(Id)
            Dim Sql As String
            Sql = "SELECT TARA,BRUTO FROM " + TablaMat +
            " WHERE " + Condicion
            Dim R As DataRow = _Sesion.Db.DimeDataRow(Sql)
            If R IsNot Nothing Then
                Dim Tara As Double = _Sesion.Db.A_Double(R(0))
                Dim Bruto As Double = _Sesion.Db.A_Double(R(1))
                Dim NetoModif As Double = CalculaNetoModif(Tara, Bruto)
                Sql = "UPDATE " + TablaMat + " SET NETO_MODIF=" + _Sesion.Db.SQL.A_Numero(NetoModif) +
                " WHERE " + Condicion
                If _Sesion.Db.EjecutarSql(Sql) Then
                    Return True
                End If
            End If
        End Function

        ' Partiendo del peso tara y el peso bruto calcula el peso neto a aplicar
        Public Shared Function CalculaNetoModif(ByVal Tara As Double, ByVal Bruto As Double) As Double
            ' Without FormulaNetoCalculado the net weight is simply Bruto - Tara. With a formula,
            ' every capital N in it is replaced by the net weight text and every capital T by the
            ' tare text before A_Double converts the result, which is then rounded with
            ' FormatoPeso. Example: "N-T*0.1" with bruto 110 and tare 10 becomes "100-10*0.1"
            ' before conversion. The replacement is plain text, so any other N or T letters in the
            ' formula are substituted too.
            Dim Neto As Double
            Try
                Dim Fx As String = _ST.Core.ParametroConfiguracion("FormulaNetoCalculado")
                If Fx <> "" Then
                    ' SI HUBIERA ALGUNA REGLA PARAMETRIZADA
                    Neto = Bruto - Tara
                    Dim F As String = Fx
                    F = F.Replace("N", Format(Neto))
                    F = F.Replace("T", Format(Tara))
                    Dim R As Double = StrExtensiones.Extensiones.A_Double(F)
                    ' Format returns text that is converted back to Double on return, so the
                    ' FormatoPeso rounding is kept in the value.
                    Return Format(R, _ST.Core.FormatoPeso)
                Else
                    ' POR DEFECTO
                    Return Bruto - Tara
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        Shared Function ActualizaCodigoArticulos(ByVal TablaMat As String, ByVal TipoCambioArt As String,
                                                 ByVal Proveedor As String, ByVal Partida As String, ByVal IdMatanza As String) As Integer
            Try
                If _ST.Core.Permisos.TienePermisos("MATANZA_P_LIQUIDACIONES") Then


                    Dim Sql As String
                    Sql = "SELECT DESDE,HASTA,ART_ORIGEN,ART_MACHO,ART_HEMBRA FROM TB_MATANZA_CAMBIO_LIN WHERE TIPO_CAMBIO_ART=" + _Sesion.Db.SQL.PonComillas(TipoCambioArt) + " ORDER BY LINEA"
                    Dim RD As DataTable = _Sesion.Db.DataTable(Sql)
                    If RD Is Nothing OrElse RD.Rows.Count = 0 Then Exit Function
                    Dim NumModif As Integer
                    ' Lines run in LINEA order and each update is committed at once, so a row
                    ' changed by one line can be picked up again by a later line whose ART_ORIGEN
                    ' matches its new code.
                    For Each R As DataRow In RD.Rows
                        Dim Desde As Double = _Sesion.Db.A_Double(R(0))
                        Dim Hasta As Double = _Sesion.Db.A_Double(R(1))
                        Dim ArtOrigen As String = R(2).ToString
                        Dim ArtMacho As String = R(3).ToString
                        Dim ArtHembra As String = R(4).ToString
                        ' A line missing one of the two articles borrows the other; a line with
                        ' neither is reported as badly defined and skipped.
                        If ArtMacho = "" Then ArtMacho = ArtHembra
                        If ArtHembra = "" Then ArtHembra = ArtMacho
                        If ArtHembra = "" Then
                            MsgBox("TIPO DE CAMBIO DE ARTICULO MAL DEFINIDO: " + TipoCambioArt)
                            Continue For
                        End If

                        Sql = "SELECT ID,COD_ARTICULO FROM " + TablaMat
                        ' The lower bound is inclusive and the upper exclusive, and the weight is
                        ' BRUTO-TARA rather than the stored NETO_MODIF.
                        Sql = Sql & " WHERE BRUTO-TARA>=" + _Sesion.Db.SQL.A_Numero(Desde) +
                        " AND BRUTO-TARA<" + _Sesion.Db.SQL.A_Numero(Hasta)
                        If Proveedor <> "" Then
                            Sql = Sql + _Sesion.Db.SQL.DimeFiltroSucesivo(TablaMat, "COD_TERCERO", Proveedor, False)
                        End If
                        If Partida <> "" Then Sql = Sql +
                                                 " AND PARTIDA=" + _Sesion.Db.SQL.PonComillas(Partida) + " "
                        If IdMatanza <> "" Then Sql = Sql +
                                                  " AND ID=" + _Sesion.Db.SQL.PonComillas(IdMatanza)
                        If ArtOrigen <> "" Then Sql = Sql +
                                                     " AND COD_ARTICULO=" + _Sesion.Db.SQL.PonComillas(ArtOrigen)
                        Sql = Sql + " ORDER BY ID"
                        Dim RD2 As DataTable = _Sesion.Db.DataTable(Sql)
                        If RD2 Is Nothing OrElse RD2.Rows.Count = 0 Then Continue For
                        For Each R2 As DataRow In RD2.Rows
                            Dim Id As String = R2(0).ToString
                            Dim ArtActual As String = R2(1).ToString
                            Dim ArtNuevo As String = ""
                            Dim NombreArt As String = _ST.Core.Empresa.Articulos.DimeNombre(ArtActual).ToUpper
                            ' The current article's name is uppercased and compared with uppercase
                            ' literals, so the DECOMI and MACHO checks ignore letter case.
                            If InStr(NombreArt, "DECOMI") > 0 Then Continue For
                            If InStr(NombreArt, "MACHO") > 0 Then ' ARTIUCLO MACHO
                                ArtNuevo = ArtMacho
                            Else
                                ArtNuevo = ArtHembra
                            End If
                            ' Rows already on the target article are neither updated nor counted.
                            If ArtNuevo <> "" And ArtNuevo <> ArtActual Then
                                Sql = "UPDATE " + TablaMat + " SET COD_ARTICULO=" + _Sesion.Db.SQL.PonComillas(ArtNuevo) + " WHERE ID=" + _Sesion.Db.SQL.PonComillas(Id)
                                If _Sesion.Db.EjecutarSql(Sql) Then NumModif += 1
                            End If
                        Next

                    Next
                    Return NumModif
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Proposes the highest numeric COD_LIQ in TB_CABLIQ plus one and keeps prompting until the
        ''' user enters a code that does not exist yet or cancels. Example: with codes 12 and 9 the
        ''' proposal is 13; typing an existing code shows a message and proposes that code plus one.
        ''' An empty entry ends the loop and returns an empty string, as does an error.
        ''' </summary>
        Public Shared Function DimeCodigoLiquidacion() As String
            Dim Cod As String
            Try
                Cursor.Current = Cursors.WaitCursor
                Dim Sql As String
                Sql = "SELECT DISTINCT COD_LIQ FROM TB_CABLIQ ORDER BY COD_LIQ DESC"
                Dim RD As DataTable = _Sesion.Db.DataTable(Sql)

                Dim N As Integer

                If RD Is Nothing OrElse RD.Rows.Count = 0 Then
                    ' With no settlements yet N stays 0, so the first proposal is "1".
                    N = 0
                Else
                    For Each R As DataRow In RD.Rows
                        If _Sesion.Db.A_Integer(R(0)) > N Then N = _Sesion.Db.A_Integer(R(0))
                    Next
                End If
                Cod = Format(N + 1, "0")

                Do
                    ' The wait cursor is switched off around each prompt and message and restored
                    ' while the database is queried, so the user sees a normal pointer whenever
                    ' input is expected.
                    Cursor.Current = Cursors.Default
                    Cod = InputBox("Código de la liquidación", , Cod)
                    If Cod <> "" Then
                        Cursor.Current = Cursors.WaitCursor

                        If _Sesion.Db.DimeValorCampo("SELECT COD_LIQ FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(Cod)) <> "" Then
                            Cursor.Current = Cursors.Default
                            MsgBox("El código '" + Cod + "' ya existe. Elija otro.")
                            Cursor.Current = Cursors.WaitCursor
                            Cod = Format(Cod.A_Integer + 1)
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop

                Cursor.Current = Cursors.Default

            Catch ex As Exception
                Util.MostrarError(ex)
                Return ""

            End Try
            Return Cod
        End Function

        ''' <summary>
        ''' Calcula el precio de la primera y lo graba en tabla
        ''' </summary>
        Public Shared Function CalcularPrecioPrimera(ByVal CodLiq As String) As Double
            ' Computes the price of the reference (first-grade) carcass for a settlement and
            ' stores the breakdown in TB_PRECIOS_PRIMERA. Live purchase: price = (base + transport
            ' + other costs + Σ kg × difference) / total kg; e.g. base 10000, transport 200, other
            ' 100, 4000 kg of the reference article and 1000 kg at difference -0.10 give (10300 -
            ' 100) / 5000 = 2.04. Carcass purchase: price = reference price + (Σ kg × adjusted
            ' difference + other costs) / total kg. The value returned is rounded with
            ' Gl_FormatoEur.
            Try
                Dim Portes As Double
                Dim KgTotales As Double
                Dim ConcepBase As Double
                Dim KgArticRefer As Double
                Dim PrecioArticRef As Double
                Dim SumatorioKgxDif As Double
                Dim KgCanal As Double
                Dim OtrosGastos As Double
                Dim Importe As Double

                Dim Sql As String

                Dim CodArticImporteRef As String
                Dim Divisa As String = _ST.Core.MonedaEur
                Dim FechaCompra As Date
                Dim CompraVivo As Boolean
                Dim DtoBaseVivo As Double
                Sql = "SELECT ID_PAGO3,BASE_EUR,COMPRA_VIVO,DIVISA,FECHA_COMPRA,FECHA_MATANZA,TTE_BASE_EUR"
                Sql += " FROM TB_CABLIQ"
                Sql = Sql +
               " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                ' A missing header is only reported: the calculation carries on with a zero base,
                ' carcass-purchase mode and the default currency.
                If M Is Nothing Then
                    MsgBox("No encuentro la liquidacion " + CodLiq)
                Else
                    ConcepBase = _Sesion.Db.A_Double(M(1))
                    ' Only "S", in either case, marks the settlement as a live purchase.
                    If UCase(M(2).ToString) = "S" Then
                        CompraVivo = True
                    Else
                        CompraVivo = False
                    End If
                    Divisa = M(3).ToString
                    ' FECHA_COMPRA is preferred and FECHA_MATANZA used as fallback; this date
                    ' limits which witness price is picked later.
                    If IsDate(M(4)) Then
                        FechaCompra = M(4)
                    Else
                        If IsDate(M(5)) Then FechaCompra = M(5)
                    End If
                    DtoBaseVivo = _Sesion.Db.A_Double(M(6))
                End If

                ' VER SI YA ESTABA CALCULADO
                Sql = "SELECT PRECIO_PRIMERA,DIVISA FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                Dim M2() As Object = _Sesion.Db.DimeValorCampos(Sql)
                ' A stored result is either returned as it is (No) or deleted so that a fresh one
                ' can be inserted (Yes); the deletion happens before any new input is requested.
                If M2 IsNot Nothing Then
                    'YA ESTABA CALCULADO
                    Dim R = MsgBox("El precio de la primera ya estaba calculado en la liquidación '" + CodLiq + "'" + vbLf +
                                   "Precio de la primera: " + M2(0).ToString + " " + M2(1).ToString + vbCrLf +
                       "¿Desea recalcularlo?", MsgBoxStyle.YesNo)
                    If R = MsgBoxResult.Yes Then
                        If _Sesion.Db.EjecutarSql("DELETE FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)) Then

                            Util.DarMensaje("Borrando Precio 1ª")
                        End If
                    Else
                        Return _Sesion.Db.A_Double(M2(0))
                    End If
                End If

                ' The reference article is the one whose price difference is 0; without it the
                ' method stops and returns 0.
                Sql = "SELECT COD_ARTICULO FROM TB_DIFERENCIAS_PRECIOS_PRIMERA WHERE DIFERENCIA_PRECIO=0"
                Dim M1 = _Sesion.Db.DimeValorCampos(Sql)
                If M1 Is Nothing Then
                    MsgBox("Debe definir cual es el artículo de PRIMERA.")
                    Exit Function
                Else
                    CodArticImporteRef = M1(0).ToString
                End If

                ' Transport applies only to live purchases, taken from TTE_BASE_EUR when nonzero
                ' or asked for; in carcass purchases it stays 0 and the reference article's
                ' settlement price is loaded instead.
                If CompraVivo Then
                    If DtoBaseVivo <> 0 Then
                        Portes = DtoBaseVivo
                    Else
                        Portes = InputBox("Portes -EUR-:").A_Double
                    End If
                Else
                    'No compra vivo
                    PrecioArticRef = DimePrecioLiqArtEUR(CodLiq, CodArticImporteRef, Divisa)
                End If
                OtrosGastos = InputBox("Otros gastos -EUR-:").A_Double
                ' Importe enters only the live-purchase formula; in the carcass branch OtrosGastos
                ' is added directly to the weighted sum.
                Importe = ConcepBase + Portes + OtrosGastos
                ' Kilos per article come from BRUTO-TARA of the rows assigned to this settlement,
                ' in the table chosen by TablaMatP.
                Sql = "SELECT COD_ARTICULO,SUM(BRUTO-TARA) FROM " + Liquidaciones.TablaMatP(CodLiq) +
                " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq) +
            " GROUP BY COD_ARTICULO" +
    " ORDER BY COD_ARTICULO"
                Dim RD As DataTable = _Sesion.Db.DataTable(Sql)
                Dim PrecioCompra As Double
                Dim PrecioComparaArtic As Double
                If RD IsNot Nothing AndAlso RD.Rows.Count > 0 Then
                    For Each R As DataRow In RD.Rows
                        If CompraVivo Then
                            ' DimeDifPrecioPrimera asks for and stores a difference for any
                            ' article that lacks one, so this loop can open input boxes.
                            PrecioComparaArtic = DimeDifPrecioPrimera(R(0).ToString)
                        Else
                            PrecioComparaArtic = DimeDifPrecioPrimera(R(0).ToString)
                            Dim PrecioLiqEUR As Double = DimePrecioLiqArtEUR(CodLiq, R(0).ToString, Divisa)
                            ' The difference is shifted by the gap between the reference price and
                            ' this article's settlement price. Example: reference 2.00, article
                            ' price 1.85, difference -0.10 gives -0.25; with 4000 kg of reference
                            ' and 1000 kg of this article plus 50 of other costs the price is 2.00
                            ' + (-250 + 50) / 5000 = 1.96.
                            PrecioComparaArtic = PrecioComparaArtic - (PrecioArticRef - PrecioLiqEUR)
                        End If
                        KgCanal = _Sesion.Db.A_Double(R(1))
                        If R(0).ToString = CodArticImporteRef Then
                            KgArticRefer = KgCanal
                        End If
                        KgTotales = KgTotales + KgCanal

                        SumatorioKgxDif = SumatorioKgxDif + (KgCanal * PrecioComparaArtic)
                    Next
                End If

                ' Total kilos are rounded with FormatoPeso before dividing; zero kilos gives a
                ' price of 0 instead of a division.
                KgTotales = Format(KgTotales, _ST.Core.FormatoPeso).A_Double
                If KgTotales > 0 Then
                    If CompraVivo Then
                        PrecioCompra = (Importe + SumatorioKgxDif) / KgTotales
                    Else
                        PrecioCompra = PrecioArticRef + (SumatorioKgxDif + OtrosGastos) / KgTotales
                    End If
                Else
                    PrecioCompra = 0
                End If
                ' Assigning to the function name sets the return value while execution continues
                ' to fetch the witness price and save the breakdown.
                CalcularPrecioPrimera = Format(PrecioCompra, Gl_FormatoEur).A_Double

                Dim PrecioTestigo As Double
                Dim Fecha As Date = Nothing
                ' Fetches the most recent witness price of the reference article dated on or
                ' before the purchase date; Divisa is passed ByRef and is replaced by that price's
                ' currency when a row is found, so the conversion below uses the witness price's
                ' own currency.
                PrecioTestigo = DimePrecioTestigo(CodArticImporteRef, Fecha, Divisa, FechaCompra)
                If Divisa <> _ST.Core.MonedaEur Then
                    PrecioTestigo = _ST.Core.Sistema.Monedas.DimeCambio(Divisa, _ST.Core.MonedaEur, PrecioTestigo)
                End If

                ' When no witness price exists the user enters one in EUR; a positive value is
                ' stored in TB_PRECIOS_TESTIGO dated today for later calculations, anything else
                ' is recorded as 0.
                If PrecioTestigo = 0 Then
                    PrecioTestigo = InputBox("No se había definido precio testigo. Precio testigo -EUR- del artículo '" + CodArticImporteRef + "':").A_Double
                    If PrecioTestigo > 0 Then
                        Dim Sql2 =
                        "FECHA" + vbTab + _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha) + vbTab +
                        "ARTICULO_REF" + vbTab + _Sesion.Db.SQL.PonComillas(CodArticImporteRef) + vbTab +
                        "PRECIO_TESTIGO" + vbTab + _Sesion.Db.SQL.A_Numero(PrecioTestigo) + vbTab +
                        "DIVISA" + vbTab + _Sesion.Db.SQL.PonComillas(_ST.Core.MonedaEur)
                        _Sesion.Db.NuevoRegistro("TB_PRECIOS_TESTIGO", Sql2)
                    Else
                        MsgBox("Se pondrá un precio testigo = 0")
                        PrecioTestigo = 0
                    End If
                End If

                ' NuevoRegistro takes alternating field names and values separated by tabs; each
                ' amount is rounded through Format and parsed back before being written.
                Sql =
                "COD_LIQ" + vbTab + _Sesion.Db.SQL.PonComillas(CodLiq)
                Sql = Sql + vbTab + "COD_ARTIC_REFERENCIA" + vbTab + _Sesion.Db.SQL.PonComillas(CodArticImporteRef)
                Sql = Sql + vbTab + "KG_CANALES" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(KgTotales, _ST.Core.FormatoPeso)))
                Sql = Sql + vbTab + "KG_ARTIC_REFERENCIA" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(KgArticRefer, _ST.Core.FormatoPeso)))
                Sql = Sql + vbTab + "IMPORTE_BASE" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(ConcepBase, Gl_FormatoEur)))
                Sql = Sql + vbTab + "SUMATORIO_KG_X_DIF" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(SumatorioKgxDif, Gl_FormatoEur)))
                Sql = Sql + vbTab + "PORTES" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(Portes, Gl_FormatoEur)))
                Sql = Sql + vbTab + "OTROS_GASTOS" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(OtrosGastos, Gl_FormatoEur)))
                Sql = Sql + vbTab + "PRECIO_PRIMERA" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(PrecioCompra, Gl_FormatoEur)))
                Sql = Sql + vbTab + "PRECIO_TESTIGO" + vbTab + _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Format(PrecioTestigo, Gl_FormatoEur)))
                Sql = Sql + vbTab + "DIVISA" + vbTab + _Sesion.Db.SQL.PonComillas(_ST.Core.MonedaEur)
                If _Sesion.Db.NuevoRegistro("TB_PRECIOS_PRIMERA", Sql) Then
                    Util.DarMensaje("Grabado precio 1ª")
                Else
                    MsgBox("Error grabando el precio de la primera")
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns the stored price difference of an article against the reference article. When
        ''' none is stored it asks the user and saves the answer, so later calls for the same
        ''' article no longer prompt; the entered value is returned even if saving fails. Errors
        ''' return 0.
        ''' </summary>
        Private Shared Function DimeDifPrecioPrimera(ByVal CodArt As String) As Double
            Try
                Dim S = "SELECT DIFERENCIA_PRECIO FROM TB_DIFERENCIAS_PRECIOS_PRIMERA WHERE COD_ARTICULO=" + _Sesion.Db.SQL.PonComillas(CodArt)
                Dim M() As Object = _Sesion.Db.DimeValorCampos(S)

                If M Is Nothing Then
                    Dim Dif = InputBox("Diferencia de precio del artículo '" + CodArt + "' con el precio de la primera: -EUR-").A_Double
                    If _Sesion.Db.NuevoRegistro("TB_DIFERENCIAS_PRECIOS_PRIMERA",
                                             "COD_ARTICULO" + vbTab + _Sesion.Db.SQL.PonComillas(CodArt) + vbTab +
                                             "DIFERENCIA_PRECIO" + vbTab + _Sesion.Db.SQL.A_Numero(Dif)) Then
                        Util.DarMensaje("Dif. grabada.")
                    Else
                        MsgBox("No puede grabar la diferencia de precio")
                    End If
                    Return Dif
                Else
                    Return M(0).ToString.A_Double
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns the price of the article on the first matching line of the settlement, converted
        ''' from Divisa to EUR when the currencies differ. Without a line the user is asked for a
        ''' EUR per-kg carcass price, which is neither converted nor stored.
        ''' </summary>
        Private Shared Function DimePrecioLiqArtEUR(ByVal CodLiq As String, ByVal CodArticulo As String, ByVal Divisa As String) As Double
            Try
                Dim S As String = "SELECT PRECIO FROM TB_LINLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq) + " AND COD_ARTICULO=" + _Sesion.Db.SQL.PonComillas(CodArticulo)
                Dim RD As DataTable = _Sesion.Db.DataTable(S)
                Dim Precio As Double
                If RD Is Nothing OrElse RD.Rows.Count = 0 Then
                    Precio = InputBox("¿Cual fue el precio de compra (EUR) kg canal de '" + CodArticulo + "'?").A_Double
                Else
                    Dim R As DataRow = RD.Rows(0)
                    Precio = _Sesion.Db.A_Double(R(0))
                    If Divisa <> _ST.Core.MonedaEur Then
                        Precio = _ST.Core.Sistema.Monedas.DimeCambio(Divisa, _ST.Core.MonedaEur, Precio)
                    End If
                End If
                Return Precio

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Inserts one settlement line. The weight is rounded with FormatoPeso first, so KILOS and
        ''' the amount use the same figure. TipoPrecio 1 gives amount = Uds × Precio, any other type
        ''' Peso × Precio, rounded with FormatoM and passed back in RespImporte. Example: 102.456 kg
        ''' with FormatoPeso "0.00" becomes 102.46, and at 1.5 per kg with "0.00" the amount is
        ''' 153.69. The PTS and EUR columns multiply price and amount by the given factors.
        ''' </summary>
        Shared Function NuevaLineaLiq(ByVal Codigo As String, ByVal NMLinea As Integer, ByVal TipoPrecio As Integer,
                                      ByVal Uds As Integer, ByVal Peso As Double, ByVal CodArt As String,
                                      ByRef NombreArticulo As String, ByVal Precio As Double,
                                      ByVal CambioPts As Double, ByVal CambioEur As Double,
                                      ByVal FormatoM As String, Optional ByRef RespImporte As Double = 0) As Boolean
            Try
                Dim Sql As String
                Sql = "INSERT INTO TB_LINLIQ () VALUES ()"
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_LIQ", Codigo, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NMLINEA", Format(NMLinea))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UDS", _Sesion.Db.SQL.A_Numero(Uds))

                ' Format returns text that is parsed back into the Double, which is what performs
                ' the rounding.
                Peso = Format(Peso, _ST.Core.FormatoPeso)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "KILOS", _Sesion.Db.SQL.A_Numero(Peso))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArt, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", NombreArticulo, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO", _Sesion.Db.SQL.A_Numero(Precio))
                Select Case TipoPrecio
                    Case 1
                        RespImporte = Format(Uds * Precio, FormatoM).A_Double
                    Case Else
                        RespImporte = Format(Peso * Precio, FormatoM).A_Double
                End Select
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "IMPORTE", _Sesion.Db.SQL.A_Numero(RespImporte))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_PTS", _Sesion.Db.SQL.A_Numero(Precio * CambioPts))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO_EUR", _Sesion.Db.SQL.A_Numero(Precio * CambioEur))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "IMPORTE_PTS", _Sesion.Db.SQL.A_Numero(RespImporte * CambioPts))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "IMPORTE_EUR", _Sesion.Db.SQL.A_Numero(RespImporte * CambioEur))
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_PRECIO", TipoPrecio.ToString)
                If _Sesion.Db.EjecutarSql(Sql) Then
                    Return True
                Else
                    MsgBox("Error grabando línea")
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns the witness price from TB_PRECIOS_TESTIGO, optionally filtered by reference
        ''' article and by FECHA on or before FechaCalculo, taking the first row in descending date
        ''' order. Fecha, Articulo and Divisa are ByRef and are overwritten with that row's values;
        ''' with no row the result is 0 and the arguments are left unchanged.
        ''' </summary>
        Private Shared Function DimePrecioTestigo(Optional ByRef Articulo As String = "",
                                                                  Optional ByRef Fecha As Date = Nothing,
                                                                  Optional ByRef Divisa As String = "",
Optional ByRef FechaCalculo As Date = Nothing) As Double
            Try
                Dim Condicion As String = ""
                Dim Sql As String = "SELECT FECHA,ARTICULO_REF,PRECIO_TESTIGO,DIVISA FROM TB_PRECIOS_TESTIGO "

                If Articulo <> "" Then Condicion = " ARTICULO_REF=" + _Sesion.Db.SQL.PonComillas(Articulo) + " "
                ' The date filter is applied unless FechaCalculo equals the OLE Automation zero
                ' date returned by FromOADate(0).
                If FechaCalculo <> System.DateTime.FromOADate(0) Then
                    If Condicion <> "" Then Condicion += " AND "
                    Condicion += " FECHA<=" + _Sesion.Db.SQL.A_Fecha(FechaCalculo)
                End If

                If Condicion <> "" Then Sql = Sql + " WHERE " + Condicion + " "

                Sql = Sql + "ORDER BY FECHA DESC"
                Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If M IsNot Nothing Then
                    Fecha = M(0)
                    Articulo = M(1).ToString

                    Dim PrecioTestigo As Double = _Sesion.Db.A_Double(M(2))
                    Divisa = M(3).ToString
                    Return PrecioTestigo
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Recalcula la liquidación
        ''' </summary>
        ''' <param name="CodLiq">
        ''' Código de la liquidación
        ''' </param>
        Shared Function RecalcularLiquidacion(ByVal CodLiq As String) As Boolean
            ' Recalculates a settlement in three phases: read the header currency, exchange
            ' factors and percentages; recompute and save every line's amounts while summing them;
            ' then write the header totals in four separate updates and count how many succeed.
            ' Example: lines of 153.69 and 46.31 give a gross of 200; a 2% discount gives 4.00 and
            ' a base of 196; 2% withholding is 3.92 and 10% VAT 19.60, leaving 196 + 19.60 - 3.92
            ' = 211.68 pending.
            Try
                Cursor.Current = Cursors.WaitCursor

                Dim Precio As Double
                Dim Imp As Double
                Dim ImpBruto As Double = 0
                Dim ImporteBruto As Double
                Dim Dto As Double
                Dim PorcRetencion As Double = 0
                Dim PorcCuotaIva As Double = 0
                Dim Retencion As Double
                Dim CuotaIva As Double
                Dim BaseEUR As Double
                Dim BasePTS As Double
                Dim RetEUR As Double
                Dim RetPTS As Double
                Dim IvaEUR As Double
                Dim IvaPTS As Double
                Dim PEND As Double
                Dim N As Integer
                Dim CambioPts As Double
                Dim CambioEur As Double = 0
                Dim Sql As String
                Dim Divisa As String
                Dim RD As DataTable
                Dim PDto As Double
                Sql = "SELECT DIVISA,CAMBIO_PTS,CAMBIO_EUR,PORC_RETENCION,PORC_IVA,P_DTO FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                Dim FormatoImportes As String = ""
                Dim FormatoPrecios As String = ""
                Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If M Is Nothing Then
                    MsgBox("NO ENCONTRADO " + CodLiq)
                Else
                    Divisa = M(0).ToString
                    CambioPts = _Sesion.Db.A_Double(M(1))
                    CambioEur = _Sesion.Db.A_Double(M(2))
                    Dim CambioEUR000 As Double
                    ' The format returned into FormatoImportes is used below for every amount, so
                    ' all rounding follows it.
                    Dim CambioPTS000 = _ST.Core.Sistema.Monedas.DimeCambioPTS(Divisa, CambioEUR000, FormatoImportes, FormatoPrecios)
                    ' Factors stored on the header take precedence; only zero factors are replaced
                    ' by the ones returned for the currency.
                    If CambioPts = 0 Then CambioPts = CambioPTS000
                    If CambioEur = 0 Then CambioEur = CambioEUR000

                    PorcRetencion = _Sesion.Db.A_Double(M(3))
                    PorcCuotaIva = _Sesion.Db.A_Double(M(4))
                    PDto = _Sesion.Db.A_Double(M(5))
                End If

                'RECORRER LAS LINEAS PARA CALCULAR EL IMPORTE BRUTO
                Sql = "SELECT * FROM TB_LINLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                RD = _Sesion.Db.DataTable(Sql)
                ' If the header was not found, FormatoImportes stays empty, so Format applies
                ' general formatting and the percentages and factors stay zero.
                If RD IsNot Nothing AndAlso RD.Rows.Count > 0 Then
                    For Each Rw As DataRow In RD.Rows

                        Dim TipoPrecio As Integer = _Sesion.Db.A_Integer(Rw("TIPO_PRECIO"))
                        Dim Uds As Double = _Sesion.Db.A_Double(Rw("UDS"))
                        ' Kilos, fallback kilos and price are read by column position (3, 2 and
                        ' 6), so they depend on the column order of TB_LINLIQ, which matches the
                        ' field order NuevaLineaLiq inserts.
                        Dim KG As Double = _Sesion.Db.A_Double(Rw(3))
                        If KG = 0 Then
                            KG = _Sesion.Db.A_Double(Rw(2))
                        End If
                        Precio = _Sesion.Db.A_Double(Rw(6))
                        If TipoPrecio = 1 Then
                            Imp = Uds * Precio
                        Else
                            Imp = KG * Precio
                        End If
                        Imp = Format(Imp, FormatoImportes).A_Double
                        Sql = "UPDATE TB_LINLIQ SET"
                        Sql = Sql & " IMPORTE=" + _Sesion.Db.SQL.A_Numero(Imp)
                        Sql = Sql & ",PRECIO_PTS=" + _Sesion.Db.SQL.A_Numero(Precio * CambioPts)
                        Sql = Sql & ",PRECIO_EUR=" + _Sesion.Db.SQL.A_Numero(Precio * CambioEur)
                        Sql = Sql & ",IMPORTE_PTS=" + _Sesion.Db.SQL.A_Numero(Imp * CambioPts)
                        Sql = Sql & ",IMPORTE_EUR=" + _Sesion.Db.SQL.A_Numero(Imp * CambioEur)

                        ' Each line is identified by its COD_LIQ and NMLINEA; a line whose update
                        ' fails is reported and left out of the gross total.
                        Sql = Sql & " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(Rw(0).ToString) +
                        " AND NMLINEA=" + Rw(1).ToString
                        If _Sesion.Db.EjecutarSql(Sql) Then
                            ImpBruto = ImpBruto + Imp
                        Else
                            MsgBox("Error al grabar línea")
                        End If
                    Next
                End If


                '****** GRABAR CABEZERA
                N = 0
                ' The header gross is the sum of the successfully saved line amounts, rounded once
                ' more with the amount format.
                ImporteBruto = Format(ImpBruto, FormatoImportes).A_Double

                If PDto <> 0 Then
                    Dto = Format(ImporteBruto * PDto / 100, FormatoImportes).A_Double
                Else
                    Dto = 0
                End If

                Dim BaseImponible As Double
                BaseImponible = ImporteBruto - Dto

                If _Sesion.Db.EjecutarSql("UPDATE TB_CABLIQ SET IMPORTE_BRUTO=" + _Sesion.Db.SQL.A_Numero(ImporteBruto) +
                ",IMPORTE_DTO=" + _Sesion.Db.SQL.A_Numero(Dto) +
                ",IMPORTE_BASE=" + _Sesion.Db.SQL.A_Numero(BaseImponible) +
                " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)) Then
                    N = N + 1
                Else
                    MsgBox("Error grabando")
                End If

                ' Format returns text that is converted into the Double on assignment, so each
                ' header amount is rounded to the currency format.
                Retencion = Format(BaseImponible * PorcRetencion / 100, FormatoImportes)
                CuotaIva = Format(BaseImponible * PorcCuotaIva / 100, FormatoImportes)
                BasePTS = Format(BaseImponible * CambioPts, FormatoImportes)
                BaseEUR = Format(BaseImponible * CambioEur, FormatoImportes)
                RetPTS = Format(Retencion * CambioPts, FormatoImportes)
                RetEUR = Format(Retencion * CambioEur, FormatoImportes)
                IvaPTS = Format(CuotaIva * CambioPts, FormatoImportes)
                IvaEUR = Format(CuotaIva * CambioEur, FormatoImportes)
                ' The pending amount is base plus VAT minus withholding, all in the settlement
                ' currency.
                PEND = BaseImponible + CuotaIva - Retencion

                If _Sesion.Db.EjecutarSql("UPDATE TB_CABLIQ SET RETENCION =" + _Sesion.Db.SQL.A_Numero(Retencion) +
                ",CUOTA_IVA =" + _Sesion.Db.SQL.A_Numero(CuotaIva) +
                " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)) Then
                    N = N + 1
                End If

                If _Sesion.Db.EjecutarSql("UPDATE TB_CABLIQ SET BASE_PTS=" + _Sesion.Db.SQL.A_Numero(BasePTS) +
                ",BASE_EUR=" + _Sesion.Db.SQL.A_Numero(BaseEUR) +
                ",RET_PTS=" + _Sesion.Db.SQL.A_Numero(RetPTS) +
                ",RET_EUR=" + _Sesion.Db.SQL.A_Numero(RetEUR) +
                ",IVA_PTS=" + _Sesion.Db.SQL.A_Numero(IvaPTS) +
                ",IVA_EUR=" + _Sesion.Db.SQL.A_Numero(IvaEUR) +
                " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)) Then
                    N = N + 1
                End If

                If _Sesion.Db.EjecutarSql("UPDATE TB_CABLIQ SET PTE_PAGO=" + _Sesion.Db.SQL.A_Numero(PEND) +
                " WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)) Then

                    N = N + 1
                End If
                ' Only when all four header updates succeed does the method finish without
                ' prompting; otherwise the loop repeats until the user types S, and cancelling
                ' returns an empty answer that repeats it too. The function assigns no return
                ' value, so it yields False in every path.
                If N = 4 Then
                Else
                    Dim Resp As String = ""
                    Do While UCase(Resp) <> "S"
                        Resp = InputBox("Error al calcular. Modifique de nuevo la liquidación   " & N & vbCrLf +
                                        " Teclee una S para confirmar que leyó el mensaje.")
                    Loop
                End If

                Cursor.Current = Cursors.Default

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Settlement operations on TB_CABLIQ and its lines: editing, listing, exporting to an
        ''' invoice, deleting, printing, and resolving which slaughter table a settlement uses.
        ''' </summary>
        Friend Class Liquidaciones

            ''' <summary>
            ''' Requires MATANZA_P_LIQUIDACIONES. A settlement with a payment id is opened
            ''' read-only. An exported one shows a warning and stays editable only when
            ''' LiqExportPoderEditar is set or the current user is one of the two listed user names;
            ''' all other settlements are editable. Returns True once the editor is closed.
            ''' </summary>
            Public Shared Function PantallaEditar(CodLiq As String) As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos("MATANZA_P_LIQUIDACIONES") Then


                        Dim FinPago As Boolean = HayPagos(CodLiq)
                        Dim Exportada As Boolean = EstaExportada(CodLiq)
                        Dim NoPermitirCambios As Boolean
                        If FinPago Then
                            NoPermitirCambios = True
                        ElseIf Exportada Then
                            MsgBox("La liquidación ya está exportada y no debería cambiarse")
                            If _ST.Core.ParametroConfiguracion("LiqExportPoderEditar").A_Integer Then
                                NoPermitirCambios = False
                            Else
                                Select Case _ST.Usuario
                                    Case "SYSTEM", "STR"
                                        NoPermitirCambios = False
                                    Case Else
                                        NoPermitirCambios = True
                                End Select
                            End If
                        Else
                            NoPermitirCambios = False
                        End If
                        Dim F As New FLiquidacionEditar
                        F.NoPermitirCambios = NoPermitirCambios
                        F.CodLiq = CodLiq
                        F.ShowDialog()

                        Return True
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Lists all witness prices ordered by reference article and date, without any
            ''' permission check.
            ''' </summary>
            Shared Function PantallaPreciosTestigo() As Boolean
                Try
                    Dim Sql As String = "SELECT * FROM TB_PRECIOS_TESTIGO ORDER BY ARTICULO_REF,FECHA"
                    Dim F As New FGrDatos
                    F.MostrarLista(_Sesion.Db, Sql, "Precios testigo")
                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Lists the price differences of each article against the reference article, without
            ''' any permission check.
            ''' </summary>
            Shared Function PantallaDiferenciasPreciosPrimera() As Boolean
                Try
                    Dim Sql As String = "SELECT * FROM TB_DIFERENCIAS_PRECIOS_PRIMERA"
                    Dim F As New FGrDatos
                    F.MostrarLista(_Sesion.Db, Sql, "Diferencia de los precios con la canal de primera")
                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Opens the first-grade price screen modally without a parent or as an MDI child
            ''' otherwise; no tag or permission check is applied, so repeated calls open new
            ''' windows.
            ''' </summary>
            Shared Function PantallaPreciosPrimera(ByRef FormularioPadre As System.Windows.Forms.Form) As Boolean
                Try
                    Dim F As New FMatPPreciosPrimera
                    If FormularioPadre Is Nothing Then
                        F.ShowDialog()
                    Else
                        F.MdiParent = FormularioPadre
                        F.Show()
                    End If
                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Exports a settlement as one invoice: the header is saved for the supplier with the
            ''' settlement code as reference, the P_DTO discount is applied, and a single line is
            ''' added using article MatP_LiqCodArticulo with animals as units, net kilos and the
            ''' gross amount as price; the invoice is then calculated and the settlement marked
            ''' exported. Example: gross 20000 for 100 animals with MatP_CalcPrecioMedio set gives
            ''' 100 units at 200; without it, 1 unit at 20000. Returns True only when the exported
            ''' mark is written.
            ''' </summary>
            Shared Function Exportar(ByVal CodLiq As String, ByRef FLog As FListaMensajes) As Boolean
                Try
                    Dim CodArtMatanza As String = _ST.Core.ParametroConfiguracion("MatP_LiqCodArticulo")
                    ' A missing article parameter is only reported; export continues with an empty
                    ' article code.
                    If CodArtMatanza = "" Then
                        MsgBox("No se ha definido el artículo de matanza: MatP_LiqCodArticulo")
                    End If
                    Dim Sql As String
                    Sql = "SELECT * FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                    Dim RdLiq As DataTable = _Sesion.Db.DataTable(Sql)

                    If RdLiq Is Nothing OrElse RdLiq.Rows.Count = 0 Then
                        Exit Function
                    End If

                    Dim RwLiq As DataRow = RdLiq.Rows(0)

                    ' FECHA_COMPRA is cast directly, so a null value raises an exception that is
                    ' reported by the handler below and the export stops with False.
                    Dim FechaCompra As Date = RwLiq("FECHA_COMPRA")

                    Dim CodTercero As String = RwLiq("COD_TERCERO").ToString

                    Dim TipoTercero As String = StrT.Datos.Terceros.DimeTipoTercero(True, CodTercero)
                    Dim CodFra As String = RwLiq("COD_LIQ").ToString
                    Dim KgTotal As Double = 0
                    Dim NumCochinos As Decimal = DimeNumeroCochinos(CodLiq, KgTotal)

                    ' Kilos come from the sum of NETO_MODIF of the assigned rows; the header's
                    ' KG_CANAL is used only when that sum is zero.
                    If KgTotal = 0 Then KgTotal = _Sesion.Db.A_Double(RwLiq("KG_CANAL"))
                    KgTotal = Format(KgTotal, _ST.Core.FormatoPeso)

                    Dim ImpBruto As Double = _Sesion.Db.A_Double(RwLiq("IMPORTE_BRUTO"))

                    ' Zero animals is treated as one, which keeps the per-animal division below
                    ' from dividing by zero.
                    If NumCochinos = 0 Then NumCochinos = 1
                    If _ST.Core.ParametroConfiguracion("MatP_CalcPrecioMedio").A_Integer Then
                        ImpBruto = ImpBruto / NumCochinos
                    Else
                        NumCochinos = 1
                    End If

                    Dim PorcDto As Double = _Sesion.Db.A_Double(RwLiq("P_DTO"))

                    Dim ImpDto As Double = 0

                    Dim CrearPrecio As Boolean = True
                    Dim CodFac As String = StrT.Doc.Fra.GrabarCabecera(CrearPrecio, "F", FechaCompra, _ST.Core.Sistema.Empresa.Delegacion, "LQ", CodTercero, "", TipoTercero, "", 0, False, "L", CodFra, "", "", 0, "", False, "", CodFra, "", Nothing, ImpDto, False, False, "", False)

                    ' An empty code from GrabarCabecera means the invoice header was not created,
                    ' so no lines are added and the settlement stays unexported.
                    If CodFac <> "" Then
                        StrT.Doc.Fra.AplicarDescuento(True, CodFac, PorcDto)

                        Dim TablaL As String = ""
                        Dim TablaD As String = ""
                        StrT.Doc.Fra.DimeTablas(True, TablaL, TablaD, "", "")

                        Dim TipoPrecio As Integer = 1
                        StrT.Doc.Fra.NuevaLinea(True, FechaCompra, TablaL, TablaD, CodFac, TipoPrecio, 1, "", NumCochinos, KgTotal, CodArtMatanza, "", "", ImpBruto, (_ST.Core.Empresa.Moneda), 0, 0, 0, 0, "", 0, 0, ImpDto, "", Date.MinValue, Date.MinValue, True, "", "", "", False, "", "", "", "")

                        StrT.Doc.Fra.Calcular(True, CodFac, True)

                        FLog.NuevaLinea("FACTURA GRABADA " + CodFac)

                        ' The exported mark is set only after the invoice has been calculated; if
                        ' marking fails the invoice still exists and the failure is only logged.
                        Sql = "UPDATE TB_CABLIQ SET CH_EXPORTADO=1 WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)

                        If _Sesion.Db.EjecutarSql(Sql) Then
                            Return True
                        Else
                            FLog.NuevaLinea("ERROR MARCANDO LA LIQUIDACIÓN " + CodLiq + " COMO EXPORTADA")
                        End If
                    Else
                        FLog.NuevaLinea("Error grabando cabecera de factura")
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Requires MATANZA_P_LIQUIDACIONES. Without a parent the list opens modally and
            ''' maximized; with one, an already loaded MDI child tagged "Liquidaciones" is checked
            ''' through EstaCargado and a new one is created only when none is found.
            ''' </summary>
            Shared Function PantallaLista(ByRef VentanaPadre As System.Windows.Forms.Form) As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos("MATANZA_P_LIQUIDACIONES") Then


                        If VentanaPadre Is Nothing Then
                            Dim F As New FLiquidaciones
                            F.WindowState = FormWindowState.Maximized
                            F.ShowDialog()
                        Else
                            Dim MDITag As String = "Liquidaciones"
                            If Not SW.Form.MDI.EstaCargado(VentanaPadre, MDITag, True) Then

                                Dim F As New FLiquidaciones
                                F.WindowState = FormWindowState.Maximized
                                F.Tag = MDITag
                                F.MdiParent = VentanaPadre
                                F.Show()
                            End If
                        End If

                        Return True
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' A settlement counts as paid when ID_PAGO is not empty; a missing header or an error
            ''' gives False.
            ''' </summary>
            Shared Function HayPagos(ByVal CodLiq As String) As Boolean
                Try
                    Dim Sql As String = "SELECT ID_PAGO FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                    Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    If M IsNot Nothing Then
                        If M(0).ToString <> "" Then Return True
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Returns CH_EXPORTADO read as a Boolean; a missing header or an error gives False.
            ''' </summary>
            Shared Function EstaExportada(ByVal CodLiq As String) As Boolean
                Try
                    Dim Sql As String = "SELECT CH_EXPORTADO FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                    Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    If M IsNot Nothing Then
                        Return _Sesion.Db.A_Boolean(M(0))
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Resolves the slaughter table of a settlement: TipoMat on the header is looked up in
            ''' the slaughter types' "Tabla" value. A missing header, an empty type, an empty table
            ''' value or an error falls back to the company's default TablaMatanza, so callers that
            ''' build SQL on the result get a table name in every path.
            ''' </summary>
            Shared Function TablaMatP(ByVal CodLiq As String) As String
                Try
                    Dim Sql As String
                    Sql = "SELECT TipoMat FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)
                    Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    If M Is Nothing Then
                        Return _ST.Core.Empresa.MatP.TablaMatanza
                    Else
                        Dim TipoMat As String = M(0).ToString
                        Dim TablaMat As String = ""

                        If TipoMat <> "" Then TablaMat = _Sesion.Matanza.Tipos.ValorCampo_s(TipoMat, "Tabla")
                        If TablaMat = "" Then TablaMat = _ST.Core.Empresa.MatP.TablaMatanza

                        Return TablaMat
                    End If

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return _ST.Core.Empresa.MatP.TablaMatanza
                End Try
            End Function

            ''' <summary>
            ''' Requires MATANZA_P_LIQUIDACIONES and a confirmation. An exported settlement can be
            ''' deleted only by one of the two listed users after the administrator password; others
            ''' get False. The associated transport delivery note can be deleted on request. It then
            ''' unlinks batches, deletes lines, header and stored first-grade price, and unlinks
            ''' slaughter rows. The individual statement results are not checked, so True is
            ''' returned once they have run.
            ''' </summary>
            Shared Function Borrar(ByVal CodLiq As String) As Boolean
                Try

                    If _ST.Core.Permisos.TienePermisos("MATANZA_P_LIQUIDACIONES") Then
                        If MsgBox("¿Seguro que deseas borrar la liquidación '" + CodLiq + "'?", vbYesNo) <> vbYes Then Exit Function

                        Dim Sql As String


                        Dim TtE As String
                        Dim Exportado As Boolean

                        Sql = "SELECT TTE_ALBC,CH_EXPORTADO,TipoMat FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq)

                        Dim M() As Object = _Sesion.Db.DimeValorCampos(Sql)
                        If M Is Nothing Then
                            MsgBox("Liquidación no encontrada:" + CodLiq)
                            Exit Function
                        Else
                            TtE = M(0).ToString
                            Exportado = _Sesion.Db.A_Boolean(M(1))
                        End If

                        If Exportado Then
                            Select Case _ST.Usuario
                                Case "STR", "SYSTEM"
                                    If Not _ST.Core.ClaveAdministradorOK("LA LIQUIDACION ESTÁ EXPORTADA. CODIGO DE ADMINISTRADOR:", "") Then Exit Function
                                Case Else
                                    MsgBox("Sólo el usuario STR puede borrar liquidaciones exportadas")
                                    Return False
                            End Select
                        End If


                        If TtE <> "" Then
                            If MsgBox("¿Desea borrar el albarán del transporte asociado?", vbYesNo) = vbYes Then
                                StrT.Doc.AlbC.Borrar(TtE, False)
                            End If
                        End If

                        Cursor.Current = Cursors.WaitCursor
                        ' The table must be resolved before the header is deleted, because
                        ' TablaMatP reads TipoMat from TB_CABLIQ and would otherwise fall back to
                        ' the default table.
                        Dim TablaMat As String = TablaMatP(CodLiq)
                        _Sesion.Db.EjecutarSql("UPDATE TB_MAQ_PARTIDAS SET COD_LIQ=NULL WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq))
                        _Sesion.Db.EjecutarSql("DELETE FROM TB_LINLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq))
                        _Sesion.Db.EjecutarSql("DELETE FROM TB_CABLIQ WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq))
                        Util.DarMensaje("Liq. borrada")
                        Cursor.Current = Cursors.Default

                        _Sesion.Db.EjecutarSql("DELETE FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq))
                        ' Clearing COD_LIQ on the slaughter rows makes them available for a new
                        ' settlement and makes EstaLiquidadaLiq return False for them.
                        _Sesion.Db.EjecutarSql("UPDATE " + TablaMat + " SET COD_LIQ=NULL WHERE COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq))
                        Util.DarMensaje("Maq. actualizada")
                        Cursor.Current = Cursors.Default
                        Return True
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Prints the settlement with the report format from MatP_FmtLiquidacion, asking for
            ''' one when the parameter is empty; an empty answer prints nothing. The filter uses the
            ''' report alias C for the header. No return value is assigned, so the result is False
            ''' in every path.
            ''' </summary>
            Shared Function Imprimir(ByVal CodLiq As String) As Boolean
                Try
                    Dim FmtLiq As String = _ST.Core.ParametroConfiguracion("MatP_FmtLiquidacion")
                    If FmtLiq = "" Then FmtLiq = InputBox("Formato informe:" + vbCrLf + "(MatP_FmtLiquidacion)")
                    If FmtLiq <> "" Then

                        _ST.Core.Herramientas.StrInformes.ImprimirInforme(FmtLiq, "C.COD_LIQ=" + _Sesion.Db.SQL.PonComillas(CodLiq))
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Reads fields of TB_MAQ_PARTIDAS rows keyed by supplier, batch and centre.
            ''' </summary>
            Public Class Partidas

                ''' <summary>
                ''' Campo is inserted as written into the SELECT list, so it must be a column name
                ''' or expression; errors return an empty string.
                ''' </summary>
                Shared Function DimeValorCampo(ByVal Tercero As String, ByVal Partida As String, ByVal Centro As String, ByVal Campo As String) As String
                    Try
                        Dim S As String = "SELECT " + Campo + " FROM TB_MAQ_PARTIDAS"
                        S = S + " WHERE COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(Tercero)
                        S = S + " AND PARTIDA=" + _Sesion.Db.SQL.PonComillas(Partida)
                        S = S + " AND COD_CENTRO=" + _Sesion.Db.SQL.PonComillas(Centro)
                        Return _Sesion.Db.DimeValorCampo(S)

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return ""
                    End Try
                End Function

                Shared Function CodFraMaquila(ByVal Tercero As String, ByVal Partida As String, ByVal Centro As String) As String
                    Return DimeValorCampo(Tercero, Partida, Centro, "COD_FRA")
                End Function

                ''' <summary>
                ''' A batch exists when its COD_TERCERO can be read as a non-empty value for the
                ''' given key.
                ''' </summary>
                Shared Function Existe(ByVal Tercero As String, ByVal Partida As String, ByVal Centro As String) As Boolean
                    Try
                        If DimeValorCampo(Tercero, Partida, Centro, "COD_TERCERO") <> "" Then Return True Else Return False
                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                End Function

            End Class

        End Class

        ''' <summary>
        ''' Reads and prints rows of TB_MATANZA_PLANIF, addressed either by supplier, date and line
        ''' number or by supplier and batch.
        ''' </summary>
        Friend Class Planificacion
            Shared Function DimeLinea(ByVal Proveedor As String, ByVal Fecha As Date) As Integer
                Try
                    Dim S As String = "SELECT LINEA FROM TB_MATANZA_PLANIF"
                    S = S + " WHERE PROVEEDOR=" + _Sesion.Db.SQL.PonComillas(Proveedor)
                    S = S + " AND FECHA>=" + _Sesion.Db.SQL.A_Fecha(Fecha)
                    S = S + " AND FECHA<" + _Sesion.Db.SQL.A_Fecha(DateAdd(DateInterval.Day, 1, Fecha))
                    S = S + " ORDER BY LINEA DESC"
                    Dim M() As Object = _Sesion.Db.DimeValorCampos(S)
                    If M Is Nothing Then
                        Return 1
                    Else
                        Return _Sesion.Db.A_Integer(M(0)) + 1
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Uses the date-and-line overload, so the date must match FECHA exactly rather than
            ''' the day range used by DimeLinea.
            ''' </summary>
            Shared Function Existe(ByVal Proveedor As String, ByVal Fecha As Date, ByVal Linea As Integer) As Boolean
                Try
                    If DimeValorCampo(Proveedor, Fecha, Linea, "PROVEEDOR") <> "" Then Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Reads one field by supplier and batch through DimeValorCampos; a missing row or an
            ''' error gives an empty string.
            ''' </summary>
            Shared Function DimeValorCampo(ByVal Proveedor As String, ByVal Partida As String, ByVal Campo As String) As String
                Try
                    Dim M() As Object = DimeValorCampos(Proveedor, Partida, Campo)
                    If M IsNot Nothing Then Return M(0).ToString
                    Return ""

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Campos is inserted as written into the SELECT list; the returned array holds the
            ''' values in that order, or Nothing when no row matches.
            ''' </summary>
            Shared Function DimeValorCampos(ByVal Proveedor As String, ByVal Partida As String, ByVal Campos As String) As Object()
                Try
                    Dim S As String = "SELECT " + Campos + " FROM TB_MATANZA_PLANIF"
                    S = S + " WHERE PROVEEDOR=" + _Sesion.Db.SQL.PonComillas(Proveedor)
                    S = S + " AND PARTIDA=" + _Sesion.Db.SQL.PonComillas(Partida)
                    Return _Sesion.Db.DimeValorCampos(S)

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Reads one field by supplier, exact date and line number; a missing row or an error
            ''' gives an empty string.
            ''' </summary>
            Shared Function DimeValorCampo(ByVal Proveedor As String, ByVal Fecha As Date, ByVal Linea As Integer, ByVal Campo As String) As String
                Try
                    Dim S As String = "SELECT " + Campo + " FROM TB_MATANZA_PLANIF"
                    S = S + " WHERE PROVEEDOR=" + _Sesion.Db.SQL.PonComillas(Proveedor)
                    S = S + " AND FECHA=" + _Sesion.Db.SQL.A_Fecha(Fecha, True)
                    S = S + " AND LINEA=" + Linea.ToString
                    Dim M() As Object = _Sesion.Db.DimeValorCampos(S)
                    If M IsNot Nothing Then
                        Return M(0).ToString
                    Else
                        Return ""
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Prints one planning line with report format Formato. The configuration array has 20
            ''' slots, of which the first four carry table, alias PL, filter and title; the same
            ''' filter is also passed as the report filter. The printer name comes from PSetting
            ''' when given and is empty otherwise. No return value is assigned, so the result is
            ''' False in every path.
            ''' </summary>
            Shared Function Imprimir(ByVal Proveedor As String, ByVal Fecha As Date, ByVal Linea As Integer, Optional ByVal Formato As String = "MatPlanif", Optional ByVal VistaPrevia As Boolean = False, Optional ByRef PSetting As Printing.PrinterSettings = Nothing) As Boolean
                Try
                    Dim Cfg(19) As String
                    Dim OrderBy As String = ""
                    Cfg(0) = "Tabla=" + "TB_MATANZA_PLANIF"
                    Cfg(1) = "Alias=" + "PL"

                    Dim InfoTitulo As String = "Planificación " + Proveedor + "-" + Format(Fecha, "d") + "-"
                    Dim Filtro As String = "PL.PROVEEDOR=" + _Sesion.Db.SQL.PonComillas(Proveedor)
                    Filtro = Filtro + " AND PL.FECHA=" + _Sesion.Db.SQL.A_Fecha(Fecha)
                    Filtro = Filtro + " AND PL.LINEA=" + Linea.ToString
                    Cfg(2) = "Filtro=" + Filtro
                    Cfg(3) = "Info=" + InfoTitulo
                    Dim Imp As String = ""
                    If PSetting IsNot Nothing Then Imp = PSetting.PrinterName
                    _ST.Core.Herramientas.StrInformes.ImprimirInforme(Formato, Filtro, VistaPrevia, Cfg, Imp)

                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function


        End Class

    End Class

End Namespace
