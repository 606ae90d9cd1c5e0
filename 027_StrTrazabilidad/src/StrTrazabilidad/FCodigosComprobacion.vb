' Checks scanned labels at a packing station: codes typed or scanned into TCodigo are sorted by
' length, with exactly 13 characters buffered as EAN-13 codes and any other length taken as an
' SSCC that closes the group. GrabarLog reads the SSCC, looks up the article of its product record
' and checks every buffered EAN against that article's prefixes, EAN and check digit. It shows the
' result in LV, writes a line to a daily CSV file and bumps the OK or KO counter. CodigosEan and
' ContEan are shared between Procesar and GrabarLog and are emptied by ReiniciarContador after
' each SSCC, so Load must run first to allocate the buffer and set the log path.
Imports PelvoTra
Imports StrA3Db
Imports NorsaNia
Imports DevExpress.Pdf
Imports StrExtensiones
Imports SW.Util

Namespace StrTrazabilidad
Public Class FCodigosComprobacion
    Dim CarpetaLog As String
    Dim ArchivoLog As String
    ''' <summary>
    ''' Buffered EAN-13 scans; only slots 0 to ContEan-1 are meaningful.
    ''' </summary>
    Dim CodigosEan() As String
    ''' <summary>
    ''' Number of EANs scanned since the last SSCC or reset.
    ''' </summary>
    Dim ContEan As Integer

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub


    Private Sub FCodigosComprobacion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F2
                    TCodigo.Focus()
                    TCodigo.SelectAll()

                Case Keys.F4

                Case Keys.F12
                    Me.Close()
            End Select

        Catch ex As Exception

        End Try
    End Sub
    Private Sub FCodigosComprobacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            ' The folder is joined to the file name without adding a separator, so the configured
            ' value needs its trailing backslash.
            CarpetaLog = _ST.Core.ParametroConfiguracion("CarpetaLogEscaner")
            If CarpetaLog = "" Then CarpetaLog = "C:\"
            ' One log file per day, named by the date as yyyyMMdd.csv; the label shows only the
            ' name, and the full path is kept for writing.
            ArchivoLog = Format(Now, "yyyyMMdd") + ".csv"
            LLog.Text = "LOG: " + ArchivoLog
            ArchivoLog = CarpetaLog + ArchivoLog
            ' Allocates CodigosEan, which Procesar indexes directly, so it must run before the
            ' first scan.
            ReiniciarContador()


        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TCodigo_Enter(sender As Object, e As EventArgs) Handles TCodigo.Enter
        TCodigo.SelectAll()
    End Sub

    Private Sub TCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles TCodigo.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.Enter
                    Procesar()

            End Select

        Catch ex As Exception

        End Try
    End Sub
    Private Function Procesar() As Boolean
        Try

            Dim Cod As String = TCodigo.Text

            ' Exit Try still runs the Finally block, so an empty box is simply cleared.
            If Cod = "" Then Exit Try
            Select Case Cod.Length
                Case 13
                    CodigosEan(ContEan) = Cod
                    ContEan += 1

                    ' The array holds 21 slots, so the 19th EAN is stored at index 18 and then
                    ' triggers the warning and a reset that discards all buffered codes.
                    If ContEan > 18 Then
                        MsgBox("¿QUE ESTAS HACIENDO? LLAMA AL ENCARGADO.")
                        ReiniciarContador()
                    End If

                ' Every other length, shorter ones included, is handed to GrabarLog as an SSCC.
                Case Else
                    GrabarLog(Cod)
            End Select



        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            TCodigo.Text = ""
        End Try
    End Function
    Private Function GrabarLog(SSCC As String) As Boolean
        Try

            Dim Csg As String = ""
            Dim Art As String = ""
            Dim Valido As Boolean = True

            ' The placeholder is 6 characters long and so falls into the invalid branch below.
            If SSCC = "" Then SSCC = "(Nulo)"

            Select Case SSCC.Length
                Case Is <= 13
                    Valido = False
                    Csg = "******SSCC INCORRECTO <13*****"

                Case Else
                    ' A leading "00" application identifier is dropped; for example 20 characters
                    ' starting with "00" leave 18, while 14 to 17 remaining characters are
                    ' rejected and more than 18 are cut to the first 18.
                    If SSCC.Substring(0, 2) = "00" Then
                        SSCC = SSCC.Substring(2)
                    End If

                    Select Case SSCC.Length
                        Case 18

                        Case Is > 18
                            SSCC = SSCC.Substring(0, 18)
                        Case Else
                            Valido = False
                            Csg = "******SSCC INCORRECTO*****"
                    End Select

                    If Valido Then
                        ' The product ID is the 13 characters from index 5 of the 18-character
                        ' SSCC.
                        Dim IDPT As String = SSCC.Substring(5)
                        Art = _Sesion.Db.DimeValorCampo("SELECT COD_ARTICULO FROM " + _ST.Core.Empresa.TablaPT + " WHERE ID=" + _Sesion.Db.SQL.PonComillas(IDPT))
                        If Art = "" Then
                            Csg = "No encontrado " + IDPT
                            Valido = False
                        Else
                            ' An SSCC with no EAN scanned before it always fails.
                            If ContEan = 0 Then
                                Csg = "*MAL ESCANEADO - NO HAY EAN13*"
                                Valido = False
                            Else
                                Dim EAN_Art As String = _ST.Core.Empresa.Articulos.ValorCampo(Art, "EAN_FABRICANTE2", False).ToString
                                Dim EanPreImporte As String = _ST.Core.Empresa.Articulos.ValorCampo(Art, "ETI_EAN_PRE_IMPORTE", False).ToString
                                Dim EanPrePeso As String = _ST.Core.Empresa.Articulos.ValorCampo(Art, "ETI_EAN_PRE_PESO", False).ToString
                                ' A code passes if its first 7 characters match the article's
                                ' price or weight prefix, or if its first 12 match those of
                                ' EAN_FABRICANTE2 when that value has at least 12 characters.
                                For f As Integer = 0 To ContEan - 1
                                    Dim Bien As Boolean = False
                                    Dim PreEan13 As String = CodigosEan(f).Substring(0, 7)
                                    If PreEan13 = EanPreImporte Then
                                        Bien = True
                                    Else
                                        If PreEan13 = EanPrePeso Then
                                            Bien = True
                                        End If
                                    End If

                                    If CodigosEan(f).Length = 13 Then
                                        If EAN_Art <> "" Then
                                            If EAN_Art.Length >= 12 Then
                                                If CodigosEan(f).Substring(0, 12) = EAN_Art.Substring(0, 12) Then
                                                    Bien = True
                                                End If
                                            End If
                                        End If
                                    End If


                                    If Bien = False Then
                                        Valido = False
                                        ' The marker is written into the buffer itself, so it
                                        ' appears in the list row and in the log line.
                                        CodigosEan(f) += "<---error---(" + PreEan13 + ")"
                                    Else
                                        If CodigosEan(f).Length = 13 Then
                                            ' Only codes that passed the prefix test get their
                                            ' 13th character compared with the check digit
                                            ' computed from the first 12.
                                            Dim DC As String = SL.Datos.__CodigosBarras.__DigitoEan(CodigosEan(f).Substring(0, 12), 0)
                                            If DC <> CodigosEan(f).Substring(12) Then
                                                Valido = False
                                                CodigosEan(f) += "<----(DC INCORRECTO)"
                                            End If
                                        End If
                                    End If

                                Next

                                If Valido Then
                                    Csg = "OK"

                                Else
                                    Csg = "*****FALLO*****"
                                End If
                            End If
                        End If
                    End If

            End Select

            ' The list row shows at most the first four EANs, but the log line carries all of
            ' them.
            Dim L As New ListViewItem
            L.Text = Csg
            L.SubItems.Add(Art)
            L.SubItems.Add(SSCC)
            ' The leading CRLF puts each record on its own line of the CSV.
            Dim log As String = vbCrLf + Csg + ";" + Art + ";" + SSCC
            For g = 0 To ContEan - 1
                If g < 4 Then L.SubItems.Add(CodigosEan(g))
                log += ";" + CodigosEan(g)
            Next
            LV.Items.Add(L)
            LV.Items(LV.Items.Count - 1).EnsureVisible()
            If SL.Sistema.Archivo.GrabarTexto(ArchivoLog, log, True, Nothing) Then

            Else
                MsgBox("Error grabando log")
            End If
            If Valido Then
                ' The counters live only in the label text, parsed back to an integer on each
                ' update.
                LOk.Text = Format(LOk.Text.A_Integer + 1, "")
            Else
                LKo.Text = Format(LKo.Text.A_Integer + 1, "")
            End If
            ' Each SSCC closes its group whatever the outcome, so the next pallet starts with an
            ' empty buffer.
            ReiniciarContador()



            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Function ReiniciarContador() As Boolean
        Try
            ' ReDim with upper bound 20 gives 21 empty slots and drops the previous contents.
            ReDim CodigosEan(20)
            ContEan = 0

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub LLog_DoubleClick(sender As Object, e As EventArgs) Handles LLog.DoubleClick
        ' Double-clicking swaps the file name for the configured folder.
        LLog.Text = "CarpetaLogEscaner:" + CarpetaLog
    End Sub


    Private Sub TCodigo_TextChanged(sender As Object, e As EventArgs) Handles TCodigo.TextChanged

    End Sub
End Class
End Namespace
