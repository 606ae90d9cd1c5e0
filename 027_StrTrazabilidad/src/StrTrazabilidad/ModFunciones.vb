' Shared helpers for the forms and data layer: SQL built against the session database `_Sesion.Db`
' and the core object `_ST.Core`, DNI/NIF, CIF and bank-account check digits, generated codes and
' ids, grid column widths, ListView field labels from ZA_COLUMNAS, and small UI tasks such as
' prompts, recolouring and drawing. Most functions catch exceptions, report them through
' `Util.MostrarError` and return an empty string, zero or False, so callers test the result rather
' than catch. `LV_RellenaListaCampos` builds ListView items whose fourth subitem holds the raw
' column name, which `PonDescripcionLv` matches later. The CIF check goes through `CIF_Arregla`
' and `CIF_DimeDC`, and the DNI check through `DimeDC_Nif`. Several functions also return data
' through ByRef parameters.
Imports System.IO
Imports StrExtensiones
Imports Util = SW.Util

Namespace StrTrazabilidad
Module ModFunciones
    ''' <summary>
    ''' Turns a DataRow into a field/value list in column order (column name paired with the row's
    ''' value at the same index) and passes it to `dbE.NuevoRegistro`, returning that call's result.
    ''' A Nothing row, a row with no table or a table with no columns gives 0 without touching the
    ''' database.
    ''' </summary>
    Public Function NuevoRegistro(tabla As String, dr As DataRow) As Integer
        If dr Is Nothing Then Return 0
        Dim Dt As DataTable = dr.Table
        If Dt Is Nothing Then Return 0
        Dim NumColumnas As Integer = Dt.Columns.Count
        If NumColumnas = 0 Then Return 0
        Dim CV(NumColumnas - 1) As SL.__DB.CampoValor
        For n As Integer = 0 To NumColumnas - 1
            CV(n).Campo = Dt.Columns(n).ColumnName
            CV(n).Valor = dr(n)
        Next
        Return _ST.Core.dbE.NuevoRegistro(tabla, CV)
    End Function

    ''' <summary>
    ''' Returns one character width per column: the longest value text plus 2, capped at 25, and
    ''' then widened if the header text is longer. The array length is the larger of DimArray+1 and
    ''' the column count, so callers can ask for extra slots.
    ''' </summary>
    Public Function Grid_CalculaAnchos(DT As DataTable, DimArray As Integer) As Integer()
        Try
            Dim _Ancho(Math.Max(DimArray, DT.Columns.Count - 1)) As Integer
            For Each FilaG As DataRow In DT.Rows
                For n As Integer = 0 To DT.Columns.Count - 1
                    Dim Valor As String
                    ' Numeric columns are measured as they would be displayed, with thousands
                    ' grouping and two decimals, so 1234.5 counts as the 8 characters of
                    ' "1,234.50" rather than as "1234.5".
                    If SL.Datos.__Tipos.__EsNumerico(DT.Columns(n).DataType) Then
                        If IsDBNull(FilaG(n)) Then
                            Valor = ""
                        Else
                            Valor = Format(FilaG(n), "#,###,##0.00")
                        End If
                    Else
                        Valor = FilaG(n).ToString
                    End If
                    Dim w As Integer = Valor.Length
                    If w > _Ancho(n) Then _Ancho(n) = w
                Next
            Next
            For n As Integer = 0 To DT.Columns.Count - 1
                ' A column with no non-empty value keeps width 0 and is not widened for its
                ' header. For example, longest value 8 gives 10, and a header "Descripcion" (11
                ' chars) then raises it to 12. The header rule runs after the cap, so a result can
                ' exceed 25.
                If _Ancho(n) > 0 Then
                    _Ancho(n) += 2
                    If _Ancho(n) > 25 Then _Ancho(n) = 25
                    Dim Texto As String = DT.Columns(n).Caption
                    If Texto = "" Then Texto = DT.Columns(n).ColumnName
                    If Texto.Length > _Ancho(n) Then
                        _Ancho(n) = Texto.Length + 1
                    End If
                End If
            Next
            Return _Ancho
        Catch ex As Exception
            Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Qualifies each comma-separated field name with the table prefix unless it already contains a
    ''' dot. Empty pieces are dropped. For example, prefix "T" and "A,B.C,D" give "T.A,B.C,T.D". An
    ''' empty prefix returns the list unchanged.
    ''' </summary>
    Public Function ColocarTablaPrefijoEnCampos(ByVal TablaPrefijo As String, ByVal Campos As String) As String
        Try
            Dim Respuesta As String = ""

            If TablaPrefijo = "" Then
                Return Campos
            End If
            ' The loop ends only when `SL.Datos.VCad` has emptied Campos, so each call must take
            ' the leading piece off the list.
            While Campos <> ""
                Dim Campo As String

                Campo = SL.Datos.VCad(Campos, ",")
                If Campo <> "" Then
                    If Respuesta <> "" Then
                        Respuesta += ","
                    End If
                    If InStr(Campo, ".") > 0 Then
                        Respuesta += Campo
                    Else
                        Respuesta += TablaPrefijo + "." + Campo
                    End If

                End If

            End While


            Return Respuesta
        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Relabels ListView rows from ZA_COLUMNAS. A row matches when its fourth subitem (the raw
    ''' column name, as stored by `LV_RellenaListaCampos`) equals CAMPO ignoring case. NOMBRE
    ''' replaces the item text and DESCRIPCION fills subitem 2, each only when non-empty, so blank
    ''' catalogue values keep what the row already shows.
    ''' </summary>
    Public Function PonDescripcionLv(ByRef LV As ListView, ByRef Tabla As String) As Boolean
        Try
            Dim Sql As String = "SELECT CAMPO,NOMBRE,DESCRIPCION FROM ZA_COLUMNAS WHERE TABLA='" & Replace(Tabla, "'", "''") & "'"
            Dim DT As DataTable = _Sesion.Db.DataTable(Sql)
            If Not (DT Is Nothing OrElse DT.Rows.Count = 0) Then

                For Each Fila As DataRow In DT.Rows
                    Dim Campo As String = Fila(0).ToString
                    For Each FilaLv As ListViewItem In LV.Items
                        If UCase(FilaLv.SubItems(3).Text) = UCase(Campo) Then
                            Dim Nombre As String = Fila(1).ToString
                            Dim Descripcion As String = Fila(2).ToString
                            If Nombre <> "" Then FilaLv.Text = Nombre
                            If Descripcion <> "" Then FilaLv.SubItems(2).Text = Descripcion
                        End If
                    Next
                Next
            End If


            ' Returns True even when the catalogue has no rows for the table. An exception falls
            ' through to the default False.
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Recolours the form only when the ColorFondo configuration value is set. It passes the form,
    ''' its current BackColor and the named colour to `SW.Form.Control.CambiarColor`. The result is
    ''' False only when an exception occurs, and no message is shown.
    ''' </summary>
    Public Function CambiarColor(ByRef FF As Form) As Boolean
        Try
            Dim NombreColor As String = _ST.Core.ParametroConfiguracion("ColorFondo")
            If NombreColor <> "" Then
                Dim ColActual As Color = FF.BackColor
                Dim ColFinal As Color = SL.Dibujo.Colores.ColorPorNombre(NombreColor)
                Dim ControlSup As Control = FF
                SW.Form.Control.CambiarColor(ControlSup, ColActual, ColFinal)
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the given SQL text and copies it to the clipboard. Empty text does nothing. The
    ''' clipboard is cleared before SetText so no earlier content in other formats remains beside
    ''' the text.
    ''' </summary>
    Public Function DimeUltimaSQL(UltimaSql As String) As Boolean
        Try
            If UltimaSql <> "" Then
                MsgBox(UltimaSql, , "Ultima SQL")
                My.Computer.Clipboard.Clear()
                My.Computer.Clipboard.SetText(UltimaSql)
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Prompts until an acceptable number is entered. Without ConfirmarCero any value, including 0,
    ''' ends the loop. With it, a 0 asks for confirmation, and answering No shows the input box
    ''' again.
    ''' </summary>
    Public Function PreguntaCantidad(Texto As String, ConfirmarCero As Boolean) As Double
        Try
            Dim ret As Double
            Do
                ret = InputBox(Texto).A_Double
                If ret = 0 And ConfirmarCero Then
                    If MsgBox("¿Desea asignar un valor igual a cero?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Do
                Else
                    Exit Do
                End If
            Loop
            Return ret
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Resolves an expediente code from its NUMERO. A single match is returned directly. Several
    ''' matches open a selection screen ordered by EXPEDIENTE, and the user's pick is returned. No
    ''' match, a non-numeric count or Numero &lt;= 0 gives "".
    ''' </summary>
    Public Function DimeExpediente(Optional ByVal Numero As Integer = 0) As String
        Try
            If Numero > 0 Then
                Dim NumRegs As String = _Sesion.Db.DimeValorCampo("SELECT COUNT(EXPEDIENTE) FROM TB_EXPEDIENTES WHERE NUMERO=" & Numero)
                If IsNumeric(NumRegs) Then
                    Select Case CInt(NumRegs)
                        Case 1
                            Return _Sesion.Db.DimeValorCampo("SELECT EXPEDIENTE FROM TB_EXPEDIENTES WHERE NUMERO=" & Numero)
                        Case Is > 1
                            Dim wSql As String = "SELECT EXPEDIENTE,NOMBRE,* FROM TB_EXPEDIENTES"
                            If Numero > 0 Then wSql &= " WHERE NUMERO=" & Numero
                            wSql &= " ORDER BY EXPEDIENTE"
                            Return _Sesion.Db.WPantalla_SeleccionarUnDato(wSql, "Seleccione EXPEDIENTE")
                    End Select
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
            Return ""
        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Lets the user pick a source table of the given TIPO from TB_TABLAS, newest EJERCICIO first.
    ''' The chosen name is stored in the company or module field for that type. "MT" and "RM" are
    ''' accepted without storing anything. An empty pick, or an unknown type (after a message), ends
    ''' the function with the default False.
    ''' </summary>
    Public Function SeleccionarOrigenDatos(ByRef Tipo As String) As Boolean
        Try
            Dim Sql As String = "SELECT TABLA,EJERCICIO,DESCRIPCION FROM TB_TABLAS WHERE TIPO='" & Replace(Tipo, "'", "''") & "' ORDER BY EJERCICIO DESC"
            Dim Tabla As String = _Sesion.Db.WPantalla_SeleccionarUnDato(Sql, "Origen de datos " & Tipo)

            If Tabla <> "" Then
                Select Case Tipo
                    Case "MT"
                        Return True
                    Case "RM"
                        Return True
                    Case "PT"
                        _ST.Core.Empresa.TablaPT = Tabla
                        Return True
                    Case "AV-C"
                        _ST.Core.Empresa.Docs.TablaAlbVCab = Tabla
                        Return True
                    Case "AV-L"
                        _ST.Core.Empresa.Docs.TablaAlbVLin = Tabla
                        Return True
                    Case "AV-R"
                        _ST.Core.Empresa.Docs.TablaAlbVRes = Tabla
                        Return True
                    Case "FV-C"
                        TablaFraVCab = Tabla
                        Return True
                    Case "FV-L"
                        TablaFraVLin = Tabla
                        Return True
                    Case "FV-R"
                        TablaFraVRes = Tabla
                        Return True
                    Case "FV-O"
                        TablaFraVObs = Tabla
                        Return True
                    Case "FC-C"
                        TablaFraCCab = Tabla
                        Return True
                    Case "FC-L"
                        TablaFraCLin = Tabla
                        Return True
                    Case "FC-R"
                        TablaFraCRes = Tabla
                        Return True
                    Case "FC-O"
                        TablaFraCObs = Tabla
                        Return True
                    Case Else
                        MsgBox("Tipo incorrecto " & Tipo)
                End Select
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Scales a recipe (escandallo) to a wanted output quantity and writes the result into the
    ''' CantidadCalculo columns of both the header and the line table. If CantidadFinal is 0 the
    ''' user is asked for the amount. On success CantidadFinal holds the quantity used, and Ud
    ''' always receives the header's unit once the header is found.
    ''' </summary>
    Public Function CalcularEscandalloTeorico(CodigoEscandallo As String, Articulo As String, Optional ByRef CantidadFinal As Double = 0.0, Optional ByRef Ud As String = "") As Boolean
        Dim Cantidad As Double
        Try
            If CodigoEscandallo <> "" Then
                ' The same WHERE clause filters both the header and the line table, so the line
                ' table must also have Codigo and ArticuloBase columns.
                Dim sW As String = " WHERE Codigo='" & Replace(CodigoEscandallo, "'", "''") & "' AND ArticuloBase='" & Replace(Articulo, "'", "''") & "'"
                Dim TablaE As String = _Sesion.Db.SQL.ColocarPrefijoTabla("TbEscandallosT")
                Dim TablaL As String = _Sesion.Db.SQL.ColocarPrefijoTabla("TbEscandallosTLin")
                Dim Sql As String = "SELECT Descripcion,Cantidad,Ud FROM " & TablaE & sW
                Dim CV() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If CV IsNot Nothing Then
                    Dim CantidadTxt As String = ""

                    Ud = CV(2).ToString
                    Dim CantidadBase As Double
                    Dim TxtUd As String = ""


                    CantidadBase = _Sesion.Db.A_Double(CV(1))
                    ' The base quantity is the divisor of the scaling factor below, so a zero base
                    ' is rejected before any update.
                    If CantidadBase = 0 Then
                        MsgBox("EL ESCANDALLO ESTA MAL DEFINIDO. LA CANTIDAD DEBE SER DISTINTA DE CERO ")
                        Return False
                    End If
                    If Ud <> "" Then TxtUd = " (" & Ud & ")"
                    If CantidadFinal = 0 Then
                        If Util.StrInputBox("¿Cantidad" & TxtUd & " a obtener?" & vbCrLf & "Articulo:" & Articulo & vbCrLf & CV(0).ToString, CantidadTxt, True, False, "ESCANDALLO: " & CodigoEscandallo, False, False, False, False) Then
                            ' A non-numeric answer makes CDbl throw, which is caught below and
                            ' ends with False. A cancelled prompt leaves Cantidad at 0, so nothing
                            ' is written.
                            Cantidad = CDbl(CantidadTxt)
                        End If
                    Else
                        Cantidad = CantidadFinal
                    End If

                    ' Factor is wanted / base. For example, base 10 and wanted 25 give 2.5, so a
                    ' line with Cantidad 4 gets CantidadCalculo 10. The multiplication happens in
                    ' SQL on each matching line.
                    Dim Factor As Double = Cantidad / CantidadBase
                    If Cantidad <> 0 Then
                        CantidadFinal = Cantidad
                        _Sesion.Db.EjecutarSql("UPDATE " & TablaE & " SET CantidadCalculo=" & _Sesion.Db.SQL.A_Numero(Cantidad) & sW)
                        _Sesion.Db.EjecutarSql("UPDATE " & TablaL & " SET CantidadCalculo=Cantidad*" & _Sesion.Db.SQL.A_Numero(Factor) & sW)
                        Return True
                    End If

                End If
            End If


        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Increments the numeric tail of a code, keeping its width and the text before it. For
    ''' "AB009": the last 1 char "9" becomes "10" (too wide), then the last 2 chars "09" become
    ''' "10", giving "AB010". If the tail cannot grow without overflowing into a non-digit, the
    ''' result is "": "AB99" and "99" both return "".
    ''' </summary>
    Public Function DimeSiguienteCodigo(CodigoInicial As String) As String
        Try
            Dim n As Integer = 0
            Dim Respuesta As String = ""


            While n < CodigoInicial.Length
                n += 1
                ' The suffix grows one character per pass. The loop stops at the first suffix that
                ' is not numeric, so only a run of trailing digits is considered.
                Dim wNum As String = CodigoInicial.Substring(CodigoInicial.Length - n)
                If IsNumeric(wNum) Then
                    wNum = Format(CInt(wNum) + 1, StrDup(n, "0"))
                    ' A length check rejects carries that add a digit. "9"+1 formatted with "0" is
                    ' "10", so the next pass retries with a wider suffix.
                    If wNum.Length = n Then
                        Respuesta = CodigoInicial.Substring(0, CodigoInicial.Length - n) & wNum
                        Exit While
                    End If
                Else
                    Exit While
                End If
            End While

            Return Respuesta
        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Exchanges the two caller variables through ByRef. The Boolean result is never set.
    ''' </summary>
    Public Function Swap(ByRef N1 As Integer, ByRef N2 As Integer) As Boolean
        Dim Aux As Integer

        Aux = N1
        N1 = N2
        N2 = Aux
    End Function

    ''' <summary>
    ''' Appends an entry to StrTrazabilidad.Log in the application's startup folder, creating the
    ''' file if it does not exist. Each entry is a timestamp with the current user, Texto1, any
    ''' non-empty Texto2 to Texto5, and a "--" separator line. Errors are shown in a message box
    ''' with the file path instead of through `Util.MostrarError`.
    ''' </summary>
    Public Function EscribeLog(ByRef Texto1 As String, Optional ByRef Texto2 As String = "", Optional ByRef Texto3 As String = "", Optional ByRef Texto4 As String = "", Optional ByRef Texto5 As String = "") As Boolean
        Dim F As Integer
        Dim MiArchivo As String = ""
        Try
            MiArchivo = Application.StartupPath & "\" & "StrTrazabilidad.Log"
            ' FreeFile supplies an unused file number for the legacy FileOpen/PrintLine calls.
            F = FreeFile()

            If File.Exists(MiArchivo) Then
                FileOpen(F, MiArchivo, OpenMode.Append)
            Else
                FileOpen(F, MiArchivo, OpenMode.Output)
            End If

            PrintLine(F, Format(Now, "G") & "    " & _ST.Usuario)
            PrintLine(F, Texto1)
            If Texto2 <> "" Then
                PrintLine(F, Texto2)
            End If
            If Texto3 <> "" Then
                PrintLine(F, Texto3)
            End If
            If Texto4 <> "" Then
                PrintLine(F, Texto4)
            End If
            If Texto5 <> "" Then
                PrintLine(F, Texto5)
            End If

            PrintLine(F, New String("-"c, 2))
            FileClose(F)

        Catch ex As Exception
            MsgBox(ex.ToString & vbCrLf & "Archivo:" & MiArchivo)
        End Try
    End Function
    ''' <summary>
    ''' Loads a third party by COD_TERCERO from the company's third-party table into the ByRef
    ''' outputs. EsCompra selects the purchase or sales variant of the VAT series, tariff, payment
    ''' method and withholding percentage. Returns True only when the row exists; otherwise the
    ''' outputs keep whatever the caller passed in.
    ''' </summary>
    Public Function DimeDatosTercero(ByVal EsCompra As Boolean, ByVal CodTercero As String,
                                     Optional ByRef RespNombre As String = "", Optional ByRef RespOtroNombre As String = "",
                                     Optional ByRef RespSerieIva As String = "", Optional ByRef RespTarifa As String = "",
                                     Optional ByRef RespAgente As String = "", Optional ByRef RespFormaPago As String = "",
                                     Optional ByRef RespTipoDefecto As String = "",
                                     Optional ByRef RespRuta As String = "", Optional ByRef RespSigla As String = "",
                                     Optional ByRef RespDireccion As String = "",
                                     Optional ByRef RespPoblacion As String = "", Optional ByRef RespPROVINCIA As String = "", Optional ByRef RespCDPOSTAL As String = "",
                                     Optional ByRef RespNIF As String = "",
                                     Optional ByRef RespControlEnvases As Boolean = False,
                                     Optional ByRef RespNC_Tercero As String = "", Optional ByRef RespMERCADO As String = "", Optional ByRef RespSECTOR As String = "",
                                     Optional ByRef RespWWW As String = "", Optional ByRef RespEMAIL As String = "", Optional ByRef RespCodVERDE As String = "",
                                     Optional ByRef RespDIVISA As String = "",
                                     Optional ByRef RespFechaBloqueo As String = "", Optional ByRef RespEestadoPredet As String = "",
                                     Optional ByRef RespAplicarTasas As Boolean = False,
                                     Optional ByRef RespPorcIRPF As Double = 0, Optional ByRef RespRazonSocial As String = "", Optional ByRef RespSITUACION As String = "",
                                     Optional ByRef RespAGENTE2 As String = "", Optional ByRef RespAGENTE3 As String = "",
                                     Optional ByRef RespCOMERCIAL_INT As String = "", Optional ByRef RespCOD_CANAL As String = "", Optional ByRef RespCOD_CADENA As String = "",
                                     Optional ByRef RespTipoProve As String = "", Optional ByRef RespAlarFra As String = "",
                                     Optional ByRef Simplificada As Boolean = False) As Boolean

        Try
            ' The column order of this SELECT fixes the CV indexes read below (0 NOMBRE to 35
            ' SIMPLIFICADA). Inserting or moving a column shifts every later index.
            Dim Sql As String = "SELECT NOMBRE,OTRO_NOMBRE"
            If EsCompra Then
                Sql &= ",SERIE_IVA_P,TARIFA_PRO"
            Else
                Sql &= ",SERIE_IVA,TARIFA"
            End If
            Sql &= ",AGENTE"
            If EsCompra Then
                Sql &= ",FORMA_PAGO_PRO"
            Else
                Sql &= ",FORMA_PAGO"
            End If
            Sql &= ",COD_TIPO_DEFECTO,RUTA,SIGLA,DIRECCION,POBLACION,PROVINCIA,CDPOSTAL,NIF,CH_CONTROL_ENVASES,NUESTRO_CODIGO,MERCADO,SECTOR,WWW,EMAIL,COD_VERDE,DIVISA,FECHA_BLOQUEO,ESTADO_PREDET,CH_APLICAR_TASAS"
            If EsCompra Then
                Sql &= ",PORC_RETENCION"
            Else
                Sql &= ",PORC_RETENCION_CLI"
            End If
            Sql &= ",RAZON_SOCIAL,SITUACION,AGENTE2,AGENTE3,COMERCIAL_INT,COD_CANAL,COD_CADENA,COD_TIPO_P,ALAR_FRA"
            Sql &= ",SIMPLIFICADA"
            Sql &= " FROM " & _ST.Core.Empresa.TablaTerceros
            Sql &= " WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "'"
            Dim CV() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If CV IsNot Nothing Then
                RespNombre = CV(0).ToString
                RespOtroNombre = CV(1).ToString
                RespSerieIva = CV(2).ToString
                RespTarifa = CV(3).ToString
                RespAgente = CV(4).ToString
                RespFormaPago = CV(5).ToString
                RespTipoDefecto = CV(6).ToString
                RespRuta = CV(7).ToString
                RespSigla = CV(8).ToString
                RespDireccion = CV(9).ToString
                RespPoblacion = CV(10).ToString
                RespPROVINCIA = CV(11).ToString
                RespCDPOSTAL = CV(12).ToString
                RespNIF = CV(13).ToString
                ' Flag columns go through `A_Boolean` and the withholding percentage through
                ' `A_Double`. Every other field is copied as its ToString text.
                RespControlEnvases = _Sesion.Db.A_Boolean(CV(14))
                RespNC_Tercero = CV(15).ToString
                RespMERCADO = CV(16).ToString
                RespSECTOR = CV(17).ToString
                RespWWW = CV(18).ToString
                RespEMAIL = CV(19).ToString
                RespCodVERDE = CV(20).ToString
                RespDIVISA = CV(21).ToString
                RespFechaBloqueo = CV(22).ToString
                RespEestadoPredet = CV(23).ToString
                RespAplicarTasas = _Sesion.Db.A_Boolean(CV(24))
                RespPorcIRPF = _Sesion.Db.A_Double(CV(25))
                RespRazonSocial = CV(26).ToString
                RespSITUACION = CV(27).ToString
                RespAGENTE2 = CV(28).ToString
                RespAGENTE3 = CV(29).ToString
                RespCOMERCIAL_INT = CV(30).ToString
                RespCOD_CANAL = CV(31).ToString
                RespCOD_CADENA = CV(32).ToString
                RespTipoProve = CV(33).ToString
                RespAlarFra = CV(34).ToString
                Simplificada = _Sesion.Db.A_Boolean(CV(35))
                Return True
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Checks a DNI/NIF by rebuilding it from its number and comparing the result with the input.
    ''' For example, "12345678Z" rebuilds to "12345678Z" and passes. DNI is ByRef and is overwritten
    ''' with the rebuilt value, so a digits-only "12345678" returns False but leaves "12345678Z" in
    ''' the caller's variable. The comparison is case-sensitive, so a lowercase letter fails.
    ''' </summary>
    Public Function DNI_EsCorrecto(ByRef DNI As String) As Boolean
        Try
            Dim DNISAVE As String = DNI
            If DNI <> "" Then
                Dim DNINUM As Long = 0
                If IsNumeric(DNI) Then
                    DNINUM = CLng(DNI)
                Else
                    ' When the whole text is not a number, the last character is taken as the
                    ' letter and the rest must be numeric. Otherwise the result is False.
                    If IsNumeric(DNI.Substring(0, DNI.Length - 1)) Then
                        DNINUM = CLng(DNI.Substring(0, DNI.Length - 1))
                    Else
                        Return False
                    End If
                End If
                If DNINUM <> 0 Then
                    DNI = DNINUM.ToString
                    ' Seven-digit numbers are padded with a leading zero so the rebuilt value has
                    ' eight digits before the letter.
                    If DNI.Length = 7 Then
                        DNI = "0" & DNI
                    End If
                    DNI = DNI & ModFunciones.DimeDC_Nif(DNINUM)
                End If

                If DNISAVE = DNI Then Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Valid when the check character computed by `CIF_DimeDC` equals the last character of Cif,
    ''' ignoring case. An empty computed value (wrong length after cleaning) gives False.
    ''' </summary>
    Public Function CIF_EsCorrecto(ByVal Cif As String) As Boolean
        Try
            Dim Primero As String = CIF_DimeDC(Cif)
            If Primero <> "" Then
                If Primero.ToUpper = Cif.Substring(Cif.Length - 1).ToUpper Then Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Normalises a CIF for checking: trims it, removes dots, spaces, hyphens, slashes, backslashes
    ''' and underscores, and uppercases it. For example, " a-58.818.501 " becomes "A58818501".
    ''' </summary>
    Public Function CIF_Arregla(ByVal CIF As String) As String
        Try
            CIF = CIF.Trim
            CIF = CIF.Replace(".", "")
            CIF = CIF.Replace(" ", "")
            CIF = CIF.Replace("-", "")
            CIF = CIF.Replace("/", "")
            CIF = CIF.Replace("\", "")
            CIF = CIF.Replace(".", "")
            CIF = CIF.Replace("_", "")
            CIF = CIF.ToUpper

            Return CIF
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return CIF
        End Try
    End Function
    ''' <summary>
    ''' Computes the CIF check character from the cleaned 8- or 9-character code, or returns "" for
    ''' any other length. PJ decides whether the result is a digit or a letter A-J. Traced for
    ''' "A58818501": even-position digits 8+1+5=14; odd-position digits doubled and digit-summed
    ''' 5→10→1, 8→16→7, 8→16→7, 0→0 give 15. The total 29 ends in 9, 10-9=1, and since "A" selects a
    ''' digit the result is "1", which matches the last character.
    ''' </summary>
    Public Function CIF_DimeDC(ByVal Cif As String, Optional ByVal DarMensajeError As Boolean = True) As String
        Dim AC As Integer
        Try
            Dim B As Integer
            Dim C As Integer
            Dim D As Integer
            Dim PJ As Boolean


            PJ = False
            Cif = CIF_Arregla(Cif)
            If Cif.Length = 9 Or Cif.Length = 8 Then
                Select Case Cif.Substring(0, 1)
                    Case "K", "P", "Q", "S"
                        PJ = False
                    Case "A", "B", "E", "H"
                        PJ = True
                    ' For other leading characters, a 9-character code whose last character is a
                    ' digit, or any 8-character code, gets a numeric check. A 9-character code
                    ' ending in a letter gets the letter form.
                    Case Else
                        Dim UltimoDig As String
                        If Cif.Length = 9 Then
                            UltimoDig = Cif.Substring(Cif.Length - 1)
                            If IsNumeric(UltimoDig) Then
                                PJ = True
                            End If
                        Else
                            PJ = True
                        End If
                End Select

                B = Cif.Substring(2, 1).A_Integer
                B += Cif.Substring(4, 1).A_Integer
                B += Cif.Substring(6, 1).A_Integer

                ' Positions 1, 3, 5 and 7 are doubled. A two-digit product is reduced to the sum
                ' of its digits (16 → 1+6 = 7). AC is declared outside the Try and starts at 0.
                For N As Integer = 1 To 7 Step 2
                    C = Cif.Substring(N, 1).A_Integer * 2
                    Dim NTstr As String = Format(C, "")
                    If NTstr.Length = 2 Then
                        C = NTstr.Substring(0, 1).A_Integer + NTstr.Substring(1, 1).A_Integer
                    End If
                    AC += C
                Next

                C = B + AC
                Dim STR As String = Format(C, "")

                D = CInt(STR.Substring(STR.Length - 1))
                ' The check value is 10 minus the last digit of the total, with 10 folded to 0, so
                ' it is always 0-9.
                Dim DC As Integer = 10 - D
                If DC = 10 Then DC = 0

                If PJ = True Then
                    Return Format(DC, "")
                Else
                    ' Letter form maps 1-9 to A-I and 0 to J.
                    Select Case DC
                        Case 1
                            Return "A"
                        Case 2
                            Return "B"
                        Case 3
                            Return "C"
                        Case 4
                            Return "D"
                        Case 5
                            Return "E"
                        Case 6
                            Return "F"
                        Case 7
                            Return "G"
                        Case 8
                            Return "H"
                        Case 9
                            Return "I"
                        Case 0
                            Return "J"
                    End Select
                End If
            End If
            Return ""
        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the letter at position (Numero Mod 23)+1 of the 23-letter table. For example,
    ''' 12345678 Mod 23 = 14 selects the 15th letter, "Z".
    ''' </summary>
    Public Function DimeDC_Nif(ByRef Numero As Long) As String
        Try
            Dim Posicion As Integer
            Dim Letra As String

            Posicion = CInt(Numero Mod 23)
            Posicion = Posicion + 1
            Letra = Mid("TRWAGMYFPDXBNJZSQVHLCKE", Posicion, 1)

            Return Letra

        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the two account check digits from 4-digit bank and branch codes and an account of up
    ''' to 10 digits, or "" when the lengths do not fit. Cuenta is ByRef and is left-padded with
    ''' zeros to 10 digits in the caller's variable.
    ''' </summary>
    Public Function DimeDC_CuentaBancaria(ByRef Banco As String, ByRef Sucursal As String, ByRef Cuenta As String) As String
        Try
            Dim Total As Double
            Dim DC1 As String
            Dim DC2 As String
            Dim Digitos As String

            If Len(Banco) = 4 And Len(Sucursal) = 4 And Len(Cuenta) <= 10 Then
                If Len(Cuenta) < 10 Then
                    Cuenta = New String("0"c, 10 - Len(Cuenta)) & Cuenta
                End If

                ' The first digit weighs bank and branch digits by 7,3,6,1,2,4,8,5. For example,
                ' bank 2100 and branch 0418 give 14+3+0+0+0+16+8+40 = 81, and 81 Mod 11 = 4, so
                ' DC1 is "4". A remainder of 10 is written as 1.
                Total = Mid(Banco, 1, 1).A_Double * 7
                Total = Total + (Mid(Banco, 2, 1).A_Double * 3)
                Total = Total + (Mid(Banco, 3, 1).A_Double * 6)
                Total = Total + (Mid(Banco, 4, 1).A_Double * 1)
                Total = Total + (Mid(Sucursal, 1, 1).A_Double * 2)
                Total = Total + (Mid(Sucursal, 2, 1).A_Double * 4)
                Total = Total + (Mid(Sucursal, 3, 1).A_Double * 8)
                Total = Total + (Mid(Sucursal, 4, 1).A_Double * 5)
                Total = Total Mod 11
                If Total = 10 Then Total = 1
                DC1 = Format(Total, "")

                ' The second digit applies the same reduction to the ten account digits with
                ' weights 10,9,7,3,6,1,2,4,8,5.
                Total = Mid(Cuenta, 1, 1).A_Double * 10
                Total = Total + (Mid(Cuenta, 2, 1).A_Double * 9)
                Total = Total + (Mid(Cuenta, 3, 1).A_Double * 7)
                Total = Total + (Mid(Cuenta, 4, 1).A_Double * 3)
                Total = Total + (Mid(Cuenta, 5, 1).A_Double * 6)
                Total = Total + (Mid(Cuenta, 6, 1).A_Double * 1)
                Total = Total + (Mid(Cuenta, 7, 1).A_Double * 2)
                Total = Total + (Mid(Cuenta, 8, 1).A_Double * 4)
                Total = Total + (Mid(Cuenta, 9, 1).A_Double * 8)
                Total = Total + (Mid(Cuenta, 10, 1).A_Double * 5)
                Total = Total Mod 11
                If Total = 10 Then Total = 1
                DC2 = Format(Total, "")

                Digitos = DC1 & DC2

            Else
                Digitos = ""
            End If

            Return Digitos
        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Outlines a rounded rectangle on Superficie: four straight edges inset by Espesor, plus a
    ''' quarter arc of diameter 2*Radio at each corner. Without a pen, a blue pen of width Espesor/2
    ''' is created here and disposed in Finally. A caller's pen is never disposed. Drawing errors
    ''' are silently swallowed.
    ''' </summary>
    Public Function DibujarContornoOval(ByVal Superficie As System.Drawing.Graphics, ByVal AnchoControl As Single, ByVal AltoControl As Single,
                                            Optional ByVal Radio As Single = 20, Optional ByVal Espesor As Single = 2, Optional ByVal Pluma As Pen = Nothing) As Boolean
        Dim PlumaPropia As Boolean = False
        Try
            Dim _Med As Single = Espesor / 2

            If Pluma Is Nothing Then
                Pluma = New Pen(Color.Blue, _Med)
                PlumaPropia = True
            End If

            ' SUPERIOR
            Superficie.DrawLine(Pluma, Radio + _Med, Espesor, AnchoControl - (Radio + _Med), Espesor)
            ' INFERIOR
            Superficie.DrawLine(Pluma, Radio + (_Med), AltoControl - (Espesor), AnchoControl - (Radio + _Med), AltoControl - (Espesor))
            ' IZQUIERDA
            Superficie.DrawLine(Pluma, Espesor, Radio + _Med, Espesor, AltoControl - (Radio + _Med))
            ' DERECHA
            Superficie.DrawLine(Pluma, AnchoControl - (Espesor), Radio + _Med, AnchoControl - (Espesor), AltoControl - (Radio + _Med))

            ' Each corner is a 90° arc in its own bounding square. Top-left sweeps 180→270 and
            ' top-right 270→360. Bottom-left starts at 180 and sweeps back -90, covering 90→180,
            ' and bottom-right covers 0→90.
            Superficie.DrawArc(Pluma, Espesor, Espesor, Radio * 2, Radio * 2, 180, 90)
            Superficie.DrawArc(Pluma, AnchoControl - Radio * 2 - (Espesor), Espesor, Radio * 2, Radio * 2, 270, 90)

            Superficie.DrawArc(Pluma, Espesor, AltoControl - Radio * 2 - (Espesor), Radio * 2, Radio * 2, 180, -90)
            Superficie.DrawArc(Pluma, AnchoControl - Radio * 2 - (Espesor), AltoControl - Radio * 2 - (Espesor), Radio * 2, Radio * 2, 0, 90)


        Catch ex As Exception

        Finally
            If PlumaPropia AndAlso Pluma IsNot Nothing Then Pluma.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Generates the next id of the form prefix + five-digit counter. Unless NoPonerFecha is set,
    ''' the prefix is extended with the current year, month and day (two digits each) and the
    ''' workstation code, so counters restart per day and per workstation. No existing id gives
    ''' prefix + "00001"; a highest existing "...00041" gives "...00042".
    ''' </summary>
    Public Function DimeNuevoId(Tabla As String, CampoId As String, Optional Prefijo As String = "", Optional NoPonerFecha As Boolean = False) As String
        Try
            Dim Cadena As String
            If Not NoPonerFecha Then
                Prefijo &= Format(Now, "yy") & Format(Now, "MM") & Format(Now, "dd") & _ST.Core.Puesto
            End If
            Cadena = "SELECT " & CampoId & " FROM " & Tabla
            ' The five underscores in LIKE match exactly five characters after the prefix, so ids
            ' with a different tail length are ignored. Because that tail is fixed width,
            ' descending text order puts the highest counter first.
            Cadena &= " WHERE " & CampoId & " LIKE '" & Replace(Prefijo, "'", "''") & "_____'"
            Cadena &= " ORDER BY " & CampoId & " DESC"

            Dim wId As String
            wId = _Sesion.Db.DimeValorCampo(Cadena)

            If wId = "" Then
                Return Prefijo & "00001"
            Else
                Return Prefijo & Format(CInt(wId.Substring(Prefijo.Length)) + 1, "00000")
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Grants record editing when the AccesoEditarRegistro setting, ignoring case, is one of 1, -1,
    ''' S, SI, T or TRUE. Any other value gives False.
    ''' </summary>
    Public Function TengoAccesoRegistros() As Boolean
        Try
            Dim r As String = _ST.Core.ParametroConfiguracion("AccesoEditarRegistro")
            Select Case r.ToUpper
                Case "1", "-1", "S", "SI", "T", "TRUE"
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills the ListView with one item per column of the query. Subitem 1 holds the first row's
    ''' value ("" when there are no rows), subitem 2 an empty description, and subitem 3 the raw
    ''' column name that `PonDescripcionLv` matches later. The ZA_COLUMNAS catalogue for Tabla then
    ''' supplies display names.
    ''' </summary>
    Public Function LV_RellenaListaCampos(LV As ListView, Campos As String, Tabla As String, Condicion As String) As Boolean
        Try
            LV.Items.Clear()
            Dim Sql As String = "SELECT " & Campos & " FROM " & Tabla
            If Condicion <> "" Then
                Sql &= " WHERE " & Condicion
            End If
            Dim Dt As DataTable = _Sesion.Db.DataTable(Sql)
            If Dt IsNot Nothing Then
                Dim R As DataRow = Nothing
                If Dt.Rows.Count > 0 Then R = Dt.Rows(0)
                For n As Integer = 0 To Dt.Columns.Count - 1
                    Dim LVI As New System.Windows.Forms.ListViewItem
                    Dim texto As String = Dt.Columns(n).ColumnName
                    LVI.Text = texto
                    LVI.SubItems.Add(If(R Is Nothing, "", R(n).ToString))
                    LVI.SubItems.Add("")
                    LVI.SubItems.Add(texto)

                    LV.Items.Add(LVI)
                Next

            End If

            Dt = Nothing
            Sql = "SELECT CAMPO,NOMBRE,DESCRIPCION FROM ZA_COLUMNAS WHERE TABLA='" & Replace(Tabla, "'", "''") & "'"
            Dt = _Sesion.Db.DataTable(Sql)
            If Dt IsNot Nothing Then
                For Each R As DataRow In Dt.Rows
                    Dim c As String = R(0).ToString
                    For Each LVI As ListViewItem In LV.Items
                        ' This match is exact and case-sensitive on the item text. A description
                        ' is applied only together with a non-empty NOMBRE, unlike
                        ' `PonDescripcionLv`, which sets each field on its own.
                        If LVI.Text = c Then
                            If R(1).ToString <> "" Then
                                LVI.Text = R(1).ToString
                                LVI.SubItems(2).Text = R(2).ToString
                            End If
                        End If
                    Next
                Next
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

End Module
End Namespace
