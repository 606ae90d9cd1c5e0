' Saves documents to the database and opens their list screen. Doc writes a header to the table
' that DimeTabla("C") gives and lines to DimeTabla("L"). The constructor leaves _Id at 0, so the
' first GrabarCabecera inserts a header and stores its new identity in _Id. Later calls to
' GrabarCabecera update that row, and GrabarLinea, DimeNuevaLinea and ColocarOrdenLineas use the
' same _Id to select the lines. The shared Buzon methods write a pedido header and its lines to
' fixed buzón tables as tab-separated field/value lists. The header returns the CodPedido that the
' line calls then need.
Imports SW.ModGlobal
Imports SL

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

#Region "Variables private"
#End Region

    ''' <summary>
    ''' Only OfeC and OfeV have a list permission key; any other type gets a message and returns
    ''' False. With the permission, an FDocs form for that type opens modally when no FormPadre is
    ''' given, or as an MDI child of FormPadre otherwise, and True is returned. Without permission,
    ''' or after an error shown by MostrarError, the function reaches its end and returns the
    ''' Boolean default False.
    ''' </summary>
    Public Shared Function PantallaLista(TipoDoc As TiposDocumentos, Optional FormPadre As Form = Nothing) As Boolean
        Try

            Dim Permiso As String = ""

            Select Case TipoDoc
                Case TiposDocumentos.OfeC
                    Permiso = "OFEC_LISTA"
                Case TiposDocumentos.OfeV
                    Permiso = "OFEV_LISTA"

                Case Else
                    MsgBox("No disponible para este tipo de documento" & vbCrLf & TipoDoc.ToString)
                    Return False
            End Select


            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Permiso, True) = True Then
                Dim fMant As New FDocs
                fMant.z_TipoDoc = TipoDoc
                If FormPadre Is Nothing Then
                    fMant.ShowDialog()
                Else
                    fMant.MdiParent = FormPadre
                    fMant.Show()
                End If
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Renumbers the Orden of this document's lines to 1, 2, 3… in their current order. Example:
    ''' rows (Linea 1, Orden 5), (Linea 3, Orden 2), (Linea 2, Orden 2) sort to Linea 2, 3, 1. Linea
    ''' 2 then gets Orden 1, Linea 3 keeps 2 and Linea 1 gets 3.
    ''' </summary>
    Private Function ColocarOrdenLineas() As Boolean
        Try

            ' With no saved header, Exit Function returns False, unlike the True returned for a
            ' document that has no lines.
            If Me._Id = 0 Then Exit Function

            Dim Tbl As String = Me.DimeTabla("L")

            Dim Sql As String = "SELECT Linea,Orden"
            Sql = Sql & " FROM " & Tbl
            Sql = Sql & " WHERE Id=" & Me._Id.ToString
            ' Sorting by Orden and then Linea keeps the current order and breaks ties between
            ' equal Orden values by line number.
            Sql = Sql & " ORDER BY Orden,Linea"

            Dim Dt As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then Return True

            Dim Ok As Boolean
            Dim rc As DataRow
            Dim Orden As Integer
            Dim OrdenActual As Integer

            Orden = 0
            For Each rc In Dt.Rows
                Orden = Orden + 1
                OrdenActual = _Sesion.Db.A_Integer(rc.Item(1))
                ' Only rows whose stored Orden differs from their new position are written, so a
                ' document already numbered in sequence issues no updates.
                If Orden <> OrdenActual Then
                    'actualizamos
                    Sql = "UPDATE " & Tbl & " SET Orden=" & Orden.ToString
                    Sql = Sql & " WHERE Id=" & Me._Id.ToString
                    Sql = Sql & " AND Linea=" & _Sesion.Db.A_Integer(rc.Item(0)).ToString
                    Ok = _Sesion.Db.EjecutarSql(Sql, False)
                    ' A failed update only shows a message; the loop goes on and the function
                    ' still returns True.
                    If Ok = False Then
                        MsgBox("Error actualizando")
                    End If
                End If
            Next

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Inserts the header when _Id is 0 and otherwise updates the row with that Id. The names of
    ''' the tercero and the centro are read first and copied into the header. Returns True on
    ''' success. On an exception it returns False with the exception text in RespError.
    ''' </summary>
    Public Function GrabarCabecera(EsCompra As Boolean, Fecha As Date, TipoTercero As String, CodTercero As String, CodCentro As String,
                                    Referencia As String, Estado As Estados, Moneda As String, Campos() As String, Valores() As String,
                                    Optional ByRef RespError As String = "") As Boolean
        Try

            ' An empty currency falls back to the company currency, which also decides the
            ' CambioEur stored on insert.
            If Moneda = "" Then Moneda = _ST.Core.Empresa.Moneda

            Dim Cambio As Double
            Dim NombreTercero As String = ""
            Dim NombreCentro As String = ""

            Dim Sql As String = "SELECT NOMBRE,SIGLA,DIRECCION,DIRECCION,POBLACION,PROVINCIA,CDPOSTAL,COD_PAIS"
            Sql = Sql & ",COD_PROVINCIA"
            Sql = Sql & " FROM " & _ST.Core.Empresa.TablaTerceros
            Sql = Sql & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
            ' Only the first column, NOMBRE, is used. A Nothing result from the lookup returns
            ' False before anything is written.
            Dim Dr() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If Dr Is Nothing Then Return False
            NombreTercero = Dr(0).ToString

            'demas campos a blanco, asi obligo a result

            'Centro
            If CodCentro <> "" Then
                ' The centro is looked up by tercero, type and centro code, and only when a code
                ' is given; otherwise NombreCentro stays empty.
                Sql = "SELECT NOMBRE,SIGLA,DIRECCION,DIRECCION,POBLACION,PROVINCIA,CDPOSTAL,COD_PAIS"
                Sql = Sql & ",COD_PROVINCIA"
                Sql = Sql & " FROM " & _ST.Core.Empresa.TablaCentros
                Sql = Sql & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                Sql = Sql & " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                Sql = Sql & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)
                Dr = _Sesion.Db.DimeValorCampos(Sql)
                If Dr Is Nothing Then Return False

                NombreCentro = Dr(0).ToString

            End If

            'grabamos

            Dim Tb As String = Me.DimeTabla("C")
            ' If this document type has no header table, Exit Function returns False.
            If Tb = "" Then Exit Function

            Sql = ""
            If _Id = 0 Then
                ' A document in the euro currency stores a CambioEur of 1; any other currency asks
                ' DimeCambio for its rate against the euro for an amount of 1.
                If Moneda = _ST.Core.MonedaEur Then
                    Cambio = 1
                Else
                    Cambio = _ST.Core.Sistema.Monedas.DimeCambio(Moneda, _ST.Core.MonedaEur, 1, False, False)
                End If

                ' ColocarCampoINSERT fills the empty column and value lists of this skeleton one
                ' pair at a time.
                Sql = "INSERT INTO " & Tb & " () VALUES ()"
                ' In VB CInt(True) is -1, so Math.Abs turns True into 1 and leaves False as 0.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EsCompra", Math.Abs(CInt(EsCompra)).ToString, False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Fecha", _Sesion.Db.SQL.A_Fecha(Fecha, False), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoTercero", _Sesion.Db.SQL.PonComillas(TipoTercero), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodTercero", _Sesion.Db.SQL.PonComillas(CodTercero), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NombreTercero", _Sesion.Db.SQL.PonComillas(NombreTercero), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NombreCentro", _Sesion.Db.SQL.PonComillas(NombreCentro), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Moneda", _Sesion.Db.SQL.PonComillas(Moneda), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CambioEur", _Sesion.Db.SQL.A_Numero(Cambio), False)
                ' CodCentro and Referencia are added only when non-empty; otherwise the insert
                ' leaves those columns out.
                If CodCentro <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodCentro", _Sesion.Db.SQL.PonComillas(CodCentro), False)
                If Referencia <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Referencia", _Sesion.Db.SQL.PonComillas(Referencia), False)
                ' Estado is stored as the first letter of its enum name; for example, Provisional
                ' becomes "P".
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Estado", _Sesion.Db.SQL.PonComillas(Estado.ToString.Substring(0, 1)), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UsuarioCreacion", _Sesion.Db.SQL.PonComillas(_ST.Usuario), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FechaCreacion", _Sesion.Db.SQL.A_Fecha(Now, True), False)

                'Campos extras
                For i As Integer = 0 To Campos.GetUpperBound(0)
                    ' Campos and Valores are read in parallel, so Valores(i) belongs to Campos(i).
                    ' Values go into the SQL as they are, so the caller must supply quotes and
                    ' formatting. Entries with an empty field name are skipped.
                    Dim Cp As String = Campos(i)
                    Dim Vl As String = Valores(i)
                    If Cp <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Cp, Vl, False)
                Next

                ' Appending the SCOPE_IDENTITY query to the same SQL Server batch makes one
                ' DimeValorCampos call both insert the row and return its new Id.
                Sql = Sql & ";SELECT ID FROM " & Tb & " WHERE ID = SCOPE_IDENTITY();"
                Dim dtId() As Object = _Sesion.Db.DimeValorCampos(Sql)
                If dtId Is Nothing Then
                    ' When no Id comes back, any text the caller placed in RespError is shown, and
                    ' the function reaches its end and returns False.
                    If RespError <> "" Then MsgBox(RespError)
                Else
                    _Id = _Sesion.Db.A_Integer(dtId(0))

                    ' A nonzero Id converts to True; an Id of 0 falls through and returns False.
                    If _Id Then Return True
                End If

            Else

                ' The update rewrites every listed header field, writing CodCentro and Referencia
                ' even when empty. Moneda, CambioEur and the creation fields are left as they are.
                Sql = "UPDATE " & Tb & " SET"
                Sql = Sql & " EsCompra=" & Math.Abs(CInt(EsCompra)).ToString
                Sql = Sql & ",Fecha=" & _Sesion.Db.SQL.A_Fecha(Fecha, False)
                Sql = Sql & ",TipoTercero=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                Sql = Sql & ",CodTercero=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                Sql = Sql & ",NombreTercero=" & _Sesion.Db.SQL.PonComillas(NombreTercero)
                Sql = Sql & ",CodCentro=" & _Sesion.Db.SQL.PonComillas(CodCentro)
                Sql = Sql & ",NombreCentro=" & _Sesion.Db.SQL.PonComillas(NombreCentro)
                Sql = Sql & ",Referencia=" & _Sesion.Db.SQL.PonComillas(Referencia)
                Sql = Sql & ",Estado=" & _Sesion.Db.SQL.PonComillas(Estado.ToString.Substring(0, 1))
                Sql = Sql & ",UsuarioModificacion=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                Sql = Sql & ",FechaModificacion=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha, False)

                'Campos extras
                For i As Integer = 0 To Campos.GetUpperBound(0)
                    Dim Cp As String = Campos(i)
                    Dim Vl As String = Valores(i)
                    If Cp <> "" Then
                        ' An empty extra value becomes NULL and clears that column.
                        If Vl = "" Then Vl = "NULL"
                        Sql = Sql & "," & Cp & "=" & Vl
                    End If
                Next

                Sql = Sql & " WHERE Id=" & Me._Id.ToString

                ' If execution fails, the function falls through and returns False.
                If _Sesion.Db.EjecutarSql(Sql, False) Then Return True
            End If


        Catch ex As Exception
            RespError = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves one line of the saved header, inserting or updating by Id and Linea. The VAT
    ''' percentages for the document date are stored on the line. The quantity and unit are derived
    ''' from the price type.
    ''' </summary>
    Public Function GrabarLinea(EsCompra As Boolean, FechaDoc As Date, EsNueva As Boolean, ByRef Linea As Integer, Orden As Integer,
                                CodArticulo As String, Concepto As String, Unidades As Double, TipoUd As String,
                                Kg As Double, TipoPrecio As Integer, Precio As Double, RegIva As String, TipIva As String,
                                Campos() As String, Valores() As String, Optional ByRef RespError As String = "") As Boolean

        Try

            ' Lines are keyed by the header Id, so the header must be saved first.
            If Me._Id = 0 Then
                MsgBox("No está grabada la cabecera")
                Return False
            End If

            Dim Tbl As String = Me.DimeTabla("L")
            If Tbl = "" Then Exit Function

            If TipIva = "" Then
                MsgBox("No se ha definido el código de iva")
                Return False
            End If

            Dim PorcIva As Double
            Dim PorcRec As Double
            ' PorcIva and PorcRec start at 0 and are passed to DimeTipos with the date, regime and
            ' VAT code. Whatever they hold afterwards is stored as TipoIva and TipoRe.
            _ST.Core.Sistema.TiposOperacion.DimeTipos(FechaDoc, RegIva, TipIva, PorcIva, PorcRec)

            Dim Can As Double
            Dim Ud As String
            ' Price type 0 prices by weight. With Kg 12.5, Unidades 3 and TipoUd "CAJ", Cantidad
            ' becomes 12.5 and Ud "KG". Any other price type gives Cantidad 3 and Ud "CAJ".
            If TipoPrecio = 0 Then
                Can = Kg
                Ud = "KG"
            Else
                Can = Unidades
                Ud = TipoUd
            End If

            Dim Sql As String = ""
            ' A line is inserted when EsNueva is set or no Linea is given. EsNueva with a Linea
            ' set inserts under that number.
            If EsNueva Or Linea = 0 Then
                'nueva

                If Linea = 0 Then Linea = Me.DimeNuevaLinea

                ' A Linea of 0 was just replaced with DimeNuevaLinea's number and goes back to the
                ' caller through ByRef. For example, if the highest Linea is 4, the new line is 5.
                Sql = "INSERT INTO " & Tbl & " () VALUES ()"
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Id", Me._Id.ToString, False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Linea", Linea.ToString, False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Orden", Orden.ToString, False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodArticulo", _Sesion.Db.SQL.PonComillas(CodArticulo), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Concepto", _Sesion.Db.SQL.PonComillas(Concepto), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Unidades", _Sesion.Db.SQL.A_Numero(Unidades), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoUd", _Sesion.Db.SQL.PonComillas(TipoUd), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CodIva", _Sesion.Db.SQL.PonComillas(TipIva), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoPrecio", TipoPrecio.ToString, False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Kg", _Sesion.Db.SQL.A_Numero(Kg), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Cantidad", _Sesion.Db.SQL.A_Numero(Can), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Ud", _Sesion.Db.SQL.PonComillas(Ud), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PrecioMon", _Sesion.Db.SQL.A_Numero(Precio), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoIva", _Sesion.Db.SQL.A_Numero(PorcIva), False)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoRe", _Sesion.Db.SQL.A_Numero(PorcRec), False)
                ' In the insert, the extra fields are skipped when either array is Nothing.
                If Campos IsNot Nothing AndAlso Valores IsNot Nothing Then
                    For i As Integer = 0 To Campos.GetUpperBound(0)
                        Dim Cp As String = Campos(i)
                        Dim Vl As String = Valores(i)
                        If Cp <> "" Then
                            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Cp, Vl, False)
                        End If
                    Next
                End If

            Else
                'update

                Sql = "UPDATE " & Tbl & " SET"
                ' The update also writes Orden, so it can move a line; ColocarOrdenLineas can
                ' later close any gaps this leaves.
                Sql = Sql & " Orden=" & Orden.ToString
                Sql = Sql & ",CodArticulo=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                Sql = Sql & ",Concepto=" & _Sesion.Db.SQL.PonComillas(Concepto)
                Sql = Sql & ",Unidades=" & _Sesion.Db.SQL.A_Numero(Unidades)
                Sql = Sql & ",TipoUd=" & _Sesion.Db.SQL.PonComillas(TipoUd)
                Sql = Sql & ",CodIva=" & _Sesion.Db.SQL.PonComillas(TipIva)
                Sql = Sql & ",TipoPrecio=" & TipoPrecio.ToString
                Sql = Sql & ",Kg=" & _Sesion.Db.SQL.A_Numero(Kg)
                Sql = Sql & ",Cantidad=" & _Sesion.Db.SQL.A_Numero(Can)
                Sql = Sql & ",Ud=" & _Sesion.Db.SQL.PonComillas(Ud)
                Sql = Sql & ",PrecioMon=" & _Sesion.Db.SQL.A_Numero(Precio)
                Sql = Sql & ",TipoIva=" & _Sesion.Db.SQL.A_Numero(PorcIva)
                Sql = Sql & ",TipoRe=" & _Sesion.Db.SQL.A_Numero(PorcRec)

                'Campos extras
                For i As Integer = 0 To Campos.GetUpperBound(0)
                    Dim Cp As String = Campos(i)
                    Dim Vl As String = Valores(i)
                    If Cp <> "" Then
                        ' An empty extra value is written as NULL.
                        If Vl = "" Then Vl = "NULL"
                        Sql = Sql & "," & Cp & "=" & Vl
                    End If
                Next

                Sql = Sql & " WHERE Id=" & Me._Id.ToString
                Sql = Sql & " AND Linea=" & Linea.ToString
            End If

            ' Both branches run through this single execution. On failure a message shows any text
            ' already in RespError, and Exit Function returns False.
            Dim Ok As Boolean = _Sesion.Db.EjecutarSql(Sql, False)
            If Ok Then Return Ok
            MsgBox("Error grabando línea " & vbCrLf & RespError)
            Exit Function

        Catch ex As Exception
            RespError = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the highest Linea of this document plus 1, or 1 when it has no lines. With no saved
    ''' header, or after an error, it returns the Integer default 0.
    ''' </summary>
    Private Function DimeNuevaLinea() As Integer
        Try

            If _Id = 0 Then Exit Function

            Dim Sql As String = "SELECT TOP 1 Linea FROM " & Me.DimeTabla("L")
            Sql = Sql & " WHERE Id=" & Me._Id.ToString
            Sql = Sql & " ORDER BY Linea DESC"

            Dim c() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If c Is Nothing Then Return 1
            Return _Sesion.Db.A_Integer(c(0)) + 1
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' An _Id of 0 marks the document as unsaved, so the first GrabarCabecera inserts it; the state
    ''' starts as Provisional.
    ''' </summary>
    Public Sub New()
        Try
            _Id = 0
            _Estado = Estados.Provisional
        Catch ex As Exception
        End Try
    End Sub
End Class

Partial Class Doc
    Partial Friend Class Buzon

        ''' <summary>
        ''' Writes a pedido header to TB_ALBV_CAB_BUZON and returns its CodPedido, or "" on failure.
        ''' A CodPedido generated here also goes back to the caller through ByRef, for use with the
        ''' matching GrabarLinea calls.
        ''' </summary>
        Public Shared Function GrabarCabecera(FLog As SW.FListaMensajes, ByRef CodPedido As String, CodTercero As String, CodCentro As String, TipoTercero As String,
                                              FechaPedido As Date, FechaEntrega As Date, RefPedido As String, Divisa As String, PorcDescuento1 As Double,
                                              Observaciones As String, delegacion As String) As String
            Try
                Dim Sql As String

                If Divisa = "" Then Divisa = _ST.Core.Empresa.Moneda
                ' A year before 1900 counts as an unset date; a default Date (year 1) becomes Now.
                ' An unset FechaEntrega then takes FechaPedido.
                If FechaPedido.Year < 1900 Then FechaPedido = Now
                If FechaEntrega.Year < 1900 Then FechaEntrega = FechaPedido

                If CodPedido = "" Then
                    ' A new code is drawn for the delegacion. If that yields "", the function
                    ' returns "" without writing.
                    CodPedido = _ST.Core.Empresa.Docs.AlbV.DimeCodigoNuevoPedido(delegacion)
                    If CodPedido = "" Then Return ""
                End If

                ' NuevoRegistro receives one tab-separated list that alternates column names and
                ' formatted values.
                Sql = "COD_PEDIDO" & vbTab & _Sesion.Db.SQL.PonComillas(CodPedido)
                Sql = Sql & vbTab & "FECHA_PEDIDO" & vbTab & _Sesion.Db.SQL.A_Fecha(FechaPedido, False)
                Sql = Sql & vbTab & "FECHA_ENTREGA" & vbTab & _Sesion.Db.SQL.A_Fecha(FechaEntrega, False)
                Sql = Sql & vbTab & "REF_PEDIDO" & vbTab & _Sesion.Db.SQL.PonComillas(RefPedido)
                Sql = Sql & vbTab & "DIVISA" & vbTab & _Sesion.Db.SQL.PonComillas(Divisa)

                Sql = Sql & vbTab & "COD_TERCERO" & vbTab & _Sesion.Db.SQL.PonComillas(CodTercero)
                Sql = Sql & vbTab & "COD_CENTRO" & vbTab & _Sesion.Db.SQL.PonComillas(CodCentro)
                Sql = Sql & vbTab & "TIPO_TERCERO" & vbTab & _Sesion.Db.SQL.PonComillas(TipoTercero)
                Sql = Sql & vbTab & "PORC_DTO1" & vbTab & _Sesion.Db.SQL.A_Numero(PorcDescuento1)
                Sql = Sql & vbTab & "OBSERVACIONES" & vbTab & _Sesion.Db.SQL.PonComillas(Observaciones)
                Sql = Sql & vbTab & "DELEGACION" & vbTab & _Sesion.Db.SQL.PonComillas(delegacion)

                ' On failure the header is logged to FLog with its pedido and tercero codes, and
                ' "" is returned.
                If _Sesion.Db.NuevoRegistro("TB_ALBV_CAB_BUZON", Sql, False, "") Then
                    Return CodPedido
                Else
                    FLog.NuevaLinea("Error al grabar cabecera buzón: " & CodPedido & "-" & CodTercero & "-")
                    Return ""
                End If

            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Adds a line to TB_ALBV_LIN_BUZON under the given CodPedido and numbers it after the last
        ''' existing line. Returns True only when the insert succeeds.
        ''' </summary>
        Public Shared Function GrabarLinea(FLog As SW.FListaMensajes, CodPedido As String, CodArticulo As String,
                                           Ud As Double, KG As Double, Precio As Double, porcDescuentoLinea As Double,
                                           concepto As String,
                                           descripcion As String) As Boolean

            Try

                ' An empty CodPedido exits with the default False.
                If CodPedido = "" Then Exit Function

                ' The first row in descending order is the highest LINEA. The new line is that
                ' value plus 1, for example 7 after 6, or 1 when the pedido has no lines yet.
                Dim sqlMaxLinea As String = "SELECT LINEA FROM TB_ALBV_LIN_BUZON WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) & " ORDER BY LINEA DESC"

                Dim dr() As Object = _Sesion.Db.DimeValorCampos(sqlMaxLinea)
                Dim Linea As Integer
                If dr Is Nothing Then
                    Linea = 1
                Else
                    Linea = _Sesion.Db.A_Integer(dr(0)) + 1
                End If

                Dim Sql As String

                Sql = "COD_PEDIDO" & vbTab & _Sesion.Db.SQL.PonComillas(CodPedido)
                Sql = Sql & vbTab & "LINEA" & vbTab & Linea.ToString
                Sql = Sql & vbTab & "COD_ARTICULO" & vbTab & _Sesion.Db.SQL.PonComillas(CodArticulo)
                Sql = Sql & vbTab & "CONCEPTO" & vbTab & _Sesion.Db.SQL.PonComillas(concepto)
                Sql = Sql & vbTab & "DESCRIPCION" & vbTab & _Sesion.Db.SQL.PonComillas(descripcion)
                Sql = Sql & vbTab & "UD" & vbTab & _Sesion.Db.SQL.A_Numero(Ud)
                Sql = Sql & vbTab & "KG" & vbTab & _Sesion.Db.SQL.A_Numero(KG)
                Sql = Sql & vbTab & "PRECIO" & vbTab & _Sesion.Db.SQL.A_Numero(Precio)
                Sql = Sql & vbTab & "PORC_DTO_LIN" & vbTab & _Sesion.Db.SQL.A_Numero(porcDescuentoLinea)

                ' A failed insert is logged with the pedido and line number and returns False; an
                ' exception is shown and also ends with False.
                If _Sesion.Db.NuevoRegistro("TB_ALBV_LIN_BUZON", Sql, False, "") Then
                    Return True
                Else
                    FLog.NuevaLinea("Error al grabar línea buzón: " & CodPedido & "-" & Linea.ToString)
                End If

                Return False

            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
    End Class

End Class
End Namespace
