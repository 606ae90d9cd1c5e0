' Manages label printers (etiquetadoras) and label formats for the current workstation, and
' supplies the WinForms controls used to pick them. __TiposEtiquetadoras and __Etiquetadoras are
' master-table wrappers, each created lazily on first use. CargarDatoEtiquetadora reads the
' workstation's printers and fills the EtiquetadoraActual state; SqlListaEtiquetas and
' RellenaComboEtiquetadoras then read that state to filter label lists and preselect the printer.
' DimeFormatoEtiqueta returns a label's content, either stored inline or read from a file, and
' caches the most recent result. __PanelEtiquetado links a label combo, a printer combo, a caption
' label and a view button through these calls.
Option Strict Off

Imports SW
Imports StrExtensiones
Imports CalriRia.__Core.__Utilidades
Imports CalriRia.__Core.__Utilidades.__Etiquetado

Partial Public Class __Core

    Partial Public Class __Utilidades

        Partial Public Class __Etiquetado

#Region "Tipos etiquetadoras"

            ''' <summary>
            ''' Master wrapper over the printer-type table, built entirely by the base-class
            ''' constructor.
            ''' </summary>
            Public Class __TiposEtiquetadoras
                Inherits NorsaNia.__Maestro

                Friend Sub New(cnx As NorsaNia.__Conexion)
                    MyBase.New(cnx, "TiposEtiquetadoras", NorsaNia.__Maestro.Crear_DD("TB_ETIQ_TIPOS", "ETIT", "", "Codigo", "Descripcion", _
                               "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", _
                               "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), _
                               "Tipos de etiquetadoras", 0, 0)
                End Sub
            End Class

            ''' <summary>
            ''' Built on first access from the core connection, then reused for every later access.
            ''' </summary>
            Public ReadOnly Property TiposEtiquetadoras() As __TiposEtiquetadoras
                Get
                    If _TiposEtiquetadoras Is Nothing Then _TiposEtiquetadoras = New __TiposEtiquetadoras(_core.Conexion)
                    Return _TiposEtiquetadoras
                End Get
            End Property

#End Region

#Region "Etiquetadoras"

            ''' <summary>
            ''' Master wrapper over the per-workstation printer table, plus a touch-screen picker
            ''' for one workstation's printers.
            ''' </summary>
            Public Class __Etiquetadoras
                Inherits NorsaNia.__Maestro

                Friend Sub New(cnx As NorsaNia.__Conexion)
                    MyBase.New(cnx, "Etiquetadoras", NorsaNia.__Maestro.Crear_DD("TB_ETIQ_PUESTOS", "ETIM", "", "Puesto,Numero", "Descripcion", _
                               "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", _
                               "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), _
                               "Etiquetadoras", 0, 0)
                End Sub

                ''' <summary>
                ''' Returns the chosen printer number, or 0 when the user cancels, the returned code
                ''' is not numeric, or an error occurs. A caller that passes this 0 straight into
                ''' CargarDatoEtiquetadora would load the workstation's first printer, not "none".
                ''' </summary>
                Public Function WinPantallaSeleccionarEtiquetadora(puesto As String) As Integer
                    Try
                        Dim resu As String = ""

                        ' Limits the picker to rows of the given workstation. The value is quoted
                        ' so it goes into the SQL filter as a literal.
                        Dim seleccionarDe As String = "Puesto=" & SQL_EntreComillas(puesto, "'")
                        Dim codEtiquetadora As String = MyBase.WinPantallaSeleccionarTactil(Nothing, seleccionarDe, resu, "{CampoCodigo}", "Numero,Descripcion", "")

                        ' An empty code means the picker was closed without a choice. The user
                        ' sees a message and 0 is returned.
                        If codEtiquetadora = "" Then
                            Util.DarMensaje("Cancelado")
                            Return 0
                        End If

                        ' Codes that cannot be parsed as numbers fall through and return 0, the
                        ' same result as a cancel.
                        If IsNumeric(codEtiquetadora) Then
                            Return CInt(codEtiquetadora)
                        End If

                        Return 0

                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                    Return 0
                End Function

            End Class

            ''' <summary>
            ''' Created lazily in the same way as TiposEtiquetadoras, one instance per __Etiquetado.
            ''' </summary>
            Public ReadOnly Property Etiquetadoras() As __Etiquetadoras
                Get
                    If _Etiquetadoras Is Nothing Then _Etiquetadoras = New __Etiquetadoras(_core.Conexion)
                    Return _Etiquetadoras
                End Get
            End Property

#End Region

            ''' <summary>
            ''' Snapshot of one printer row as loaded by CargarDatoEtiquetadora. Assigning Nothing
            ''' resets every field to its default, so NumeroEtiquetadora = 0 means no printer is
            ''' loaded.
            ''' </summary>
            Public Structure Etiquetadora
                Public NumeroEtiquetadora As Integer
                Public NombreEtiquetadora As String
                Public TipoEtiquetadora As String   ' p.ej ZEBRA, EVOLIS, etc..
                Public Conexion_SPA As String       ' p.ej. "LPT1" si lo hubiera
                ''' <summary>
                ''' Parsed from the Serie_Puerto column as an integer.
                ''' </summary>
                Public NumeroPuerto As Integer
                Public ConfiguracionPuerto As String
                Public MilisegundosPausaLineas As Integer '(NO USAR ACTUALMENTE)
                ''' <summary>
                ''' Filled from the MilisegundosFinal column.
                ''' </summary>
                Public MilisegundosPausaFinal As Integer
                Public ArchivoDestino As String
                Public ArchivoPrograma As String
            End Structure

            ''' <summary>
            ''' Integer label categories. DimeCondicionTipo maps only some of them to a flag column;
            ''' every other value applies no category filter.
            ''' </summary>
            Public Enum TiposEtiqueta As Integer
                Matanza = 0
                Recepcion = 1
                Despiece = 2
                Pieza = 3
                Producto = 4
                Agrupacion_caja = 5
                Agrupacion_palet = 6
                Picking = 7
                Expedicion = 8
                Deposito = 9
                Generica = 10
                Tercero = 11
                Articulo = 12
                Ticket = 13
                CajaE2 = 14
                Sin_definir = 15
                Variables = 16
                Recolocada = 17
                InternaCaja = 18
                ' Labels 027 uses.
                Albaranes_Compra_Salida = 19
                Ubicacion = 20
                Primera = 21
                PaletKJ = 22
                FechaVentaLote = 23
                ExpedicionGrande = 24
                Envasado = 25
                Devolucion = 26
            End Enum

            ''' <summary>
            ''' Loads one printer of the current workstation into _EtiquetadoraActual and records
            ''' how many printers the workstation has. Passing 0 selects the first printer in Numero
            ''' order, and that printer's number is written back through the ByRef argument. Returns
            ''' False when the count is zero, the query is empty, no row matches, or an error
            ''' occurs.
            ''' </summary>
            Public Function CargarDatoEtiquetadora(ByRef numeroEtiquetadora As Int32) As Boolean
                Try
                    ' Returns False before any query when the stored count is already zero. The
                    ' count is refreshed from the query only when this check passes.
                    If _numeroEtiquetadoras = 0 Then Return False

                    ' The loop below reads columns by position (dr(1) to dr(9)), so this SELECT
                    ' order must not change without updating those indexes.
                    Dim c As String = "Select E.Numero, E.TIPO, E.Serie_Puerto, E.SERIE_CONF, e.SERIE_PAUSA, E.MilisegundosFinal, E.DESCRIPCION, E.CONEXION_SPA, E.ARCHIVO_DESTINO, E.ARCHIVO_PROGRAMA "
                    c &= " FROM TB_ETIQ_PUESTOS E"
                    c &= " WHERE E.Puesto=" & _core.dbE.SQL.PonComillas(_core.Puesto)
                    c &= " ORDER BY E.Numero"
                    Dim dt As DataTable = _core.dbE.DataTable(c)

                    ' An empty result sets the count to zero, which makes later calls take the
                    ' early return above.
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        _numeroEtiquetadoras = 0
                        Return False
                    End If
                    _numeroEtiquetadoras = dt.Rows.Count

                    For Each dr As DataRow In dt.Rows
                        Dim numEti As Integer = A_Integer_O(dr("Numero"))
                        ' The first row that matches wins. With 0 requested and rows numbered 3
                        ' and 5, printer 3 is loaded and the caller's variable becomes 3.
                        If numeroEtiquetadora = 0 OrElse numeroEtiquetadora = numEti Then
                            ' Clears every field first, so values from a previously loaded printer
                            ' cannot carry over into this one.
                            _EtiquetadoraActual = Nothing
                            numeroEtiquetadora = numEti
                            With _EtiquetadoraActual
                                .NumeroEtiquetadora = numEti
                                .TipoEtiquetadora = dr(1).ToString
                                .NumeroPuerto = A_Integer(dr(2).ToString)
                                .ConfiguracionPuerto = dr(3).ToString
                                .MilisegundosPausaLineas = A_Integer_O(dr(4))
                                .MilisegundosPausaFinal = A_Integer_O(dr(5))
                                .NombreEtiquetadora = dr(6).ToString
                                .Conexion_SPA = dr(7).ToString
                                .ArchivoDestino = dr(8).ToString
                                .ArchivoPrograma = dr(9).ToString
                            End With
                            Return True
                        End If
                    Next
                    ' Reached only when printers exist but none has the requested number.
                    ' _EtiquetadoraActual keeps its previous contents in that case.
                    MsgBox("Error cargando la etiquetadora " & numeroEtiquetadora.ToString & " del puesto " & _core.Puesto)
                    Return False
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Returns a label's format text after ReemplazaPreguntas("INI") has been applied, or
            ''' "" when the label is missing, has no content or file, or an error occurs. When the
            ''' content comes from a file, its path is written back through Archivo; cache hits and
            ''' inline content leave Archivo unchanged.
            ''' </summary>
            Public Function DimeFormatoEtiqueta(CodEtiqueta As String, Optional ByRef Archivo As String = "", Optional forzar As Boolean = False) As String
                ' Static locals persist between calls on the same instance and hold only the last
                ' code and its result, a one-entry cache.
                Static _ultimoCodigoObtenido As String
                Static _ultimaEtiquetaObtenida As String
                Try
                    ' "NULA" is returned as-is, without a query and without touching the cache.
                    If CodEtiqueta = "NULA" Then Return "NULA"

                    ' A "{BorrarCache}" marker inside the code forces a reload and is removed
                    ' before lookup. For example, "E01{BorrarCache}" re-reads E01 and then caches
                    ' the result under "E01".
                    If InStr(CodEtiqueta, "{BorrarCache}") > 0 Then
                        forzar = True
                        CodEtiqueta = CodEtiqueta.Replace("{BorrarCache}", "")
                    End If

                    ' Cache hit: the same code as the previous call returns the stored text, even
                    ' when that text was "".
                    If forzar = False AndAlso CodEtiqueta = _ultimoCodigoObtenido Then
                        Return _ultimaEtiquetaObtenida
                    End If

                    Dim c As String = "SELECT CONTENIDO,ARCHIVO FROM " & _core.dbE.SQL.ColocarPrefijoTabla("TB_ETIQUETAS") & " WHERE COD_ETIQUETA=" & SQL_EntreComillas(CodEtiqueta, "'")
                    Dim reg() As Object = _core.dbE.DimeValorCampos(c)

                    ' No row found. Returns "" without updating the cache, so the next call with
                    ' this code queries again.
                    If reg Is Nothing Then
                        Return ""
                    End If

                    Dim resu As String = reg(0).ToString

                    ' Inline CONTENIDO takes priority. The ARCHIVO path is used only when the
                    ' content is empty, and a path that does not exist yields "".
                    If resu = "" Then 'si no tiene contenido miramos si tiene archivo

                        Archivo = reg(1).ToString
                        If IO.File.Exists(Archivo) Then
                            resu = _core.Utilidades.Etiquetado.LeerEtiqueta(TiposEtiqueta.Sin_definir, Archivo, "", False)
                        Else
                            resu = ""
                        End If

                    End If

                    resu = _core.Utilidades.Etiquetado.ReemplazaPreguntas(resu, "INI")

                    ' The cache is updated only after a successful read, and stores the text after
                    ' replacement.
                    _ultimoCodigoObtenido = CodEtiqueta
                    _ultimaEtiquetaObtenida = resu

                    Return resu

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Builds a WHERE fragment for a label category. For example, Pieza gives "CH_PIEZAS=1
            ''' AND FechaAnulacion IS NULL", while a type with no case, such as Sin_definir, gives
            ''' only "FechaAnulacion IS NULL". With incluirAnuladas = True and an unmapped type, the
            ''' result is "".
            ''' </summary>
            Private Function DimeCondicionTipo(TipoEti As TiposEtiqueta, Optional incluirAnuladas As Boolean = False) As String
                Try
                    Dim resu As String = ""

                    Select Case TipoEti
                        Case TiposEtiqueta.Generica
                            resu = "CH_PRINCIPAL=1"
                        Case TiposEtiqueta.Articulo
                            resu = "CH_ARTICULOS=1"
                        Case TiposEtiqueta.Tercero
                            resu = "CH_TERCEROS=1"
                        Case TiposEtiqueta.Ticket
                            resu = "CH_TICKETS=1"
                        Case TiposEtiqueta.Matanza
                            resu = "CH_MATANZA=1"
                        Case TiposEtiqueta.Recepcion
                            resu = "CH_RECEPCION=1"
                        Case TiposEtiqueta.Deposito
                            resu = "CH_DEPOSITO=1"
                        Case TiposEtiqueta.Despiece
                            resu = "CH_DESPIECE=1"
                        Case TiposEtiqueta.Pieza
                            resu = "CH_PIEZAS=1"
                        Case TiposEtiqueta.Producto
                            resu = "CH_PROD_TERMINADO=1"
                        Case TiposEtiqueta.Agrupacion_caja
                            resu = "CH_AGRUP_CAJA=1"
                        Case TiposEtiqueta.Agrupacion_palet
                            resu = "CH_PALETS=1"
                        Case TiposEtiqueta.Picking
                            resu = "CH_PICKING=1"
                        Case TiposEtiqueta.Expedicion
                            resu = "CH_DIRECCION=1"
                    End Select

                    ' " AND " is added only when a category flag was already set, so the fragment
                    ' never starts with AND.
                    If incluirAnuladas = False Then
                        If resu <> "" Then resu &= " AND "
                        resu &= "FechaAnulacion IS NULL"
                    End If

                    Return resu

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Builds the label-list query for a category. For Generica it produces "... WHERE
            ''' FechaAnulacion IS NULL AND CH_PRINCIPAL=1 AND FechaAnulacion IS NULL ORDER BY
            ''' COD_ETIQUETA", because DimeCondicionTipo adds its own annulment test by default.
            ''' </summary>
            Public Function SqlListaEtiquetas(tipo As TiposEtiqueta, Optional campos As String = "COD_ETIQUETA,DESCRIPCION") As String
                Dim resu As String = "SELECT " & campos & " FROM " & _core.dbE.SQL.ColocarPrefijoTabla("TB_ETIQUETAS")
                Dim c As String = ""

                resu &= " WHERE FechaAnulacion IS NULL"
                c = DimeCondicionTipo(tipo)
                If c <> "" Then
                    resu &= " AND " & c
                End If

                ' The printer-type filter applies only when a printer is loaded (number > 0).
                ' Labels whose TipoEtiquetadora is NULL match every printer type.
                If _core.Utilidades.Etiquetado.EtiquetadoraActual.NumeroEtiquetadora > 0 Then
                    ' Despite its name, numEti holds the printer type string, for example a type
                    ' such as ZEBRA, not a number.
                    Dim numEti As String = _core.Utilidades.Etiquetado.EtiquetadoraActual.TipoEtiquetadora
                    If numEti <> "" Then resu &= " AND (TipoEtiquetadora IS NULL OR TipoEtiquetadora=" & numEti.SQL_EntreComillas("'") & ")"
                End If

                resu &= " ORDER BY COD_ETIQUETA"
                Return resu
            End Function

            ''' <summary>
            ''' Fills a standard ComboBox with code and description, then lets EtiquetaPorDefecto
            ''' act on the combo for that category. Returns False only when an exception is caught.
            ''' </summary>
            Public Function RellenaComboEtiquetas(ComboEtiquetas As System.Windows.Forms.ComboBox, Tipo As TiposEtiqueta) As Boolean
                Try

                    Dim c As String = SqlListaEtiquetas(Tipo, "COD_ETIQUETA,DESCRIPCION")
                    _core.dbE.Combo_Rellenar(c, ComboEtiquetas, 15, True)
                    EtiquetaPorDefecto(Tipo, ComboEtiquetas)
                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Fills a grid with the category's labels, then focuses the default label. That
            ''' default is etiquetaDefecto, or EtiquetaPorDefecto's result when etiquetaDefecto is
            ''' empty.
            ''' </summary>
            Public Function RellenaListaEtiquetas(grid As DorraLor.XtraGridManager, tipo As TiposEtiqueta, Optional etiquetaDefecto As String = "") As Boolean
                Try

                    'Relleno el grid
                    Dim c As String = SqlListaEtiquetas(tipo, "COD_ETIQUETA Etiqueta,Descripcion,UltimoUso")
                    grid.RellenaLista(c)

                    ' Selecciono la etiqueta predeterminada
                    Dim s As String = etiquetaDefecto
                    If s = "" Then
                        s = EtiquetaPorDefecto(tipo, Nothing)
                    End If

                    If s <> "" Then

                        'Por codigo
                        Dim colCod As DevExpress.XtraGrid.Columns.GridColumn = grid.GridV.Columns(0)
                        If colCod IsNot Nothing Then
                            ' Linear scan comparing codes case-insensitively. The first match is
                            ' both selected and focused, and any later duplicate is ignored.
                            For r As Int32 = 0 To grid.GridV.RowCount - 1

                                Dim co As Object = grid.GridV.GetRowCellValue(r, colCod)
                                If co IsNot Nothing Then
                                    If co.ToString.ToUpper = s.ToUpper Then
                                        grid.GridV.SelectRow(r)
                                        grid.GridV.FocusedRowHandle = r
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    End If

                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Fills either a WinForms ComboBox or a DevExpress ComboBoxEdit with the workstation's
            ''' active printers. The control is hidden when there are none and disabled when there
            ''' is exactly one. It then preselects the currently loaded printer, falling back to the
            ''' first entry.
            ''' </summary>
            Public Function RellenaComboEtiquetadoras(combo As System.Windows.Forms.Control) As Boolean
                Try

                    Dim conCombo As Boolean = False
                    Dim comboBox As System.Windows.Forms.ComboBox = Nothing
                    Dim comboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit = Nothing

                    If TypeOf combo Is System.Windows.Forms.ComboBox Then
                        comboBox = DirectCast(combo, System.Windows.Forms.ComboBox)
                        comboBox.Items.Clear()
                        conCombo = True
                    ElseIf TypeOf combo Is DevExpress.XtraEditors.ComboBoxEdit Then
                        comboBoxEdit = DirectCast(combo, DevExpress.XtraEditors.ComboBoxEdit)
                        comboBoxEdit.Properties.Items.Clear()
                    End If

                    ' The enum value Sin_definir (15) is passed as the printer number. The Boolean
                    ' result is ignored, and the call serves to refresh _numeroEtiquetadoras,
                    ' which is tested just below.
                    CargarDatoEtiquetadora(TiposEtiqueta.Sin_definir)

                    If _numeroEtiquetadoras <= 0 Then
                        combo.Visible = False
                        Return False
                    End If

                    ' Unlike CargarDatoEtiquetadora, this list excludes annulled printers.
                    Dim c As String = "Puesto=" & _core.dbE.SQL.PonComillas(_core.Puesto)
                    c &= " AND FechaAnulacion IS NULL"

                    Dim cmpNumero As String
                    If conCombo Then
                        ' A plain ComboBox takes two columns, Numero as code and
                        ' "Descripcion-Tipo" as text. ComboBoxEdit takes one text column instead,
                        ' for example printer 2 "Linea" of type "ZEBRA" becomes "2  Linea-ZEBRA".
                        cmpNumero = "SELECT Numero,Descripcion + '-' + Tipo"
                    Else
                        cmpNumero = "SELECT cast(Numero as VARCHAR) + '  ' + Descripcion + '-' + Tipo"
                    End If
                    cmpNumero &= " FROM " & Etiquetadoras.Tabla
                    cmpNumero &= " WHERE " & c
                    cmpNumero &= " ORDER BY Numero"

                    Dim cuantosHay As Int32 = 0
                    If conCombo Then
                        _core.dbE.Combo_Rellenar(cmpNumero, comboBox, 5, False)
                        cuantosHay = comboBox.Items.Count
                    Else
                        Dim dt As DataTable = _core.dbE.DataTable(cmpNumero, Nothing, "Table", False)
                        If dt IsNot Nothing Then
                            Dim arrCodigos() As String = SL.Datos.A_Array(dt, 0)
                            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(comboBoxEdit, arrCodigos, False, "", False, False, False)
                        End If
                        cuantosHay = comboBoxEdit.Properties.Items.Count
                    End If

                    ' Uses the workstation count from CargarDatoEtiquetadora, which includes
                    ' annulled printers, not the number of items just added.
                    If _numeroEtiquetadoras = 1 Then combo.Enabled = False

                    ' Selecciono la actual
                    If cuantosHay > 0 Then

                        ' Locates the loaded printer by number. If Situar finds no match, the
                        ' first entry is selected instead.
                        Dim etiqueta As String = EtiquetadoraActual.NumeroEtiquetadora.ToString

                        Dim encontrado As Boolean

                        If conCombo Then
                            encontrado = SW.Form.Control.Combo.Situar(comboBox, etiqueta)
                        Else
                            encontrado = DorraLor.ClXtraEditors.ComboBoxEdit.Situar(comboBoxEdit, etiqueta)
                        End If

                        If Not encontrado Then
                            If conCombo Then
                                comboBox.SelectedIndex = 0
                            Else
                                comboBoxEdit.SelectedIndex = 0
                            End If
                        End If
                    End If

                    Return True

                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Links one label combo, one printer combo, a caption label, a view button and an
            ''' optional extra label. It caches the selected label's format so callers can read
            ''' FormatoEti without querying again.
            ''' </summary>
            Public Class __PanelEtiquetado

                Private _core As __Core

                ''' <summary>
                ''' The controls are held by reference and never disposed here, so their owning form
                ''' controls their lifetime.
                ''' </summary>
                Private _coEtiqueta As System.Windows.Forms.ComboBox
                Private _coEtiquetadora As System.Windows.Forms.ComboBox
                Private _lEtiqueta As System.Windows.Forms.Label
                Private _bVerEtiqueta As System.Windows.Forms.Button
                Private _lKj As System.Windows.Forms.Label

                Private _tipo As TiposEtiqueta
                ''' <summary>
                ''' Cleared and refilled by the label-combo handler through SeleccionaEtiquetaCombo.
                ''' It is "" when nothing valid is selected.
                ''' </summary>
                Private _formatoEti As String

                ''' <summary>
                ''' Both combos are filled before AsignaEventosEtiquetas runs, so the selection
                ''' changes made during filling do not trigger the handlers. _formatoEti therefore
                ''' stays empty until the user changes the label.
                ''' </summary>
                Public Sub New(core_ As __Core,
                               ByRef CoEtiqueta_ As System.Windows.Forms.ComboBox,
                               ByRef LEtiqueta_ As System.Windows.Forms.Label,
                               ByRef BVerEtiqueta_ As System.Windows.Forms.Button,
                               ByRef CoEtiquetadora_ As System.Windows.Forms.ComboBox,
                               LKj_ As System.Windows.Forms.Label,
                               Optional Tipo_ As TiposEtiqueta = TiposEtiqueta.Generica)

                    _core = core_
                    _coEtiqueta = CoEtiqueta_
                    _lEtiqueta = LEtiqueta_
                    _bVerEtiqueta = BVerEtiqueta_
                    _coEtiquetadora = CoEtiquetadora_
                    _lKj = LKj_

                    _tipo = Tipo_

                    _lEtiqueta.Text = ""
                    _core.Utilidades.Etiquetado.RellenaComboEtiquetadoras(_coEtiquetadora)
                    _core.Utilidades.Etiquetado.RellenaComboEtiquetas(_coEtiqueta, _tipo)

                    AsignaEventosEtiquetas()

                End Sub

                ''' <summary>
                ''' Returns "" when the combo text is empty; otherwise the text is passed through
                ''' SL.Datos.VCad.
                ''' </summary>
                Public ReadOnly Property CodEtiqueta As String
                    Get
                        Dim resu As String = _coEtiqueta.Text
                        If resu <> "" Then resu = SL.Datos.VCad(resu, "")

                        Return resu
                    End Get
                End Property

                ''' <summary>
                ''' Falls back to a live lookup when no format is cached. That result is not stored
                ''' in _formatoEti, so the fallback runs on each read until the combo handler fills
                ''' the field. The "" passed as Archivo discards any file path.
                ''' </summary>
                Public ReadOnly Property FormatoEti As String
                    Get
                        If _formatoEti = "" Then
                            Dim t As String = CodEtiqueta
                            If CodEtiqueta <> "" Then
                                Return _core.Utilidades.Etiquetado.DimeFormatoEtiqueta(t, "", False)
                            End If
                        End If
                        Return _formatoEti
                    End Get
                End Property


                ''' <summary>
                ''' Attach once only. Calling this again would add the handlers a second time, and
                ''' each event would then run its handler twice.
                ''' </summary>
                Public Function AsignaEventosEtiquetas() As Boolean
                    Try
                        AddHandler _coEtiquetadora.SelectedIndexChanged, AddressOf Etiquetadora_Combo_SelectedIndexChanged
                        AddHandler _coEtiqueta.SelectedIndexChanged, AddressOf Etiqueta_Combo_SelectedIndexChanged
                        AddHandler _bVerEtiqueta.Click, AddressOf Etiqueta_BotonVer_Click
                        AddHandler _bVerEtiqueta.MouseDown, AddressOf Etiqueta_BotonVer_MouseDown
                        Return True
                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Reloads the format and caption for the new selection. The extra label is shown
                ''' only when the format contains the "{IdContainer}" placeholder.
                ''' </summary>
                Private Sub Etiqueta_Combo_SelectedIndexChanged(sender As Object, e As EventArgs)
                    Try
                        _formatoEti = ""
                        ' Fills _formatoEti through the ByRef parameter, so the FormatoEti read
                        ' below normally returns the cached value.
                        SeleccionaEtiquetaCombo(_coEtiqueta, _lEtiqueta, _formatoEti)
                        If _lKj IsNot Nothing Then
                            _lKj.Visible = False
                            If InStr(FormatoEti, "{IdContainer}") > 0 Then
                                _lKj.Visible = True
                            End If
                        End If

                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                End Sub

                ''' <summary>
                ''' Loads the chosen printer by number into the shared current-printer state that
                ''' SqlListaEtiquetas reads. The label combo is not refilled here.
                ''' </summary>
                Private Sub Etiquetadora_Combo_SelectedIndexChanged(sender As Object, e As EventArgs)
                    Try
                        Dim t As String = ""
                        Dim numEtiquedadora As String = SW.Form.Control.Combo.CodigoSeleccionado(_coEtiquetadora, t)
                        ' A non-numeric selection code leaves the current printer unchanged.
                        If IsNumeric(numEtiquedadora) Then
                            _core.Utilidades.Etiquetado.CargarDatoEtiquetadora(CInt(numEtiquedadora))
                        End If

                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                End Sub

                ''' <summary>
                ''' Shows the selected label's format in a message box, with the source file path as
                ''' its title. The title is empty when the content is inline or was served from the
                ''' cache.
                ''' </summary>
                Private Sub Etiqueta_BotonVer_Click(sender As Object, e As EventArgs)
                    Try
                        If _coEtiqueta IsNot Nothing Then
                            Dim nombreArchivo As String = ""
                            Dim et As String = _core.Utilidades.Etiquetado.DimeFormatoEtiqueta(SW.Form.Control.Combo.CodigoSeleccionado(_coEtiqueta, ""), nombreArchivo, False)
                            MsgBox(et, , nombreArchivo)
                        Else
                            MsgBox("¿COMBO?")
                        End If

                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                End Sub

                ''' <summary>
                ''' Right-click opens a key prompt. When the typed value matches a fixed string,
                ''' ignoring case, it opens the editor for the selected label, or the label master
                ''' list when none is selected.
                ''' </summary>
                Private Sub Etiqueta_BotonVer_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
                    Try
                        If _coEtiqueta IsNot Nothing Then

                            If e.Button = Windows.Forms.MouseButtons.Right Then
                                Dim vr As String = ""

                                If SW.Util.StrInputBox("Clave etiquetas:", vr, False) Then

                                    If vr.ToUpper = "STR" Then

                                        Dim codEti As String = SW.Form.Control.Combo.CodigoSeleccionado(_coEtiqueta, "")
                                        If codEti <> "" Then
                                            _core.Empresa.Etiquetas.WinPantallaEditar(codEti)
                                            ' Runs the selection handler again so the caption and
                                            ' extra label reflect the edited label.
                                            ' DimeFormatoEtiqueta is called without forzar, so an
                                            ' unchanged code can still be answered from its cache.
                                            Etiqueta_Combo_SelectedIndexChanged(Nothing, Nothing)
                                        Else
                                            _core.Empresa.Etiquetas.WinPantallaMaestro()
                                        End If
                                    End If

                                End If
                            End If

                        Else
                            MsgBox("¿COMBO?")
                        End If

                    Catch ex As Exception
                        Util.MostrarError(ex)
                    End Try
                End Sub

                ''' <summary>
                ''' Returns True only when a code is selected and its format is non-empty. The
                ''' caption shows "-Predeterminada-" when nothing is selected, the label's name on
                ''' success, and "" when the format is empty.
                ''' </summary>
                Public Function SeleccionaEtiquetaCombo(CoEtiqueta As System.Windows.Forms.ComboBox, LabelEtiqueta As System.Windows.Forms.Label, ByRef FormatoEti As String) As Boolean
                    Try
                        FormatoEti = ""
                        LabelEtiqueta.Text = "-Predeterminada-"

                        Dim codigoEti As String
                        Dim nombreEti As String = ""

                        codigoEti = SW.Form.Control.Combo.CodigoSeleccionado(CoEtiqueta, nombreEti)

                        If codigoEti <> "" Then

                            ' An empty result here covers several cases: a missing row, empty
                            ' content with no readable file, or an exception inside
                            ' DimeFormatoEtiqueta. All of them produce the same message.
                            FormatoEti = _core.Utilidades.Etiquetado.DimeFormatoEtiqueta(codigoEti, "", False)
                            If FormatoEti = "" Then
                                MsgBox("FORMATO INCORRECTO")
                                LabelEtiqueta.Text = ""
                                Return False
                            Else
                                LabelEtiqueta.Text = nombreEti
                                Return True
                            End If
                        End If

                        Return False

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

            End Class

        End Class

        Partial Public Class __BasculaActual
            ''' <summary>
            ''' Core reference used by this scale helper. It is declared here, but none of the shown
            ''' code in this part assigns or reads it.
            ''' </summary>
            Private _core As __Core

            Private _formatoPeso As String
            Private _coeficienteDividirPeso As Double

            ''' <summary>
            ''' Public slots for the scale UI controls. Every other part that uses the scale reads
            ''' them directly, so they must be assigned before use.
            ''' </summary>
            Public Bascula_TUd As System.Windows.Forms.TextBox
            Public Bascula_TPesoBruto As System.Windows.Forms.TextBox
            Public Bascula_TimerPeso As System.Windows.Forms.Timer
            Public Bascula_LTara As System.Windows.Forms.Label
            ''' <summary>
            ''' Typed as a plain Control rather than a ComboBox, so any control type can serve as
            ''' the tare selector.
            ''' </summary>
            Public Bascula_CoTara As System.Windows.Forms.Control
            Public Bascula_LPesoNeto As System.Windows.Forms.Label
            Public Bascula_CoBasculas As System.Windows.Forms.ComboBox
            Public Bascula_LBruto As System.Windows.Forms.Control
            Public Bascula_LPesoRecibido As System.Windows.Forms.Label

            ''' <summary>
            ''' Configuration of the active scale, of type __Basculas.EstructuraBascula.
            ''' </summary>
            Public Property DatosBascula As __Core.__Utilidades.__Basculas.EstructuraBascula

        End Class
    End Class
End Class
