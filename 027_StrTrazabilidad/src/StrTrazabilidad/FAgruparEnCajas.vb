' Groups scanned reception elements into one box and prints the box label. Each ID entered in TId
' is read from ELEM_RECEPCION and appended to LAgrupa with its net weight. The form keeps a
' running net total, per-article rows in LVArt and a set of labels showing values shared by every
' element, or "--" once they differ. ComprobarGrupo matches LVArt against the article groups in
' TbArtGruposElem. Closing the group takes a new SSCC, writes it as CODCAJA on every listed
' element, prints a label from either a placeholder template or SacarEtiquetaAgrupacion, and then
' clears the form state through BorrarLista.
Imports SW.Util
Imports SW.__DB
Imports SL.__DB
Imports SL.Datos
Imports SW.Archivo
Imports SW.__Mensaje
Imports SW.Form.__Eventos
Imports NorsaNia.__Maestro
Imports StrExtensiones.Extensiones

Namespace StrTrazabilidad
''' <summary>
''' The labels LArticulo_0, LAnimal, LCrotal, LPaisOrigen, LPaisCrianza, LNrsMat, LLote,
''' LFechaMatanza and LFamilia act as accumulators. An empty label means no element has been added
''' yet. A value means every element so far shares it, and "--" means the elements differ.
''' BorrarLista resets them all to empty for the next box.
''' </summary>
Public Class FAgruparEnCajas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in FAgruparEnCajas_Load for the Agrupacion_caja label type. BCerrarAgrupacion_Click
    ''' reads its FormatoEti template, so it must exist before a group is closed.
    ''' </summary>
    Private _panelEtiquetado As CalriRia.__Core.__Utilidades.__Etiquetado.__PanelEtiquetado
    ''' <summary>
    ''' Read once at load from the EtiGrAgruparArtic configuration parameter, where any nonzero
    ''' value means True. When True, RellenaLVArt adds an element's net weight to an existing LVArt
    ''' row with the same article instead of adding a new row.
    ''' </summary>
    Private EtiGrAgruparArtic As Boolean

    Private Sub BBorrarLista_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles BBorrarLista.Click
        BorrarLista()
    End Sub

    ''' <summary>
    ''' Cerrar la agrupación 
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub BCerrarAgrupacion_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles BCerrarAgrupacion.Click
        Try

            ' The button is disabled at the start so a second click cannot run the process twice.
            ' Only the cancel path below and TId_TextChanged enable it again.
            BCerrarAgrupacion.Enabled = False

            Dim LCodigo_0 As String
            Dim LCodigoArt As String
            Dim Cod As String
            Dim Nombre As String
            Dim Neto As String
            Dim i As Integer
            Dim NPiezas As Integer
            Dim J As Integer
            Dim Codigos(9) As String
            Dim LComentario As String
            Dim LArticulo As String
            Dim Fecha As String
            Dim R_LArticuloAgrupacion As String


            If LAgrupa.Items.Count = 0 Then
                DarMensaje("NADA QUE AGRUPAR")
                Return
            End If

            ' LDif holds the scale net weight minus the summed element weights (see ColocaDif).
            ' For example, scale 10.00 and elements 8.20 give 1.80, which is above 1.5, so the
            ' user is asked. Answering No continues with the close anyway.
            If Math.Abs(LDif.Text.A_Double) > 1.5 Then
                If MsgBox("Producto mal escaneados. ¿Cancelo la operación?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    BCerrarAgrupacion.Enabled = True
                    Exit Sub
                End If
            End If


            ' A new SSCC becomes the box code. If it comes back empty, nothing below runs: no rows
            ' are updated, no label is printed and the list is kept.
            LCodigo_0 =
                _ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(True, "")

            If LCodigo_0 <> "" Then
                ' Each LAgrupa entry holds the element ID followed by its padded net weight. The
                ' same VCad reduction is used for the duplicate check in TId_KeyDown, so both
                ' places compare and update with the same key form.
                For i = 0 To LAgrupa.Items.Count - 1
                    Cod = LAgrupa.Items(i).ToString
                    Cod = VCad(Cod, "")
                    R_LArticuloAgrupacion = TArticuloAgrupacion.Text
                    Dim SqlUpdate As String = "UPDATE ELEM_RECEPCION SET CODCAJA=" & _Sesion.Db.SQL.PonComillas(LCodigo_0)
                    ' CodArticuloCaja is written only when an article was chosen in
                    ' TArticuloAgrupacion. Otherwise the existing column value is left untouched.
                    If R_LArticuloAgrupacion <> "" Then SqlUpdate &= ",CodArticuloCaja=" & _Sesion.Db.SQL.PonComillas(R_LArticuloAgrupacion)
                    SqlUpdate &= " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Cod)
                    ' The affected-row count is tested as a Boolean, so any nonzero count adds one
                    ' piece. A zero count reports the ID and keeps going with the remaining
                    ' elements, which were already committed one by one.
                    Dim LResultado As Integer = _Sesion.Db.EjecutarSql(SqlUpdate, False)

                    If LResultado Then
                        NPiezas += 1
                    Else

                        MsgBox("Error grabando " & Cod & vbCrLf & LResultado.ToString & " registros afectados")

                    End If
                Next


                Dim FormatoEtiqueta As String

                ' In the template path, placeholders are numbered by LVArt row starting at 01:
                ' {GRUP_CODnn}, {GRUP_NOMBREnn}, {GRUP_IDIOjnn} for j from 2 to 9, and
                ' {GRUP_NETOnn}.
                FormatoEtiqueta = _panelEtiquetado.FormatoEti
                If ChOld.Checked Then

                    If LArticulo_0.Text <> "--" Then
                        LArticulo = LArticulo_0.Text
                    End If

                    If LGrupo.Text <> "" Then LArticulo = LGrupo.Text


                    ' The date is taken from TFecha if it is valid, then from LFecha (the earliest
                    ' element date), and otherwise the current core date.
                    If IsDate(TFecha.Text) Then
                        Fecha = TFecha.Text
                    ElseIf IsDate(LFecha.Text) Then
                        Fecha = LFecha.Text
                    Else
                        Fecha = Format(_ST.Core.Fecha, "d")
                    End If
                    LFecha.Text = ""

                    i = 0
                    ' The loop walks the rows 1, 2, 3 and so on, and stops at the first row number
                    ' that has no placeholder in the template. For example, with two LVArt rows
                    ' and slots 01 to 03, rows 01 and 02 are filled, 03 is blanked because it lies
                    ' past the list, and 04 ends the loop. Slots after a gap in the numbering are
                    ' never reached.
                    Do
                        i += 1
                        Dim DEtiquetaArt As Boolean = False
                        If i <= LVArt.Items.Count Then
                            LCodigoArt = LVArt.Items(i - 1).Text
                            Nombre = LVArt.Items(i - 1).SubItems(1).Text
                            Neto = LVArt.Items(i - 1).SubItems(2).Text
                        Else
                            LCodigoArt = ""
                            Nombre = ""
                            Neto = ""
                        End If

                        LComentario = "{GRUP_COD" & Format(i, "00") & "}"

                        If InStr(FormatoEtiqueta, LComentario) > 0 Then
                            FormatoEtiqueta = FormatoEtiqueta.Replace(LComentario, LCodigoArt)
                            DEtiquetaArt = True
                        End If


                        LComentario = "{GRUP_NOMBRE" & Format(i, "00") & "}"
                        If InStr(FormatoEtiqueta, LComentario) > 0 Then
                            FormatoEtiqueta = FormatoEtiqueta.Replace(LComentario, Nombre)
                            DEtiquetaArt = True
                        End If

                        ' This test matches only the language slots of the current row. Rows
                        ' past the end of LVArt blank their language slots.
                        LComentario = "{GRUP_IDIO"
                        Dim LHayIdio As Boolean = False
                        For J = 2 To 9
                            If InStr(FormatoEtiqueta, LComentario & CStr(J) & Format(i, "00") & "}") > 0 Then LHayIdio = True
                        Next J
                        If LHayIdio Then
                            DEtiquetaArt = True
                            ' The field list becomes "IDIOMA_2,IDIOMA_3,…,IDIOMA_9", which is
                            ' eight fields. Result index J-2 therefore maps back to language slot
                            ' J.
                            Dim LCampos = ""
                            For J = 2 To 9
                                If J > 2 Then LCampos &= ","
                                LCampos &= "IDIOMA_" & J.ToString
                            Next
                            Dim LValorCampos() As Object = StrT.Datos.Articulos.DimeValorCampos(LCodigoArt,
                                                                                                LCampos)
                            If Not LValorCampos Is Nothing Then
                                For J = 2 To 9
                                    Codigos(J) = LValorCampos(J - 2).ToString
                                    LComentario = "{GRUP_IDIO" & CStr(J) & Format(i, "00") & "}"
                                    FormatoEtiqueta = FormatoEtiqueta.Replace(LComentario, Codigos(J))
                                Next J
                            Else
                                For J = 2 To 9
                                    LComentario = "{GRUP_IDIO" & CStr(J) & Format(i, "00") & "}"
                                    FormatoEtiqueta = FormatoEtiqueta.Replace(LComentario, "")
                                Next J
                            End If
                        End If

                        LComentario = "{GRUP_NETO" & Format(i, "00") & "}"
                        If InStr(FormatoEtiqueta, LComentario) > 0 Then
                            FormatoEtiqueta = FormatoEtiqueta.Replace(LComentario, Neto)
                            DEtiquetaArt = True
                        End If

                        If Not DEtiquetaArt Then Exit Do


                    Loop
                    ' The template is printed only after all rows have been substituted.
                    _ST.Core.Utilidades.Etiquetado.ImprimeEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja, FormatoEtiqueta)
                Else
                    Dim NombreEtiqueta As String = ""
                    Dim CodEtiqueta As String

                    ' In the non-template path, the label definition is the code selected in
                    ' CoEtiqueta, and the label is built from the new box code.
                    CodEtiqueta = SW.Form.Control.Combo.CodigoSeleccionado(CoEtiqueta, NombreEtiqueta)
                    If CodEtiqueta = "" Then DarMensaje("Etiqueta")


                    _ST.Core.Empresa.ProduccionAgrupaciones.SacarEtiquetaAgrupacion(LCodigo_0,
                                                                                    "", ChEtiDatosProcesados.Checked,
                                                                                    "", CodEtiqueta, True, "", 0)
                End If
                DarMensaje(NPiezas & " piezas")

                ' Both lists are cleared so the next box starts from an empty state. BorrarLista
                ' also resets the accumulator labels and the net total.
                LVArt.Items.Clear()
                BorrarLista()
            End If


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' These shortcuts only fire while a child control has focus if the form's KeyPreview is on. F5
    ''' and F6 call the same handlers as the buttons, and exceptions here are ignored.
    ''' </summary>
    Private Sub FAgruparEnCajas_KeyDown(eventSender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F1
                    Dim R_Fecha As String = TFecha.Text
                    If MostrarCalendario(R_Fecha) Then TFecha.Text = R_Fecha
                Case System.Windows.Forms.Keys.F2
                    TId.Focus()
                Case System.Windows.Forms.Keys.F3
                    CoTara.Focus()
                Case System.Windows.Forms.Keys.F4
                    TPesoTotal.Focus()
                Case System.Windows.Forms.Keys.F5
                    BCerrarAgrupacion_Click(Nothing, Nothing)
                Case System.Windows.Forms.Keys.F6
                    BBorrarLista_Click(Nothing, Nothing)
                Case System.Windows.Forms.Keys.F11
                    TSB_Cerrar_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Startup wiring: the scale is bound to its weight controls, the label panel is bound to its
    ''' combos, and the article-merge option is read. All of this must finish before any element is
    ''' scanned or a group is closed.
    ''' </summary>
    Private Sub FAgruparEnCajas_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Try

            ColocarEventosSeleccionarF12(TArticuloAgrupacion)
            ' The processed-data label option is shown only when processed elements exist.
            ChEtiDatosProcesados.Visible = _ST.Core.Empresa.ProduccionElementos.ElementosProcesados.ExistenElementosProcesados()

            _ST.Core.Utilidades.Basculas.CargarBasculaActual(CoBasculas,
                                                             CoTara,
                                                             TPesoTotal,
                                                             LPesoNeto,
                                                             TUd,
                                                             TimerPeso,
                                                             LBruto,
                                                             LPesoRecibido,
                                                             LTara)

            _panelEtiquetado = New CalriRia.__Core.__Utilidades.__Etiquetado.__PanelEtiquetado(_ST.Core,
                                                                                                   CoEtiqueta,
                                                                                                   LEtiqueta,
                                                                                                   BVerEtiqueta,
                                                                                                   CoEtiquetadora,
                                                                                                   LKJ,
                                                                                                   CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_caja)

            EtiGrAgruparArtic = _ST.Core.ParametroConfiguracion("EtiGrAgruparArtic").A_Integer <> 0


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills LArticulo_1 with the description of the group found by ComprobarGrupo. An empty group
    ''' code or a missing row leaves the label as it is.
    ''' </summary>
    Private Sub LGrupo_Change()
        Try

            If LGrupo.Text <> "" Then
                Dim LSql As String = "SELECT DESCRIPCION FROM TbArtGrupos WHERE GRUPO=" & _Sesion.Db.SQL.PonComillas(LGrupo.Text)
                Dim LValoresDB() As Object = _Sesion.Db.DimeValorCampos(LSql)
                If Not LValoresDB Is Nothing Then LArticulo_1.Text = LValoresDB(0).ToString
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Any change to the summed element weight or to the scale net weight recomputes LDif, which
    ''' BCerrarAgrupacion_Click checks against 1.5.
    ''' </summary>
    Private Sub LNetoElem_Change()

        ColocaDif()
    End Sub

    Private Sub LPesoNeto_Change()

        ColocaDif()
    End Sub

    Private Sub TFecha_Enter(eventSender As System.Object, eventArgs As System.EventArgs)
        Try

            TFecha.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving TFecha with text that is not a valid date shows a message and sends focus back, so
    ''' an invalid date is not kept silently.
    ''' </summary>
    Private Sub TFecha_Leave(eventSender As System.Object, eventArgs As System.EventArgs)
        Try

            If Not IsDate(TFecha.Text) Then
                MsgBox("Fecha incorrecta")
                TFecha.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TId_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles TId.Enter
        TId.SelectAll()
    End Sub

    ''' <summary>
    ''' Only the Return key is acted on. It validates the ID, loads the element, checks that its
    ''' state is consistent, and folds its values into the accumulators and lists.
    ''' </summary>
    Private Sub TId_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Return

                    Dim LId As String
                    Dim R_NetoElem As Double
                    Dim LCodigoArt As String
                    Dim LCodigo As String
                    Dim LOrden As Integer
                    Dim R_Crotal As String
                    Dim LFMatanza As String
                    Dim R_Lote As Integer
                    Dim R_PaisOrigen As String
                    Dim R_PaisCrianza As String
                    Dim R_NrsMat As String
                    Dim BEstado As String
                    Dim FechaAnterior As Date
                    Dim Fecha As Date
                    Dim Familia As String

                    LId = TId.Text

                    ' An ID that is already in LAgrupa is rejected and the entry box is cleared,
                    ' so each element is counted and updated only once.
                    For i As Integer = 0 To LAgrupa.Items.Count - 1
                        LCodigo = LAgrupa.Items(i).ToString
                        LCodigo = VCad(LCodigo, "")
                        If LId = LCodigo Then
                            DarMensaje("Repetido")
                            TId.Text = ""
                            Return
                        End If
                    Next

                    If LId <> "" Then
                        Dim Sql As String = "SELECT TARA,PESO_BRUTO,COD_ARTICULO,N_ANIMAL,CROTAL,FECHA_MATANZA,LOTE,PAIS_ORIGEN," & "PAIS_CRIANZA,NRS_MATADERO,FECHA FROM " & _ST.Core.Empresa.TablaPT & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(LId)

                        Sql = "SELECT TARA,PESO_BRUTO,COD_ARTICULO,ORDEN,CROTAL,FECHA_MATANZA,LOTE,PAIS_ORIGEN," & "PAIS_CRIANZA,NRS_MATADERO,FECHA,Estado FROM ELEM_RECEPCION" & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(LId)

                        ' Result columns: 0 TARA, 1 PESO_BRUTO, 2 COD_ARTICULO, 3 ORDEN, 4 CROTAL,
                        ' 5 FECHA_MATANZA, 6 LOTE, 7 PAIS_ORIGEN, 8 PAIS_CRIANZA, 9 NRS_MATADERO,
                        ' 10 FECHA, 11 Estado. A Nothing result means no element has that ID.
                        Dim LValores() As Object = _Sesion.Db.DimeValorCampos(Sql)
                        If LValores Is Nothing Then
                            DarMensaje("No encontrado")
                            TId.SelectAll()
                            Return
                        Else
                            ' The first element fixes LEstado, and every later element must have
                            ' the same state, compared in upper case. A mismatch rejects the
                            ' element before anything is added to the lists or totals.
                            BEstado = LValores(11).ToString.ToUpper
                            If LEstado.Text = "" Then
                                LEstado.Text = BEstado
                            Else
                                If LEstado.Text = BEstado Then
                                Else
                                    _ST.Core.Utilidades.W_Ko("HA CAMBIADO EL ESTADO FRESCO/CONGELADO DENTRO DE " & "LA MISMA AGRUPACIÓN " & LId, 0, False)
                                    TId.SelectAll()
                                    Exit Sub
                                End If
                            End If

                            LCodigoArt = LValores(2).ToString

                            ' The net weight is gross minus tare. For example, 12.40 gross and
                            ' 0.40 tare give 12.00, which is added both to the LAgrupa entry and
                            ' to the running total in LNetoElem.
                            R_NetoElem = _Sesion.Db.A_Double(LValores(1)) - _Sesion.Db.A_Double(LValores(0))
                            LAgrupa.Items.Add(LId & "  " & Format(R_NetoElem, _ST.Core.FormatoPeso).STR_PonEspacios(10, True, False))
                            LNetoElem.Text = Format(LNetoElem.Text.A_Double + R_NetoElem, _ST.Core.FormatoPeso)

                            LOrden = _Sesion.Db.A_Integer(LValores(3))
                            R_Crotal = LValores(4).ToString
                            If IsDate(LValores(5)) Then
                                LFMatanza = Format(CDate(LValores(5)), "d")
                            Else
                                LFMatanza = "---"
                            End If
                            R_Lote = _Sesion.Db.A_Integer(LValores(6))
                            R_PaisOrigen = LValores(7).ToString
                            R_PaisCrianza = LValores(8).ToString
                            R_NrsMat = LValores(9).ToString
                            ' If FECHA is not a date, Fecha keeps its default value in year 1. The
                            ' Year > 1900 test below ignores that value.
                            If IsDate(LValores(10)) Then Fecha = CDate(LValores(10))

                            ' LFecha keeps the earliest element date. When it is still empty, the
                            ' comparison is against the current core date. For example, if today
                            ' is the 10th, an element dated the 8th sets LFecha to the 8th, and a
                            ' later element dated the 9th leaves it unchanged.
                            If IsDate(LFecha.Text) Then
                                FechaAnterior = CDate(LFecha.Text)
                            Else
                                FechaAnterior = _ST.Core.Fecha
                            End If
                            If Fecha < FechaAnterior And Fecha.Year > 1900 Then _
                                LFecha.Text = Format(Fecha, "d")


                            ' Same-article accumulation: an empty label takes the code, name and
                            ' family, and a different code turns the article into "--" and clears
                            ' the name. The family is tracked separately, so mixed articles from
                            ' one family still show that family, while a second family sets it to
                            ' "--".
                            Select Case LArticulo_0.Text
                                Case LCodigoArt

                                Case ""
                                    LArticulo_0.Text = LCodigoArt

                                    LArticulo_1.Text = _ST.Core.Empresa.Articulos.DimeNombre(LCodigoArt)
                                    Familia = _ST.Core.Empresa.Articulos.ValorCampo(LCodigoArt, "Familia", False).ToString
                                    LFamilia.Text = Familia

                                Case "--"
                                    Familia = _ST.Core.Empresa.Articulos.ValorCampo(LCodigoArt, "Familia", False).ToString
                                    If Familia <> LFamilia.Text Then LFamilia.Text = "--"
                                Case Else
                                    Familia = _ST.Core.Empresa.Articulos.ValorCampo(LCodigoArt, "Familia", False).ToString
                                    If Familia <> LFamilia.Text Then LFamilia.Text = "--"
                                    LArticulo_1.Text = ""
                                    LArticulo_0.Text = "--"
                            End Select

                            ' The remaining fields follow the same rule: empty takes the value, an
                            ' equal value keeps it, "--" stays, and any other value becomes "--".
                            ' For example, crotal values X, X, Y leave the label at "--".
                            Select Case LAnimal.Text
                                Case "--"
                                Case ""
                                    LAnimal.Text = Format(LOrden)
                                Case Format(LOrden)
                                Case Else
                                    LAnimal.Text = "--"
                            End Select
                            Select Case LCrotal.Text
                                Case R_Crotal
                                Case ""
                                    LCrotal.Text = R_Crotal
                                Case "--"
                                Case Else
                                    LCrotal.Text = "--"
                            End Select

                            Select Case LPaisOrigen.Text

                                Case R_PaisOrigen

                                Case ""
                                    LPaisOrigen.Text = R_PaisOrigen
                                Case "--"
                                Case Else
                                    LPaisOrigen.Text = "--"
                            End Select

                            Select Case LPaisCrianza.Text
                                Case R_PaisCrianza
                                Case ""
                                    LPaisCrianza.Text = R_PaisCrianza
                                Case "--"
                                Case Else
                                    LPaisCrianza.Text = "--"
                            End Select

                            Select Case LNrsMat.Text
                                Case R_NrsMat
                                Case ""
                                    LNrsMat.Text = R_NrsMat
                                Case "--"
                                Case Else
                                    LNrsMat.Text = "--"
                            End Select


                            Select Case LLote.Text
                                Case "--"
                                Case ""
                                    LLote.Text = Format(R_Lote)
                                Case CStr(R_Lote)
                                Case Else
                                    LLote.Text = "--"
                            End Select
                            Select Case LFechaMatanza.Text
                                Case LFMatanza
                                Case ""
                                    LFechaMatanza.Text = LFMatanza
                                Case "--"
                                Case Else
                                    LFechaMatanza.Text = "--"
                            End Select

                            TId.Text = ""

                            ' The article name is looked up and passed to RellenaLVArt. Group
                            ' detection then runs on the updated LVArt.
                            LCodigo = _ST.Core.Empresa.Articulos.DimeNombre(LCodigoArt)
                            RellenaLVArt(LCodigoArt, LCodigo, R_NetoElem)

                            ComprobarGrupo()
                            TId.Focus()
                        End If

                    End If
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the scale net weight minus the summed element net weight. For example, 10.00 minus
    ''' 9.20 gives 0.80. It returns True only when the subtraction and formatting succeed, and
    ''' errors are ignored.
    ''' </summary>
    Private Function ColocaDif() As Boolean
        Try

            Dim LPesoDif As Double

            LPesoDif = LPesoNeto.Text.A_Double - LNetoElem.Text.A_Double
            LDif.Text = Format(LPesoDif, _ST.Core.FormatoPeso)
            ColocaDif = True
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Resets every accumulator label to empty so the next scanned element starts a fresh box. The
    ''' scale fields and LDif are left as they are.
    ''' </summary>
    Private Function BorrarLista() As Boolean
        Try

            LFecha.Text = ""
            LAgrupa.Items.Clear()
            LArticulo_0.Text = ""
            LArticulo_1.Text = ""
            LGrupo.Text = ""
            LCrotal.Text = ""
            LAnimal.Text = ""
            LLote.Text = ""
            LPaisOrigen.Text = ""
            LPaisCrianza.Text = ""
            LNrsMat.Text = ""
            LFamilia.Text = ""
            LEstado.Text = ""
            LFechaMatanza.Text = ""
            LNetoElem.Text = ""
            LVArt.Items.Clear()

            TId.Focus()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Rellenar el literal de Codigo-Nombre que queda fuera de la lista
    ''' Ahora incrementamos la fila si el artículo es repetido
    ''' </summary>
    Private Function RellenaLVArt(ByRef Codigo As String, ByRef Nombre As String, ByRef Neto As Double) As Boolean
        Try
            ' Compruebo sin un item ya existe y en ese caso solo incremento las cantidades
            If EtiGrAgruparArtic Then
                For i As Integer = 0 To LVArt.Items.Count - 1
                    Dim LCodLVArt As ListViewItem = LVArt.Items(i)
                    If LCodLVArt.Text = Codigo Then
                        If LVArt.Items(i).SubItems.Count > 2 Then
                            LVArt.Items(i).SubItems(2).Text =
                                Format(LCodLVArt.SubItems(2).Text.A_Double + Neto, _ST.Core.FormatoPeso)
                        Else
                            LVArt.Items(i).SubItems.Insert(2,
                                                           New ListViewItem.ListViewSubItem(
                                                               Nothing,
                                                               Format(LCodLVArt.SubItems(2).Text.A_Double + Neto,
                                                                      _ST.Core.FormatoPeso)))
                        End If
                        Return True
                    End If
                    LCodLVArt = Nothing
                Next
            End If
            Dim lvc As New ListViewItem
            lvc.Text = Codigo
            ' A new ListViewItem has a single subitem holding its Text, so the name and weight
            ' subitems are inserted at positions 1 and 2.
            If lvc.SubItems.Count > 1 Then
                lvc.SubItems(1).Text = Nombre
            Else
                lvc.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, Nombre))
            End If

            If lvc.SubItems.Count > 2 Then
                lvc.SubItems(2).Text = Format(Neto, _ST.Core.FormatoPeso)
            Else
                lvc.SubItems.Insert(2, New ListViewItem.ListViewSubItem(Nothing, Format(Neto, _ST.Core.FormatoPeso)))
            End If
            LVArt.Items.Add(lvc)
            Return True

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Consiste en ir leyendo los grupos del inventario y hacer comprobaciones sobre si los articulos
    ''' del grupo le falta una o varias unidades menos a todos los articulos del grupo
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ComprobarGrupo() As String
        Try

            ' These static locals keep the group table for the life of this form instance. The
            ' table is read only on the first call, so later edits to TbArtGruposElem are not seen
            ' until the form is opened again.
            Static LReferenciasElemGrupos() As String
            Static LGruposArt() As String
            Static ArtCargados As Boolean
            Static MaxResulGrupo As Integer
            Dim LItemOk As Boolean
            Dim j As Integer
            Dim Mierror As Boolean
            Dim SqlGrupo As String
            Dim SGrupo As String
            Dim DtbGrElem As DataTable
            Dim DstGrElem As DataSet
            Dim DrwGrElem As DataRow
            If ArtCargados = False Then
                SqlGrupo = "SELECT GRUPO,COD_ARTICULO FROM TbArtGruposElem " & "ORDER BY GRUPO,COD_ARTICULO"
                DtbGrElem = _Sesion.Db.DataTable(SqlGrupo, DstGrElem, "Table", False)
                If DtbGrElem Is Nothing OrElse DtbGrElem.Rows.Count = 0 Then
                Else
                    ' The arrays are 1-based: MaxResulGrupo is incremented before each ReDim, so
                    ' index 0 stays unused. Ordering by GRUPO keeps each group's members next to
                    ' each other.
                    For Each DrwGrElem In DtbGrElem.Rows
                        MaxResulGrupo += 1
                        ReDim Preserve LReferenciasElemGrupos(MaxResulGrupo)
                        ReDim Preserve LGruposArt(MaxResulGrupo)
                        LReferenciasElemGrupos(MaxResulGrupo) = DrwGrElem(0).ToString
                        LGruposArt(MaxResulGrupo) = DrwGrElem(1).ToString
                    Next
                End If
                ArtCargados = True
            End If
            SGrupo = ""
            Dim R_Grupo = ""
            ' For each group, j counts members found in LVArt and Mierror marks a missing one.
            ' When the group code changes, a previous group with no miss and at least one member
            ' is returned. For example, if G1 needs A and B but LVArt has only A, G1 fails; then
            ' G2, which needs only A, is returned.
            For i As Integer = 1 To MaxResulGrupo

                R_Grupo = LReferenciasElemGrupos(i)
                If R_Grupo <> SGrupo Then
                    If (Not Mierror) And j > 0 Then
                        LGrupo.Text = SGrupo
                        Return SGrupo
                    Else
                        j = 0
                        Mierror = False
                    End If
                End If
                If Not Mierror Then
                    LItemOk = False
                    For nItem As Integer = 0 To LVArt.Items.Count - 1
                        Dim LCodLVArt As ListViewItem = LVArt.Items(nItem)
                        If LCodLVArt.Text = LGruposArt(i) Then
                            LItemOk = True
                            Exit For
                        End If
                        LCodLVArt = Nothing
                    Next

                    If LItemOk Then
                        j += 1
                    Else
                        Mierror = True
                    End If
                End If
                SGrupo = R_Grupo
            Next
            ' The last group has no following change of code, so it is checked after the loop.
            ' With an empty table, j stays 0 and the result is "".
            If (Not Mierror) And j > 0 Then
                LGrupo.Text = R_Grupo
                Return R_Grupo

            End If

            Return ""
        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Private Sub TSB_Cerrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub LLote_Click(sender As System.Object, e As System.EventArgs) Handles LLote.Click

    End Sub

    ''' <summary>
    ''' Typing in TId re-enables the close button that BCerrarAgrupacion_Click disables.
    ''' </summary>
    Private Sub TId_TextChanged(sender As Object, e As System.EventArgs) Handles TId.TextChanged
        Try

            BCerrarAgrupacion.Enabled = True

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChCoBasculas_CheckedChanged(sender As Object, e As EventArgs) Handles ChCoBasculas.CheckedChanged
        CoBasculas.Enabled = ChCoBasculas.Checked
    End Sub

    ''' <summary>
    ''' The chosen article code stays in TArticuloAgrupacion and is written as CodArticuloCaja for
    ''' every element when the group is closed.
    ''' </summary>
    Private Sub BArticuloAgrupacion_Click(sender As Object, e As EventArgs) Handles BArticuloAgrupacion.Click
        Dim Nombre As String = ""
        StrT.Datos.Articulos.Seleccionar(TArticuloAgrupacion, False, "", Nombre, False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
        LArticuloAgrupacion.Text = Nombre

    End Sub
End Class
End Namespace
