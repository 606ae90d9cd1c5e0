''' <summary>
''' Wraps a DevExpress BarManager supplied at construction and adds captioned items to its bars.
''' Each item type has an index overload that finds the bar in the manager's Bars collection and
''' passes it to the Bar overload. The Bar overload creates the item, sets its caption and Id,
''' attaches the click handler, adds it to the bar and can start a group on the returned link.
''' </summary>
Public Class __Barras__OLD

    ''' <summary>
    ''' Set only in the constructor; the index overloads find bars through it.
    ''' </summary>
    Private _barManager As DevExpress.XtraBars.BarManager
    Public ReadOnly Property BarManager() As DevExpress.XtraBars.BarManager
        Get
            Return _barManager
        End Get
    End Property

    Public Sub New(ByVal barManager_ As DevExpress.XtraBars.BarManager)
        _barManager = barManager_
    End Sub

    ''' <summary>
    ''' barra is a position in the manager's Bars collection, so the result depends on the order the
    ''' bars are in; an omitted id becomes 0 and an omitted empezarGrupo becomes False.
    ''' </summary>
    Public Function CrearBarButtonItem(ByVal barra As Integer, ByVal textoBoton As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal id As Integer = Nothing, Optional ByVal empezarGrupo As Boolean = Nothing) As DevExpress.XtraBars.BarButtonItem
        Return Me.CrearBarButtonItem(_barManager.Bars(barra), textoBoton, accion_click, id, empezarGrupo)
    End Function
    Public Function CrearBarButtonItem(ByVal barra As DevExpress.XtraBars.Bar, ByVal textoBoton As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal id As Integer = Nothing, Optional ByVal empezarGrupo As Boolean = Nothing) As DevExpress.XtraBars.BarButtonItem
        Dim res As New DevExpress.XtraBars.BarButtonItem
        res.Caption = textoBoton
        res.Id = id
        AddHandler res.ItemClick, accion_click
        ' BeginGroup is set on the link that AddItem returns, not on the item, so the group
        ' separator applies only to this placement on this bar.
        Dim ress As DevExpress.XtraBars.BarItemLink = barra.AddItem(res)
        If empezarGrupo Then ress.BeginGroup = True
        Return res
    End Function

    Public Function CrearBarSubItem(ByVal barra As Integer, ByVal textoBoton As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal id As Integer = Nothing, Optional ByVal empezarGrupo As Boolean = Nothing) As DevExpress.XtraBars.BarSubItem
        ' Uses the same index lookup and the same defaults as the button overload.
        Return Me.CrearBarSubItem(_barManager.Bars(barra), textoBoton, accion_click, id, empezarGrupo)
    End Function
    Public Function CrearBarSubItem(ByVal barre As DevExpress.XtraBars.Bar, ByVal textoBoton As String, Optional ByVal accion_click As DevExpress.XtraBars.ItemClickEventHandler = Nothing, Optional ByVal id As Integer = Nothing, Optional ByVal empezarGrupo As Boolean = Nothing) As DevExpress.XtraBars.BarSubItem
        Dim res As New DevExpress.XtraBars.BarSubItem
        res.Caption = textoBoton
        res.Id = id
        AddHandler res.ItemClick, accion_click
        Dim ress As DevExpress.XtraBars.BarItemLink = barre.AddItem(res)
        If empezarGrupo Then ress.BeginGroup = True
        Return res
    End Function

End Class
