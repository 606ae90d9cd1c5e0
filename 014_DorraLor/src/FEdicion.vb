' Edits a single record by building a ClXtraEditors.Layout inside LayoutControl1. The three
' constructors only store settings, and all the building happens in Load. Load restores the saved
' window position, picks English or Spanish from the UI culture, and then takes one of two paths.
' The first loads a table row chosen by a condition; the second works from field definitions and
' an optional DataRow. Closing saves the window position under the same key that Load reads.
Imports SW
Imports StrExtensiones
Imports System.Globalization
Imports System.Drawing.Printing

Public Class FEdicion
    ''' <summary>
    ''' Load reads this when it builds the layout, so a caller must set it before the form is shown.
    ''' </summary>
    Public z_IdiomaParametrosSnap As String

    Dim _titulo As String
    Dim _nombre As String
    Dim _permisoCrear As Boolean = True
    Dim _permisoVer As Boolean = True
    Dim _permisoActualizar As Boolean = True

    Dim _evdebexCampos() As SL.__DB.__Info.EvdebexCampos
    Dim _campos As String
    Dim _camposSoloLectura As String
    Dim _tabla As String
    Dim _condicion As String
    Dim _filtroCamposPredefinidos As String
    Dim _DB As SW.__DB
    Dim _printerSettings As PrinterSettings
    Dim _layout As ClXtraEditors.Layout
    ''' <summary>
    ''' Stays Nothing until Load has built the layout, and also stays Nothing if building the layout
    ''' threw.
    ''' </summary>
    Public ReadOnly Property strLayout As ClXtraEditors.Layout
        Get
            Return _layout
        End Get    
    End Property
    ''' <summary>
    ''' Only the table path in Load sets this, so for the other two constructors it keeps its
    ''' default of False.
    ''' </summary>
    Dim _esNuevo As Boolean
    Dim _nombreMenu As String
    Dim _idioma As String
    Dim _drValores As DataRow
    ''' <summary>
    ''' The key is _nombre plus ".R_Editar", the same key Load restores from. An empty name skips
    ''' saving, and a failed save is swallowed so it cannot stop the form from closing.
    ''' </summary>
    Private Sub FEdicion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If _nombre <> "" Then
                Form.Posicion.Guardar(Me, _nombre & ".R_Editar")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FEdicion_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' A failure to restore the position is ignored, so the form still opens at its default
            ' place.
            Try
                If _nombre <> "" Then
                    Form.Posicion.Recuperar(Me, _nombre & ".R_Editar")
                End If
            Catch ex As Exception

            End Try

            ' Any culture whose name starts with "en", such as "en-GB", selects English; every
            ' other culture falls back to Spanish. The choice only affects the default title.
            If CultureInfo.CurrentUICulture.ToString() Like "en*" Then
                _idioma = "en"
            Else
                _idioma = "es"
            End If

            ' The form stays hidden while the layout is built and is shown again once construction
            ' succeeds.
            Me.Visible = False

            ' Only the table constructor sets _tabla, so the other two always take the Else branch
            ' and build the layout from _evdebexCampos and _drValores, which is Nothing for the
            ' definitions-only constructor.
            If (_campos <> "") And (_tabla <> "") Then
                ' Both an empty condition and the "{Nuevo}" marker mean a new record. In either
                ' case the condition is cleared and _esNuevo drives the default title, unless a
                ' title was given.
                If _condicion = "" Or _condicion = "{Nuevo}" Then
                    _condicion = ""
                    _esNuevo = True
                End If

                If _titulo <> "" Then
                    Text = _titulo
                Else
                    Select Case _idioma
                        Case "en"
                            If _esNuevo Then
                                Text = "New item"
                            Else
                                Text = "Edit item"
                            End If
                        Case Else
                            If _esNuevo Then
                                Text = "Nuevo registro"
                            Else
                                Text = "Edición"
                            End If
                    End Select
                End If


                _layout = New ClXtraEditors.Layout(_DB, _nombre, LayoutControl1, _campos, _camposSoloLectura, New String() {""}, New String() {_campos}, _tabla, _condicion, _filtroCamposPredefinidos, , , , , , , ,
                                            , , BarManager1.MainMenu, BarManager1.StatusBar, _printerSettings, z_IdiomaParametrosSnap, _permisoCrear, _permisoActualizar, _permisoVer, True, True)
            Else
                _layout = New ClXtraEditors.Layout(_DB, _nombre, LayoutControl1, _campos, _camposSoloLectura, _evdebexCampos, , , _drValores, _filtroCamposPredefinidos, , , , , _tabla, , , , , ,
                                                    BarManager1.MainMenu, BarManager1.StatusBar, _printerSettings, z_IdiomaParametrosSnap, _permisoCrear, _permisoActualizar, _permisoVer)
            End If

            Me.Visible = True

        Catch ex As Exception
            Util.MostrarError(ex)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Here permisoCrear_ and permisoActualizar_ default to False, unlike in the other
    ''' constructors, so only the view permission is on unless the caller grants more.
    ''' </summary>
    Public Sub New(DB_ As SW.__DB, titulo_ As String, nombre_ As String, dr As DataRow, Optional campos_ As String = "", Optional camposSoloLectura_ As String = "",
                    Optional evdebexCampos() As SL.__DB.__Info.EvdebexCampos = Nothing, Optional pSetting_ As PrinterSettings = Nothing, Optional filtroCamposPredefinidos_ As String = "",
                   Optional permisoVer_ As Boolean = True, Optional permisoCrear_ As Boolean = False, Optional permisoActualizar_ As Boolean = False)

        InitializeComponent()

        ' A row passed without a field list takes its fields and definitions from its own table,
        ' which replaces any evdebexCampos the caller gave.
        If dr IsNot Nothing Then
            If campos_ = "" Then
                campos_ = CType(dr.Table, DataTable).DT_DimeCampos()
                evdebexCampos = DB_.Info.CamposDefinicion(dr, DB_.UsarTiposOracle)
            End If
        End If

        _DB = DB_
        _titulo = titulo_
        _nombre = nombre_
        _campos = campos_
        _camposSoloLectura = camposSoloLectura_
        _evdebexCampos = evdebexCampos
        _permisoCrear = permisoCrear_
        _permisoVer = permisoVer_
        _permisoActualizar = permisoActualizar_
        _printerSettings = pSetting_
        _filtroCamposPredefinidos = filtroCamposPredefinidos_

        _drValores = dr
    End Sub


    ''' <summary>
    ''' This constructor has no table and no row, so Load builds the layout from the supplied
    ''' definitions alone, and all three permissions default to True.
    ''' </summary>
    Public Sub New(DB_ As SW.__DB, titulo_ As String, nombre_ As String, campos_ As String, camposSoloLectura_ As String, evdebexCampos() As SL.__DB.__Info.EvdebexCampos,
                   Optional pSetting_ As PrinterSettings = Nothing, Optional filtroCamposPredefinidos_ As String = "",
                   Optional permisoVer_ As Boolean = True, Optional permisoCrear_ As Boolean = True, Optional permisoActualizar_ As Boolean = True)

        InitializeComponent()

        _DB = DB_
        _titulo = titulo_
        _nombre = nombre_
        _campos = campos_
        _camposSoloLectura = camposSoloLectura_
        _evdebexCampos = evdebexCampos
        _permisoCrear = permisoCrear_
        _permisoVer = permisoVer_
        _permisoActualizar = permisoActualizar_
        _printerSettings = pSetting_
        _filtroCamposPredefinidos = filtroCamposPredefinidos_
    End Sub
    ''' <summary>
    ''' permisoCrear_ comes before permisoVer_ here, which is a different order from the other
    ''' constructors, so positional callers must follow this order. The condition defaults to
    ''' "{Nuevo}", which opens a new record unless a condition picks an existing one.
    ''' </summary>
    Public Sub New(DB_ As SW.__DB, titulo_ As String, nombre_ As String, campos_ As String, tabla_ As String, Optional condicionUnica_ As String = "{Nuevo}",
                    Optional permisoCrear_ As Boolean = True, Optional permisoVer_ As Boolean = True, Optional permisoActualizar_ As Boolean = True,
                    Optional pSetting_ As PrinterSettings = Nothing, Optional FiltroCamposPredefinidos_ As String = "", Optional camposSoloLectura_ As String = "")
        InitializeComponent()

        _DB = DB_
        _titulo = titulo_
        _nombre = nombre_
        _campos = campos_
        _camposSoloLectura = camposSoloLectura_
        _tabla = tabla_
        _condicion = condicionUnica_
        _permisoCrear = permisoCrear_
        _permisoVer = permisoVer_
        _permisoActualizar = permisoActualizar_
        _printerSettings = pSetting_
        _filtroCamposPredefinidos = FiltroCamposPredefinidos_
    End Sub
End Class
