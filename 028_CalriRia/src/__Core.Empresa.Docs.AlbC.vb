' Gives the shared __Docs object its document accessors and a panel refresh, and defines __AlbC, a
' __Maestro over TB_ALBC_CAB whose lookups take a COD_PEDIDO value. The accessors create their
' objects on first use and cache them in fields, so every caller gets the same instance.
' CV_NuevoAlbC drives creation of a header: it checks the third party, picks a series with
' DimeSerie and gets a number from SiguienteNumero. It then builds the composite code, checks both
' dates and appends the field/value pairs. The caller can use campos and valores only when it
' returns True.
Imports NorsaNia
Imports System.Runtime.InteropServices
Imports StrExtensiones.Extensiones
Imports SW.Util
Imports SL


Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __Docs

            ''' <summary>
            ''' Returns True without doing anything while the split is collapsed. Otherwise it takes
            ''' column 0 of the current grid row as the document code and has maestro load the
            ''' linked controls into Panel2. Any exception is shown to the user and reported as
            ''' False.
            ''' </summary>
            Public Function RefrescarVinculos(SplitC As DevExpress.XtraEditors.SplitContainerControl, grid As DorraLor.XtraGridManager, maestro As __Maestro) As Boolean
                Try

                    ' A collapsed split counts as success, so no controls are loaded into a panel
                    ' that is not shown.
                    If SplitC.Collapsed Then Return True

                    Dim FilaAct As DataRow = grid.FilaActual

                    If Not FilaAct Is Nothing Then
                        ' A DBNull in column 0 turns into an empty string here, so rows without a
                        ' code are skipped by the check below.
                        Dim CodPedido As String = FilaAct(0).ToString
                        If CodPedido <> "" Then
                            maestro.CargarControlesVinculos(CodPedido, SplitC.Panel2)
                        End If
                    End If

                    Return True

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Public ReadOnly Property AlbC As __AlbC
                Get
                    If _albC Is Nothing Then
                        _albC = New __AlbC(_core)
                    End If
                    Return _albC
                End Get
            End Property

            ''' <summary>
            ''' An empty TablaAlbVCab is set to "TB_PEDIDOS" for good before the first construction.
            ''' Changing TablaAlbVCab after the instance is cached has no effect on it.
            ''' </summary>
            Public ReadOnly Property AlbV As __AlbV
                Get
                    If _albV Is Nothing Then
                        If TablaAlbVCab = "" Then
                            TablaAlbVCab = "TB_PEDIDOS"
                        End If
                        _albV = New __AlbV(_core, TablaAlbVCab)
                    End If
                    Return _albV
                End Get
            End Property


            Partial Public Class __AlbC
                Inherits NorsaNia.__Maestro

                Public Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "AlbC", __Maestro.Crear_DD("TB_ALBC_CAB", "C", "", "COD_PEDIDO", "", "UsuarioCrea", "FechaCrea", "Modificado_Por", "Fecha_Ult_Mod", "Anulado_Por", "Fecha_Anulacion", "Observaciones", True, 22) _
           , "Doc de compra")
                    ' _core is assigned only after the base constructor runs. Lineas and every
                    ' method below depend on it.
                    _core = core_
                End Sub

                Private _LineasAlbC As __LineasAlbC
                Public ReadOnly Property Lineas As __LineasAlbC
                    Get
                        If _LineasAlbC Is Nothing Then
                            _LineasAlbC = New __LineasAlbC(_core)
                        End If
                        Return _LineasAlbC
                    End Get
                End Property

                ''' <summary>
                ''' Reads SERIE_ALBARAN for the third-party type and falls back to "PC" when that
                ''' value is empty. For example, a type with no series configured gives "PC".
                ''' </summary>
                Public Function DimeSerie(TipoTercero As String) As String
                    Dim Serie = _core.Empresa.TiposTercero.ValorCampo(TipoTercero, "SERIE_ALBARAN").ToString
                    If Serie = "" Then Serie = "PC"
                    Return Serie
                End Function


                Public Overloads Function EstaHomologadoCentro(codPedido As String) As Boolean
                    ' The three header fields are fetched in one call. Nothing returned means the
                    ' code was not found, which shows a message and yields False.
                    Dim Valores As Object() = ValorCampos(codPedido, "TIPO_TERCERO, COD_TERCERO, COD_CENTRO")
                    If Valores Is Nothing Then DarMensaje("No encontrado " & codPedido) : Return False
                    Dim TipoTercero = Valores(0).ToString
                    Dim CodTercero = Valores(1).ToString
                    Dim CodCentro = Valores(2).ToString
                    Return _core.Empresa.Centros.EstaHomologado(TipoTercero, CodTercero, CodCentro)
                End Function

                Public Function DimeEstado(CodPedido As String, Optional ByRef Ok As Boolean = False) As String
                    Return ValorCampo_s(CodPedido, "ESTADO")
                End Function


                ''' <summary>
                ''' The counter registered under "AC" for this series, company, branch and year is
                ''' tried first, and any nonzero value is returned as is. With no counter, the
                ''' highest NUMERO for the same four keys is read: a last number of 41 gives 42, and
                ''' no row or a non-numeric value gives 1. An exception returns 0, which
                ''' CV_NuevoAlbC treats as failure.
                ''' </summary>
                Public Function SiguienteNumero(empresa As String, delegacion As String, ejercicio As String, serie As String) As Integer
                    Try

                        Dim Nuevo = _core.Empresa.Contadores.DimeNumero("AC", serie, empresa, delegacion, ejercicio)
                        If Nuevo <> 0 Then Return Nuevo

                        'Si no existe el numerador , lo tratamos de la manera vieja
                        Dim UltimoNumero As String = _core.dbE.DimeValorCampo("SELECT NUMERO FROM TB_ALBC_CAB WHERE EMPRESA=" & empresa.SQL_EntreComillas("'") & " AND DELEGACION=" & delegacion.SQL_EntreComillas("'") & " AND EJERCICIO=" & ejercicio.SQL_EntreComillas("'") & " AND SERIE=" & serie.SQL_EntreComillas("'") & " ORDER BY NUMERO DESC")
                        If IsNumeric(UltimoNumero) Then
                            Return CInt(UltimoNumero) + 1
                        Else
                            Return 1
                        End If
                    Catch ex As Exception
                        MostrarError(ex, "")
                        Return 0
                    End Try

                End Function

                ''' <summary>
                ''' Appends the header fields of a new note to campos and valores. The ByRef
                ''' arguments come back holding the values actually used. False is returned for a
                ''' blocked third party, a rejected date or when no number could be obtained.
                ''' </summary>
                Public Function CV_NuevoAlbC(ByRef campos() As String, ByRef valores() As Object, fechaEntrega As Date,
                                             tipoTercero As String, codTercero As String, codCentro As String,
                                             Optional ByRef serie As String = "", Optional ByRef codPedido As String = "",
                                             Optional ByRef fechaPedido As String = "",
                                             Optional ByRef formaPago As String = "", Optional ByRef diaPago As String = "",
                                             Optional ByRef moneda As String = "", Optional delegacion As String = "") As Boolean

                    ' Failing here returns before anything is appended, so campos and valores stay
                    ' unchanged.
                    If _core.Empresa.Terceros.EstaBloqueado(codTercero) Then
                        Return False
                    End If

                    Dim Empresa As String = _core.Sistema.Empresa.Codigo
                    ' delegacion is passed by value, so the default branch is not handed back to
                    ' the caller, unlike serie, formaPago, diaPago and moneda.
                    If delegacion = "" Then
                        delegacion = _core.Sistema.Empresa.Delegacion
                    End If
                    ' The year comes from the delivery date, not the order date, and it feeds both
                    ' the numbering and the code.
                    Dim Ejercicio As String = Format(fechaEntrega, "yyyy")

                    If serie = "" Then
                        serie = DimeSerie(tipoTercero)
                    End If

                    Dim nuevoNum As Integer = SiguienteNumero(Empresa, delegacion, Ejercicio, serie)
                    If nuevoNum = 0 Then Return False
                    ' The code joins company, branch, year, series and the number padded to five
                    ' digits with "~". For example, number 42 becomes "00042" at the end of the
                    ' code, and numbers above 99999 print with all their digits.
                    codPedido = Empresa & "~" & delegacion & "~" & Ejercicio & "~" & serie & "~" & Format(nuevoNum, "00000")

                    ' An unparseable or empty fechaPedido falls back to now, and the ByRef string
                    ' is rewritten to today's short date. fechaPed itself keeps the current time
                    ' of day.
                    Dim fechaPed As Date = Now
                    If IsDate(fechaPedido) Then
                        fechaPed = CDate(fechaPedido)
                    Else
                        fechaPedido = Format(Now, "d")
                    End If

                    ' Both dates are validated before any pair is appended, so a rejected date
                    ' leaves the arrays as they were. The number has already been obtained at this
                    ' point.
                    If Not _core.Empresa.Docs.ComprobarFecha(fechaPed, "Fecha de pedido") Then Return False
                    If Not _core.Empresa.Docs.ComprobarFecha(fechaEntrega, "Fecha de entrega") Then Return False

                    _core.dbE.CV_Incrementar(campos, valores, "COD_PEDIDO", codPedido)
                    _core.dbE.CV_Incrementar(campos, valores, "EMPRESA", Empresa)
                    _core.dbE.CV_Incrementar(campos, valores, "DELEGACION", delegacion)
                    _core.dbE.CV_Incrementar(campos, valores, "EJERCICIO", Ejercicio)
                    _core.dbE.CV_Incrementar(campos, valores, "SERIE", serie)
                    _core.dbE.CV_Incrementar(campos, valores, "NUMERO", nuevoNum)
                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_PEDIDO", fechaPed)
                    _core.dbE.CV_Incrementar(campos, valores, "FECHA_ENTREGA", fechaEntrega)
                    _core.dbE.CV_Incrementar(campos, valores, "TIPO_TERCERO", tipoTercero)
                    _core.dbE.CV_Incrementar(campos, valores, "COD_TERCERO", codTercero)
                    _core.dbE.CV_Incrementar(campos, valores, "COD_CENTRO", codCentro)

                    ' RegIva is appended even when empty. FORMA_PAGO and DIA_PAGO are appended
                    ' only when a value was given or found.
                    Dim regIva As String = _core.Empresa.Terceros.DimeRegIva(True, codTercero, codCentro, tipoTercero)
                    _core.dbE.CV_Incrementar(campos, valores, "RegIva", regIva)

                    ' A value from the caller takes precedence over the third party's default, and
                    ' the value used is written back through the ByRef argument.
                    If formaPago = "" Then formaPago = _core.Empresa.Terceros.DimeFormaPago(True, codTercero, codCentro, tipoTercero)
                    If formaPago <> "" Then _core.dbE.CV_Incrementar(campos, valores, "FORMA_PAGO", formaPago)
                    If diaPago = "" Then diaPago = _core.Empresa.Terceros.DimeDiaPago(True, codTercero, codCentro, tipoTercero)
                    If diaPago <> "" Then _core.dbE.CV_Incrementar(campos, valores, "DIA_PAGO", diaPago)

                    If moneda = "" Then moneda = _core.Sistema.Empresa.Moneda
                    Dim cambioEUR As Double, cambioPTS As Double

                    ' The returned rate is stored as CAMBIO_PTS, and the value left in cambioEUR
                    ' after this call is stored as CAMBIO_EUR.
                    cambioPTS = _core.Sistema.Monedas.DimeCambioPTS(moneda, cambioEUR)

                    _core.dbE.CV_Incrementar(campos, valores, "DIVISA", moneda)
                    _core.dbE.CV_Incrementar(campos, valores, "CAMBIO_PTS", cambioPTS)
                    _core.dbE.CV_Incrementar(campos, valores, "CAMBIO_EUR", cambioEUR)

                    Return True

                End Function

                Public Function EsDevolucion(codPedido As String) As Boolean
                    ' An empty code returns False without a lookup. Only a TIPO of exactly "D"
                    ' gives True.
                    If codPedido = "" Then Return False
                    If ValorCampo_s(codPedido, "TIPO") = "D" Then
                        Return True
                    Else
                        Return False
                    End If
                End Function

                ''' <summary>
                ''' Looks for a header matching supplier, third-party reference and delivery date
                ''' exactly. It returns the first COD_PEDIDO found, or an empty string when a key is
                ''' missing, nothing matches or an exception occurs.
                ''' </summary>
                Public Function ExisteAlbC(codProveedor As String, fechaEntrega As Date, refTercero As String) As String
                    Try

                        ' Both supplier and reference must be non-empty, otherwise no query is
                        ' run.
                        If codProveedor <> "" And refTercero <> "" Then
                            Dim sql As String = "SELECT COD_PEDIDO FROM TB_ALBC_CAB WHERE COD_TERCERO=" + codProveedor.SQL_EntreComillas("'") + _
                                                " AND REF_TERCERO=" + refTercero.SQL_EntreComillas("'") + _
                                                " AND FECHA_ENTREGA=" + _DB.SQL.A_Fecha(fechaEntrega)

                            Dim Valores As Object() = _DB.DimeValorCampos(sql)
                            ' Nothing back from DimeValorCampos means no row matched.
                            If Valores Is Nothing Then
                                Return ""
                            Else
                                Return Valores(0).ToString
                            End If
                        Else
                            Return ""
                        End If

                    Catch ex As Exception
                        MostrarError(ex, "")
                        Return ""
                    End Try
                End Function

            End Class

        End Class
    End Class
End Class
