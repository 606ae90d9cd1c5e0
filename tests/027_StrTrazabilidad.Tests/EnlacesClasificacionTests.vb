' What the cattle classification screen (FMatVClasificacion) does with the events its designer
' names: the net after the chilling shrink, the internal grade and price of the classification
' prices, the lump sum, the animal's age, the lot's counters, the moves between animals and fields.
Public Class EnlacesClasificacionTests

    ' A lot of farmer G32 in slaughter (E), its animals of article V32 (type VAC32) slaughtered
    ' today and born the given months ago; the type's grades, internal grades, prices and ages.
    Private Shared Function Partida(b As Base027, ParamArray meses() As Integer) As String
        b.Sql("DELETE FROM TB_TERCEROS WHERE COD_TERCERO='G32'")
        b.Sql("INSERT INTO TB_TERCEROS (COD_TERCERO, NOMBRE) VALUES ('G32', 'Ganadero 32')")
        b.Sql("DELETE FROM ARTICULOS WHERE Cod_Articulo='V32'")
        b.Sql("INSERT INTO ARTICULOS (Cod_Articulo, Nombre, CLASIF_MATANZA) VALUES ('V32', 'Canal 32', 'VAC32')")
        For Each t In {"MV_Clasificacion", "MV_ClasifGrasa", "MV_ClasificacionInterna", "MV_Precios", "MV_ClasifEdad"}
            b.Sql("DELETE FROM " & t & " WHERE Tipo='VAC32'")
        Next
        For Each s In {"MV_Clasificacion (Tipo, Codigo, Orden) VALUES ('VAC32', 'R', 1)", "MV_ClasifGrasa (Tipo, Codigo, Orden) VALUES ('VAC32', '3', 1)",
                       "MV_ClasificacionInterna (Tipo, Codigo, Nombre, Orden) VALUES ('VAC32', 'I1', 'Primera', 1)",
                       "MV_ClasificacionInterna (Tipo, Codigo, Nombre, Orden) VALUES ('VAC32', 'I2', 'Segunda', 2)",
                       "MV_Precios (Tipo, Clasificacion, Especial, PesoHasta, Precio, ClasifInterna) VALUES ('VAC32', 'R3', 0, 300, 4.5, 'I1')",
                       "MV_Precios (Tipo, Clasificacion, Especial, PesoHasta, Precio, ClasifInterna) VALUES ('VAC32', 'R3', 0, 9999, 4, 'I2')",
                       "MV_Precios (Tipo, Clasificacion, Especial, PesoHasta, Precio, ClasifInterna) VALUES ('VAC32', 'R3', 1, 9999, 5, 'I1')",
                       "MV_ClasifEdad (Tipo, Linea, Codigo, Nombre, MesesHasta, DiasHasta) VALUES ('VAC32', 1, 'A', 'Joven', 24, 730)",
                       "MV_ClasifEdad (Tipo, Linea, Codigo, Nombre, MesesHasta, DiasHasta) VALUES ('VAC32', 2, 'E', 'Adulto', 999, 99999)"}
            b.Sql("INSERT INTO " & s)
        Next
        b.Sql("UPDATE MV_PartidasLin SET FechaClasificacion='2000-01-01' WHERE FechaClasificacion IS NULL")
        Dim hoy = Today.ToString("yyyy-MM-dd")
        b.Sql("INSERT INTO MV_Partidas (Empresa, Delegacion, Fecha, CodTercero, Estado) VALUES ('EMP1', '01', '" & hoy & "', 'G32', 'E')")
        Dim id = b.Valor("SELECT MAX(Id) FROM MV_Partidas WHERE CodTercero='G32'")
        Dim orden = CInt("0" & b.Valor("SELECT MAX(OrdenMatanza) FROM MV_PartidasLin"))
        For i = 0 To meses.Length - 1
            b.Sql("INSERT INTO MV_PartidasLin (Id, Linea, Crotal, CodArticulo, Sexo, PaisOri, FechaNacimiento, MarcaPelo, NumeroPelo, PorcOreo, OrdenMatanza, FechaMatanza) VALUES (" &
                  id & ", " & i + 1 & ", 'ES32000000" & i + 1 & "', 'V32', 'M', 'ES', '" & Today.AddMonths(-meses(i)).AddDays(-3).ToString("yyyy-MM-dd") & "', 'P', '" & i + 1 & "', 2, " & orden + i + 1 & ", '" & hoy & "')")
        Next
        Return id
    End Function

    ' The lot leaves the line (state C), so other tests' animals come first again.
    Private Shared Sub Cerrar(b As Base027)
        b.Sql("UPDATE MV_Partidas SET Estado='C' WHERE CodTercero='G32'")
    End Sub

    Private Shared Function Textos(f As Form, ParamArray nombres() As String) As String
        Return String.Join("|", nombres.Select(Function(n) CStr(Base027.Ctl(f, n).Text)))
    End Function

    ' INICIAR:MATANZA:VACUNO:CLASIFICACION: the carcass weighed, its net after the 2 % shrink; R3
    ' gives the internal grade, its name and price of its weight band, and the amount; ESPECIAL
    ' another row; PRECIO ALZADO takes the amount and gives the price; Grabar keeps all, with the
    ' weights rebuilt, and the lot's graded count follows.
    <Fact>
    Public Sub Clasificacion_NetoTrasOreo_ClaseInternaYPrecio_PrecioAlzado_YGrabar()
        Using b As New Base027
            Try
                Dim id = Partida(b, 30, 50)
                Dim vista As New List(Of String)
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        Dim c = Function(n As String) DirectCast(Base027.Ctl(f, n), Control)
                        vista.Add(c("LAnimalesPartida").Text)
                        c("TPesoBruto").Text = "312.5"
                        c("TClasificacion").Text = "R3"
                        vista.Add(Textos(f, "LNetoConOreo", "CoClasificacionInterna", "LInfoClasificacion", "TPrecio", "TImporte"))
                        DirectCast(c("ChEspecial"), CheckBox).Checked = True
                        vista.Add(Textos(f, "CoClasificacionInterna", "LInfoClasificacion", "TPrecio", "TImporte"))
                        DirectCast(c("ChPrecioAlzado"), CheckBox).Checked = True
                        c("TImporte").Text = "1500"
                        vista.Add(c("TPrecio").Text & "|" & c("TPrecio").Enabled & "|" & c("TImporte").Enabled)
                        Base027.Clic(c("BGrabar"))
                        vista.Add(Textos(f, "LAnimalesPartida", "LCrotal"))
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Assert.True({"0/2", Format(306.25, b.ST.Core.FormatoPeso) & "|I2|Segunda|4|1225", "I1|Primera|5|" & 1531.25.ToString, 4.898.ToString & "|False|True", "1/2|ES320000002"}.SequenceEqual(vista),
                            String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("R3|I1|4.898|1500|1|0|306.25", b.Valor("SELECT Clasificacion || '|' || ClasifInterna || '|' || PrecioCompra || '|' || CAST(ImporteCompra AS INT) || '|' || EsPrecioAlzado || '|' || CAST(Tara AS INT) || '|' || PesoNetoConOreo FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1"))
            Finally
                Cerrar(b)
            End Try
        End Using
    End Sub

    ' The animal in view: its age from the birth date picks the age class and shows the red
    ' warning over 24 / over 48 months; the large-type data repeat ear tag and hair mark; TOTAL
    ' PARA HOY adds slaughtered and waiting; >> / << move by slaughter number; the underlined
    ' numbers open the lot and the animal's card; the incidences' list is copied.
    <Fact>
    Public Sub AnimalEnVista_EdadYAvisos_DatosAmpliados_MovimientosYFichas()
        Using b As New Base027
            Try
                Dim id = Partida(b, 30, 50, 12)
                b.Sql("INSERT INTO MV_Incidencias (Id, Linea, Incidencia, Descripcion) VALUES (" & id & ", 2, 'HIG', 'Hígado')")
                Dim vista As New List(Of String)
                Dim fichas = ""
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        Dim c = Function(n As String) DirectCast(Base027.Ctl(f, n), Control)
                        Dim animal = Sub() vista.Add(Textos(f, "LCrotal", "LEdadMeses", "CoEdad") & "|" & c("LMayor24").Visible & "|" & c("LMayor48").Visible)
                        animal()
                        vista.Add(Textos(f, "LCrotalAmpliado", "LPeloAmpliado") & "|" & (Val(Textos(f, "LSacrificados")) + Val(Textos(f, "TSL_PteSacrificio")) = Val(Textos(f, "TSL_TOTALHOY"))))
                        Base027.Clic(c("BSiguiente")) : animal()
                        Base027.Clic(c("BSiguiente")) : animal()
                        Base027.Clic(c("BAnterior")) : animal()
                        Clipboard.Clear()
                        Base027.Clic(Base027.Ctl(f, "TSB_IncCopiar"))
                        vista.Add(Clipboard.GetText().Contains("HIG" & vbTab & "Hígado").ToString)
                        b.Dialogos.Acciones("FMatVPartida") = Sub(p)
                                                                    fichas &= "partida " & CStr(Base027.Ctl(p, "z_Id"))
                                                                    p.Close()
                                                                End Sub
                        Base027.Clic(c("LId"))
                        b.Dialogos.Acciones("FMatVPartidaLinea") = Sub(l)
                                                                         fichas &= ", linea " & Textos(l, "TCrotal")
                                                                         l.Close()
                                                                     End Sub
                        Base027.Clic(c("LOrden"))
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Assert.True({"ES320000001|30|2-E|True|False", "ES320000001|P-1|True", "ES320000002|50|2-E|False|True", "ES320000003|12|1-A|False|False", "ES320000002|50|2-E|False|True", "True"}.SequenceEqual(vista),
                            String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("partida " & id & ", linea ES320000002", fichas)
            Finally
                Cerrar(b)
            End Try
        End Using
    End Sub

    ' Enter moves on through the grading's fields to Grabar; a click on a half's caption reads the
    ' scale into that half; a lump sum with no weight yet leaves the price (no division by 0); a
    ' grade with no price row leaves the price typed; Grabar keeps the forced internal grade.
    <Fact>
    Public Sub Teclado_Medias_PrecioSinPeso_YClaseForzada()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 151.5")
            Try
                Dim id = Partida(b, 30)
                Dim vista As New List(Of String)
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        Dim c = Function(n As String) DirectCast(Base027.Ctl(f, n), Control)
                        f.ActiveControl = c("TClasificacion")
                        Dim pasos As New List(Of String)
                        For i = 1 To 4
                            Dim ctl = f.ActiveControl
                            Base027.Llamar(f, "TClasificacion_KeyDown", ctl, New KeyEventArgs(Keys.Enter))
                            pasos.Add(f.ActiveControl.Name)
                        Next
                        vista.Add(String.Join(",", pasos))
                        Base027.Clic(c("LMedia1"))
                        vista.Add(Val(c("TBruto1").Text).ToString)
                        DirectCast(c("ChPrecioAlzado"), CheckBox).Checked = True
                        c("TPrecio").Text = "3" : c("TImporte").Text = "900"
                        vista.Add(c("TPrecio").Text)
                        DirectCast(c("ChPrecioAlzado"), CheckBox).Checked = False
                        c("TClasificacion").Text = "R2" : c("TPesoBruto").Text = "250"
                        vista.Add(Textos(f, "TPrecio", "TImporte", "CoClasificacionInterna"))
                        Dim forzada = DirectCast(c("CoClasificacionInternaForzada"), ComboBox)
                        forzada.SelectedIndex = forzada.Items.IndexOf("I2")
                        Base027.Clic(c("BGrabar"))
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Assert.True({"ChPrecioAlzado,TPrecio,CoClasificacionInternaForzada,BGrabar", "151.5", "3", "3|" & 735.0.ToString & "|"}.SequenceEqual(vista),
                            String.Join(" / ", vista) & " // " & String.Join(" / ", b.Dialogos.Vistos))
                Assert.Equal("R2|I2", b.Valor("SELECT Clasificacion || '|' || ClasifInterna FROM MV_PartidasLin WHERE Id=" & id & " AND Linea=1"))
            Finally
                Base027.Parar(bascula)
                Cerrar(b)
            End Try
        End Using
    End Sub

    ' With the scale's timer on (MatVClasifMsBascula), a carcass weighed in halves is saved with the
    ' halves' summed gross and tare, and the next one, whole, with the scale's weight.
    <Fact>
    Public Sub TemporizadorDeBascula_MediasCanalesGrabanSuSuma_YLaEnteraElPesoDeLaBascula()
        Using b As New Base027
            Dim bascula = Base027.StandIn("BasculaTcp", "5031 148.6")
            Try
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='MatVClasifMsBascula'")
                b.Sql("INSERT INTO TB_CONFIG (Parametro, Valor, Perfil, Usuario, Puesto) VALUES ('MatVClasifMsBascula', '1000', '*', '*', '*')")
                b.ST.Core.IniciarParametros = True
                Dim id = Partida(b, 30, 50)
                b.Dialogos.Acciones("FMatVClasificacion") =
                    Sub(f)
                        Dim c = Function(n As String) DirectCast(Base027.Ctl(f, n), Control)
                        DirectCast(c("ChMediasCanales"), CheckBox).Checked = True
                        c("TBruto1").Text = "150" : c("CoTara1").Text = "1"
                        c("TBruto2").Text = "149" : c("CoTara2").Text = "2"
                        For Each medias In {True, False}
                            DirectCast(c("ChMediasCanales"), CheckBox).Checked = medias
                            Base027.Pausa(1500)
                            c("TClasificacion").Text = "R3"
                            Base027.Clic(c("BGrabar"))
                        Next
                        f.Close()
                    End Sub
                StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                Assert.Equal("299.0|3.0;148.6", b.Valor("SELECT GROUP_CONCAT(PesoBruto || CASE Linea WHEN 1 THEN '|' || Tara ELSE '' END, ';') FROM (SELECT * FROM MV_PartidasLin WHERE Id=" & id & " ORDER BY Linea)"))
            Finally
                b.Sql("DELETE FROM TB_CONFIG WHERE Parametro='MatVClasifMsBascula'")
                b.ST.Core.IniciarParametros = True
                Base027.Parar(bascula)
                Cerrar(b)
            End Try
        End Using
    End Sub

End Class
