Namespace StrTrazabilidad
    Partial Class FAlbVAgruparEnFra
        Inherits System.Windows.Forms.Form

        Friend WithEvents TabC As System.Windows.Forms.TabControl
        Friend WithEvents TabTipo As System.Windows.Forms.TabPage
        Friend WithEvents TabFiltro As System.Windows.Forms.TabPage
        Friend WithEvents TabLista As System.Windows.Forms.TabPage
        Friend WithEvents PanelTop As System.Windows.Forms.Panel
        Public WithEvents FrLineas As System.Windows.Forms.GroupBox
        Public WithEvents OLineas_3 As System.Windows.Forms.RadioButton
        Public WithEvents ChRefAlbaran As System.Windows.Forms.CheckBox
        Public WithEvents OLineas_2 As System.Windows.Forms.RadioButton
        Public WithEvents OLineas_1 As System.Windows.Forms.RadioButton
        Public WithEvents OLineas_0 As System.Windows.Forms.RadioButton
        Public WithEvents FrFecha As System.Windows.Forms.GroupBox
        Public WithEvents OFecha_1 As System.Windows.Forms.RadioButton
        Public WithEvents OFecha_0 As System.Windows.Forms.RadioButton
        Public WithEvents ChRefPedido As System.Windows.Forms.CheckBox
        Public WithEvents ChFechaEntrega As System.Windows.Forms.CheckBox
        Public WithEvents ChRefCliente As System.Windows.Forms.CheckBox
        Public WithEvents BFechaFra As System.Windows.Forms.Button
        Public WithEvents TSerie As System.Windows.Forms.TextBox
        Public WithEvents FrCliente As System.Windows.Forms.GroupBox
        Public WithEvents ChCentroDado As System.Windows.Forms.CheckBox
        Public WithEvents OCliente_2 As System.Windows.Forms.RadioButton
        Public WithEvents TCentro As System.Windows.Forms.TextBox
        Public WithEvents OCliente_1 As System.Windows.Forms.RadioButton
        Public WithEvents OCliente_0 As System.Windows.Forms.RadioButton
        Public WithEvents Label4 As System.Windows.Forms.Label
        Public WithEvents Label3 As System.Windows.Forms.Label
        Public WithEvents ChDetalles As System.Windows.Forms.CheckBox
        Public WithEvents LCentro As System.Windows.Forms.Label
        Public WithEvents FrMostrar As System.Windows.Forms.GroupBox
        Public WithEvents TFechaConf_1 As System.Windows.Forms.TextBox
        Public WithEvents TFechaConf_0 As System.Windows.Forms.TextBox
        Public WithEvents TDivisa As System.Windows.Forms.TextBox
        Public WithEvents BTipoTercero As System.Windows.Forms.Button
        Public WithEvents BTipoFact As System.Windows.Forms.Button
        Public WithEvents TTipoTercero As System.Windows.Forms.TextBox
        Public WithEvents TTipoFact As System.Windows.Forms.TextBox
        Public WithEvents TFechaEntrega As System.Windows.Forms.TextBox
        Public WithEvents BFechaEntrega As System.Windows.Forms.Button
        Public WithEvents BCliente As System.Windows.Forms.Button
        Public WithEvents TCliente As System.Windows.Forms.TextBox
        Public WithEvents Label9 As System.Windows.Forms.Label
        Public WithEvents Label8 As System.Windows.Forms.Label
        Public WithEvents Label5 As System.Windows.Forms.Label
        Public WithEvents Label7 As System.Windows.Forms.Label
        Public WithEvents Label6 As System.Windows.Forms.Label
        Public WithEvents Label2 As System.Windows.Forms.Label
        Public WithEvents FrOrden As System.Windows.Forms.GroupBox
        Public WithEvents OOrden_3 As System.Windows.Forms.RadioButton
        Public WithEvents OOrden_2 As System.Windows.Forms.RadioButton
        Public WithEvents OOrden_1 As System.Windows.Forms.RadioButton
        Public WithEvents OOrden_0 As System.Windows.Forms.RadioButton
        Public WithEvents Label11 As System.Windows.Forms.Label
        Public WithEvents Label10 As System.Windows.Forms.Label
        Public WithEvents BFlecha_1 As System.Windows.Forms.Button
        Public WithEvents BFlecha_0 As System.Windows.Forms.Button
        Public WithEvents LALB As System.Windows.Forms.ListBox
        Public WithEvents LDISP As System.Windows.Forms.ListBox
        Public WithEvents Label13 As System.Windows.Forms.Label
        Public WithEvents Label12 As System.Windows.Forms.Label
        Public WithEvents BDivisa As System.Windows.Forms.Button
        Public WithEvents BAgente As System.Windows.Forms.Button
        Public WithEvents TAgente As System.Windows.Forms.TextBox
        Public WithEvents Label14 As System.Windows.Forms.Label
        Public WithEvents ChConformados As System.Windows.Forms.CheckBox
        Public WithEvents CoRectificativas As System.Windows.Forms.ComboBox

    End Class
End Namespace
