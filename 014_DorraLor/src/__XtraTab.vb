''' <summary>
''' Moves an XtraTabControl to the previous or next page. Each returns False, and stays, at the
''' first or last page.
''' </summary>
Public Class __XtraTab

    Public Shared Function __PaginaAnterior(tab As DevExpress.XtraTab.XtraTabControl) As Boolean
        If tab.SelectedTabPageIndex <= 0 Then Return False
        tab.SelectedTabPageIndex -= 1
        Return True
    End Function

    Public Shared Function __PaginaSiguiente(tab As DevExpress.XtraTab.XtraTabControl) As Boolean
        If tab.SelectedTabPageIndex >= tab.TabPages.Count - 1 Then Return False
        tab.SelectedTabPageIndex += 1
        Return True
    End Function

End Class
