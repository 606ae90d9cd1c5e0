Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRutas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRutas))
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabRutas = New System.Windows.Forms.TabPage()
        Me.ToolStripRutas = New System.Windows.Forms.ToolStrip()
        Me.TSB_Vehiculos = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LVOrden = New System.Windows.Forms.ListView()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OrdenRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OrdenCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TST_Ruta = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OrdenTerceros = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OrdenCentros = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CambiarRuta = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CambiarOrden = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Reordenar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OrdenCerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabC.SuspendLayout()
        Me.TabRutas.SuspendLayout()
        Me.ToolStripRutas.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabRutas)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Location = New System.Drawing.Point(12, 12)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(775, 459)
        Me.TabC.TabIndex = 0
        '
        'TabRutas
        '
        Me.TabRutas.Controls.Add(Me.ToolStripRutas)
        Me.TabRutas.Location = New System.Drawing.Point(4, 22)
        Me.TabRutas.Name = "TabRutas"
        Me.TabRutas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRutas.Size = New System.Drawing.Size(767, 433)
        Me.TabRutas.TabIndex = 0
        Me.TabRutas.Text = "Definición de rutas"
        Me.TabRutas.UseVisualStyleBackColor = True
        '
        'ToolStripRutas
        '
        Me.ToolStripRutas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Vehiculos})
        Me.ToolStripRutas.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripRutas.Name = "ToolStripRutas"
        Me.ToolStripRutas.Size = New System.Drawing.Size(761, 25)
        Me.ToolStripRutas.TabIndex = 6
        Me.ToolStripRutas.Text = "ToolStrip1"
        '
        'TSB_Vehiculos
        '
        Me.TSB_Vehiculos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Vehiculos.Image = CType(resources.GetObject("TSB_Vehiculos.Image"), System.Drawing.Image)
        Me.TSB_Vehiculos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Vehiculos.Name = "TSB_Vehiculos"
        Me.TSB_Vehiculos.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Vehiculos.Text = "Vehículos"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LVOrden)
        Me.TabPage2.Controls.Add(Me.TS2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(767, 433)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Orden de ruta"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LVOrden
        '
        Me.LVOrden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVOrden.BackColor = System.Drawing.SystemColors.Window
        Me.LVOrden.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVOrden.FullRowSelect = True
        Me.LVOrden.GridLines = True
        Me.LVOrden.HideSelection = False
        Me.LVOrden.Location = New System.Drawing.Point(6, 31)
        Me.LVOrden.Name = "LVOrden"
        Me.LVOrden.Size = New System.Drawing.Size(755, 396)
        Me.LVOrden.TabIndex = 15
        Me.LVOrden.UseCompatibleStateImageBehavior = False
        Me.LVOrden.View = System.Windows.Forms.View.Details
        '
        'TS2
        '
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.TSB_OrdenRehacerLista, Me.TSB_OrdenCopiar, Me.ToolStripSeparator7, Me.ToolStripLabel3, Me.TST_Ruta, Me.ToolStripSeparator6, Me.TSB_OrdenTerceros, Me.TSB_OrdenCentros, Me.ToolStripSeparator9, Me.TSB_CambiarRuta, Me.TSB_CambiarOrden, Me.TSB_Reordenar, Me.ToolStripSeparator8, Me.TSB_OrdenCerrar})
        Me.TS2.Location = New System.Drawing.Point(3, 3)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(761, 25)
        Me.TS2.TabIndex = 14
        Me.TS2.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel2.Text = "ORDEN"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OrdenRehacerLista
        '
        Me.TSB_OrdenRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_OrdenRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OrdenRehacerLista.Name = "TSB_OrdenRehacerLista"
        Me.TSB_OrdenRehacerLista.Size = New System.Drawing.Size(47, 22)
        Me.TSB_OrdenRehacerLista.Text = "(F5)"
        '
        'TSB_OrdenCopiar
        '
        Me.TSB_OrdenCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_OrdenCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_OrdenCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OrdenCopiar.Name = "TSB_OrdenCopiar"
        Me.TSB_OrdenCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_OrdenCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(31, 22)
        Me.ToolStripLabel3.Text = "Ruta"
        '
        'TST_Ruta
        '
        Me.TST_Ruta.Name = "TST_Ruta"
        Me.TST_Ruta.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OrdenTerceros
        '
        Me.TSB_OrdenTerceros.Checked = True
        Me.TSB_OrdenTerceros.CheckOnClick = True
        Me.TSB_OrdenTerceros.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_OrdenTerceros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OrdenTerceros.Name = "TSB_OrdenTerceros"
        Me.TSB_OrdenTerceros.Size = New System.Drawing.Size(56, 22)
        Me.TSB_OrdenTerceros.Text = "Terceros"
        '
        'TSB_OrdenCentros
        '
        Me.TSB_OrdenCentros.CheckOnClick = True
        Me.TSB_OrdenCentros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OrdenCentros.Name = "TSB_OrdenCentros"
        Me.TSB_OrdenCentros.Size = New System.Drawing.Size(52, 22)
        Me.TSB_OrdenCentros.Text = "Centros"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_CambiarRuta
        '
        Me.TSB_CambiarRuta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CambiarRuta.Name = "TSB_CambiarRuta"
        Me.TSB_CambiarRuta.Size = New System.Drawing.Size(80, 22)
        Me.TSB_CambiarRuta.Text = "Cambiar ruta"
        '
        'TSB_CambiarOrden
        '
        Me.TSB_CambiarOrden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CambiarOrden.Name = "TSB_CambiarOrden"
        Me.TSB_CambiarOrden.Size = New System.Drawing.Size(90, 22)
        Me.TSB_CambiarOrden.Text = "Cambiar orden"
        '
        'TSB_Reordenar
        '
        Me.TSB_Reordenar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Reordenar.Name = "TSB_Reordenar"
        Me.TSB_Reordenar.Size = New System.Drawing.Size(65, 22)
        Me.TSB_Reordenar.Text = "Reordenar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OrdenCerrar
        '
        Me.TSB_OrdenCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_OrdenCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OrdenCerrar.Name = "TSB_OrdenCerrar"
        Me.TSB_OrdenCerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_OrdenCerrar.Text = "Cerrar"
        '
        'FRutas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 478)
        Me.Controls.Add(Me.TabC)
        Me.KeyPreview = True
        Me.Name = "FRutas"
        Me.Text = "Rutas"
        Me.TabC.ResumeLayout(False)
        Me.TabRutas.ResumeLayout(False)
        Me.TabRutas.PerformLayout()
        Me.ToolStripRutas.ResumeLayout(False)
        Me.ToolStripRutas.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabRutas As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents LVOrden As System.Windows.Forms.ListView
    Friend WithEvents TS2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_OrdenRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OrdenCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_OrdenTerceros As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OrdenCentros As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_CambiarRuta As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_OrdenCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_CambiarOrden As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Reordenar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TST_Ruta As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripRutas As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Vehiculos As System.Windows.Forms.ToolStripButton
End Class
End Namespace
