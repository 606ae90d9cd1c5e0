' Opens the operations screens: each shared function builds a form, passes its inputs through
' constructor arguments or properties, and shows it either modally or as an MDI child of a given
' parent. Exceptions never reach the caller; they are shown through Util.MostrarError and the
' function ends returning False, which is also what any path without an explicit Return yields in
' VB. MDI launchers tag the form with a key and only create a new child when
' SW.Form.MDI.EstaCargado does not report that key as loaded. Some launchers store the action,
' variables and open form in _Sesion's UltimoEstado fields before ShowDialog. The nested classes
' group launchers and ELEM_RECEPCION queries for regroupings, transformation intake, production
' weighing and processes.
Imports SL
Imports SW
Namespace StrTrazabilidad.StrT
Partial Public Class Operaciones
    ''' <summary>
    ''' Resolves the receipt order code, asking the user when none is passed, then opens
    ''' FReclasificacion for it. It returns True only when that dialog closes with a result other
    ''' than Cancel.
    ''' </summary>
    Public Shared Function PantallaReclasificarRecepcion(Optional ByVal codPedido As String = "") As Boolean
        Try
            If codPedido = "" Then
                Dim Numero As String = ""
                ' If the input box is dismissed, codPedido stays empty and execution goes straight
                ' to the FReclasificacion dialog below.
                If Util.StrInputBox("Nº de documento de recepción", Numero, True, False, "", False, False, True, False) Then
                    ' CInt throws on non-numeric text; the outer Catch shows the error and the
                    ' function returns False. Zero or negative numbers are reported as
                    ' "Cancelado".
                    If CInt(Numero) > 0 Then
                        Dim sql As String = "SELECT C.COD_PEDIDO, C.COD_TERCERO,T.Nombre,C.FECHA_ENTREGA,C.REF_TERCERO Referencia"
                        sql &= " FROM TB_ALBC_CAB C JOIN TB_TERCEROS T ON T.COD_TERCERO=C.COD_TERCERO"
                        ' The number goes through CInt and back to text, so only integer text is
                        ' concatenated into the query; for example "0042" becomes 42.
                        sql = sql & " WHERE C.NUMERO=" & CInt(Numero).ToString
                        ' Only receipts with a delivery date no earlier than four days before now
                        ' and no closing date are candidates. In SQL Server, GETDATE()-4 subtracts
                        ' days.
                        sql &= " AND C.FECHA_ENTREGA>=GETDATE()-4 AND C.FECHA_CIERRE IS NULL"
                        Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                            MsgBox("NO ENCONTRADO UN DOCUMENTO DE COMPRA PENDIENTE DE CERRAR CON EL NÚMERO " & Numero)
                        Else
                            ' Several open receipts can share the same NUMERO, so the user picks
                            ' one from a selection grid. The chosen row's first column is
                            ' COD_PEDIDO because of the SELECT order above.
                            If dt.Rows.Count > 1 Then
                                Dim FilaSel As DataRow = Nothing
                                Dim dtSel As DataTable = DorraLor.XtraGridManager.MostrarGrid_Seleccion("Seleccione PEDIDO", dt, "", False, "", "", False, FilaSel)
                                If dtSel Is Nothing OrElse dt.Rows.Count = 0 Then
                                    Util.DarMensaje("Cancelado")
                                    Return False
                                Else
                                    codPedido = dtSel.Rows(0)(0).ToString
                                End If
                            Else
                                codPedido = dt.Rows(0)(0).ToString
                            End If
                        End If
                    Else
                        Util.DarMensaje("Cancelado")
                        Return False
                    End If
                End If
            End If
            ' Using disposes the form on every exit path, including the Return True inside the
            ' block.
            Using f As New FReclasificacion(codPedido)
                If f.ShowDialog = DialogResult.Cancel Then
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Shows FrmOperaciones as a maximized MDI child of VentanaPadre. It returns True whether the
    ''' window was created now or was already loaded, and False only on an exception.
    ''' </summary>
    Public Shared Function Iniciar(ByRef VentanaPadre As System.Windows.Forms.Form) As Boolean
        Try
            If Not SW.Form.MDI.EstaCargado(VentanaPadre, "OPERACIONES", True) Then
                Dim f As New FrmOperaciones(_ST.Core)
                ' The Tag must equal the key passed to EstaCargado so that a later call finds this
                ' window instead of opening a second one.
                f.Tag = "OPERACIONES"
                f.MdiParent = VentanaPadre
                f.WindowState = FormWindowState.Maximized
                f.Show()
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Delegates entirely to the receipt document's own screen and returns its result.
    ''' </summary>
    Public Shared Function Recepcion() As Boolean
        Return Doc.AlbC.PantallaRecepcion()
    End Function
    ''' <summary>
    ''' Shows the breakdown form modally. With no Return statement the result is False on every
    ''' path.
    ''' </summary>
    Public Shared Function DesgloseRecepcion() As Boolean
        Try
            Dim f As New FRecepcionDesglose
            f.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Both options go into the FOpDividirElemento constructor; EsCuarteo selects its mode and
    ''' IdInicial is the starting element.
    ''' </summary>
    Public Shared Function DividirElementos(Optional ByVal IdInicial As String = "", Optional ByVal EsCuarteo As Boolean = False) As Boolean
        Try
            Dim f As New FOpDividirElemento(EsCuarteo, IdInicial)
            f.ShowDialog()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Uses an in/out pattern: the ByRef values seed the FDatosOrigen properties, and they are
    ''' copied back only when the dialog ends with OK, which returns True. On any other result, the
    ''' caller's variables keep their original values and the function returns False.
    ''' </summary>
    Public Shared Function MostrarDatosOrigen(ByVal proveedor As String, ByRef PaisOri_ As String, ByRef PaisCri_ As String, ByRef PaisMat_ As String, ByRef NrsMat_ As String, ByRef PaisDes_ As String, ByRef NrsDes_ As String, ByRef FechaProduccion_ As String, ByRef FechaCaducidad_ As String, ByRef LoteOrigen_ As String) As Boolean
        Try
            Dim f As New FDatosOrigen(proveedor)
            f.PaisOri = PaisOri_
            f.PaisCri = PaisCri_
            f.PaisMat = PaisMat_
            f.NrsMat = NrsMat_
            f.PaisDes = PaisDes_
            f.NrsDes = NrsDes_
            f.FechaProduccion = FechaProduccion_
            f.FechaCaducidad = FechaCaducidad_
            f.LoteOrigen = LoteOrigen_
            If f.ShowDialog = DialogResult.OK Then
                PaisOri_ = f.PaisOri
                PaisCri_ = f.PaisCri
                PaisMat_ = f.PaisMat
                NrsMat_ = f.NrsMat
                PaisDes_ = f.PaisDes
                NrsDes_ = f.NrsDes
                FechaProduccion_ = f.FechaProduccion
                FechaCaducidad_ = f.FechaCaducidad
                LoteOrigen_ = f.LoteOrigen
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Returns True once the dialog closes, whatever its DialogResult.
    ''' </summary>
    Public Shared Function AgruparEnCajas() As Boolean
        Try
            Dim f As New FAgruparEnCajas
            f.ShowDialog()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Opens FPtEan in its default mode and disposes it afterwards. The result is False on every
    ''' path because there is no Return.
    ''' </summary>
    Public Shared Function PantallaGenerarProductoTerminadoDesdeEan13() As Boolean
        Try
            Using f As New FPtEan
                f.ShowDialog()
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Uses the same FPtEan form, switched to location-change mode, with Ubicacion as the proposed
    ''' location; both properties are set before ShowDialog.
    ''' </summary>
    Public Shared Function PantallaCambiarUbicacionDesdeEan13(ByVal Ubicacion As String) As Boolean
        Try
            Using f As New FPtEan
                f.AccionCambiarUbicacion = True
                f.UbicacionDefecto = Ubicacion
                f.ShowDialog()
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Modal and disposed by Using. The result is False on every path because there is no Return.
    ''' </summary>
    Public Shared Function PantallaAumentarPesada() As Boolean
        Try
            Using f As New FOpAumentarPesada
                f.ShowDialog()
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Modal returns screen. The result is False on every path because there is no Return.
    ''' </summary>
    Public Shared Function PantallaDevoluciones() As Boolean
        Try
            Using f As New FDevolucion
                f.ShowDialog()
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Requires the ACCESO_PRODUCTIVIDAD permission; without it, nothing opens and the result is
    ''' False. With no parent the screen is modal; otherwise it becomes a maximized MDI child keyed
    ''' "PRODUCTIVIDAD".
    ''' </summary>
    Public Shared Function PantallaProductividad(ByVal Padre As System.Windows.Forms.Form) As Boolean
        Try
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_PRODUCTIVIDAD", True) Then
                If Padre Is Nothing Then
                    Using f As New XF_Productividad
                        f.ShowDialog()
                        ' Returning inside Using still disposes the modal form.
                        Return True
                    End Using
                End If
                Dim Clave As String = "PRODUCTIVIDAD"
                If Not SW.Form.MDI.EstaCargado(Padre, Clave, True) Then
                    Dim f As New XF_Productividad
                    f.Tag = Clave
                    f.MdiParent = Padre
                    f.Show()
                    f.WindowState = FormWindowState.Maximized
                End If
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Modal and disposed by Using. The result is False on every path because there is no Return.
    ''' </summary>
    Public Shared Function PantallaAsignarPeso() As Boolean
        Try
            Using f As New FOpAsignaPeso
                f.ShowDialog()
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Groups the regrouping launcher with two counters over ELEM_RECEPCION. One counts elements
    ''' sent into a regrouping and the other counts elements coming out of it.
    ''' </summary>
    Public Class Reagrupaciones
        Public Shared Function Iniciar() As Boolean
            Try
                Dim f As New FrmReagrupacion
                f.ShowDialog()
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Counts elements whose destination is the given regrouping and returns their summed net
        ''' weight (PESO_BRUTO minus TARA) through Kg. For example, elements of 25/1 and 30/2 give 2
        ''' and Kg=52. The result is 0 when no row is returned or an error occurs.
        ''' </summary>
        Public Shared Function NumeroEntradas(ByVal CodReagrupacion As String, Optional ByRef Kg As Double = 0) As Integer
            Try
                Dim sql As String = "SELECT COUNT(ID),SUM(PESO_BRUTO-TARA) NETO FROM ELEM_RECEPCION "
                ' PonComillas wraps the code as a SQL string literal.
                sql = sql & " WHERE DESTINO='Reagrupacion' AND DestinoDetalle=" & _Sesion.Db.SQL.PonComillas(CodReagrupacion)
                Dim dr As DataRow = _Sesion.Db.DimeDataRow(sql)
                If dr IsNot Nothing Then
                    Kg = _Sesion.Db.A_Double(dr(1))
                    Return _Sesion.Db.A_Integer(dr(0))
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Mirrors NumeroEntradas but matches Origen/OrigenDetalle, so it counts elements produced
        ''' from the regrouping rather than fed into it.
        ''' </summary>
        Public Shared Function NumeroSalidas(ByVal CodReagrupacion As String, Optional ByRef Kg As Double = 0) As Integer
            Try
                Dim sql As String = "SELECT COUNT(ID),SUM(PESO_BRUTO-TARA) NETO FROM ELEM_RECEPCION "
                sql = sql & " WHERE Origen='Reagrupacion' AND OrigenDetalle=" & _Sesion.Db.SQL.PonComillas(CodReagrupacion)
                Dim dr As DataRow = _Sesion.Db.DimeDataRow(sql)
                If dr IsNot Nothing Then
                    Kg = _Sesion.Db.A_Double(dr(1))
                    Return _Sesion.Db.A_Integer(dr(0))
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Handles transformation intake: it lists and selects the lots of elements with
    ''' Destino='Transformacion' and opens the intake screens.
    ''' </summary>
    Public Class EntradaTransformacion
        ''' <summary>
        ''' Campos is concatenated directly after SELECT DISTINCT, so it must be a comma-separated
        ''' column list; an empty list returns Nothing without querying. The date filter from
        ''' CondicionFechas uses the same day, in short-date format, as both start and end.
        ''' </summary>
        Public Shared Function Lotes(ByVal Fecha As Date, Optional ByVal Campos As String = "LoteDestino,Lote2Destino,Tercero_Interno") As DataTable
            If Campos = "" Then
                Return Nothing
            Else
                Dim sql As String = "SELECT DISTINCT " & Campos & " FROM ELEM_RECEPCION"
                sql = sql & " WHERE Destino='Transformacion'" & _Sesion.Db.SQL.CondicionFechas("FECHA_ENTRADA", Format(Fecha, "d"), Format(Fecha, "d"), True, False)
                Return _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            End If
        End Function
        Public Shared Function SeleccionarLote(ByVal Fecha As Date, Optional ByVal Campos As String = "LoteDestino,Lote2Destino,Tercero_Interno") As String
            Try
                Dim dt As DataTable = Lotes(Fecha, Campos)
                ' Only a Nothing table triggers this message; an empty table still goes to the
                ' selection screen.
                If dt Is Nothing Then
                    MsgBox("No hay lotes en la fecha " & Format(Fecha, "d"))
                    Return ""
                End If
                Dim ListaCampos As String() = Campos.Split(","c)
                ' The column count equals the number of comma-separated fields. With the default
                ' three fields, GetUpperBound gives 2 and the count passed is 3.
                Return SW.__DB.__WPantalla_Seleccion(dt, "Seleccione lote", "", "", False, ListaCampos.GetUpperBound(0) + 1, "~", ";", 0, 0, 2000, False)
            Catch ex As Exception
                Util.MostrarError(ex, "")
                ' On error the result is Nothing, while the no-lots path returns "", so callers
                ' see two different empty values.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Copies the options into FEntradaTransformacion fields before showing it. Without
        ''' formPadre the form is modal; with one it becomes a non-modal MDI child and the call
        ''' returns at once. The result is False on every path because there is no Return.
        ''' </summary>
        Public Shared Function Iniciar(Optional ByVal Puerto As Integer = 0, Optional ByVal Minimizado As Boolean = False, Optional ByVal Reagrupacion As String = "", Optional ByVal formPadre As System.Windows.Forms.Form = Nothing, Optional ByVal lote2 As String = "") As Boolean
            Try
                Dim f As New FEntradaTransformacion
                f._Lote2 = lote2
                f._Reagrupacion = Reagrupacion
                f._Puerto = Puerto
                ' Minimizing is set before Show or ShowDialog, so the form opens already
                ' minimized.
                If Minimizado Then
                    f.MinimizeBox = True
                    f.WindowState = FormWindowState.Minimized
                End If
                f.Tag = "ENTRADA TRANSFORMACION"
                If formPadre Is Nothing Then
                    f.ShowDialog()
                Else
                    f.MdiParent = formPadre
                    f.Show()
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Opens the hanging-goods screen in non-quartering mode, but refuses on a 64-bit process
        ''' and returns False there. The session state "ET_PV" and the form are recorded only while
        ''' the dialog is open.
        ''' </summary>
        Public Shared Function IniciarCanales(Optional ByVal DataForm As DataTable = Nothing) As Boolean
            Try
                If SL.Sistema.es64bits Then
                    MsgBox("Opción no disponible en sistemas de 64 bits")
                    Return False
                End If
                Dim f As New CalriRia.FrmOpMercanciaColgada(_ST.Core, True, "")
                f._Cuarteo = False
                f.z_DataForm = DataForm
                _Sesion.UltimoEstado_Accion = "ET_PV"
                _Sesion.UltimoEstado_Form = f
                f.ShowDialog()
                ' Clearing the state after ShowDialog limits the recorded action to the dialog's
                ' lifetime; an exception during the dialog skips this reset.
                _Sesion.UltimoEstado_Accion = ""
                _Sesion.UltimoEstado_Form = Nothing
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Modal palet intake screen. The result is False on every path because there is no Return.
        ''' </summary>
        Public Shared Function PantallaEntradaTransformacionPalets() As Boolean
            Try
                Dim f As New FEntradaTransformacionPalets
                f.ShowDialog()
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
    End Class

    Public Class Produccion
        ''' <summary>
        ''' The values are chosen by the parameterless Iniciar from the PT_TipoPesaje configuration.
        ''' "P_MONO" selects PaletMonolote, "P_MULTI" selects PaletMultilote, and anything else
        ''' selects Generica.
        ''' </summary>
        Public Enum TiposPesaje As Integer
            PaletMonolote = 0
            PaletMultilote = 1
            Generica = 2
        End Enum
        ''' <summary>
        ''' Opens the FOSS screen only with the ACCESO_PESAJE permission and the "Prod_Foss" module
        ''' active. The result is False on every path.
        ''' </summary>
        Public Shared Function IniciarPantallaFoss() As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_PESAJE", True) Then
                    If _ST.Modulos.EstaActivado("Prod_Foss") Then
                        Dim f As New FOpFoss
                        f.ShowDialog()
                    Else
                        MsgBox("Módulo FOSS no activado")
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Finished-product weighing requires ACCESO_PESAJE. When a sales order is given, it must
        ''' not be closed, and its expedition-start alarm is raised before weighing. The path then
        ''' depends on tipoPesaje.
        ''' </summary>
        Public Shared Function Iniciar(ByVal tipoPesaje As TiposPesaje, Optional ByVal codPedidoVenta As String = "", Optional ByVal Familia As String = "", Optional ByRef Lote As String = "", Optional ByRef Ubicacion As String = "", Optional ByVal Reagrupacion As String = "", Optional ByVal DataForm As DataTable = Nothing, Optional ByVal codArticulos As String = "", Optional ByVal lote2 As String = "", Optional ByVal pIdECM As Boolean = False, Optional ByVal codEtiqueta As String = "") As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_PESAJE", True) Then
                    If codPedidoVenta <> "" Then
                        If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(codPedidoVenta, Date.MinValue, False, False, "", "", "", "") Then
                            MsgBox("El pedido ya está cerrado" & vbCrLf & codPedidoVenta)
                            Return False
                        End If
                        _ST.Core.Empresa.Docs.AlbV.AlarmaInicioExpedicion(codPedidoVenta)
                    End If
                    Dim Resp As Boolean = False
                    Select Case tipoPesaje
                        Case TiposPesaje.PaletMonolote
                            ' The palet code comes from the new-palet screen. Resp becomes True
                            ' only if CerrarPalet succeeds, and only then is the palet shipped
                            ' against the sales order, when one was given.
                            Dim Palet As String = _ST.Core.Empresa.ProduccionAgrupaciones.WinPantallaNuevoPaletMonolote(lote2, Reagrupacion)
                            If _ST.Core.Empresa.ProduccionAgrupaciones.CerrarPalet(Palet, False, codPedidoVenta, "", "", False, codEtiqueta, "", False) Then
                                If codPedidoVenta <> "" Then
                                    _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(codPedidoVenta, 0, Palet, True, "", "", "", 0, 0, 0, 0, False, 0, False, False, False, 0, 0, False, 0, 0, 0, "")
                                End If
                                Resp = True
                            End If
                        Case TiposPesaje.PaletMultilote
                            ' Same sequence as the monolot case, using the multilot palet screen.
                            Dim Palet As String = _ST.Core.Empresa.ProduccionAgrupaciones.WinPantallaNuevoPaletMultilote(lote2, Reagrupacion)
                            If _ST.Core.Empresa.ProduccionAgrupaciones.CerrarPalet(Palet, False, codPedidoVenta, "", "", False, codEtiqueta, "", False) Then
                                If codPedidoVenta <> "" Then
                                    _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(codPedidoVenta, 0, Palet, True, "", "", "", 0, 0, 0, 0, False, 0, False, False, False, 0, 0, False, 0, 0, 0, "")
                                End If
                                Resp = True
                            End If
                        Case Else
                            ' Generic weighing uses FOpPesaje in PT mode. Filters, the sales order
                            ' and the regrouping are copied into its fields, and non-empty lot
                            ' values prefill the text boxes.
                            Dim f As New FOpPesaje(FOpPesaje.TiposOperacion.PT)
                            f._CodArticulos = codArticulos
                            f._Familia = Familia
                            f._CodPedidoVenta = codPedidoVenta
                            f._Reagrupacion = Reagrupacion
                            f.z_DataForm = DataForm
                            If Lote <> "" Then f.TLote.Text = Lote
                            If lote2 <> "" Then f.TLote2.Text = lote2
                            ' Builds a multi-line record such as "Familia=X", "CodPedidoVenta=Y",
                            ' "Reagrupacion=Z", separated by CRLF. It is stored in the session
                            ' along with action "PT" and the form.
                            Dim Variables As String = "Familia=" & Familia
                            Variables = Variables & vbCrLf & "CodPedidoVenta=" & codPedidoVenta
                            Variables = Variables & vbCrLf & "Reagrupacion=" & Reagrupacion
                            _Sesion.UltimoEstado_Accion = "PT"
                            _Sesion.UltimoEstado_Variables = Variables
                            _Sesion.UltimoEstado_Form = f
                            f._IniciarPuntoIdECM = pIdECM
                            f.ShowDialog()
                            ' The lot left in the text box after the dialog closes is returned to
                            ' the caller through the ByRef Lote.
                            Lote = f.TLote.Text
                            Resp = True
                    End Select
                    Return Resp
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Chooses the weighing type from configuration and delegates to the typed overload. When
        ''' pIdECM is set, the parameter is blanked, which forces Generica. For example, "p_multi"
        ''' becomes P_MULTI after ToUpper and selects PaletMultilote.
        ''' </summary>
        Public Shared Function Iniciar(Optional ByVal CodPedidoVenta As String = "", Optional ByVal Familia As String = "", Optional ByRef Lote As String = "", Optional ByRef Ubicacion As String = "", Optional ByVal Reagrupacion As String = "", Optional ByVal DataForm As DataTable = Nothing, Optional ByVal codArticulos As String = "", Optional ByVal lote2 As String = "", Optional ByVal pIdECM As Boolean = False, Optional ByVal codEtiqueta As String = "") As Boolean
            Try
                Dim Parametro As String = _ST.Core.ParametroConfiguracion("PT_TipoPesaje")
                If pIdECM Then Parametro = ""
                Dim ElTipo As TiposPesaje
                Select Case Parametro.ToUpper
                    Case "P_MONO" : ElTipo = TiposPesaje.PaletMonolote
                    Case "P_MULTI" : ElTipo = TiposPesaje.PaletMultilote
                    Case Else : ElTipo = TiposPesaje.Generica
                End Select
                Return Iniciar(ElTipo, CodPedidoVenta, Familia, Lote, Ubicacion, Reagrupacion, DataForm, codArticulos, lote2, pIdECM, codEtiqueta)
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Launchers for the process screen and its entry and exit variants.
    ''' </summary>
    Public Class Procesos
        ''' <summary>
        ''' FProcesos opens maximized: modal without a parent, or as a non-modal MDI child
        ''' otherwise. The result is True unless an exception occurs.
        ''' </summary>
        Public Shared Function Iniciar(ByRef VentanaPadre As System.Windows.Forms.Form, Optional ByVal FinalizarAlCerrar As Boolean = False) As Boolean
            Try
                Dim f As New FProcesos
                f.WindowState = FormWindowState.Maximized
                f.FinalizarAlCerrar = FinalizarAlCerrar
                If VentanaPadre Is Nothing Then
                    f.ShowDialog()
                Else
                    f.MdiParent = VentanaPadre
                    f.Show()
                End If
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Opens FProcesoES for the given stage in entry mode ("E"); Using disposes it after the
        ''' dialog.
        ''' </summary>
        Public Shared Function IniciarEntrada(ByVal Etapa As String, Optional ByVal FinalizarAlCerrar As Boolean = False) As Boolean
            Try
                Using f As New FProcesoES
                    f.Etapa = Etapa
                    f.Tipo_E_S = "E"
                    f.FinalizarAlCerrar = FinalizarAlCerrar
                    f.ShowDialog()
                    Return True
                End Using
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Opens the same FProcesoES in exit mode ("S"). Here the form is not wrapped in Using.
        ''' </summary>
        Public Shared Function IniciarSalida(ByVal Etapa As String, Optional ByVal FinalizarAlCerrar As Boolean = False) As Boolean
            Try
                Dim f As New FProcesoES
                f.Etapa = Etapa
                f.Tipo_E_S = "S"
                f.FinalizarAlCerrar = FinalizarAlCerrar
                f.ShowDialog()
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
            End Try
        End Function
    End Class
End Class
End Namespace
