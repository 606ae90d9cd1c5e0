' Checks a customer's credit risk against the amount granted. ComprobarRiesgoCliente first lets
' FraVCalculaRiesgoTercero refresh the pending invoice total in TB_CREDITOS. It then reads the
' granted amount, total risk, average collection days and unpaid amount through DimeDatosRiesgo,
' and adds closed delivery notes still pending by a configured field. Finally it shows the summary
' to the user and can block the customer. The read must come after the refresh so that
' TOTAL_RIESGO includes the current pending invoices.
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa

        Partial Public Class __Clientes
            Inherits NorsaNia.__Maestro


            ''' <summary>
            ''' Returns True whenever the check ran, whether or not the risk is exceeded. It returns
            ''' False only when the risk database cannot be reached or an error occurs. The figures
            ''' come back through RespCreditoMax and RespRiesgoTotal. NoRecalcularRiesgoFras skips
            ''' the refresh and uses TB_CREDITOS as stored.
            ''' </summary>
            Public Function ComprobarRiesgoCliente(CodTercero As String, Optional DarInformacion As Boolean = False, Optional ByRef RespCreditoMax As Double = 0, Optional ByRef RespRiesgoTotal As Double = 0, Optional NoRecalcularRiesgoFras As Boolean = False) As Boolean
                Try
                    'Antes de nada, calculamos el riesgo de su facturación
                    If Not NoRecalcularRiesgoFras Then
                        _core.Empresa.Clientes.FraVCalculaRiesgoTercero(CodTercero)
                    End If

                    ' These Static locals keep their values between calls on the same object, so
                    ' the configuration is read only on the first call. Later changes to those
                    ' parameters are not seen by that object.
                    Static CargadoParametros As Boolean
                    Static BaseDeDatosDeRiesgos As String
                    Static CampoPendienteFiscal As String
                    Static TablaAlbaranesPendFiscales As String
                    Static BloquearAutomCliente As Boolean


                    If CargadoParametros = False Then
                        BaseDeDatosDeRiesgos = Me._core.ParametroConfiguracion("RiesgoBaseDatos")
                        CampoPendienteFiscal = Me._core.ParametroConfiguracion("AlbVCampoRiesgo")
                        TablaAlbaranesPendFiscales = Me._core.ParametroConfiguracion("TablaRiesgoAlbV")
                        BloquearAutomCliente = Me._core.ParametroConfiguracion("RiesgoBloqueoAut").A_Boolean
                        CargadoParametros = True
                    End If
                    Dim Consulta As String

                    Dim ImporteConcedido As Double
                    Dim RiesgoCliente As Double
                    Dim DiasMedioCobro As Double
                    Dim Impagado As Double
                    Dim RiesgoAlbaranesPendientesFiscal As Double


                    ' When a risk database is configured, a SQL Server connection to it is opened
                    ' only to check that it can connect, and is then disposed. The risk data below
                    ' is still read through this master's own connection.
                    If BaseDeDatosDeRiesgos <> "" Then
                        Dim CNX As New SW.__DB(SL.__DB.TiposConexion.SqlServer, BaseDeDatosDeRiesgos, "", Nothing, "", "", 45, "")
                        If CNX.Conectar = False Then
                            MsgBox("Error al iniciar base de datos de riesgo " & BaseDeDatosDeRiesgos)
                            Return False
                        End If
                        CNX.Conexion.Dispose()
                    End If

                    'Obtenemos datos del riesgo del cliente
                    Dim HayDatos As Boolean = DimeDatosRiesgo(CodTercero, ImporteConcedido, RiesgoCliente, DiasMedioCobro, Impagado)
                    If HayDatos Then
                        Dim ExcedidoDelRiesgo As Boolean = False

                        ' With nothing granted, the limit is not checked, so the customer is never
                        ' reported as exceeded.
                        If ImporteConcedido > 0 Then

                            ' The sum uses the amount column that matches the company currency.
                            If Me._core.Empresa.Moneda = Me._core.MonedaPts Then
                                Consulta = "TOTAL_PTS"
                            Else
                                Consulta = "TOTAL_EUR"
                            End If

                            ' CH_EXP_SIGES is the default flag column. Because the variable is
                            ' Static, the default also stays for later calls.
                            If CampoPendienteFiscal = "" Then CampoPendienteFiscal = "CH_EXP_SIGES"

                            ' Without a configured table, pending notes are this customer's
                            ' closed, non-cancelled notes whose field is unset: NULL for
                            ' COD_FACTURA, and 0 or NULL for any other field. With a configured
                            ' table, its TOTAL column for the customer is read as it is.
                            If TablaAlbaranesPendFiscales = "" Then
                                Dim SinPendienteFiscal As String
                                Select Case CampoPendienteFiscal
                                    Case "COD_FACTURA"
                                        SinPendienteFiscal = " AND " & CampoPendienteFiscal & " IS NULL "
                                    Case Else
                                        SinPendienteFiscal = " AND (" & CampoPendienteFiscal & "=0 OR " & CampoPendienteFiscal & " IS NULL) "
                                End Select
                                Consulta = "SELECT SUM(" & Consulta & ") FROM " & Me._core.Empresa.Docs.TablaAlbVCab & _
                                            " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'") & " AND FECHA_CIERRE IS NOT NULL AND FECHA_ANULACION IS NULL " & SinPendienteFiscal
                            Else
                                Consulta = "SELECT TOTAL FROM " & TablaAlbaranesPendFiscales & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'")
                            End If

                            RiesgoAlbaranesPendientesFiscal = Me._DB.DimeValorCampo(Consulta).A_Double
                            ' Reaching the limit already counts as excess. A grant of 1000 with
                            ' invoice risk 700 and notes 300 gives 1000 >= 1000, so the warning
                            ' shows an excess of 0.
                            If (RiesgoCliente + RiesgoAlbaranesPendientesFiscal) >= ImporteConcedido Then ExcedidoDelRiesgo = True

                        End If


                        ' From here on, Consulta is reused as the text of the risk summary that
                        ' every dialog below appends.
                        Consulta = vbNewLine & "CREDITO CONCEDIDO:" & Format(ImporteConcedido, Me._core.FormatoEur)
                        Consulta = Consulta & vbNewLine
                        Consulta = Consulta & vbNewLine & "RIESGO FACTURAS:" & Format(RiesgoCliente, Me._core.FormatoEur)
                        If Impagado > 0 Then
                            Consulta = Consulta & "******De los cuales, IMPAGADOS: " & Format(Impagado, Me._core.FormatoEur)
                        End If
                        If RiesgoAlbaranesPendientesFiscal <> 0 Then
                            Consulta = Consulta & vbLf & "RIESGO ALBARANES:" & Format(RiesgoAlbaranesPendientesFiscal, Me._core.FormatoEur)
                        End If
                        Consulta = Consulta & vbNewLine
                        Consulta = Consulta & vbNewLine & "RIESGO TOTAL: " & Format(RiesgoCliente + RiesgoAlbaranesPendientesFiscal, Me._core.FormatoEur)
                        Consulta = Consulta & vbNewLine
                        If DiasMedioCobro > 0 Then
                            Consulta = Consulta & vbNewLine & "DIAS P.M.COBRO: " & Format(DiasMedioCobro, "0.#")
                        End If

                        If ExcedidoDelRiesgo Then
                            ' Exceeding the limit always shows a critical message, whatever
                            ' DarInformacion says. It also blocks the customer with reason EXCESO
                            ' RIESGO when RiesgoBloqueoAut is set.
                            Dim Mensaje As String = New String("*"c, 50)
                            Mensaje = Mensaje & vbNewLine & "EXCESO DE RIESGO DEL CLIENTE:" & CodTercero
                            Mensaje = Mensaje & vbNewLine & "EXCESO = " & Format(RiesgoCliente + RiesgoAlbaranesPendientesFiscal - ImporteConcedido, Me._core.FormatoEur)
                            Mensaje = Mensaje & vbNewLine & New String("*"c, 50) & vbNewLine & Consulta
                            MsgBox(Mensaje, MsgBoxStyle.Critical)
                            If BloquearAutomCliente Then
                                Me._core.Empresa.Terceros.BloquearTercero(CodTercero, "EXCESO RIESGO")
                            End If
                        Else
                            ' Within the limit, a message appears only on request. The remaining
                            ' amount is the grant minus both risks, for example 1000 - 200 - 500 =
                            ' 300.
                            If DarInformacion Then
                                If Impagado > 0 Then
                                    MsgBox("RIESGO ADMISIBLE DEL CLIENTE:" & CodTercero & vbNewLine & "----LE QUEDAN: " & Format(ImporteConcedido - RiesgoAlbaranesPendientesFiscal - RiesgoCliente, Me._core.FormatoEur) & vbNewLine & Consulta, MsgBoxStyle.Critical) ''ENTIENDO QUE SI EXISTE IMPAGADO, SE INFORME PENDIENTE A COBRAR 
                                Else
                                    MsgBox("RIESGO ADMISIBLE DEL CLIENTE:" & CodTercero & vbNewLine & "----LE QUEDAN: " & Format(ImporteConcedido - RiesgoAlbaranesPendientesFiscal - RiesgoCliente, Me._core.FormatoEur) & vbNewLine & Consulta, MsgBoxStyle.Information)
                                End If
                            End If
                        End If
                    Else
                        If DarInformacion Then MsgBox("SIN INFORMACION DE RIESGO")
                    End If

                    ' The outputs are set even when there is no risk data or the limit was not
                    ' checked; in those cases the note risk is 0.
                    RespCreditoMax = ImporteConcedido
                    RespRiesgoTotal = RiesgoCliente + RiesgoAlbaranesPendientesFiscal
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' Recomputes the customer's pending invoice amount for the current company and writes
            ''' it to PTE_RECIBIR in TB_CREDITOS. It then rebuilds TOTAL_RIESGO from PTE_RECIBIR,
            ''' CARTERA, NEGOCIADO and IMPAGADO. It runs only when FraVComprobarRiesgo is non-zero,
            ''' and returns the sum written, or 0 when disabled or on error.
            ''' </summary>
            Protected Friend Function FraVCalculaRiesgoTercero(CodTercero As String) As Double
                Try
                    Static MirarParam As Boolean
                    Static ComprobarFra As Boolean
                    If Not MirarParam Then
                        ComprobarFra = Me._core.ParametroConfiguracion("FraVComprobarRiesgo").A_Integer <> 0
                    End If
                    If ComprobarFra Then
                        Dim PteCobroFra As Double
                        Dim CondClientesTercero As String = " EMPRESA=" & Me._core.Sistema.Empresa.Codigo.SQL_EntreComillas("'") & " AND COD_TERCERO=" & CodTercero.SQL_EntreComillas("'")
                        Dim Consulta As String = "SELECT SUM(IMPORTE_PENDIENTE) FROM " & Me._core.Empresa.Docs.FraV.Tabla & " WHERE " & CondClientesTercero
                        Dim vRes() As Object = Me._DB.DimeValorCampos(Consulta)
                        ' No result row counts as nothing pending.
                        If vRes IsNot Nothing Then
                            PteCobroFra = Me._DB.A_Double(vRes(0))
                        Else
                            PteCobroFra = 0
                        End If
                        Dim Modificados As Integer

                        'Actualizamos, si no hay es que ha desaparecido el riesgo y debemos
                        '   de actualizarlo a cero, por eso no se comprueba antes si hay registros que modificar
                        Modificados = Me._DB.EjecutarSql("UPDATE TB_CREDITOS SET PTE_RECIBIR=" & Me._DB.SQL.A_Numero(PteCobroFra) & " WHERE " & CondClientesTercero, False)
                        ' The full sum was written to every matching row, so with several rows it
                        ' is split evenly. For example, 900 pending over 3 rows leaves 300 in
                        ' each, and their total still equals the sum.
                        If Modificados > 1 Then
                            Consulta = "UPDATE TB_CREDITOS SET PTE_RECIBIR=PTE_RECIBIR/" & Modificados & " WHERE " & CondClientesTercero
                            Me._DB.EjecutarSql(Consulta, False)
                        End If
                        ' The total is rebuilt on every run so that TOTAL_RIESGO reflects the
                        ' PTE_RECIBIR just written.
                        Consulta = "UPDATE TB_CREDITOS SET TOTAL_RIESGO=PTE_RECIBIR+CARTERA+NEGOCIADO+IMPAGADO WHERE " & CondClientesTercero
                        Me._DB.EjecutarSql(Consulta, False)

                        Return PteCobroFra
                    Else
                        Return 0
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return 0
                End Try
            End Function


            ''' <summary>
            ''' Reads the customer's credit row into the ByRef outputs in column order
            ''' IMP_CONCEDIDO, TOTAL_RIESGO, DIAS_PMC, IMPAGADO. When there is no row, the outputs
            ''' keep the values passed in.
            ''' </summary>
            Private Function DimeDatosRiesgo(CodTercero As String, ByRef ImporteConcedido As Double, ByRef RiesgoCliente As Double, ByRef DiasPMC As Double, ByRef Impagado As Double) As Boolean
                Try
                    Dim Consulta As String = "SELECT IMP_CONCEDIDO,TOTAL_RIESGO,DIAS_PMC,IMPAGADO FROM TB_CREDITOS WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas("'")
                    Dim vRes() As Object = Me._DB.DimeValorCampos(Consulta)
                    If vRes IsNot Nothing Then
                        ImporteConcedido = Me._DB.A_Double(vRes(0))
                        RiesgoCliente = Me._DB.A_Double(vRes(1))
                        DiasPMC = Me._DB.A_Double(vRes(2))
                        Impagado = Me._DB.A_Double(vRes(3))
                    End If
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class


    End Class
End Class
