' Models the weight breakdown of one logistic record for an article: pallets, boxes with lids and
' straps, and units. From that breakdown it derives the total tare, the gross held by the scale
' visor and the net weight. Choosing an article or a part line runs through the two
' CargarDatosArticulo overloads, which set pallet type, box type, units per box and unit weights.
' Each setter that can move a tare raises its own event plus Tara_Changed. Shared factories build
' records from a raw tare and net, from a stored production element (reconciling its stored TARA),
' or as a clone or difference of other records. The record's tiposRegistro value decides which
' counts and tares apply, and all weights are rounded through FormatoPeso, so the core and
' FormatoPesoForzado must be set before any weight is assigned.
Imports SW
Imports SW.Util
Imports StrExtensiones
Imports CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros

Public Class __Logistica
    ''' <summary>
    ''' Core object that supplies the company tables, the database conversion helpers and the
    ''' configuration parameters. Every article, pallet type and box type lookup goes through it, so
    ''' it has to be assigned before any other property setter runs.
    ''' </summary>
    Private _core As __Core

    ''' <summary>
    ''' Operation the record serves. In this class only Recepcion, Piezas and Producto change the
    ''' article query built by SqlSelectArticulos; the other values add no extra filter.
    ''' </summary>
    Public Enum Operaciones As Integer
        Sacrificio = 0
        Recepcion = 1
        ET_MateriaPrima = 2
        Piezas = 3
        Producto = 4
        EntradaDeposito = 5
        SalidaDeposito = 6
    End Enum

    Public Property Operacion As Operaciones
    ''' <summary>
    ''' When not empty, this format replaces the core weight format in every rounding done by the
    ''' record. The constructors assign it before any weight so that the very first values are
    ''' already rounded with it.
    ''' </summary>
    Public Property FormatoPesoForzado As String
#Region "PARTE"
    ''' <summary>
    ''' Part number. Together with a line number above zero it makes the article data load from that
    ''' part line instead of from the plain article defaults.
    ''' </summary>
    Private _parte As String
    Private _lineaParte As Integer
    ''' <summary>
    ''' True only while the parameterless CargarDatosArticulo assigns CodArticulo from a part line,
    ''' so that the CodArticulo setter keeps the line number instead of clearing it.
    ''' </summary>
    Private _cargandoLineaParte As Boolean
#End Region
    ''' <summary>
    ''' Article row fetched whenever CodArticulo changes. It is Nothing when the code is empty or
    ''' not found, and in that case the article loaders return False without changing anything.
    ''' </summary>
    Private _drArticulo As DataRow


    Private _SqlSelectArticulos As String
    Public Property SqlSelectArticulos() As String
        Get
            ' A query assigned from outside takes precedence over the built one; its {{Parte}}
            ' placeholder is replaced by the current part number.
            Dim resultado As String = _SqlSelectArticulos
            If resultado <> "" Then
                resultado = resultado.Replace("{{Parte}}", Parte)
                Return resultado
            End If
            '; Construyo automáticamente el SqlSelectArticulos según el estado de la logística
            If _parte <> "" Then
                ' With a part, only articles referenced by that part are offered. PZ records join
                ' on the piece code column and every other type joins on the box code column.
                Dim campoCodArtParte As String
                If _tipoRegistro = tiposRegistro.PZ Then
                    campoCodArtParte = "COD_PIEZAS"
                Else
                    campoCodArtParte = "COD_CAJAS"
                End If
                resultado = "SELECT DISTINCT A.COD_ARTICULO Codigo,A.Nombre FROM TB_PARTES_PT P"
                resultado &= " JOIN ARTICULOS A ON A.COD_ARTICULO=P." & campoCodArtParte
                resultado &= " WHERE A.FechaAnulacion IS NULL AND A.FECHA_BLOQUEO IS NULL"
                resultado &= " AND P.PARTE=" & Parte.SQL_EntreComillas
            Else
                resultado = "SELECT A.COD_ARTICULO Codigo,A.Nombre FROM ARTICULOS A WHERE A.FechaAnulacion IS NULL AND A.FECHA_BLOQUEO IS NULL"
            End If
            ' The operation appends one flag filter. For example, Recepcion without a part yields
            ' the active-article query plus AND A.CH_RECEPCION=1, followed by the ORDER BY clause.
            Select Case Operacion
                Case Operaciones.Recepcion
                    resultado &= " AND A.CH_RECEPCION=1"
                Case Operaciones.Piezas
                    resultado &= " AND A.CH_PIEZAS=1"
                Case Operaciones.Producto
                    resultado &= " AND A.CH_PRODUCTO_TERMINADO=1"
            End Select
            resultado &= " ORDER BY A.COD_ARTICULO"
            Return resultado
        End Get
        Set(ByVal value As String)
            _SqlSelectArticulos = value
        End Set
    End Property
    Private _codArticulo As String
    Private _nombreArticulo As String
    Private _TaraUnidad As Decimal
    Public Property TaraArticulo As Decimal '; Solo en tipos de Registro: Cajas (CJ) // Cuartos/canales(CT)
    ''' <summary>
    ''' Fixed net weight per unit. Zero means variable weight; any nonzero value makes EsPesoFijo
    ''' true and can make the gross a computed value.
    ''' </summary>
    Private _pesoNetoUdFijo As Decimal
    Private _tipoRegistro As tiposRegistro
    Private _tipoPalet As String
    Private _taraPaletEditable As Boolean
    ''' <summary>
    ''' Standard tare of the current pallet type as returned by the pallet types lookup, while
    ''' _taraPalet holds the tare actually applied, which can differ when the type allows editing.
    ''' </summary>
    Private _taraPaletDb As Decimal
    Private _taraPalet As Decimal
    Private _numeroPalets As Integer
    ''' <summary>
    ''' Set by the TaraPalet setter when an editable pallet receives a tare different from the
    ''' standard one, and cleared whenever the standard tare is applied again.
    ''' </summary>
    Private _taraPaletEsDato As Boolean '; TaraPaletBuscada='-1' o bien '{Preguntar}' significa que no está en la base de datos y tengo que ir a la perdiodica a preguntar el dato
    ''' <summary>
    ''' Semicolon-separated list of allowed box types, taken from the part line or from the article.
    ''' It decides whether and how WinPantallaPreguntarTipoCaja asks the operator for a box type.
    ''' </summary>
    Private _tiposPosiblesCaja As String
    Private _tipoCaja As String
    Private _taraCaja As Decimal
    Private _taraTapa As Decimal
    Private _NumeroFlejes As Integer
    Private _numeroCajas As Integer
    Private _DestararUnidades As Boolean
    Private _UnidadesCaja As Integer
    ''' <summary>
    ''' Unit count entered explicitly. Zero means NumeroUnidades falls back to the estimate made by
    ''' NumeroUnidadesPrevistas.
    ''' </summary>
    Private _numeroUnidadesDato As Integer
    ''' <summary>
    ''' Backing value of PesoBrutoVisor. NumeroUnidadesPrevistas reads this field directly rather
    ''' than the property, which avoids the loop PesoBrutoVisor, Tara, NumeroUnidades,
    ''' PesoBrutoVisor that a computed fixed-weight gross would otherwise cause.
    ''' </summary>
    Private _PesoBrutoVisor As Decimal
    ''' <summary>
    ''' Units per box last resolved from the part line or the article. It keeps that value even when
    ''' UnidadesCaja is later overridden by a caller.
    ''' </summary>
    Private _udsCaja_articulo As Integer


#Region "Inicializacion y Propiedades"
    ''' <summary>
    ''' Property events are raised from the matching setters after the new value is stored.
    ''' EsPesoFijo_Changed comes from the PesoNetoUdFijo setter.
    ''' </summary>
    Public Event CodArticulo_Changed()
    Public Event TipoRegistro_Changed()
    Public Event TipoPalet_Changed()
    Public Event NumeroPalets_Changed()
    Public Event TaraPalet_Changed()
    Public Event TipoCaja_Changed()
    Public Event TaraCaja_Changed()
    Public Event TaraTapa_Changed()
    Public Event NumeroCajas_Changed()
    Public Event NumeroFlejes_Changed()
    Public Event TaraUnidad_Changed()
    Public Event NumeroUnidadesDato_Changed()
    Public Event EsPesoFijo_Changed()
    Public Event Parte_Changed()
    Public Event LineaParte_Changed()
    Public Event PesoNetoUdMedio_Changed()
    Public Event PesoNetoUdMin_Changed()
    Public Event PesoNetoUdMax_Changed()

    ''' <summary>
    ''' Raised alongside the specific event by setters that can move Tara: pallet, box, lid and unit
    ''' tares, their counts, the destaring flag, the mean unit weight and the record type. Listeners
    ''' use it to recompute weights.
    ''' </summary>
    Public Event Tara_Changed()

    Public Event PesoBrutoVisor_Changed()


    Public Property Parte() As String
        Get
            Return _parte
        End Get
        Set(ByVal value As String)
            ' A new part clears the line directly, without raising LineaParte_Changed and without
            ' reloading the article. The caller sets LineaParte afterwards to load the line's
            ' data.
            If _parte = value Then Return
            _parte = value
            _lineaParte = 0
            RaiseEvent Parte_Changed()
        End Set
    End Property

    Public Property LineaParte() As Integer
        Get
            Return _lineaParte
        End Get
        Set(ByVal value As Integer)
            If _lineaParte = value Then Return
            _lineaParte = value
            If _parte = "" AndAlso _lineaParte > 0 Then MsgBox("Se ha indicado la línea de parte sin haberse indicado el nº parte")
            ' A line change reloads the article. With a part, the data come from the part line;
            ' without one, the warning is shown and the plain article defaults are loaded instead.
            CargarDatosArticulo()
            RaiseEvent LineaParte_Changed()
        End Set
    End Property

    Public ReadOnly Property drArticulo As DataRow
        Get
            Return _drArticulo
        End Get
    End Property

    Public Property CodArticulo() As String
        Get
            Return _codArticulo
        End Get
        Set(ByVal value As String)
            ' The new value is stored before the comparison, so an unchanged code returns early
            ' without touching the line, the article row or any event.
            Dim codArticuloAnterior As String = _codArticulo
            _codArticulo = value
            If _codArticulo = codArticuloAnterior Then Return
            ' Picking an article directly detaches it from the current part line. The flag set by
            ' CargarDatosArticulo skips this step when the code comes from the line itself.
            If Not _cargandoLineaParte Then _lineaParte = 0
            If CodArticulo = "" Then
                _drArticulo = Nothing
                _nombreArticulo = ""
            Else
                _drArticulo = _core.Empresa.Articulos.DataRow(_codArticulo)
                If Not _drArticulo Is Nothing Then _nombreArticulo = _drArticulo("nombre").ToString
            End If

            ' While a part line is active, the parameterless CargarDatosArticulo is the caller and
            ' loads the part data right after this assignment, so loading here as well would
            ' repeat or re-enter it.
            If _parte = "" Or _lineaParte = 0 Then CargarDatosArticulo() 'El artículo se carga por parte -> línea parte
            RaiseEvent CodArticulo_Changed()
        End Set
    End Property
    Public ReadOnly Property NombreArticulo() As String
        Get
            Return _nombreArticulo
        End Get
    End Property

    Public ReadOnly Property Core As __Core
        Get
            Return _core
        End Get
    End Property

    '; Para los pesos se aplica el FormatoPeso. 
    ' Se podría forzar un formato diferente estableciendo: FormatoPesoForzado (lo hace la miniAplicación de Enfriaderos)
    Public ReadOnly Property FormatoPeso As String
        Get
            If FormatoPesoForzado <> "" Then Return FormatoPesoForzado
            Return _core.FormatoPeso
        End Get
    End Property

    Public Property TaraUnidad() As Decimal
        Get
            Return _TaraUnidad
        End Get
        Set(ByVal value As Decimal)
            ' A unit tare change moves TaraUnidades whenever destaring is on, hence the extra
            ' Tara_Changed.
            If _TaraUnidad <> value Then
                _TaraUnidad = value
                RaiseEvent TaraUnidad_Changed()
                RaiseEvent Tara_Changed()
            End If
        End Set
    End Property

    Public Property PesoNetoUdFijo() As Decimal
        Get
            Return _pesoNetoUdFijo
        End Get
        Set(ByVal value As Decimal)
            ' EsPesoFijo is read before and after the assignment so that its event fires only when
            ' the article switches between fixed and variable weight. For example, 0 to 1.5 raises
            ' it, but 1.5 to 2 does not.
            Dim aplicaPesoFijoAnterior As Boolean = EsPesoFijo
            _pesoNetoUdFijo = value
            If aplicaPesoFijoAnterior <> EsPesoFijo Then RaiseEvent EsPesoFijo_Changed()
        End Set
    End Property

    Public Property TipoRegistro() As tiposRegistro
        Get
            Return _tipoRegistro
        End Get
        Set(ByVal value As tiposRegistro)
            Dim tipoRegistroAnterior As tiposRegistro = _tipoRegistro
            _tipoRegistro = value
            ' The record type decides which counts and tares count toward Tara, so any change also
            ' raises Tara_Changed.
            If tipoRegistroAnterior <> value Then
                RaiseEvent TipoRegistro_Changed()
                RaiseEvent Tara_Changed()
            End If
        End Set
    End Property

    ''' <summary>
    ''' A pallet tare with no pallet type is always editable. With a type, the flag comes from the
    ''' pallet types lookup done in the TipoPalet setter.
    ''' </summary>
    Private ReadOnly Property TaraPaletEditable() As Boolean
        Get
            '; La tara articulo es siempre editable
            If _tipoPalet = "" Then Return True
            Return _taraPaletEditable
        End Get
    End Property


    Public Property TipoPalet() As String
        Get
            Return _tipoPalet
        End Get
        Set(ByVal value As String)
            If value = _tipoPalet Then Exit Property
            _tipoPalet = value
            ' Clearing the type drops the standard tare to zero. If the current tare was entered
            ' by hand, the user confirms zeroing it; on No the setter leaves at once, keeping the
            ' tare and raising no TipoPalet_Changed.
            If value = "" Then
                _taraPaletDb = 0 'Artículo
                If TaraPaletEsDato Then
                    If MsgBox("¿Desea poner a cero la tara del palet?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        _taraPaletEsDato = False
                        TaraPalet = 0
                    Else
                        Exit Property
                    End If
                Else
                    TaraPalet = 0
                End If
            Else
                ' The lookup returns the standard tare and fills _taraPaletEditable through the
                ' variable passed as its second argument.
                _taraPaletDb = _core.Empresa.ProduccionTiposPalet.TaraPalet(_tipoPalet, _taraPaletEditable, False)
                If _taraPaletEditable Then
                    ' An editable pallet with a hand-entered tare keeps that tare when the new
                    ' standard is zero. Otherwise the user chooses between the new standard and
                    ' the entered value.
                    If TaraPaletEsDato Then
                        If _taraPaletDb = 0 Then
                            'Palet editable y pesado que seguirá siendo dato. No pregunto
                        Else 'Editable, pesado y de valor distinto que la caja
                            If MsgBox("¿Desea cambiar la tara del palet '" & _tipoPalet & "' al nuevo valor " & _taraPaletDb & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                _taraPaletEsDato = False
                                _taraPalet = _taraPaletDb
                            Else
                                'Mantengo la tara del palet pero ya no es dato (es editable---> cuadro la LOGISTICA con la tara del palet)
                            End If
                        End If
                    Else
                        'Tara no es dato anteriormente
                        _taraPalet = _taraPaletDb
                    End If
                Else 'No editable
                    'Equiparo la tara al valor de la base de datos
                    _taraPaletEsDato = False
                    _taraPalet = _taraPaletDb
                End If
            End If

            ' The branches that write _taraPalet directly raise neither TaraPalet_Changed nor
            ' Tara_Changed. Only the empty-type branch goes through the TaraPalet setter and its
            ' events.
            RaiseEvent TipoPalet_Changed()
        End Set
    End Property

    '; Tiene setter porque se puede cargar una tara previa
    Public Property TaraPalet() As Decimal
        Get
            Return _taraPalet
        End Get
        Set(ByVal value As Decimal)
            ' The standard tare is always accepted and is marked as not entered. Any other value
            ' is kept and marked as entered only when the pallet is editable or has no type;
            ' otherwise a message is shown and the standard returns. For example, with standard
            ' 25, setting 27 gives 27 (entered) if editable, and 25 if not.
            Dim tara_ As Decimal = _taraPalet
            'Si la tara es la estandar del palet. No es dato
            If value = _taraPaletDb Then
                _taraPalet = value
                _taraPaletEsDato = False
            Else
                If TaraPaletEditable Then
                    '; La tara es un dato
                    _taraPalet = value
                    _taraPaletEsDato = True
                Else
                    DarMensaje("La tara del palet " & TipoPalet & " no es editable. La tara es: " & Format(_taraPaletDb, "") & " no puedo asignar el valor: " & value.ToString)
                    If _taraPalet <> _taraPaletDb Then _taraPalet = _taraPaletDb
                End If
            End If
            ' Events fire only if the applied tare really moved, so a rejected value that leaves
            ' the standard in place is silent.
            If _taraPalet <> tara_ Then
                RaiseEvent TaraPalet_Changed()
                RaiseEvent Tara_Changed()
            End If

        End Set
    End Property

    Public Property NumeroPalets() As Integer
        Get
            ' CJ records keep their stored pallet count although HayPalets is False for them. BQ
            ' and PZ report zero whatever was stored.
            If HayPalets OrElse TipoRegistro = tiposRegistro.CJ Then Return _numeroPalets Else Return 0
        End Get
        Set(ByVal value As Integer)
            If _numeroPalets = value Then Exit Property
            _numeroPalets = value
            RaiseEvent NumeroPalets_Changed()
            RaiseEvent Tara_Changed()
        End Set
    End Property



    ''' <summary>
    ''' True for every record type except BQ, PZ and CJ, for example PL, CR and CT.
    ''' </summary>
    Public ReadOnly Property HayPalets() As Boolean
        Get
            Select Case TipoRegistro
                Case tiposRegistro.BQ, tiposRegistro.PZ
                    Return False
                Case tiposRegistro.CJ 'Las cajas no guardan la información de los palets
                    Return False
            End Select
            Return True
        End Get
    End Property
    Public ReadOnly Property TaraPaletEsDato() As Boolean
        Get
            Return _taraPaletEsDato
        End Get
    End Property
    Public ReadOnly Property TaraPalets() As Decimal
        Get
            ' Total pallet tare rounded to the weight format, for example 2 pallets of 25.35 give
            ' 50.70.
            Return Format(NumeroPalets * TaraPalet, FormatoPeso).A_Decimal
        End Get
    End Property

    '; Devuelve los tipos de caja separados por ";" y sin espacios: "CI;CC;CV"
    ' Si solo hay una caja: TiposPosiblesCaja ="CC"
    Public ReadOnly Property TiposPosiblesCaja() As String
        Get
            Return _tiposPosiblesCaja
        End Get
    End Property
    ''' <summary>
    ''' The getter normalizes the stored value on every read: Nothing becomes empty and surrounding
    ''' spaces are trimmed, so comparisons elsewhere see cleaned text.
    ''' </summary>
    Public Property TipoCaja() As String
        Get
            If _tipoCaja Is Nothing Then
                _tipoCaja = ""
            Else
                _tipoCaja = _tipoCaja.Trim
            End If
            Return _tipoCaja
        End Get
        Set(ByVal value As String)
            If _tipoCaja = value Then Exit Property
            _tipoCaja = value
            ' Without a concrete type ({Preguntar} marks one still to be asked), lid and straps
            ' are zeroed. A CJ record then takes TaraArticulo as box tare, and the other listed
            ' types take a zero box tare.
            If _tipoCaja = "" OrElse TipoCaja = "{Preguntar}" Then
                TaraTapa = 0
                NumeroFlejes = 0
                Select Case TipoRegistro
                    Case tiposRegistro.CJ 'Ya conozco en AA la tara y el neto de la caja
                        TaraCaja = TaraArticulo
                    Case tiposRegistro.BQ, tiposRegistro.PZ, tiposRegistro.CT, tiposRegistro.CR 'Las tomateras no hace falta que las ponga
                        TaraCaja = 0
                    Case tiposRegistro.PL
                        TaraCaja = 0
                End Select
            Else
                Dim taraTapaCaja As Decimal
                Dim numeroFlejesCaja As Integer
                ' A concrete type takes box tare, lid tare and strap count from the box types
                ' table. Lid and straps are read back from the two variables passed to the lookup.
                TaraCaja = _core.Empresa.ProduccionTiposCaja.TaraCaja(_tipoCaja, taraTapaCaja, numeroFlejesCaja)
                TaraTapa = taraTapaCaja
                NumeroFlejes = numeroFlejesCaja
            End If
            RaiseEvent TipoCaja_Changed()
        End Set
    End Property
    Public Property TaraCaja() As Decimal
        Get
            Return _taraCaja
        End Get
        Set(ByVal value As Decimal)
            If _taraCaja = value Then Exit Property
            _taraCaja = value
            RaiseEvent TaraCaja_Changed()
            RaiseEvent Tara_Changed()
        End Set
    End Property
    Public Property TaraTapa() As Decimal

        Get
            ' Types without boxes report no lid tare even if one is stored, so TaraTapas and
            ' TaraBase stay consistent with HayCajas.
            If HayCajas Then Return _taraTapa Else Return 0
        End Get
        Set(ByVal value As Decimal)
            If _taraTapa = value Then Exit Property
            _taraTapa = value
            If _taraTapa <> 0 Then
                ' For CJ records a nonzero lid is announced because the visor gross excludes the
                ' lids.
                If TipoRegistro = tiposRegistro.CJ Then DarMensaje("Peso tapa=" & _taraTapa.ToString)
            End If
            RaiseEvent TaraTapa_Changed()
            RaiseEvent Tara_Changed()
        End Set
    End Property
    Public Property NumeroFlejes() As Integer
        Get
            ' Straps are reported only for CJ records; every other type returns zero regardless of
            ' the stored count.
            If TipoRegistro = tiposRegistro.CJ Then Return _NumeroFlejes
            Return 0
        End Get
        Set(ByVal value As Integer)
            If _NumeroFlejes = value Then Exit Property
            _NumeroFlejes = value
            RaiseEvent NumeroFlejes_Changed()
        End Set
    End Property
    Public Property NumeroCajas() As Integer

        Get
            ' Boxes only count for types where HayCajas is True; other types report zero so
            ' TaraCajas stays zero.
            If HayCajas Then Return _numeroCajas
            Return 0
        End Get
        Set(ByVal value As Integer)
            If _numeroCajas = value Then Exit Property
            _numeroCajas = value
            RaiseEvent NumeroCajas_Changed()
            RaiseEvent Tara_Changed()
        End Set
    End Property
    ''' <summary>
    ''' False only for BQ, PZ, CT and CR; CJ, PL and any other type carry boxes.
    ''' </summary>
    Public ReadOnly Property HayCajas() As Boolean
        Get
            Select Case TipoRegistro
                Case tiposRegistro.BQ, tiposRegistro.PZ, tiposRegistro.CT, tiposRegistro.CR
                    Return False
            End Select
            Return True
        End Get
    End Property
    Public ReadOnly Property TaraTapas() As Decimal
        Get
            ' Total lid tare, for example 4 boxes with a 0.10 lid give 0.40.
            Return Format(NumeroCajas * TaraTapa, FormatoPeso).A_Decimal
        End Get
    End Property
    Public ReadOnly Property TaraBase() As Decimal
        Get
            ' Tare of a box without its lid, for example a 0.80 box with a 0.15 lid gives 0.65.
            Return TaraCaja - TaraTapa
        End Get
    End Property
    Public ReadOnly Property TaraBases() As Decimal
        Get
            Return TaraCajas - TaraTapas
        End Get
    End Property
    Public ReadOnly Property TaraCajas() As Decimal

        Get
            ' Box tare per box already includes its lid, so 4 boxes of 0.80 give 3.20 total box
            ' tare.
            If HayCajas Then Return Format(NumeroCajas * TaraCaja, FormatoPeso).A_Decimal
            Return 0
        End Get
    End Property
    Public Property DestararUnidades() As Boolean
        Get
            Return _DestararUnidades
        End Get
        Set(ByVal value As Boolean)
            ' Tara_Changed is raised on every assignment, even when the value does not change.
            _DestararUnidades = value
            RaiseEvent Tara_Changed()
        End Set
    End Property


    ''' <summary>
    ''' Builds a record from an article code. Assigning CodArticulo loads pallet type, box type,
    ''' units per box and unit weights from the article; counts, destaring and gross are applied
    ''' afterwards.
    ''' </summary>
    Public Sub New(ByVal core_ As __Core, ByVal tipoRegistro_ As tiposRegistro, ByVal codArticulo_ As String, Optional ByVal pesoBruto_ As Decimal = 0, Optional ByVal numPalets_ As Integer = 0, Optional ByVal numCajas_ As Integer = 0, Optional ByVal destararUnidades_ As Boolean = False, _
                   Optional numUnidades_ As Integer = 0, Optional formatoPeso_ As String = "")

        ' The core and the forced format must be set before any property, because the setters read
        ' the article tables and round weights with FormatoPeso.
        _core = core_
        FormatoPesoForzado = formatoPeso_ '; OJO LA DECLARACIÓN TIENE QUE IR ANTES DE ASIGNAR VALORES
        TipoRegistro = tipoRegistro_
        CodArticulo = codArticulo_
        NumeroPalets = numPalets_
        NumeroCajas = numCajas_
        DestararUnidades = destararUnidades_
        ' The ForzarDestararUds configuration parameter can turn destaring on but never turns it
        ' off.
        If Not DestararUnidades AndAlso core_.ParametroConfiguracion("ForzarDestararUds").A_Boolean Then
            DestararUnidades = True
        End If

        ' Zero leaves the unit count to be derived by NumeroUnidadesPrevistas.
        If numUnidades_ <> 0 Then NumeroUnidadesDato = numUnidades_

        '; El peso neto en el visor siempre lleva incorporado el peso de las tapas, si las hubiera
        If TipoRegistro = tiposRegistro.CJ Then
            ' For CJ the visor gross excludes the lids. For example, a gross of 10.40 with 4 boxes
            ' of 0.10 lid stores 10.00, and PesoBrutoConTapas adds the 0.40 back.
            PesoBrutoVisor = pesoBruto_ - TaraTapas
        Else
            PesoBrutoVisor = pesoBruto_ '; Esto le dice a PB: Calcularse "teóricamente" si hay pesos fijos... Columna "PESO_BRUTO" de la base de datos
        End If
    End Sub
    ''' <summary>
    ''' Builds a record from explicit pallet, box and unit data without loading an article. Pallet
    ''' and box types are looked up for their standard tares before counts and optional tare
    ''' overrides are applied.
    ''' </summary>
    Public Sub New(ByVal core_ As __Core, ByVal tipoRegistro_ As tiposRegistro, _
                       ByVal pesoBruto_ As Decimal, _
                       ByVal tipoPalet_ As String, ByVal numPalets_ As Integer, _
                       ByVal tipoCaja_ As String, ByVal numCajas_ As Integer, _
                       ByVal taraUnidad_ As Decimal, _
                       ByVal UnidadesCaja_ As Integer, _
                       ByVal DestararUnidades_ As Boolean, _
                       Optional numUnidades_ As Integer = 0, Optional taraPalet_ As Decimal = 0, Optional taraCaja_ As Decimal = 0, Optional formatoPeso_ As String = "")

        _core = core_
        FormatoPesoForzado = formatoPeso_ '; OJO LA DECLARACIÓN TIENE QUE IR ANTES DE ASIGNAR VALORES
        TipoRegistro = tipoRegistro_
        ' Each type is set before its tare because the type setters impose the standard tares,
        ' which the optional tare arguments below may then override.
        TipoPalet = tipoPalet_
        NumeroPalets = numPalets_
        TipoCaja = tipoCaja_
        NumeroCajas = numCajas_
        DestararUnidades = DestararUnidades_
        If Not DestararUnidades AndAlso core_.ParametroConfiguracion("ForzarDestararUds").A_Boolean Then
            DestararUnidades = True
        End If
        TaraUnidad = taraUnidad_
        UnidadesCaja = UnidadesCaja_

        If numUnidades_ <> 0 Then NumeroUnidadesDato = numUnidades_
        ' A nonzero pallet tare replaces the standard one, but the TaraPalet setter keeps it only
        ' if the pallet type allows editing.
        If Not taraPalet_ = 0 Then TaraPalet = taraPalet_ 'Sustituye a la tara del palet
        ' A box tare is taken only when no box type is set. With a type, a different value just
        ' shows an error and the type's own tare stays.
        If Not taraCaja_ = 0 Then
            If TipoCaja <> "" Then
                If TaraCaja = taraCaja_ Then
                    'OK
                Else
                    MsgBox("Error asignando tara a la caja de tipo " & TipoCaja & vbCrLf & "La tara debe ser:" & TaraCaja)
                End If
            Else
                TaraCaja = taraCaja_
            End If
        End If
        '; El peso neto en el visor siempre lleva incorporado el peso de las tapas, si las hubiera
        If TipoRegistro = tiposRegistro.CJ Then
            PesoBrutoVisor = pesoBruto_ - TaraTapas
        Else
            PesoBrutoVisor = pesoBruto_ '; Esto le dice a PB: Calcularse "teóricamente" si hay pesos fijos... Columna "PESO_BRUTO" de la base de datos
        End If

    End Sub

    Public Property UnidadesCaja() As Integer
        Get
            ' Types without boxes report zero units per box, which sends NumeroUnidadesPrevistas
            ' to the weight-based estimate.
            If HayCajas Then Return _UnidadesCaja
            Return 0
        End Get
        Set(ByVal value As Integer)
            If value = _UnidadesCaja Then Exit Property
            _UnidadesCaja = value
            ' Units per box feed the unit estimate and therefore the unit tare, hence
            ' Tara_Changed.
            RaiseEvent Tara_Changed()
        End Set
    End Property

    Public Property NumeroUnidadesDato() As Integer
        Get
            Return _numeroUnidadesDato
        End Get
        Set(ByVal value As Integer)
            If _numeroUnidadesDato = value Then Exit Property
            _numeroUnidadesDato = value
            RaiseEvent NumeroUnidadesDato_Changed()
            ' The explicit count replaces the estimate in NumeroUnidades and so changes
            ' TaraUnidades.
            RaiseEvent Tara_Changed()
        End Set
    End Property
    ''' <summary>
    ''' An entered count wins; zero means the estimate from NumeroUnidadesPrevistas, which is never
    ''' below 1.
    ''' </summary>
    Public ReadOnly Property NumeroUnidades() As Integer
        Get
            Dim r As Integer = 0
            'Si se han indicado Unidades específicamente
            If NumeroUnidadesDato = 0 Then
                r = NumeroUnidadesPrevistas
            Else
                r = NumeroUnidadesDato
            End If

            Return r
        End Get
    End Property

    ''' <summary>
    ''' Estimates the units in order: units per box times boxes, else net weight over mean unit
    ''' weight, else the entered count, and finally 1, so the result is never zero.
    ''' </summary>
    Public ReadOnly Property NumeroUnidadesPrevistas() As Integer
        Get
            Dim r As Integer = 0
            '1º Si tengo cajas cuento las unidades
            If HayCajas Then
                ' For example, 6 units per box and 4 boxes give 24.
                r = UnidadesCaja * NumeroCajas
            End If

            '2º SINO si tengo peso en la LogisticaActual lo divido entre pesomedio/Ud
            If r = 0 Then
                If Not (PesoNetoUdMedio = 0) Then
                    ' This net uses the raw gross field minus pallet and box tares, without unit
                    ' tares. For example, (12.50 - 0 - 0.50) / 1.20 gives 10; CInt rounds halves
                    ' to even, so 10.5 becomes 10 and 11.5 becomes 12.
                    Dim pesoNeto As Decimal = _PesoBrutoVisor - TaraPalets - TaraCajas
                    If Not (pesoNeto = 0 OrElse PesoNetoUdMedio = 0) Then
                        r = CInt(pesoNeto / PesoNetoUdMedio)
                    End If
                End If
            End If

            '3º Si no lo tengo les pongo 1 unidad por defecto.
            If r = 0 Then
                r = NumeroUnidadesDato
            End If
            If r = 0 Then Return 1

            Return r
        End Get
    End Property

    ''' <summary>
    ''' Asks the operator for the visor gross. It returns True when a value was accepted or when the
    ''' gross is computed, and False on cancel or error.
    ''' </summary>
    Public Function WinPantallaPreguntaPesoBruto(Optional ByVal porDefectoCero As Boolean = False) As Boolean
        Try

            Dim textoPeso As String
            If porDefectoCero Then
                textoPeso = ""
            Else
                textoPeso = Format(PesoBrutoVisor, "0.####")
            End If
            ' Fixed-weight articles with a computed gross are not asked: the breakdown is only
            ' shown, since the setter would ignore a typed value anyway.
            If Me.ElPesoBrutoEsCalculado Then
                Dim Mensaje As String = "ARTICULO DE PESO FIJO: " & Me.CodArticulo & vbCrLf
                Mensaje &= vbCrLf & "· Peso BRUTO = " & Format(PesoBrutoVisor, FormatoPeso)
                Mensaje &= vbCrLf & "· Peso NETO  = " & Format(NumeroUnidades * PesoNetoUdFijo, FormatoPeso)
                Mensaje &= vbCrLf & "· Peso TARA = " & Format(Tara, FormatoPeso)
                If TaraTapas <> 0 Then
                    Mensaje &= vbCrLf & "· Peso TARA TAPAS = " & Format(TaraTapas, FormatoPeso)
                End If
                MsgBox(Mensaje)
                Return True
            End If

            ' StrInputBox writes the typed text back into textoPeso, and the setter rounds the
            ' converted value to the weight format.
            If StrInputBox("PESO BRUTO VISOR:", textoPeso, True, False, "", False, False, True, False) Then
                PesoBrutoVisor = textoPeso.A_Decimal
                Return True
            End If
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Function WinPantallaPreguntaNumeroUnidades(Optional ByVal textoUnidades_ As String = "") As Boolean
        Try
            Dim metodoEntrada As String = ""
            ' The prompt noun depends on the record type, and a non-empty textoUnidades_ overrides
            ' it.
            Select Case _tipoRegistro
                Case tiposRegistro.BQ
                    metodoEntrada = "barquetas"
                Case tiposRegistro.PZ, tiposRegistro.CJ
                    metodoEntrada = "piezas"
                Case tiposRegistro.CT
                    metodoEntrada = "piezas // cuartos // canales"
                Case Else
                    metodoEntrada = "unidades"
            End Select
            If textoUnidades_ <> "" Then metodoEntrada = textoUnidades_
            ' The prompt starts from the current count, which is the estimate when no count was
            ' entered.
            Dim textoNumUnidades As String = NumeroUnidades.ToString
            If StrInputBox("Nº de " & metodoEntrada & ":", textoNumUnidades, True, False, "", False, False, True, False) Then
                NumeroUnidadesDato = textoNumUnidades.A_Integer
                Return True
            End If
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' PL records count packages as boxes and every other type as units, matching NumBultos.
    ''' </summary>
    Public Function WinPantallaPreguntarNumBultos() As Boolean
        If TipoRegistro = tiposRegistro.PL Then Return Me.WinPantallaPreguntaNumeroCajas
        Return Me.WinPantallaPreguntaNumeroUnidades()
    End Function
    Public Function WinPantallaPreguntaNumeroCajas() As Boolean
        Try
            If HayCajas Then
                Dim textoNumCajas As String = NumeroCajas.ToString
                If StrInputBox("Nº de cajas", textoNumCajas, True, False, "", False, False, True, False) Then
                    NumeroCajas = textoNumCajas.A_Integer
                    Return True
                End If
                Return False
            Else
                MsgBox("El tipo de registro " & _tipoRegistro.ToString & " no tiene cajas")
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resolves the box type. Types without boxes succeed at once; up to four allowed types are
    ''' offered in a picker, or applied directly when only one is allowed; an empty or longer list
    ''' falls back to the general touch selector of all box types.
    ''' </summary>
    Public Function WinPantallaPreguntarTipoCaja() As Boolean
        Try
            Select Case _tipoRegistro
                Case tiposRegistro.BQ, tiposRegistro.PZ, tiposRegistro.CT, tiposRegistro.CR
                    Return True
                Case Else
                    'Sigo
            End Select
            ' For example, "CI;CC;CV" splits into 3 entries and uses the picker, while five
            ' entries go to the general selector.
            If TiposPosiblesCaja <> "" AndAlso TiposPosiblesCaja.Split(";"c).Count <= 4 Then
                ' A single allowed type that is already chosen needs no question.
                If TiposPosiblesCaja = TipoCaja Then Return True
                ' Clearing also zeroes lid and straps through the TipoCaja setter. If the dialog
                ' is cancelled, the record remains without a box type.
                Me.TipoCaja = "" 'Reseteo porque el usuario verá en pantalla lo tomado por defecto
                Dim dr As DataRow = Nothing
                If InStr(TiposPosiblesCaja, ";") <> 0 Then
                    Dim f As New FrmSeleccionarCaja(_core, TiposPosiblesCaja)
                    If _parte <> "" Then
                        f.Text = "SELECCIONE CAJA: Parte: " & _parte & "   Línea: " & LineaParte.ToString & "   TiposCaja:" & TiposPosiblesCaja
                    Else
                        f.Text = "SELECCIONE CAJA: Artículo: " & CodArticulo & " - " & NombreArticulo
                    End If
                    If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                        dr = f.Z_DR
                        Me.TipoCaja = dr("Codigo").ToString
                        Return True
                    Else
                        Return False
                    End If

                Else
                    Me.TipoCaja = TiposPosiblesCaja
                    Return True
                End If
            End If

            ' The general selector returns an empty string when nothing is chosen, which is
            ' reported as False.
            Dim strCaja As String = _core.Empresa.ProduccionTiposCaja.WinPantallaSeleccionarTactil(Nothing, "", "", "{CampoCodigo}", "", "")
            If strCaja <> "" Then
                Me.TipoCaja = strCaja
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Public Function WinPantallaPreguntaNumeroPalets() As Boolean

        Try
            If HayPalets Then
                ' The count prompt starts empty rather than showing the current count.
                Dim strView As String = ""
                Dim txtPalets As String
                ' The label depends on the record type: CR asks for carts, CT for hooks, and every
                ' other type for pallets.
                Select Case TipoRegistro
                    Case tiposRegistro.CR
                        txtPalets = "Nº de carros/tinas"
                    Case tiposRegistro.CT
                        txtPalets = "Nº de ganchos"
                    Case Else
                        txtPalets = "Nº de palets"
                End Select
                If StrInputBox(txtPalets, strView, True, False, "", False, False, True, False) Then
                    NumeroPalets = strView.A_Integer
                    Return True
                End If
                Return False
            Else
                MsgBox("El tipo de registro " & _tipoRegistro.ToString & " no tiene palets/carros/ganchos")
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Asks for one tare and routes it through AplicarTara. The prompt starts empty, and cancelling
    ''' shows a message and returns False.
    ''' </summary>
    Public Function WinPantallaPreguntaTara() As Boolean
        Try
            Dim textoTara As String
            Select Case TipoRegistro
                Case tiposRegistro.PL
                    textoTara = "Tara de palet"
                Case tiposRegistro.CJ
                    textoTara = "Tara de caja"
                Case tiposRegistro.BQ, tiposRegistro.PZ
                    textoTara = "Tara de unidad"
                Case tiposRegistro.CR
                    textoTara = "Tara de carro"
                Case tiposRegistro.CT
                    textoTara = "Tara del gancho"
                Case Else
                    textoTara = "Tara"
            End Select

            Dim tara_ As String = ""
            If StrInputBox(textoTara, tara_, True, False, "", False, False, True, False) Then
                Return AplicarTara(tara_.A_Decimal)
            Else
                DarMensaje("Cancelado")
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Puts a single tare on the component that carries it: PL, CR and CT go to the pallet tare, CJ
    ''' to the box tare, BQ and PZ to the unit tare. Any other type uses the box tare if it has
    ''' boxes and the unit tare otherwise. Each target setter still applies its own rules, so a
    ''' non-editable pallet keeps its standard tare.
    ''' </summary>
    Public Function AplicarTara(ByVal tara_ As Decimal) As Boolean
        Select Case TipoRegistro
            Case tiposRegistro.PL
                TaraPalet = tara_

            Case tiposRegistro.CJ
                TaraCaja = tara_

            Case tiposRegistro.BQ, tiposRegistro.PZ
                TaraUnidad = tara_

            Case tiposRegistro.CR
                TaraPalet = tara_

            Case tiposRegistro.CT
                TaraPalet = tara_

            Case Else
                If HayCajas Then TaraCaja = tara_ Else TaraUnidad = tara_
        End Select
        Return True
    End Function


#End Region

    Public ReadOnly Property TaraUnidades() As Decimal
        Get
            ' Unit tares count only while destaring is on, for example 10 units of 0.02 give 0.20;
            ' otherwise they count as 0.
            If DestararUnidades Then Return Format(NumeroUnidades * TaraUnidad, FormatoPeso).A_Decimal
            Return 0
        End Get
    End Property
    Public ReadOnly Property Tara() As Decimal
        Get
            ' Total tare is the sum of the three rounded parts: units, boxes including lids, and
            ' pallets.
            Return TaraUnidades + TaraCajas + TaraPalets
        End Get
    End Property

#Region "Peso"

    Public ReadOnly Property EsPesoFijo() As Boolean
        Get
            If Not PesoNetoUdFijo = 0 Then Return True
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Fixed-weight articles have their gross computed, except when the PesoFijoBrutoReal_UD
    ''' parameter is on and the article row's TIPO_PRECIO is true. Variable-weight articles are
    ''' never computed.
    ''' </summary>
    Public ReadOnly Property ElPesoBrutoEsCalculado() As Boolean
        Get
            If EsPesoFijo Then
                If _core.ParametroConfiguracion("PesoFijoBrutoReal_UD").A_Boolean Then
                    If Not drArticulo Is Nothing AndAlso _core.dbE.A_Boolean(drArticulo("TIPO_PRECIO")) Then
                        Return False
                    End If
                    Return True
                Else
                    'El peso fijo es un teórico
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    '; Da el PB teórico calculado (peso fijo, etc...) NO cuenta con el visor!!!!
    Public ReadOnly Property PesoBrutoVisorTeoricoCalculado() As Decimal

        Get
            '; El peso neto en el visor siempre lleva incorporado el peso de las tapas, si las hubiera
            Dim PB As Decimal
            ' The theoretical gross is tare plus units times fixed unit weight, minus the lids for
            ' CJ to match what the visor holds. For example, tare 2.40 plus 4 units of 2.00 minus
            ' lids 0.40 gives 10.00; for variable weight only the tare remains.
            If TipoRegistro = tiposRegistro.CJ Then
                PB = Tara + (NumeroUnidades * PesoNetoUdFijo) - TaraTapas
            Else
                PB = Tara + (NumeroUnidades * PesoNetoUdFijo)
            End If
            Return PB
        End Get
    End Property

    Public Property PesoBrutoVisor() As Decimal
        Get
            ' For a computed gross, every read refreshes the stored field, so it follows later
            ' changes to tares or units.
            If ElPesoBrutoEsCalculado Then _PesoBrutoVisor = PesoBrutoVisorTeoricoCalculado
            Return _PesoBrutoVisor
        End Get
        Set(ByVal value As Decimal)
            Dim pbAnterior As Decimal = _PesoBrutoVisor
            ' A computed gross ignores the assigned value; otherwise the value is rounded to the
            ' weight format. The event fires only on an actual change of the stored field.
            If ElPesoBrutoEsCalculado Then
                _PesoBrutoVisor = PesoBrutoVisorTeoricoCalculado
            Else
                _PesoBrutoVisor = Format(value, FormatoPeso).A_Decimal
            End If
            If _PesoBrutoVisor <> pbAnterior Then RaiseEvent PesoBrutoVisor_Changed()
        End Set
    End Property
    Public ReadOnly Property PesoBrutoConTapas() As Decimal
        Get
            ' Adds the lids back for CJ, because the visor value excludes them.
            If TipoRegistro = tiposRegistro.CJ Then Return PesoBrutoVisor + TaraTapas
            Return PesoBrutoVisor
        End Get
    End Property
    ''' <summary>
    ''' Opens a list over SqlSelectArticulos and assigns the first column of the chosen row as
    ''' CodArticulo, which reloads the article data. The view type depends on whether a custom query
    ''' was set.
    ''' </summary>
    Public Function WinPantallaSeleccionarArticulo() As Boolean
        Try
            Dim sqlCodigo As String = SqlSelectArticulos
            Dim vistadef As String = "LogisticaSelArticulo"
            Dim vistipo As String

            If _SqlSelectArticulos = "" Then
                vistipo = "Evdebex"
            Else
                vistipo = "Pers"
            End If
            Dim ff As New DorraLor.FGridLista(DorraLor.FGridLista.Accion.Seleccion, _core.dbE, sqlCodigo, vistadef, vistipo, "Seleccione artículo", False, "", "", "")
            If ff.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not ff.z_DR_Actual Is Nothing Then
                    Dim coart As String = ff.z_DR_Actual(0).ToString
                    Me.CodArticulo = coart
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public ReadOnly Property PesoNeto() As Decimal
        Get
            ' Net is the gross with lids minus the total tare, rounded. For example, a CJ visor of
            ' 10.00 plus lids of 0.40 minus a tare of 2.40 gives 8.00.
            Return Format(PesoBrutoConTapas - Tara, FormatoPeso).A_Decimal
        End Get
    End Property
    Public Property NumBultos() As Integer
        Get
            ' PL records count boxes as packages; every other type, listed or not, counts units.
            Select Case TipoRegistro
                Case tiposRegistro.PL
                    Return NumeroCajas
                Case tiposRegistro.CJ
                    Return NumeroUnidades
                Case tiposRegistro.BQ, tiposRegistro.PZ
                    Return NumeroUnidades
                Case tiposRegistro.CR
                    Return NumeroUnidades
                Case tiposRegistro.CT
                    Return NumeroUnidades
            End Select
            Return NumeroUnidades
        End Get
        Set(ByVal value As Integer)
            ' The setter mirrors the getter: PL stores boxes, any other type stores the entered
            ' unit count.
            If TipoRegistro = tiposRegistro.PL Then
                If Not NumeroCajas = value Then NumeroCajas = value
            Else
                NumeroUnidadesDato = value
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Boxes per pallet as loaded from the article and copied by __Clonar.
    ''' </summary>
    Public Property CajasPalet() As Integer
    Public ReadOnly Property UdsCaja_articulo() As Integer '; Para que lo enlazan LEGACY y NUEVO
        Get
            Return _udsCaja_articulo
        End Get
    End Property
    ''' <summary>
    ''' Collects the article values, optionally overridden by a part line row, and passes them to
    ''' the public CargarDatosArticulo. It returns False without changes when no article row is
    ''' loaded.
    ''' </summary>
    Private Function CargarDatosParteArticulo(ByVal drParte As DataRow) As Boolean

        If _drArticulo Is Nothing Then Return False
        Dim nombreArt As String = _drArticulo("Nombre").ToString

        Dim tipoCajaArt As String
        Dim tiposCajaArt As String 'Disponibles si no he especificado tipo de caja
        Dim udsCaja As Integer
        If drParte Is Nothing Then
            tipoCajaArt = _drArticulo("Tipo_Caja").ToString
            tiposCajaArt = _drArticulo("TIPOS_CAJA").ToString
            udsCaja = _core.dbE.A_Integer(_drArticulo("UDS_CAJA"))
        Else 'Se carga la información del parte
            tiposCajaArt = drParte("TIPO_CAJA").ToString
            If tiposCajaArt = "" Then 'El parte no tiene la caja impresa; tengo que calcularla con los datos del artículo
                tiposCajaArt = _drArticulo("TIPOS_CAJA").ToString 'Esto puede ser una caja sola, varias o nada
                tipoCajaArt = _drArticulo("Tipo_Caja").ToString
            Else 'El parte trae una caja o varias
                ' A part listing several types, such as "CI;CC", leaves the choice to the operator
                ' through {Preguntar}; a single type is applied directly.
                If InStr(tiposCajaArt, ";") > 0 Then
                    tipoCajaArt = "{Preguntar}"
                Else
                    tipoCajaArt = tiposCajaArt
                End If
            End If
            ' Units per box from the part: 0 falls back to the article value, and -1 forces 0 so
            ' that NumeroUnidadesPrevistas estimates from weight or uses the entered units.
            udsCaja = _core.dbE.A_Integer(drParte("PIEZAS_CAJA"))
            If udsCaja = 0 Then
                udsCaja = _core.dbE.A_Integer(_drArticulo("UDS_CAJA"))
            ElseIf udsCaja = -1 Then 'P.N.D: Este es el mecanismo para que cuente con las unidades del palet
                udsCaja = 0
            End If
        End If
        _udsCaja_articulo = udsCaja
        Dim tipoPaletArt As String = _drArticulo("Tipo_Palet").ToString
        Dim cajasPaletArt As Integer = _core.dbE.A_Integer(_drArticulo("CAJAS_PALET"))
        Dim taraUnidad_articulo As Decimal = _core.dbE.A_Decimal(_drArticulo("TARA_BQTA"))
        Dim pesoFijo As Boolean = _core.dbE.A_Boolean(_drArticulo("CH_PESO_FIJO"))
        Dim pesoFijoValor As Decimal
        ' The fixed weight counts only when the article's CH_PESO_FIJO flag is set; otherwise 0
        ' marks the article as variable weight.
        If pesoFijo Then
            pesoFijoValor = _core.dbE.A_Decimal(_drArticulo("PESO_FIJO"))
        Else
            pesoFijoValor = 0
        End If
        Dim taraCajaArt As Decimal = _core.dbE.A_Decimal(_drArticulo("TARA"))
        Dim pesoMax As Decimal = _core.dbE.A_Decimal(_drArticulo("PESO_MAX"))
        Dim pesoMin As Decimal = _core.dbE.A_Decimal(_drArticulo("PESO_MIN"))
        Dim pesoMedio As Decimal = _core.dbE.A_Decimal(_drArticulo("PESO_MEDIO"))
        Return CargarDatosArticulo(nombreArt, tipoCajaArt, tiposCajaArt, udsCaja, _
                                      tipoPaletArt, _
                                      cajasPaletArt, _
                                      taraUnidad_articulo, pesoFijoValor, taraCajaArt, pesoMax, pesoMin, pesoMedio)
    End Function

#Region "Peso max/media/min"
    Private _pesoNetoUdMax As Decimal
    Public Property PesoNetoUdMax() As Decimal
        Get
            Return _pesoNetoUdMax
        End Get
        Set(ByVal value As Decimal)
            If _pesoNetoUdMax = value Then Exit Property
            _pesoNetoUdMax = value
            RaiseEvent PesoNetoUdMax_Changed()
        End Set
    End Property

    Private _pesoNetoUdMedio As Decimal
    Public Property PesoNetoUdMedio() As Decimal
        'Si el artículo es de peso fijo, se le calcula el peso medio
        Get
            ' When the gross is computed, the fixed weight is reported as the mean, so
            ' NumeroUnidadesPrevistas divides by it.
            If ElPesoBrutoEsCalculado Then Return PesoNetoUdFijo Else Return _pesoNetoUdMedio
        End Get
        Set(ByVal value As Decimal)
            Dim pesoAnterior As Decimal = _pesoNetoUdMedio
            _pesoNetoUdMedio = value
            If _pesoNetoUdMedio <> pesoAnterior Then
                RaiseEvent PesoNetoUdMedio_Changed()
                ' The mean unit weight feeds the unit estimate and, through it, the unit tare,
                ' hence Tara_Changed.
                RaiseEvent Tara_Changed()
            End If
        End Set
    End Property

    Private _pesoNetoUdMin As Decimal
    Public Property PesoNetoUdMin() As Decimal
        Get
            Return _pesoNetoUdMin
        End Get
        Set(ByVal value As Decimal)
            If _pesoNetoUdMin = value Then Exit Property
            _pesoNetoUdMin = value
            RaiseEvent PesoNetoUdMin_Changed()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Loads article data for the current state: a part with a line reads that line, while an
    ''' article code alone reads the article defaults. It returns False when neither is set or the
    ''' article row is missing.
    ''' </summary>
    Private Function CargarDatosArticulo() As Boolean

        If Not _parte = "" AndAlso _lineaParte > 0 Then
            Dim campoCodArtParte As String
            ' PZ and BQ prefer the line's piece article code and every other type prefers the box
            ' code, each falling back to the other column.
            If _tipoRegistro = tiposRegistro.PZ OrElse _tipoRegistro = tiposRegistro.BQ Then
                campoCodArtParte = "COALESCE(COD_PIEZAS,COD_CAJAS)"
            Else
                campoCodArtParte = "COALESCE(COD_CAJAS,COD_PIEZAS)"
            End If
            Dim sql As String = "SELECT " & campoCodArtParte & " CODIGO,TIPO_CAJA,PIEZAS_CAJA FROM TB_PARTES_PT"
            sql &= " WHERE PARTE=" & _parte.SQL_EntreComillas & " AND LINEA=" & _lineaParte.ToString
            Dim drParte As DataRow = _core.dbE.DimeDataRow(sql)
            ' When the line is missing, a message is shown and loading continues with a Nothing
            ' row, which applies the article defaults of the current code.
            If drParte Is Nothing Then
                DarMensaje("No encontrado " & Parte & vbCrLf & "Linea: " & _lineaParte)
            Else
                ' The flag stops the CodArticulo setter from clearing the line, and Finally resets
                ' it even if the assignment throws.
                _cargandoLineaParte = True
                Try
                    Me.CodArticulo = drParte(0).ToString
                Finally
                    _cargandoLineaParte = False
                End Try
            End If
            Return CargarDatosParteArticulo(drParte)
        ElseIf Not _codArticulo = "" Then
            If CargarDatosParteArticulo(Nothing) Then
                '; Aseguro que se calculen las unidades
                Me.NumeroUnidadesDato = 0
                Return True
            Else
                ' With no article row to load, the remembered units per box are reset as well.
                _udsCaja_articulo = 0
                Return False
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Applies article data in a fixed order: pallet type (which may prompt), boxes per pallet,
    ''' requested and allowed box types, fallback box tare, units per box, unit tare, fixed weight,
    ''' and unit weight limits with the mean.
    ''' </summary>
    Public Function CargarDatosArticulo(ByVal nombre_ As String,
                                        ByVal tipoCaja_ As String,
                                        ByVal tiposPosiblesCaja_ As String,
                                        ByVal udsCaja_ As Integer,
                                        ByVal tipoPalet_ As String,
                                        ByVal cajasPalet_ As Integer,
                                        ByVal taraUnidad_ As Decimal,
                                        ByVal pesoNetoUdFijo_ As Decimal,
                                        Optional ByVal taraCaja_ As Decimal = 0,
                                        Optional ByVal pesoNetoUdMax_ As Decimal = 0,
                                        Optional ByVal pesoNetoUdMin_ As Decimal = 0,
                                        Optional ByVal pesoNetoUdMedio_ As Decimal = 0) As Boolean

        '; Datos ARTICULO
        TipoPalet = tipoPalet_
        CajasPalet = cajasPalet_
        ' The requested type is applied first, and the allowed list below may then replace it.
        TipoCaja = tipoCaja_
        _tiposPosiblesCaja = tiposPosiblesCaja_ 'OJO la caja se lleva la TAPA
        '; Si se han pasado varias cajas posibles, no refrescar por defecto la TipoCaja (salvo que haya parte --> linea)
        If _tiposPosiblesCaja <> "" Then
            ' A single allowed type replaces the requested one. Several types switch to
            ' {Preguntar} only when no type is set yet or a part is loaded; otherwise the current
            ' type stays.
            If InStr(_tiposPosiblesCaja, ";") = 0 Then
                TipoCaja = _tiposPosiblesCaja
            ElseIf _tipoCaja = "" OrElse _parte <> "" Then
                TipoCaja = "{Preguntar}"
            End If
        End If
        '; OJO: La TAPA se lleva ya incorporada (y no se suma a la tara) si el artículo lleva tapa (peso justo; no es puesta por el operario)
        If TipoCaja = "" Then TaraCaja = taraCaja_ 'La tara caja estándar

        UnidadesCaja = udsCaja_
        TaraUnidad = taraUnidad_
        ' The fixed weight is set before the mean because the mean getter returns the fixed weight
        ' whenever the gross is computed.
        PesoNetoUdFijo = pesoNetoUdFijo_
        ' Zero limits fall back to the PesoMinimo and PesoMaximo configuration parameters.
        If pesoNetoUdMin_ = 0 Then pesoNetoUdMin_ = _core.ParametroConfiguracion("PesoMinimo").A_Decimal
        If pesoNetoUdMax_ = 0 Then pesoNetoUdMax_ = _core.ParametroConfiguracion("PesoMaximo").A_Decimal
        PesoNetoUdMax = pesoNetoUdMax_
        PesoNetoUdMin = pesoNetoUdMin_
        PesoNetoUdMedio = pesoNetoUdMedio_

        Return True
    End Function

#Region "NuevaLogistica"

    '; Logísticas de Peso Variable SIN LÍNEA NI PARTE
    '; Carros/gancho
    Public Shared Function __NuevaLogistica_CT(ByVal core As __Core, ByVal codArticulo As String, ByVal tara As Decimal, ByVal neto As Decimal, Optional ByVal numUnidades As Integer = 1) As __Logistica
        ' Gross is tara + neto on one pallet with no boxes, and the whole tare goes on the pallet.
        ' For example, tara 3 and neto 97 give gross 100, pallet tare 3 and net 97.
        Dim nuevaLogistica As New __Logistica(core, tiposRegistro.CT, codArticulo, tara + neto, 1, 0, False, numUnidades)
        nuevaLogistica.TaraPalet = tara 'Equivalente a la tara de los ganchos
        Return nuevaLogistica
    End Function
    Public Shared Function __NuevaLogistica_CR(ByVal core As __Core, ByVal codArticulo As String, ByVal tara As Decimal, ByVal neto As Decimal) As __Logistica
        ' Same pattern as the CT factory with exactly one unit: the whole tare is carried as
        ' pallet tare.
        Dim nuevaLogistica As New __Logistica(core, tiposRegistro.CR, codArticulo, tara + neto, 1, 0, False, 1)
        nuevaLogistica.TaraPalet = tara
        Return nuevaLogistica
    End Function
    '; Pezas
    Public Shared Function __NuevaLogistica_PZ(ByVal core As __Core, ByVal codArticulo As String, ByVal tara As Decimal, ByVal neto As Decimal) As __Logistica
        ' Destaring is on with one unit, so the whole tare is carried as unit tare and the net
        ' equals neto.
        Dim nuevaLogistica As New __Logistica(core, tiposRegistro.PZ, codArticulo, tara + neto, 0, 0, True, 1)
        nuevaLogistica.TaraUnidad = tara
        Return nuevaLogistica
    End Function
    Public Shared Function __NuevaLogistica_BQ(ByVal core As __Core, ByVal codArticulo As String, ByVal tara As Decimal, ByVal neto As Decimal) As __Logistica
        Dim nuevaLogistica As New __Logistica(core, tiposRegistro.BQ, codArticulo, tara + neto, 0, 0, True, 1)
        nuevaLogistica.TaraUnidad = tara
        Return nuevaLogistica
    End Function
    Public Shared Function __NuevaLogistica_CJ(ByVal core As __Core, ByVal codArticulo As String, ByVal tara As Decimal, ByVal neto As Decimal, Optional ByVal numUnidades As Integer = 0) As __Logistica
        ' Builds one box with destaring off. If the article's box type has a different tare, the
        ' type is dropped and the given tare used; for example, a type tare of 0.80 with tara 1.20
        ' ends with no type and a box tare of 1.20.
        Dim nuevaLogistica As __Logistica = New __Logistica(core, tiposRegistro.CJ, codArticulo, tara + neto, 0, 1, False, numUnidades)
        If nuevaLogistica.TipoCaja = "" Then
            nuevaLogistica.TaraCaja = tara
        Else
            If nuevaLogistica.TaraCaja = tara Then

            Else
                '; Casos de cajas tipo madeira (decomisan)
                nuevaLogistica.TipoCaja = ""
                nuevaLogistica.TaraCaja = tara
            End If
        End If

        Return nuevaLogistica
    End Function
    Public Shared Function __NuevaLogistica_PL(ByVal core As __Core, ByVal codArticulo As String, ByVal taraPalet As Decimal, ByVal neto As Decimal, ByVal numCajas As Integer, Optional ByVal taraCaja As Decimal = 0) As __Logistica

        ' Gross is rebuilt as pallet tare + net + boxes times box tare, for example 25 + 400 + 40
        ' x 0.5 = 445.
        Dim taraBruto As Decimal = taraPalet + neto + (numCajas * taraCaja)
        Dim nuevaLogistica As New __Logistica(core, tiposRegistro.PL, codArticulo, taraBruto, 1, numCajas, False)
        nuevaLogistica.TaraPalet = taraPalet
        nuevaLogistica.TaraCaja = taraCaja 'Esta debería ser 0? si va suelta va a madif la caja
        Return nuevaLogistica
    End Function


    '; CLONA UN ELEMENTO EN MEMORIA QUE QUIERO DESCUADRAR
    Public Shared Function __Clonar(ByVal inicial As __Logistica) As __Logistica
        ' Constructs a copy from the article code, which loads the article defaults, and then
        ' overwrites pallet, box and unit data with the original's values.
        With inicial
            Dim copia As __Logistica = New __Logistica(.Core, .TipoRegistro, .CodArticulo, .PesoBrutoVisor, .NumeroPalets, .NumeroCajas, .DestararUnidades, .NumeroUnidadesDato)
            ' Type before tare: TipoPalet imposes the standard tare, and TaraPalet then restores
            ' the original value, marked as entered if it differs.
            copia.TipoPalet = .TipoPalet
            copia.TaraPalet = .TaraPalet
            copia.CajasPalet = .CajasPalet

            copia.TipoCaja = .TipoCaja
            copia.TaraCaja = .TaraCaja

            copia.TaraUnidad = .TaraUnidad
            copia.UnidadesCaja = .UnidadesCaja

            copia.NumeroUnidadesDato = .NumeroUnidadesDato

            ' Gross is set last so that it is rounded or recalculated against the copied tares.
            copia.PesoBrutoVisor = .PesoBrutoVisor
            Return copia
        End With
    End Function
    Public Function Clonar() As __Logistica
        Return __Clonar(Me)
    End Function

    ''' <summary>
    ''' Picks the record type from the origin and the tare and net through TipoRegistroPorDefecto,
    ''' then delegates to the matching factory.
    ''' </summary>
    Public Shared Function __NuevaLogistica(ByVal core As __Core, ByVal tipoOrigen As __Core.__Empresa.__ProduccionElementos.tiposOrigen, ByVal codArticulo As String, ByVal tara As Decimal, ByVal pesoNeto As Decimal, ByVal uds As Integer) As __Logistica

        '; IMPORTANTE: A la tipificación de logísticas se llega por 2 caminos:
        ' 1) En la entrada de datos en el CENTRO PRODUCTIVO --> SI SE TIENEN EN CUENTA EL NÚMERO DE PALETS, CAJAS, ETC...
        ' 2) Al originar un elemento logístico en base a su código QR --> SE DEDUCE LA TIPOLOGÍA DEL ELEMENTO POR SUS PASOS PREVIOS
        Dim tipoRegistroDefecto As tiposRegistro = core.Empresa.Produccion.TiposRegistros.TipoRegistroPorDefecto(tipoOrigen, CDbl(tara), CDbl(pesoNeto))

        Dim logistica_ As __Logistica
        Select Case tipoRegistroDefecto
            Case tiposRegistro.PZ
                logistica_ = __NuevaLogistica_PZ(core, codArticulo, tara, pesoNeto)
                ' The PZ, BQ and CR factories start with one unit, so only counts above 1 are
                ' applied.
                If uds > 1 Then logistica_.NumeroUnidadesDato = uds
            Case tiposRegistro.BQ
                logistica_ = __NuevaLogistica_BQ(core, codArticulo, tara, pesoNeto)
                If uds > 1 Then logistica_.NumeroUnidadesDato = uds
            Case tiposRegistro.CR
                logistica_ = __NuevaLogistica_CR(core, codArticulo, tara, pesoNeto)
                If uds > 1 Then logistica_.NumeroUnidadesDato = uds
            Case tiposRegistro.CT
                logistica_ = __NuevaLogistica_CT(core, codArticulo, tara, pesoNeto, uds)
            Case tiposRegistro.CJ
                logistica_ = __NuevaLogistica_CJ(core, codArticulo, tara, pesoNeto, uds)
            Case tiposRegistro.PL
                ' For PL, uds is passed as the box count with a zero box tare.
                logistica_ = __NuevaLogistica_PL(core, codArticulo, tara, pesoNeto, uds, 0)
            Case Else
                ' Any type not listed falls back to the CJ factory.
                logistica_ = __NuevaLogistica_CJ(core, codArticulo, tara, pesoNeto, uds)
        End Select

        Return logistica_


    End Function


    Public Shared Function __NuevaLogistica(ByVal core As __Core, ByVal id As String) As __Logistica
        Dim drElem As DataRow = core.Empresa.ProduccionElementos.DataRow(id)
        If drElem Is Nothing Then
            ' When no element has that id, the failure is reported through W_Ko and Nothing is
            ' returned.
            core.Utilidades.W_Ko("No encontrado: " & id, 0, False)
            Return Nothing
        End If
        Return __NuevaLogistica(core, drElem)
    End Function

    ''' <summary>
    ''' Rebuilds a record from a stored production element row. Counts and per-item tares are
    ''' derived from stored totals, the article-based record is corrected where stored data differ,
    ''' and finally the stored total TARA is reconciled.
    ''' </summary>
    Public Shared Function __NuevaLogistica(ByVal core As __Core, ByVal drId As DataRow) As __Logistica
        If drId Is Nothing Then Throw New System.Exception("Logistica: No se ha indicado el datarow del elemento")

        Dim tipoRegistroElem As tiposRegistro = core.Empresa.Produccion.TiposRegistros.DimeTipoRegistro(drId("TipoRegistro").ToString)
        Dim codArticuloElem As String = drId("COD_ARTICULO").ToString
        Dim numPalets As Integer = core.dbE.A_Integer(drId("NumPalets"))
        Dim tipoCajaElem As String = drId("TipoCaja").ToString
        Dim numCajas As Integer = core.dbE.A_Integer(drId("NumCajas"))
        Dim numBultosElem As Integer = core.dbE.A_Integer(drId("Num_Bultos"))
        Dim numUds As Integer = core.dbE.A_Integer(drId("NumUnidades"))

        ' Rows holding only Num_Bultos: PL counts them as boxes, CJ as boxes when the row has an
        ' IdTorre and as units otherwise, and other types as units.
        If numCajas = 0 AndAlso numUds = 0 Then
            Select Case tipoRegistroElem
                Case tiposRegistro.PL
                    numCajas = numBultosElem
                Case tiposRegistro.CJ
                    If drId("IdTorre").ToString <> "" Then
                        numCajas = numBultosElem
                    Else
                        numUds = numBultosElem
                    End If
                Case Else
                    numUds = numBultosElem
            End Select
        End If


        Dim tipoPaletElem As String = drId("TipoPalet").ToString
        Dim taraUnidadesElem As Decimal = core.dbE.A_Decimal(drId("TaraUnidades"))
        Dim taraCajasElem As Decimal = core.dbE.A_Decimal(drId("TaraCajas"))
        Dim taraPaletsElem As Decimal = core.dbE.A_Decimal(drId("TaraPalets"))
        Dim taraUnidadElem As Decimal 'UnidadesDePalet da el espacio de la caja en que se hayan
        ' Per-item tares are totals divided by counts; for example, TaraCajas 2.00 over 4 boxes
        ' gives 0.50. A zero total or count leaves 0.
        If Not taraUnidadesElem = 0 AndAlso Not numUds = 0 Then
            taraUnidadElem = taraUnidadesElem / numUds
        End If
        Dim destararUds As Boolean
        ' Destaring is on whenever the row stored any unit tare.
        If Not taraUnidadesElem = 0 Then
            destararUds = True
        Else
            destararUds = False
        End If

        Dim taraPaletElem As Decimal
        taraPaletElem = 0
        If Not taraPaletsElem = 0 AndAlso Not numPalets = 0 Then
            taraPaletElem = taraPaletsElem / numPalets
        End If
        Dim taraCajaElem As Decimal
        taraCajaElem = 0
        If Not taraCajasElem = 0 AndAlso Not numCajas = 0 Then
            taraCajaElem = taraCajasElem / numCajas
        End If


        Dim unidadesCajaElem As Integer = 0
        If Not numUds = 0 AndAlso Not numCajas = 0 Then
            ' The quotient is rounded by CInt, for example 25 units in 4 boxes give 6.
            unidadesCajaElem = CInt(numUds / numCajas)
        End If
        Dim pesoBruto As Decimal = core.dbE.A_Decimal(drId("PESO_BRUTO"))
        Dim taraElem As Decimal = core.dbE.A_Decimal(drId("TARA"))
        Dim logistica_ As New __Logistica(core, tipoRegistroElem, codArticuloElem, pesoBruto, numPalets, numCajas, destararUds, numUds)
        '; Palet distinto
        If Not tipoPaletElem = "" AndAlso Not logistica_.TipoPalet = tipoPaletElem Then logistica_.TipoPalet = tipoPaletElem 'Iguala las taras
        ' The stored per-pallet tare overrides the standard one only if it differs, subject to the
        ' TaraPalet editing rules.
        If Not taraPaletElem = 0 AndAlso Not taraPaletElem = logistica_.TaraPalet Then logistica_.TaraPalet = taraPaletElem
        '; TaraCaja distinta
        If Not tipoCajaElem = "" AndAlso Not logistica_.TipoCaja = tipoCajaElem Then logistica_.TipoCaja = tipoCajaElem
        '; TARA UNIT distinta
        If Not taraCajaElem = logistica_.TaraCaja AndAlso Not taraCajaElem = 0 Then logistica_.TaraCaja = taraCajaElem
        ' The unit tare is replaced only when the stored total differs from tare times units by
        ' more than 0.01, so rounding in the stored total does not override the article's tare.
        If Not taraUnidadElem = 0 AndAlso Not taraUnidadElem = logistica_.TaraUnidad AndAlso Math.Abs(logistica_.TaraUnidad * numUds - taraUnidadesElem) > 0.01 Then logistica_.TaraUnidad = taraUnidadElem
        '; Unidades/caja
        If Not unidadesCajaElem = 0 AndAlso Not unidadesCajaElem = logistica_.UnidadesCaja Then logistica_.UnidadesCaja = unidadesCajaElem

        If tipoRegistroElem = tiposRegistro.CJ Then
            logistica_.PesoBrutoVisor = pesoBruto - logistica_.TaraTapa
        Else
            logistica_.PesoBrutoVisor = pesoBruto
        End If

        '; Cuadrar la tara
        If taraElem = logistica_.Tara Then
            'Nada mas que cuadrar
        Else
            ' First attempt: toggle destaring and check whether the computed tare then matches. If
            ' not, the toggle is undone and the tare is forced according to the record type.
            logistica_.DestararUnidades = Not logistica_.DestararUnidades
            If taraElem = logistica_.Tara Then
            Else
                logistica_.DestararUnidades = Not logistica_.DestararUnidades
                Select Case logistica_.TipoRegistro
                    Case tiposRegistro.BQ, tiposRegistro.PZ
                        If taraElem = 0 Then
                            logistica_.DestararUnidades = False
                        Else
                            logistica_.DestararUnidades = True
                            If Not taraUnidadElem = 0 Then
                                ' BQ and PZ with a tare rederive the units from it, for example
                                ' 0.60 / 0.20 = 3, with at least 1. The unit tare is then set so
                                ' that units times tare equals the stored tare.
                                logistica_.NumeroUnidadesDato = CInt(taraElem / taraUnidadElem)
                            End If
                            If logistica_.NumeroUnidades = 0 Then logistica_.NumeroUnidadesDato = 1
                            logistica_.TaraUnidad = taraElem / logistica_.NumeroUnidades
                        End If
                    Case tiposRegistro.CT, tiposRegistro.CR 'Gancho
                        ' For CT and CR, whatever the unit tare does not cover is put on the
                        ' pallet tare.
                        logistica_.TaraPalet = taraElem - logistica_.TaraUnidades 'La tara "se la lleva el palet" (gancho)
                    Case tiposRegistro.CJ
                        ' CJ uses at least one box and no unit destaring, and spreads the stored
                        ' tare over the boxes, for example 2.40 over 3 boxes gives 0.80.
                        If logistica_.NumeroCajas = 0 Then logistica_.NumeroCajas = 1
                        logistica_.DestararUnidades = False 'NO SE DESTARAN LAS UNIDADES
                        logistica_.TaraCaja = taraElem / logistica_.NumeroCajas 'Tara resultante posible
                    Case tiposRegistro.PL
                        If logistica_.NumeroPalets = 0 Then logistica_.NumeroPalets = 1
                        ' The pallet tare needed is the stored tare minus boxes and units, for
                        ' example 30.00 - 4.00 - 0 = 26.00. A non-editable pallet type is cleared
                        ' first so that the TaraPalet setter accepts the value.
                        Dim tpaletBuscada As Decimal = (taraElem - logistica_.TaraCajas) - logistica_.TaraUnidades
                        If Math.Abs(logistica_.TaraPalet - tpaletBuscada) > 0.01 Then
                            If logistica_.TaraPaletEditable Then
                                logistica_.TaraPalet = tpaletBuscada
                            Else
                                DarMensaje("Palet desasignado para cuadrar taras")
                                logistica_.TipoPalet = ""
                                logistica_.TaraPalet = tpaletBuscada
                            End If
                        Else
                            'La tara ya estaba cuadrada.
                        End If
                    Case Else
                        MsgBox("Las taras no cuadran...")
                End Select
            End If
        End If

        Return logistica_

    End Function
#End Region


    ''' <summary>
    ''' Compares two records by type, pallet, box and unit tares, total tare, net and unit count.
    ''' Pallet or box types are compared only when the matching tare is nonzero, and article codes
    ''' and pallet or box counts are not compared.
    ''' </summary>
    Public Shared Function SonIguales(ByVal logistica1 As __Logistica, ByVal logistica2 As __Logistica) As Boolean
        'Pueden ser iguales pq no tienen tara de palet,caja,no hay diferencia de tipopalet,tipocaja, etc...
        If logistica1.TipoRegistro <> logistica2.TipoRegistro Then Return False
        If Not logistica1.TaraPalets = logistica2.TaraPalets Then Return False
        If Not logistica1.TaraPalets = 0 AndAlso logistica1.TipoPalet <> logistica2.TipoPalet Then Return False

        If Not logistica1.TaraCajas = logistica2.TaraCajas Then Return False
        If Not logistica1.TaraCajas = 0 AndAlso logistica1.TipoCaja <> logistica2.TipoCaja Then Return False
        If Not logistica1.TaraUnidades = logistica2.TaraUnidades Then Return False
        If Not logistica1.Tara = logistica2.Tara Then Return False
        If Not logistica1.PesoNeto = logistica2.PesoNeto Then Return False
        If Not logistica1.NumeroUnidades = logistica2.NumeroUnidades Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Builds the record for what remains of inicial once final is taken from it. Counts are worked
    ''' out per record type, units and net are differences floored at zero, and the gross is rebuilt
    ''' from the net. Splits not listed for the initial type throw.
    ''' </summary>
    Public Shared Function Diferencia(ByVal inicial As __Logistica, ByVal final As __Logistica) As __Logistica
        ' Starts with inicial's counts, so cases that set nothing keep all of inicial's pallets or
        ' boxes.
        Dim dif As New __Logistica(inicial.Core, inicial.TipoRegistro, inicial.CodArticulo, inicial.PesoBrutoVisor, inicial.NumeroPalets, inicial.NumeroCajas, inicial.DestararUnidades, inicial.NumeroUnidadesDato)
        '; CAJA PALET
        dif.TipoCaja = inicial.TipoCaja
        dif.TipoPalet = inicial.TipoPalet
        Select Case inicial.TipoRegistro
            '######## a) ACTUAL ES PALET y ... ####################
            Case tiposRegistro.PL
                Select Case final.TipoRegistro
                    Case tiposRegistro.PL
                        If inicial.TipoPalet = final.TipoPalet Then
                            If inicial.NumeroPalets > final.NumeroPalets Then
                                ' With the same pallet type, dif gets the pallet difference but at
                                ' least 1, for example 3 - 1 = 2 and 1 - 1 = 1.
                                dif.NumeroPalets = Math.Max(inicial.NumeroPalets - final.NumeroPalets, 1)
                            Else
                                dif.NumeroPalets = 1
                            End If
                        Else
                            'Si el palet es distinto siempre consumo todos los palets
                        End If
                        ' Boxes are the difference clamped between 0 and the initial count, for
                        ' example 44 - 10 = 34 and 10 - 44 = 0.
                        dif.NumeroCajas = Math.Max(Math.Min(inicial.NumeroCajas - final.NumeroCajas, inicial.NumeroCajas), 0) '44-44+10=10
                    Case tiposRegistro.CJ
                        ' A box taken from a pallet leaves at least one box in the difference, for
                        ' example 5 - 5 gives 1.
                        dif.NumeroCajas = Math.Max(inicial.NumeroCajas - final.NumeroCajas, 1)
                    Case tiposRegistro.PZ
                        'Sin diferencia de cajas.
                    Case tiposRegistro.BQ
                        'consumo la línea entera
                    Case Else
                        Throw New Exception("Un registro de PALET no se puede dividir en un registro " & final.TipoRegistro.ToString)
                End Select
                '######## a) ACTUAL ES CARRO / CANAL ####################
            Case tiposRegistro.CR
                Select Case final.TipoRegistro
                    Case tiposRegistro.CR
                        'Garantizo no perder la portabilidad de la linea.
                        If inicial.NumeroPalets > 0 AndAlso Not inicial.TipoPalet = final.TipoPalet AndAlso Not inicial.TipoPalet = "" Then

                            Throw New Exception("El tipo de carro debe ser: " & inicial.TipoPalet)
                        End If
                        ' A typed initial carrier with pallets requires the same type in final;
                        ' the count then follows the at-least-one rule, for example 2 - 2 gives 1.
                        dif.NumeroPalets = Math.Max(inicial.NumeroPalets - final.NumeroPalets, 1)
                    Case tiposRegistro.PZ
                        'Sin diferencia de cajas.
                    Case tiposRegistro.BQ
                        'consumo la línea entera
                    Case Else
                        Throw New Exception("Un registro de CARRO/TINA no se puede dividir en un registro " & final.TipoRegistro.ToString)
                End Select
                '######## a) ACTUAL ES GANCHO ####################
            Case tiposRegistro.CT
                Select Case final.TipoRegistro
                    Case tiposRegistro.CT
                        'Garantizo no perder la portabilidad de la linea.
                        If inicial.NumeroPalets > 0 AndAlso Not inicial.TipoPalet = final.TipoPalet AndAlso Not inicial.TipoPalet = "" Then
                            Throw New Exception("El tipo de gancho debe ser: " & inicial.TipoPalet)
                        End If
                        dif.NumeroPalets = Math.Max(inicial.NumeroPalets - final.NumeroPalets, 1)
                    Case tiposRegistro.PZ
                        'Sin diferencia de cajas.
                    Case Else
                        Throw New Exception("Un registro CT de CUARTO no se puede dividir en un registro " & final.TipoRegistro.ToString)
                End Select
                '######## a) ACTUAL ES CAJA ####################
            Case tiposRegistro.CJ
                Select Case final.TipoRegistro
                    Case tiposRegistro.CJ
                        'Garantizo no perder la portabilidad de la linea.
                        If inicial.NumeroCajas > 0 AndAlso Not inicial.TipoCaja = final.TipoCaja AndAlso Not inicial.TipoCaja = "" Then
                            Throw New Exception("El tipo de caja debe ser: " & inicial.TipoCaja)
                        End If
                        ' Same at-least-one rule for boxes, applied after the same-type check on
                        ' box types.
                        dif.NumeroCajas = Math.Max(inicial.NumeroCajas - final.NumeroCajas, 1)
                    Case tiposRegistro.PZ
                        'Sin diferencia de cajas.
                    Case tiposRegistro.BQ
                        'consumo la línea entera
                    Case Else
                        Throw New Exception("Un registro CJ de CAJA no se puede dividir en un registro " & final.TipoRegistro.ToString)
                End Select
            Case tiposRegistro.PZ
                '######## a) ACTUAL ES UNIDAD ####################
                Select Case final.TipoRegistro
                    Case tiposRegistro.PZ 'OK
                    Case Else
                        Throw New Exception("Un registro PZ de PIEZA no se puede dividir en un registro " & final.TipoRegistro.ToString)
                End Select
            Case tiposRegistro.BQ
                '######## a) ACTUAL ES BARQUETA ####################
                Select Case final.TipoRegistro
                    Case tiposRegistro.BQ
                    Case Else
                        Throw New Exception("Un registro BQ de BARQUETA no se puede dividir en un registro " & final.TipoRegistro.ToString)
                End Select
            Case Else
                ' Types not listed above subtract pallets and boxes floored at zero, with no type
                ' checks.
                dif.NumeroPalets = Math.Max(inicial.NumeroPalets - final.NumeroPalets, 0)
                dif.NumeroCajas = Math.Max(inicial.NumeroCajas - final.NumeroCajas, 0)
        End Select
        'UNIDADES
        dif.NumeroUnidadesDato = Math.Max(inicial.NumeroUnidades - final.NumeroUnidades, 0)

        'Peso
        If True Then
            'El peso bruto lo calculo a partir del peso neto para evitar variaciones.
            Dim difPeso As Decimal
            ' The net difference is floored at zero, for example 8.00 - 3.00 = 5.00. The gross is
            ' rebuilt as net + dif's tare (less lids for CJ), so dif.PesoNeto returns this net
            ' after rounding, unless dif's gross is computed, in which case the setter ignores the
            ' value.
            difPeso = Math.Max(inicial.PesoNeto - final.PesoNeto, 0)
            If dif.TipoRegistro = tiposRegistro.CJ Then
                dif.PesoBrutoVisor = difPeso + dif.Tara - dif.TaraTapas
            Else
                dif.PesoBrutoVisor = difPeso + dif.Tara
            End If
        End If

        Return dif
    End Function

End Class
