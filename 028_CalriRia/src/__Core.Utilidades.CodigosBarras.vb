' Checks scanned barcodes against an expected article code and sends label text to a printer.
' ProcesarDatamatrix turns a datamatrix string into article code, lot and production date through
' Ean128.DimeDatos; for MELVAVEL it also asks SGI for the packing date and lot data.
' ComprobarDatamatrix and ComprobarEan13 prompt for the code when none is passed, compare the
' resulting article with the expected PLU and log the outcome. The datamatrix check also requires
' a valid SGI packing date for the lot, optionally tested against a delivery date. ImprimeEtiqueta
' splits a text stream into labels and prints each one with a pause between them.
Option Explicit On

Imports System.Data.SqlClient
Imports StrLib.SQL
Imports SL.Contenedores
Imports SE = SL.Externos
Imports SW.Util
Imports SL.Sistema

Imports SL
Imports DevExpress.XtraEditors
Imports SL.Datos
Imports SL.Datos.SQL
Imports SL.Datos.I18n
Imports StrExtensiones
Imports SL.Transporte.Perfiles
Imports DrameZa
Imports DrameZa.Extensiones


Partial Public Class __Core

#Region "Utilidades"

    Partial Public Class __Utilidades
        Private _informes As __Informes
        Private _sincro As __Sincro

        Public Function ProcesarDatamatrix(ByVal datamatrix As String,
                      ByRef codArticulo As String,
                      ByRef lote As String,
                      ByRef fechaProd As Date,
                      Optional ByRef peso As Decimal = 0,
                      Optional ByRef iLote As Long = 0,
                      Optional ByRef paisOri As String = "",
                      Optional ByRef paisCri As String = "",
                      Optional ByRef paisMat As String = "",
                      Optional ByRef paisDes As String = "",
                      Optional ByRef nrsMat As String = "",
                      Optional ByRef nrsDes As String = "") As Boolean

            Dim sFecha As String = ""
            Dim sAux As String = ""
            ' The code checks codArticulo and lote right after this call and reads sFecha below,
            ' so it relies on the call to fill them from the datamatrix.
            _core.Empresa.Produccion.Ean128.DimeDatos(datamatrix, "", "", codArticulo, lote, sFecha, sAux, "", peso, 0, "", "", "", "", "", "", "", "", "", "", "", "")
            Dim fechaLote As Date
            Dim fechaLote2 As Date

            ' On failure, fechaProd and the optional outputs are left as the caller passed them.
            If codArticulo = "" OrElse lote = "" Then
                Return False
            End If

            ' With no date in the code, MELVAVEL takes the packing date from SGI. A year
            ' before 2000 counts as not found and falls back to Now.
            If sFecha = "" AndAlso _core.Sistema.Empresa.EsMELVAVEL Then
                _core.SGI.DimeFechaEnvasadoBiz(lote, codArticulo, fechaProd)
                If fechaProd.Year < 2000 Then fechaProd = Now
            Else
                ' A date present in the code, or any company other than MELVAVEL, uses sFecha;
                ' text that IsDate rejects falls back to Now.
                If IsDate(sFecha) Then
                    fechaProd = CDate(sFecha)
                Else
                    fechaProd = Now
                End If
            End If

            If _core.Sistema.Empresa.EsMELVAVEL Then
                If lote <> "" Then
                    ' Lot dates override fechaProd only when their year is after 2015, and
                    ' fechaLote2 is checked last, so it wins when both qualify. A fechaLote in
                    ' 2014 is ignored and keeps the earlier date.
                    If _core.SGI.DimeDatosLote(lote, codArticulo, fechaLote, paisOri, paisCri, paisMat, nrsMat, paisDes, nrsDes, "", fechaLote2) Then
                        If fechaLote.Year > 2015 Then fechaProd = fechaLote
                        If fechaLote2.Year > 2015 Then fechaProd = fechaLote2
                    End If
                End If
            End If

            ' iLote is set only for a numeric lot. A value that CLng cannot hold, such as a
            ' 25-digit lot, throws and is swallowed, so iLote keeps the caller's value.
            If IsNumeric(lote) Then
                Try
                    iLote = CLng(lote)
                Catch ex As Exception
                End Try
            End If

            ' True means an article and a lot were found, even when the date fell back to Now.
            Return True
        End Function

        Public Function ComprobarDatamatrix(ByVal plu As String,
                      Optional ByVal fechaEntrega As Date = Nothing,
                      Optional ByVal datamatrix As String = "",
                      Optional ByRef sLoteDmx As String = "",
                      Optional ByRef codArtDmx As String = "",
                      Optional ByRef fechaProdDmx As Date = Nothing,
                      Optional ByRef fechaEnvasadoBiz As Date = Nothing) As Boolean

            ' Accepting the prompt falls through to the checks below; cancelling ends with False.
            If String.IsNullOrWhiteSpace(datamatrix) Then
                If StrInputBox("DATAMATRIX  ///  PLU", datamatrix, False, False, "", False, False, True, False) Then
                Else
                    DarMensaje("Cancelado!")
                    Return False
                End If
            End If

            If String.IsNullOrWhiteSpace(datamatrix) Then
                DarMensaje("Lea el datamatrix!")
                Return False
            End If

            ' Outputs are cleared so values the caller passed in cannot be mistaken for parsed
            ' ones.
            codArtDmx = ""
            sLoteDmx = ""

            ' Input of six characters or fewer is taken as a typed PLU and the lot is asked for
            ' separately. For example, "12345" with lot "678" gives codArtDmx "12345", sLoteDmx
            ' "678", and datamatrix "PLU:12345 LOTE:678" for the logs.
            If Not (datamatrix.Length > 6) Then
                codArtDmx = datamatrix.Trim()
                If StrInputBox("LOTE", sLoteDmx, False, False, "", False, False, True, False) Then
                    datamatrix = "PLU:" & datamatrix & " LOTE:" & sLoteDmx
                Else
                    DarMensaje("Cancelado!")
                    Return False
                End If
            End If

            Dim resultado As Boolean
            ' The typed-PLU path with a lot skips parsing, and fechaProdDmx keeps its incoming
            ' value. An empty lot there sends the built "PLU:… LOTE:" text to ProcesarDatamatrix.
            If codArtDmx = "" OrElse sLoteDmx = "" Then
                resultado = _core.Utilidades.ProcesarDatamatrix(datamatrix, codArtDmx, sLoteDmx, fechaProdDmx)
            Else
                resultado = True
            End If

            If resultado Then
                ' Exact string comparison, so case or padding differences count as a wrong PLU;
                ' only the typed path trims.
                If plu = codArtDmx Then
                    _core.Utilidades.RegistrarLog("ComprDatamatrix", "TESTING-" & plu & "-" & datamatrix, False, Nothing)
                    ' Only the lot is sent to SGI. A result that IsDate rejects is treated as an
                    ' unknown lot below.
                    Dim fechaEnvasado As String = _core.SGI.DimeFechaEnvasadoBiz(sLoteDmx.ToString(), "", Date.MinValue)
                    If IsDate(fechaEnvasado) Then
                        fechaEnvasadoBiz = CDate(fechaEnvasado)
                        ' An omitted fechaEntrega is Date.MinValue, which skips the shipping-days
                        ' check and accepts any known lot.
                        If fechaEntrega = Date.MinValue Then
                            DarMensaje("Fecha envasado: " & fechaEnvasado)
                            _core.Utilidades.RegistrarLog("ComprDatamatrix", "OK-" & plu & "-" & datamatrix, False, Nothing)
                            Return True
                        Else
                            If _core.Empresa.Articulos.CumpleDiasParaExpedicion(codArtDmx, fechaEnvasadoBiz, fechaEntrega, -999, "") Then
                                DarMensaje("Fecha envasado: " & fechaEnvasado)
                                _core.Utilidades.RegistrarLog("ComprDatamatrix", "OK-" & plu & "-" & datamatrix, False, Nothing)
                                Return True
                            Else
                                DarMensaje("Fecha envasado INCORRECTA: " & fechaEnvasado)
                                ' Every failure entry passes True as the third RegistrarLog
                                ' argument, while OK and TESTING entries pass False.
                                _core.Utilidades.RegistrarLog("ComprDatamatrix", "*** LOTE DE FECHA NO VALIDA:" & sLoteDmx & " Datamatrix:" & datamatrix, True, Nothing)
                                Return False
                            End If
                        End If
                    Else
                        MsgBox("El lote '" & sLoteDmx & "' es incorrecto")
                        _core.Utilidades.RegistrarLog("ComprDatamatrix", "*** LOTE INCORRECTO:" & sLoteDmx & " Datamatrix:" & datamatrix, True, Nothing)
                        Return False
                    End If
                Else
                    _core.Utilidades.RegistrarLog("ComprDatamatrix", "*** PLU INCORRECTO:" & plu & " <> " & datamatrix, True, Nothing)
                    Return False
                End If
            Else
                _core.Utilidades.RegistrarLog("ComprDatamatrix", "**** KO-" & plu & "-" & datamatrix, True, Nothing)
                Return False
            End If
        End Function

        Public Function ComprobarEan13(ByVal plu As String, Optional ByVal ean13 As String = "") As Boolean

            If String.IsNullOrWhiteSpace(ean13) Then
                If StrInputBox("EAN13", ean13, False, False, "", False, False, True, False) Then
                Else
                    DarMensaje("Cancelado!")
                    Return False
                End If
            End If

            If String.IsNullOrWhiteSpace(ean13) Then
                DarMensaje("Lea el ean13!")
                Return False
            End If

            ' The EAN13 is mapped to an article code and compared exactly with plu; an unknown EAN
            ' gives whatever DimeArticuloEan returns, which then fails the comparison.
            Dim codArticulo As String = _core.Empresa.Articulos.DimeArticuloEan(ean13)
            If plu = codArticulo Then
                _core.Utilidades.RegistrarLog("ComprEan13", "OK-" & plu & "-" & ean13, False, Nothing)
                Return True
            Else
                _core.Utilidades.RegistrarLog("ComprEan13", "*** PLU INCORRECTO:" & plu & " <> " & ean13, True, Nothing)
                Return False
            End If
        End Function

        Public ReadOnly Property Informes As __Informes
            Get
                ' The instance is created on first read and the same one is returned afterwards.
                If _informes Is Nothing Then _informes = New __Informes(_core)
                Return _informes
            End Get
        End Property

        Public ReadOnly Property Sincro As __Sincro
            Get
                If _sincro Is Nothing Then _sincro = New __Sincro(_core)
                Return _sincro
            End Get
        End Property

        Public Class __Erp
            Private _core As __Core

            Public Sub New(ByVal core_ As __Core)
                _core = core_
            End Sub

            Public Function NumeroDecimales(ByVal formato As String) As Integer
                Try
                    If formato = "" Then Return 2
                    ' Formatting 0.1111111111 shows as many 1s after the separator as the format
                    ' has decimal places; for example, "0.000" shows three. The result is the
                    ' length left in texto after VCad with the core's separator. An empty format
                    ' or any exception gives 2.
                    Dim texto As String = Format(0.1111111111, formato)
                    SL.Datos.VCad(texto, _core.SeparadorDecimal)
                    Return texto.Length
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return 2
                End Try
            End Function
        End Class

#Region "Metodos Etiquetado"

        Partial Public Class __Etiquetado
            Private _core As __Core
            Private _TiposEtiquetadoras As __TiposEtiquetadoras
            Private _Etiquetadoras As __Etiquetadoras
            Private _EtiquetadoraActual As Etiquetadora
            Private _numeroEtiquetadoras As Integer

            Public Sub New(ByVal core_ As __Core)
                _core = core_
                ' The printer count starts at -1 rather than 0.
                _numeroEtiquetadoras = -1
            End Sub

            Public Function ImprimeEtiqueta(ByVal Tipo As TiposEtiqueta,
                          ByVal ChorroTexto As String,
                          Optional ByVal NumeroEtiquetas As Integer = 1,
                          Optional ByVal LInfoCom As Control = Nothing,
                          Optional ByVal Etiquetadora As Integer = 0) As Boolean

                Try

                    'Si el chorro está vacio, no lo intentamos...
                    If ChorroTexto = "" Then Return True

                    Dim Retorno As Boolean
                    Dim ContadorBucles As Integer

                    ' A {Etiquetadora:n} tag picks the printer only when the caller passed 0. The
                    ' tag is removed in every case, and a non-numeric n counts as 0. A stream
                    ' holding only the tag becomes empty, so the loop never runs and the method
                    ' returns False, unlike empty input, which returns True.
                    If InStr(ChorroTexto, "{Etiquetadora:") > 0 Then
                        Dim nEtiquetadora As Integer = 0
                        Dim sEtiquetadora As String = ChorroTexto.STR_TextoEntreTexto("{Etiquetadora:", "}", 0)
                        If IsNumeric(sEtiquetadora) Then nEtiquetadora = CInt(sEtiquetadora)
                        ChorroTexto = ChorroTexto.Replace("{Etiquetadora:" & sEtiquetadora & "}", "")
                        If Etiquetadora = 0 Then Etiquetadora = nEtiquetadora
                    End If

                    Retorno = False
                    ContadorBucles = 0

                    Do While ChorroTexto <> ""
                        ContadorBucles += 1
                        ' The loop stops after 100 labels, and any further labels in the stream
                        ' are not printed.
                        If ContadorBucles > 100 Then
                            Exit Do
                        End If

                        ' InStr is 1-based, so Posicion - 1 is the marker's index. The remainder
                        ' starts at Posicion + 13, one character past the 13-character marker,
                        ' which also drops the character right after it. For example,
                        ' "A{FinEtiqueta}\nB" gives "A" and then "B". Math.Min keeps the index in
                        ' range when the marker ends the text.
                        Dim Posicion As Integer = InStr(ChorroTexto, "{FinEtiqueta}")
                        Dim Etiqueta As String
                        If Not (Posicion > 0) Then
                            Etiqueta = ChorroTexto
                            ChorroTexto = ""
                        Else
                            Etiqueta = ChorroTexto.Substring(0, Posicion - 1)
                            ChorroTexto = ChorroTexto.Substring(Math.Min(Posicion + 13, ChorroTexto.Length))
                        End If

                        ' Empty pieces, such as two consecutive markers, are skipped without
                        ' printing.
                        If Etiqueta <> "" Then
                            If InStr(Etiqueta, "{Stop}") > 0 Then
                                MsgBox("Pulse INTRO para imprimir etiqueta")
                                Etiqueta = Etiqueta.Replace("{Stop}", "")
                            End If
                            ' Retorno keeps only the last printed label's result, so an earlier
                            ' failure is overwritten by a later success.
                            Retorno = ImprimeEtiquetaFinal(Tipo, Etiqueta, NumeroEtiquetas, LInfoCom, Etiquetadora)
                            ' The one-second pause follows only labels closed by a marker, not the
                            ' final unterminated piece.
                            If Posicion > 0 Then SL.Sistema.Pausa(1000)
                        End If
                    Loop

                    Return Retorno

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class
#End Region

    End Class
#End Region

End Class
