' Part of the print-status form that prepares printing for each report and provides the text
' helpers that layout uses. AplicarConfiguracionImpresora resolves the printer, copies, paper and
' orientation. It applies them to a DevExpress PrintingSystem when the engine is "DX", and
' otherwise to the shared PSettings object through ZI_SeleccionaImpresora. The printer chosen in
' the "{PREGUNTAR}" dialog is written back into _Configuracion, so later reports that use the same
' configuration reuse it without asking again. The other routines compute horizontal alignment
' offsets, replace placeholders in conditions, run report actions and split text into printable
' lines, using the shared _VarsT/_VarsN arrays and _InformeActual.
Imports System
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports SL
Imports SL.Dibujo
Imports StrExtensiones.Extensiones

Partial Public Class FEstadoImpresion
    Inherits System.Windows.Forms.Form


    'Objeto impresora para poder cambiar la impresor y modificar 'landscape' 


    'Estado impresión

    Private _VarsN(10) As Double
    ''' <summary>
    ''' _VarsN and _VarsT each have indices 0 to 10 (eleven slots). EvaluaCondicion substitutes them
    ''' into conditions, the text values before the numeric ones.
    ''' </summary>
    Private _VarsT(10) As String


    ''' <summary>
    ''' Returns True only when the connection opens and the printer is applied: for DX after
    ''' updating PS, or after ZI_SeleccionaImpresora succeeds. It returns False for a null report, a
    ''' failed connection, a failed selection or any exception, which is shown through
    ''' SW.Util.MostrarError.
    ''' </summary>
    Private Function AplicarConfiguracionImpresora(Informe As __Informe, Optional PS As PrintingSystem = Nothing) As Boolean
        Try
            If Informe Is Nothing Then Return False
            If _Configuracion.MostrarEstado Then
                LFiltrando.Text = "Cargando " & Informe.Informe
                LFiltrando.Refresh()
            End If

            Dim Motor As String = DimeMotor(Informe)

            With Informe


                'Conectamos
                If .dbDatos.Conectar Then

                    'Impresora

                    Dim ImpresoraNuevaBuscar As String
                    ImpresoraNuevaBuscar = _Configuracion.Impresora
                    ' An empty, "(Defecto)" or "(Default)" configured printer falls back to the
                    ' report's first printer slot. Any other name overrides the report.
                    Select Case ImpresoraNuevaBuscar
                        Case "", "(Defecto)", "(Default)" 'Imp actual
                            ImpresoraNuevaBuscar = .Impresora(0)
                        Case Else
                    End Select


                    'Numero de copias
                    If _Configuracion.NumeroCopias > 0 Then
                        ' The configured copy count replaces the report's only when it is
                        ' positive, so 0 keeps the report's own value.
                        .N_Copias = _Configuracion.NumeroCopias
                    End If

                    'Busco la impresora, si la hay
                    If Not String.IsNullOrWhiteSpace(ImpresoraNuevaBuscar) Then
                        ' The "{PREGUNTAR}" check ignores case here, but ZI_SeleccionaImpresora
                        ' matches it exactly.
                        If ImpresoraNuevaBuscar.ToUpper = "{PREGUNTAR}" Then
                            If PSettings Is Nothing Then
                                PSettings = New Drawing.Printing.PrinterSettings
                            End If
                            PSettings.Copies = CShort(.N_Copias)

                            Call SW.Impresora.Mostrar(PSettings)
                            ImpresoraNuevaBuscar = PSettings.PrinterName
                            .N_Copias = PSettings.Copies

                            ' The copy count moves into the report and the configuration, and
                            ' PSettings goes back to 1 copy. Storing the chosen name means the
                            ' next call no longer matches "{PREGUNTAR}".
                            PSettings.Copies = 1
                            _Configuracion.Impresora = PSettings.PrinterName
                            _Configuracion.NumeroCopias = .N_Copias
                        End If

                    End If


                    Dim Apaisado As Boolean = .Apaisado
                    ' A report that still has 0 copies after the overrides prints once.
                    If .N_Copias = 0 Then .N_Copias = 1
                    Dim CalidadImp As Integer = .Calidad
                    Dim Papel As String = .Papel
                    Dim AltoPapel As Double = .Alto_Papel
                    Dim AnchoPapel As Double = .Ancho_Papel

                    'Para motor DX
                    Select Case Motor
                        Case "DX"
                            If PS IsNot Nothing Then
                                If ImpresoraNuevaBuscar <> "" Then
                                    PS.PageSettings.PrinterName = ImpresoraNuevaBuscar
                                End If


                                Dim PS_Papel As DevExpress.Drawing.Printing.DXPaperKind

                                ' An empty paper name means A4. Otherwise the name is matched
                                ' case-insensitively against the DXPaperKind enum names. If
                                ' nothing matches, PS_Papel keeps the enum's default value.
                                If Papel = "" Then
                                    PS_Papel = DevExpress.Drawing.Printing.DXPaperKind.A4
                                Else
                                    Dim GPapeles As Array = System.Enum.GetValues(GetType(DevExpress.Drawing.Printing.DXPaperKind))
                                    Dim GNombre As String() = System.Enum.GetNames(GetType(DevExpress.Drawing.Printing.DXPaperKind))
                                    'Busco el nombre 
                                    For x As Integer = 0 To GNombre.Length - 1
                                        If Papel.ToUpper = (GNombre.GetValue(x).ToString.ToUpper) Then
                                            PS_Papel = GPapeles.GetValue(x)
                                            Exit For
                                        End If
                                    Next
                                End If

                                ' The paper dimensions are scaled by 39.371 and rounded by CInt;
                                ' for example, 21 becomes 827.
                                Dim PS_Tamaño As New Drawing.Size(CInt(AnchoPapel * 39.371), CInt(AltoPapel * 39.371))
                                ' Both margin sets are applied as zero on all sides, together with
                                ' the orientation taken from the report.
                                DevExpress.XtraPrinting.XtraPageSettingsBase.ApplyPageSettings(PS.PageSettings, PS_Papel, PS_Tamaño, New Drawing.Printing.Margins(0, 0, 0, 0), New Drawing.Printing.Margins(0, 0, 0, 0), Apaisado)
                            End If
                        Case Else

                            'a continuación comprobamos que la impresora exista 
                            If ImpresoraNuevaBuscar <> "" Then
                                .Impresora(0) = ImpresoraNuevaBuscar
                            End If
                            ' For the non-DX engine, a successful selection also applies the
                            ' default style to the report's style collection and returns at once.
                            ' The LImpresora label is therefore updated only on the DX path or
                            ' after a failed selection.
                            If ZI_SeleccionaImpresora(.Impresora, .Apaisado, CalidadImp, Papel, AnchoPapel, AltoPapel) Then
                                Call Informe.ColEstilos.AplicarEstilo("", _Dib.fuenteDefecto)
                                Return True
                            End If
                    End Select


                    If _Configuracion.MostrarEstado Then
                        LImpresora.Text = ImpresoraNuevaBuscar
                    End If
                    If Motor = "DX" Then Return True

                End If
            End With

        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Tries the report's five printer slots in order and keeps the first one that PSettings
    ''' accepts. It then sets the resolution, orientation and paper. It returns True unless an
    ''' exception occurs, and an array shorter than five elements ends in that exception path.
    ''' </summary>
    Private Function ZI_SeleccionaImpresora(ByRef Impresoras() As String, ByRef Apaisado As Boolean, ByRef Calidad As Integer, ByRef Papel As String, ByRef AnchoPapel As Double, ByRef AltoPapel As Double) As Boolean
        Try

            'Impresora
            Dim Imp As String = ""
            For X = 0 To 4
                ' Imp is overwritten on every pass, including empty slots. If no slot is accepted,
                ' Imp ends as the last slot's value, and an empty last slot skips all later name
                ' checks.
                Imp = Impresoras(X)
                If Imp <> "" Then
                    If Impresoras(X) = "{PREGUNTAR}" Then
                        Call SW.Impresora.Mostrar(PSettings)
                        Imp = PSettings.PrinterName
                    End If
                    PonerImpresoraPredeterminada(PSettings, Imp)
                    If PSettings.PrinterName <> Imp Then
                        ' When the last slot still does not match, a message is shown and the
                        ' selection is tried once more.
                        If X = 4 Then
                            Call SW.Util.DarMensaje("1Error sel " & Imp)
                            PonerImpresoraPredeterminada(PSettings, Imp)
                        End If
                    Else
                        Exit For
                    End If
                End If
            Next


            'Resolución
            Dim PR As String = DimeResolucion(Calidad, PSettings)
            ' The resolution is matched by its ToString text among those the printer offers. If
            ' nothing matches, the current resolution stays.
            If PR <> "" Then

                For Each p As Drawing.Printing.PrinterResolution In PSettings.PrinterResolutions
                    If p.ToString = PR Then
                        PSettings.DefaultPageSettings.PrinterResolution = p
                        Exit For
                    End If
                Next
            End If

            ' After each step the printer name is checked again and re-applied if it changed.
            ' Orientation is set between these checks.
            If PSettings.PrinterName <> Imp And Imp <> "" Then
                Call SW.Util.DarMensaje("2Error sel " & Imp)
                PonerImpresoraPredeterminada(PSettings, Imp)
            End If
            PSettings.DefaultPageSettings.Landscape = Apaisado
            If PSettings.PrinterName <> Imp And Imp <> "" Then
                Call SW.Util.DarMensaje("3Error sel " & Imp)
                PonerImpresoraPredeterminada(PSettings, Imp)
            End If
            ' When the name still differs after the retries, one entry with the time, the expected
            ' name and the actual name is appended to ErrorImpresora.log in the application
            ' folder. The user then picks a printer in the dialog.
            If PSettings.PrinterName <> Imp And Imp <> "" Then
                Dim Fich As Integer = FreeFile()
                FileOpen(Fich, My.Application.Info.DirectoryPath & "\ErrorImpresora.log", OpenMode.Append)
                PrintLine(Fich, "Fecha: " & Format(Now, "dd/MM/yyyy HH:mm:ss"))
                PrintLine(Fich, "       Impresora que debía haber seleccionado:" & Imp)
                PrintLine(Fich, "       Impresora seleccionada:" & PSettings.PrinterName)
                PrintLine(Fich, "")
                FileClose(Fich)
                Call SW.Impresora.Mostrar(PSettings)
                Imp = PSettings.PrinterName
                PonerImpresoraPredeterminada(PSettings, Imp)
                If PSettings.PrinterName <> Imp And Imp <> "" Then
                    MsgBox("Impresora elegida:- " & Imp & vbCrLf & "Impresora real: " & PSettings.PrinterName)
                End If
            End If


            ' A positive numeric paper code other than 256 is used directly as the paper RawKind.
            If IsNumeric(Papel) Then
                If CInt(Papel) > 0 And CInt(Papel) <> 256 Then
                    PSettings.DefaultPageSettings.PaperSize.RawKind = CInt(Papel)
                End If
            End If

            'Papel personalizado
            If Papel = "256" Or Papel = "Custom" Or Papel = "Personalizado" Then
                ' Code 256, "Custom" or "Personalizado" (case-sensitive) gives a custom size
                ' converted from millimetres to hundredths of an inch. For example, a height of
                ' 297 becomes 297*100/25.4 ≈ 1169.
                PSettings.DefaultPageSettings.PaperSize.RawKind = 256
                PSettings.DefaultPageSettings.PaperSize.Height = AltoPapel * 100 / 25.4
                PSettings.DefaultPageSettings.PaperSize.Width = AnchoPapel * 100 / 25.4
            End If


            Return True
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Has the same parameters as ZI_CorreccionX1, but every path returns 0 and Valor is never
    ''' trimmed. Text drawn through this version keeps its left position whatever the alignment.
    ''' </summary>
    Public Function DX_CorreccionX1(Fuente As Drawing.Font, ByRef Alineacion_ICD As String, ByRef LongCm As Double, ByRef Valor As String, Optional ByRef NoRecortarValor As Boolean = False) As Double
        Try
            Dim AnchoEnPuntos As Double = LongCm * 1.05 * 10

            Dim CorrecionX1 As Double = 0
            If LongCm > 0 Then
                If Not NoRecortarValor Then
                End If

                Select Case Alineacion_ICD
                    Case "D"
                    Case "I"
                        CorrecionX1 = 0
                    Case "C"
                End Select
            End If
            Return CorrecionX1
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns the X offset that aligns Valor inside a box LongCm wide. It first trims Valor
    ''' (ByRef, so the caller receives the shortened text) until its width fits the box plus 5%.
    ''' </summary>
    Public Function ZI_CorreccionX1(Fuente As Drawing.Font, ByRef Alineacion_ICD As String, ByRef LongCm As Double, ByRef Valor As String, Optional ByRef NoRecortarValor As Boolean = False) As Double
        Try
            Dim AnchoEnPuntos As Double = LongCm * 1.05 * 10

            Dim CorrecionX1 As Double = 0
            If LongCm > 0 Then
                If Not NoRecortarValor Then
                    ' Longitud is divided by 10 to compare with LongCm, so the limit here is
                    ' LongCm*10.5. Characters are removed from the end one at a time, and the loop
                    ' stops at an empty string.
                    Do While _Dib.superficie.Longitud(Fuente, Valor) > AnchoEnPuntos
                        If Valor = "" Then Exit Do
                        Valor = Valor.Substring(0, Valor.Length - 1)
                    Loop
                End If

                Select Case Alineacion_ICD
                    Case "D"
                        ' For example, with LongCm 4 and a text width of 30, the result is 4-3 = 1
                        ' for "D" and 0.5 for "C". Any other alignment code gives 0. A text within
                        ' the 5% overrun, or an untrimmed text, gives a negative offset.
                        CorrecionX1 = (LongCm - (_Dib.superficie.Longitud(Fuente, Valor) / 10))
                    Case "I"
                        CorrecionX1 = 0
                    Case "C"
                        CorrecionX1 = (LongCm - (_Dib.superficie.Longitud(Fuente, Valor) / 10)) / 2
                End Select
            End If
            Return CorrecionX1
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds a subsection condition by replacing each ##field## with that field's value from DR.
    ''' On an exception, such as a missing column, it shows the field name and returns "ERROR
    ''' SUBSECCION".
    ''' </summary>
    Private Function DimeCondicionSubSeccion(ByRef Variables As String, DR As DataRow) As String
        Dim Contador As Integer
        Dim NombreCampo As String = ""
        Try
            Dim Condicion As String
            Condicion = Variables

            Do While InStr(Condicion, "##") <> 0
                Contador += 1
                ' The loop stops after 100 replacements, so a "##" that is never removed cannot
                ' loop forever.
                If Contador > 100 Then Exit Do
                NombreCampo = Condicion.STR_TextoEntreTexto("##", "##", 0)
                Dim ValorCampo As String = DR.Item(NombreCampo).ToString
                ' Empty values, including DBNull, which converts to "", become NULL.
                If ValorCampo = "" Then ValorCampo = "NULL"
                Condicion = Condicion.Replace("##" & NombreCampo & "##", ValorCampo)
            Loop

            Condicion = Condicion.Replace("  ", " ")
            Condicion = Condicion.Replace("= ", "=")
            ' A quoted NULL becomes an IS NULL test. For example, CLI = "##COD##" with an empty
            ' COD becomes CLI ="NULL" and then CLI  IS NULL. An unquoted =NULL is left as it is.
            Condicion = Condicion.Replace("=" & Chr(34) & "NULL" & Chr(34), " IS NULL")

            Return Condicion
        Catch ex As Exception
            MsgBox("Condición subseccion:  " & NombreCampo & vbCrLf & ex.ToString)
            Return "ERROR SUBSECCION"
        End Try
    End Function

    ''' <summary>
    ''' While printing with the status shown, closing asks for confirmation. Answering No restores
    ''' the wait cursor and cancels the close. In every other case the printing flag, Observacion
    ''' and the current report are cleared.
    ''' </summary>
    Private Sub FEstadoImpresion_FormClosing(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If EstoyImprimiendo And _Configuracion.MostrarEstado Then

                Windows.Forms.Cursor.Current = Cursors.Default
                If MsgBox("¿Desea cancelar la impresión?", vbYesNo) = vbYes Then
                Else
                    Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            EstoyImprimiendo = False
            Observacion = ""

            _InformeActual = Nothing

        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs a report action string: "MSGBOX text" shows the text and "EXECUTE sql" runs the SQL on
    ''' the report's connection. Text of six characters or fewer, or with any other prefix, does
    ''' nothing and returns True. It returns False only on an exception.
    ''' </summary>
    Private Function EjecutarAccion(Informe As __Informe, ByRef Accion As String) As Boolean
        Try
            If Accion = "" Then Return True
            If Len(Accion) <= 6 Then Return True
            If Accion.Substring(0, 6).ToUpper = "MSGBOX" Then
                MsgBox(Accion.Substring(6))
            ElseIf Accion.Substring(0, 7).ToUpper = "EXECUTE" Then

                ' The whole SQL, including any literals, is uppercased before {CONDI} is replaced.
                ' The placeholder therefore matches in any case, while the report's condition is
                ' inserted unchanged.
                Dim SQL As String = UCase(Accion.Substring(7))
                If InStr(SQL, "{CONDI}") > 0 Then
                    Dim Condicion As String = Informe.Condicion
                    SQL = SQL.Replace("{CONDI}", Condicion)
                End If

                Informe.dbDatos.EjecutarSql(SQL, False)

            End If
            Return True
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Substitutes values into a condition and evaluates it against the database. Condicion is
    ''' ByRef, so the caller receives the substituted text. The result is False when an exception
    ''' occurs.
    ''' </summary>
    Private Function EvaluaCondicion(ByRef Condicion As String, Variables() As String, ByRef DR As DataRow, db As __DB, X1 As Double, Y1 As Double, X2 As Double, Y2 As Double) As Boolean

        Dim Ret As Boolean

        Try

            ' The order is text variables, then numeric variables with the X1/Y1/X2/Y2
            ' coordinates, then program variables, and finally the row fields in [ ] and ## ##
            ' form.
            Condicion = ReemplazaVariablesTexto(Condicion, _VarsT)
            Condicion = ReemplazaVariablesNumericas(Condicion, _VarsN, X1, Y1, X2, Y2)
            Condicion = ReemplazaVariablesPrograma(Condicion, Variables, _InformeActual, _Inf_CopiaActual, db.TipoConexion)

            Call Datos.ReemplazarCamposEntreTexto(Condicion, DR, db.TipoConexion, "[", "]", False)
            Call Datos.ReemplazarCamposEntreTexto(Condicion, DR, db.TipoConexion, "##", "##", False)

            Ret = Datos.ValidarExpresion(Condicion, db)
        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
        End Try
        Return Ret

    End Function

    ''' <summary>
    ''' Returns the first printable line of CadenaOrigen and leaves the rest in it (ByRef). Callers
    ''' repeat the call until CadenaOrigen is empty.
    ''' </summary>
    Private Function RecortaCadenaMultiLinea(ByRef CadenaOrigen As String, ByRef LongCm As Double) As String
        Try
            ' "~" and CRLF both act as line breaks, and the first "|" becomes one candidate cut.
            CadenaOrigen = CadenaOrigen.Replace("~", "|")
            CadenaOrigen = CadenaOrigen.Replace(vbCrLf, "|")

            Dim CadALinea As String      'Cadena a devolver
            Dim Pos1 As Integer, Pos2 As Integer
            'Buscamos el primer signo '|'
            Pos2 = InStr(CadenaOrigen, "|")
            Pos1 = 0

            'Recortamos desde la derecha hasta que entre en una linea
            If _Dib.superficie.Longitud(_Dib.fuenteDefecto, CadenaOrigen) / 10 > LongCm Then
                ' The width check uses the whole remaining text. When the text is too wide, the
                ' cut moves to the last space whose prefix, including the space, fits within
                ' LongCm plus 1%.
                CadenaOrigen = CadenaOrigen.TrimEnd
                For x As Integer = 1 To Len(CadenaOrigen)
                    If Mid(CadenaOrigen, x, 1) = " " Then
                        If _Dib.superficie.Longitud(_Dib.fuenteDefecto, CadenaOrigen.Substring(0, x)) / 10 <= LongCm * 1.01 Then
                            Pos1 = x
                        Else
                            Exit For
                        End If
                    End If
                Next
            End If

            'Vemos cual de los 2 puntos de corte es el que hay que aplicar
            If Pos1 > 0 Or Pos2 > 0 Then
                ' The earlier of the space cut and the "|" cut wins. With neither, the whole
                ' string is returned even if it is too wide.
                If Pos1 = 0 Then Pos1 = Pos2 Else If Pos2 > 0 Then If Pos2 < Pos1 Then Pos1 = Pos2
                If Pos1 = 0 Then
                    CadALinea = CadenaOrigen
                    CadenaOrigen = ""
                Else
                    ' The cut character itself is dropped. For example, "Hola|mundo" returns
                    ' "Hola" and leaves "mundo".
                    CadALinea = CadenaOrigen.Substring(0, Pos1 - 1)
                    CadenaOrigen = CadenaOrigen.Substring(Pos1)
                End If
            Else
                CadALinea = CadenaOrigen
                CadenaOrigen = ""
            End If

            Return CadALinea

        Catch ex As Exception
            Call SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Private Sub LImpresora_Click(sender As Object, e As EventArgs) Handles LImpresora.Click
        Try
            ' Shows the printer the current report asked for next to the one PSettings holds.
            ' Errors, such as having no current report, are ignored.
            MsgBox("Impresora que se debía utilizar: " & _InformeActual.Impresora(0) & vbLf & "Impresora actual: " & PSettings.PrinterName)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the document collection, the print configuration and the connection type for use by
    ''' the printing routines.
    ''' </summary>
    Public Sub New(ColDocs_ As ColDocumentos, Configuracion As ControlImpresion.ConfiguracionImpresion, tipoConexion As __DB.TiposConexion)
        MyBase.New()

        'Llamada requerida por el diseñador.
        InitializeComponent()

        _Configuracion = Configuracion

        _ColDocs = ColDocs_
        _tipoConexion = tipoConexion
    End Sub

    Private Sub FEstadoImpresion_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Structure, so assigning it copies the scalar fields. The DataTable and the array fields are
    ''' references and are still shared between copies.
    ''' </summary>
    Public Structure _Sec_EnMarcha

        Public Informe As String
        Public TipoSeccion As String
        Public Nivel As Integer
        Public Orden As Integer
        Public NumeroSeccion As Integer
        Public ClaveSeccion As String
        Public DT As DataTable
        Public FilaActual As Integer
        Public FilaRelativa As Integer
        Public HeSaltadoAntesDeLinea As Boolean
        Public Condicion As String
        Public Variables() As String
        Public InstruccionSql As String
        Public Comenzada As Boolean
        Public LineasImpresas As Boolean
        Public SaltoIniRealizado As Boolean
        Public SaltoFinRealizado As Boolean
        Public LineaObjetosAntesSubSeccion As Boolean
        Public LineaObjetosDespuesSubSeccion As Boolean
        Public LineaSubSeccionComenzada() As Boolean
        Public LineaSubSeccionTerminada() As Boolean
        Public LineaSubInformeComenzado As Boolean
        Public LineaSubInformeTerminado As Boolean
    End Structure

End Class
