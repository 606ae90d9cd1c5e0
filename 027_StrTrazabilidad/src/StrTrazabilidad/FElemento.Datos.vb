Namespace StrTrazabilidad

    ' What FElemento does: its designer's controls made, the element Id of the
    ' table z_Tabla (ELEM_RECEPCION when none is given) read into the fields (each field's Tag
    ' names its column), the fields changed saved when accepted, and its buttons.
    Partial Public Class FElemento

        Private _FormDatos As DorraLor.__XtraForm.__Datos

        Public Sub New()
            InitializeComponent()
        End Sub

        Private Sub FElemento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                z_Tabla = Elemento.SH_DimeTabla(z_Tabla)
                LId.Text = Id
                LTabla.Text = z_Tabla
                Dim dr As DataRow = Elemento.DimeDatarow(Id, "*", z_Tabla)
                If dr Is Nothing Then
                    MsgBox("No se ha encontrado el elemento " & Id)
                    Close()
                    Return
                End If
                For Each L As Label In {LTipoPrecio, LEstado, Label57}
                    L.Text = dr(L.Tag.ToString).ToString
                Next
                _FormDatos = New DorraLor.__XtraForm.__Datos(Me, "", dr)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
            Try
                Dim Campos As String() = Nothing, Valores As Object() = Nothing
                _FormDatos.AsignarValores(Me, z_Tabla, _Sesion.Db, Campos, Valores)
                If Campos IsNot Nothing Then _Sesion.Db.Actualizar(z_Tabla, "ID=" & _Sesion.Db.SQL.PonComillas(Id), Campos, Valores)
                ' The nets and quantities follow the gross and tare saved, as the weighings leave them.
                If Campos IsNot Nothing AndAlso z_Tabla = "ELEM_RECEPCION" Then _ST.Core.Empresa.ProduccionElementos.CorrigePesos("ID=" & _Sesion.Db.SQL.PonComillas(Id))
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        ' The pickers, as the element list picks the same values (the client as the document's card picks it).
        Private Sub BCodArticulo_Click(sender As Object, e As EventArgs) Handles BCodArticulo.Click
            StrT.Datos.Articulos.Seleccionar(TCodArticulo, False, "", LArticulo.Text, False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
        End Sub

        Private Sub BFamilia_Click(sender As Object, e As EventArgs) Handles BFamilia.Click
            _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
            StrT.Datos.Terceros.SeleccionarTercerosPorTipo(TCliente, "C", NoEditar:=True)
        End Sub

        ' The origin and destination of the element, as the element list's Ver origen / Ver destino.
        Private Sub BVerOrigen_Click(sender As Object, e As EventArgs) Handles BVerOrigen.Click
            Elemento.VerOrigen(Id)
        End Sub

        Private Sub BVerDestino_Click(sender As Object, e As EventArgs) Handles BVerDestino.Click
            Elemento.VerDestino(Id)
        End Sub

        ' The Id copied, as the Id screen copies it; the Id screen of the element.
        Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
            If SW.Sistema.CopiarTexto(Id) Then DarMensaje("Id copiado")
        End Sub

        Private Sub BId_Click(sender As Object, e As EventArgs) Handles BId.Click
            _ST.Core.Empresa.ProduccionElementos.WinPantallaEditarId(Id)
        End Sub

        ' The element of origin's card; the slaughter lot and its line, as the classification opens them.
        Private Sub BIdOrigen_Click(sender As Object, e As EventArgs) Handles BIdOrigen.Click
            Elemento.PantallaEditar(TIdOrigen.Text, z_Tabla)
        End Sub

        Private Sub BIdPartida_Click(sender As Object, e As EventArgs) Handles BIdPartida.Click
            If TIdPartida.Text <> "" Then StrT.Doc.MatV.Partidas.PantallaEditarPartida(_Sesion.Db.A_Integer(TIdPartida.Text))
        End Sub

        Private Sub BRomaneo_Click(sender As Object, e As EventArgs) Handles BRomaneo.Click
            If TIdPartida.Text <> "" Then StrT.Doc.MatV.Partidas.PantallaEditarLinea(_Sesion.Db.A_Integer(TIdPartida.Text), _Sesion.Db.A_Integer(TRomaneo.Text))
        End Sub

        ' The element's processed data, as the element list's Modificar tabla datos procesados.
        Private Sub BDatosProcesados_Click(sender As Object, e As EventArgs) Handles BDatosProcesados.Click
            _ST.Core.Empresa.ProduccionElementos.ElementosProcesados.CrearRegistroElemProc(Id)
            _ST.Core.Empresa.ProduccionElementos.WinPantallaEditarRegistros("(ID=" & _Sesion.Db.SQL.PonComillas(Id) & ")", "*", "ELEM_PROC")
        End Sub

    End Class

End Namespace
