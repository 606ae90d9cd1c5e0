' Lists first-price records from TB_PRECIOS_PRIMERA joined to their liquidation header (TB_CABLIQ)
' and the company's third-party table. The rows can be filtered by purchase date, slaughter date,
' liquidation code and supplier. DimeFiltro builds one WHERE text from the filter boxes, and it is
' shared by the list refill, the per-supplier summary and report printing, so all three cover the
' same rows. RellenaLV clears the list and reloads it. Editing and deleting reload it again after
' they succeed, and deletion is limited to two user names.
Imports SW.Util
Imports SW.Form.Control
Imports SW.FEdRegistro
Imports SW.FGrDatos
Imports SL.__DB

Namespace StrTrazabilidad
Public Class FMatPPreciosPrimera

    'Opcion TS de rehacer lista
    Private Sub TSB_RehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeRehacerLista.Click, TSB_RehacerLista.Click
        ' Both the menu item and the toolbar button rebuild the list with the current filters.
        RellenaLV()
    End Sub

    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Editar.Click
        Try
            Dim Id As String = LV.SeleccionId
            ' An empty id skips the edit.
            If Id <> "" Then
                ' Single quotes in the id are doubled so that the id stays inside the SQL string
                ' literal.
                Dim SQL As String = "SELECT * FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ='" & Id.Replace("'", "''") & "'"
                ' The list is refilled only when EditarRegistro reports True.
                If (New SW.FEdRegistro).EditarRegistro(_Sesion.Db, SQL) Then RellenaLV()
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub FMatPPreciosPrimera_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    'Proceso que vacía la Lista.
    Private Function Vaciar() As Boolean
        ' On an exception the error is shown and the function falls through, returning the default
        ' False.
        Try
            LV.Items.Clear()
            TSL_Info.Text = ""
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Function DimeFiltro() As String
        Try
            ' The join conditions come first, and the trailing space keeps them apart from
            ' whatever the next call appends.
            Dim Sql As String = "PP.COD_LIQ=C.COD_LIQ AND C.COD_TERCERO=T.COD_TERCERO "
            ' TFecha_0 and TFecha_1 bound the purchase date, while TFecha_2 and TFecha_3 bound the
            ' slaughter date on the next line.
            Sql &= _Sesion.Db.SQL.CondicionFechas("C.FECHA_COMPRA", TFecha_0.Text, TFecha_1.Text, True)
            Sql &= _Sesion.Db.SQL.CondicionFechas("C.FECHA_MATANZA", TFecha_2.Text, TFecha_3.Text, True)
            Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_LIQ", TId.Text, , , ";")

            Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TCliente.Text, , , ";")

            Return Sql
        Catch ex As Exception
            MostrarError(ex)
            Return ""
        End Try
    End Function

    Public Function RellenaLV() As Boolean
        Try
            ' Clearing first means that a failed query leaves an empty list rather than stale
            ' rows.
            Vaciar()
            Dim Sql As String = "SELECT PP.Cod_liq,C.Cod_tercero as Prov,T.Nombre,C.Partida"
            Sql &= ",C.Fecha_compra,C.Fecha_matanza,PP.Importe_base,PP.KG_Canales"
            ' Diferencia is computed per row, so a first price of 2.0 with a testigo of 1.8 shows
            ' 0.2.
            Sql &= ",PP.COD_ARTIC_REFERENCIA AS ArtReferencia,PP.Precio_primera AS Precio_1,PP.Precio_testigo as Testigo,PP.PRECIO_PRIMERA-PP.PRECIO_TESTIGO AS Diferencia,PP.Divisa"
            Sql &= " FROM TB_PRECIOS_PRIMERA PP,TB_CABLIQ C,"

            ' The third-party table name comes from the company configuration and is aliased T so
            ' the filter's T.COD_TERCERO join matches.
            Sql &= _ST.Core.Empresa.TablaTerceros & " T"

            Sql &= " WHERE " & DimeFiltro()

            ' If neither order option is checked, no ORDER BY is added and the database's row
            ' order is used.
            If OOrden_0.Checked = True Then  'Orden por Id
                Sql &= " ORDER BY C.COD_LIQ"
            ElseIf OOrden_1.Checked = True Then  'Orden por cliente
                Sql &= " ORDER BY C.COD_TERCERO"
            End If

            'Ajustar Propiedades de columnas
            Dim P(12) As LV.PropiedadesColumnas
            ' The 13 entries map one-to-one, by position, to the 13 select-list columns above, so
            ' adding or removing a column means resizing P and renumbering.
            For i As Integer = 0 To 12
                P(i).Columna = i
            Next
            P(0).Ancho = 80 'Codigo liquidacion
            P(1).Ancho = 90 'Tercero
            P(2).Ancho = 120 'Nombre
            P(3).Ancho = 70 'Partida
            P(4).Ancho = 100 : P(4).Formato = "d" 'Fecha
            P(5).Ancho = 100 : P(5).Formato = "d" 'Fecha
            ' Only base amount and carcass kg carry Sumar; price columns are formatted but get no
            ' total.
            P(6).Ancho = 110 : P(6).Sumar = True : P(6).Formato = Gl_FormatoEur
            P(7).Ancho = 110 : P(7).Sumar = True : P(7).Formato = _ST.Core.FormatoPeso
            P(8).Ancho = 90 'Articulo de referencia
            P(9).Ancho = 70 : P(9).Formato = Gl_FormatoPrecioEur 'Precio primera
            P(10).Ancho = 70 : P(10).Formato = Gl_FormatoPrecioEur 'Precio Testigo
            P(11).Ancho = 70 : P(11).Formato = Gl_FormatoPrecioEur 'Diferencia (para todos)
            P(12).Ancho = 60 'Divisa
            'Rellenar el LV
            _Sesion.Db.LV_Rellenar(LV, Sql, , P, True)
            ' True is returned only when the fill completes; an exception yields the default
            ' False.
            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub TFecha_0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFecha_0.KeyDown, TFecha_1.KeyDown, TFecha_2.KeyDown, TFecha_3.KeyDown
        ' One handler serves all four date boxes, so the sender is cast to the box that raised the
        ' key.
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode)
    End Sub

    Private Sub TFecha_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFecha_0.TextChanged

    End Sub

    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Borrar.Click
        Try
            Dim Id As String = LV.SeleccionId
            If Id <> "" Then
                ' The user name is uppercased, so the check ignores case.
                Select Case _ST.Usuario.ToUpper
                    Case "SYSTEM", "STR"
                        If MsgBox("¿Desea borrar el registro actual?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Dim Sql As String
                            Sql = "DELETE FROM TB_PRECIOS_PRIMERA WHERE COD_LIQ='" & Id.Replace("'", "''") & "'"
                            ' The list is reloaded right after the delete so the removed row
                            ' disappears.
                            _Sesion.Db.EjecutarSql(Sql)
                            RellenaLV()

                        End If
                    Case Else
                        MsgBox("Sólo el usuario STR puede borrar los registros")
                End Select
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BFecha_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_0.Click
        MostrarCalendario(TFecha_0)
    End Sub

    Private Sub BCliente_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        ' Opens the third-party picker, which writes the chosen code into TCliente for the
        ' supplier filter.
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCliente, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub

    Private Sub BFecha_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_1.Click
        MostrarCalendario(TFecha_1)
    End Sub
    Private Sub BFecha_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_2.Click
        MostrarCalendario(TFecha_2)
    End Sub

    Private Sub BFecha_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_3.Click
        MostrarCalendario(TFecha_3)
    End Sub

    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Imprimir.Click, MeImpTodo.Click
        ' Shared with the print-all menu item, this prints the list control's current contents
        ' under this title.
        LV.Imprimir("Listado de precios de la primera")
    End Sub

    Private Sub MeImprTerceros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeImprTerceros.Click
        Try
            Dim Sql As String = "SELECT C.Cod_tercero,T.Nombre"
            Sql &= ",SUM(PP.Importe_base) AS ImporteBase,SUM(PP.KG_Canales) AS KgCanales"
            ' Precio_primera and PrecioTestigo are both weighted by KG_Canales. Example: rows with
            ' prices 2.0 and 3.0 and testigo 1.8 and 2.2, at 100 kg and 300 kg, give
            ' (200+900)/400 = 2.75, (180+660)/400 = 2.1 and a difference of 0.65. NULLIF makes the
            ' weighted values NULL when the kg total is zero, instead of dividing by zero.
            Sql &= ",PP.COD_ARTIC_REFERENCIA AS ArtReferencia,SUM(PP.Precio_primera*PP.KG_Canales)/NULLIF(SUM(PP.KG_Canales),0) as Precio_primera,SUM(PP.Precio_testigo*PP.KG_Canales)/NULLIF(SUM(PP.KG_Canales),0) AS PrecioTestigo,SUM(PP.Precio_primera*PP.KG_Canales)/NULLIF(SUM(PP.KG_Canales),0)-SUM(PP.Precio_testigo*PP.KG_Canales)/NULLIF(SUM(PP.KG_Canales),0) AS Diferencia"
            Sql &= " FROM TB_PRECIOS_PRIMERA PP,TB_CABLIQ C,"

            Sql &= _ST.Core.Empresa.TablaTerceros & " T"

            ' The same filter as the list is used, so the summary covers exactly the listed rows.
            Sql &= " WHERE " & DimeFiltro()
            ' Grouping includes the reference article, so a supplier with two reference articles
            ' gets two summary rows.
            Sql &= " GROUP BY C.Cod_tercero,T.NOMBRE,PP.COD_ARTIC_REFERENCIA"
            Sql &= " ORDER BY C.COD_TERCERO"

            Dim Fr As New SW.FGrDatos
            ' Indexes refer to the summary query: 2 ImporteBase, 3 KgCanales, 5 Precio_primera, 6
            ' PrecioTestigo and 7 Diferencia. Columns 0, 1 and 4 keep their default properties.
            Dim P(4) As LV.PropiedadesColumnas
            P(0).Columna = 2 : P(0).Formato = Gl_FormatoEur : P(0).Sumar = True
            P(1).Columna = 3 : P(1).Formato = _ST.Core.FormatoPeso : P(1).Sumar = True
            P(2).Columna = 5 : P(2).Formato = Gl_FormatoPrecioEur
            P(3).Columna = 6 : P(3).Formato = Gl_FormatoPrecioEur
            P(4).Columna = 7 : P(4).Formato = Gl_FormatoPrecioEur
            Fr.PropColumnas = P
            ' The summary opens in a separate grid window, and this form's list is left unchanged.
            Fr.MostrarLista(_Sesion.Db, Sql, "Precio de la primera por proveedor", True)
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Copiar.Click
        LV.Copiar()
    End Sub

    Private Sub InformesStrInformesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesStrInformesToolStripMenuItem.Click
        Try
            ' The report chosen under code PRECP receives the WHERE text built at click time from
            ' the current filter boxes.
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("PRECP", DimeFiltro)

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TSB_PreciosTestigo_Click(sender As Object, e As EventArgs) Handles TSB_PreciosTestigo.Click
        ' The testigo-price screen is opened without refilling this list afterwards, so price
        ' changes show only after Rehacer lista.
        ClMatanzaPorcino.Liquidaciones.PantallaPreciosTestigo()
    End Sub

    Private Sub TSB_DifPRecios_Click(sender As Object, e As EventArgs) Handles TSB_DifPRecios.Click
        ' This opens the price-difference screen, and this list is likewise not refilled here.
        ClMatanzaPorcino.Liquidaciones.PantallaDiferenciasPreciosPrimera()

    End Sub
End Class
End Namespace
