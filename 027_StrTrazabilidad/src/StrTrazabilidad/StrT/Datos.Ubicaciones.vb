' Reads a third party's centre data, moves stock items between locations, prints location labels
' and reads values from grid rows, all through the shared _Sesion.Db connection and the table
' names in _ST.Core.Empresa. The two centre lookups use one filter: third party and type are
' required, and a centre of "*" drops the centre condition. CambiarUbicacion routes by Id length.
' An 18-character Id is a pallet code, and the method calls itself once for each element ID found
' under it. Any other Id is updated in ELEM_RECEPCION or in the finished-product table, and may
' then record a process. Errors go to MostrarError, and each method then returns an empty or
' default value.
Imports SW.Util
Imports CalriRia.StrT.Datos
Imports DorraLor
Imports DevExpress.XtraEditors
Imports StrExtensiones
Namespace StrTrazabilidad.StrT
Partial Public Class Datos
	Partial Public Class Terceros
        Partial Class Centros
            ''' <summary>
            ''' Returns NOMBRE and fills each ByRef output from the matching column of the same
            ''' SELECT. When no row comes back, a key is empty or an error occurs, it returns "" and
            ''' the outputs keep the values they came in with.
            ''' </summary>
            Public Shared Function DimeDatos(Tercero As String, Centro As String, TipoTercero As String,
                                        Optional ByRef Ruta As String = "", Optional ByRef Provincia As String = "", Optional ByRef FormaPago As String = "", Optional ByRef Agente As String = "",
                                        Optional ByRef Direccion As String = "", Optional ByRef Poblacion As String = "", Optional ByRef CodPostal As String = "", Optional ByRef Tarifa As String = "",
                                        Optional ByRef www As String = "", Optional ByRef EMail As String = "", Optional ByRef CodVerde As String = "", Optional ByRef Divisa As String = "", Optional ByRef EstadoPredet As String = "", Optional ByRef AplicarTasas As Boolean = False,
                                        Optional ByRef DiaPago As String = "", Optional ByRef Agente2 As String = "", Optional ByRef Agente3 As String = "", Optional ByRef ComercialInt As String = "", Optional ByRef C_IBan As String = "", Optional ByRef Simplificada As Boolean = False
                                   ) As String

                Try
                    Dim SQL As String
                    Dim MiData As Object()

                    ' All three keys are needed before querying. A blank one returns "" at once.
                    If Centro = "" Or Tercero = "" Or TipoTercero = "" Then Return ""

                    ' Single quotes are doubled so that a value such as L'ALBA is written as
                    ' 'L''ALBA' and stays inside the literal.
                    SQL = "SELECT NOMBRE,RUTA,PROVINCIA,FORMA_PAGO,AGENTE,DIRECCION,POBLACION,CDPOSTAL,TARIFA,WWW,EMAIL,COD_VERDE,DIVISA,ESTADO_PREDET,CH_APLICAR_TASAS,DIA_PAGO,AGENTE2,AGENTE3,COMERCIAL_INT,C_IBAN,Simplificada FROM " + _ST.Core.Empresa.TablaCentros + " WHERE COD_TERCERO='" + Replace(Tercero, "'", "''") + "' AND COD_TIPO='" + Replace(TipoTercero, "'", "''") + "'"
                    ' A centre of "*" matches every centre of the third party, so the result comes
                    ' from whatever row DimeValorCampos returns.
                    If Centro <> "*" Then SQL += " AND COD_CENTRO='" + Replace(Centro, "'", "''") + "'"

                    MiData = _Sesion.Db.DimeValorCampos(SQL)

                    If MiData IsNot Nothing Then
                        ' MiData indexes follow the SELECT column order exactly, with 0 being
                        ' NOMBRE. Adding or reordering a column means shifting every index below.
                        Ruta = MiData(1).ToString
                        Provincia = MiData(2).ToString
                        FormaPago = MiData(3).ToString
                        Agente = MiData(4).ToString
                        Direccion = MiData(5).ToString
                        Poblacion = MiData(6).ToString
                        CodPostal = MiData(7).ToString
                        Tarifa = MiData(8).ToString
                        www = MiData(9).ToString
                        EMail = MiData(10).ToString
                        CodVerde = MiData(11).ToString
                        Divisa = MiData(12).ToString
                        EstadoPredet = MiData(13).ToString
                        ' The flag columns go through A_Boolean instead of ToString, so they
                        ' arrive as Boolean outputs.
                        AplicarTasas = _Sesion.Db.A_Boolean(MiData(14))
                        DiaPago = MiData(15).ToString
                        Agente2 = MiData(16).ToString
                        Agente3 = MiData(17).ToString
                        ComercialInt = MiData(18).ToString
                        C_IBan = MiData(19).ToString
                        Simplificada = _Sesion.Db.A_Boolean(MiData(20))
                        Return MiData(0).ToString
                    End If

                    Return ""

                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try

            End Function
            ''' <summary>
            ''' Uses the same filters as DimeDatos but reads a single column named by the caller.
            ''' Campo is placed into the SELECT text unchanged, and the first value is returned as
            ''' text.
            ''' </summary>
            Public Shared Function DimeDato(Tercero As String, Centro As String, TipoTercero As String, Campo As String) As String

                Try
                    Dim SQL As String
                    Dim MiData As Object()

                    If Centro = "" Or Tercero = "" Or TipoTercero = "" Then Return ""

                    SQL = "SELECT " + Campo + " FROM " + _ST.Core.Empresa.TablaCentros + " WHERE COD_TERCERO='" + Replace(Tercero, "'", "''") + "' AND COD_TIPO='" + Replace(TipoTercero, "'", "''") + "'"
                    If Centro <> "*" Then SQL += " AND COD_CENTRO='" + Replace(Centro, "'", "''") + "'"
                    MiData = _Sesion.Db.DimeValorCampos(SQL)
                    If MiData IsNot Nothing Then Return MiData(0).ToString

                    Return ""

                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try

            End Function
        End Class
    End Class
    Public Class Ubicaciones
        ''' <summary>
        ''' Sets the location and location date of an element or of every element on a pallet.
        ''' DesasignarDePedido also clears the order or entry fields.
        ''' </summary>
        Public Shared Function CambiarUbicacion(Id As String, Ubicacion As String, Optional DesasignarDePedido As Boolean = False) As Boolean

            Try
                Dim SQL As String
                Dim Tabla As String = ""
                Dim SetSql As String = ""
                Dim Ubi As String

                If Id = "" Then Return False
                ' An empty location writes an unquoted SQL NULL, which clears COD_UBICACION. Any
                ' other value is quoted by PonComillas.
                If Ubicacion = "" Then
                    Ubi = "NULL"
                Else
                    Ubi = _Sesion.Db.SQL.PonComillas(Ubicacion)
                End If

                ' An 18-character Id is taken as a pallet code. Reception elements and
                ' finished-product rows with that COD_PALET are each moved by a recursive call
                ' with their own ID. True is returned whatever those calls return, even when no
                ' rows are found.
                Select Case Len(Id)
                    Case 18
                        '*.ENTRADAS DE PALETS
                        SQL = "SELECT ID FROM ELEM_RECEPCION WHERE COD_PALET='" + Replace(Id, "'", "''") + "'"
                        Dim PtById As DataTable = _Sesion.Db.DataTable(SQL)
                        If Not (PtById Is Nothing) Then
                            ' Rows.Count is used as a Boolean, so zero rows skips the loop.
                            If PtById.Rows.Count Then
                                For Each DR As DataRow In PtById.Rows
                                    CambiarUbicacion(DR(0).ToString, Ubicacion, DesasignarDePedido)
                                Next
                            End If
                        End If
                        '*.SALIDAS DE PALET
                        SQL = "SELECT ID FROM " + _ST.Core.Empresa.TablaPT + " WHERE COD_PALET='" + Replace(Id, "'", "''") + "'"
                        Dim PtByCodPalet As DataTable = _Sesion.Db.DataTable(SQL)
                        If Not (PtByCodPalet Is Nothing) Then
                            If PtByCodPalet.Rows.Count Then
                                For Each DR As DataRow In PtByCodPalet.Rows
                                    CambiarUbicacion(DR(0).ToString, Ubicacion, DesasignarDePedido)
                                Next
                            End If
                        End If
                        Return True
                End Select

                ' An ID found in ELEM_RECEPCION is updated there. Otherwise it is assumed to
                ' belong to the finished-product table.
                SQL = "SELECT ID FROM ELEM_RECEPCION WHERE ID='" + Replace(Id, "'", "''") + "'"
                Dim MiData As Object() = _Sesion.Db.DimeValorCampos(SQL)
                If MiData Is Nothing Then
                    Tabla = _ST.Core.Empresa.TablaPT
                    ' Each SetSql piece starts with a comma because it is appended after
                    ' FECHA_UBICA in the UPDATE.
                    If DesasignarDePedido Then SetSql += ",FECHA_VENTA=NULL,COD_VENTA=NULL,COD_PEDIDO=NULL"
                    SetSql += ",Provisional=0"
                    ' When CambioUbicaIdInicial is nonzero, reception rows whose ID_INICIAL equals
                    ' Id are moved first. If EjecutarSql reports success, the method returns True
                    ' without updating the finished-product row or recording a process.
                    If _ST.Core.ParametroConfiguracion("CambioUbicaIdInicial").A_Integer <> 0 Then
                        If _Sesion.Db.EjecutarSql("UPDATE ELEM_RECEPCION SET COD_UBICACION=" + Ubi + ",FECHA_UBICA=" + _Sesion.Db.SQL.A_Fecha(Now) + " WHERE ID_INICIAL='" + Replace(Id, "'", "''") + "'") Then Return True
                    End If

                Else
                    Tabla = "ELEM_RECEPCION"
                    ' For reception elements, unassigning clears only FECHA_ENTRADA.
                    If DesasignarDePedido Then SetSql += ",FECHA_ENTRADA=NULL"
                End If

                If _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET COD_UBICACION=" + Ubi + ",FECHA_UBICA=" + _Sesion.Db.SQL.A_Fecha(Now) + SetSql + " WHERE ID='" & Replace(Id, "'", "''") & "'") Then

                    ' Only after a successful update is the destination looked up in TB_PROCESOS.
                    ' If it is mapped to a process, Elemento.RegistrarProceso records that process
                    ' for this Id.
                    SQL = "SELECT PROCESO FROM TB_PROCESOS WHERE UBICACION='" + Replace(Ubicacion, "'", "''") + "'"
                    MiData = _Sesion.Db.DimeValorCampos(SQL)

                    If MiData IsNot Nothing Then
                        Dim MiProceso As String = MiData(0).ToString
                        Elemento.RegistrarProceso(Id, MiProceso, Ubicacion)
                    End If
                    Return True
                End If

            Catch ex As Exception
                ' After the error is shown, the function reaches its end without a Return, so it
                ' yields False, the Boolean default. A failed UPDATE also ends here with False.
                MostrarError(ex)
            End Try

        End Function
        ''' <summary>
        ''' Index 0 prints one label per row in UBICACION. Index 1 prints one label per distinct
        ''' position prefix within a single location. Cancelling the format choice still returns
        ''' True.
        ''' </summary>
        Public Shared Function ImprimirEtiquetasUbicaciones(Index As Integer) As Boolean
            Try
                Dim Formato As String = "", Substitucion As String
                Dim FormatoSeleccion As String
                Dim MiStr As String
                Dim SQL As String = ""
                Dim MiTabla As Data.DataTable
                Dim NumImpresos As Integer
                Dim Ubicacion As String

                FormatoSeleccion = _Sesion.Db.WPantalla_SeleccionarUnDato("SELECT * FROM TB_ETIQUETAS ORDER BY COD_ETIQUETA", "SELECCIONE FORMATO DE ETIQUETA")
                If FormatoSeleccion = "" Then
                    DarMensaje("CANCELADO")
                    Return True
                End If

                ' Formato is checked after this call. If it is still empty, no labels are printed
                ' and "FORMATO ETIQUETA INCORRECTO" is shown.
                _ST.Core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Sin_definir, FormatoSeleccion, Formato)

                If Formato <> "" Then

                    Select Case Index
                        Case 0
                            SQL = "SELECT COD_UBICACION FROM UBICACION ORDER BY COD_UBICACION"
                        Case 1
                            Ubicacion = _Sesion.Db.WPantalla_SeleccionarUnDato("SELECT COD_UBICACION,NOMBRE FROM UBICACION WHERE CH_POR_POSICIONES=1 ORDER BY COD_UBICACION", "SELECCIONE UBICACION")

                            If Ubicacion = "" Then
                                MsgBox("NO SE SELECCIONO UBICACION")
                                ' Exit Function returns False here, and after a bad digit count.
                                Exit Function
                            End If

                            ' The InputBox text is converted implicitly to Integer. A blank or
                            ' non-numeric entry raises a conversion error that the Catch reports.
                            Dim Digitos As Integer = InputBox("Nº DE DIGITOS DE POSICION:")
                            If Digitos <= 0 Then
                                MsgBox("Nº DE DIGITOS INCORRECTO")
                                Exit Function
                            End If
                            ' DISTINCT on the left part of POSICION groups positions. For example,
                            ' positions 0101, 0102 and 0201 with 2 digits give the prefixes 01 and
                            ' 02, so two labels are printed.
                            If Digitos > 0 Then SQL = "SELECT DISTINCT UBICACION,LEFT(POSICION," & Digitos & ") AS POSIC FROM TB_POSICIONES WHERE UBICACION='" & Replace(Ubicacion, "'", "''") & "' "
                    End Select

                    MiTabla = _Sesion.Db.DataTable(SQL)
                    If MiTabla IsNot Nothing Then
                        For Each MiDR As DataRow In MiTabla.Rows
                            NumImpresos += 1
                            MiStr = Formato
                            Ubicacion = MiDR(0).ToString
                            ' Column 1 exists only in the Index 1 query, where it holds the POSIC
                            ' prefix.
                            If Index = 1 Then Substitucion = MiDR(1).ToString
                            ' {UBICACION} takes the row's location and {POSICION} its position prefix.
                            MiStr = MiStr.Replace("{UBICACION}", Ubicacion)
                            If Index = 1 Then MiStr = MiStr.Replace("{POSICION}", Substitucion)

                            Dim Elem As New Elemento
                            ' Each filled template is sent through a new Elemento as a
                            ' location-type label, using the chosen format.
                            Elem.SacarEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Ubicacion, FormatoSeleccion, MiStr)
                        Next
                    End If
                    ' The count covers every row processed, as SacarEtiqueta's result is not
                    ' checked.
                    MsgBox(NumImpresos & " ETIQUETAS IMPRESAS")
                Else
                    MsgBox("FORMATO ETIQUETA INCORRECTO")
                End If

                Return True

            Catch ex As Exception
                MostrarError(ex)
            End Try

        End Function
    End Class
    Public Class Grid
        ''' <summary>
        ''' Returns the first column of the grid's current row and also hands that row back through
        ''' DR. It returns "" when no row is current.
        ''' </summary>
        Friend Shared Function Actual(ByRef StrGrid As XtraGridManager, Optional ByRef DR As DataRow = Nothing) As String
            Try
                DR = StrGrid.FilaActual()
                If DR Is Nothing Then Return ""
                Return DR(0).ToString
            Catch ex As Exception
                MostrarError(ex)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Collects the first-column value of each selected row. Nothing means no selection table
        ''' was returned. Zero selected rows gives MiArray(-1), which is an empty array.
        ''' </summary>
        Friend Shared Function Seleccion(ByRef StrGrid As XtraGridManager) As String()
            Try
                Dim MiTabla As DataTable = StrGrid.Seleccion
                If MiTabla Is Nothing Then Return Nothing

                Dim NumItems As Integer = MiTabla.Rows.Count
                Dim MiArray(NumItems - 1) As String

                For I As Integer = 0 To NumItems - 1
                    MiArray(I) = MiTabla.Rows(I)(0).ToString
                Next

                Return MiArray

            Catch ex As Exception
                MostrarError(ex)
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Copies the first NumeroColumnas columns of each selected row. For example, 3 rows and 2
        ''' columns give an array with bounds (2,1). A count above the table's column count fails
        ''' inside the loop, and Nothing is returned.
        ''' </summary>
        Friend Shared Function Seleccion(ByRef StrGrid As XtraGridManager, NumeroColumnas As Integer) As String(,)
            Try
                Dim MiTabla As DataTable = StrGrid.Seleccion
                If MiTabla Is Nothing Then Return Nothing

                Dim NumItems As Integer = MiTabla.Rows.Count
                Dim MiArray(NumItems - 1, NumeroColumnas - 1) As String

                For I As Integer = 0 To NumItems - 1
                    For x As Integer = 0 To NumeroColumnas - 1
                        MiArray(I, x) = MiTabla.Rows(I)(x).ToString
                    Next
                Next

                Return MiArray

            Catch ex As Exception
                MostrarError(ex)
                Return Nothing
            End Try
        End Function
    End Class
End Class
End Namespace
