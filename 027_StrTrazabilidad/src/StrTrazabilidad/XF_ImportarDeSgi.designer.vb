Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_ImportarDeSgi
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_ImportarDeSgi))
        Me.PanelControlTop = New DevExpress.XtraEditors.PanelControl()
        Me.BCompararConStr = New DevExpress.XtraEditors.SimpleButton()
        Me.BEnvases = New DevExpress.XtraEditors.SimpleButton()
        Me.GrFecha = New DevExpress.XtraEditors.GroupControl()
        Me.TFechaHasta = New DevExpress.XtraEditors.ButtonEdit()
        Me.LFechaHasta = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaDesde = New DevExpress.XtraEditors.ButtonEdit()
        Me.LFechaDesde = New DevExpress.XtraEditors.LabelControl()
        Me.BVerLineas = New DevExpress.XtraEditors.SimpleButton()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BImportarAlbaranes = New DevExpress.XtraEditors.SimpleButton()
        Me.BLista = New DevExpress.XtraEditors.SimpleButton()
        Me.GrEstado = New DevExpress.XtraEditors.GroupControl()
        Me.ChEnRoss = New DevExpress.XtraEditors.CheckEdit()
        Me.ChEnStr = New DevExpress.XtraEditors.CheckEdit()
        Me.ChEstadoTodos = New DevExpress.XtraEditors.CheckEdit()
        Me.ChBloqueados = New DevExpress.XtraEditors.CheckEdit()
        Me.ChEnlazando = New DevExpress.XtraEditors.CheckEdit()
        Me.ChFinalizado = New DevExpress.XtraEditors.CheckEdit()
        Me.ChCasadoTemporal = New DevExpress.XtraEditors.CheckEdit()
        Me.ChEnCasacion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChCasado = New DevExpress.XtraEditors.CheckEdit()
        Me.ChBorrado = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPteCasacion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChAbierto = New DevExpress.XtraEditors.CheckEdit()
        Me.GrTipo = New DevExpress.XtraEditors.GroupControl()
        Me.ChMaquilas = New DevExpress.XtraEditors.CheckEdit()
        Me.TProveedor = New DevExpress.XtraEditors.TextEdit()
        Me.TCliente = New DevExpress.XtraEditors.TextEdit()
        Me.ChTipoV = New DevExpress.XtraEditors.CheckEdit()
        Me.ChTipoC = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.CoTipo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.CoSgi = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BEditarEnSTR = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelControlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTop.SuspendLayout()
        CType(Me.GrFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFecha.SuspendLayout()
        CType(Me.TFechaHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrEstado.SuspendLayout()
        CType(Me.ChEnRoss.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChEnStr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChEstadoTodos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChBloqueados.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChEnlazando.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChFinalizado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChCasadoTemporal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChEnCasacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChCasado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChBorrado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPteCasacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChAbierto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTipo.SuspendLayout()
        CType(Me.ChMaquilas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TProveedor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChTipoV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChTipoC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoSgi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControlTop
        '
        Me.PanelControlTop.Controls.Add(Me.BEditarEnSTR)
        Me.PanelControlTop.Controls.Add(Me.BCompararConStr)
        Me.PanelControlTop.Controls.Add(Me.BEnvases)
        Me.PanelControlTop.Controls.Add(Me.GrFecha)
        Me.PanelControlTop.Controls.Add(Me.BVerLineas)
        Me.PanelControlTop.Controls.Add(Me.BCerrar)
        Me.PanelControlTop.Controls.Add(Me.BImportarAlbaranes)
        Me.PanelControlTop.Controls.Add(Me.BLista)
        Me.PanelControlTop.Controls.Add(Me.GrEstado)
        Me.PanelControlTop.Controls.Add(Me.GrTipo)
        Me.PanelControlTop.Controls.Add(Me.GroupControl1)
        Me.PanelControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelControlTop.Name = "PanelControlTop"
        Me.PanelControlTop.Size = New System.Drawing.Size(1054, 139)
        Me.PanelControlTop.TabIndex = 0
        '
        'BCompararConStr
        '
        Me.BCompararConStr.Location = New System.Drawing.Point(755, 107)
        Me.BCompararConStr.Name = "BCompararConStr"
        Me.BCompararConStr.Size = New System.Drawing.Size(129, 26)
        Me.BCompararConStr.TabIndex = 8
        Me.BCompararConStr.Text = "Comparar con STR"
        Me.BCompararConStr.Visible = False
        '
        'BEnvases
        '
        Me.BEnvases.Location = New System.Drawing.Point(538, 107)
        Me.BEnvases.Name = "BEnvases"
        Me.BEnvases.Size = New System.Drawing.Size(211, 26)
        Me.BEnvases.TabIndex = 9
        Me.BEnvases.Text = "Ver envases del SGI del albarán actual"
        '
        'GrFecha
        '
        Me.GrFecha.Controls.Add(Me.TFechaHasta)
        Me.GrFecha.Controls.Add(Me.LFechaHasta)
        Me.GrFecha.Controls.Add(Me.TFechaDesde)
        Me.GrFecha.Controls.Add(Me.LFechaDesde)
        Me.GrFecha.Location = New System.Drawing.Point(325, 12)
        Me.GrFecha.Name = "GrFecha"
        Me.GrFecha.Size = New System.Drawing.Size(150, 85)
        Me.GrFecha.TabIndex = 8
        Me.GrFecha.Text = "FECHA DE CIERRE"
        '
        'TFechaHasta
        '
        Me.TFechaHasta.Location = New System.Drawing.Point(41, 47)
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaHasta.Size = New System.Drawing.Size(100, 20)
        Me.TFechaHasta.TabIndex = 5
        '
        'LFechaHasta
        '
        Me.LFechaHasta.Location = New System.Drawing.Point(5, 50)
        Me.LFechaHasta.Name = "LFechaHasta"
        Me.LFechaHasta.Size = New System.Drawing.Size(28, 13)
        Me.LFechaHasta.TabIndex = 4
        Me.LFechaHasta.Text = "Hasta"
        '
        'TFechaDesde
        '
        Me.TFechaDesde.Location = New System.Drawing.Point(41, 23)
        Me.TFechaDesde.Name = "TFechaDesde"
        Me.TFechaDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFechaDesde.Size = New System.Drawing.Size(100, 20)
        Me.TFechaDesde.TabIndex = 3
        '
        'LFechaDesde
        '
        Me.LFechaDesde.Location = New System.Drawing.Point(5, 26)
        Me.LFechaDesde.Name = "LFechaDesde"
        Me.LFechaDesde.Size = New System.Drawing.Size(30, 13)
        Me.LFechaDesde.TabIndex = 2
        Me.LFechaDesde.Text = "Desde"
        '
        'BVerLineas
        '
        Me.BVerLineas.Location = New System.Drawing.Point(343, 107)
        Me.BVerLineas.Name = "BVerLineas"
        Me.BVerLineas.Size = New System.Drawing.Size(189, 26)
        Me.BVerLineas.TabIndex = 7
        Me.BVerLineas.Text = "Ver líneas del SGI del albarán actual"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Location = New System.Drawing.Point(939, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(103, 42)
        Me.BCerrar.TabIndex = 6
        Me.BCerrar.Text = "Cerrar"
        '
        'BImportarAlbaranes
        '
        Me.BImportarAlbaranes.ImageOptions.Image = CType(resources.GetObject("BImportarAlbaranes.ImageOptions.Image"), System.Drawing.Image)
        Me.BImportarAlbaranes.Location = New System.Drawing.Point(146, 107)
        Me.BImportarAlbaranes.Name = "BImportarAlbaranes"
        Me.BImportarAlbaranes.Size = New System.Drawing.Size(186, 26)
        Me.BImportarAlbaranes.TabIndex = 5
        Me.BImportarAlbaranes.Text = "Importar selección de albaranes"
        '
        'BLista
        '
        Me.BLista.ImageOptions.Image = CType(resources.GetObject("BLista.ImageOptions.Image"), System.Drawing.Image)
        Me.BLista.Location = New System.Drawing.Point(12, 107)
        Me.BLista.Name = "BLista"
        Me.BLista.Size = New System.Drawing.Size(123, 26)
        Me.BLista.TabIndex = 4
        Me.BLista.Text = "(F5) Rehacer lista"
        '
        'GrEstado
        '
        Me.GrEstado.Controls.Add(Me.ChEnRoss)
        Me.GrEstado.Controls.Add(Me.ChEnStr)
        Me.GrEstado.Controls.Add(Me.ChEstadoTodos)
        Me.GrEstado.Controls.Add(Me.ChBloqueados)
        Me.GrEstado.Controls.Add(Me.ChEnlazando)
        Me.GrEstado.Controls.Add(Me.ChFinalizado)
        Me.GrEstado.Controls.Add(Me.ChCasadoTemporal)
        Me.GrEstado.Controls.Add(Me.ChEnCasacion)
        Me.GrEstado.Controls.Add(Me.ChCasado)
        Me.GrEstado.Controls.Add(Me.ChBorrado)
        Me.GrEstado.Controls.Add(Me.ChPteCasacion)
        Me.GrEstado.Controls.Add(Me.ChAbierto)
        Me.GrEstado.Location = New System.Drawing.Point(481, 12)
        Me.GrEstado.Name = "GrEstado"
        Me.GrEstado.Size = New System.Drawing.Size(445, 85)
        Me.GrEstado.TabIndex = 3
        Me.GrEstado.Text = "ESTADO"
        '
        'ChEnRoss
        '
        Me.ChEnRoss.Location = New System.Drawing.Point(182, 59)
        Me.ChEnRoss.Name = "ChEnRoss"
        Me.ChEnRoss.Properties.Caption = "En ROSS"
        Me.ChEnRoss.Size = New System.Drawing.Size(63, 19)
        Me.ChEnRoss.TabIndex = 11
        Me.ChEnRoss.ToolTip = "CO_SENT_HOST=3"
        '
        'ChEnStr
        '
        Me.ChEnStr.Location = New System.Drawing.Point(355, 23)
        Me.ChEnStr.Name = "ChEnStr"
        Me.ChEnStr.Properties.Caption = "En STR"
        Me.ChEnStr.Size = New System.Drawing.Size(63, 19)
        Me.ChEnStr.TabIndex = 10
        Me.ChEnStr.ToolTip = "CO_SENT_HOST=6"
        '
        'ChEstadoTodos
        '
        Me.ChEstadoTodos.Location = New System.Drawing.Point(355, 43)
        Me.ChEstadoTodos.Name = "ChEstadoTodos"
        Me.ChEstadoTodos.Properties.Caption = "Todos"
        Me.ChEstadoTodos.Size = New System.Drawing.Size(63, 19)
        Me.ChEstadoTodos.TabIndex = 9
        '
        'ChBloqueados
        '
        Me.ChBloqueados.Location = New System.Drawing.Point(251, 23)
        Me.ChBloqueados.Name = "ChBloqueados"
        Me.ChBloqueados.Properties.Caption = "Bloqueados"
        Me.ChBloqueados.Size = New System.Drawing.Size(76, 19)
        Me.ChBloqueados.TabIndex = 8
        '
        'ChEnlazando
        '
        Me.ChEnlazando.Location = New System.Drawing.Point(115, 41)
        Me.ChEnlazando.Name = "ChEnlazando"
        Me.ChEnlazando.Properties.Caption = "En proceso de enlace"
        Me.ChEnlazando.Size = New System.Drawing.Size(130, 19)
        Me.ChEnlazando.TabIndex = 7
        Me.ChEnlazando.ToolTip = "CO_SENT_HOST=1 OR CO_SENT_HOST=2"
        '
        'ChFinalizado
        '
        Me.ChFinalizado.EditValue = True
        Me.ChFinalizado.Location = New System.Drawing.Point(251, 59)
        Me.ChFinalizado.Name = "ChFinalizado"
        Me.ChFinalizado.Properties.Caption = "Finalizado, pendiente de importar"
        Me.ChFinalizado.Size = New System.Drawing.Size(194, 19)
        Me.ChFinalizado.TabIndex = 6
        Me.ChFinalizado.ToolTip = "CO_SENT_HOST=0"
        '
        'ChCasadoTemporal
        '
        Me.ChCasadoTemporal.Location = New System.Drawing.Point(115, 24)
        Me.ChCasadoTemporal.Name = "ChCasadoTemporal"
        Me.ChCasadoTemporal.Properties.Caption = "Casado temporal"
        Me.ChCasadoTemporal.Size = New System.Drawing.Size(117, 19)
        Me.ChCasadoTemporal.TabIndex = 5
        Me.ChCasadoTemporal.ToolTip = "CO_SENT_HOST=-7"
        '
        'ChEnCasacion
        '
        Me.ChEnCasacion.Location = New System.Drawing.Point(16, 59)
        Me.ChEnCasacion.Name = "ChEnCasacion"
        Me.ChEnCasacion.Properties.Caption = "En casación"
        Me.ChEnCasacion.Size = New System.Drawing.Size(75, 19)
        Me.ChEnCasacion.TabIndex = 4
        Me.ChEnCasacion.ToolTip = "CO_SENT_HOST=-6"
        '
        'ChCasado
        '
        Me.ChCasado.Location = New System.Drawing.Point(115, 59)
        Me.ChCasado.Name = "ChCasado"
        Me.ChCasado.Properties.Caption = "Casado"
        Me.ChCasado.Size = New System.Drawing.Size(61, 19)
        Me.ChCasado.TabIndex = 3
        Me.ChCasado.ToolTip = "CO_SENT_HOST=-5"
        '
        'ChBorrado
        '
        Me.ChBorrado.Location = New System.Drawing.Point(251, 41)
        Me.ChBorrado.Name = "ChBorrado"
        Me.ChBorrado.Properties.Caption = "Borrado"
        Me.ChBorrado.Size = New System.Drawing.Size(99, 19)
        Me.ChBorrado.TabIndex = 2
        Me.ChBorrado.ToolTip = "CO_SENT_HOST=-4"
        '
        'ChPteCasacion
        '
        Me.ChPteCasacion.Location = New System.Drawing.Point(16, 41)
        Me.ChPteCasacion.Name = "ChPteCasacion"
        Me.ChPteCasacion.Properties.Caption = "Pdte. casación"
        Me.ChPteCasacion.Size = New System.Drawing.Size(99, 19)
        Me.ChPteCasacion.TabIndex = 1
        Me.ChPteCasacion.ToolTip = "CO_SENT_HOST=-2"
        '
        'ChAbierto
        '
        Me.ChAbierto.Location = New System.Drawing.Point(16, 23)
        Me.ChAbierto.Name = "ChAbierto"
        Me.ChAbierto.Properties.Caption = "Abierto"
        Me.ChAbierto.Size = New System.Drawing.Size(75, 19)
        Me.ChAbierto.TabIndex = 0
        Me.ChAbierto.ToolTip = "CO_SENT_HOST=-1"
        '
        'GrTipo
        '
        Me.GrTipo.Controls.Add(Me.ChMaquilas)
        Me.GrTipo.Controls.Add(Me.TProveedor)
        Me.GrTipo.Controls.Add(Me.TCliente)
        Me.GrTipo.Controls.Add(Me.ChTipoV)
        Me.GrTipo.Controls.Add(Me.ChTipoC)
        Me.GrTipo.Location = New System.Drawing.Point(169, 12)
        Me.GrTipo.Name = "GrTipo"
        Me.GrTipo.Size = New System.Drawing.Size(150, 85)
        Me.GrTipo.TabIndex = 2
        Me.GrTipo.Text = "TIPO"
        '
        'ChMaquilas
        '
        Me.ChMaquilas.Location = New System.Drawing.Point(5, 65)
        Me.ChMaquilas.Name = "ChMaquilas"
        Me.ChMaquilas.Properties.Caption = "Maquilas"
        Me.ChMaquilas.Size = New System.Drawing.Size(62, 19)
        Me.ChMaquilas.TabIndex = 4
        '
        'TProveedor
        '
        Me.TProveedor.EditValue = ""
        Me.TProveedor.Location = New System.Drawing.Point(73, 23)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Size = New System.Drawing.Size(72, 20)
        Me.TProveedor.TabIndex = 3
        Me.TProveedor.ToolTip = "Código de proveedor"
        '
        'TCliente
        '
        Me.TCliente.EditValue = ""
        Me.TCliente.Location = New System.Drawing.Point(73, 44)
        Me.TCliente.Name = "TCliente"
        Me.TCliente.Size = New System.Drawing.Size(72, 20)
        Me.TCliente.TabIndex = 2
        Me.TCliente.ToolTip = "Código de cliente"
        '
        'ChTipoV
        '
        Me.ChTipoV.EditValue = True
        Me.ChTipoV.Location = New System.Drawing.Point(5, 44)
        Me.ChTipoV.Name = "ChTipoV"
        Me.ChTipoV.Properties.Caption = "Ventas"
        Me.ChTipoV.Size = New System.Drawing.Size(62, 19)
        Me.ChTipoV.TabIndex = 1
        '
        'ChTipoC
        '
        Me.ChTipoC.EditValue = True
        Me.ChTipoC.Location = New System.Drawing.Point(5, 23)
        Me.ChTipoC.Name = "ChTipoC"
        Me.ChTipoC.Properties.Caption = "Compras"
        Me.ChTipoC.Size = New System.Drawing.Size(62, 19)
        Me.ChTipoC.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.CoTipo)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.CoSgi)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(150, 85)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "PLANTA"
        '
        'CoTipo
        '
        Me.CoTipo.Location = New System.Drawing.Point(31, 47)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipo.Size = New System.Drawing.Size(114, 20)
        Me.CoTipo.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 50)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Tipo"
        '
        'CoSgi
        '
        Me.CoSgi.Location = New System.Drawing.Point(5, 23)
        Me.CoSgi.Name = "CoSgi"
        Me.CoSgi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoSgi.Size = New System.Drawing.Size(140, 20)
        Me.CoSgi.TabIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 139)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1054, 583)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'BEditarEnSTR
        '
        Me.BEditarEnSTR.Location = New System.Drawing.Point(890, 107)
        Me.BEditarEnSTR.Name = "BEditarEnSTR"
        Me.BEditarEnSTR.Size = New System.Drawing.Size(129, 26)
        Me.BEditarEnSTR.TabIndex = 10
        Me.BEditarEnSTR.Text = "Editar en STR"
        Me.BEditarEnSTR.Visible = False
        '
        'XF_ImportarDeSgi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1054, 722)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PanelControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_ImportarDeSgi"
        Me.Text = "Importar de Sgi"
        CType(Me.PanelControlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTop.ResumeLayout(False)
        CType(Me.GrFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFecha.ResumeLayout(False)
        Me.GrFecha.PerformLayout()
        CType(Me.TFechaHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrEstado.ResumeLayout(False)
        CType(Me.ChEnRoss.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChEnStr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChEstadoTodos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChBloqueados.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChEnlazando.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChFinalizado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChCasadoTemporal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChEnCasacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChCasado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChBorrado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPteCasacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChAbierto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTipo.ResumeLayout(False)
        CType(Me.ChMaquilas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TProveedor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChTipoV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChTipoC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoSgi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GrEstado As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChEstadoTodos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChBloqueados As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChEnlazando As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChFinalizado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChCasadoTemporal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChEnCasacion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChCasado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChBorrado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChPteCasacion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChAbierto As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GrTipo As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ChTipoV As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChTipoC As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CoSgi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ChEnStr As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BImportarAlbaranes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BLista As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TProveedor As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BVerLineas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GrFecha As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TFechaHasta As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LFechaHasta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFechaDesde As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LFechaDesde As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BEnvases As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CoTipo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ChMaquilas As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChEnRoss As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BCompararConStr As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEditarEnSTR As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
