' Drives a carcass-classification form by loading the next pending slaughter line from
' MV_Partidas/MV_PartidasLin, showing its data and rebuilding the classification buttons for the
' line's article. ColocaSiguiente runs the main query, fills the labels and then calls
' PonNombreArticulo, which reads the article's CLASIF_MATANZA type and uses it to fill the colour
' and age combos and to label up to nine conformation and nine fat radio buttons. Those buttons
' are reached by index through RA, RG and PT, and any change to them makes ColocaClasificacion
' rebuild the classification code in TClasificacion. VerPendientes refreshes the daily counters
' shown alongside.
Imports CalriRia.StrT.DB
Imports SW
Imports SW.Form.Control
Imports SW.Form.Control.LV
Imports StrExtensiones.Extensiones
Imports StrControles
Imports SL
Imports NorsaNia.Extensiones
Imports StrTrazabilidad.StrT.Datos.Partidas

Namespace StrTrazabilidad
Partial Public Class FMatVClasificacion
    Inherits System.Windows.Forms.Form

#Region " PARTE 8: Código Adicional, funciones, etc... "
    ''' <summary>
    ''' Loads one line into the form and returns True, or returns False when no row matches or an
    ''' exception is shown. With IdForzado = 0 it takes the first line by OrdenMatanza that passes
    ''' the filters; otherwise it looks for exactly that Id and LineaForzada.
    ''' </summary>
    Private Function ColocaSiguiente(Optional IdForzado As Integer = 0, Optional LineaForzada As Integer = 0, Optional IncluirClasificados As Boolean = False) As Boolean
        Try
            Dim S As String = "SELECT L.Id,L.Linea,L.CodArticulo,L.OrdenMatanza"
            S &= ",PaisOri,PaisCri"
            S &= ",Crotal,Crotal2"
            S &= ",FechaNacimiento"
            S &= ",FechaMatanza"
            S &= ",Sexo"
            S &= ",L.MarcaPelo,L.NumeroPelo"
            S &= ",L.CodTerceroUltimaExpl"
            S &= ",C.EsMaquila"
            S &= ",L.EsPrecioAlzado,L.PrecioCompra,L.ImporteCompra"
            S &= ",L.Clasificacion,L.Tara,L.PesoBruto"
            S &= ",L.ClasifInterna"
            S &= ",L.PorcOreo"
            S &= ",L.IdElem"
            S &= ",L.Rito"
            S &= ",L.ProgramaCalidad"
            S &= ",L.Tara1,L.Tara2"
            S &= ",L.Bruto1,L.Bruto2"
            S &= ",L.FechaIntervencion,L.UsuarioIntervencion,L.MotivoIntervencion"
            S &= ",L.FechaLiberacion,L.UsuarioLiberacion"
            S &= " FROM MV_Partidas C,MV_PartidasLin L"
            ' Only lines of headers in state "E" that already have a slaughter date and no
            ' ante-mortem drop are candidates; COALESCE treats a null BajaAnteMortem as 0.
            S &= " WHERE C.Id=L.Id" & " AND FechaMatanza IS NOT NULL"
            S &= " AND C.ESTADO=" & _Sesion.Db.SQL.PonComillas("E")
            S &= " AND COALESCE(L.BajaAnteMortem,0)=0"
            ' Classified lines are skipped unless the caller asks for them, so reopening a
            ' finished animal needs IncluirClasificados = True.
            If IncluirClasificados Then
            Else
                S &= " AND FechaClasificacion IS NULL"
            End If
            ' Set-aside lines stay hidden unless the toolbar toggle is checked.
            If TSB_VerApartados.Checked Then
            Else
                S &= " AND FechaApartado IS NULL"
            End If
            ' Both Id and Linea are required to pick a single line; only IdForzado decides whether
            ' the filter is added, so LineaForzada is used even if it is 0.
            If IdForzado <> 0 Then
                S &= " AND L.Id=" & IdForzado.ToString
                S &= " AND L.Linea=" & LineaForzada.ToString
            End If
            S &= " ORDER BY OrdenMatanza"
            ' Only one row is read, so the ORDER BY decides which line is taken; Nothing means no
            ' row matched.
            Dim Datos() As Object = _Sesion.Db.DimeValorCampos(S)
            ' The message depends on the call: forced search with classified lines, a forced Id
            ' and line, or the normal queue running empty, which is reported as the end of
            ' slaughter.
            If Datos Is Nothing Then
                If IncluirClasificados Then
                    MsgBox("NO ENCONTRADO: Compruebe que el estado sea EN MATANZA, que tenga FECHA DE MATANZA y si está APARTADO")
                Else
                    If IdForzado <> 0 Then
                        MsgBox("No encontrado" & vbCrLf & "ID Partida:" & IdForzado & vbCrLf & "Nº linea:" & LineaForzada)
                    Else
                        Util.DarMensaje("Sacrificio finalizado")
                    End If
                End If
                Return False
            End If

            '' Rellenamos los datos 
            LId.Text = ""
            LLinea.Text = ""
            TArticulo.Text = ""
            LOrden.Text = ""
            LPaisOri.Text = ""
            LPaisCri.Text = ""
            LCrotal.Text = ""
            LCrotal2.Text = ""
            LFechaNacimiento.Text = ""
            LArticulo.Text = ""
            TBruto1.Text = ""
            TBruto2.Text = ""
            TPesoBruto.Text = ""
            LFechaMatanza.Text = ""
            TPrecio.Text = ""
            TImporte.Text = ""
            ChPrecioAlzado.Checked = False
            LPelo.Text = ""
            LPorcOreo.Text = ""
            LIdElem.Text = ""
            LRito.Text = ""

            ' While the classification group is visible the previous code is left in
            ' TClasificacion instead of being cleared.
            If Not GrClasificacion.Visible Then
                TClasificacion.Text = ""
            End If

            ' Datos follows the SELECT column order: 0 Id, 1 Linea, 2 CodArticulo, 3 OrdenMatanza
            ' and so on up to 34 UsuarioLiberacion.
            LId.Text = Datos(0).ToString
            LLinea.Text = Datos(1).ToString
            TArticulo.Text = Datos(2).ToString
            LOrden.Text = Datos(3).ToString
            LPaisOri.Text = Datos(4).ToString
            LPaisCri.Text = Datos(5).ToString
            LCrotal.Text = Datos(6).ToString
            LCrotal2.Text = Datos(7).ToString
            LFechaNacimiento.Text = Datos(8).ToString
            If IsDate(Datos(9)) Then LFechaMatanza.Text = Format(Datos(9), "d")
            Dim Sexo As String = Datos(10).ToString
            LSexo.Text = Sexo

            '' Ponemos el nombre del articulo
            PonNombreArticulo()

            ' PonNombreArticulo, called just above, needs TArticulo and LPaisOri already filled,
            ' because it picks the classification type and fills CoEdad filtered by origin
            ' country; moving it earlier would load the previous animal's combos.
            LPelo.Text = Datos(11).ToString & "-" & Datos(12).ToString
            LGanadero.Text = ""
            LPoblacion.Text = ""
            Dim CoTerceroExplotacion As String = Datos(13).ToString
            ' An empty farmer code leaves the farmer name and town blank rather than looking them
            ' up.
            If CoTerceroExplotacion <> "" Then
                LGanadero.Text = _ST.Core.Empresa.Terceros.DimeNombre(CoTerceroExplotacion) 'PONEMOS EL NOMBRE COMERCIAL DEL GANADERO
                LPoblacion.Text = StrT.Datos.Terceros.DimeDato(CoTerceroExplotacion, "POBLACION")
            End If
            ' Custom-slaughter lines hide every price control and show only the LMaquila marker.
            Dim EsMaquila As Boolean = _Sesion.Db.A_Boolean(Datos(14))
            TPrecio.Visible = Not EsMaquila
            LPrecio.Visible = Not EsMaquila
            TImporte.Visible = Not EsMaquila
            ChPrecioAlzado.Visible = Not EsMaquila
            ChPrecioAlzado.Checked = False
            BAplicarPrecio.Visible = Not EsMaquila
            LMaquila.Visible = EsMaquila

            'EDADES
            Dim EdadMeses As Double = LEdadMeses.Text.A_Double
            Dim EdadDias As Integer = LEdadDias.Text.A_Integer

            ' The key joins the number DimeLinea returns and Lin with a hyphen, for example 3 and
            ' "A" give "3-A", which matches the Linea-Codigo items RellenaComboEdad loads into
            ' CoEdad.
            Dim Lin As String = ""
            Dim IdEdad As String = StrT.Doc.MatV.Clasificacion.Edad.DimeLinea(LTipoClasificacion.Text, Sexo, LPaisOri.Text, EdadMeses, EdadDias, Lin).ToString & "-" & Lin

            Combo.Situar(CoEdad, IdEdad)

            LPorcOreo.Text = Datos(22).ToString
            ' A zero chilling percentage only triggers a warning; loading carries on.
            If LPorcOreo.Text.A_Double = 0 Then MsgBox("OJO, animal con porcentaje de oreo=0")

            '' Leemos la clasificación GUARDADA en el registro
            Dim EsPrecioAlzado As Boolean = _Sesion.Db.A_Boolean(Datos(15))
            Dim Precio As Double = _Sesion.Db.A_Double(Datos(16))
            Dim Importe As Double = _Sesion.Db.A_Double(Datos(17))
            ' Index 18 is L.Clasificacion and index 21 is L.ClasifInterna; a non-empty index 18
            ' marks the animal as already classified and restores its saved weights, tare, code
            ' and price.
            Dim ClasifInterna As String = Datos(18).ToString
            If ClasifInterna <> "" Then
                MsgBox("EL ANIMAL YA ESTABA CLASIFICADO")
                CoTara1.Text = Datos(26).ToString
                CoTara2.Text = Datos(27).ToString
                TBruto1.Text = Datos(28).ToString
                TBruto2.Text = Datos(29).ToString
                ' A zero Bruto2 means no second half weight was stored, so the whole-carcass mode
                ' is restored; any other value turns half carcasses back on.
                If A_Double_O(Datos(29)) = 0 Then ' AUN NO HA SACADO MEDIAS COLOCAMOS EL 'UNIDO'
                    ChMediasCanales.Checked = False
                Else
                    ChMediasCanales.Checked = True
                End If
                CoTara.Text = Datos(19).ToString
                TPesoBruto.Text = Datos(20).ToString
                TClasificacion.Text = ClasifInterna
                Combo.Situar(CoClasificacionInternaForzada, Datos(21).ToString)
                ChPrecioAlzado.Checked = EsPrecioAlzado
                ' Only one price field is restored: the lump-sum amount when EsPrecioAlzado is
                ' set, otherwise the unit price.
                If EsPrecioAlzado Then
                    TImporte.Text = Importe.ToString
                Else
                    TPrecio.Text = Precio.ToString
                End If
            End If

            LIdElem.Text = Datos(23).ToString
            LRito.Text = Datos(24).ToString

            LProgramaCalidad.Visible = False
            ' The quality programme label needs the line flag and an age of at most 24 months, so
            ' 24 shows it and 24.5 hides it.
            If _Sesion.Db.A_Boolean(Datos(25)) Then
                If EdadMeses <= 24 Then LProgramaCalidad.Visible = True
            End If

            ' -----------------------------------------------------------------
            ' DATOS DE INTERVENTOR
            ' -----------------------------------------------------------------
            If IsDate(Datos(30)) Then
                ' "G" gives the general date and long time; a non-date value such as a database
                ' null leaves the box empty.
                TFechaIntervencion.Text = Format(CDate(Datos(30)), "G")
            Else
                TFechaIntervencion.Text = ""
            End If
            LUsuarioIntervencion.Text = Datos(31).ToString
            TMotivoIntervencion.Text = Datos(32).ToString

            If IsDate(Datos(33)) Then
                TFechaLiberacion.Text = Format(CDate(Datos(33)), "G")
            Else
                TFechaLiberacion.Text = ""
            End If
            LUsuarioLiberacion.Text = Datos(34).ToString

            ' Counters are refreshed on each successful load so they include the line just shown.
            VerPendientes()

            'Rellenamos incidencias.
            StrT.Doc.MatV.Incidencias.RellenaLvInc(LvInc, LId.Text.A_Integer, LLinea.Text.A_Integer)

            'Rellenamos LV pendientes
            S = "SELECT OrdenMatanza Canal,COALESCE(MarcaPelo,'')+':'+COALESCE(NumeroPelo,'') Pelo"
            S &= " FROM MV_PartidasLin"
            ' This side list takes unclassified lines slaughtered from today on, with no filter on
            ' header state or set-aside date, so it can differ from the main queue.
            S &= " WHERE Clasificacion IS NULL AND FechaMatanza>=" & _Sesion.Db.SQL.A_Fecha(Now, False)
            S &= " ORDER BY OrdenMatanza"
            _Sesion.Db.LV_Rellenar(LVP, S, Nothing, Nothing, True, 0, True, False)

            ' The full line row is reloaded and given to the "AntesClasificar" hook only when that
            ' event exists, after all controls have been filled.
            If _ST.Eventos.ExistenEventos("MatV", "AntesClasificar") Then
                Dim wCL1 As String = "L.Id=" & LId.Text & " AND L.Linea=" & LLinea.Text
                Dim TbEv As DataTable = _Sesion.Db.DataTable("SELECT L.* FROM MV_PartidasLin L WHERE " & wCL1, Nothing, "Table", False)
                If TbEv IsNot Nothing Then
                    For Each FiEv As DataRow In TbEv.Rows
                        _ST.Eventos.EjecutarEvento("MatV", "AntesClasificar", FiEv)
                    Next
                End If
            End If

            Return True
        Catch ex As Exception
            ' After an error the function falls through and returns False, the default value.
            MostrarError(ex, "")
        Finally
            ' Focus goes back to the classification box even after a failure; a focus error is
            ' ignored so it cannot hide the real result.
            Try
                TClasificacion.Focus()
            Catch
            End Try
        End Try
    End Function

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TArticulo_Leave(sender As Object, e As EventArgs) Handles TArticulo.Leave
        PonNombreArticulo()
    End Sub

    Private Function PonNombreArticulo() As Boolean
        ' All nine buttons, arrows and fat options are hidden first, so only the codes loaded
        ' below stay visible.
        Try
            'Marcamos todos los botones de la clasificación como invisibles
            For I = 1 To 9
                RA(I).Visible = False
                PT(I).Visible = False 'Flechitas
                RG(I).Visible = False 'Radio button de grasa
            Next

            LArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(TArticulo.Text)
            ' An empty article code returns False with every button hidden and the combos left as
            ' they were.
            If TArticulo.Text = "" Then Exit Function

            ' The article's CLASIF_MATANZA value selects which colour, age, conformation and fat
            ' tables apply.
            Dim tipo As String = _ST.Core.Empresa.Articulos.ValorCampo(TArticulo.Text, "CLASIF_MATANZA", False).ToString

            LTipoClasificacion.Text = tipo
            Dim Sql As String = "SELECT Codigo FROM MV_ClasifColor WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(tipo) & " ORDER BY Orden"
            _Sesion.Db.Combo_Rellenar(Sql, CoColor, 15, True)

            ' CoEdad is filtered by the origin country in LPaisOri, so the country must be set
            ' before this call.
            RellenaComboEdad(tipo)
            Sql = "SELECT Codigo FROM MV_Clasificacion WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(tipo) & " ORDER BY Orden"
            Dim Tb As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            ' With no rows for the type all conformation buttons stay hidden.
            If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then
            Else
                Dim Contador As Integer
                For Each Fi As DataRow In Tb.Rows
                    Contador += 1
                    ' Codes are assigned in Orden sequence to buttons 1 to 9; a tenth row reaches
                    ' the Case Else in PT, whose Nothing makes the property access throw, and the
                    ' error is shown by the Catch.
                    PT(Contador).Visible = True
                    RA(Contador).Visible = True
                    RA(Contador).Text = Fi(0).ToString
                Next
            End If

            'La de plomos.
            Sql = "SELECT Codigo FROM MV_ClasifGrasa WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(tipo) & " ORDER BY Orden"
            ' Fat codes fill RG buttons the same way, without arrow pictures.
            Tb = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then
            Else
                Dim Contador As Integer
                For Each Fi As DataRow In Tb.Rows
                    Contador += 1
                    RG(Contador).Visible = True
                    RG(Contador).Text = Fi(0).ToString
                Next
            End If


            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Maps 1 to 9 to the conformation radio buttons; other indexes show a message and return
    ''' Nothing.
    ''' </summary>
    Private Function RA(I As Integer) As RadioButton
        Try
            Select Case I
                Case 1
                    Return RaB1
                Case 2
                    Return RaB2
                Case 3
                    Return RaB3
                Case 4
                    Return RaB4
                Case 5
                    Return RaB5
                Case 6
                    Return RaB6
                Case 7
                    Return RaB7
                Case 8
                    Return RaB8
                Case 9
                    Return RaB9
                Case Else
                    MsgBox("NO DISPONIBLE")
                    Return Nothing
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Maps 1 to 9 to the fat radio buttons with the same out-of-range behaviour.
    ''' </summary>
    Private Function RG(I As Integer) As RadioButton
        Try
            Select Case I
                Case 1
                    Return RaG1
                Case 2
                    Return RaG2
                Case 3
                    Return RaG3
                Case 4
                    Return RaG4
                Case 5
                    Return RaG5
                Case 6
                    Return RaG6
                Case 7
                    Return RaG7
                Case 8
                    Return RaG8
                Case 9
                    Return RaG9
                Case Else
                    MsgBox("NO DISPONIBLE")
                    Return Nothing
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Maps 1 to 9 to the arrow pictures shown next to the conformation buttons.
    ''' </summary>
    Private Function PT(I As Integer) As PictureBox
        Try
            Select Case I
                Case 1
                    Return PictF1
                Case 2
                    Return PictF2
                Case 3
                    Return PictF3
                Case 4
                    Return PictF4
                Case 5
                    Return PictF5
                Case 6
                    Return PictF6
                Case 7
                    Return PictF7
                Case 8
                    Return PictF8
                Case 9
                    Return PictF9
                Case Else
                    MsgBox("NO DISPONIBLE")
                    Return Nothing
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub TArticulo_TextChanged(sender As Object, e As EventArgs) Handles TArticulo.TextChanged
        ' The name is cleared on every keystroke and filled again by PonNombreArticulo when the
        ' box loses focus.
        LArticulo.Text = ""
    End Sub

    Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
        Try
            Dim CoTexto As String = ""

            ' The picker only offers articles with CH_MAQUILA=1 and writes the chosen code into
            ' TArticulo.
            Dim S As String = StrT.Datos.Articulos.Seleccionar(TArticulo, False, "CH_MAQUILA=1", CoTexto, False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)

            ' An empty result means nothing was chosen, so the name label is left unchanged.
            If S <> "" Then LArticulo.Text = CoTexto


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub RaB1_CheckedChanged(sender As Object, e As EventArgs) Handles RaB1.CheckedChanged,
        RaB2.CheckedChanged, RaB3.CheckedChanged, RaB4.CheckedChanged, RaB5.CheckedChanged,
        RaB6.CheckedChanged, RaB7.CheckedChanged, RaB8.CheckedChanged, RaB9.CheckedChanged
        Try
            ' CheckedChanged fires for the button being cleared and the one being set; each call
            ' rebuilds from the current state, so running twice gives the same text.
            ColocaClasificacion()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Builds the code as conformation letter, optional sign, fat code, optional sign. For example
    ''' "U" with RaBMas, then "3" with RaGMenos, gives "U+3-".
    ''' </summary>
    Private Function ColocaClasificacion() As Boolean
        Try
            Dim CoTexto As String = ""
            ' If more than one button is checked, the highest index wins because later matches
            ' overwrite CoTexto.
            For I = 1 To 9
                If RA(I).Checked Then
                    CoTexto = RA(I).Text
                End If
            Next
            ' Without a conformation choice the whole code stays empty, even if a fat option or
            ' sign is set.
            If CoTexto <> "" Then
                If RaBMenos.Checked Then
                    CoTexto &= "-"
                ElseIf RaBMas.Checked Then
                    CoTexto &= "+"
                End If
                For I = 1 To 9
                    If RG(I).Checked Then
                        CoTexto &= RG(I).Text
                    End If
                Next
                If RaGMenos.Checked Then
                    CoTexto &= "-"
                ElseIf RaGMas.Checked Then
                    CoTexto &= "+"
                End If
            End If
            ' The box is overwritten every time, so manual edits are lost on the next button
            ' change.
            TClasificacion.Text = CoTexto
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub RaBMenos_CheckedChanged(sender As Object, e As EventArgs) Handles RaBMenos.CheckedChanged,
        RaBMas.CheckedChanged, RaB.CheckedChanged
        ' RaB is included so that choosing no sign also rebuilds the code without "+" or "-".
        ColocaClasificacion()
    End Sub
    Private Sub RaG1_CheckedChanged(sender As Object, e As EventArgs) Handles RaG1.CheckedChanged,
        RaG2.CheckedChanged, RaG3.CheckedChanged, RaG4.CheckedChanged, RaG5.CheckedChanged,
        RaG6.CheckedChanged, RaG7.CheckedChanged, RaG8.CheckedChanged, RaG9.CheckedChanged
        ColocaClasificacion()
    End Sub
    Private Sub RaGMenos_CheckedChanged(sender As Object, e As EventArgs) Handles RaGMenos.CheckedChanged,
        RaGMas.CheckedChanged, RaG.CheckedChanged
        ColocaClasificacion()
    End Sub

    Private Function RellenaComboEdad(tipo As String) As Boolean
        ' Items read "Linea-Codigo", with Linea cast to VARCHAR so it can be joined with +; rows
        ' without a country apply to every origin.
        Dim SQL As String = "SELECT cast(Linea as VARCHAR)+'-'+Codigo FROM MV_ClasifEdad WHERE (Pais IS NULL OR Pais=" & _Sesion.Db.SQL.PonComillas(LPaisOri.Text) & ") AND Tipo=" & _Sesion.Db.SQL.PonComillas(tipo) & " ORDER BY Linea"
        Return _Sesion.Db.Combo_Rellenar(SQL, CoEdad, 15, True)
    End Function

    ''' <summary>
    ''' Fills four counters for lines in state "E"; a query that returns nothing leaves its counter
    ''' showing the old value.
    ''' </summary>
    Private Function VerPendientes() As Boolean
        Try
            Dim SQL As String = "SELECT COUNT(L.Id)"
            SQL &= " FROM MV_Partidas C,MV_PartidasLin L"
            SQL &= " WHERE C.Id=L.Id AND C.ESTADO=" & _Sesion.Db.SQL.PonComillas("E")
            ' Animals slaughtered from today on.
            Dim Datos() As Object = _Sesion.Db.DimeValorCampos(SQL & " AND L.FechaMatanza>=" & _Sesion.Db.SQL.A_Fecha(Now, False))
            If Datos IsNot Nothing Then
                LSacrificados.Text = Datos(0).ToString
            End If
            ' Lines still waiting to be slaughtered.
            Datos = _Sesion.Db.DimeValorCampos(SQL & " AND L.FechaMatanza IS NULL")
            If Datos IsNot Nothing Then
                TSL_PteSacrificio.Text = Datos(0).ToString
            End If
            ' Lines slaughtered from today on that are not yet classified.
            Dim S As String = SQL & " AND L.FechaClasificacion IS NULL AND L.FechaMatanza IS NOT NULL" & " AND L.FechaMatanza>=" & _Sesion.Db.SQL.A_Fecha(Now, False)
            Datos = _Sesion.Db.DimeValorCampos(S)
            If Datos IsNot Nothing Then
                LPendiente.Text = Datos(0).ToString
            End If
            ' S is extended, so set-aside animals are counted within the pending ones above.
            S &= " AND FechaApartado IS NOT NULL"
            Datos = _Sesion.Db.DimeValorCampos(S)
            If Datos IsNot Nothing Then
                LApartados.Text = Datos(0).ToString
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


#End Region
End Class
End Namespace
