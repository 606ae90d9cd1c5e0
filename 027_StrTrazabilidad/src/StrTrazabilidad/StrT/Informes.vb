' Launches and prints reports through external report engines, and shows predefined on-screen
' listings read from TB_LISTADOS_PRED. Iniciar opens the DrameZa report generator, and
' StrReportsIniciar creates a late-bound generator from a ProgId. StrReportsImprimirInforme either
' queues a print request in the ZI_BUFFER table or prints at once through a STRReports COM object.
' ListasEnPantalla builds a menu from the listing definitions; clicking an entry runs Imprimir,
' which assembles the listing's SQL, merges the shared UltimoFiltroListado filter and shows the
' result in the SW.FGrDatos grid.
Option Strict Off

Namespace StrTrazabilidad.StrT

    Public Class Informes

        Public Shared Function Iniciar(Optional ByVal Informe As String = "", Optional ByRef FormPadre As Form = Nothing) As Boolean
            Try
                '--- MOTOR DE INFORMES -------------
                If _ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                    Dim iGen As New DrameZa.ControlImpresion(_Sesion.Db)
                    Return iGen.MostrarGeneradorInformes(Informe, FormPadre)
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Public Shared Function StrReportsIniciar(ByVal ProgId As String) As Boolean
            Try
                Dim iGen
                ' Late binding, allowed by Option Strict Off, creates whatever COM class ProgId
                ' names; the method call on it is resolved at run time.
                iGen = CreateObject(ProgId)
                iGen.MostrarGeneradorInformes(0)
                iGen = Nothing
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function


        ''' <summary>
        ''' FechaDada's default 1/1/1900 acts as a marker meaning now. Buffer mode applies only when
        ''' ImprimirEnBuffer is set and VistaPrevia is not; otherwise the report prints directly.
        ''' Returns False for an empty report name or any failure.
        ''' </summary>
        Public Shared Function StrReportsImprimirInforme(ByVal Informe As String, ByVal Condicion As String, Optional ByVal ImprimirEnBuffer As Boolean = False, Optional ByVal FechaDada As DateTime = #1/1/1900#, Optional ByVal ImpresoraForzada As String = "", Optional ByVal VistaPrevia As Boolean = False, Optional ByVal OcultarEstadoImpresion As Boolean = False, Optional ByVal NoFinalizarImpresion As Boolean = False, Optional Report As Object = Nothing, Optional ByVal FinalizarReports As Boolean = False) As Boolean
            Try
                Dim ok As Boolean

                ' Plus signs are removed from the report name before any use.
                Informe = Informe.Replace("+", "")
                Dim GuardarHora As Boolean = False
                If FechaDada = #1/1/1900# Then
                    FechaDada = Now
                    ' GuardarHora records that the time was taken from the clock, and only then is
                    ' a retry allowed after a failed buffer insert.
                    GuardarHora = True
                End If

                If Informe = "" Then
                    SW.Util.DarMensaje("No hay formato")
                    Exit Function
                Else
                    If ImprimirEnBuffer And Not VistaPrevia Then
                        ' Single quotes in the condition become double quotes before the condition
                        ' is stored in the buffer row.
                        Condicion = Condicion.Replace("'", """")
                        ' The INSERT starts with empty column and value lists that each
                        ' ColocarCampoINSERT call extends; CONDICION is added only when it is
                        ' non-empty.
                        Dim Sql As String = "INSERT INTO " & _Sesion.Db.SQL.ColocarPrefijoTabla("ZI_BUFFER") & " () VALUES ()"
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA", _Sesion.Db.SQL.A_Fecha(FechaDada, True), False)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "USUARIO", _ST.Usuario, True)
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "INFORME", Informe, True)
                        If Condicion <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONDICION", Condicion, True)
                        If _Sesion.Db.EjecutarSql(Sql, False) Then
                            Return True
                        Else
                            ' Retry path: reads the user's latest buffered FECHA and calls this
                            ' method again with one second later, e.g. a last row at 10:15:30
                            ' retries at 10:15:31. The recursive call passes an explicit date, so
                            ' GuardarHora is False there, and a second failure ends with the error
                            ' message instead of another retry.
                            If GuardarHora Then
                                Dim Dt As DateTime
                                Dim Matriz() As Object = _Sesion.Db.DimeValorCampos("SELECT FECHA FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("ZI_BUFFER") & " WHERE USUARIO='" & Replace(_ST.Usuario, "'", "''") & "' ORDER BY FECHA DESC")
                                If Matriz Is Nothing Then
                                    MsgBox("Error al imprimir en Buffer " & Informe & "-" & Condicion)
                                    Exit Function
                                Else
                                    Dim Matriz2() As Object = _Sesion.Db.DimeValorCampos("SELECT FECHA FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("ZI_BUFFER") & " WHERE USUARIO='" & Replace(_ST.Usuario, "'", "''") & "' ORDER BY FECHA DESC")
                                    If Matriz2 Is Nothing Then
                                        MsgBox("ERROR AL GRABAR BUFFER")
                                        Exit Function
                                    Else
                                        If IsDate(Matriz2(0)) Then
                                            Dt = Matriz2(0)
                                            Dt = DateAdd("S", 1, Dt)
                                            ok = StrReportsImprimirInforme(Informe, Condicion, True, Dt)
                                        End If
                                    End If
                                End If
                            Else
                                MsgBox("Error al imprimir en Buffer " & Informe & "-" & Condicion)
                                Exit Function
                            End If
                        End If
                    Else
                        Dim ReportsCreado As Boolean = False
                        ' A Report passed in is reused; otherwise a new
                        ' STRReports.ControlImpresionStrReports instance is created for this call
                        ' only.
                        If Report Is Nothing Then
                            Report = CreateObject("STRReports.ControlImpresionStrReports")
                            ReportsCreado = True
                        End If
                        Dim aux
                        ' The status window is shown unless OcultarEstadoImpresion is set; the
                        ' late-bound result is converted to the Boolean that is returned.
                        aux = Report.Imprimir(Informe, Condicion, Not OcultarEstadoImpresion, ImpresoraForzada, VistaPrevia, NoFinalizarImpresion)
                        ok = aux
                        ' FinalizarReports shuts the engine down, ignoring any error from that
                        ' call.
                        If FinalizarReports Then
                            Try
                                Report.FinalizarAplicacion()
                            Catch ex As Exception
                            End Try
                            Report = Nothing
                        Else
                            ' Report is passed ByVal, so clearing it only drops this method's
                            ' reference; a caller-supplied object stays usable for later calls.
                            If ReportsCreado Then Report = Nothing
                        End If
                    End If
                End If

                Return ok
            Catch ex As Exception
                ' Shows the full exception text and returns False.
                MsgBox("Error imprimiendo:" & ex.ToString())
                Exit Function
            End Try
        End Function

        Public Class ListasEnPantalla
            ''' <summary>
            ''' Filter shared by all listings: set outside this class, and appended by Imprimir to
            ''' whichever listing is clicked next.
            ''' </summary>
            Public Shared UltimoFiltroListado As String

            ''' <summary>
            ''' Entries are appended to MenuPadre without clearing it, so calling twice for the same
            ''' Tipo duplicates them. Each text is 'CODIGO - TITULO', which Imprimir parses back.
            ''' Types FC, FV and AC get the Obsoleto handler instead of Imprimir.
            ''' </summary>
            Public Shared Function CargaMenuListados(Tipo As String, ByRef MenuPadre As ToolStripMenuItem) As Boolean
                Try
                    Dim Sql As String = "SELECT CODIGO,TITULO FROM TB_LISTADOS_PRED WHERE TIPO='" & Replace(Tipo, "'", "''") & "' ORDER BY CODIGO"
                    Dim DT As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                    If DT Is Nothing Then Exit Function

                    For Each dr As DataRow In DT.Rows
                        Dim MenuItem As New ToolStripMenuItem(dr(0).ToString & " - " & dr(1).ToString)
                        Select Case Tipo
                            Case "FC", "FV", "AC"
                                AddHandler MenuItem.Click, AddressOf Obsoleto
                            Case Else
                                AddHandler MenuItem.Click, AddressOf Imprimir
                        End Select
                        MenuPadre.DropDownItems.Add(MenuItem)
                    Next
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            Public Shared Sub Obsoleto(Sender As Object, e As EventArgs)
                MsgBox("Estos listados están obsoletos, y deben actualizarse. Póngase en contacto con Servicios Alfa para actualizarlos")
            End Sub


            Public Shared Sub Imprimir(Sender As Object, e As EventArgs)
                Try
                    ' Sender must be the ToolStripMenuItem built by CargaMenuListados; the result
                    ' of VCad with ' - ' on its text is used as the CODIGO to look up.
                    Dim MenuItem As ToolStripMenuItem = Sender
                    Dim Cod As String = MenuItem.Text
                    Cod = VCad(Cod, " - ")
                    If Cod <> "" Then
                        Dim Sql As String = "SELECT TITULO,SQL1,SQL2,SQL3,GRUPO,ORDEN,COALESCE(FORMATO1,'') + COALESCE(FORMATO2,'') FROM TB_LISTADOS_PRED WHERE CODIGO='" & Replace(Cod, "'", "''") & "'"
                        Dim DatosGenerales() As Object = _Sesion.Db.DimeValorCampos(Sql)
                        If DatosGenerales IsNot Nothing Then
                            Dim Filter As String = UltimoFiltroListado
                            ' The listing's SQL is SQL1, SQL2 and SQL3 joined by single spaces.
                            Sql = DatosGenerales(1).ToString & " " & DatosGenerales(2).ToString & " " & DatosGenerales(3).ToString()
                            ' Filter merging: with no WHERE in the SQL, both 'AND X=1' and 'X=1'
                            ' become ' WHERE X=1'. With a WHERE present, 'X=1' becomes ' AND X=1'
                            ' and a leading AND is kept as it is.
                            If Filter <> "" Then
                                If InStr(Sql, "WHERE") = 0 Then
                                    Filter = LTrim(Filter)
                                    If UCase(Left(Filter, 3)) = "AND" Then
                                        Filter = " WHERE" & Right(Filter, Len(Filter) - 3)
                                    Else
                                        Filter = " WHERE " & Filter
                                    End If
                                Else
                                    If UCase(Left(LTrim(Filter), 3)) = "AND" Then
                                        'ok
                                    Else
                                        Filter = " AND " & Filter
                                    End If
                                End If
                                Sql = Sql & " " & Filter
                            End If

                            Dim Flg As New SW.FGrDatos
                            ' GROUP BY and ORDER BY come from GRUPO and ORDEN and are added after
                            ' the filter, so the filter stays inside the WHERE clause.
                            If DatosGenerales(4).ToString.Trim <> "" Then Sql = Sql & " GROUP BY " & DatosGenerales(4).ToString
                            If DatosGenerales(5).ToString.Trim <> "" Then Sql = Sql & " ORDER BY " & DatosGenerales(5).ToString

                            ' FORMATO1 and FORMATO2 are joined into one string of '-'-separated
                            ' entries, each read as column;format;size;decimals. The loop ends
                            ' only once SqlF is empty, so it relies on VCad consuming SqlF on each
                            ' pass.
                            Dim SqlF As String = DatosGenerales(6).ToString
                            While SqlF <> ""
                                Dim SqlTot As String = VCad(SqlF, "-")
                                Dim SqlCol As Integer = StrExtensiones.A_Integer(VCad(SqlTot, ";"))
                                Dim SqlFmt As String = VCad(SqlTot, ";")
                                Dim SqlTam As Integer = StrExtensiones.A_Integer(VCad(SqlTot, ";"))
                                Dim SqlDec As Integer = StrExtensiones.A_Integer(VCad(SqlTot, ";"))

                                If SqlFmt <> "" Then

                                End If

                                If SqlDec <> 0 Then

                                End If
                            End While

                            Flg.MostrarLista(_Sesion.Db, Sql, DatosGenerales(0).ToString, True, False, True, True, True, Nothing)
                        End If
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Sub


            ''' <summary>
            ''' Opens the grid on every TB_LISTADOS_PRED row of the given Tipo, ordered by code.
            ''' </summary>
            Public Shared Function Definir(ByVal Tipo As String) As Boolean
                Try
                    Dim F As New SW.FGrDatos

                    Dim Sql As String = "SELECT * FROM TB_LISTADOS_PRED WHERE TIPO='" & Replace(Tipo, "'", "''") & "' ORDER BY CODIGO"
                    F.MostrarLista(_Sesion.Db, Sql, "Listados en pantalla", True, True, True, False, False, Nothing)
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

        End Class

    End Class

End Namespace
