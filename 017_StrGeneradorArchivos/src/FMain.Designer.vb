<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BNueva = New System.Windows.Forms.Button()
        Me.BNuevaSeccion = New System.Windows.Forms.Button()
        Me.BNuevoObjeto = New System.Windows.Forms.Button()
        Me.BPropiedades = New System.Windows.Forms.Button()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.BGrabar = New System.Windows.Forms.Button()
        Me.BEjecutar = New System.Windows.Forms.Button()
        Me.LCondicion = New System.Windows.Forms.Label()
        Me.TCondicion = New System.Windows.Forms.TextBox()
        Me.BRecalcularOrden = New System.Windows.Forms.Button()
        Me.BExportar = New System.Windows.Forms.Button()
        Me.GPlantillas = New System.Windows.Forms.DataGridView()
        Me.ColCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabDatos = New System.Windows.Forms.TabControl()
        Me.TPCabecera = New System.Windows.Forms.TabPage()
        Me.GCabecera = New System.Windows.Forms.DataGridView()
        Me.TPSecciones = New System.Windows.Forms.TabPage()
        Me.SplitSecciones = New System.Windows.Forms.SplitContainer()
        Me.GSecciones = New System.Windows.Forms.DataGridView()
        Me.GObjetos = New System.Windows.Forms.DataGridView()
        Me.ListaLog = New System.Windows.Forms.ListBox()
        Me.PanelBotones.SuspendLayout()
        CType(Me.GPlantillas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDatos.SuspendLayout()
        Me.TPCabecera.SuspendLayout()
        CType(Me.GCabecera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TPSecciones.SuspendLayout()
        Me.SplitSecciones.Panel1.SuspendLayout()
        Me.SplitSecciones.Panel2.SuspendLayout()
        Me.SplitSecciones.SuspendLayout()
        CType(Me.GSecciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GObjetos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.BNueva)
        Me.PanelBotones.Controls.Add(Me.BNuevaSeccion)
        Me.PanelBotones.Controls.Add(Me.BNuevoObjeto)
        Me.PanelBotones.Controls.Add(Me.BPropiedades)
        Me.PanelBotones.Controls.Add(Me.BBorrar)
        Me.PanelBotones.Controls.Add(Me.BGrabar)
        Me.PanelBotones.Controls.Add(Me.BEjecutar)
        Me.PanelBotones.Controls.Add(Me.LCondicion)
        Me.PanelBotones.Controls.Add(Me.TCondicion)
        Me.PanelBotones.Controls.Add(Me.BRecalcularOrden)
        Me.PanelBotones.Controls.Add(Me.BExportar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBotones.Location = New System.Drawing.Point(0, 0)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(1000, 64)
        Me.PanelBotones.TabIndex = 0
        '
        'BNueva
        '
        Me.BNueva.Name = "BNueva"
        Me.BNueva.Size = New System.Drawing.Size(75, 25)
        Me.BNueva.TabIndex = 0
        Me.BNueva.Text = "Nueva"
        '
        'BNuevaSeccion
        '
        Me.BNuevaSeccion.Name = "BNuevaSeccion"
        Me.BNuevaSeccion.Size = New System.Drawing.Size(95, 25)
        Me.BNuevaSeccion.TabIndex = 1
        Me.BNuevaSeccion.Text = "Nueva sección"
        '
        'BNuevoObjeto
        '
        Me.BNuevoObjeto.Name = "BNuevoObjeto"
        Me.BNuevoObjeto.Size = New System.Drawing.Size(90, 25)
        Me.BNuevoObjeto.TabIndex = 2
        Me.BNuevoObjeto.Text = "Nuevo objeto"
        '
        'BPropiedades
        '
        Me.BPropiedades.Name = "BPropiedades"
        Me.BPropiedades.Size = New System.Drawing.Size(85, 25)
        Me.BPropiedades.TabIndex = 3
        Me.BPropiedades.Text = "Propiedades"
        '
        'BBorrar
        '
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Size = New System.Drawing.Size(75, 25)
        Me.BBorrar.TabIndex = 4
        Me.BBorrar.Text = "Borrar"
        '
        'BGrabar
        '
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(75, 25)
        Me.BGrabar.TabIndex = 5
        Me.BGrabar.Text = "Grabar"
        '
        'BEjecutar
        '
        Me.BEjecutar.Name = "BEjecutar"
        Me.BEjecutar.Size = New System.Drawing.Size(75, 25)
        Me.BEjecutar.TabIndex = 6
        Me.BEjecutar.Text = "Ejecutar"
        '
        'LCondicion
        '
        Me.LCondicion.Margin = New System.Windows.Forms.Padding(9, 8, 0, 0)
        Me.LCondicion.Name = "LCondicion"
        Me.LCondicion.Size = New System.Drawing.Size(60, 20)
        Me.LCondicion.TabIndex = 7
        Me.LCondicion.Text = "Condición:"
        '
        'TCondicion
        '
        Me.TCondicion.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.TCondicion.Name = "TCondicion"
        Me.TCondicion.Size = New System.Drawing.Size(260, 20)
        Me.TCondicion.TabIndex = 8
        '
        'BRecalcularOrden
        '
        Me.BRecalcularOrden.Name = "BRecalcularOrden"
        Me.BRecalcularOrden.Size = New System.Drawing.Size(110, 25)
        Me.BRecalcularOrden.TabIndex = 9
        Me.BRecalcularOrden.Text = "Recalcular orden"
        '
        'BExportar
        '
        Me.BExportar.Name = "BExportar"
        Me.BExportar.Size = New System.Drawing.Size(75, 25)
        Me.BExportar.TabIndex = 10
        Me.BExportar.Text = "Exportar"
        '
        'GPlantillas
        '
        Me.GPlantillas.AllowUserToAddRows = False
        Me.GPlantillas.AllowUserToDeleteRows = False
        Me.GPlantillas.AutoGenerateColumns = False
        Me.GPlantillas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColCodigo, Me.ColNombre})
        Me.GPlantillas.Dock = System.Windows.Forms.DockStyle.Left
        Me.GPlantillas.MultiSelect = False
        Me.GPlantillas.Name = "GPlantillas"
        Me.GPlantillas.ReadOnly = True
        Me.GPlantillas.RowHeadersVisible = False
        Me.GPlantillas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GPlantillas.Size = New System.Drawing.Size(280, 400)
        Me.GPlantillas.TabIndex = 1
        '
        'ColCodigo
        '
        Me.ColCodigo.DataPropertyName = "CODIGO"
        Me.ColCodigo.HeaderText = "Código"
        Me.ColCodigo.Name = "ColCodigo"
        Me.ColCodigo.Width = 90
        '
        'ColNombre
        '
        Me.ColNombre.DataPropertyName = "NOMBRE"
        Me.ColNombre.HeaderText = "Nombre"
        Me.ColNombre.Name = "ColNombre"
        Me.ColNombre.Width = 170
        '
        'TabDatos
        '
        Me.TabDatos.Controls.Add(Me.TPCabecera)
        Me.TabDatos.Controls.Add(Me.TPSecciones)
        Me.TabDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDatos.Name = "TabDatos"
        Me.TabDatos.SelectedIndex = 0
        Me.TabDatos.TabIndex = 2
        '
        'TPCabecera
        '
        Me.TPCabecera.Controls.Add(Me.GCabecera)
        Me.TPCabecera.Name = "TPCabecera"
        Me.TPCabecera.Text = "Cabecera"
        '
        'GCabecera
        '
        Me.GCabecera.AllowUserToAddRows = False
        Me.GCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCabecera.Name = "GCabecera"
        Me.GCabecera.TabIndex = 0
        '
        'TPSecciones
        '
        Me.TPSecciones.Controls.Add(Me.SplitSecciones)
        Me.TPSecciones.Name = "TPSecciones"
        Me.TPSecciones.Text = "Secciones y objetos"
        '
        'SplitSecciones
        '
        Me.SplitSecciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitSecciones.Name = "SplitSecciones"
        Me.SplitSecciones.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitSecciones.Panel1.Controls.Add(Me.GSecciones)
        Me.SplitSecciones.Panel2.Controls.Add(Me.GObjetos)
        Me.SplitSecciones.Size = New System.Drawing.Size(700, 360)
        Me.SplitSecciones.SplitterDistance = 150
        Me.SplitSecciones.TabIndex = 0
        '
        'GSecciones
        '
        Me.GSecciones.AllowUserToAddRows = False
        Me.GSecciones.AllowUserToDeleteRows = False
        Me.GSecciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GSecciones.MultiSelect = False
        Me.GSecciones.Name = "GSecciones"
        Me.GSecciones.TabIndex = 0
        '
        'GObjetos
        '
        Me.GObjetos.AllowUserToAddRows = False
        Me.GObjetos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GObjetos.MultiSelect = False
        Me.GObjetos.Name = "GObjetos"
        Me.GObjetos.TabIndex = 0
        '
        'ListaLog
        '
        Me.ListaLog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ListaLog.HorizontalScrollbar = True
        Me.ListaLog.Name = "ListaLog"
        Me.ListaLog.Size = New System.Drawing.Size(1000, 108)
        Me.ListaLog.TabIndex = 3
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.TabDatos)
        Me.Controls.Add(Me.GPlantillas)
        Me.Controls.Add(Me.ListaLog)
        Me.Controls.Add(Me.PanelBotones)
        Me.Name = "FMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StrGeneradorArchivos - Definición de formatos de archivos"
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelBotones.PerformLayout()
        CType(Me.GPlantillas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDatos.ResumeLayout(False)
        Me.TPCabecera.ResumeLayout(False)
        CType(Me.GCabecera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPSecciones.ResumeLayout(False)
        Me.SplitSecciones.Panel1.ResumeLayout(False)
        Me.SplitSecciones.Panel2.ResumeLayout(False)
        Me.SplitSecciones.ResumeLayout(False)
        CType(Me.GSecciones, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GObjetos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BNueva As System.Windows.Forms.Button
    Friend WithEvents BNuevaSeccion As System.Windows.Forms.Button
    Friend WithEvents BNuevoObjeto As System.Windows.Forms.Button
    Friend WithEvents BPropiedades As System.Windows.Forms.Button
    Friend WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents BGrabar As System.Windows.Forms.Button
    Friend WithEvents BEjecutar As System.Windows.Forms.Button
    Friend WithEvents LCondicion As System.Windows.Forms.Label
    Friend WithEvents TCondicion As System.Windows.Forms.TextBox
    Friend WithEvents BRecalcularOrden As System.Windows.Forms.Button
    Friend WithEvents BExportar As System.Windows.Forms.Button
    Friend WithEvents GPlantillas As System.Windows.Forms.DataGridView
    Friend WithEvents ColCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabDatos As System.Windows.Forms.TabControl
    Friend WithEvents TPCabecera As System.Windows.Forms.TabPage
    Friend WithEvents GCabecera As System.Windows.Forms.DataGridView
    Friend WithEvents TPSecciones As System.Windows.Forms.TabPage
    Friend WithEvents SplitSecciones As System.Windows.Forms.SplitContainer
    Friend WithEvents GSecciones As System.Windows.Forms.DataGridView
    Friend WithEvents GObjetos As System.Windows.Forms.DataGridView
    Friend WithEvents ListaLog As System.Windows.Forms.ListBox
End Class
