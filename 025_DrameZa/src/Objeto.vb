' Models one object of a report section, plus the numbered resources attached to objects, and
' keeps both in step with the ZI_OBJETOS and ZI_RECURSOS tables. __Objeto holds an object's layout
' and print settings in memory. Its Desplazar moves points and writes the same offsets to the
' database, and MostrarPropiedades opens an editing dialog chosen by object type, then reloads the
' section after OK. __Recursos works only through the database handle passed to its constructor
' and finds rows by report, section, object and either resource number or type. The SQL the code
' writes itself is built as text, with string values passed through PonComillas.
Imports SW.Util

Imports System.Drawing

Public Class __Objeto

    ''' <summary>
    ''' Informe, Seccion and Objeto together form the key used in the WHERE clause of the UPDATE
    ''' that Desplazar sends.
    ''' </summary>
    Public Property Informe() As __Informe
    Public Property Seccion() As Integer
    Public Property Objeto() As Integer

    Public Property Variable() As String
    Public Property SoloPrimeraLinea() As Boolean
    Public Property PrimeraLineaDeLaPagina() As Boolean
    Public Property SoloUltimaLinea() As Boolean
    Public Property Seleccionado() As Boolean
    Public Property MultiLinea() As Boolean
    Public Property NoIncrementaY() As Boolean
    Public Property Copia() As String
    Public Property Ajustar() As Boolean


    Public Property Cond_Impr() As String

    Public Property Desp_SubSeccion() As Boolean


    Public Property Color_Neg() As Integer
    Public Property ColorObjeto() As Integer


    Public Property Giro() As Double
    Public Property IncYpantalla() As Double

    Public Property Ymax() As Double

    Public Function DimeColorNegativo() As Color
            Return DimeColor(Color_Neg)
    End Function
    Public Function DimeColorObjeto() As Color
        Return DimeColor(ColorObjeto)
    End Function

    ''' <summary>
    ''' Color.FromArgb(Integer) reads the value as packed ARGB. When the alpha byte is zero, the
    ''' colour is rebuilt from R, G and B only, which makes it fully opaque. For example, 255
    ''' (&amp;H000000FF) would be transparent blue, but it comes back as opaque blue. On an
    ''' exception the function ends without a Return, so the caller gets the default Color value.
    ''' </summary>
    Public Shared Function DimeColor(ByVal iColor As Integer) As Color
        Try
            Dim iColor_ = Color.FromArgb(iColor)
            If iColor_.A = 0 Then iColor_ = Color.FromArgb(iColor_.R, iColor_.G, iColor_.B)
            Return iColor_
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Property Omitir_Cero() As Boolean
    Public Property Grosor() As Double
    Public Property Orden() As Integer


    Public Property X1() As Double
    Public Property Y1() As Double
    Public Property X2() As Double
    Public Property Y2() As Double

    Public Property Alineacion() As String
    Public Property Long_cm() As Double

    Public Property Sql() As String
    Public Property Estilo() As String
    Public Property Formato() As String
    Public Property Valor() As String

    Public Property Tipo() As String


    ''' <summary>
    ''' Extremo_1_2 picks what moves: 1 moves only the first point (X1,Y1), 2 moves only the second
    ''' point (X2,Y2), and any other value moves both. The in-memory fields change before the UPDATE
    ''' runs, so they keep the new values even when the call returns False. The result is True only
    ''' when EjecutarSql succeeds.
    ''' </summary>
    Public Function Desplazar(ByVal IncX As Double, ByVal IncY As Double, Optional ByVal Extremo_1_2 As Integer = 0) As Boolean
        Try
            Dim sCampos As String
            ' Format with an empty format string gives the general number text in the current
            ' culture, so 0.5 can come out as "0,5".
            Dim sIncX = Format(IncX, "")
            Dim sIncY = Format(IncY, "")
            ' The SQL text needs a period as its decimal mark, so the separator in gl_SepDec is
            ' replaced. For example, "0,5" becomes "0.5".
            If gl_SepDec <> "." And gl_SepDec <> "" Then
                sIncX = sIncX.Replace(gl_SepDec, ".")
                sIncY = sIncY.Replace(gl_SepDec, ".")
            End If
            Select Case Extremo_1_2
                Case 1
                    ' The offset is wrapped in parentheses so that a negative value gives
                    ' X1+(-0.5) instead of X1+-0.5.
                    sCampos = "X1=X1+(" & sIncX & "),Y1=Y1+(" & sIncY & ")"
                    X1 += IncX
                    Y1 += IncY
                Case 2
                    sCampos = "X2=X2+(" & sIncX & "),Y2=Y2+(" & sIncY & ")"
                    ' Long_cm is only moved along with the second point when it is already
                    ' positive. A zero or negative length stays as it is, both in the database and
                    ' in memory.
                    If Long_cm > 0 Then
                        sCampos += ",LONG_CM=LONG_CM+(" & sIncX & ")"
                        Long_cm += IncX
                    End If
                    X2 += IncX
                    Y2 += IncY
                Case Else
                    sCampos = "X1=X1+(" & sIncX & "),X2=X2+(" & sIncX & "),Y1=Y1+(" & sIncY & "),Y2=Y2+(" & sIncY & ")"
                    X1 += IncX
                    Y1 += IncY
                    X2 += IncX
                    Y2 += IncY
            End Select

            Dim sSql As String = "UPDATE ZI_OBJETOS SET " & sCampos & " WHERE INFORME=" & Informe.db.SQL.PonComillas(Informe.Informe) & " AND SECCION=" & Seccion.ToString & " AND OBJETO=" & Objeto.ToString
            If Informe.db.EjecutarSql(sSql, False) Then
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Public Function MostrarPropiedades() As Boolean
        Try
            Dim bActualizar As Boolean = False
            Dim res As DialogResult
            ' The type code picks the dialog: "G" and "B" have their own forms, and every other
            ' code uses the general properties form. Each form is disposed as soon as ShowDialog
            ' returns.
            Select Case Informe.DimeTipoObjeto(Seccion, Objeto)
                Case "G"
                    Dim f As New XF_Grafico(Informe, Seccion, Objeto)
                    res = f.ShowDialog()
                    f.Dispose()
                    If res = Windows.Forms.DialogResult.OK Then
                        bActualizar = True
                    End If
                Case "B"
                    Dim f As New XF_CodigoBarras(Informe, Seccion, Objeto)
                    res = f.ShowDialog()
                    f.Dispose()
                    If res = Windows.Forms.DialogResult.OK Then
                        bActualizar = True
                    End If
                Case Else
                    Dim f As New FObjetoPropiedades(Informe, Seccion, Objeto)

                    res = f.ShowDialog()
                    f.Dispose()

                    If res = Windows.Forms.DialogResult.OK Then
                        bActualizar = True
                    End If
            End Select
            ' The section's objects are reread from storage only when a dialog closed with OK.
            ' Cancel returns False without reloading.
            If bActualizar Then
                Informe.LeerDatosObjetos(False, Seccion, Nothing)
                Return True
            End If
        Catch ex As Exception
            ' Errors here are shown in a message box with the full exception text instead of going
            ' to MostrarError.
            MsgBox(ex.ToString)
        End Try
    End Function

    Public Sub New(ByVal Informe_ As __Informe, ByVal Seccion_ As Integer, ByVal Objeto_ As Integer)
        Informe = Informe_
        Seccion = Seccion_
        Objeto = Objeto_
    End Sub
End Class
Public Class __Recursos

    Private _db As SW.__DB
    Public Sub New(ByVal db_ As SW.__DB)
        _db = db_
    End Sub

    Public Enum tipos As Integer
        SinDefinir = 0
        Grafico
    End Enum
    ''' <summary>
    ''' The new resource number is the highest existing RECURSO for this report, section and object,
    ''' plus one. An empty lookup result counts as no rows and gives 1, and an existing 3 gives 4.
    ''' The function returns the new number, or 0 if the insert fails or throws.
    ''' </summary>
    Public Function GuardarNuevo(ByVal informe As String, ByVal seccion As Integer, ByVal objeto As Integer, ByVal tipo As tipos, ByVal nombre As String, ByVal valor As String) As Integer
        Try
            Dim sSql As String
            sSql = "SELECT RECURSO FROM ZI_RECURSOS WHERE INFORME=" & _db.SQL.PonComillas(informe)
            sSql += " AND SECCION=" & seccion.ToString & " AND OBJETO=" & objeto.ToString & " ORDER BY RECURSO DESC"
            Dim sRecurso As String = _db.DimeValorCampo(sSql)
            Dim iNRecurso As Integer
            If sRecurso = "" Then
                iNRecurso = 1
            Else
                iNRecurso = CInt(sRecurso) + 1
            End If

            Dim campos As String() = {"INFORME", "SECCION", "OBJETO", "RECURSO", "TIPO",
                                      "NOMBRE", "VALOR"}
            Dim valores As Object() = {informe, seccion, objeto, iNRecurso, tipo,
                                       nombre, valor}
            'Grabamos
            If _db.NuevoRegistro("ZI_RECURSOS", campos, valores, "", Nothing) Then
                Return iNRecurso
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Public Function Actualizar(ByVal informe As String, ByVal seccion As Integer, ByVal objeto As Integer, ByVal recurso As Integer, ByVal valor As String) As Boolean
        Try
            Dim sSql As String
            sSql = "UPDATE ZI_RECURSOS SET"
            sSql += " VALOR=" & _db.SQL.PonComillas(valor)
            sSql += " WHERE INFORME=" & _db.SQL.PonComillas(informe)
            sSql += " AND SECCION=" & seccion.ToString
            sSql += " AND OBJETO=" & objeto.ToString
            sSql += " AND RECURSO=" & recurso.ToString
            If _db.EjecutarSql(sSql, False) Then
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Deletes the object's resources whose TIPO equals the enum's name as text, such as 'Grafico'.
    ''' The result is EjecutarSql's own result.
    ''' </summary>
    Public Function Borrar(ByVal informe As String, ByVal seccion As Integer, ByVal objeto As Integer, ByVal tipo As tipos) As Boolean
        Try
            Dim sSql As String
            sSql = "DELETE FROM ZI_RECURSOS WHERE"
            sSql += " INFORME=" & _db.SQL.PonComillas(informe)
            sSql += " AND SECCION=" & seccion.ToString
            sSql += " AND OBJETO=" & objeto.ToString
            sSql += " AND TIPO=" & _db.SQL.PonComillas(tipo.ToString)
            Return _db.EjecutarSql(sSql, False)
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Zero arguments widen the delete, and each filter only applies when the one before it was
    ''' given. For example, Borrar("R", 0, 5) ignores the object and removes every resource of
    ''' report R. With all three numbers set, a single resource is targeted.
    ''' </summary>
    Public Function Borrar(ByVal informe As String, Optional ByVal seccion As Integer = 0, Optional ByVal objeto As Integer = 0, Optional ByVal recurso As Integer = 0) As Boolean
        Try
            Dim sSql As String
            sSql = "DELETE FROM ZI_RECURSOS WHERE"
            sSql += " INFORME=" & _db.SQL.PonComillas(informe)
            If seccion <> 0 Then
                sSql += " AND SECCION=" & seccion.ToString
                If objeto <> 0 Then
                    sSql += " AND OBJETO=" & objeto.ToString
                    If recurso <> 0 Then
                        sSql += " AND RECURSO=" & recurso.ToString
                    End If
                End If
            End If
            ' EjecutarSql's result is not checked here, so True means only that no exception was
            ' thrown.
            _db.EjecutarSql(sSql, False)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks a value up by resource type instead of by number. An Integer argument resolves to the
    ''' overload below, and a tipos value resolves to this one. Returns "" on an exception.
    ''' </summary>
    Public Function DimeValor(ByVal informe As String, ByVal seccion As Integer, ByVal objeto As Integer, ByVal tipo As tipos) As String
        Try
            Dim sSql As String
            sSql = "SELECT VALOR FROM ZI_RECURSOS WHERE"
            sSql += " INFORME=" & _db.SQL.PonComillas(informe)
            sSql += " AND SECCION=" & seccion.ToString
            sSql += " AND OBJETO=" & objeto.ToString
            sSql += " AND TIPO=" & _db.SQL.PonComillas(tipo.ToString)
            Return _db.DimeValorCampo(sSql)
        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Reads VALOR for one exact resource number. DimeValorCampo's result is returned as is, and ""
    ''' is returned on an exception.
    ''' </summary>
    Public Function DimeValor(ByVal informe As String, ByVal seccion As Integer, ByVal objeto As Integer, ByVal recurso As Integer) As String
        Try
            Dim sSql As String
            sSql = "SELECT VALOR FROM ZI_RECURSOS WHERE"
            sSql += " INFORME=" & _db.SQL.PonComillas(informe)
            sSql += " AND SECCION=" & seccion.ToString
            sSql += " AND OBJETO=" & objeto.ToString
            sSql += " AND RECURSO=" & recurso.ToString
            Return _db.DimeValorCampo(sSql)
        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function


End Class
