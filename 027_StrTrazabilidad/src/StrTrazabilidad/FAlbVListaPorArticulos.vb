' A dialog that builds the sales-by-article options in code. It has labelled rows at the top and a
' three-page tab control below them. The controls are Friend fields that the caller reads after
' the dialog closes. Pagina and Grupo produce the layout: each page is a top-down flow panel, and
' each Grupo is a nested auto-sized panel, which is what splits the radio buttons into independent
' sets. OnLoad fills the article filter combo once the form loads.
Namespace StrTrazabilidad
    ''' <summary>
    ''' The options of the sales report by articles (Informes › por artículos): by articles (one or
    ''' all, with a range, a list of codes or a family, by range of product), by families, or the
    ''' general report; the caller builds the list from them.
    ''' </summary>
    Public Class FAlbVListaPorArticulos
        Inherits FDialogoCampos
        ''' <summary>
        ''' A public string that starts empty; no code in this class reads or writes it.
        ''' </summary>
        Public z_Condicion As String = ""
        Friend ReadOnly TabControl1 As New TabControl With {.Dock = DockStyle.Fill}
        Friend ReadOnly TInfo As New TextBox With {.Width = 300}
        Friend ReadOnly TEjercicio As New TextBox With {.Width = 60}
        Friend ReadOnly CoEstado As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
        Friend ReadOnly CoFiltroArticulos As New ComboBox With {.Width = 220}
        Friend ReadOnly ChEstado As New CheckBox With {.Text = "Desglosar por estado", .AutoSize = True}
        Friend ReadOnly RaUnArticulo As New RadioButton With {.Text = "Un artículo", .AutoSize = True}
        Friend ReadOnly RaVariosArticulos As New RadioButton With {.Text = "Todos los artículos", .AutoSize = True, .Checked = True}
        Friend ReadOnly TArticulo As New TextBox With {.Width = 120}
        Friend ReadOnly ChCliente As New CheckBox With {.Text = "Por cliente", .AutoSize = True}
        Friend ReadOnly ChCentro As New CheckBox With {.Text = "Por centro", .AutoSize = True}
        Friend ReadOnly ChPreciosMinMax As New CheckBox With {.Text = "Precios mínimo y máximo", .AutoSize = True}
        Friend ReadOnly ChArticulo As New CheckBox With {.Text = "Artículos desde/hasta", .AutoSize = True}
        Friend ReadOnly TArticuloDesde As New TextBox With {.Width = 100}
        Friend ReadOnly TArticuloHasta As New TextBox With {.Width = 100}
        Friend ReadOnly TVariosArticulos As New TextBox With {.Width = 220}
        Friend ReadOnly ChFamilia As New CheckBox With {.Text = "Familia", .AutoSize = True}
        Friend ReadOnly TFamilia As New TextBox With {.Width = 100}
        Friend ReadOnly RaPorGama As New RadioButton With {.Text = "Por gama", .AutoSize = True}
        Friend ReadOnly RaGamaFileteado As New RadioButton With {.Text = "Fileteado", .AutoSize = True}
        Friend ReadOnly RaGamaGranel As New RadioButton With {.Text = "Granel", .AutoSize = True}
        ''' <summary>
        ''' Code order is the default and excludes only RaOrdenNombre, its Grupo partner.
        ''' </summary>
        Friend ReadOnly RaOrdenCodigo As New RadioButton With {.Text = "Orden por código", .AutoSize = True, .Checked = True}
        Friend ReadOnly RaOrdenNombre As New RadioButton With {.Text = "Orden por nombre", .AutoSize = True}
        ''' <summary>
        ''' All families is the default on the Familias page.
        ''' </summary>
        Friend ReadOnly RaFamilias As New RadioButton With {.Text = "Todas las familias", .AutoSize = True, .Checked = True}
        Friend ReadOnly RaUnaFamilia As New RadioButton With {.Text = "Una familia", .AutoSize = True}
        Friend ReadOnly TUnaFamilia As New TextBox With {.Width = 100}
        ''' <summary>
        ''' Despite its prefix this is a check box, so it is independent of the family radio
        ''' buttons.
        ''' </summary>
        Friend ReadOnly RaFamiliasOrdenNombre As New CheckBox With {.Text = "Ordenar por nombre", .AutoSize = True}

        Public Sub New()
            Text = "Ventas por artículos"
            Size = New Size(560, 460)
            ' These rows are added before the tab control, which goes into Panel last and
            ' therefore sits below them.
            Fila("Información", TInfo)
            Fila("Ejercicio", TEjercicio)
            Fila("Estado", CoEstado)
            Fila("Filtro de artículos", CoFiltroArticulos)
            Fila("", ChEstado)
            CoEstado.Items.AddRange({"Todos", "F-Facturados", "C-Cerrados"})
            CoEstado.SelectedIndex = 0
            ' A local, not a field, so the caller sees the gama choice only through RaPorGama. It
            ' is checked by default, which leaves RaPorGama unchecked. Fileteado and Granel form a
            ' separate pair, with neither checked at first.
            Dim porGama As New RadioButton With {.Text = "Sin gama", .AutoSize = True, .Checked = True}
            ' The argument order sets the top-down order on the page. The label is not kept in a
            ' field.
            TabControl1.TabPages.Add(Pagina("Artículos", Grupo(RaVariosArticulos, RaUnArticulo, TArticulo), Grupo(ChCliente, ChCentro, ChPreciosMinMax),
                                            Grupo(ChArticulo, TArticuloDesde, TArticuloHasta), New Label With {.Text = "Varios artículos (separados por comas)", .AutoSize = True},
                                            TVariosArticulos, Grupo(ChFamilia, TFamilia), Grupo(porGama, RaPorGama), Grupo(RaGamaFileteado, RaGamaGranel),
                                            Grupo(RaOrdenCodigo, RaOrdenNombre)))
            TabControl1.TabPages.Add(Pagina("Familias", Grupo(RaFamilias, RaUnaFamilia, TUnaFamilia), RaFamiliasOrdenNombre))
            ' This page has no controls; choosing it shows only in which tab is selected.
            TabControl1.TabPages.Add(Pagina("Informe general"))
            Panel.Controls.Add(TabControl1)
            ' SetColumnSpan means Panel is a TableLayoutPanel; spanning both columns lets the tabs
            ' take the full width under the label and field rows.
            Panel.SetColumnSpan(TabControl1, 2)
        End Sub

        Private Shared Function Pagina(titulo As String, ParamArray cs() As Control) As TabPage
            Dim p As New TabPage(titulo)
            ' WrapContents starts a new column when the page runs out of height.
            Dim f As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = True}
            f.Controls.AddRange(cs)
            p.Controls.Add(f)
            Return p
        End Function

        ''' <summary>Each group of options is its own panel, so its radio buttons exclude only each other.</summary>
        Private Shared Function Grupo(ParamArray cs() As Control) As FlowLayoutPanel
            ' AutoSize shrinks the panel to its children, which flow left to right on one line by
            ' default.
            Dim g As New FlowLayoutPanel With {.AutoSize = True}
            g.Controls.AddRange(cs)
            Return g
        End Function

        Protected Overrides Sub OnLoad(e As EventArgs)
            ' The combo is filled at load, after the base OnLoad, rather than in the constructor.
            MyBase.OnLoad(e)
            StrT.Utilidades.Filtros.RellenaCombo(CoFiltroArticulos, StrT.Utilidades.Filtros.Tablas.Articulos, True)
        End Sub
    End Class
End Namespace
