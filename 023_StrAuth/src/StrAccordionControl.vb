''' <summary>
''' Accordion menu that hands its behaviour to an __Auth. RellenarMenus must be called first,
''' because it stores the __Auth that every handler reads through Auth and lets it build the menu
''' into this control. Right-clicks go to Auth's popup menu instead of the base handling. Clicking
''' an Item element asks Auth to open its form, and expanding a collapsed Group or filtering content
''' asks Auth to load that element's items.
''' </summary>
Public Class StrAccordionControl
    Inherits DevExpress.XtraBars.Navigation.AccordionControl
    Private _Auth As __Auth
    Public Sub RellenarMenus(auth_ As __Auth)
        _Auth = auth_
        _Auth.RellenarMenus(Me)
    End Sub
    Public ReadOnly Property Auth As __Auth
        Get
            Return _Auth
        End Get
    End Property
    Sub New()
        MyBase.New()
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call Auth.WinMostrarPopUpMenu(e)
        Else
            MyBase.OnMouseUp(e)
        End If
    End Sub
    Private Sub StrAccordionControl_ElementClick(sender As Object, e As DevExpress.XtraBars.Navigation.ElementClickEventArgs) Handles Me.ElementClick
        If e.Element.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item Then Call Auth.WinAbrirFormulario(e.Element)
    End Sub
    Private Sub strAccordionControl_ExpandStateChanging(sender As Object, e As DevExpress.XtraBars.Navigation.ExpandStateChangingEventArgs) Handles Me.ExpandStateChanging
        If Not e.Element.Expanded Then
            If e.Element.Style = DevExpress.XtraBars.Navigation.ElementStyle.Group Then Auth.DesplegarItemsMenu(e.Element)
        End If
    End Sub
    Private Sub StrAccordionControl_FilterContent(sender As Object, e As DevExpress.XtraBars.Navigation.FilterContentEventArgs) Handles Me.FilterContent
        Call Auth.DesplegarItemsMenu(e.Element)
    End Sub
End Class
