' Edits the properties of one report object, held as a row of ZI_OBJETOS and identified by the
' report condition, the section and the object number that the constructor receives. On load, the
' combo lists are filled and, for a positive object number, RellenarPropiedades reads the row,
' fills the controls and shows or hides them according to the object type; saved form state is
' restored afterwards. Accepting, by button or F3, runs GrabarDatos, which writes every control
' back in a single UPDATE and closes with OK only when that succeeds. Closing calls Guardar with
' the same key choice that Load passes to Recuperar.
Imports SW.Form.__Eventos
Imports SW.Form.Posicion
Imports SL.__DB.SQL
Imports StrExtensiones.Extensiones
Imports st = SW.Util

Public Class FObjetoPropiedades
  Private _Informe As __Informe
  ''' <summary>
  ''' Selects the load behaviour: 0 disables Accept, -1 and other non-positive values leave the
  ''' designer defaults, and a positive number loads the stored row.
  ''' </summary>
  Private _Objeto As Integer
  Private _Seccion As Integer
  ''' <summary>
  ''' Set by the type switch in RellenarPropiedades and read by ChAjustar_CheckedChanged to decide
  ''' whether the multiline option may be shown.
  ''' </summary>
  Private _EsTexto As Boolean
  ''' <summary>
  ''' Uses the "ML" key when the value box is multiline, so the multiline and single-line variants
  ''' of the form keep separate saved state; any error here is ignored so closing never fails.
  ''' </summary>
  Private Sub FObjetoPropiedades_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    Try
      If TValor.Multiline Then
        Guardar(Me, "ML")
      Else
        Guardar(Me)
      End If
    Catch ex As Exception
    End Try
  End Sub
  Private Sub FObjetoPropiedades_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    Try
      Select Case e.KeyCode
        ' F3 runs the same path as the Accept button.
        Case Keys.F3
          PulsarAceptar()
      End Select
    Catch ex As Exception
    End Try
  End Sub
  Private Sub FObjetoPropiedades_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      SW.Form.__Eventos.ColocarEventosSeleccionarF12(TEstilo)

      ' Default format suggestions; RellenarPropiedades clears and replaces this list for frame,
      ' barcode, page and image objects.
      CoFormato.Items.Add("#,###,###,##0.00")
      CoFormato.Items.Add("#,###,###,##0.00##")

      CoFormato.Items.Add("dd/MM/yyyy")
      CoFormato.Items.Add("dd/MMMM/yyyy")

      CoFormato.Items.Add("{CIFRA}2-euros-centimos-###-###")

      CoFormato.Items.Add("EAN13")
      CoFormato.Items.Add("EAN8")

      CoVariable.Items.Add("N1")
      CoVariable.Items.Add("+N1")
      CoVariable.Items.Add("N2")
      CoVariable.Items.Add("+N2")
      ' RellenarPropiedades must run before the Multiline test below, because it switches TValor
      ' to multiline for "S" and "T" objects and that decides which saved state is restored.
      Select Case _Objeto
        Case 0
          BAceptar.Enabled = False
        Case -1
        Case Is > 0
          RellenarPropiedades()
        Case Else

      End Select
      If TValor.Multiline Then
        Recuperar(Me, "ML", True)
      Else
        Recuperar(Me, "", True)
      End If

      ' The subsection option is shown only when the section has a subsection.
      ChDespSubseccion.Visible = _Informe.HaySubseccion(_Seccion)
    Catch ex As Exception
      st.MostrarError(ex)
    End Try
  End Sub
  Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
    PulsarAceptar()
  End Sub
  ''' <summary>
  ''' Returns True only when GrabarDatos succeeds; otherwise it falls through with the default False
  ''' and the dialog stays open.
  ''' </summary>
  Private Function PulsarAceptar() As Boolean
    Try
      If GrabarDatos() Then
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Return True
      End If
    Catch ex As Exception
      st.MostrarError(ex)
    End Try
  End Function
  ''' <summary>
  ''' Builds one UPDATE that sets every column from the controls, quoting text through PonComillas
  ''' and formatting numbers through A_Numero; returns False on any exception or an unsuccessful
  ''' execution.
  ''' </summary>
  Private Function GrabarDatos() As Boolean
    Try
      Dim R As Integer
      Dim sql As String
      Dim Alineacion As String = ""
      Dim TValor_ As String

      sql = "UPDATE ZI_OBJETOS SET "
      ' Radio buttons map to I, C, D or J; with none checked an empty string is stored, which
      ' RellenarPropiedades reads back as left alignment.
      If RaAlineacionIzquierda.Checked Then
        Alineacion = "I"
      ElseIf RaAlineacionCentrada.Checked Then
        Alineacion = "C"
      ElseIf RaAlineacionDerecha.Checked Then
        Alineacion = "D"
      ElseIf RaAlineacionJustificada.Checked Then
        Alineacion = "J"
      End If
      sql &= "ALINEACION=" & _Informe.db.SQL.PonComillas(Alineacion)

      sql &= ",LONG_CM=" & _Informe.db.SQL.A_Numero(TLong.Text.A_Double)

      ' Pipes are stored as tildes and RellenarPropiedades turns tildes back into pipes, so "a|b"
      ' is stored as "a~b" and shown again as "a|b".
      TValor_ = TValor.Text
      TValor_ = TValor_.Replace("|", "~")
      ' An empty value is stored as NULL; otherwise the N prefix makes the quoted text a Unicode
      ' literal.
      If TValor_ = "" Then
        sql &= ",VALOR=NULL"
      Else
        sql &= ",VALOR=N" & _Informe.db.SQL.PonComillas(TValor_)
      End If
      sql &= ",FORMATO=" & _Informe.db.SQL.PonComillas(CoFormato.Text)
      sql &= ",GROSOR=" & _Informe.db.SQL.A_Numero(TGrosor.Text.A_Integer)
      sql &= ",ESTILO=" & _Informe.db.SQL.PonComillas(TEstilo.Text)

      sql &= ",X1=" & _Informe.db.SQL.A_Numero(TX1.Text.A_Double)
      sql &= ",Y1=" & _Informe.db.SQL.A_Numero(TY1.Text.A_Double)
      sql &= ",X2=" & _Informe.db.SQL.A_Numero(TX2.Text.A_Double)
      sql &= ",Y2=" & _Informe.db.SQL.A_Numero(TY2.Text.A_Double)
      sql &= ",Y_MAX=" & _Informe.db.SQL.A_Numero(TYMax.Text.A_Double)
      sql &= ",INC_Y_PANTALLA=" & _Informe.db.SQL.A_Numero(TIncrementoY.Text.A_Double)
      ' Colours are stored as ARGB integers taken from the label backgrounds and are turned back
      ' into colours through __Objeto.DimeColor when loading.
      sql &= ",COLOR=" & _Informe.db.SQL.A_Numero(_LColor_0.BackColor.ToArgb())
      sql &= ",COLOR_NEG=" & _Informe.db.SQL.A_Numero(_LColor_1.BackColor.ToArgb())

      ' Math.Abs keeps each stored flag at 0 or 1 even when the Boolean conversion yields -1 for
      ' True.
      sql &= ",OMITIR_CERO=" & Format(Math.Abs(_Informe.db.A_Integer(ChOmitirCero.Checked)))
      sql &= ",DESP_SUBSECCION=" & Format(Math.Abs(_Informe.db.A_Integer(ChDespSubseccion.Checked)))
      sql &= ",COND_IMPR=" & _Informe.db.SQL.PonComillas(TCondImpr.Text)
      sql &= ",AJUSTAR=" & Format(Math.Abs(_Informe.db.A_Integer(ChAjustar.Checked)))
      sql &= ",COPIA=" & _Informe.db.SQL.PonComillas(TCopia.Text)
      sql &= ",MULTILINEA=" & Format(Math.Abs(_Informe.db.A_Integer(ChMultilinea.Checked)))
      sql &= ",NO_INCREMENTA_Y=" & Format(Math.Abs(_Informe.db.A_Integer(ChNoIncrementaY.Checked)))
      sql &= ",SOLO_PRIMERA_LINEA=" & Format(Math.Abs(_Informe.db.A_Integer(ChSoloPrimeraLinea.Checked)))
      Dim PrimeraLineaDeLaPagina As Boolean = False
      ' The checkbox is visible only while "only first line" is checked; otherwise the column is
      ' written as 0 whatever the box holds.
      If ChPrimeraLineaDeLaPagina.Visible Then PrimeraLineaDeLaPagina = ChPrimeraLineaDeLaPagina.Checked
      sql &= ",PRIMERA_LINEA_DE_LA_PAGINA=" & Format(Math.Abs(_Informe.db.A_Integer(PrimeraLineaDeLaPagina)))
      sql &= ",SOLO_ULTIMA_LINEA=" & Format(Math.Abs(_Informe.db.A_Integer(ChSoloUltimaLinea.Checked)))
      ' If converting the rotation fails, the GIRO assignment is left out and the rest of the
      ' update still runs, keeping the stored rotation.
      Try
        sql &= ",GIRO=" & _Informe.db.SQL.A_Numero(TGiro.Text.A_Double)
      Catch ex As Exception

      End Try
      sql &= ",VARIABLE=" & _Informe.db.SQL.PonComillas(CoVariable.Text)
      ' The order value is concatenated as a plain integer, without A_Numero.
      sql &= ",ORDEN=" & TOrden.Text.A_Integer
      ' Same key as the SELECT in RellenarPropiedades, so the update targets the row that was
      ' loaded.
      sql &= " WHERE " & _Informe.DimeCondicionInforme("")
      sql &= " And SECCION=" & _Seccion
      sql &= " And OBJETO=" & _Objeto

      ' Any nonzero result counts as success.
      R = _Informe.db.EjecutarSql(sql, False)
      If R Then Return True
    Catch ex As Exception
      st.MostrarError(ex)
    End Try
  End Function
  ''' <summary>
  ''' On a modal form, setting DialogResult closes it, so FormClosing still runs.
  ''' </summary>
  Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
    Me.DialogResult = DialogResult.Cancel
  End Sub
  Private Sub BEstilo_Click(sender As Object, e As EventArgs) Handles BEstilo.Click
    Try
      Dim R As String

      ' Shows a pick list of styles; an empty result leaves the current style unchanged.
      R = _Informe.db.WPantalla_SeleccionarUnDato("Select ESTILO,NOMBRE FROM ZI_ESTILOS ORDER BY ESTILO", "Seleccione estilo")
      If R <> "" Then
        Me.TEstilo.Text = R
        Me.TEstilo.Focus()
      End If
    Catch ex As Exception
      st.MostrarError(ex)
    End Try
  End Sub
  Private Sub ChAjustar_CheckedChanged(sender As Object, e As EventArgs) Handles ChAjustar.CheckedChanged
    Try
      ' Wrapping allows the multiline option only for text-like objects; unchecking hides the box
      ' but keeps its Checked state, which is still saved.
      If ChAjustar.Checked Then
        If _EsTexto Then ChMultilinea.Visible = True
      Else
        ChMultilinea.Visible = False
      End If
    Catch ex As Exception
      st.MostrarError(ex)
    End Try
  End Sub
  ''' <summary>
  ''' Shared Enter handler; it selects all the text so that typing replaces the old value.
  ''' </summary>
  Private Sub TLong_Enter(sender As Object, e As EventArgs) Handles TLong.Enter, TY1.Enter, TX2.Enter,
                                                                    TY2.Enter, TX1.Enter, TValor.Enter
    Try
      Dim T As TextBox = sender
      T.SelectAll()
    Catch ex As Exception

    End Try
  End Sub
  Private Sub TLong_KeyDown(sender As Object, e As KeyEventArgs) Handles TY1.KeyDown, TX2.KeyDown,
                                                                        TY2.KeyDown, TX1.KeyDown, TLong.KeyDown
    KeyDown_TabConEnter(e)
  End Sub
  Private Sub TLong_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TY1.KeyPress, TX2.KeyPress,
                                                                             TY2.KeyPress, TX1.KeyPress, TLong.KeyPress
    KeyPress_CorrigeComa(e)
  End Sub
  ''' <summary>
  ''' Shared by both colour labels; the clicked label (sender) takes the chosen colour, and a
  ''' cancelled dialog leaves it unchanged.
  ''' </summary>
  Private Sub LColor_0_Click(sender As Object, e As EventArgs) Handles LColor_0.Click, LColor_1.Click
    Try
      Dim cd As ColorDialog = New ColorDialog()

      If (cd.ShowDialog() = DialogResult.OK) Then

        Dim Label As Label
        Label = sender
        Label.BackColor = cd.Color
      End If
    Catch ex As Exception
      MsgBox(ex.ToString)
    End Try

  End Sub
  ''' <summary>
  ''' Reads the object row and reads the result by position, so each index below must match the
  ''' order of columns in the SELECT; if no row comes back, the controls are left untouched and True
  ''' is still returned.
  ''' </summary>
  Private Function RellenarPropiedades() As Boolean
    Try
      Dim datos()
      Dim Sql As String
      Dim Valor_ As String
      Dim Tipo As String

      Dim a_, an As Double

      Sql = "Select VALOR,ALINEACION,LONG_CM,ESTILO,FORMATO,GROSOR,COLOR,COLOR_NEG,OMITIR_CERO,TIPO,X1,Y1,X2,Y2,DESP_SUBSECCION"
      Sql &= ",COND_IMPR,AJUSTAR,COPIA,MULTILINEA,SOLO_PRIMERA_LINEA,SOLO_ULTIMA_LINEA,GIRO,VARIABLE,ORDEN,INC_Y_PANTALLA,NO_INCREMENTA_Y"
      Sql &= ",PRIMERA_LINEA_DE_LA_PAGINA,Y_MAX"
      Sql &= " FROM ZI_OBJETOS WHERE " & _Informe.DimeCondicionInforme("") & " And SECCION=" & _Seccion & " And OBJETO=" & _Objeto

      ' Index 0 is VALOR, 9 is TIPO, and 27 is Y_MAX, the last column.
      datos = _Informe.db.DimeValorCampos(Sql)
      If datos IsNot Nothing Then
        Valor_ = datos(0).ToString
        Valor_ = Valor_.Replace("~", "|")
        TValor.Text = Valor_
        Select Case datos(1).ToString
          Case "C"
            RaAlineacionCentrada.Checked = True
          Case "D"
            RaAlineacionDerecha.Checked = True
          Case "J"
            RaAlineacionJustificada.Checked = True
          Case Else
            RaAlineacionIzquierda.Checked = True
        End Select
        TLong.Text = datos(2).ToString
        TEstilo.Text = datos(3).ToString
        CoFormato.Text = datos(4).ToString
        TGrosor.Text = datos(5).ToString
        _LColor_0.BackColor = __Objeto.DimeColor(_Informe.db.A_Integer(datos(6)))
        _LColor_1.BackColor = __Objeto.DimeColor(_Informe.db.A_Integer(datos(7)))
        ChOmitirCero.Checked = _Informe.db.A_Integer(datos(8))

        ' Each type sets _EsTexto and the type caption, hides the fields that do not apply and may
        ' replace the format list; an unknown type keeps every control visible and _EsTexto False.
        Tipo = datos(9).ToString
        Select Case Tipo
          Case "M"
            _EsTexto = False
            LTipo.Text = "MARCO"
            FrDatos.Visible = True
            FrAlin.Visible = False
            LEstilo.Visible = False
            TEstilo.Visible = False
            BEstilo.Visible = False
            LLong.Visible = False
            TLong.Visible = False
            CoFormato.Items.Clear()
            CoFormato.Items.Add("")
            CoFormato.Items.Add("RELLENAR")
            CoFormato.Items.Add("SOLO RELLENO")
          Case "L"
            _EsTexto = False
            LTipo.Text = "LINEA"
            FrDatos.Visible = False
            FrAlin.Visible = False
            LEstilo.Visible = False
            TEstilo.Visible = False
            BEstilo.Visible = False
            LLong.Visible = False
            TLong.Visible = False
          Case "B"
            _EsTexto = False
            LTipo.Text = "COD.BARRAS"
            FrDatos.Visible = True
            FrAlin.Visible = False
            LEstilo.Visible = False
            TEstilo.Visible = False
            BEstilo.Visible = False
            CoFormato.Items.Clear()
            CoFormato.Items.Add("")
            __CodigoBarras.__RellenaCombo(CoFormato)
          Case "T"
            _EsTexto = True
            LTipo.Text = "TEXTO"
            ChOmitirCero.Visible = False
            LGrosor.Visible = False
            TGrosor.Visible = False
            LX2.Visible = False
            TX2.Visible = False
            LY2.Visible = False
            TY2.Visible = False
          Case "C", "S"
            _EsTexto = True
            ' Campo and SQL share one layout and differ only in the caption.
            If Tipo = "C" Then LTipo.Text = "CAMPO" Else If Tipo = "S" Then LTipo.Text = "SQL"
            LGrosor.Visible = False
            TGrosor.Visible = False
            ChAjustar.Visible = True
            LX2.Visible = False
            TX2.Visible = False
            LY2.Visible = False
            TY2.Visible = False
          Case "P"
            _EsTexto = True
            LTipo.Text = "PAGINA"
            ChOmitirCero.Visible = False
            LGrosor.Visible = False
            TGrosor.Visible = False
            LX2.Visible = False
            TX2.Visible = False
            LY2.Visible = False
            TY2.Visible = False
            CoFormato.Items.Clear()
            CoFormato.Items.Add("Página")
            CoFormato.Items.Add("Total")
            CoFormato.Items.Add("Página X de Y: Página {0} de {1}")
            CoFormato.Items.Add("Fecha")
            CoFormato.Items.Add("PáginaRoman")
            CoFormato.Items.Add("PáginaRomanMinus")
            CoFormato.Items.Add("Usuario")
          Case "F"
            _EsTexto = True
            LTipo.Text = "FECHA"
            ChOmitirCero.Visible = False
            LGrosor.Visible = False
            TGrosor.Visible = False
            LX2.Visible = False
            TX2.Visible = False
            LY2.Visible = False
            TY2.Visible = False
          Case "I"
            _EsTexto = False
            LTipo.Text = "IMAGEN"
            ChOmitirCero.Visible = False
            LGrosor.Visible = False
            TGrosor.Visible = False
            CoFormato.Items.Clear()
            CoFormato.Items.Add("")
            CoFormato.Items.Add("REAL")
            CoFormato.Items.Add("PROPORCIONAL")
        End Select
        ' SQL and text objects get a multiline value box and a form 30% taller, for example 400
        ' pixels becoming 520; the Multiline check keeps a repeat call from growing it again.
        If Tipo = "S" OrElse Tipo = "T" Then
          If Not TValor.Multiline Then
            TValor.Multiline = True
            Me.Height = CInt(Me.Height * 1.3)
          End If
        End If
        TX1.Text = datos(10).ToString
        TY1.Text = datos(11).ToString
        TX2.Text = datos(12).ToString
        TY2.Text = datos(13).ToString
        ChDespSubseccion.Checked = _Informe.db.A_Integer(datos(14))
        TCondImpr.Text = datos(15).ToString
        ChAjustar.Checked = _Informe.db.A_Integer(datos(16))
        TCopia.Text = datos(17).ToString
        ChMultilinea.Checked = _Informe.db.A_Integer(datos(18))
        ChSoloPrimeraLinea.Checked = _Informe.db.A_Integer(datos(19))
        ChSoloUltimaLinea.Checked = _Informe.db.A_Integer(datos(20))
        TGiro.Text = datos(21).ToString
        CoVariable.Text = datos(22).ToString
        TOrden.Text = datos(23).ToString
        ' A stored zero screen increment is shown as a blank box rather than "0"; Y_MAX below
        ' follows the same rule.
        a_ = _Informe.db.A_Double(datos(24))
        If a_ = 0 Then
          TIncrementoY.Text = ""
        Else
          TIncrementoY.Text = Format(a_)
        End If
        ' Unlike the other flags, this one is read through A_Boolean.
        ChNoIncrementaY.Checked = _Informe.db.A_Boolean(datos(25))
        ChPrimeraLineaDeLaPagina.Checked = _Informe.db.A_Integer(datos(26))
        an = _Informe.db.A_Double(datos(27))
        If an = 0 Then
          TYMax.Text = ""
        Else
          TYMax.Text = Format(an)
        End If
      End If
      Return True
    Catch ex As Exception
      st.MostrarError(ex)
    End Try
  End Function
  ''' <summary>
  ''' The three keys must be in place before the form loads, since Load, RellenarPropiedades and
  ''' GrabarDatos all build their queries from them.
  ''' </summary>
  Public Sub New(Informe_ As __Informe, Seccion_ As Integer, Objeto_ As Integer)
    ' Llamada necesaria para el Diseñador.
    InitializeComponent()
    ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    _Informe = Informe_
    _Seccion = Seccion_
    _Objeto = Objeto_
  End Sub
  Private Sub ChMultilinea_CheckedChanged(sender As Object, e As EventArgs) Handles ChMultilinea.CheckedChanged
    ' The "does not increment Y" option only appears while multiline is checked.
    ChNoIncrementaY.Visible = ChMultilinea.Checked
  End Sub
  Private Sub BInfo_Click(sender As Object, e As EventArgs) Handles BInfo.Click
    _Informe.InfoVariables()
  End Sub
  Private Sub ChSoloPrimeraLinea_CheckedChanged(sender As Object, e As EventArgs) Handles ChSoloPrimeraLinea.CheckedChanged
    ' Makes the option visible, which lets GrabarDatos store its value instead of 0.
    ChPrimeraLineaDeLaPagina.Visible = ChSoloPrimeraLinea.Checked
  End Sub
End Class
