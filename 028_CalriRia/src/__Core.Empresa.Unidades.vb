' Defines the master-data classes for a company's third-party types, storage locations, units of
' measure and their equivalences, visits and countries, each built on __Maestro. Every constructor
' passes a table description from Crear_DD to the base class. The other methods then read fields
' by code through ValorCampos or ValorCampo_s, or run SQL through the connection. Unit conversion
' is the most involved part: Convertir tries direct and reverse factors for one article, then
' chains through intermediate units recursively, using a per-instance set to stop cycles. The
' units screen opens the equivalences screen filtered by the selected unit.
Imports NorsaNia
Imports StrExtensiones
Partial Public Class __Core
    Partial Public Class __Empresa


        Partial Public Class __TiposTercero
            Inherits __Maestro

            ''' <summary>
            ''' Returns True only when the third-party type exists, filling every ByRef account with
            ''' that type's configured value; otherwise the outputs stay empty and it returns False.
            ''' </summary>
            Public Function DimeCuentasCliente(ByVal TipoTercero As String, ByRef CtaCliente As String, ByRef CtaVentas As String, ByRef CtaAbonos As String, ByRef CtaEfectosCartera As String, ByRef CtaEfectosDto As String, ByRef CtaAnticipos As String, ByRef CtaProvision As String, ByRef CtaPagosCtaCliente As String, ByRef CtaIrpf As String, ByRef CtaIrpfAlquiler As String, ByRef PrefijoCont As String) As Boolean
                Try
                    ' All outputs are cleared first so that a missing type or an exception never
                    ' leaves a caller's previous values in them.
                    CtaCliente = ""
                    CtaVentas = ""
                    CtaAbonos = ""
                    CtaEfectosCartera = ""
                    CtaEfectosDto = ""
                    CtaAnticipos = ""
                    CtaProvision = ""
                    CtaPagosCtaCliente = ""
                    CtaIrpf = ""
                    CtaIrpfAlquiler = ""
                    PrefijoCont = ""
                    ' The order of these names fixes the indexes 0 to 10 read below, so a new
                    ' field must be appended at the end and read with the next index.
                    Dim CamposDevueltos As String = "CUENTA_CLIENTE,CUENTA_VENTAS,CCLI_ABONOS"
                    CamposDevueltos += ",CCLI_EFECTOS_CARTERA,CCLI_EFECTOS_DTO,CCLI_ANTICIPOS"
                    CamposDevueltos += ",CCLI_PROVISION,CCLI_PAGOS_CUENTA"
                    CamposDevueltos += ",CCLI_IRPF,CCLI_IRPF_ALQUILER,PREFIJO_CONT"
                    Dim Valores As Object() = ValorCampos(TipoTercero, CamposDevueltos)
                    If Valores IsNot Nothing Then
                        ' DBNull values become empty strings through ToString, so an unset account
                        ' gives "" rather than an error.
                        CtaCliente = Valores(0).ToString
                        CtaVentas = Valores(1).ToString
                        CtaAbonos = Valores(2).ToString
                        CtaEfectosCartera = Valores(3).ToString
                        CtaEfectosDto = Valores(4).ToString
                        CtaAnticipos = Valores(5).ToString
                        CtaProvision = Valores(6).ToString
                        CtaPagosCtaCliente = Valores(7).ToString
                        CtaIrpf = Valores(8).ToString
                        CtaIrpfAlquiler = Valores(9).ToString
                        PrefijoCont = Valores(10).ToString
                        Return True
                    End If
                    Return False
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Refuses to delete a type while any third party uses it as its default type or any
            ''' centre uses it; only when both checks pass does the base deletion run.
            ''' </summary>
            Public Overloads Function BorrarWin(ByVal Codigo As String, Optional ByVal Preguntar As Boolean = False) As Boolean
                Try
                    ' Any non-empty value means at least one referencing row exists, and the user
                    ' is told why nothing was deleted.
                    If _core.dbE.DimeValorCampo($"SELECT COD_TERCERO FROM {_core.Empresa.TablaTerceros} WHERE COD_TIPO_DEFECTO=" & _core.dbE.SQL.PonComillas(Codigo)) <> "" Then
                        MsgBox("Hay TERCEROS de este tipo. Borrado cancelado")
                        Return False
                    End If
                    If _core.dbE.DimeValorCampo($"SELECT COD_CENTRO FROM {_core.Empresa.TablaCentros} WHERE COD_TIPO=" & _core.dbE.SQL.PonComillas(Codigo)) <> "" Then
                        MsgBox("Hay CENTROS de este tipo. Borrado cancelado")
                        Return False
                    End If
                    ' Preguntar is passed on unchanged, so whether the user is asked for
                    ' confirmation is decided by the base class.
                    Return MyBase.BorrarWin(Codigo, Preguntar)
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Looks up the long (DS_TIPO) and short (TIPO) descriptions and writes them to the
            ''' optional controls; returns True only when the long description is non-empty, and
            ''' OmitirMensajesError lets callers validate silently.
            ''' </summary>
            Public Overloads Function ColocarDescripcion(ByVal TipoTercero As String, Optional ByVal ctlNombreTipoTercero As Control = Nothing, Optional ByVal LabelTipoCorto As Control = Nothing, Optional ByVal OmitirMensajesError As Boolean = False) As Boolean
                Try
                    Dim Tipo As String = ""
                    Dim TipoCorto As String = ""
                    If TipoTercero <> "" Then
                        Dim Valores As Object() = ValorCampos(TipoTercero, "DS_TIPO,TIPO")
                        If Valores IsNot Nothing Then
                            Tipo = Valores(0).ToString
                            TipoCorto = Valores(1).ToString
                        End If
                    End If
                    ' Both controls are written even when the lookup failed, so a blank or unknown
                    ' code clears any text left from an earlier code.
                    If ctlNombreTipoTercero IsNot Nothing Then
                        ctlNombreTipoTercero.Text = Tipo
                    End If
                    If LabelTipoCorto IsNot Nothing Then
                        LabelTipoCorto.Text = TipoCorto
                    End If
                    If Tipo <> "" Then
                        Return True
                    End If

                    Return False
                Catch ex As Exception
                    If Not OmitirMensajesError Then SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

        End Class


        ''' <summary>
        ''' Storage locations master, which can also draw a map of a location's positions and the
        ''' stock stored in each.
        ''' </summary>
        Public Class __Ubicaciones
            Inherits __Maestro

            ''' <summary>
            ''' Kept so the map can reach the production elements table name through the company
            ''' object.
            ''' </summary>
            Private _core As __Core


            Public Sub New(ByVal core_ As __Core)
                MyBase.New(core_.Conexion, "Ubicaciones", Crear_DD("UBICACION", "UBI", "", "Cod_Ubicacion", "Nombre", "UsuarioCrea", "FechaCrea",
                                                                  "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion",
                                                                  True, 10))
                ' Assigned after the base call because MyBase.New must be the first statement of a
                ' constructor.
                _core = core_
            End Sub


            ''' <summary>
            ''' Shows a modal canvas with one rectangle per position of the location, filled and
            ''' labelled when stock is stored there; returns False when no positions table is
            ''' returned or an error occurs.
            ''' </summary>
            Public Function WinPantallaMapa(ByVal ubicacion As String) As Boolean
                Try
                    ' Elements join on the location code concatenated with the position, so
                    ' location A1 and position 03 match COD_UBICACION A103; a position holding
                    ' several elements yields several rows, kept adjacent by ORDER BY Posicion.
                    Dim SQL As String = "SELECT POS.Posicion,POS.X1,POS.Y1,POS.X2,POS.Y2,E.COD_ARTICULO,A.NOMBRE,E.LOTE2 Lote,E.NUM_BULTOS Uds" & _
                        ",E.NETOORIGEN Neto" & _
                        " FROM TB_POSICIONES POS " & _
                        " LEFT JOIN " & _core.Empresa.ProduccionElementos.Tabla & " E ON E.Destino='Almacen' AND E.COD_UBICACION=POS.UBICACION+POS.POSICION" & _
                        " LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=E.COD_ARTICULO" & _
                        " WHERE POS.UBICACION=" & _DB.SQL.PonComillas(ubicacion) & _
                        " ORDER BY Pos.Posicion"

                    Dim dt As DataTable = _DB.DataTable(SQL)
                    If dt Is Nothing Then
                        SW.Util.DarMensaje("NO HAY POSICIONES")
                        Return False
                    End If

                    ' These carry the previous row's position and label, so that several articles
                    ' in one position can be stacked into a single label.
                    Dim posicionUltima = ""
                    Dim codArticuloUltimo = ""

                    Dim font As New Font("Courier New", 10)
                    Dim f As New XF_Lienzo

                    Dim fontTitulo As New Font("Courier New", 25)
                    ' Location code drawn as a large title at the top-left of the canvas.
                    Dim objeto As New XF_Lienzo.__Objeto(ubicacion, 12, 0, fontTitulo, Brushes.Black)
                    f.NuevoObjeto(objeto)

                    For Each dr As DataRow In dt.Rows
                        Dim posicion As String = dr.Item("Posicion").ToString
                        Dim X1 As Single = _DB.A_Double(dr.Item("X1"))
                        Dim X2 As Single = _DB.A_Double(dr.Item("X2"))
                        Dim Y1 As Single = _DB.A_Double(dr.Item("Y1"))
                        Dim Y2 As Single = _DB.A_Double(dr.Item("Y2"))
                        Dim CodArticulo As String = dr.Item("COD_ARTICULO").ToString
                        Dim Articulo As String
                        Dim Color As Brush
                        ' Occupied positions get a salmon fill and a detail text of units,
                        ' article, net kilograms and lot; empty ones get no brush and no text.
                        If CodArticulo <> "" Then
                            Color = Brushes.Salmon
                            Articulo = posicion & ": " & dr.Item("Uds").ToString & "x " & CodArticulo & " " & dr.Item("Nombre").ToString & "   " & Format(_DB.A_Double(dr.Item("Neto")), "0.00") & " kg  Lote: " & dr.Item("Lote").ToString
                        Else
                            Color = Nothing
                            Articulo = ""
                        End If

                        ' Width and height come from the corner difference, for example X1=10 and
                        ' X2=60 give a width of 50.
                        Dim objetoRec As New XF_Lienzo.__Objeto(XF_Lienzo.__Objeto.tipoObjeto.rectangulo, X1, Y1, X2 - X1, Y2 - Y1, Pens.Black, Color, Articulo)
                        f.NuevoObjeto(objetoRec)


                        Dim textoPosicion As String
                        If CodArticulo <> "" Then
                            ' For a repeated position the new label extends the previous label,
                            ' for example "P1" CRLF "A" and then "P1" CRLF "A" CRLF "B". Each
                            ' label is drawn at the same corner, so the later, longer one covers
                            ' the earlier.
                            If posicion = posicionUltima Then
                                textoPosicion = codArticuloUltimo & vbCrLf & CodArticulo
                            Else
                                textoPosicion = posicion & vbCrLf & CodArticulo
                            End If
                            objeto = New XF_Lienzo.__Objeto(textoPosicion, X1, Y1, font, Brushes.DarkBlue)
                            f.NuevoObjeto(objeto)
                        Else
                            textoPosicion = posicion
                            objeto = New XF_Lienzo.__Objeto(textoPosicion, X1, Y1, font, Brushes.Black)
                            f.NuevoObjeto(objeto)
                        End If
                        ' The full label is stored rather than the article code, so the text keeps
                        ' growing over three or more rows of the same position.
                        codArticuloUltimo = textoPosicion
                        posicionUltima = posicion
                    Next dr

                    ' Fonts are disposed only after the dialog closes, because the canvas objects
                    ' draw with them.
                    f.ShowDialog()
                    f.Dispose()
                    font.Dispose()
                    fontTitulo.Dispose()

                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
        End Class


        ''' <summary>
        ''' Units of measure master, which owns an equivalences master on the same connection.
        ''' </summary>
        Public Class __Unidades
            Inherits __Maestro

            Public ReadOnly Property Equivalencias As __Equivalencias
            Private _formMaestroCargado As Boolean


            Public Sub New(ByVal cnx As __Conexion)
                MyBase.New(cnx, "Unidades",
                           Crear_DD("TB_Unidades", "U", "", "Ud", "Descripcion", "UsuarioCrea", "FechaCrea",
                                             "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "",
                                             True, 12), "Unidades de medida")
                ' Assigns the backing field of the ReadOnly auto-property, the only place in the
                ' class where it can be set.
                _Equivalencias = New __Equivalencias(cnx)
                CampoOrden = "Orden"
            End Sub

            ''' <summary>
            ''' Buttons and handlers are added only when the form is newly created, so reopening an
            ''' existing form does not duplicate them.
            ''' </summary>
            Public Overrides Function WinPantallaMaestro(Optional ByVal formPadre As Form = Nothing, Optional ByVal filtro As String = "") As Form
                Dim f As FMaestro = Me.WinForm_Maestro(formPadre, filtro)
                If f.FormularioRecienCreado() Then
                    Dim bbi As New DevExpress.XtraBars.BarButtonItem
                    bbi.Caption = "Equivalencias a ..."
                    AddHandler bbi.ItemClick, AddressOf BBI_Equivalencias_a_ItemClick
                    ' BeginGroup puts a separator before the pair of equivalence buttons.
                    f.Bar_BSI_Actual.AddItem(bbi).BeginGroup = True

                    Dim bbi2 As New DevExpress.XtraBars.BarButtonItem
                    bbi2.Caption = "Equivalencias desde ..."
                    AddHandler bbi2.ItemClick, AddressOf BBI_Equivalencias_desde_ItemClick
                    f.Bar_BSI_Actual.AddItem(bbi2)
                End If
                f.Mostrar()
                Return f
            End Function


            ''' <summary>
            ''' Opens equivalences whose source unit is the selected unit by rewriting the current
            ''' row's condition, so Ud='KG' becomes UdIni='KG'. The equivalences form opens with the
            ''' owner form returned by DimeFormMaestro.
            ''' </summary>
            Private Sub BBI_Equivalencias_a_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
                Try
                    Dim form As Form = Nothing
                    Dim f As FMaestro = DimeFormMaestro(sender, Nothing, form)
                    Dim UD As DataRow = f.FilaActual
                    If UD Is Nothing Then
                        SW.Util.DarMensaje("Seleccione registro")
                    Else
                        Dim filtro As String = f.CondicionFilaActual()
                        filtro = filtro.Replace("Ud=", "UdIni=")
                        _Equivalencias.WinPantallaMaestro(form, filtro)
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Sub
            ''' <summary>
            ''' Same as the previous handler but filters on UdFin, listing the equivalences whose
            ''' target is the selected unit.
            ''' </summary>
            Private Sub BBI_Equivalencias_desde_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
                Try
                    Dim form As Form = Nothing
                    Dim f As FMaestro = DimeFormMaestro(sender, Nothing, form)
                    Dim UD As DataRow = f.FilaActual
                    If UD Is Nothing Then
                        SW.Util.DarMensaje("Seleccione registro")
                    Else
                        Dim filtro As String = f.CondicionFilaActual()
                        filtro = filtro.Replace("Ud=", "UdFin=")
                        _Equivalencias.WinPantallaMaestro(form, filtro)
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Sub

        End Class

        ''' <summary>
        ''' Conversion factors keyed by source unit, target unit and article.
        ''' </summary>
        Public Class __Equivalencias
            Inherits __Maestro


            Public Sub New(ByVal cnx As __Conexion)
                MyBase.New(cnx, "UdEquivalencias",
                           Crear_DD("TB_UnidadesEquiv", "E", "", "UdIni,UdFin,CodArticulo", "Descripcion", "UsuarioCrea", "FechaCrea",
                                       "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "",
                                       True, 0))

            End Sub

            ''' <summary>
            ''' Units currently being expanded along the present Convertir recursion path; it stops
            ''' cycles such as KG to BOX to KG from recursing forever.
            ''' </summary>
            Private ReadOnly _udmEnCurso As New System.Collections.Generic.HashSet(Of String)

            ''' <summary>
            ''' Looks for the exact article's row first and then the generic "*" row, and only in
            ''' the direction udIni to udFin. With no row the quantity is returned unchanged. For
            ''' example, with only KG,G,* at factor 1000, 2.5 becomes 2500.
            ''' </summary>
            Public Function DimeCantidad(ByVal udIni As String, ByVal udFin As String, codArticulo As String, cantidadIni As Decimal) As Decimal
                Dim clave As String = $"{udIni},{udFin},{codArticulo}"
                Dim DR As DataRow = DataRow(clave)
                If DR Is Nothing Then
                    clave = $"{udIni},{udFin},*"
                    DR = DataRow(clave)
                    If DR Is Nothing Then
                        Return cantidadIni
                    End If
                End If
                Dim factor As Decimal = _DB.A_Decimal(DR.Item("Factor"))
                Return cantidadIni * factor
            End Function

            ''' <summary>
            ''' Convierte de un unidad de medida a otra. Utiliza la tabla de Equivalencias para artículo y unidades de medida origen y destino. 
            ''' </summary>
            ''' <param name="CodArticulo">Código del artículo</param>
            ''' <param name="UdmFrom">Unidad de medida origen</param>
            ''' <param name="QtyFrom">Cantidad en unidad de medida origen</param>
            ''' <param name="UdmTo">Unidad de medida destino</param>
            ''' <param name="QtyTo">Cantidad expresada en unidad de medida destino</param>
            ''' <param name="dt">Datatable con todos los datos de la tabla de Equivalencias para un aartículo. aumentará la velocidad si se llama repetidas veces porque no hará falta leer repetidas veces dajo</param>
            ''' <returns>True si ha encontrado conversión</returns>
            Public Function Convertir(ByVal CodArticulo As String, ByVal UdmFrom As String, ByVal QtyFrom As Decimal, ByVal UdmTo As String, ByRef QtyTo As Decimal, Optional ByRef dt As DataTable = Nothing) As Boolean
                Try
                    ' Equal units return immediately, before any read, and dt is left as passed.
                    If UdmFrom = UdmTo Then
                        QtyTo = QtyFrom
                        Return True
                    Else
                        ' dt is ByRef, so the caller and every recursive call share one read of
                        ' the article's non-annulled rows; only rows for this exact article are
                        ' loaded, not the "*" rows DimeCantidad falls back to.
                        If dt Is Nothing Then

                            Dim where As String = "{OmitirAnulados}" & vbCrLf
                            where += "AND CodArticulo=" & CodArticulo.SQL_EntreComillas("'")
                            dt = DataTable("*", where, "{CampoCodigo}", False)
                        End If
                        Dim factor As Decimal = 0
                        ' Buscar conversión directa y en sentido rectro
                        For Each dr As DataRow In dt.Rows
                            factor = A_Decimal_O(dr.Item("Factor"))
                            ' conversión directa
                            If A_Texto_O(dr.Item("UdIni"), "") = UdmFrom And A_Texto_O(dr.Item("UdFin"), "") = UdmTo Then
                                QtyTo = QtyFrom * factor
                                Return True
                            ElseIf A_Texto_O(dr.Item("UdIni"), "") = UdmTo And A_Texto_O(dr.Item("UdFin"), "") = UdmFrom Then
                                ' a la inversa
                                If factor <> 0 Then
                                    QtyTo = QtyFrom / factor
                                    Return True
                                End If
                            End If
                        Next dr
                        ' Si no las ha encontarado buscar conversiones que interfieran
                        If Not _udmEnCurso.Add(UdmFrom) Then Return False
                        Try
                            ' Only forward rows leave UdmFrom, though the recursive call can
                            ' finish with a reverse row. With A to B at 2 and B to C at 3, 5 A
                            ' becomes 10 B and then 30 C.
                            For Each dr As DataRow In dt.Rows
                                factor = A_Decimal_O(dr.Item("Factor"))
                                If A_Texto_O(dr.Item("UdIni"), "") = UdmFrom Then
                                    Dim UdmFrom_Cambio As String = A_Texto_O(dr.Item("UdFin"), "")
                                    Dim QtyFrom_Cambio As Decimal = QtyFrom * factor
                                    Dim qty As Decimal
                                    If Convertir(CodArticulo, UdmFrom_Cambio, QtyFrom_Cambio, UdmTo, qty, dt) Then
                                        QtyTo = qty
                                        Return True
                                    End If
                                End If
                            Next dr
                        Finally
                            ' Removing the unit again lets other branches and later calls pass
                            ' through it; the set tracks only the current path.
                            _udmEnCurso.Remove(UdmFrom)
                        End Try
                    End If
                    Return False
                Catch ex As Exception
                    ' An error in a nested call is shown and returns False there, so the caller's
                    ' loop goes on trying its remaining rows.
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

        End Class


        Public Class __Visitas
            Inherits __Maestro

            Public Sub New(ByVal cnxE As __Conexion, Optional ByVal tablaVisitas As String = "RH_Visitas")
                MyBase.New(cnxE, "Visitas", Crear_DD(tablaVisitas, "RH_V", "IdVisita", "", "Asunto", "UsuarioCrea", "FechaCrea",
                                                                  "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones",
                                             True, 0))

                ' Names FechaPrevista as the date field for the base class.
                CamposFecha = "FechaPrevista"
            End Sub
        End Class

        Partial Public Class __Paises
            Inherits __Maestro

            Public Sub New(ByVal cnxE As __Conexion, Optional ByVal tablaPaises As String = "L_Paises")
                ' The named bd_ argument points this master at the Config database of the
                ' connection instead of the company one.
                MyBase.New(cnxE, "Paises", Crear_DD(tablaPaises, "L_PAIS", "", "Pais", "Nombre", "UsuarioCrea", "FechaCrea",
                                                                  "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion",
                                   True, 4), bd_:=NorsaNia.__Conexion.BasesDeDatos.Config)
            End Sub


            ''' <summary>
            ''' Reads the Prefijo field of the country with this code through the base class.
            ''' </summary>
            Public Function DimePrefijo(ByVal Codigo As String) As String
                Return ValorCampo_s(Codigo, "Prefijo")
            End Function

            Public Function DimePrefijoNif(ByVal Codigo As String) As String
                Return ValorCampo_s(Codigo, "PrefijoNif")
            End Function

            Public Function DimeCodigoIsoAlfa(ByRef codigo As String) As String
                Return ValorCampo_s(codigo, "CodIsoAlfa")
            End Function

            ''' <summary>
            ''' Resolves input given as a country code, ISO alpha or ISO numeric code and, on a
            ''' retry, part of the name. It returns the campoCodigo value and overwrites nombre with
            ''' the stored name. The retry runs at most once, because the second call has
            ''' buscarPorNombre True and returns "" on a miss.
            ''' </summary>
            Public Function DimeCodigoPais(ByRef nombre As String, Optional ByVal campoCodigo As String = "Pais", Optional ByRef respCodIsoAlfa As String = "", Optional ByRef respCodIsoNum As String = "", Optional ByVal buscarPorNombre As Boolean = False) As String
                Try
                    respCodIsoAlfa = ""
                    respCodIsoNum = ""
                    If nombre <> "" Then
                        Dim SQL As String
                        ' The selected columns are read by index: 0 is campoCodigo, 1 Nombre, 2
                        ' CodIsoAlfa and 3 CodIsoNum. The WHERE always tests Pais whatever
                        ' campoCodigo names.
                        SQL = "SELECT " + campoCodigo + ",Nombre,CodIsoAlfa,CodIsoNum FROM " + Tabla
                        SQL += " WHERE Pais=" + _DB.SQL.PonComillas(nombre)
                        If buscarPorNombre Then
                            SQL += " OR Nombre LIKE " + _DB.SQL.PonComillas("%" + nombre + "%")
                        End If
                        SQL += " OR CodIsoAlfa=" & nombre.SQL_EntreComillas("'")
                        SQL += " OR CodIsoNum=" & nombre.SQL_EntreComillas("'")
                        Dim Valores As Object() = _DB.DimeValorCampos(SQL)
                        If Valores Is Nothing Then
                            If buscarPorNombre Then
                                Return ""
                            Else
                                ' The first pass tries only exact matches; this retry adds the
                                ' LIKE search on the name.
                                Return DimeCodigoPais(nombre, campoCodigo, respCodIsoAlfa, respCodIsoNum, True)
                            End If
                        Else
                            respCodIsoAlfa = Valores(2).ToString
                            respCodIsoNum = Valores(3).ToString
                            If respCodIsoNum <> "" Then
                                ' si solo tienen dos dígitos poner 0 delante
                                If respCodIsoNum.Length = 2 Then
                                    respCodIsoNum = "0" + respCodIsoNum
                                End If
                            End If
                            nombre = Valores(1).ToString
                            Return Valores(0).ToString
                        End If
                    End If
                    Return ""
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Tipo is matched case-insensitively against aliases, each selecting one country flag;
            ''' any other value fills the combo with all countries, ordered by name.
            ''' </summary>
            Public Overloads Function RellenaCombo(ByRef Combo As ComboBox, ByVal Tipo As String) As Boolean
                Try
                    Dim SQL As String = "SELECT Nombre FROM " & Tabla
                    Select Case Tipo.ToUpper
                        Case "PAIS_ORIGEN", "ORIGEN", "ORI"
                            SQL = SQL & " WHERE PAISORIGEN=1"
                        Case "PAIS_CRIANZA", "CRIANZA", "CRI"
                            SQL = SQL & " WHERE PAISCRIANZA=1"
                        Case "PAIS_MATANZA", "MATANZA", "MAT"
                            SQL = SQL & " WHERE PAISMATANZA=1"
                        Case "PAIS_DESPIECE", "DESPIECE", "DES"
                            SQL = SQL & " WHERE PAISDESPIECE=1"
                    End Select
                    SQL = SQL & " ORDER BY Nombre"
                    Return _DB.Combo_Rellenar(SQL, Combo, 15)
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Cached default country code; an empty result is not kept, so the lookup is tried
            ''' again on the next call.
            ''' </summary>
            Private bd As String
            Public Function PaisDefecto() As String
                Try
                    If bd = "" Then
                        bd = DimeCodigoPais("ESPAÑA")
                    End If
                    Return bd
                Catch ex As Exception
                    ' Errors here return an empty code without showing any message.
                    Return ""
                End Try
            End Function

        End Class

    End Class
End Class
