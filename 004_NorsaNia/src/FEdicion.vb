''' <summary>
''' The edit screen of a master record (new when the id is 0 or the code is empty). The fields
''' come from the master's WinRellenaLayout; Aceptar saves through the master and closes with OK.
''' </summary>
Public Class FEdicion

    Private ReadOnly _maestro As __Maestro
    Private ReadOnly _tabs() As String
    Private ReadOnly _camposTab() As String
    Private ReadOnly _filtro As String
    Private ReadOnly _condicion As String
    Private _layout As __Layout

    Public z_Id As Integer
    Public z_Codigo As String = ""

    Public Sub New(maestro_ As __Maestro, id As Integer, tabs() As String, camposTab() As String, Optional filtro As String = "")
        Me.New(maestro_, id, "", tabs, camposTab, filtro, If(id = 0, "", maestro_.Condicion(id)))
    End Sub

    Public Sub New(maestro_ As __Maestro, codigo As String, tabs() As String, camposTab() As String, Optional filtro As String = "")
        Me.New(maestro_, 0, If(codigo, ""), tabs, camposTab, filtro, If(String.IsNullOrEmpty(codigo), "", maestro_.Condicion(codigo)))
    End Sub

    Private Sub New(maestro_ As __Maestro, id As Integer, codigo As String, tabs() As String, camposTab() As String, filtro As String, condicion As String)
        InitializeComponent()
        _maestro = maestro_
        z_Id = id
        z_Codigo = codigo
        _tabs = tabs
        _camposTab = camposTab
        _filtro = filtro
        _condicion = condicion
        ' The layout is built here so the master's WinForm_EdicionRelleno can reach the controls before the form is shown.
        _layout = _maestro.WinRellenaLayout(LayoutControl1, "", "", z_Id, z_Codigo, _condicion, _tabs, _camposTab, _filtro, , , , BarManager1.MainMenu, BarManager1.StatusBar)
        _maestro.WinForm_EdicionRelleno(Me)
    End Sub

    Public ReadOnly Property StrLayout As __Layout
        Get
            Return _layout
        End Get
    End Property

    Public ReadOnly Property EsNuevo As Boolean
        Get
            Return _condicion = ""
        End Get
    End Property

    Public Function DimeControl(campo As String) As Control
        If _layout Is Nothing Then Return Nothing
        Return _layout.DimeControl(campo)
    End Function

    Private Sub RecogerRegistroNuevo()
        If Not EsNuevo OrElse _layout Is Nothing OrElse _layout.RegistroNuevo Is Nothing Then Return
        If _maestro.CampoId <> "" Then
            z_Id = SL.__DB.__A_Integer(_layout.RegistroNuevo)
            z_Codigo = _maestro.DimeCodigo(z_Id)
        Else
            z_Codigo = _layout.RegistroNuevo.ToString
        End If
    End Sub

    Private Sub FEdicion_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RecogerRegistroNuevo()
    End Sub

End Class
