' Shared helpers around the label definitions table TB_ETIQUETAS: filling a label type combo,
' opening the label screens, building and loading the list query, looking up a label's description
' and file, and printing piece labels for a reception. SqlLista produces the query that
' LV_RellenaLista loads into a ListView. EtiquetarPiezasRecepcion chains a label choice, a cut-up
' choice, a reception lookup and a loop over the cut-up elements. For each element it substitutes
' variables into a fresh copy of one layout and prints it once per expected unit. Most methods
' show errors through SW.Util.MostrarError and then return their default value.
Option Strict Off

Namespace StrTrazabilidad.StrT
    Public Class Etiquetas
        ''' <summary>
        ''' Replaces any previous items with the fixed list of label type names; on an exception it
        ''' returns False without showing anything.
        ''' </summary>
        Public Shared Function RellenaComboTipoEtiqueta(Combo As ComboBox) As Boolean
            Try
                Combo.Items.Clear()
                Combo.Items.Add("Matanza")
                Combo.Items.Add("Recepcion")
                Combo.Items.Add("Despiece")
                Combo.Items.Add("Pieza")
                Combo.Items.Add("Producto")
                Combo.Items.Add("Agrupacion_Caja")
                Combo.Items.Add("Agrupacion_Palet")
                Combo.Items.Add("Picking")
                Combo.Items.Add("Expedicion")
                Combo.Items.Add("Deposito")
                Combo.Items.Add("Generica")
                Combo.Items.Add("Tercero")
                Combo.Items.Add("Articulo")
                Combo.Items.Add("Ticket")
                Combo.Items.Add("CajaE2")
                Combo.Items.Add("Sin_Definir")
                Return True
            Catch ex As Exception
            End Try
        End Function

        ''' <summary>
        ''' Opens the generic-label dialog modally and returns True once it closes.
        ''' </summary>
        Public Shared Function PantallaImprimirGenericas() As Boolean
            Try
                Dim r As New FEtiGen
                Call r.ShowDialog()
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Returns False without opening anything when the current profile lacks the ETIQUETAS
        ''' permission. With no parent the screen is modal; with a parent it opens as a non-blocking
        ''' MDI child and the call returns at once.
        ''' </summary>
        Public Shared Function PantallaLista(Optional ByVal FormPadre As Form = Nothing) As Boolean
            Try
                If Not ModGlobal._ST.Core.Permisos.TienePermisos(ModGlobal._ST.Core.Identificacion.Perfil, "ETIQUETAS", True) Then Return False
                Dim r As New FEtiquetas
                If FormPadre Is Nothing Then
                    Call r.ShowDialog()
                Else
                    r.MdiParent = FormPadre
                    r.Show()
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Public Function MostrarListaEtiquetas() As Boolean
            Try
                Dim Consulta As String

                ' Lists every column of every label definition, ordered by code, in the shared
                ' grid form.
                Consulta = "SELECT * FROM TB_ETIQUETAS ORDER BY COD_ETIQUETA"
                Call (New SW.FGrDatos).MostrarLista(_Sesion.Db, Consulta, "Definición de etiquetas", True, True, True, False, True, Nothing)
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' RespArchivo is filled by reference with the ARCHIVO column. Both it and the returned
        ''' description are empty when DimeValorCampos returns Nothing or any error occurs.
        ''' </summary>
        Public Shared Function DimeDescripcion(ByVal CodEtiqueta As String, Optional ByRef RespArchivo As String = "") As String
            Try
                Dim Sql As String
                Dim Matriz() As Object

                Sql = "SELECT DESCRIPCION,ARCHIVO FROM TB_ETIQUETAS WHERE COD_ETIQUETA=" & _Sesion.Db.SQL.PonComillas(CodEtiqueta)
                Matriz = _Sesion.Db.DimeValorCampos(Sql)
                If Matriz Is Nothing Then
                    RespArchivo = ""
                    Return ""
                Else
                    ' Indexes follow the SELECT order: 0 is DESCRIPCION, 1 is ARCHIVO.
                    RespArchivo = Matriz(1).ToString
                    Return Matriz(0).ToString
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                RespArchivo = ""
                Return ""
            End Try
        End Function

        Public Shared Function PantallaAgenteImpresion() As Boolean
            ' Remembers whether the main menu window was hidden here, so the Finally block shows
            ' it again only in that case, even if the dialog throws.
            Dim MenuActivo As Boolean = False
            Try
                If ModGlobal._ST.FrmMain IsNot Nothing Then
                    MenuActivo = True
                    ModGlobal._ST.FrmMain.Visible = False
                End If

                FMain.Visible = False
                Dim F As New FEtiWatcher
                F.ShowDialog()
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            Finally
                If MenuActivo Then ModGlobal._ST.FrmMain.Visible = True
            End Try
        End Function

        ''' <summary>
        ''' Filtro is appended verbatim after WHERE, so it must be a complete SQL condition without
        ''' the WHERE keyword; an empty filter lists every label.
        ''' </summary>
        Public Shared Function SqlLista(Optional ByVal Filtro As String = "") As String
            Dim Sql As String

            Sql = "SELECT COD_ETIQUETA AS Código,DESCRIPCION AS Nombre"
            Sql += ",Formato="
            Sql += " CASE"
            ' Formato shows the placeholder '(Contenido)' for labels whose layout is stored in the
            ' Contenido column, and otherwise the ARCHIVO file name.
            Sql += " WHEN Contenido IS NOT NULL THEN '(Contenido)'"
            Sql += " ELSE ARCHIVO"
            Sql += " END"
            Sql += ",UltimoUso"
            Sql += ",Observacion AS Observación"
            Sql += ",FechaAnulacion"
            Sql += " FROM TB_ETIQUETAS "
            If Filtro <> "" Then Sql += " WHERE " & Filtro
            Sql += " ORDER BY COD_ETIQUETA"

            Return Sql
        End Function

        Public Shared Function LV_RellenaLista(ByVal LV As ListView, Optional ByVal Filtro As String = "") As Boolean
            Try
                Dim Sql As String

                Sql = SqlLista(Filtro)

                ' Loads the rows of SqlLista(Filtro) into the given ListView.
                _Sesion.Db.LV_Rellenar(LV, Sql, Nothing, Nothing, True, 0, True, False)
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' EtiquetaPiezas and Despiece are ByRef: the chosen label code and cut-up code come back
        ''' to the caller, and a non-empty Despiece skips the cut-up prompt. Returns False when the
        ''' user cancels either choice or the reception element Id is not found. Otherwise it
        ''' returns True, even if the cut-up has no elements.
        ''' </summary>
        Public Shared Function EtiquetarPiezasRecepcion(Id As String, ByRef EtiquetaPiezas As String, ByRef Despiece As String) As Boolean
            Try
                Dim Layout As String
                Dim Resp As String = ""

                ' Resp receives the layout text of the chosen Despiece-type label; it is the
                ' template copied for each element below.
                If _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Despiece, EtiquetaPiezas, Resp) = False Then
                    MsgBox("No se seleccionó ninguna etiqueta")
                    Exit Function
                End If

                If Despiece = "" Then
                    Despiece = Datos.Articulos.Despieces.Seleccionar(Nothing, False, "", "", "COD_DESPIECE,DESCRIPCION", "COD_DESPIECE,DESCRIPCION", "COD_DESPIECE")
                    If Despiece = "" Then Return False
                End If

                Dim CodArticulo As String
                Dim CodTraza As String
                Dim Fecha As DateTime
                Dim FechaMatanza As String
                Dim Orden As String
                Dim Crotal As String
                Dim Clasificacion As String
                Dim CrotalPropio As String
                Dim Sexo As String
                Dim PaisOrigen As String
                Dim PaisCrianza As String
                Dim ECL As String
                Dim Lote2 As String

                '--- IDENTIFICACIÓN DE LA CANAL ---
                Dim Sql As String = "SELECT COD_ARTICULO,COD_TRAZAB,FECHA,FECHA_MATANZA,ORDEN,CROTAL,CLASIFICACION,CROTAL_PROPIO,SEXO,PAIS_ORIGEN,PAIS_CRIANZA,NRS_MATADERO,LOTE2"
                ' Single quotes are doubled so the Id can sit inside a SQL string literal.
                Sql += " FROM ELEM_RECEPCION WHERE ID='" & Replace(Id, "'", "''") & "'"
                Dim Matriz() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If Matriz Is Nothing Then Exit Function
                CodArticulo = Matriz(0).ToString
                CodTraza = Matriz(1).ToString
                ECL = CodTraza
                ECL = VCad(ECL, "~")
                ' A missing or invalid date falls back to DateTime.FromOADate(0), 30 December
                ' 1899, which is then printed as the FECHA variable.
                If IsDate(Matriz(2)) Then Fecha = Matriz(2) Else Fecha = DateTime.FromOADate(0)
                If IsDate(Matriz(3)) Then FechaMatanza = Format(Matriz(3), "d") Else FechaMatanza = ""
                Orden = Matriz(4).ToString
                Crotal = Matriz(5).ToString
                Clasificacion = Matriz(6).ToString
                CrotalPropio = Matriz(7).ToString
                Sexo = Matriz(8).ToString
                Lote2 = Matriz(12).ToString

                ' Uds counts elements processed, not labels printed: 4 elements with 3 copies each
                ' end with the message '4 piezas impresas'.
                Dim Uds As Integer = 0
                '--- LISTA
                Sql = "SELECT COD_ELEMENTO,PORC_TEORICO,UDS_SALIDA_T "
                Sql += " FROM TB_DESPIECE_ELEM "
                Sql += " WHERE COD_ARTICULO='" & Replace(CodArticulo, "'", "''") & "' AND COD_DESPIECE='" & Replace(Despiece, "'", "''") & "'"
                Sql += " ORDER BY ORDEN,COD_ELEMENTO"
                Dim Tabla As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                If Tabla Is Nothing OrElse Tabla.Rows.Count = 0 Then
                Else
                    For Each dr As DataRow In Tabla.Rows
                        Cursor.Current = Cursors.WaitCursor

                        ' The layout is rebuilt from Resp for each element, so substitutions made
                        ' for the previous element never carry over.
                        Layout = Resp
                        Layout = _ST.Core.Utilidades.Etiquetado.SeparaLayout(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Agrupacion_Caja, Layout, "")
                        ' CodArticulo is overwritten with the element's code, so the article
                        ' variables on each label describe the cut piece, not the reception
                        ' carcass.
                        CodArticulo = dr(0).ToString
                        Dim Ejemplares = _Sesion.Db.A_Integer(dr(2))
                        ' UDS_SALIDA_T sets the copy count; zero, negative or unreadable values
                        ' print one copy. For example, 3 gives three prints with a one-second
                        ' pause before the second and third.
                        If Ejemplares <= 0 Then Ejemplares = 1

                        Call _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(Layout, CodArticulo)
                        Call _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesFechas(Layout, "FECHA", Format(Fecha, "d"))
                        Call _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesFechas(Layout, "FMAT", FechaMatanza)
                        Call _ST.Core.Utilidades.Etiquetado.ReemplazarVariablesFechas(Layout, "FMATANZA", FechaMatanza)
                        Layout = Layout.Replace("{ORD}", Orden)
                        Layout = Layout.Replace("{ID}", Id)

                        For i As Integer = 1 To Ejemplares

                            Dim LayoutAux As String = Layout
                            If (i > 1) Then
                                Threading.Thread.Sleep(1000)
                            End If
                            Call _ST.Core.Utilidades.Etiquetado.ImprimeEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Despiece, LayoutAux, 1, Nothing, 0)

                        Next
                        SW.Util.DarMensaje("ETIQUETA OK " & Ejemplares & "-" & CodArticulo)
                        Cursor.Current = Cursors.Default

                        Uds += 1
                    Next
                    SW.Util.DarMensaje(Uds.ToString & " piezas impresas")

                    Threading.Thread.Sleep(3000)
                End If

                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

    End Class
End Namespace
