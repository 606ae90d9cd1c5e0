Namespace StrTrazabilidad
Partial Class FMatVClasificacion
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictF9 As System.Windows.Forms.PictureBox
    Friend WithEvents CoEtiquetadora As System.Windows.Forms.ComboBox
    Friend WithEvents LKJ As System.Windows.Forms.Label
    Friend WithEvents BVerEtiqueta As System.Windows.Forms.Button
    Friend WithEvents LEtiqueta As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CoEtiqueta As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LPesoRecibido As System.Windows.Forms.Label
    Friend WithEvents CoBasculas As System.Windows.Forms.ComboBox
    Friend WithEvents PictF8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictF7 As System.Windows.Forms.PictureBox
    Friend WithEvents TPesoBruto As System.Windows.Forms.TextBox
    Friend WithEvents LPesoNeto As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CoTara As System.Windows.Forms.ComboBox
    Friend WithEvents LBruto As System.Windows.Forms.Label
    Friend WithEvents LTara As System.Windows.Forms.Label
    Friend WithEvents BGrabar As System.Windows.Forms.Button
    Friend WithEvents GrPeso As System.Windows.Forms.GroupBox
    Friend WithEvents GrEtiqueta As System.Windows.Forms.GroupBox
    Friend WithEvents TimerPeso As Timer
    Friend WithEvents GrDatos As GroupBox
    Public WithEvents LId As Label
    Public WithEvents LOrden As Label
    Public WithEvents Label1 As Label
    Public WithEvents BArticulo As Button
    Public WithEvents TArticulo As TextBox
    Public WithEvents LArticulo As Label
    Public WithEvents LF_0 As Label
    Friend WithEvents CoColor As ComboBox
    Public WithEvents Label10 As Label
    Friend WithEvents CoEdad As ComboBox
    Public WithEvents Label9 As Label
    Public WithEvents LLinea As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents GrClasificacion As GroupBox
    Friend WithEvents PictF4 As PictureBox
    Friend WithEvents PictF5 As PictureBox
    Friend WithEvents PictF2 As PictureBox
    Friend WithEvents PictF3 As PictureBox
    Friend WithEvents PictF6 As PictureBox
    Friend WithEvents RaB1 As RadioButton
    Friend WithEvents PictF1 As PictureBox
    Friend WithEvents RaB9 As RadioButton
    Friend WithEvents RaB8 As RadioButton
    Friend WithEvents RaB7 As RadioButton
    Friend WithEvents RaB6 As RadioButton
    Friend WithEvents RaB5 As RadioButton
    Friend WithEvents RaB4 As RadioButton
    Friend WithEvents RaB3 As RadioButton
    Friend WithEvents RaB2 As RadioButton
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RaBMenos As RadioButton
    Friend WithEvents RaBMas As RadioButton
    Friend WithEvents RaB As RadioButton
    Friend WithEvents GrGrasa As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RaGMenos As RadioButton
End Class
End Namespace
