' Gives access to a document's cached header row and its L and R tables, loading them from the
' database on first use, and recalculates the document's amounts. Every accessor checks its cached
' object first. When it is missing, or a reread is forced, the accessor calls CargarDatos if the
' document has an Id; otherwise it warns that the document must be saved first. Calcular runs the
' recalculation in order: DimeMoneda, CalcularLineas, CalcularResumen, then a write of the summed
' summary totals onto the header table.
Imports NorsaNia
Imports CalriRia
Imports SW
Imports SL
Imports StrMenuDesign
Imports StrOffice
Imports DorraLor
Imports StrSquare
Imports StrTrazabilidad.StrT
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports StrControles
Imports System.Net.Mail
Imports StrGeneradorArchivos
Imports DevExpress.XtraSpreadsheet
Imports DrameZa
Imports DevExpress.XtraLayout
Imports StrDiagram
Imports Dmn = StrDiagram
Imports DevExpress.Pdf.Native.BouncyCastle.Utilities

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc


        ''' <summary>
        ''' Default indexer over the header row. After a successful load it calls itself again with
        ''' ForzarLecturaBD False, so the reload happens only once. A failed load or an unsaved
        ''' document (Id 0) yields "". A non-empty Formato passes the raw field value through VB
        ''' Format, for example "0.00" turns 3.5 into "3.50".
        ''' </summary>
        Default Public ReadOnly Property ValorCampoCabecera(ByVal Campo As String, Optional ByVal Formato As String = "", Optional ByVal ForzarLecturaBD As Boolean = False) As String
            Get
                If ForzarLecturaBD OrElse _DRC Is Nothing Then
                    If _Id <> 0 Then
                        If CargarDatos() Then Return ValorCampoCabecera(Campo, Formato, False)
                    Else
                        MsgBox("Antes debe grabar el documento")
                    End If
                    Return ""
                End If
                If Formato <> "" Then
                    Return Format(_DRC(Campo), Formato)
                Else
                    Return _DRC(Campo).ToString
                End If
            End Get
        End Property

        ''' <summary>
        ''' Boolean counterpart of ValorCampoCabecera. The reload recursion drops ForzarLecturaBD,
        ''' so it cannot loop. Any exception is reported through SW.Util.MostrarError, and the
        ''' property then yields False, the Boolean default.
        ''' </summary>
        Public ReadOnly Property ValorCampoCabeceraBool(ByVal Campo As String, Optional ByVal ForzarLecturaBD As Boolean = False) As Boolean
            Get
                Try
                    If ForzarLecturaBD OrElse _DRC Is Nothing Then
                        If _Id <> 0 Then
                            If CargarDatos() Then Return ValorCampoCabeceraBool(Campo)
                        Else
                            SW.Util.MostrarError(New Exception("Antes debe grabar el documento"), "")
                        End If
                        Return False
                    End If
                    If _DRC(Campo) Is Nothing Then Return False
                    Return CBool(_DRC(Campo))
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Raw header field access. Or evaluates both operands here, which is harmless because both
        ''' are plain checks. The getter returns Nothing when the document is unsaved or the load
        ''' fails.
        ''' </summary>
        Public Property DRC(ByVal Campo As String, Optional ByVal ForzarLecturaBD As Boolean = False) As Object
            Get
                If ForzarLecturaBD Or _DRC Is Nothing Then
                    If _Id <> 0 Then
                        If CargarDatos() Then Return DRC(Campo, False)
                    Else
                        MsgBox("Antes debe grabar el documento")
                    End If
                    Return Nothing
                End If
                Return _DRC(Campo)
            End Get
            Set(ByVal value As Object)
                ' The setter only changes the in-memory row and never reloads. With no row loaded,
                ' it warns and discards the value.
                If _DRC Is Nothing Then
                    MsgBox("No se puede actualizar el DataRow sin estar incializado")
                    Exit Property
                End If
                _DRC(Campo) = value
            End Set
        End Property

        ''' <summary>
        ''' Whole L table. After CargarDatos succeeds, the getter returns _DTL directly instead of
        ''' recursing. The setter replaces the cached table without touching the database.
        ''' </summary>
        Public Property DTL(Optional ByVal ForzarLecturaBD As Boolean = False) As DataTable
            Get
                If ForzarLecturaBD Or _DTL Is Nothing Then
                    If _Id <> 0 Then
                        If CargarDatos() Then Return _DTL
                    Else
                        MsgBox("Antes debe grabar el documento")
                    End If
                    Return Nothing
                End If
                Return _DTL
            End Get
            Set(ByVal value As DataTable)
                _DTL = value
            End Set
        End Property

        ''' <summary>
        ''' Field of one L row, matched by comparing the "Linea" column and the argument as strings.
        ''' The getter returns the first match, or Nothing when no row has that Linea.
        ''' </summary>
        Public Property DTL(ByVal Linea As Integer, ByVal Campo As String, Optional ByVal ForzarLecturaBD As Boolean = False) As Object
            Get
                If ForzarLecturaBD Or _DTL Is Nothing Then
                    If _Id <> 0 Then
                        If CargarDatos() Then Return DTL(Linea, Campo)
                    Else
                        MsgBox("Antes debe grabar el documento")
                    End If
                    Return Nothing
                End If
                For I = 0 To _DTL.Rows.Count - 1
                    Dim DR As DataRow = _DTL.Rows(I)
                    If DR("Linea").ToString = Linea.ToString Then
                        Return DR(Campo)
                    End If
                Next
                Return Nothing
            End Get
            Set(ByVal value As Object)
                If _DTL Is Nothing Then
                    MsgBox("No se puede actualizar el DataRow sin estar incializado")
                    Exit Property
                End If
                ' Every row whose Linea matches is updated, so duplicate line numbers all receive
                ' the value. An unknown Linea silently changes nothing.
                For I = 0 To _DTL.Rows.Count - 1
                    Dim DR As DataRow = _DTL.Rows(I)
                    If DR("Linea").ToString = Linea.ToString Then
                        DR(Campo) = value
                    End If
                Next

            End Set
        End Property

        ''' <summary>
        ''' Whole R table, with the same lazy-load and replace rules as the DTL table property.
        ''' </summary>
        Public Property DTR(Optional ByVal ForzarLecturaBD As Boolean = False) As DataTable
            Get
                If ForzarLecturaBD Or _DTR Is Nothing Then
                    If _Id <> 0 Then
                        If CargarDatos() Then Return _DTR
                    Else
                        MsgBox("Antes debe grabar el documento")
                    End If
                    Return Nothing
                End If
                Return _DTR
            End Get
            Set(ByVal value As DataTable)
                _DTR = value
            End Set
        End Property

        ''' <summary>
        ''' Field of one R row by Linea, with the same string comparison, first-match and Nothing
        ''' rules as the DTL line indexer.
        ''' </summary>
        Public Property DTR(ByVal Linea As Integer, ByVal Campo As String, Optional ByVal ForzarLecturaBD As Boolean = False) As Object
            Get
                If ForzarLecturaBD Or _DTR Is Nothing Then
                    If _Id <> 0 Then
                        If CargarDatos() Then Return DTR(Linea, Campo)
                    Else
                        MsgBox("Antes debe grabar el documento")
                    End If
                    Return Nothing
                End If
                For I = 0 To _DTR.Rows.Count - 1
                    Dim DR As DataRow = _DTR.Rows(I)
                    If DR("Linea").ToString = Linea.ToString Then
                        Return DR(Campo)
                    End If
                Next
                Return Nothing
            End Get
            Set(ByVal value As Object)
                If _DTR Is Nothing Then
                    MsgBox("No se puede actualizar el DataRow sin estar incializado")
                    Exit Property
                End If
                ' Writes to all R rows sharing the Linea. No match leaves the table unchanged.
                For I = 0 To _DTR.Rows.Count - 1
                    Dim DR As DataRow = _DTR.Rows(I)
                    If DR("Linea").ToString = Linea.ToString Then
                        DR(Campo) = value
                    End If
                Next

            End Set
        End Property

        ''' <summary>
        ''' Resolves the document's currency and returns it, passing the rate, formats and decimal
        ''' counts back through the ByRef arguments. A return of "" signals failure, and Calcular
        ''' stops on it.
        ''' </summary>
        Public Function DimeMoneda(Optional ByRef CambioEur As Double = 0, Optional ByRef FormatoMon As String = "", Optional ByRef FormatoPrecioMon As String = "", Optional ByRef NDecimalesMon As Integer = 0, Optional ByRef NDecPrecioMon As Integer = 0) As String
            Try

                Dim Moneda As String
                Moneda = DRC("Moneda").ToString
                CambioEur = _Sesion.Db.A_Double(DRC("CambioEur"))
                ' A header with no currency falls back to the company currency and its rate
                ' against MonedaEur. Both values are saved to the header through
                ' ActualizarCabecera as a quoted string and an SQL numeric literal, so later calls
                ' read them back.
                If Moneda = "" Then
                    Moneda = _ST.Core.Empresa.Moneda
                    CambioEur = _ST.Core.Sistema.Monedas.DimeCambio(Moneda, _ST.Core.MonedaEur, 1, False, False)
                    ActualizarCabecera(New String() {"Moneda", "CambioEur"}, New String() {_Sesion.Db.SQL.PonComillas(Moneda), _Sesion.Db.SQL.A_Numero(CambioEur)}, "")
                End If
                FormatoMon = _ST.Core.Sistema.Monedas.DimeFormatoMoneda(Moneda, NDecimalesMon, FormatoPrecioMon, NDecPrecioMon)
                ' Currencies without a separate price format reuse the amount format and its
                ' decimal count for prices.
                If FormatoPrecioMon = "" Then
                    FormatoPrecioMon = FormatoMon
                    NDecPrecioMon = NDecimalesMon
                End If
                Return Moneda
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Rebuilds the per-tax-code summary table from the lines. Returns True when all statements
        ''' run, and False when one fails.
        ''' </summary>
        Private Function CalcularResumen(ByVal PDtoCab As Double, ByVal CambioEur As Double, ByVal NDecimalesMon As Integer) As Boolean
            Try
                ' DimeTabla picks the table name by letter: L is the lines table read here, and R
                ' is the summary table being rebuilt.
                Dim TL As String = DimeTabla("L")
                Dim TR As String = DimeTabla("R")
                ' Deleting the document's previous summary rows first makes the rebuild repeatable
                ' without duplicating rows.
                Dim SQL As String = "DELETE FROM " & TR & " WHERE Id=" & _Id.ToString
                _Sesion.Db.EjecutarSql(SQL, False)
                SQL = "INSERT INTO " & TR & " (Id,Linea,CodIva,TipoIva,TipoRe,TipoIrpf"
                SQL = SQL & ",ImpBrutoLinMon,ImpBrutoLinEur"
                SQL = SQL & ",ImpDescLinMon,ImpDescLinEur"
                SQL = SQL & ",ImpNetoLinMon,ImpNetoLinEur"
                SQL = SQL & ",ImpDescCabMon,ImpDescCabEur"
                SQL = SQL & ",ImpBaseMon,ImpBaseEur"
                SQL = SQL & ")"
                ' One row per distinct combination of CodIva and the three rates, so two lines
                ' with the same CodIva but different TipoIva end up in separate rows. Linea
                ' numbers these rows 1, 2, … by CodIva. Sums are rounded to the currency's
                ' decimals for Mon columns and to Gl_NDecimalesEur for Eur columns.
                SQL = SQL & " SELECT L.Id,ROW_NUMBER() OVER (ORDER BY L.CodIva) AS Linea"
                SQL = SQL & ",L.CodIva,L.TipoIva,L.TipoRe,L.TipoIrpf"
                SQL = SQL & ",ROUND(SUM(L.ImpBrutoMon)," & NDecimalesMon.ToString & ") AS ImpBrutoLinMon"
                SQL = SQL & ",ROUND(SUM(L.ImpBrutoEur)," & Gl_NDecimalesEur.ToString & ") AS ImpBrutoLinEur"
                SQL = SQL & ",ROUND(SUM(L.ImpDescLinMon)," & NDecimalesMon.ToString & ") AS ImpDescLinMon"
                SQL = SQL & ",ROUND(SUM(L.ImpDescLinEur)," & Gl_NDecimalesEur.ToString & ") AS ImpDescLinEur"
                SQL = SQL & ",ROUND(SUM(L.ImpNetoLinMon)," & NDecimalesMon.ToString & ") AS ImpNetoLinMon"
                SQL = SQL & ",ROUND(SUM(L.ImpNetoLinEur)," & Gl_NDecimalesEur.ToString & ") AS ImpNetoLinEur"
                SQL = SQL & ",ROUND(SUM(L.ImpDescCabMon)," & NDecimalesMon.ToString & ") AS ImpDescCabMon"
                SQL = SQL & ",ROUND(SUM(L.ImpDescCabEur)," & Gl_NDecimalesEur.ToString & ") AS ImpDescCabEur"
                SQL = SQL & ",ROUND(SUM(L.ImpBaseMon)," & NDecimalesMon.ToString & ") AS ImpBaseMon"
                SQL = SQL & ",ROUND(SUM(L.ImpBaseEur)," & Gl_NDecimalesEur.ToString & ") AS ImpBaseEur"
                SQL = SQL & " FROM " & TL & " L"
                SQL = SQL & " WHERE L.Id=" & _Id.ToString
                SQL = SQL & " GROUP BY L.Id,L.CodIva,L.TipoIva,L.TipoRe,L.TipoIrpf"
                SQL = SQL & " ORDER BY L.CodIva"
                Dim N As Integer = _Sesion.Db.EjecutarSql(SQL, False)
                ' No summary row for a document with lines means the statement failed.
                If N = 0 AndAlso _Sesion.Db.DimeValorCampo_int("SELECT COUNT(*) FROM " & TL & " WHERE Id=" & _Id.ToString) > 0 Then Return False

                ' Tax amounts come from the rounded bases. Example: ImpBaseMon 200, TipoIva 21,
                ' TipoRe 0, TipoIrpf 15 with 2 decimals gives ImpIvaMon 42, ImpReMon 0, ImpIrpfMon
                ' 30.
                SQL = "UPDATE " & TR & " SET"
                SQL = SQL & " ImpIvaMon=ROUND(ImpBaseMon*TipoIva/100," & NDecimalesMon.ToString & ")"
                SQL = SQL & ",ImpIvaEur=ROUND(ImpBaseEur*TipoIva/100," & Gl_NDecimalesEur.ToString & ")"
                SQL = SQL & ",ImpReMon=ROUND(ImpBaseMon*TipoRe/100," & NDecimalesMon.ToString & ")"
                SQL = SQL & ",ImpReEur=ROUND(ImpBaseEur*TipoRe/100," & Gl_NDecimalesEur.ToString & ")"
                SQL = SQL & ",ImpIrpfMon=ROUND(ImpBaseMon*TipoIrpf/100," & NDecimalesMon.ToString & ")"
                SQL = SQL & ",ImpIrpfEur=ROUND(ImpBaseEur*TipoIrpf/100," & Gl_NDecimalesEur.ToString & ")"
                SQL = SQL & " WHERE Id=" & _Id.ToString
                ' Zero affected rows counts as failure only when the insert produced rows, so a
                ' document without lines still succeeds.
                If _Sesion.Db.EjecutarSql(SQL, False) = 0 AndAlso N > 0 Then Return False

                ' This update must run after the tax update because it reads those columns. With
                ' the numbers above, ImpTotalMon = 200 + 42 + 0 − 30 = 212.
                SQL = "UPDATE " & TR & " SET"
                SQL = SQL & " ImpTotalMon=ROUND(ImpBaseMon+ImpIvaMon+ImpReMon-ImpIrpfMon," & NDecimalesMon.ToString & ")"
                SQL = SQL & ",ImpTotalEur=ROUND(ImpBaseEur+ImpIvaEur+ImpReEur-ImpIrpfEur," & Gl_NDecimalesEur.ToString & ")"
                SQL = SQL & " WHERE Id=" & _Id.ToString
                If _Sesion.Db.EjecutarSql(SQL, False) = 0 AndAlso N > 0 Then Return False

                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Recalculates the whole document and returns True only when the header totals update
        ''' affects rows. An unsaved document, an unresolved currency, a failure in CalcularLineas
        ''' or CalcularResumen, or a missing sum row all end the function with the Boolean default,
        ''' False.
        ''' </summary>
        Public Function Calcular(Optional ByVal CargarDatos As Boolean = False) As Boolean
            Try
                If _Id = 0 Then Exit Function
                Dim Moneda As String
                Dim CambioEur As Double
                Dim FormatoMon As String = ""
                Dim FormatoPrecioMon As String = ""
                Dim NDecimalesMon As Integer
                Dim NDecPrecioMon As Integer
                Moneda = DimeMoneda(CambioEur, FormatoMon, FormatoPrecioMon, NDecimalesMon, NDecPrecioMon)
                If Moneda = "" Then Exit Function
                Dim PDto1 As Double = _Sesion.Db.A_Double(DRC("PDto1"))
                Dim PDto2 As Double = _Sesion.Db.A_Double(DRC("PDto2"))
                Dim PDto3 As Double = _Sesion.Db.A_Double(DRC("PDto3"))
                Dim PRappel As Double = _Sesion.Db.A_Double(DRC("PRappel"))
                Dim PProntoPago As Double = _Sesion.Db.A_Double(DRC("PProntoPago"))
                ' Header discounts compound instead of adding. For PDto1 10 and PDto2 5, with the
                ' others 0: 1 − 0.90 × 0.95 = 0.145, so PDtoCab is 14.5. Format rounds the result
                ' to seven decimals as a string, which is converted back to Double on assignment.
                Dim PDtoCab As Double = Format((1 - (1 - (PDto1 / 100)) * (1 - (PDto2 / 100)) * (1 - (PDto3 / 100)) * (1 - (PRappel / 100)) * (1 - (PProntoPago / 100))) * 100, "0.0000000")
                ' Lines must be recalculated first, because the summary sums their stored amounts.
                If CalcularLineas(PDtoCab, CambioEur, FormatoMon, FormatoPrecioMon, NDecimalesMon, NDecPrecioMon) Then
                    Dim TC As String = DimeTabla("C")
                    Dim TL As String = DimeTabla("L")
                    Dim TR As String = DimeTabla("R")
                    If Not CalcularResumen(PDtoCab, CambioEur, NDecimalesMon) Then Exit Function
                    Dim SQL As String
                    ' Header totals are the sums of the rebuilt summary rows, not of the lines.
                    ' Each header amount therefore equals the sum of the per-tax rounded figures.
                    SQL = "SELECT SUM(ImpBrutoLinMon)"
                    SQL = SQL & ",SUM(ImpBrutoLinEur)"
                    SQL = SQL & ",SUM(ImpDescLinMon)"
                    SQL = SQL & ",SUM(ImpDescLinEur)"
                    SQL = SQL & ",SUM(ImpNetoLinMon)"
                    SQL = SQL & ",SUM(ImpNetoLinEur)"
                    SQL = SQL & ",SUM(ImpDescCabMon)"
                    SQL = SQL & ",SUM(ImpDescCabEur)"
                    SQL = SQL & ",SUM(ImpBaseMon)"
                    SQL = SQL & ",SUM(ImpBaseEur)"
                    SQL = SQL & ",SUM(ImpIvaMon)"
                    SQL = SQL & ",SUM(ImpIvaEur)"
                    SQL = SQL & ",SUM(ImpReMon)"
                    SQL = SQL & ",SUM(ImpReEur)"
                    SQL = SQL & ",SUM(ImpIrpfMon)"
                    SQL = SQL & ",SUM(ImpIrpfEur)"
                    SQL = SQL & ",SUM(ImpTotalMon)"
                    SQL = SQL & ",SUM(ImpTotalEur)"
                    SQL = SQL & " FROM " & TR
                    SQL = SQL & " WHERE Id=" & _Id.ToString
                    Dim DV() As Object = _Sesion.Db.DimeValorCampos(SQL)
                    If DV IsNot Nothing Then
                        ' The DV indexes follow the SELECT column order, from 0 (ImpBrutoLinMon)
                        ' through 17 (ImpTotalEur). Reordering either list silently misassigns the
                        ' amounts.
                        SQL = "UPDATE " & TC & " SET"
                        SQL = SQL & " PDtoCab=" & _Sesion.Db.SQL.A_Numero(PDtoCab)
                        SQL = SQL & ",ImpBrutoLinMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(0)))
                        SQL = SQL & ",ImpBrutoLinEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(1)))
                        SQL = SQL & ",ImpDescLinMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(2)))
                        SQL = SQL & ",ImpDescLinEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(3)))
                        SQL = SQL & ",ImpNetoLinMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(4)))
                        SQL = SQL & ",ImpNetoLinEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(5)))
                        SQL = SQL & ",ImpDescCabMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(6)))
                        SQL = SQL & ",ImpDescCabEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(7)))
                        SQL = SQL & ",ImpBaseMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(8)))
                        SQL = SQL & ",ImpBaseEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(9)))
                        SQL = SQL & ",ImpIvaMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(10)))
                        SQL = SQL & ",ImpIvaEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(11)))
                        SQL = SQL & ",ImpReMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(12)))
                        SQL = SQL & ",ImpReEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(13)))
                        SQL = SQL & ",ImpIrpfMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(14)))
                        SQL = SQL & ",ImpIrpfEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(15)))
                        SQL = SQL & ",ImpTotalMon=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(16)))
                        SQL = SQL & ",ImpTotalEur=" & _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(DV(17)))
                        SQL = SQL & " WHERE Id=" & _Id.ToString
                        ' EjecutarSql returns an affected-row count, so a nonzero count is treated
                        ' as True here.
                        If _Sesion.Db.EjecutarSql(SQL, False) Then
                            ' The CargarDatos parameter shadows the method of the same name, so Me
                            ' is needed to call the method. The call refreshes the cached header
                            ' and tables with the totals just written.
                            If CargarDatos Then Me.CargarDatos()
                            Return True
                        End If
                    End If

                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

    End Class

End Namespace
