' Defines the master-table classes for company data and for the slaughter pricing chain. Each
' class derives from __Maestro and passes its table and column layout to the base constructor,
' while container classes expose their sub-masters as properties created on first read and then
' cached. Tariffs lead to their prices, and prices lead to the parameters their formulas use. A
' price lookup takes the newest active row whose criteria match and evaluates its formula only
' when the formula refers to third-party or farmer fields. Parameter edits are copied into a
' history table, and recalculation replaces each changed formula price by cloning the row and
' moving the validity boundary of both rows inside one transaction.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports SL.SL_Tablas
Imports StrExtensiones.Extensiones
Imports NorsaNia
Imports SW

Partial Public Class __Core

    Partial Public Class __Empresa

        ''' <summary>
        ''' Master for liquidation lines. It has no behaviour beyond the table layout given to
        ''' __Maestro.
        ''' </summary>
        Public Class __LiquidacionLin
            Inherits __Maestro

            Sub New(Cnx As __Conexion)
                ' Unlike the liquidation types master below, this layout names an "Id" column and
                ' leaves the code column empty.
                MyBase.New(Cnx, "LiqLin", __Maestro.Crear_DD("LiqLin", "LiqL", "Id", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Líneas de liquidaciones", 300, __Conexion.BasesDeDatos.Empresa)
            End Sub
        End Class

        ''' <summary>
        ''' Master for liquidation types. Its rows are identified through the "TipoLiq" column
        ''' rather than a separate id column.
        ''' </summary>
        Public Class __LiquidacionTipos
            Inherits __Maestro

            Sub New(Cnx As __Conexion)
                MyBase.New(Cnx, "LiqTipos", __Maestro.Crear_DD("LiqTipos", "LiqT", "", "TipoLiq", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "Tipos de liquidaciones", 300, __Conexion.BasesDeDatos.Empresa)
            End Sub
        End Class

        Public Class __Marcas
            Inherits __Maestro

            Private _core As __Core
            Sub New(core_ As __Core)
                ' The base class receives only the connection taken from core_, and the core
                ' itself is kept alongside it.
                MyBase.New(core_.Conexion, "Marcas", __Maestro.Crear_DD("TB_MARCAS", "MAR", "", "Marca", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 10), "Marcas", 300, __Conexion.BasesDeDatos.Empresa)
                _core = core_
            End Sub
        End Class

        Partial Public Class __MatV

            ''' <summary>
            ''' These backing fields stay Nothing until their property is first read, so building
            ''' __MatV creates no sub-master.
            ''' </summary>
            Private _clasifEdad As __ClasifEdad
            Private _tarifas As __TarifasSacrificio
            Private _core As __Core
            ReadOnly Property ClasifEdad As __ClasifEdad
                Get
                    ' Only the connection is passed here, while the other sub-masters receive the
                    ' whole core.
                    If _clasifEdad Is Nothing Then _clasifEdad = New __ClasifEdad(_core.Conexion)
                    Return _clasifEdad
                End Get
            End Property

            ReadOnly Property Tarifas As __TarifasSacrificio
                Get
                    If _tarifas Is Nothing Then _tarifas = New __TarifasSacrificio(_core)
                    Return _tarifas
                End Get
            End Property


            Sub New(core_ As __Core)
                _core = core_
            End Sub
            ''' <summary>
            ''' Opens the offal lot label screen modally. It returns True once the dialog closes, or
            ''' False after showing the error if building or showing the form throws.
            ''' </summary>
            Public Function WinPantallaEtiquetasLoteDespojos() As Boolean
                Try

                    Dim F As frmDespojosLotes
                    F = New frmDespojosLotes(_core)
                    F.ShowDialog()
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Private _partidas As __Partidas
            ''' <summary>
            ''' Created lazily and cached in the same way as the other sub-masters, so every caller
            ''' shares one instance.
            ''' </summary>
            ReadOnly Property Partidas As __Partidas
                Get
                    If _partidas Is Nothing Then _partidas = New __Partidas(_core)
                    Return _partidas
                End Get
            End Property

            Private _razas As __Razas
            ReadOnly Property Razas As __Razas
                Get
                    If _razas Is Nothing Then _razas = New __Razas(_core)
                    Return _razas
                End Get
            End Property


            ''' <summary>
            ''' Master for age classifications, whose rows are identified by the combined
            ''' "Tipo,Linea" columns.
            ''' </summary>
            Public Class __ClasifEdad
                Inherits __Maestro

                Sub New(Conexion As __Conexion)
                    MyBase.New(Conexion, "MV_ClasifEdad", __Maestro.Crear_DD("MV_ClasifEdad", "MV_CE", "", "Tipo,Linea", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Clasificación edad", 300, __Conexion.BasesDeDatos.Empresa)

                End Sub
            End Class

            ''' <summary>
            ''' Master of slaughter tariffs and the entry point to their prices and tariff types,
            ''' which are both created on first use with the same core.
            ''' </summary>
            Public Class __TarifasSacrificio
                Inherits __Maestro
                Private _core As __Core
                Private _tiposTarifa As __TarifasTipos
                ReadOnly Property TiposTarifa As __TarifasTipos
                    Get
                        If _tiposTarifa Is Nothing Then _tiposTarifa = New __TarifasTipos(_core)
                        Return _tiposTarifa
                    End Get
                End Property


                Private _precios As __PreciosSacrificio
                ReadOnly Property Precios As __PreciosSacrificio
                    Get
                        If _precios Is Nothing Then _precios = New __PreciosSacrificio(_core)
                        Return _precios
                    End Get
                End Property

                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "MatVTarifas", __Maestro.Crear_DD("MV_Tarifas", "T", "IdTarifa", "Tarifa", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Tarifas de sacrificio", 300, __Conexion.BasesDeDatos.Empresa)
                    _core = core_

                End Sub

                ''' <summary>
                ''' Opens the tariff grid through the base form builder and adds the two extra
                ''' toolbar buttons to it.
                ''' </summary>
                Public Overrides Function WinPantallaMaestro(Optional FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
                    Dim F As FMaestro
                    F = MyBase.WinForm_Maestro(FormPadre, Filtro, False)
                    ' Buttons are added only when the form is newly built, so reopening an
                    ' existing tariff form does not add them a second time.
                    If F.FormularioRecienCreado Then
                        F.Barras.Crear_BarButtonItem(0, "BBI_Precios", 1000, "Definición de precios", AddressOf BBI_Precios_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
                        F.Barras.Crear_BarButtonItem(0, "BBI_TiposTarifa", 1001, "Tipos de tarifa", AddressOf BBI_TarifasTipos_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)

                    End If
                    F.Mostrar()
                    Return F
                End Function

                ''' <summary>
                ''' Opens the prices master filtered to the tariff that is selected in the grid
                ''' which raised the click.
                ''' </summary>
                Private Sub BBI_Precios_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Dim BM As BarManager
                    Dim F As FMaestro

                    Try
                        ' The sender is the form's BarManager, and its Form property gives the
                        ' hosting FMaestro.
                        BM = sender
                        F = BM.Form
                        Dim fila As DataRow
                        fila = F.FilaActual
                        Dim sFiltro As String

                        ' With no current row there is no tariff id to filter by, so the user is
                        ' asked to select one and nothing opens.
                        If fila Is Nothing Then
                            SW.Util.DarMensaje("Seleccione tarifa")
                            Exit Sub
                        End If
                        ' For example, a selected row with IdTarifa 7 gives the filter
                        ' "IdTarifa=7", which shows only that tariff's prices.
                        sFiltro = "IdTarifa=" & fila("IdTarifa").ToString
                        ' The prices screen is parented to the tariff form's MDI parent, so it
                        ' opens as a sibling rather than a child.
                        Me.Precios.WinPantallaMaestro(F.MdiParent, sFiltro)
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                Private Sub BBI_TarifasTipos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Dim BM As BarManager
                    Dim F As FMaestro

                    Try
                        BM = sender
                        F = BM.Form
                        ' Tariff types are opened unfiltered under the same MDI parent.
                        Me.TiposTarifa.WinPantallaMaestro(F.MdiParent, "")
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub

            End Class


            Public Class __TarifasTipos
                Inherits __Maestro

                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "MatVTarifasTipos", __Maestro.Crear_DD("MV_TarifasTipos", "TT", "IdTipoTarifa", "TipoTarifa", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "", True, 15), "Tipos de tarifas de sacrificio", 300, __Conexion.BasesDeDatos.Empresa)
                    _core = core_

                End Sub

            End Class
            ''' <summary>
            ''' Master of slaughter price rows. Each row belongs to a tariff, carries optional
            ''' matching criteria and a validity window, and may hold a formula whose placeholders
            ''' are resolved through Parametros.
            ''' </summary>
            Public Class __PreciosSacrificio
                Inherits __Maestro

                Private _core As __Core

                Private _parametros As __ParametrosPreciosSacrificio
                ReadOnly Property Parametros As __ParametrosPreciosSacrificio
                    Get
                        If _parametros Is Nothing Then _parametros = New __ParametrosPreciosSacrificio(_core)
                        Return _parametros
                    End Get
                End Property

                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "MatVPrecios", __Maestro.Crear_DD("MV_TarifasPrecios", "PR", "IdPrecio", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Precios de sacrificio", 300, __Conexion.BasesDeDatos.Empresa)
                    _core = core_

                End Sub

                ''' <summary>
                ''' Adds the parameters button only when the form is newly built, in the same way as
                ''' the tariff screen.
                ''' </summary>
                Public Overrides Function WinPantallaMaestro(Optional FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
                    Dim F As FMaestro
                    F = MyBase.WinForm_Maestro(FormPadre, Filtro, False)
                    If F.FormularioRecienCreado Then
                        F.Barras.Crear_BarButtonItem(0, "BBI_Parametros", 1000, "Parámetros", AddressOf BBI_Parametros_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
                    End If
                    F.Mostrar()
                    Return F
                End Function
                ''' <summary>
                ''' Returns the price in euros for one animal under a tariff. It builds a query in
                ''' which every criterion column matches either its value or NULL, takes the
                ''' candidate row and either resolves its formula or returns its stored PrecioEur.
                ''' On return, sumarPlus carries the row's PlusTercero flag. When darInfo is True,
                ''' each step is written to log, so log has to be supplied in that case.
                ''' </summary>
                Function DimePrecioEur(idTarifa As Integer,
                                       codTercero As String, codGanadero As String,
                                       codArticulo As String,
                                       clasif As String, clasifGrado As String,
                                       grasa As String, grasaGrado As String,
                                       peso As Decimal,
                                       edadMesesDias As Decimal,
                                       sexo As String,
                                       raza As String,
                                       tipoClasif As String,
                                       clasifInterna As String,
                                       Optional fechaCalculo As Date = #12:00:00 AM#,
                                       Optional ByRef sumarPlus As Boolean = False,
                                       Optional log As SW.FListaMensajes = Nothing,
                                       Optional darInfo As Boolean = False) As Decimal
                    Dim Sql As String
                    Dim dr As DataRow
                    ' An omitted date arrives as the Date default #12:00:00 AM#, which equals
                    ' Nothing, so the calculation then uses the current moment.
                    If fechaCalculo = Nothing Then fechaCalculo = Now
                    Sql = "SELECT PrecioEur,PlusTercero,Formula,Formato FROM " & Me.Tabla
                    Sql &= " WHERE IdTarifa=" & idTarifa.ToString & " AND FechaAnulacion IS NULL"
                    ' The validity window is half-open, from ValidoDesde inclusive to ValidoHasta
                    ' exclusive. A row closed at moment D therefore no longer matches at D, while
                    ' a row opened at D does.
                    Sql &= " AND (ValidoDesde IS NULL OR ValidoDesde<=" & _DB.SQL.A_Fecha(fechaCalculo, True) & ")"
                    Sql &= " AND (ValidoHasta IS NULL OR ValidoHasta>" & _DB.SQL.A_Fecha(fechaCalculo, True) & ")"
                    ' A NULL criterion column acts as a wildcard, so a row with no CodArticulo
                    ' applies to every article.
                    Sql &= " AND (CodArticulo IS NULL OR CodArticulo=" & codArticulo.SQL_EntreComillas("'") & ")"
                    Sql &= " AND (CLASIFICACION IS NULL OR Clasificacion=" & clasif.SQL_EntreComillas("'") & ")"
                    Sql &= " AND (ClasifGrado IS NULL OR ClasifGrado=" & clasifGrado.SQL_EntreComillas("'") & ")"
                    Sql &= " AND (gRASA IS NULL OR GRASA=" & grasa.SQL_EntreComillas("'") & ")"
                    Sql &= " AND (GrasaGrado IS NULL OR GrasaGrado=" & grasaGrado.SQL_EntreComillas("'") & ")"
                    ' The weight band is PesoIni < peso <= PesoFin. With bands 0–300 and 300–400,
                    ' a weight of 300 falls only in the first band.
                    Sql &= " AND PesoIni<" & _DB.SQL.A_Numero(peso)
                    Sql &= " AND PesoFin>=" & _DB.SQL.A_Numero(peso)
                    ' Age uses the same exclusive-lower, inclusive-upper band as weight. Both
                    ' bands are required, because rows with NULL bounds fail these comparisons.
                    Sql &= " AND EdadMesesFin>=" & _DB.SQL.A_Numero(edadMesesDias)
                    Sql &= " AND EdadMesesIni<" & _DB.SQL.A_Numero(edadMesesDias)
                    Sql &= " AND (Sexo IS NULL OR sEXO=" & sexo.SQL_EntreComillas("'") & ")"
                    Sql &= " AND (Raza IS NULL OR Raza=" & raza.SQL_EntreComillas("'") & ")"
                    Sql &= " AND (TipoClasificacion IS NULL OR TipoClasificacion=" & tipoClasif.SQL_EntreComillas("'") & ")"
                    Sql &= " AND (ClasifInterna IS NULL OR ClasifInterna=" & clasifInterna.SQL_EntreComillas("'") & ")"
                    ' Descending IdPrecio puts the highest-numbered matching row first, which
                    ' makes the newest clone from ActualizarPrecio win over older overlapping
                    ' rows.
                    Sql &= " ORDER BY IdPrecio DESC"

                    If darInfo Then
                        log.NuevaLinea("Fecha de cálculo:" & Format(fechaCalculo, "G"))
                        ' The full SQL text is logged only for administrators, while the date and
                        ' the result details are logged for every user.
                        If _core.Sistema.EsAdministrador(False, "") Then
                            log.NuevaLinea("Sql para cálculo de precio: " & Sql)
                        End If
                    End If


                    dr = _DB.DimeDataRow(Sql)
                    ' With no match the result is 0 and sumarPlus is reset, so a caller cannot
                    ' tell a missing price from a price of zero.
                    If dr Is Nothing Then
                        If darInfo Then log.NuevaLinea("¡No se ha encontrado ningun precio que cumpla los criterios!")
                        sumarPlus = False
                        Return 0
                    End If

                    ' sumarPlus is written before the formula is resolved, so the caller receives
                    ' the flag even when the price comes from a formula.
                    sumarPlus = _DB.A_Boolean(dr("PlusTercero"))
                    Dim formula As String = dr("Formula").ToString
                    Dim formato As String = dr("Formato").ToString
                    If darInfo Then
                        log.NuevaLinea("Sumar plus:" & sumarPlus.ToString)
                        log.NuevaLinea("Formula:" & formula)
                        log.NuevaLinea("Formato:" & formato)
                    End If

                    ' Only formulas that depend on the animal's third party or farmer are
                    ' evaluated here. Formulas that use only general parameters are served from
                    ' PrecioEur, which the recalculation keeps up to date by writing the evaluated
                    ' value into that column.
                    If InStr(formula, "#[Tercero:") > 0 OrElse
                        InStr(formula, "#[Ganadero:") > 0 Then
                        Return Parametros.ReemplazarParametros(formula, formato, codTercero, codGanadero)
                    Else
                        Return _DB.A_Decimal(dr("PrecioEur"))
                    End If

                End Function

                ''' <summary>
                ''' Opens the parameters screen and then the recalculation dialog. The count of
                ''' updated prices is collected into n but is not shown here.
                ''' </summary>
                Private Sub BBI_Parametros_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Dim BM As BarManager
                    Dim F As FMaestro

                    Try
                        BM = sender
                        F = BM.Form
                        Me.Parametros.WinPantallaMaestro()
                        Dim n As Integer = 0
                        Me.RecalcularPreciosConParametros(n)
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub
                ''' <summary>
                ''' Interactive recalculation. The dialog does the work, and its
                ''' NPreciosActualizados is copied out only when it closes with OK. Any other result
                ''' shows "Cancelado" and returns False.
                ''' </summary>
                Function RecalcularPreciosConParametros(Optional ByRef nPreciosActualizados As Integer = 0) As Boolean
                    Try


                        Dim F As FrmMatVCalcularPrecios
                        F = New FrmMatVCalcularPrecios(_core)

                        If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                            nPreciosActualizados = F.NPreciosActualizados
                            Return True
                        Else
                            SW.Util.DarMensaje("Cancelado")
                            Return False
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Re-evaluates every active formula price that is valid at fechaCalculo,
                ''' optionally restricted to one tariff. Each price whose value has changed is
                ''' replaced through ActualizarPrecio. It returns True even when some replacements
                ''' fail, with only the successful ones counted.
                ''' </summary>
                Function RecalcularPreciosConParametros(fechaCalculo As Date, idTarifa As Integer, ByRef nPreciosActualizados As Integer, ByRef PBC As ProgressBarControl) As Boolean
                    Dim Sql As String
                    Dim sFechaSQL As String
                    Dim dt As DataTable

                    Try
                        nPreciosActualizados = 0
                        ' With no date, the server clock is used through the literal "GETDATE()"
                        ' text. Otherwise the date is formatted as an SQL value, so the same text
                        ' works in both filters below.
                        If fechaCalculo = Nothing Then
                            sFechaSQL = "GETDATE()"
                        Else
                            sFechaSQL = Me._core.dbE.SQL.A_Fecha(fechaCalculo, True)
                        End If

                        Sql = "SELECT * FROM " & Me.Tabla
                        Sql &= " WHERE Formula IS NOT NULL AND FechaAnulacion IS NULL"

                        Sql &= " AND (ValidoHasta IS NULL OR ValidoHasta>" & sFechaSQL & ")"
                        ' As in DimePrecioEur, a NULL ValidoDesde means valid from the start.
                        Sql &= " AND (ValidoDesde IS NULL OR ValidoDesde<=" & sFechaSQL & ")"

                        ' An idTarifa of 0 (Nothing for Integer) means all tariffs.
                        If idTarifa <> Nothing Then Sql &= " AND IdTarifa=" & idTarifa.ToString
                        Sql &= " ORDER BY IdTarifa,IdPrecio"

                        dt = _DB.DataTable(Sql, Nothing, "Table", False)
                        ' No candidate rows counts as success, with zero updates.
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
                        If PBC IsNot Nothing Then
                            ' The bar's maximum is the row count, and the loop sets EditValue to
                            ' the 1-based row number, so the bar reaches full on the last row.
                            PBC.Properties.Maximum = dt.Rows.Count
                        End If

                        Dim n As Integer = 0
                        Dim idPrecio As Integer
                        Dim formula As String
                        Dim formato As String
                        Dim precio As Decimal
                        Dim precioMarlo As Decimal
                        For Each dr As DataRow In dt.Rows
                            n += 1
                            If PBC IsNot Nothing Then
                                PBC.EditValue = n
                            End If
                            idPrecio = _DB.A_Integer(dr("IdPrecio"))
                            formula = dr("Formula").ToString
                            formato = dr("Formato").ToString
                            precio = _DB.A_Decimal(dr("PrecioEur"))
                            ' Empty third-party and farmer codes make those placeholders evaluate
                            ' to 0, which gives the generic value that is stored in PrecioEur.
                            precioMarlo = Parametros.ReemplazarParametros(formula, formato, "", "")
                            ' Unchanged prices are left alone. For example, a stored 4.50 whose
                            ' formula now gives 4.62 is cloned, while one that still gives 4.50
                            ' produces no new row.
                            If precioMarlo <> precio Then
                                ' The new boundary is either the "GETDATE()" text or the Date
                                ' value itself, matching the Object parameter of ActualizarPrecio.
                                If ActualizarPrecio(idPrecio, precioMarlo, If(fechaCalculo = Nothing, CObj(sFechaSQL), fechaCalculo)) Then
                                    nPreciosActualizados += 1
                                End If
                            End If
                        Next

                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return False
                    End Try

                End Function
                ''' <summary>
                ''' Replaces a price by cloning the row. The old row is closed at sFechaSQL and the
                ''' clone opens at the same moment with the new price. sFechaSQL is GETDATE() or the
                ''' date itself, written as a value.
                ''' </summary>
                Function ActualizarPrecio(idPrecio As Integer, precioEur As Decimal, Optional sFechaSQL As Object = "GETDATE()") As Boolean
                    Dim newid As Integer
                    ' The clone is created before the transaction begins. A Nothing id means
                    ' cloning failed, and the price is then not touched.
                    Dim nid = Clonar(DataRow(idPrecio, False), "")
                    If nid Is Nothing Then Return False
                    newid = nid 'pasarlo a integer
                    ' Transaccion is used here with "B" to begin, "C" to commit and "R" to roll
                    ' back. Both updates must succeed before the commit.
                    If _DB.Transaccion("B") Then
                        Try
                            ' Closing the old row first, at the same moment the clone opens,
                            ' leaves no instant at which both rows, or neither, are valid.
                            If Me.Actualizar(idPrecio, New String() {"ValidoHasta"}, New Object() {sFechaSQL}) Then
                                ' The clone gets the same moment as ValidoDesde along with the new
                                ' price. With the half-open window, a lookup at that moment
                                ' matches only the clone.
                                If Me.Actualizar(newid, New String() {"ValidoDesde", "PrecioEur"}, New Object() {sFechaSQL, precioEur}) Then
                                    If _DB.Transaccion("C") Then Return True
                                Else
                                    _DB.Transaccion("R")
                                End If
                            Else
                                _DB.Transaccion("R")
                            End If
                        Catch ex As Exception
                            _DB.Transaccion("R")
                            SW.Util.MostrarError(ex, "")
                        End Try
                    End If
                    Return False
                End Function

            End Class

            ''' <summary>
            ''' Master of named numeric parameters that price formulas refer to as #[Name]. Every
            ''' successful update is copied into Historico.
            ''' </summary>
            Public Class __ParametrosPreciosSacrificio
                Inherits __Maestro

                Private _core As __Core

                Private _historico As __ParametrosPreciosSacrificioHistorico
                ReadOnly Property Historico As __ParametrosPreciosSacrificioHistorico
                    Get
                        If _historico Is Nothing Then _historico = New __ParametrosPreciosSacrificioHistorico(_core)
                        Return _historico
                    End Get
                End Property

                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "MatVParametros", __Maestro.Crear_DD("MV_TarifasParametros", "PA", "", "Parametro", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Parámetros de precios de sacrificio", 300, __Conexion.BasesDeDatos.Empresa)
                    _core = core_
                End Sub
                Public Overrides Function WinPantallaMaestro(Optional FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
                    Dim F As FMaestro
                    F = MyBase.WinForm_Maestro(FormPadre, Filtro, False)
                    If F.FormularioRecienCreado Then
                        ' Added only on first build, as on the other master screens.
                        F.Barras.Crear_BarButtonItem(0, "BBI_Historico", 1000, "Historico", AddressOf BBI_Historico_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
                    End If
                    F.Mostrar()
                    Return F
                End Function
                Private Sub BBI_Historico_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Dim BM As BarManager
                    Dim F As FMaestro

                    Try
                        BM = sender
                        F = BM.Form
                        ' History opens with no parent form and no filter, so it lists every
                        ' parameter.
                        Me.Historico.WinPantallaMaestro(Nothing, "")

                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Sub

                ''' <summary>
                ''' Runs the base update and then, on success, re-reads every row that matches the
                ''' same condition. Each row's current Parametro and Valor are recorded in Historico
                ''' with "GETDATE()" as the date. If the re-read returns nothing, the method returns
                ''' False even though the base update already reported success.
                ''' </summary>
                Public Overrides Function ActualizarRegistro_C(condicionUnica As String, campos() As String, valores() As Object, Optional comprobaciones() As String = Nothing, Optional ByRef instruccionSql As String = "", Optional noEjecutar As Boolean = False, Optional noComprobarPermisos As Boolean = False, Optional grabarLog As Boolean = True, Optional numMaxRegistrosUpdate As Integer = 0) As Boolean
                    Dim Sql As String
                    Dim ok As Boolean
                    Dim dt As DataTable
                    ok = MyBase.ActualizarRegistro_C(condicionUnica, campos, valores, comprobaciones, instruccionSql, noEjecutar, noComprobarPermisos, grabarLog, numMaxRegistrosUpdate)
                    If ok Then
                        Sql = "SELECT * FROM " & Me.Tabla & " WHERE " & condicionUnica
                        dt = _DB.DataTable(Sql)
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
                        For Each dr As DataRow In dt.Rows
                            Dim camposH = {"Parametro", "Valor", "Fecha"}
                            ' The values are read back from the database rather than taken from
                            ' valores, so the history stores what was actually saved.
                            Dim valoresH = {dr("Parametro").ToString, _DB.A_Decimal(dr("Valor")), "GETDATE()"}
                            Historico.Nuevo(camposH, valoresH)
                        Next
                    End If
                    Return ok
                End Function

                ''' <summary>
                ''' Current value of a parameter, read from its Valor column through the base
                ''' ValorCampo lookup.
                ''' </summary>
                Function DimeValorParametro(parametro As String) As Decimal
                    Return _DB.A_Decimal(ValorCampo(parametro, "Valor"))
                End Function
                ''' <summary>
                ''' Value at a given date, delegated to the history master.
                ''' </summary>
                Function DimeValorParametro(parametro As String, fecha As Date) As Decimal
                    Return Historico.DimeValorParametro(parametro, fecha)
                End Function
                ''' <summary>
                ''' Turns a formula into a price. Third-party fields are substituted first, then
                ''' farmer fields, then general parameters, each with the number text from A_Numero.
                ''' General variables and decimal separators are handled next, and the text is
                ''' converted to Decimal, then rounded through formato when one is given.
                ''' </summary>
                Function ReemplazarParametros(formula As String, formato As String, tercero As String, ganadero As String) As Decimal
                    Dim n As Integer
                    Dim c As String
                    Dim Precio As Decimal

                    n = 0
                    ' Each pass replaces one placeholder name. The cap of 1001 passes stops the
                    ' loop if a replacement ever fails to remove the text it found.
                    While n <= 1000
                        n += 1
                        If InStr(formula, "#[Tercero:") > 0 Then
                            ' The field name is the text between the prefix and the next "]". For
                            ' "#[Tercero:Plus]" this gives "Plus", which is looked up on the third
                            ' party's record.
                            c = StrExtensiones.Extensiones.STR_TextoEntreTexto(formula, "#[Tercero:", "]")
                            Dim v As Decimal
                            ' Without a third-party code, each such placeholder counts as 0 rather
                            ' than failing.
                            If tercero = "" Then
                                v = 0
                            Else
                                v = A_Decimal_O(_core.Empresa.Terceros.ValorCampo(tercero, c))
                            End If
                            ' Replace removes every occurrence of the same placeholder at once, so
                            ' repeated uses cost one lookup.
                            formula = formula.Replace("#[Tercero:" & c & "]", _DB.SQL.A_Numero(v))
                        Else
                            Exit While
                        End If
                    End While
                    n = 0
                    While n <= 1000
                        n += 1
                        ' Farmer placeholders are read from the same Terceros master as
                        ' third-party ones, using the farmer code as the key.
                        If InStr(formula, "#[Ganadero:") > 0 Then
                            c = StrExtensiones.Extensiones.STR_TextoEntreTexto(formula, "#[Ganadero:", "]")
                            Dim v As Decimal
                            If ganadero = "" Then
                                v = 0
                            Else
                                v = A_Decimal_O(_core.Empresa.Terceros.ValorCampo(ganadero, c))
                            End If
                            formula = formula.Replace("#[Ganadero:" & c & "]", _DB.SQL.A_Numero(v))
                        Else
                            Exit While
                        End If
                    End While
                    ' Generic #[...] placeholders are handled last because "#[" also matches the
                    ' two prefixed forms, which would otherwise be taken as parameter names.
                    n = 0
                    While n <= 1000
                        n += 1
                        If InStr(formula, "#[") > 0 Then
                            c = StrExtensiones.Extensiones.STR_TextoEntreTexto(formula, "#[", "]")
                            Dim v As Decimal = Me.DimeValorParametro(c)
                            formula = formula.Replace("#[" & c & "]", _DB.SQL.A_Numero(v))
                        Else
                            Exit While
                        End If
                    End While
                    ' The argument 1 is passed unchanged to the general variable replacer.
                    formula = _core.Utilidades.Etiquetado.ReemplazarVariablesGenerales(formula, 1)
                    ' Both "." and "," are rewritten to the system decimal separator. With "," as
                    ' the separator, "4.5" becomes "4,5" and an existing "4,5" stays as it is.
                    If SL.Sistema.SeparadorDecimal <> "." Then
                        formula = formula.Replace(".", SL.Sistema.SeparadorDecimal)
                    End If
                    If SL.Sistema.SeparadorDecimal <> "," Then
                        formula = formula.Replace(",", SL.Sistema.SeparadorDecimal)
                    End If
                    precio = formula.A_Decimal
                    ' Format returns text, which is converted back to Decimal. For example, "0.00"
                    ' turns 4.6237 into 4.62.
                    If formato <> "" Then precio = Format(precio, formato)
                    Return precio
                End Function
            End Class

            Partial Public Class __ParametrosPreciosSacrificioHistorico
                Inherits __Maestro

                ''' <summary>
                ''' History of parameter values. Rows are added by the update override above and are
                ''' read for date-based parameter values.
                ''' </summary>
                Private _core As __Core
                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "MatVParametrosH", __Maestro.Crear_DD("MV_TarifasParametrosH", "PA", "IdParametro", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "", True, 0), "Histórico parámetros de precios de sacrificio", 300, __Conexion.BasesDeDatos.Empresa)
                    _core = core_
                End Sub

            End Class

        End Class

    End Class

End Class
