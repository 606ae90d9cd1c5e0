' Shows one production element's record, read-only, identified by a full or short id. The
' constructor normalizes the id and calls Rellenar, which reads the row once into _dr and copies
' its columns into the editors. As it fills them, it hides labels and boxes that have no value.
' Setting the destination, supplier, customer and family texts raises their EditValueChanged
' handlers, which show or hide the destination groups and resolve names. The edit button opens the
' record's own editing screen and then reruns Rellenar. DimeCantidadParaImporte reads the price
' type that Rellenar wrote and chooses the viewer's quantity for an amount.
Imports StrExtensiones
Imports StrControles
Imports NorsaNia
Imports StrMaestro
Imports SW.Forms
Imports SW
Imports DevExpress.XtraTreeList.Nodes
Imports SW.SL

Partial Public Class FrmEditarID
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Takes the core and an id that is either 13 characters long or a 4-character short code; any
    ''' other length leaves _id unset, so Rellenar shows the "not indicated" title.
    ''' </summary>
    Public Sub New(ByVal core_ As __Core, ByVal id_ As String)
        MyBase.New()
        InitializeComponent()

        _core = core_

        ' Trimming comes before the length test, so " 1234 " counts as a 4-character short code
        ' and is resolved rather than rejected.
        id_ = id_.Trim

        If id_.Length = 13 Then

            _id = id_

        ElseIf id_.Length = 4 Then

            ' Whatever IdDadoIdCorto returns is kept; if it is empty, Rellenar reports the missing
            ' id, and if no row matches it, Rellenar reports it as not found.
            _id = _core.Empresa.ProduccionElementos.IdDadoIdCorto(id_)
        End If

        ' The fields are filled before the form is shown; the Boolean result is ignored because
        ' failures are already shown in the title and the red color.
        Rellenar()
    End Sub

    Private Sub BCopiarId_Click(sender As Object, e As EventArgs) Handles BCopiarId.Click
        Try

            ' TId only holds the id once Rellenar has found it, so this copies an empty text when
            ' the id was missing; any exception is swallowed and no message appears.
            SW.Sistema.CopiarTexto(TId.Text)

            DarMensaje("Id copiado")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmEditarID_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False when there is no id, when no row exists, or when any step throws, which also
    ''' goes to MostrarError; it returns True only after every field is filled. Steps that copy a
    ''' text already placed in another box depend on that box being filled first.
    ''' </summary>
    Private Function Rellenar() As Boolean
        Try
            If String.IsNullOrWhiteSpace(_id) Then

                Me.Text = "No se ha indicado el ID"
                ' The red color together with the title is the only sign of failure, since the
                ' fields are left as they were.
                SW.Form.Control.CambiarColor(Me, Me.BackColor, Color.Red)

                Return False

            End If

            TId.Text = _id

            ' The row is kept in _dr so that later steps and the logistics viewer use the same
            ' data.
            _dr = _core.Empresa.ProduccionElementos.DataRow(_id)

            If _dr Is Nothing Then
                Me.Text = _id & " no encontrado"
                SW.Form.Control.CambiarColor(Me, Me.BackColor, Color.Red)

                Return False
            End If

            ' ToString turns a DBNull column into an empty text, so missing values show as blank
            ' boxes.
            TCodCorto.Text = _dr("COD_CORTO").ToString
            TSSCC.Text = _dr("COD_PALET").ToString

            Dim codCaja As String = _dr("CODCAJA").ToString

            ' The tooltip is cleared explicitly because Rellenar runs again after editing, and a
            ' box SSCC tooltip from an earlier load would otherwise stay.
            If codCaja <> "" Then

                TSSCC.ToolTip = "SSCC de CAJA = " & codCaja

            Else

                TSSCC.ToolTip = ""

            End If

            TCodCaja.Text = codCaja
            TCodPalet.Text = TSSCC.Text
            TArticuloCaja.Text = _dr("CodArticuloCaja").ToString
            TArticuloPalet.Text = _dr("CodArticuloPalet").ToString
            ' The price type is stored as an integer text; DimeCantidadParaImporte later reads it
            ' back, with 0 meaning net weight.
            TTipoPrecio.Text = _core.dbE.A_Integer(_dr("TIPO_PR")).ToString
            TEstado.Text = _dr("ESTADO").ToString
            ChFinalizado.Checked = _core.dbE.A_Boolean(_dr("CH_FINALIZADO"))
            TIdInicial.Text = _dr("ID_INICIAL").ToString
            TMarca.Text = _dr("MARCA").ToString

            If IsDate(_dr("Fecha_CAD")) Then TFechaCaducidad.Text = Format(_dr("Fecha_CAD"), "dd/MM/yyyy") Else TFechaCaducidad.Text = ""

            ' The preference date, like the blocking and freezing dates below, hides its label and
            ' box when the column holds no date.
            If IsDate(_dr("Fecha_PREF")) Then
                TFechaPref.Text = Format(_dr("Fecha_PREF"), "dd/MM/yyyy")
                LFechaPref.Visible = True
                TFechaPref.Visible = True
            Else
                LFechaPref.Visible = False
                TFechaPref.Visible = False
            End If

            If IsDate(_dr("FechaBloqueo")) Then

                ' Format "G" includes the time; when the culture writes midnight as " 0:00:00",
                ' the Replace removes it, so a date-only value shows just the date.
                TFechaBloqueo.Text = Format(_dr("FechaBloqueo"), "G").Replace(" 0:00:00", "")
                LFechaBloqueo.Visible = True
                TFechaBloqueo.Visible = True

            Else

                LFechaBloqueo.Visible = False
                TFechaBloqueo.Visible = False

            End If

            If IsDate(_dr("FechaCrea")) Then

                TFechaCreacion.Text = Format(_dr("FechaCREA"), "G").Replace(" 0:00:00", "")

            Else
                TFechaCreacion.Text = ""
            End If

            TUsuarioCrea.Text = _dr("UsuCrea").ToString

            TPaisOrigen.Text = _dr("PAIS_ORIGEN").ToString

            If IsDate(_dr("Fecha_Nacimiento")) Then
                TFechaNacimiento.Text = Format(_dr("Fecha_Nacimiento"), "G")
                TFechaNacimiento.Text = TFechaNacimiento.Text.Replace(" 0:00:00", "")
            Else
                TFechaNacimiento.Text = ""
            End If

            TPaisCrianza.Text = _dr("PAIS_CRIANZA").ToString

            TPaisDespiece.Text = _dr("PAIS_DESPIECE").ToString
            TNrsDespiece.Text = _dr("NRS_DESPIECE").ToString

            TPaisMatanza.Text = _dr("PAIS_SACRIFICIO").ToString
            TNrsMatanza.Text = _dr("NRS_MATADERO").ToString

            TClasificacion.Text = _dr("CLASIFICACION").ToString

            If IsDate(_dr("Fecha_Matanza")) Then
                TFechaMatanza.Text = Format(_dr("Fecha_Matanza"), "G")
                TFechaMatanza.Text = TFechaMatanza.Text.Replace(" 0:00:00", "")
            Else
                TFechaMatanza.Text = ""
            End If

            TOrdenMatanza.Text = _dr("ORDEN").ToString

            TCrotal.Text = _dr("CROTAL").ToString

            TCrotal.Text = _dr("CROTAL_PROPIO").ToString

            TSexo.Text = _dr("SEXO").ToString

            TOrigen.Text = _dr("Origen").ToString

            ' The origin detail, tare, net weight and quantity are always appended, even when
            ' empty; the origin date line is added only when the column holds a valid date.
            Dim toolTipOrigen As String = "Detalle origen:" & _dr("OrigenDetalle").ToString

            If IsDate(_dr("FechaOrigen")) Then

                toolTipOrigen += vbCrLf & "Fecha origen: " & Format(CDate(_dr("FechaOrigen")), "G").Replace(" 0:00:00", "")

            End If

            toolTipOrigen += vbCrLf & "Tara origen: " & _dr("TaraOrigen").ToString
            toolTipOrigen += vbCrLf & "Neto origen: " & _dr("NetoOrigen").ToString
            toolTipOrigen += vbCrLf & "Cantidad origen: " & _dr("CantidadOrigen").ToString

            TOrigen.ToolTip = toolTipOrigen

            TLoteOrigen.Text = _dr("LoteOrigen").ToString

            If IsDate(_dr("Fecha_PROD")) Then

                TFechaProduccion.Text = Format(_dr("Fecha_PROD"), "G")
                TFechaProduccion.Text = TFechaProduccion.Text.Replace(" 0:00:00", "")

            Else
                TFechaProduccion.Text = ""
            End If

            If IsDate(_dr("FechaEnvasado")) Then

                TFechaEnvasado.Text = Format(_dr("FechaEnvasado"), "G")
                TFechaEnvasado.Text = TFechaEnvasado.Text.Replace(" 0:00:00", "")

                ' The packaging date is shown only when its text differs from the production date,
                ' which must already be filled above for this comparison to work.
                TFechaEnvasado.Visible = TFechaEnvasado.Text <> TFechaProduccion.Text


            Else

                TFechaEnvasado.Visible = False

            End If

            If IsDate(_dr("FechaRec")) Then

                TFechaRecepcion.Text = Format(_dr("FechaRec"), "G")
                TFechaRecepcion.Text = TFechaRecepcion.Text.Replace(" 0:00:00", "")

            Else
                TFechaRecepcion.Text = ""
            End If

            ' The logistics viewer only displays this record. Its setup, weight and timer buttons
            ' are hidden and the control is disabled. It gets the record before the prices, whose
            ' amounts read its net weight and packages.
            StrVisor1.Logistica = __Logistica.__NuevaLogistica(_core, _dr)
            StrVisor1.BSetup.Visible = False
            StrVisor1.BPeso.Visible = False
            StrVisor1.BTimer.Visible = False
            StrVisor1.Enabled = False

            ' The format gives thousands grouping with two to four decimals, so 1234.5 shows as
            ' 1,234.50 and 0.12345 as 0.1235, using the culture's separators.
            TPrecioCompra.Text = Format(_core.dbE.A_Decimal(_dr("PRECIO_COMPRA")), "#,###,##0.00##")
            TProveedor.Text = _dr("Proveedor").ToString
            TAlbC.Text = _dr("CodPedidoCompra").ToString
            TAlbCLin.Text = _dr("LinPedidoCompra").ToString

            ' Assigning this text raises TDestino_EditValueChanged, which chooses which
            ' destination controls are visible.
            TDestino.Text = _dr("Destino").ToString

            Dim toolTipDestino As String = "Detalle destino:" & _dr("DestinoDetalle").ToString


            If IsDate(_dr("FechaDestino")) Then

                toolTipDestino += vbCrLf & "Fecha destino: " & Format(CDate(_dr("FechaDestino")), "G").Replace(" 0:00:00", "")

            End If

            TDestino.ToolTip = toolTipDestino

            TLoteDestino.Text = _dr("LoteDestino").ToString
            TUbicacion.Text = _dr("COD_UBICACION").ToString
            If IsDate(_dr("Fecha_UBICA")) Then
                TFechaUbicacion.Text = Format(_dr("Fecha_UBICA"), "G")
                TFechaUbicacion.Text = TFechaUbicacion.Text.Replace(" 0:00:00", "")
            Else
                TFechaUbicacion.Text = ""
            End If

            If IsDate(_dr("FechaCong")) Then

                TFechaCongelacion.Text = Format(_dr("FechaCong"), "G").Replace(" 0:00:00", "")
                LFechaCongelacion.Visible = True
                TFechaCongelacion.Visible = True

            Else

                LFechaCongelacion.Visible = False
                TFechaCongelacion.Visible = False

            End If


            'TRANSFORMACION

            TFechaProd.Text = TFechaProduccion.Text
            ' These transformation fields copy texts filled earlier, so they must stay after the
            ' production date and origin lot are set.
            TLoteOri.Text = TLoteOrigen.Text
            TLote2Origen.Text = _dr("Lote2Origen").ToString

            TSerieOrigen.Text = _dr("SeriePrOrigen").ToString
            TParteOrigen.Text = _dr("ParteOrigen").ToString
            ' Part, operation, order and operator boxes and their labels are shown only when their
            ' column has a value.
            If TParteOrigen.Text = "" Then
                TParteOrigen.Visible = False
                LParteOrigen.Visible = False
            Else
                TParteOrigen.Visible = True
                LParteOrigen.Visible = True
            End If
            TOpOrigen.Text = _dr("OpOrigen").ToString
            If TOpOrigen.Text = "" Then
                TOpOrigen.Visible = False
                LOpOrigen.Visible = False
            Else
                TOpOrigen.Visible = True
                LOpOrigen.Visible = True
            End If

            TOtOrigen.Text = _dr("OtOrigen").ToString
            If TOtOrigen.Text = "" Then
                TOtOrigen.Visible = False
                LOtOrigen.Visible = False
            Else
                TOtOrigen.Visible = True
                LOtOrigen.Visible = True
            End If

            TOperario.Text = _dr("COD_PERSONAL").ToString

            If TOperario.Text = "" Then
                TOperario.Visible = False
                LOperario.Visible = False
            Else
                TOperario.Visible = True
                LOperario.Visible = True
            End If

            Dim Coste_des As Decimal = _core.dbE.A_Decimal(_dr("COSTE_DESH_KG"))

            TSerieDestino.Text = _dr("SeriePrDestino").ToString
            TParteDestino.Text = _dr("ParteDestino").ToString
            If TParteDestino.Text = "" Then
                TParteDestino.Visible = False
                LParteDestino.Visible = False
            Else
                TParteDestino.Visible = True
                LParteDestino.Visible = True
            End If
            TOpDestino.Text = _dr("OpDestino").ToString
            If TOpDestino.Text = "" Then
                TOpDestino.Visible = False
                LOpDestino.Visible = False
            Else
                TOpDestino.Visible = True
                LOpDestino.Visible = True
            End If

            TOtDestino.Text = _dr("OtDestino").ToString
            If TOtDestino.Text = "" Then
                TOtDestino.Visible = False
                LOtDestino.Visible = False
            Else
                TOtDestino.Visible = True
                LOtDestino.Visible = True
            End If

            If IsDate(_dr("Fecha_Entrada")) Then

                TFechaEntrada.Text = Format(_dr("Fecha_Entrada"), "G").Replace(" 0:00:00", "")

                ' The scanner date goes into the entry date tooltip only when both dates are
                ' valid.
                If IsDate(_dr("Fecha_ESCANER")) Then

                    TFechaEntrada.ToolTip = Format("Fecha de escaner: " & Format(_dr("FECHA_ESCANER"), "G"), "")

                End If

            Else
                TFechaEntrada.Text = ""
            End If

            If IsDate(_dr("Fechaventa")) Then

                TFechaVenta.Text = Format(_dr("FechaVENTA"), "G").Replace(" 0:00:00", "")

            Else
                TFechaVenta.Text = ""
            End If

            TPrecioVenta.Text = Format(_core.dbE.A_Decimal(_dr("PrecioVenta")), "#,###,##0.00##")
            ' The finished-product price shows the same formatted sale price.
            TPrecioPT.Text = TPrecioVenta.Text

            TCliente.Text = _dr("COD_CLIENTE").ToString
            TAlbV.Text = _dr("Cod_Pedido_VENTA").ToString
            TAlbVLin.Text = _dr("Lin_Pedido").ToString


            TFamilia.Text = _dr("FAMILIA").ToString

            Return True

        Catch ex As Exception

            MostrarError(ex)
            Return False

        End Try
    End Function

    Private Sub BEditarRegistro_Click(sender As Object, e As EventArgs) Handles BEditarRegistro.Click
        Try


            ' Opens the record's own editing screen for this id, then reruns Rellenar, which reads
            ' the row again and refills every field.
            _core.Empresa.ProduccionElementos.WinPantallaEditar(_id)

            Rellenar()

        Catch ex As Exception

            MostrarError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Every destination-dependent control is hidden first and only those for the matching text are
    ''' shown, so an empty or unknown destination leaves them all hidden; "Almacen" shows location
    ''' and its date, "Transformacion" the destination lot and group, "Expedicion" the shipping
    ''' group.
    ''' </summary>
    Private Sub TDestino_EditValueChanged(sender As Object, e As EventArgs) Handles TDestino.EditValueChanged

        GrTransformacion.Visible = False
        GrExpedicion.Visible = False

        LUbicacion.Visible = False
        TUbicacion.Visible = False
        LFechaUbicacion.Visible = False
        TFechaUbicacion.Visible = False

        LLoteDestino.Visible = False
        TLoteDestino.Visible = False

        Select Case TDestino.Text

            Case "Almacen"

                LUbicacion.Visible = True
                TUbicacion.Visible = True
                LFechaUbicacion.Visible = True
                TFechaUbicacion.Visible = True

            Case "Transformacion"

                LLoteDestino.Visible = True
                TLoteDestino.Visible = True


                GrTransformacion.Visible = True

            Case "Expedicion"

                GrExpedicion.Visible = True

        End Select

    End Sub

    Private Sub TProveedor_EditValueChanged(sender As Object, e As EventArgs) Handles TProveedor.EditValueChanged
        Try

            ' Errors from the name lookup are swallowed, leaving the previous name in place; the
            ' customer and family handlers below behave the same way.
            TNombreProveedor.Text = _core.Empresa.Terceros.DimeNombre(TProveedor.Text)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub TCliente_EditValueChanged(sender As Object, e As EventArgs) Handles TCliente.EditValueChanged
        Try

            TNombreCliente.Text = _core.Empresa.Terceros.DimeNombre(TCliente.Text)


        Catch ex As Exception

        End Try
    End Sub
    Private Sub TFamilia_EditValueChanged(sender As Object, e As EventArgs) Handles TFamilia.EditValueChanged
        Try

            TNombreFamilia.Text = _core.Empresa.Familias.DimeNombre(TFamilia.Text)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A price type of 0 bases the amount on the viewer's net weight; any other value, for example
    ''' 1, bases it on its number of packages.
    ''' </summary>
    Private Function DimeCantidadParaImporte() As Decimal
        Dim tipoPrecio As Integer = TTipoPrecio.Text.A_Integer

        If tipoPrecio = 0 Then

            Return StrVisor1.PesoNeto

        Else

            Return StrVisor1.NumBultos

        End If
    End Function

End Class
