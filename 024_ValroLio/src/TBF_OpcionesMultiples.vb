Public Class TBF_OpcionesMultiples
    Private _DialogResult As DialogResult = Windows.Forms.DialogResult.Cancel

#Region "Galeria de Propiedades"
    ''' <summary>
    ''' Titulo del cuadro de dialogo
    ''' </summary>
    ''' <value>Titulo de la ventana</value>
    ''' <returns>Titulo o encabezado de la ventana</returns>
    ''' <remarks>Se usa así => Titulo = "Esto es el titulo del formulario".</remarks>
    Public Property Titulo() As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Opciones del CheckedListBox
    ''' </summary>
    ''' <returns>Opciones a seleccionar</returns>
    ''' <remarks>Se usa Opciones.add("Aqui la opcion dentro de la lista", []valor del indice de la opcion]) => Opciones.add("Texto en rojo", Color.red)</remarks>
    Public ReadOnly Property Opciones() As CheckedListBox.ObjectCollection
        Get
            Return Chklb_CheckedListBox.Items
        End Get
    End Property

    ''' <summary>
    ''' Filas seleccionadas del cuadro de opciones
    ''' </summary>
    ''' <value>Filas seleccionadas, para seleccionar varias se debe usar un array de Integer</value>
    ''' <returns>Opciones seleccionadas</returns>
    Public Property Seleccionadas() As Integer()
        Get
            ' With no ticked rows the loop never runs and an empty array is returned, not Nothing.
            Dim Resultado(-1) As Integer
            For Each i As Integer In Chklb_CheckedListBox.CheckedIndices
                Add(Resultado, i)
            Next
            Return Resultado
        End Get
        Set(value As Integer())
            ' All ticks are cleared first, so the set replaces the selection instead of adding to
            ' it.
            Dim NumFilas As Integer = Chklb_CheckedListBox.Items.Count - 1
            For i As Integer = 0 To NumFilas
                Chklb_CheckedListBox.SetItemChecked(i, False)
            Next

            ' Each index must lie between 0 and Opciones.Count - 1, so fill Opciones before
            ' setting this.
            For Each i As Integer In value
                Chklb_CheckedListBox.SetItemChecked(i, True)
            Next
        End Set
    End Property
#End Region

    Private Sub TBF_OpcionesMultiples_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub BBI_Aceptar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        _DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        _DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The field is copied into DialogResult here, so closing from the title bar returns Cancel,
    ''' because the field starts as Cancel.
    ''' </summary>
    Private Sub TBF_OpcionesMultiples_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.DialogResult = _DialogResult
    End Sub
End Class
