Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCodigosComprobacion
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.PictF4 = New System.Windows.Forms.PictureBox()
        Me.PictF2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColValido = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColSSCC = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColEanA = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColEanB = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColEanC = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColEanD = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LOk = New System.Windows.Forms.Label()
        Me.LKo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LLog = New System.Windows.Forms.Label()
        Me.ColArticulo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(481, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DEBE LEER AL MENOS 2 CODIGOS EAN13 DE LAS BARQUETAS"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(12, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(328, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Y POSTERIORMENTE EL SSCC DE LA CAJA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(88, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "CODIGO:"
        '
        'TCodigo
        '
        Me.TCodigo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCodigo.Location = New System.Drawing.Point(168, 102)
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(702, 45)
        Me.TCodigo.TabIndex = 3
        '
        'PictF4
        '
        Me.PictF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF4.Image = My.Resources.Imagenes.GraficoF4
        Me.PictF4.Location = New System.Drawing.Point(58, 153)
        Me.PictF4.Name = "PictF4"
        Me.PictF4.Size = New System.Drawing.Size(24, 24)
        Me.PictF4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF4.TabIndex = 17
        Me.PictF4.TabStop = False
        '
        'PictF2
        '
        Me.PictF2.Image = My.Resources.Imagenes.GraficoF2
        Me.PictF2.Location = New System.Drawing.Point(58, 110)
        Me.PictF2.Name = "PictF2"
        Me.PictF2.Size = New System.Drawing.Size(24, 24)
        Me.PictF2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF2.TabIndex = 18
        Me.PictF2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = My.Resources.Imagenes.GraficoF12
        Me.PictureBox1.Location = New System.Drawing.Point(742, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrar.Location = New System.Drawing.Point(772, 23)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(98, 41)
        Me.BCerrar.TabIndex = 9
        Me.BCerrar.TabStop = False
        Me.BCerrar.Text = "CERRAR"
        Me.BCerrar.UseVisualStyleBackColor = True
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColValido, Me.ColArticulo, Me.ColSSCC, Me.ColEanA, Me.ColEanB, Me.ColEanC, Me.ColEanD})
        Me.LV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.Location = New System.Drawing.Point(168, 153)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(702, 338)
        Me.LV.TabIndex = 21
        Me.LV.TabStop = False
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColValido
        '
        Me.ColValido.Text = "Válido"
        Me.ColValido.Width = 71
        '
        'ColSSCC
        '
        Me.ColSSCC.Text = "SSCC"
        Me.ColSSCC.Width = 203
        '
        'ColEanA
        '
        Me.ColEanA.Text = "Ean13-A"
        Me.ColEanA.Width = 157
        '
        'ColEanB
        '
        Me.ColEanB.Text = "Ean13-B"
        Me.ColEanB.Width = 146
        '
        'ColEanC
        '
        Me.ColEanC.Text = "Ean13-C"
        Me.ColEanC.Width = 127
        '
        'ColEanD
        '
        Me.ColEanD.Text = "Ean13-D"
        Me.ColEanD.Width = 122
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "LOG:"
        '
        'LOk
        '
        Me.LOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOk.Location = New System.Drawing.Point(4, 241)
        Me.LOk.Name = "LOk"
        Me.LOk.Size = New System.Drawing.Size(158, 70)
        Me.LOk.TabIndex = 6
        Me.LOk.Text = "0"
        Me.LOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LKo
        '
        Me.LKo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LKo.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LKo.ForeColor = System.Drawing.Color.Red
        Me.LKo.Location = New System.Drawing.Point(4, 367)
        Me.LKo.Name = "LKo"
        Me.LKo.Size = New System.Drawing.Size(158, 70)
        Me.LKo.TabIndex = 8
        Me.LKo.Text = "0"
        Me.LKo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Lecturas VALIDAS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 350)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 17)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Lecturas con fallos"
        '
        'LLog
        '
        Me.LLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LLog.AutoSize = True
        Me.LLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLog.Location = New System.Drawing.Point(165, 500)
        Me.LLog.Name = "LLog"
        Me.LLog.Size = New System.Drawing.Size(32, 13)
        Me.LLog.TabIndex = 22
        Me.LLog.Text = "LOG:"
        '
        'ColArticulo
        '
        Me.ColArticulo.Text = "Código"
        Me.ColArticulo.Width = 87
        '
        'FCodigosComprobacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 522)
        Me.Controls.Add(Me.LLog)
        Me.Controls.Add(Me.LKo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LOk)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictF2)
        Me.Controls.Add(Me.PictF4)
        Me.Controls.Add(Me.TCodigo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FCodigosComprobacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobación de códigos EAN13"
        CType(Me.PictF4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TCodigo As TextBox
    Friend WithEvents PictF4 As PictureBox
    Friend WithEvents PictF2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BCerrar As Button
    Friend WithEvents LV As ListView
    Friend WithEvents ColValido As ColumnHeader
    Friend WithEvents ColSSCC As ColumnHeader
    Friend WithEvents ColEanA As ColumnHeader
    Friend WithEvents ColEanB As ColumnHeader
    Friend WithEvents ColEanC As ColumnHeader
    Friend WithEvents ColEanD As ColumnHeader
    Friend WithEvents Label4 As Label
    Friend WithEvents LOk As Label
    Friend WithEvents LKo As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LLog As Label
    Friend WithEvents ColArticulo As ColumnHeader
End Class
End Namespace
