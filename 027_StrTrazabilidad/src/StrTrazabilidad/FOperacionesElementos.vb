Namespace StrTrazabilidad
    ' Operations on elements by scanning, each in its own plain window.

    ''' <summary>
    ''' Finished product from an EAN13: the article found by its EAN (Doc.EanDatosArticulo), the
    ''' weight typed (or read from a variable-weight EAN starting with 2, in grams), and a new
    ''' element of it stored in the warehouse. In location-change mode the element scanned moves to
    ''' the location given.
    ''' </summary>
    Public Class FPtEan
        Inherits FDialogoCampos
        Public AccionCambiarUbicacion As Boolean
        Public UbicacionDefecto As String = ""
        Private ReadOnly TCodigo, TPeso, TUbicacion As TextBox
        Private ReadOnly LInfo As New Label With {.AutoSize = True, .Font = New Font("Tahoma", 11, FontStyle.Bold)}

        Public Sub New()
            Text = "Producto terminado desde EAN13"
            TCodigo = Campo("EAN13 / ID", "", 220)
            TPeso = Campo("Peso neto (kg)", "", 100)
            TUbicacion = Campo("Ubicación", "", 100)
            Fila("", LInfo)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            TUbicacion.Text = UbicacionDefecto
            If AccionCambiarUbicacion Then Text = "Cambio de ubicación" : TPeso.Enabled = False
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            Dim codigo = TCodigo.Text.Trim
            If codigo = "" Then Return False
            If AccionCambiarUbicacion Then
                Dim n = EjecutarParam(_Sesion.Db, "UPDATE ELEM_RECEPCION SET COD_UBICACION=@p1,FECHA_UBICA=@p2 WHERE ID=@p0", codigo, TUbicacion.Text, Now)
                LInfo.Text = If(n > 0, codigo & " en " & TUbicacion.Text, "No existe el ID " & codigo)
            Else
                Dim art = "", nombre = ""
                If Not Doc.Edi.EanDatosArticulo(codigo, art, nombre, silencio:=True) OrElse art = "" Then LInfo.Text = "EAN sin artículo: " & codigo : Return False
                Dim peso = SL.__DB.__A_Double(TPeso.Text)
                If peso = 0 AndAlso codigo.Length = 13 AndAlso codigo.StartsWith("2") Then peso = CInt(codigo.Substring(7, 5)) / 1000
                Dim el As New Elemento
                Dim log = CalriRia.__Logistica.__NuevaLogistica_CT(_ST.Core, art, 0, CDec(peso), 1)
                el.AsignarDatosBasicos(log, "F", "Transformacion", "Almacen", Now, Now, "EAN13", TUbicacion.Text, codigo)
                Dim id = el.GrabarNuevo()
                LInfo.Text = If(id <> "", "ID " & id & ": " & nombre & " " & peso & " kg", "No se ha grabado")
            End If
            TCodigo.Clear()
            TPeso.Clear()
            TCodigo.Focus()
            Return False
        End Function
    End Class

    ''' <summary>Increase of a weighing: the element scanned gets the kilos and boxes added to its gross weight and boxes.</summary>
    Public Class FOpAumentarPesada
        Inherits FDialogoCampos
        Private ReadOnly TId, TKilos, TCajas As TextBox
        Private ReadOnly LInfo As New Label With {.AutoSize = True}

        Public Sub New()
            Text = "Aumentar pesada"
            TId = Campo("ID", "", 200)
            TKilos = Campo("Kilos a sumar", "0", 100)
            TCajas = Campo("Cajas a sumar", "0", 100)
            Fila("", LInfo)
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            Dim n = EjecutarParam(_Sesion.Db, "UPDATE ELEM_RECEPCION SET PESO_BRUTO=COALESCE(PESO_BRUTO,0)+@p1,Cantidad=COALESCE(Cantidad,0)+@p1,NumCajas=COALESCE(NumCajas,0)+@p2 WHERE ID=@p0",
                                  TId.Text.Trim, SL.__DB.__A_Double(TKilos.Text), SL.__DB.__A_Integer(TCajas.Text))
            LInfo.Text = If(n > 0, "Pesada " & TId.Text & " aumentada", "No existe el ID " & TId.Text)
            TId.Clear()
            TId.Focus()
            Return False
        End Function
    End Class

    ''' <summary>Weight of a piece: the element scanned gets the net weight typed (gross = net + its tare).</summary>
    Public Class FOpAsignaPeso
        Inherits FDialogoCampos
        Private ReadOnly TId, TPeso As TextBox
        Private ReadOnly LInfo As New Label With {.AutoSize = True}

        Public Sub New()
            Text = "Asignar peso"
            TId = Campo("ID", "", 200)
            TPeso = Campo("Peso neto (kg)", "", 100)
            Fila("", LInfo)
        End Sub

        Protected Overrides Function Aceptar() As Boolean
            Dim peso = SL.__DB.__A_Double(TPeso.Text)
            Dim n = EjecutarParam(_Sesion.Db, "UPDATE ELEM_RECEPCION SET Cantidad=@p1,PESO_BRUTO=@p1+COALESCE(TARA,0) WHERE ID=@p0", TId.Text.Trim, peso)
            LInfo.Text = If(n > 0, TId.Text & ": " & peso & " kg", "No existe el ID " & TId.Text)
            TId.Clear()
            TPeso.Clear()
            TId.Focus()
            Return False
        End Function
    End Class

    ''' <summary>Regrouping of pallets: the elements scanned enter transformation as the regrouping given (its lot and series are kept).</summary>
    Public Class FrmReagrupacion
        Inherits FEntradaTransformacion
        Public Sub New()
            Text = "Reagrupación"
        End Sub
        Protected Overrides Sub OnLoad(e As EventArgs)
            If _Reagrupacion = "" Then _Reagrupacion = Format(Now, "yyyyMMddHHmm")
            MyBase.OnLoad(e)
        End Sub
    End Class

    ''' <summary>Dispatch by order labels: the order read from its label, then each element scanned is dispatched on it (core ExpedicionPorId).</summary>
    Public Class FAlbVExpeSalaEti
        Inherits FListaDatos
        Private ReadOnly TPedido, TId As TextBox
        Public Sub New()
            Text = "Expedición mediante etiquetas de pedido"
            TPedido = NuevoFiltro("Pedido", 140)
            TId = NuevoFiltro("ID", 200)
            AddHandler TId.KeyDown, Sub(s, e)
                                        If e.KeyCode <> Keys.Enter OrElse TId.Text.Trim = "" OrElse TPedido.Text = "" Then Return
                                        If Not _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(TPedido.Text, 0, TId.Text.Trim, False, "SL") Then MsgBox("No se ha expedido " & TId.Text)
                                        TId.Clear()
                                        Rellenar()
                                    End Sub
        End Sub
        Protected Overrides Sub Preparar()
            Sql = "SELECT ID,COD_ARTICULO,Lote,NumCajas,Cantidad,COD_PALET,LIN_PEDIDO FROM ELEM_RECEPCION WHERE COD_PEDIDO_VENTA=@p0 ORDER BY ID"
            Valores = {TPedido.Text}
        End Sub
    End Class
End Namespace
