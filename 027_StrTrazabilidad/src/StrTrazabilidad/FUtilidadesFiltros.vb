' Edits one row of D_Filtros in the common database. OnLoad shows the row whose Id is z_Id, or
' only the default table for a new filter, and Aceptar writes the fields back. When z_Id is 0,
' Aceptar inserts the row and leaves the new Id in z_Id, so the caller can tell which row was
' saved.
Namespace StrTrazabilidad
    ''' <summary>A saved filter (D_Filtros of the system database): its table, name, order and SQL condition; a new one when z_Id is 0.</summary>
    Public Class FUtilidadesFiltros
        Inherits FDialogoCampos
        Friend z_TablaPorDefecto As StrT.Utilidades.Filtros.Tablas
        Public z_Id As Integer
        Private ReadOnly CoTabla As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
        Private ReadOnly TNombre, TOrden As TextBox
        Private ReadOnly TFiltro As New TextBox With {.Multiline = True, .Width = 320, .Height = 100, .ScrollBars = ScrollBars.Vertical}

        Public Sub New()
            Text = "Filtro"
            Size = New Size(520, 360)
            Fila("Tabla", CoTabla)
            TNombre = Campo("Nombre", "", 260)
            TOrden = Campo("Orden", "0", 60)
            Fila("Condición SQL", TFiltro)
            ' The combo holds the names of the Tablas members, so Tabla is stored as one of those
            ' names in text.
            CoTabla.Items.AddRange([Enum].GetNames(GetType(StrT.Utilidades.Filtros.Tablas)))
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            CoTabla.SelectedItem = z_TablaPorDefecto.ToString
            If z_Id = 0 Then Return
            Dim dt = ConsultaDT(_ST.Core.dbComunes, "SELECT Tabla,Nombre,Orden,Filtro FROM D_Filtros WHERE Id=@p0", z_Id)
            ' When no row has z_Id, the form stays as for a new filter while z_Id keeps its value.
            If dt.Rows.Count = 0 Then Return
            CoTabla.SelectedItem = dt.Rows(0)(0).ToString
            TNombre.Text = dt.Rows(0)(1).ToString
            TOrden.Text = dt.Rows(0)(2).ToString
            TFiltro.Text = dt.Rows(0)(3).ToString
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            If TNombre.Text.Trim = "" Then MsgBox("Indique el nombre") : Return False
            Dim db = _ST.Core.dbComunes
            If z_Id = 0 Then
                ' The new Id is one past the largest: with Ids up to 7, the new filter gets 8. On
                ' an empty table MAX gives DBNull, which ConsultaValor returns as Nothing before
                ' __A_Integer converts it.
                z_Id = SL.__DB.__A_Integer(ConsultaValor(db, "SELECT MAX(Id) FROM D_Filtros")) + 1
                ' The values bind to @p0 to @p4 in the order given, and Orden goes through
                ' __A_Integer as the Id does.
                EjecutarParam(db, "INSERT INTO D_Filtros (Id,Tabla,Nombre,Orden,Filtro) VALUES (@p0,@p1,@p2,@p3,@p4)", z_Id, CoTabla.Text, TNombre.Text, SL.__DB.__A_Integer(TOrden.Text), TFiltro.Text)
            Else
                EjecutarParam(db, "UPDATE D_Filtros SET Tabla=@p1,Nombre=@p2,Orden=@p3,Filtro=@p4 WHERE Id=@p0", z_Id, CoTabla.Text, TNombre.Text, SL.__DB.__A_Integer(TOrden.Text), TFiltro.Text)
            End If
            Return True
        End Function
    End Class
End Namespace
