' A form that takes a list of order codes, checks it, and splits the lines of each order into
' pallets by box type. Every pallet and pallet line goes under one shared group code, and the
' pallets can then be printed. Control runs from BGenerar_Click to ComprobarDatos and
' DimeNuevoGrupo, then to GenerarPalets for each order, GenerarPaletsEnvase for each box type, and
' AsignarAPalet for each placement. One Producto array is passed by reference down that chain and
' records how many slots and units of each line are already placed. A ByRef counter carries pallet
' numbers on across the box types of one order.
Imports NorsaNia
Imports StrExtensiones
Imports SW

Namespace StrTrazabilidad
Public Class FAlbVPaletsGenerar
    ''' <summary>
    ''' Load reads this value, so the caller must set it before the form is shown.
    ''' </summary>
    Friend _CodPedidos As String

    Private Sub FAlbVPaletsGenerar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Colons are removed, and commas and tabs become ";", the one separator the rest of
            ' the form splits on. Spaces are left for ComprobarDatos to remove.
            _CodPedidos = _CodPedidos.Replace(":", "")
            _CodPedidos = _CodPedidos.Replace(",", ";")
            _CodPedidos = _CodPedidos.Replace(vbTab, ";")
            TPedidos.Text = _CodPedidos
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub BEnvases_Click(sender As Object, e As EventArgs) Handles BEnvases.Click
        ' Opens the box type master so the user can give a box type to articles that have none
        ' before generating.
        _ST.Core.Empresa.ProduccionTiposCaja.WinPantallaMaestro(Nothing, "")
    End Sub

    Private Sub BArticulos_Click(sender As Object, e As EventArgs) Handles BArticulos.Click
        Try
            ' Lists each distinct article of the orders typed in TPedidos with its box type, so
            ' the user can spot articles without one.
            Dim sql As String = "SELECT DISTINCT L.COD_ARTICULO,A.NOMBRE,A.TIPO_CAJA"
            sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
            sql &= " WHERE A.COD_ARTICULO=L.COD_ARTICULO"
            sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("L", "COD_PEDIDO", TPedidos.Text, False, False, ";")

            Dim F As New FGrDatos
            F.MostrarLista(_Sesion.Db, sql, "Articulos y caja asociada", False, True, True, False, True, Nothing)
            F.Dispose()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False to stop generation. As side effects it rewrites TPedidos in normalized form
    ''' and may delete existing pallets. Deletion comes only after the missing box type warning, so
    ''' cancelling there changes no data. Example: " A1,,A2;" becomes "A1,,A2;", then "A1;;A2;",
    ''' then "A1;A2;", then "A1;A2".
    ''' </summary>
    Private Function ComprobarDatos() As Boolean

        Try
            TPedidos.Text = TPedidos.Text.Replace(" ", "")
            TPedidos.Text = TPedidos.Text.Replace(",", ";")
            TPedidos.Text = TPedidos.Text.Replace(vbTab, ";")
            ' Repeated separators are collapsed to one. The loop below strips separators left at
            ' either end, so Split yields no empty codes there.
            Do While TPedidos.Text.Contains(";;")
                TPedidos.Text = TPedidos.Text.Replace(";;", ";")
            Loop

            ' Removes one leading or trailing separator per pass and stops when neither end holds
            ' one.
            Do While TPedidos.Text <> ""
                If TPedidos.Text.Substring(0, 1) = ";" Then
                    TPedidos.Text = TPedidos.Text.Substring(1)
                Else
                    If TPedidos.Text.Substring(TPedidos.Text.Length - 1, 1) = ";" Then
                        TPedidos.Text = TPedidos.Text.Substring(0, TPedidos.Text.Length - 1)
                    Else
                        Exit Do
                    End If
                End If
            Loop
            If TPedidos.Text.Trim = "" Then
                MsgBox("No hay pedidos")
                Return False
            End If

            'Veo si en todos los pedidos hay artículos sin envase asociado

            Dim sql As String = "SELECT DISTINCT L.COD_ARTICULO,A.NOMBRE"
            sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
            sql &= " WHERE A.COD_ARTICULO=L.COD_ARTICULO"
            sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("L", "COD_PEDIDO", TPedidos.Text, False, False, ";")
            ' Only articles with no box type. If the user goes on, their lines read an empty
            ' Envase later and share one pallet set.
            sql &= " AND A.TIPO_CAJA IS NULL"

            Dim DT As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            ' No missing box types, so nothing to ask.
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
            Else
                Dim Texto As String = ""
                For Each DR As DataRow In DT.Rows
                    Texto &= vbCrLf & DR.Item(0).ToString & "  " & DR.Item(1).ToString
                Next
                If MsgBox("Los siguientes artículos no tienen tipo de caja asignada:" & Texto & vbCrLf & "¿Desea cancelar el proceso?", vbYesNo) = vbYes Then
                    Return False
                End If
            End If


            'Veo si ya habia palets generados
            Dim Pedidos() As String = TPedidos.Text.Split(";"c)
            ' Saying No for any order stops the whole run, and so does a failed deletion. Pallets
            ' already deleted for earlier orders in the list stay deleted.
            For Each Pedido As String In Pedidos
                If StrT.Doc.AlbV.Palets.YaEstabanGenerado(Pedido) Then
                    If MsgBox("El pedido " & Pedido & " ya tenía palets.¿Desea borrarlos y asignarlos de nuevo?", vbYesNo) = vbYes Then
                        If Not StrT.Doc.AlbV.Palets.Borrar(Pedido) Then Return False
                    Else
                        Return False
                    End If
                End If
            Next

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The group code starts as today's date as yyyyMMdd. If that is taken, it tries code-1, code-2
    ''' and so on, and uses the first free one. On exception it returns an empty string, and
    ''' BGenerar_Click treats that as a cancel.
    ''' </summary>
    Private Function DimeNuevoGrupo() As String

        Try
            Dim Grupo As String = Format(Now(), "yyyyMMdd")

            If StrT.Doc.AlbV.Palets.Grupo.YaExiste(Grupo) Then
                Dim i As Integer
                Do
                    i += 1
                    Dim Grupo2 As String = Grupo & "-" & Format(i, "")
                    If StrT.Doc.AlbV.Palets.Grupo.YaExiste(Grupo2) Then

                    Else
                        Grupo = Grupo2
                        Exit Do
                    End If

                    ' This limit is checked after the current suffix has been tested, so suffix
                    ' 1001 is still tried. After that the user types a code, prefilled with the
                    ' date code, and it is used without another existence check.
                    If i > 1000 Then
                        Grupo = InputBox("CODIGO DEL GRUPO DE PALETS:", , Grupo)
                        Exit Do
                    End If
                Loop
            End If

            Return Grupo

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return ""
        End Try


    End Function

    Private Sub BGenerar_Click(sender As Object, e As EventArgs) Handles BGenerar.Click

        Dim NNuevos As Integer
        Dim NPedidos As Integer

        Try
            Lista.Items.Clear()

            ' On success ComprobarDatos has left TPedidos normalized, so Split yields only
            ' non-empty codes.
            If ComprobarDatos() Then
                Lista.Items.Add("Datos comprobados correctamente")
                NNuevos = 0
                Dim Pedidos() As String = TPedidos.Text.Split(";"c)
                NPedidos = Pedidos.GetUpperBound(0) + 1
                ' All orders of one run share this single group, which is also what the print
                ' filter below selects.
                Dim grupo As String = DimeNuevoGrupo()
                If grupo = "" Then
                    Lista.Items.Add("PROCESO CANCELADO.  No se asigno grupo")
                    Exit Sub
                End If

                For Each Pedido As String In Pedidos
                    ' Each call returns the pallets it created for that order, or 0 on failure,
                    ' and these add up to the total.
                    NNuevos += GenerarPalets(Pedido, grupo)
                Next

                Lista.Items.Add("")
                Lista.Items.Add("TOTAL PALETS GENERADOS:" & NNuevos)

                If MsgBox("Se han generado " & NNuevos & vbCrLf & "¿Desea imprimirlos?", vbYesNo) = vbYes Then
                    ' The report format comes from configuration. The C.GRUPO filter prints every
                    ' pallet of this run in one report.
                    Dim Fmto As String = _ST.Core.ParametroConfiguracion("AlbVFmtPaletsPrev")
                    If Fmto = "" Then
                        MsgBox("No se ha definido el formato en el parámetro: AlbVFmtPaletsPrev")
                    Else
                        _ST.Core.Herramientas.StrInformes.ImprimirInforme(Fmto, "C.GRUPO=" & _Sesion.Db.SQL.PonComillas(grupo), False, Nothing, "")
                    End If
                End If

            End If


        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' One order line. UdsPalet is the number of pallet slots the line needs, and the two Asignadas
    ''' fields track how much is already placed.
    ''' </summary>
    Private Structure Producto
        Public LineaAlb As Integer
        Public Codigo As String
        Public Concepto As String
        Public Envase As String
        Public UdsPedido As Double
        Public UdsPalet As Integer
        Public UdsPedidoAsignadas As Double
        Public UdsPaletAsignadas As Integer

    End Structure
    ''' <summary>
    ''' Loads the order's lines, collects their distinct box types, works out the slot capacity of
    ''' one pallet for each type, and hands each type to GenerarPaletsEnvase. It returns the pallets
    ''' created for the order, or 0 when the order has no lines or an exception occurs.
    ''' </summary>
    Private Function GenerarPalets(ByVal CodPedido As String, ByVal Grupo As String) As Integer

        Try
            Dim NPalets As Integer

            'CARGO LOS PRODUCTOS DEL PEDIDO

            Dim sql As String = "SELECT L.SIGES_NMLINEA,L.COD_ARTICULO,L.CONCEPTO,A.TIPO_CAJA,L.UDS"
            sql &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
            sql &= " WHERE A.COD_ARTICULO=L.COD_ARTICULO"
            sql &= " AND L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)

            Dim DT As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                MsgBox("NO HAY PRODUCTOS EN EL PEDIDO: " & CodPedido)
                Exit Function
            End If


            Dim Productos(DT.Rows.Count - 1) As Producto

            Dim i As Integer = 0

            For Each DR As DataRow In DT.Rows
                Productos(i).LineaAlb = _Sesion.Db.A_Integer(DR(0))
                Productos(i).Codigo = DR(1).ToString
                Productos(i).Concepto = DR(2).ToString
                Productos(i).Envase = DR(3).ToString
                Productos(i).UdsPedido = _Sesion.Db.A_Double(DR(4))
                ' The slot count is the quantity rounded up, so 12.5 units need 13 slots.
                Productos(i).UdsPalet = CInt(Math.Ceiling(_Sesion.Db.A_Double(DR(4))))
                Productos(i).UdsPaletAsignadas = 0
                Productos(i).UdsPedidoAsignadas = 0
                i += 1
            Next


            'Busco los diferentes envases

            Dim Envases() As String
            Dim NEnvases As Integer

            ' Box types are kept in order of first appearance. Lines without a box type share the
            ' empty-string entry.
            For Each Producto As Producto In Productos
                If NEnvases = 0 Then
                    NEnvases = 1
                    ReDim Preserve Envases(0)
                    Envases(0) = Producto.Envase
                Else
                    Dim BYaEstaba As Boolean = False
                    For i = 0 To NEnvases - 1
                        If Producto.Envase = Envases(i) Then BYaEstaba = True
                    Next
                    If Not BYaEstaba Then
                        NEnvases += 1
                        ReDim Preserve Envases(NEnvases - 1)
                        Envases(NEnvases - 1) = Producto.Envase
                    End If
                End If
            Next


            'Ahora, para cada envase genero palets

            For i = 0 To NEnvases - 1

                Dim Envase As String = Envases(i)

                Dim HuecosColumna As Integer = 0
                Dim NColumnas As Integer = 0

                'Recupero los datos del Envase
                If Envase <> "" Then
                    ' Pallet geometry of the box type: number of columns and slots per column.
                    sql = "SELECT NumColPalet,AlturasPalet FROM TB_TIPOS_CAJA WHERE CODIGO=" & _Sesion.Db.SQL.PonComillas(Envase)
                    Dim V() As Object = _Sesion.Db.DimeValorCampos(sql)
                    If Not V Is Nothing Then
                        NColumnas = _Sesion.Db.A_Integer(V(0))
                        HuecosColumna = _Sesion.Db.A_Integer(V(1))
                    End If
                End If

                ' Fallback chain. A type with 4 columns and 5 heights gives 20 slots. A type with
                ' no data, and an empty or zero TNColumnas, gives 4 × 1000 = 4000, which
                ' GenerarPaletsEnvase treats as one pallet for everything.
                If NColumnas = 0 Then NColumnas = TNColumnas.Text.A_Integer
                If NColumnas = 0 Then NColumnas = 4
                If HuecosColumna = 0 Then HuecosColumna = 1000

                Dim HuecosDisponiblesPalet As Integer = NColumnas * HuecosColumna

                ' A failure is only logged, and the loop goes on to the next box type. NPalets
                ' still counts any pallets created before the failure.
                If Not GenerarPaletsEnvase(CodPedido, Grupo, Envase, HuecosDisponiblesPalet, NPalets, Productos) Then
                    Lista.Items.Add("**Error generando palets del pedido: " & CodPedido & " envase:" & Envase)
                End If

            Next

            GenerarPalets = NPalets

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Exit Function
        End Try


    End Function

    ''' <summary>
    ''' For one box type it estimates how many pallets are needed, creates them, then places product
    ''' slots on them. Returns True when every product is placed or when no product has this box
    ''' type.
    ''' </summary>
    Private Function GenerarPaletsEnvase(ByVal CodPedido As String, ByVal Grupo As String, ByVal Envase As String,
                                         ByVal HuecosDisponiblesTotal As Integer, ByRef NPalets As Integer, ByRef Productos() As Producto) As Boolean

        Try
            ' HuecosPalet index i stands for pallet number NPaletsOrig + i, the pallets created in
            ' this call.
            Dim NPaletsOrig As Integer = NPalets

            'Cálculo los huecos totales de productos para este envase
            Dim UdsTotales As Double
            Dim NProductos As Integer
            Dim BHayProductos As Boolean
            For i As Integer = 0 To Productos.GetUpperBound(0)
                If Productos(i).Envase = Envase Then
                    UdsTotales += Productos(i).UdsPalet
                    NProductos += 1
                    BHayProductos = True
                End If
            Next
            ' No products of this box type: nothing to create, and it counts as success.
            If BHayProductos Then
                If UdsTotales = 0 Then
                    MsgBox("No se generará palet con envase:" & Envase & vbCrLf & "ya que no hay productos")
                    Return False
                End If
            Else
                Return True
            End If

            ' A capacity of 4000 is the default from GenerarPalets and forces a single pallet.
            If HuecosDisponiblesTotal = 0 Then HuecosDisponiblesTotal = 4000
            Dim NPaletsPrev As Integer
            If HuecosDisponiblesTotal = 4000 Then
                NPaletsPrev = 1
            Else
                ' The pallet count is the slot total divided by capacity, rounded up. 45 slots at
                ' 20 per pallet gives 2.25, so 3 pallets. 40 slots gives exactly 2.
                UdsTotales /= HuecosDisponiblesTotal
                If CInt(UdsTotales) = UdsTotales Then
                    NPaletsPrev = CInt(UdsTotales)
                Else
                    NPaletsPrev = CInt(Math.Floor(UdsTotales)) + 1
                End If
            End If
            ' Index 0 is never used. Pallets occupy 1 to NPaletsPrev.
            Dim HuecosPalet(NPaletsPrev) As Integer

            ' CREO LOS NUEVOS PALETS NECESARIOS CON SUS HUECOS DISPONIBLES
            For i As Integer = 1 To NPaletsPrev
                ' Numbers follow on from NPalets, so a second box type of the same order continues
                ' the first one's numbering.
                If Not StrT.Doc.AlbV.Palets.GrabarNuevo(CodPedido, NPalets + 1, Grupo, Envase) Then
                    Return False
                End If
                NPalets += 1
                ' With one pallet, capacity is at least the slot total, so every product fits in
                ' the single pass below. In the 4000 case UdsTotales is still the undivided total.
                ' Otherwise it is at most 1 after the division, and the configured capacity
                ' stands.
                HuecosPalet(i) = If(NPaletsPrev = 1, Math.Max(HuecosDisponiblesTotal, CInt(UdsTotales)), HuecosDisponiblesTotal)
            Next


            'PASO A PASO, VOY RECORRIENDO LOS PRODUCTOS POR ORDEN DE MAS CANTIDAD A MENOS

            Dim Aviso As Integer
            Dim NPaletsReales As Integer


            Do While NProductos > 0

                ' After 100 passes the user is asked, on every further pass, whether to stop.
                Aviso += 1
                If Aviso > 100 Then
                    If MsgBox("LLevo más de 100 pasadas. ¿Detengo el proceso?", vbYesNo) = vbYes Then Exit Do
                End If

                ' Single pallet: every product of this type goes whole onto pallet NPalets, the
                ' one just created, in one pass.
                If NPaletsPrev = 1 Then
                    For i As Integer = 0 To Productos.GetUpperBound(0)
                        If Productos(i).Envase = Envase Then
                            Dim PosPalet As Integer = AsignarAPalet(CodPedido, Productos(i), HuecosPalet(1), HuecosDisponiblesTotal, NPalets)
                            NProductos -= 1
                            NPaletsReales += 1
                        End If
                    Next
                    Exit Do
                End If

                'Primero busco el producto con más huecos pendientes de asignar

                Dim POrdenPrioridad As Integer = -1
                Dim HuecosPrioridad As Integer = 0
                ' Picks the product with the most slots still pending. The strict > keeps the
                ' first on ties. If nothing is pending, the loop ends.
                For i As Integer = 0 To Productos.GetUpperBound(0)
                    If Productos(i).Envase = Envase Then
                        'Veo cual producto tiene más huecos necesarios pendientes
                        Dim HuecosNecesarios As Integer = Productos(i).UdsPalet - Productos(i).UdsPaletAsignadas
                        If HuecosNecesarios > HuecosPrioridad Then
                            POrdenPrioridad = i
                            HuecosPrioridad = HuecosNecesarios
                        End If
                    End If
                Next
                If POrdenPrioridad < 0 Then
                    NProductos = 0
                    Exit Do
                End If

                Dim AsignadoAEsteProducto As Boolean = False
                ' Veo si hay algun palet que tenga huecos justos
                Dim HuecosNProd As Double = Productos(POrdenPrioridad).UdsPalet - Productos(POrdenPrioridad).UdsPaletAsignadas

                ' Tracks the pallet with the most free slots. This scan only stops early after an
                ' exact fit is assigned, so when the fallback below needs this value it covers
                ' every pallet.
                Dim PosHuecoMax As Integer = -1
                Dim MaxHueco As Integer = 0
                For i As Integer = 1 To NPalets - NPaletsOrig
                    Dim PosPalet As Integer = NPaletsOrig + i
                    If HuecosPalet(i) > 0 Then
                        If HuecosPalet(i) > MaxHueco Then
                            MaxHueco = HuecosPalet(i)
                            PosHuecoMax = i
                        End If
                    End If
                    ' Exact fit: the product's pending slots fill this pallet completely.
                    If HuecosPalet(i) = HuecosNProd And HuecosNProd > 0 Then
                        Dim PosPalet2 As Integer = AsignarAPalet(CodPedido, Productos(POrdenPrioridad), HuecosPalet(i), HuecosDisponiblesTotal, PosPalet)
                        If PosPalet2 > 0 Then
                            AsignadoAEsteProducto = True
                            If Productos(POrdenPrioridad).UdsPaletAsignadas - Productos(POrdenPrioridad).UdsPalet = 0 Then
                                NProductos -= 1
                                NPaletsReales += 1
                            End If
                            Exit For
                        End If
                    End If
                Next

                'Y si no hay encajes, busco donde encaja con los que tengan más huecos disponibles

                If Not AsignadoAEsteProducto Then

                    ' If no pallet fits exactly, the first pallet with more free slots than needed
                    ' takes the whole remainder.
                    For i As Integer = 1 To NPalets - NPaletsOrig
                        Dim PosPalet As Integer = NPaletsOrig + i
                        If HuecosPalet(i) > HuecosNProd And HuecosNProd > 0 Then
                            Dim PosPalet2 As Integer = AsignarAPalet(CodPedido, Productos(POrdenPrioridad), HuecosPalet(i), HuecosDisponiblesTotal, PosPalet)
                            If PosPalet2 > 0 Then
                                AsignadoAEsteProducto = True
                                If Productos(POrdenPrioridad).UdsPaletAsignadas - Productos(POrdenPrioridad).UdsPalet = 0 Then
                                    NProductos -= 1
                                    NPaletsReales += 1
                                End If
                                Exit For
                            End If
                        End If
                    Next

                    ' Last resort: the roomiest pallet takes what it can, and the product is
                    ' chosen again on a later pass. Example: 13 pending, pallets with 8 and 6
                    ' free. 8 go to the first pallet, then the remaining 5 go to the second, since
                    ' 6 > 5.
                    If Not AsignadoAEsteProducto Then
                        'Al no haber más remedio, asigno el producto al palet con más huecos disponibles
                        Dim PosPalet As Integer = NPaletsOrig + PosHuecoMax
                        Dim PosPalet2 As Integer = AsignarAPalet(CodPedido, Productos(POrdenPrioridad), HuecosPalet(PosHuecoMax), HuecosDisponiblesTotal, PosPalet)
                        If PosPalet2 > 0 Then
                            AsignadoAEsteProducto = True
                            If Productos(POrdenPrioridad).UdsPaletAsignadas - Productos(POrdenPrioridad).UdsPalet = 0 Then
                                NProductos -= 1
                                NPaletsReales += 1
                            End If
                        End If
                    End If

                End If


            Loop


            ' Products left unplaced, because the user stopped the loop, make the function return
            ' False.
            If NProductos = 0 Then
                Return True
            Else
                Exit Function
            End If




        Catch ex As Exception
            Util.MostrarError(ex, "")
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Asigno el producto al palet. En la estructura PP tengo los datos de lo que está pendiente de asignar del producto
    ''' </summary>
    Private Function AsignarAPalet(ByVal CodPedido As String, ByRef PP As Producto, ByRef HuecosPalet As Integer, ByVal HuecosTotalPalet As Integer, ByVal Palet As Integer) As Integer

        Try

            ' At most the pallet's free slots are placed, however many the product still needs.
            Dim HuecosNecesarios As Integer = PP.UdsPalet - PP.UdsPaletAsignadas
            Dim HuecosAsignar As Integer = Math.Min(HuecosPalet, HuecosNecesarios)
            Dim CantidadAsignar As Double
            ' When all remaining slots fit, the leftover ordered quantity goes with them, which
            ' may be fractional. Otherwise each slot carries one unit. Example: 12.5 units is 13
            ' slots. A pallet with 8 free gets 8 slots and 8 units, and the later 5 slots carry
            ' 4.5.
            If HuecosNecesarios = HuecosAsignar Then
                CantidadAsignar = PP.UdsPedido - PP.UdsPedidoAsignadas
            Else
                CantidadAsignar = HuecosAsignar
            End If

            If HuecosAsignar <> 0 Then
                ' Counters change only after the line is saved. PP and HuecosPalet are ByRef, so
                ' the caller's array elements are updated. The result is 0 when nothing is
                ' pending, the save fails, or an exception occurs.
                If StrT.Doc.AlbV.Palets.NuevaLinea(CodPedido, Palet, PP.Codigo, PP.Concepto, PP.Envase, PP.LineaAlb, HuecosAsignar, CantidadAsignar) Then
                    PP.UdsPaletAsignadas += HuecosAsignar
                    PP.UdsPedidoAsignadas += CantidadAsignar
                    HuecosPalet -= HuecosAsignar
                    Return HuecosAsignar
                End If
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

End Class

End Namespace
