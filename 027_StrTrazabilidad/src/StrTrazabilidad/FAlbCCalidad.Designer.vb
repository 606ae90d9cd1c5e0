Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbCCalidad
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
        Me.BTodoOk = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.BListaObs = New System.Windows.Forms.Button()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CoEtiquetado = New System.Windows.Forms.ComboBox()
        Me.CoCaducidad = New System.Windows.Forms.ComboBox()
        Me.CoEmbalaje = New System.Windows.Forms.ComboBox()
        Me.CoIntegridad = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.FrCarne = New System.Windows.Forms.GroupBox()
        Me.CoAspecto = New System.Windows.Forms.ComboBox()
        Me.CoTextura = New System.Windows.Forms.ComboBox()
        Me.CoGrasa = New System.Windows.Forms.ComboBox()
        Me.CoColor = New System.Windows.Forms.ComboBox()
        Me.CoHomogeneidad = New System.Windows.Forms.ComboBox()
        Me.CoConformacion = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FrPh = New System.Windows.Forms.GroupBox()
        Me.ChPhMedicion = New System.Windows.Forms.CheckBox()
        Me.TpH = New System.Windows.Forms.TextBox()
        Me.CopH = New System.Windows.Forms.ComboBox()
        Me.FrTemp = New System.Windows.Forms.GroupBox()
        Me.LLTempCamion = New System.Windows.Forms.Label()
        Me.TTempCamion = New System.Windows.Forms.TextBox()
        Me.LTempCamion = New System.Windows.Forms.Label()
        Me.CoTemp = New System.Windows.Forms.ComboBox()
        Me.TTemp = New System.Windows.Forms.TextBox()
        Me.ChTempMedicion = New System.Windows.Forms.CheckBox()
        Me.LTemp = New System.Windows.Forms.Label()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrCarne.SuspendLayout()
        Me.FrPh.SuspendLayout()
        Me.FrTemp.SuspendLayout()
        Me.SuspendLayout()
        '
        'BTodoOk
        '
        Me.BTodoOk.BackColor = System.Drawing.SystemColors.Control
        Me.BTodoOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTodoOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTodoOk.Location = New System.Drawing.Point(400, 16)
        Me.BTodoOk.Name = "BTodoOk"
        Me.BTodoOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTodoOk.Size = New System.Drawing.Size(81, 41)
        Me.BTodoOk.TabIndex = 42
        Me.BTodoOk.Text = "Todo OK"
        Me.BTodoOk.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.BListaObs)
        Me.Frame2.Controls.Add(Me.TObservacion)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(392, 64)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(229, 137)
        Me.Frame2.TabIndex = 41
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "OBSERVACIONES"
        '
        'BListaObs
        '
        Me.BListaObs.BackColor = System.Drawing.SystemColors.Control
        Me.BListaObs.Cursor = System.Windows.Forms.Cursors.Default
        Me.BListaObs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BListaObs.Location = New System.Drawing.Point(104, 20)
        Me.BListaObs.Name = "BListaObs"
        Me.BListaObs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BListaObs.Size = New System.Drawing.Size(121, 21)
        Me.BListaObs.TabIndex = 34
        Me.BListaObs.Text = "F10-Lista->>"
        Me.BListaObs.UseVisualStyleBackColor = False
        '
        'TObservacion
        '
        Me.TObservacion.AcceptsReturn = True
        Me.TObservacion.BackColor = System.Drawing.SystemColors.Window
        Me.TObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObservacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObservacion.Location = New System.Drawing.Point(4, 44)
        Me.TObservacion.MaxLength = 0
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObservacion.Size = New System.Drawing.Size(221, 89)
        Me.TObservacion.TabIndex = 33
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.CoEtiquetado)
        Me.Frame1.Controls.Add(Me.CoCaducidad)
        Me.Frame1.Controls.Add(Me.CoEmbalaje)
        Me.Frame1.Controls.Add(Me.CoIntegridad)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(12, 328)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(609, 85)
        Me.Frame1.TabIndex = 40
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "OTRAS"
        '
        'CoEtiquetado
        '
        Me.CoEtiquetado.BackColor = System.Drawing.SystemColors.Window
        Me.CoEtiquetado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEtiquetado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEtiquetado.Location = New System.Drawing.Point(136, 20)
        Me.CoEtiquetado.Name = "CoEtiquetado"
        Me.CoEtiquetado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEtiquetado.Size = New System.Drawing.Size(181, 21)
        Me.CoEtiquetado.TabIndex = 27
        '
        'CoCaducidad
        '
        Me.CoCaducidad.BackColor = System.Drawing.SystemColors.Window
        Me.CoCaducidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoCaducidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCaducidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoCaducidad.Location = New System.Drawing.Point(136, 52)
        Me.CoCaducidad.Name = "CoCaducidad"
        Me.CoCaducidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoCaducidad.Size = New System.Drawing.Size(181, 21)
        Me.CoCaducidad.TabIndex = 26
        '
        'CoEmbalaje
        '
        Me.CoEmbalaje.BackColor = System.Drawing.SystemColors.Window
        Me.CoEmbalaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEmbalaje.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEmbalaje.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEmbalaje.Location = New System.Drawing.Point(420, 21)
        Me.CoEmbalaje.Name = "CoEmbalaje"
        Me.CoEmbalaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEmbalaje.Size = New System.Drawing.Size(181, 21)
        Me.CoEmbalaje.TabIndex = 25
        '
        'CoIntegridad
        '
        Me.CoIntegridad.BackColor = System.Drawing.SystemColors.Window
        Me.CoIntegridad.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoIntegridad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoIntegridad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoIntegridad.Location = New System.Drawing.Point(420, 53)
        Me.CoIntegridad.Name = "CoIntegridad"
        Me.CoIntegridad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoIntegridad.Size = New System.Drawing.Size(181, 21)
        Me.CoIntegridad.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(77, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "ETIQUETADO"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "CADUCIDAD"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(324, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "EMBALAJE"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(324, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "INTEGRIDAD"
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(496, 16)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(121, 41)
        Me.BCerrar.TabIndex = 39
        Me.BCerrar.Text = "F11 - CERRAR"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FrCarne
        '
        Me.FrCarne.BackColor = System.Drawing.SystemColors.Control
        Me.FrCarne.Controls.Add(Me.CoAspecto)
        Me.FrCarne.Controls.Add(Me.CoTextura)
        Me.FrCarne.Controls.Add(Me.CoGrasa)
        Me.FrCarne.Controls.Add(Me.CoColor)
        Me.FrCarne.Controls.Add(Me.CoHomogeneidad)
        Me.FrCarne.Controls.Add(Me.CoConformacion)
        Me.FrCarne.Controls.Add(Me.Label6)
        Me.FrCarne.Controls.Add(Me.Label5)
        Me.FrCarne.Controls.Add(Me.Label4)
        Me.FrCarne.Controls.Add(Me.Label3)
        Me.FrCarne.Controls.Add(Me.Label2)
        Me.FrCarne.Controls.Add(Me.Label1)
        Me.FrCarne.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrCarne.Location = New System.Drawing.Point(12, 204)
        Me.FrCarne.Name = "FrCarne"
        Me.FrCarne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCarne.Size = New System.Drawing.Size(609, 121)
        Me.FrCarne.TabIndex = 38
        Me.FrCarne.TabStop = False
        Me.FrCarne.Text = "OTRAS VALORACIONES PROD. CARNICOS"
        '
        'CoAspecto
        '
        Me.CoAspecto.BackColor = System.Drawing.SystemColors.Window
        Me.CoAspecto.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAspecto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAspecto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAspecto.Location = New System.Drawing.Point(140, 84)
        Me.CoAspecto.Name = "CoAspecto"
        Me.CoAspecto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAspecto.Size = New System.Drawing.Size(181, 21)
        Me.CoAspecto.TabIndex = 20
        '
        'CoTextura
        '
        Me.CoTextura.BackColor = System.Drawing.SystemColors.Window
        Me.CoTextura.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTextura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTextura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTextura.Location = New System.Drawing.Point(412, 81)
        Me.CoTextura.Name = "CoTextura"
        Me.CoTextura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTextura.Size = New System.Drawing.Size(189, 21)
        Me.CoTextura.TabIndex = 18
        '
        'CoGrasa
        '
        Me.CoGrasa.BackColor = System.Drawing.SystemColors.Window
        Me.CoGrasa.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoGrasa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoGrasa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoGrasa.Location = New System.Drawing.Point(412, 52)
        Me.CoGrasa.Name = "CoGrasa"
        Me.CoGrasa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoGrasa.Size = New System.Drawing.Size(189, 21)
        Me.CoGrasa.TabIndex = 16
        '
        'CoColor
        '
        Me.CoColor.BackColor = System.Drawing.SystemColors.Window
        Me.CoColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoColor.Location = New System.Drawing.Point(412, 21)
        Me.CoColor.Name = "CoColor"
        Me.CoColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoColor.Size = New System.Drawing.Size(189, 21)
        Me.CoColor.TabIndex = 14
        '
        'CoHomogeneidad
        '
        Me.CoHomogeneidad.BackColor = System.Drawing.SystemColors.Window
        Me.CoHomogeneidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoHomogeneidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoHomogeneidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoHomogeneidad.Location = New System.Drawing.Point(140, 52)
        Me.CoHomogeneidad.Name = "CoHomogeneidad"
        Me.CoHomogeneidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoHomogeneidad.Size = New System.Drawing.Size(181, 21)
        Me.CoHomogeneidad.TabIndex = 12
        '
        'CoConformacion
        '
        Me.CoConformacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoConformacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoConformacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoConformacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoConformacion.Location = New System.Drawing.Point(140, 20)
        Me.CoConformacion.Name = "CoConformacion"
        Me.CoConformacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoConformacion.Size = New System.Drawing.Size(181, 21)
        Me.CoConformacion.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "ASPECTO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(328, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "TEXTURA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(328, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "GRASA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(328, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "COLOR"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "HOMOGENEIDAD"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "CONFORMACION"
        '
        'FrPh
        '
        Me.FrPh.BackColor = System.Drawing.SystemColors.Control
        Me.FrPh.Controls.Add(Me.ChPhMedicion)
        Me.FrPh.Controls.Add(Me.TpH)
        Me.FrPh.Controls.Add(Me.CopH)
        Me.FrPh.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrPh.Location = New System.Drawing.Point(12, 108)
        Me.FrPh.Name = "FrPh"
        Me.FrPh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPh.Size = New System.Drawing.Size(377, 93)
        Me.FrPh.TabIndex = 37
        Me.FrPh.TabStop = False
        Me.FrPh.Text = "pH"
        '
        'ChPhMedicion
        '
        Me.ChPhMedicion.AutoSize = True
        Me.ChPhMedicion.BackColor = System.Drawing.SystemColors.Control
        Me.ChPhMedicion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPhMedicion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPhMedicion.Location = New System.Drawing.Point(8, 24)
        Me.ChPhMedicion.Name = "ChPhMedicion"
        Me.ChPhMedicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPhMedicion.Size = New System.Drawing.Size(96, 17)
        Me.ChPhMedicion.TabIndex = 8
        Me.ChPhMedicion.Text = "MEDICION pH"
        Me.ChPhMedicion.UseVisualStyleBackColor = False
        '
        'TpH
        '
        Me.TpH.AcceptsReturn = True
        Me.TpH.BackColor = System.Drawing.SystemColors.Window
        Me.TpH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TpH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TpH.Location = New System.Drawing.Point(244, 24)
        Me.TpH.MaxLength = 0
        Me.TpH.Name = "TpH"
        Me.TpH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TpH.Size = New System.Drawing.Size(81, 20)
        Me.TpH.TabIndex = 7
        Me.TpH.Visible = False
        '
        'CopH
        '
        Me.CopH.BackColor = System.Drawing.SystemColors.Window
        Me.CopH.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CopH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CopH.Location = New System.Drawing.Point(8, 53)
        Me.CopH.Name = "CopH"
        Me.CopH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopH.Size = New System.Drawing.Size(317, 21)
        Me.CopH.TabIndex = 6
        '
        'FrTemp
        '
        Me.FrTemp.BackColor = System.Drawing.SystemColors.Control
        Me.FrTemp.Controls.Add(Me.LLTempCamion)
        Me.FrTemp.Controls.Add(Me.TTempCamion)
        Me.FrTemp.Controls.Add(Me.LTempCamion)
        Me.FrTemp.Controls.Add(Me.CoTemp)
        Me.FrTemp.Controls.Add(Me.TTemp)
        Me.FrTemp.Controls.Add(Me.ChTempMedicion)
        Me.FrTemp.Controls.Add(Me.LTemp)
        Me.FrTemp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTemp.Location = New System.Drawing.Point(12, 12)
        Me.FrTemp.Name = "FrTemp"
        Me.FrTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTemp.Size = New System.Drawing.Size(377, 93)
        Me.FrTemp.TabIndex = 36
        Me.FrTemp.TabStop = False
        Me.FrTemp.Text = "TEMPERATURAS"
        '
        'LLTempCamion
        '
        Me.LLTempCamion.AutoSize = True
        Me.LLTempCamion.BackColor = System.Drawing.SystemColors.Control
        Me.LLTempCamion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTempCamion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLTempCamion.Location = New System.Drawing.Point(91, 46)
        Me.LLTempCamion.Name = "LLTempCamion"
        Me.LLTempCamion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTempCamion.Size = New System.Drawing.Size(85, 13)
        Me.LLTempCamion.TabIndex = 12
        Me.LLTempCamion.Text = "TEMP. CAMION"
        Me.LLTempCamion.Visible = False
        '
        'TTempCamion
        '
        Me.TTempCamion.AcceptsReturn = True
        Me.TTempCamion.BackColor = System.Drawing.SystemColors.Window
        Me.TTempCamion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTempCamion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTempCamion.Location = New System.Drawing.Point(191, 43)
        Me.TTempCamion.MaxLength = 0
        Me.TTempCamion.Name = "TTempCamion"
        Me.TTempCamion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTempCamion.Size = New System.Drawing.Size(81, 20)
        Me.TTempCamion.TabIndex = 5
        Me.TTempCamion.Visible = False
        '
        'LTempCamion
        '
        Me.LTempCamion.AutoSize = True
        Me.LTempCamion.BackColor = System.Drawing.SystemColors.Control
        Me.LTempCamion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTempCamion.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTempCamion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTempCamion.Location = New System.Drawing.Point(278, 43)
        Me.LTempCamion.Name = "LTempCamion"
        Me.LTempCamion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTempCamion.Size = New System.Drawing.Size(21, 15)
        Me.LTempCamion.TabIndex = 6
        Me.LTempCamion.Text = "º C"
        Me.LTempCamion.Visible = False
        '
        'CoTemp
        '
        Me.CoTemp.BackColor = System.Drawing.SystemColors.Window
        Me.CoTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTemp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTemp.Location = New System.Drawing.Point(8, 66)
        Me.CoTemp.Name = "CoTemp"
        Me.CoTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTemp.Size = New System.Drawing.Size(317, 21)
        Me.CoTemp.TabIndex = 3
        '
        'TTemp
        '
        Me.TTemp.AcceptsReturn = True
        Me.TTemp.BackColor = System.Drawing.SystemColors.Window
        Me.TTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTemp.Location = New System.Drawing.Point(191, 21)
        Me.TTemp.MaxLength = 0
        Me.TTemp.Name = "TTemp"
        Me.TTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTemp.Size = New System.Drawing.Size(81, 20)
        Me.TTemp.TabIndex = 2
        Me.TTemp.Visible = False
        '
        'ChTempMedicion
        '
        Me.ChTempMedicion.AutoSize = True
        Me.ChTempMedicion.BackColor = System.Drawing.SystemColors.Control
        Me.ChTempMedicion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTempMedicion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTempMedicion.Location = New System.Drawing.Point(8, 24)
        Me.ChTempMedicion.Name = "ChTempMedicion"
        Me.ChTempMedicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTempMedicion.Size = New System.Drawing.Size(164, 17)
        Me.ChTempMedicion.TabIndex = 1
        Me.ChTempMedicion.Text = "MEDICION TEMPERATURA"
        Me.ChTempMedicion.UseVisualStyleBackColor = False
        '
        'LTemp
        '
        Me.LTemp.AutoSize = True
        Me.LTemp.BackColor = System.Drawing.SystemColors.Control
        Me.LTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTemp.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTemp.Location = New System.Drawing.Point(278, 21)
        Me.LTemp.Name = "LTemp"
        Me.LTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTemp.Size = New System.Drawing.Size(21, 15)
        Me.LTemp.TabIndex = 4
        Me.LTemp.Text = "º C"
        Me.LTemp.Visible = False
        '
        'FAlbCCalidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 427)
        Me.Controls.Add(Me.BTodoOk)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.FrCarne)
        Me.Controls.Add(Me.FrPh)
        Me.Controls.Add(Me.FrTemp)
        Me.KeyPreview = True
        Me.Name = "FAlbCCalidad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ficha de calidad"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrCarne.ResumeLayout(False)
        Me.FrCarne.PerformLayout()
        Me.FrPh.ResumeLayout(False)
        Me.FrPh.PerformLayout()
        Me.FrTemp.ResumeLayout(False)
        Me.FrTemp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BTodoOk As Button
    Public WithEvents Frame2 As GroupBox
    Public WithEvents BListaObs As Button
    Public WithEvents TObservacion As TextBox
    Public WithEvents Frame1 As GroupBox
    Public WithEvents CoEtiquetado As ComboBox
    Public WithEvents CoCaducidad As ComboBox
    Public WithEvents CoEmbalaje As ComboBox
    Public WithEvents CoIntegridad As ComboBox
    Public WithEvents Label12 As Label
    Public WithEvents Label11 As Label
    Public WithEvents Label10 As Label
    Public WithEvents Label9 As Label
    Public WithEvents BCerrar As Button
    Public WithEvents FrCarne As GroupBox
    Public WithEvents CoAspecto As ComboBox
    Public WithEvents CoTextura As ComboBox
    Public WithEvents CoGrasa As ComboBox
    Public WithEvents CoColor As ComboBox
    Public WithEvents CoHomogeneidad As ComboBox
    Public WithEvents CoConformacion As ComboBox
    Public WithEvents Label6 As Label
    Public WithEvents Label5 As Label
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents FrPh As GroupBox
    Public WithEvents ChPhMedicion As CheckBox
    Public WithEvents TpH As TextBox
    Public WithEvents CopH As ComboBox
    Public WithEvents FrTemp As GroupBox
    Public WithEvents CoTemp As ComboBox
    Public WithEvents TTemp As TextBox
    Public WithEvents ChTempMedicion As CheckBox
    Public WithEvents LTemp As Label
    Public WithEvents LLTempCamion As Label
    Public WithEvents TTempCamion As TextBox
    Public WithEvents LTempCamion As Label
End Class
End Namespace
