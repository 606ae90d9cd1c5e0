' Handles part of the weighing form's saving work: grouping weighed pieces into parent boxes by
' breakdown (despiece), closing a box with an SSCC and printing its total label, registering
' containers in KJ, and the main save routine. PulsarGrabar validates the weight and asks how many
' records to split the weighing into, then calls Grabar once per record. AsignarContadorDespiece
' picks or opens a box counter (Cont_ET) for a piece in ELEM_RECEPCION. SacaTotalesDespiece takes
' such a counter, closes every row of that box, optionally writes one summary element per group,
' and hands labelling to SacaEtiquetaCaja. State is shared through form controls, the session
' database and the KJ_BBDD connection field.
Imports System.Data.SqlClient
Imports SW
Imports DevExpress.Pdf.Native.BouncyCastle.Math.EC
Imports CalriRia.__Core
Imports StrTrazabilidad.StrT
Imports CalriRia.__Core.__Fabricacion
Imports StrExtensiones


Namespace StrTrazabilidad
Partial Friend Class FOpPesaje
    Inherits System.Windows.Forms.Form

    '-------------------------RUTINAS RECEPCION (útiles también para Piezas y Pedidos)-----------------

#Region "RUTINAS RECEPCION (útiles también para Piezas y Pedidos)"

    ''' <summary>
    ''' Exits at once, returning False, unless the operation is Piezas or PT, a classifier code is
    ''' configured and DestinoClasificador is non-zero.
    ''' </summary>
    Public Function DCM_EnviarAlClasificador(DestinoClasificador As Integer, Id As String,
                                             Optional Despiece As String = "",
                                             Optional ComprobarTotales As Boolean = False,
                                             Optional Cont_ET As Integer = 0) As Boolean
        Try
            If Not ((_Operacion = TiposOperacion.Piezas) Or (_Operacion = TiposOperacion.PT)) Then Exit Function
            If _ClasificadorCodigo = "" Then Exit Function
            If DestinoClasificador = 0 Then Exit Function
            Dim ConFlejes As Boolean
            If Visor1.Logistica.NumeroFlejes > 0 Then
                ConFlejes = True
            Else
                ConFlejes = False
            End If
            If Despiece <> "" Then
                If ComprobarTotales Then

                Else
                End If
            End If
        Catch ex As Exception

        End Try
    End Function


#Region "Despieces"


    ''' <summary>
    ''' Chooses the box counter for one piece of a breakdown and writes it, with the parent code,
    ''' into Elem; ContadorDespiece and PadreDespiece hand the same values back to the caller.
    ''' Returns True once a counter is set. Returns False when grouping by breakdown is off,
    ''' Despiece is empty, the breakdown has no parent or capacity, or an error was shown.
    ''' </summary>
    Private Function AsignarContadorDespiece(Despiece As String, CodArticulo As String,
                                             ByRef Elem As Elemento, ByRef ContadorDespiece As Integer,
                                             ByRef PadreDespiece As String) As Boolean
        Try
            Dim piezasPorCaja As Integer
            If ChAgruparPorDespiece.Checked = False Or (Despiece = "") Then
                Exit Function
            End If
            ' piezasPorCaja is the number of pieces one parent box holds. A box is open while it
            ' holds fewer than piezasPorCaja pieces.
            PadreDespiece = StrT.Datos.Articulos.Despieces.DimePadre(Despiece, CodArticulo, piezasPorCaja)
            ' No parent code or no positive capacity means the piece is not grouped; the function
            ' returns False and Elem is not changed.
            If PadreDespiece = "" Or piezasPorCaja <= 0 Then
                Exit Function
            End If

            ' The parent code is set before either path below, so both the reuse path and the
            ' new-counter path leave it in CodCaja.
            Elem.CodCaja = PadreDespiece

            Dim sql As String
            ' Lists the distinct non-zero box counters already used for this breakdown and parent.
            ' The Id LIKE filter keeps only rows whose Id starts with the workstation code, so
            ' boxes from other workstations are not reused. When grouping by article is on, only
            ' that article's counters are listed.
            sql = "SELECT DISTINCT(Cont_ET) FROM ELEM_RECEPCION"
            sql = sql & " WHERE Despiece=" & _Sesion.Db.SQL.PonComillas(TDespiece.Text)
            sql = sql & " AND CodCaja=" & _Sesion.Db.SQL.PonComillas(PadreDespiece)
            sql = sql & " AND Id LIKE " & _Sesion.Db.SQL.PonComillas(_ST.Core.Puesto & "%")
            sql = sql & " AND Cont_ET>0"
            If ChAgruparPorArticulo.Checked Then
                sql = sql & " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
            End If
            sql = sql & " ORDER BY Cont_ET"
            Dim tb As DataTable = _Sesion.Db.DataTable(sql)
            If tb Is Nothing OrElse tb.Rows.Count = 0 Then
            Else

                ' Counters come in ascending order, so the lowest open box is filled first.
                ' Example: with piezasPorCaja=6, counter 1203 holding 6 pieces and 1204 holding 4, the
                ' piece goes to 1204.
                For Each dr As DataRow In tb.Rows
                    Dim Cont As Integer
                    Cont = _Sesion.Db.A_Integer(dr(0))
                    ' Counts this article's pieces already in the box with that counter; a count
                    ' below piezasPorCaja means the box is still open.
                    sql = "SELECT COUNT(ID) FROM ELEM_RECEPCION"
                    sql = sql & " WHERE Despiece=" & _Sesion.Db.SQL.PonComillas(Despiece)
                    sql = sql & " AND CodCaja=" & _Sesion.Db.SQL.PonComillas(PadreDespiece)
                    sql = sql & " AND Cont_ET=" & Cont.ToString
                    sql = sql & " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                    sql = sql & " AND Id LIKE " & _Sesion.Db.SQL.PonComillas(_ST.Core.Puesto & "%")
                    Dim vcm() As Object
                    vcm = _Sesion.Db.DimeValorCampos(sql)
                    If Not (vcm Is Nothing) Then
                        Dim actual As Integer
                        actual = CInt(_Sesion.Db.A_Integer(vcm(0)))
                        If actual < piezasPorCaja Then
                            Elem.Cont_ET = Cont
                            ContadorDespiece = Cont
                            ' When weighing follows entry order, trace data is loaded into Elem
                            ' from the earliest reception element for the current lot with this
                            ' counter. Only elements scanned since the start of today count, using
                            ' today formatted as yyyyMMdd and compared as text.
                            If ChPesajePorOrdenEntrada.Checked Then
                                sql = "SELECT Id FROM ELEM_RECEPCION"
                                sql = sql & " WHERE FECHA_ESCANER>='" & Format(Now, "yyyyMMdd") & "'"
                                sql = sql & " AND LOTEDESTINO=" & _Sesion.Db.SQL.PonComillas(TLote.Text)
                                sql = sql & " AND CONTADOR=" & Cont.ToString
                                sql = sql & " ORDER BY FECHA_ESCANER"
                                Dim Codigo = _Sesion.Db.DimeValorCampo(sql)
                                If Codigo <> "" Then
                                    Elem.CargarDatosTraza(Codigo)
                                End If
                            End If
                            ' Returning here skips drawing a new counter, so within this function
                            ' an open box is always filled before a new one is started.
                            Return True
                        End If
                    End If
                Next

            End If
            ' Reached when no counter exists yet or every existing box is full, and a fresh number
            ' from the company counters opens a new box. Example: with piezasPorCaja=6 and
            ' counters 1203 and 1204 both holding 6 pieces, the piece gets the next counter
            ' number.
            ContadorDespiece = _ST.Core.Empresa.Contadores.DimeNumero("ET", "TT", "", "", "", False, False, -1)

            Elem.Cont_ET = ContadorDespiece

            ' In entry-order mode the new counter is claimed by the earliest element scanned today
            ' for the lot that has no counter yet. NULLIF turns 0 into NULL, so both 0 and NULL
            ' count as unassigned. Trace data is loaded only if the UPDATE succeeds.
            If ChPesajePorOrdenEntrada.Checked Then
                sql = "SELECT Id FROM ELEM_RECEPCION"
                sql = sql & " WHERE FECHA_ESCANER>='" & Format(Now, "yyyyMMdd") & "'"
                sql = sql & " AND LOTEDESTINO=" & _Sesion.Db.SQL.PonComillas(TLote.Text)
                sql = sql & " AND NULLIF(CONTADOR,0) IS NULL"
                sql = sql & " ORDER BY FECHA_ESCANER"
                Dim Cod = _Sesion.Db.DimeValorCampo(sql)
                If Cod <> "" Then
                    sql = "UPDATE ELEM_RECEPCION SET CONTADOR=" & ContadorDespiece & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Cod)
                    If _Sesion.Db.EjecutarSql(sql) Then
                        Elem.CargarDatosTraza(Cod)
                    End If
                End If
            End If

            ' Returns True even when no unassigned entry-order row is found, since the counter
            ' itself is already set.
            Return True

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Closes the box identified by ContadorDespiece by giving all its rows a new SSCC as box code.
    ''' It then either writes summary elements and labels (PT with PT_GenerarIdAgrupa) or prints one
    ''' box label. Returns False when the box cannot be found or updated, or after an error is
    ''' shown.
    ''' </summary>
    Private Function SacaTotalesDespiece(ContadorDespiece As Integer,
                                         Optional Despiece As String = "",
                                         Optional PadreDespiece As String = "") As Boolean

        Try
            Dim sql As String
            Dim vcm() As Object
            Dim tb As DataTable
            Dim CodArticulo = ""
            Dim Cod = ""
            Dim PrefijoId = ""

            ' With neither breakdown nor parent given, both are taken from the newest row (by
            ' FECHA_PROD) with this counter and a box code under 10 characters; a row already
            ' given an 18-digit SSCC no longer matches. The first three characters of its Id
            ' become the prefix that limits the update to one workstation's rows.
            If Despiece = "" And PadreDespiece = "" Then
                sql = "SELECT TOP 1 COD_ARTICULO,Despiece,ID FROM ELEM_RECEPCION"
                sql = sql & " WHERE CONT_ET=" & ContadorDespiece.ToString
                sql = sql & " AND LEN(CODCAJA)<10"
                sql = sql & " ORDER BY FECHA_PROD DESC"
                vcm = _Sesion.Db.DimeValorCampos(sql)
                If vcm Is Nothing Then
                    MsgBox("NO ENCONTRADO " & ContadorDespiece)
                Else
                    CodArticulo = vcm(0).ToString
                    Despiece = vcm(1).ToString
                    Cod = vcm(2).ToString
                    ' An Id shorter than three characters makes Substring throw; the catch below
                    ' shows the error and the function returns False.
                    PrefijoId = Cod.Substring(0, 3)
                    PadreDespiece = StrT.Datos.Articulos.Despieces.DimePadre(Despiece, CodArticulo)
                End If
            End If

            ' If only one of Despiece and PadreDespiece was passed, the lookup above is skipped
            ' and this check returns False. When both are passed, PrefijoId stays empty and the Id
            ' filter becomes LIKE '%', matching rows from any workstation.
            If Despiece = "" Or PadreDespiece = "" Then
                MsgBox("No hay despiece ")
                Return False
            End If

            Dim GenerarIdAgrupa As Boolean = False
            If _Operacion = TiposOperacion.PT AndAlso _ST.Core.ParametroConfiguracion("PT_GenerarIdAgrupa").A_Boolean Then
                GenerarIdAgrupa = True
            End If


            Dim SSCC As String
            SSCC = _ST.Core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC _
                (True)
            ' Only rows whose CodCaja still holds the parent code move to the new SSCC, so rows
            ' already given another box code are not relabelled. Provisional=1 is added when
            ' summary elements will be written.
            sql = "UPDATE ELEM_RECEPCION SET"
            sql = sql & " CODCAJA=" & _Sesion.Db.SQL.PonComillas(SSCC)
            If GenerarIdAgrupa Then
                sql = sql & ",Provisional=1"
            End If
            Dim Cnd = "Cont_ET=" & ContadorDespiece.ToString
            Cnd = Cnd & " AND Despiece=" & _Sesion.Db.SQL.PonComillas(Despiece)
            Cnd = Cnd & " AND Id LIKE " & _Sesion.Db.SQL.PonComillas(PrefijoId & "%")
            sql = sql & " WHERE " & Cnd
            sql = sql & " AND CodCaja=" & _Sesion.Db.SQL.PonComillas(PadreDespiece)
            Dim NR As Integer
            NR = _Sesion.Db.EjecutarSql(sql)
            ' No updated rows means no row of this counter, breakdown and prefix still held the
            ' parent code; the SQL is shown and the function returns False.
            If NR = 0 Then
                MsgBox("Error actualizando totales" & vbNewLine & sql)
                Exit Function
            End If

            If GenerarIdAgrupa Then
                ' Groups the box's rows, now found by the SSCC, by article, lots, state, location,
                ' counter and classifier destination, summing gross and tare and counting rows as
                ' units. Example: two rows of one article and lot with gross 10.5 and 12.0 and
                ' tare 0.5 each give gross 22.5, tare 1.0, net 21.5 and 2 units.
                sql = "SELECT COD_ARTICULO,LOTE,LOTE2,SUM(PESO_BRUTO) BRUTO,SUM(TARA),COUNT(ID) NUD "
                sql = sql & ",ESTADO,COD_UBICACION,Cont_ET,DestinoClasificador"
                sql = sql & " FROM ELEM_RECEPCION"
                sql = sql & " WHERE " & Cnd & " AND CODCAJA=" & _Sesion.Db.SQL.PonComillas(SSCC)
                sql = sql & " GROUP BY COD_ARTICULO,LOTE,LOTE2,ESTADO,COD_UBICACION,Cont_ET,DestinoClasificador"

                tb = _Sesion.Db.DataTable(sql)
                If tb IsNot Nothing AndAlso tb.Rows.Count > 0 Then
                    For Each dr As DataRow In tb.Rows
                        Dim CodArt As String = dr(0).ToString
                        Dim Lote As Integer = _Sesion.Db.A_Integer(dr(1))
                        Dim Lote2 As String = dr(2).ToString
                        Dim PesoBruto As Decimal = _Sesion.Db.A_Decimal(dr(3))
                        Dim Tara As Decimal = _Sesion.Db.A_Decimal(dr(4))
                        Dim NumUds As Integer = _Sesion.Db.A_Integer(dr(5))
                        Dim EsDocumentada As String = dr(6).ToString
                        Dim Ubicacion As String = dr(7).ToString
                        Dim Cont_ET As Integer = _Sesion.Db.A_Integer(dr(8))
                        Dim DestinoClasificador As Integer = _Sesion.Db.A_Integer(dr(9))
                        ' The form's date label supplies both dates of the new element; text that
                        ' is not a date throws and ends in the catch.
                        Dim FechaCalc As Date = CDate(LFecha.Text)
                        Dim Elem As New Elemento
                        ' Each group becomes a new element of origin type Piezas with net weight
                        ' PesoBruto minus Tara. It is saved to ELEM_RECEPCION with the same
                        ' breakdown, counter and classifier destination as the rows it sums.
                        Dim Loq = CalriRia.__Logistica.__NuevaLogistica(_ST.Core, CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen.Piezas, CodArt, Tara, PesoBruto - Tara, NumUds)
                        Elem.AsignarDatosBasicos _
           (Loq,
            EsDocumentada,
                                   "Transformacion", "Almacen", FechaCalc, FechaCalc,
                                   Lote.ToString, Ubicacion, Lote.ToString, Parte, Parte,
                                   Visor1.Logistica.LineaParte, Visor1.Logistica.LineaParte, "", Lote2,
            _CentroCosteDestino, _CentroCosteDestino)
                        Elem.Despiece = Despiece
                        Elem.Cont_ET = Cont_ET
                        Elem.DestinoClasificador = DestinoClasificador
                        Dim I As String
                        I = Elem.GrabarNuevo("", "ELEM_RECEPCION")
                        If ChEtiTotalesDespiece.Checked Then
                            Dim EtTotal As String
                            ' One label per group: the template is the breakdown's own total
                            ' label, falling back to the EtiTotalesDespiece parameter, and the
                            ' printer number comes from the box printer combo's text.
                            EtTotal = StrT.Datos.Articulos.Despieces.DimeEtiquetaTotal(Despiece)
                            If EtTotal = "" Then
                                EtTotal = _ST.Core.ParametroConfiguracion("EtiTotalesDespiece")
                            End If
                            Elem.SacarEtiqueta(__Utilidades.__Etiquetado.TiposEtiqueta.Despiece, EtTotal, , , , , Extensiones.A_Integer(CoEtiquetadoraCaja.Text))
                        End If
                    Next

                End If
                ' Returns True even if the grouping query gave no rows.
                Return True
            Else
                ' Without summary elements, the box label is printed for the SSCC and that call's
                ' result becomes the function's result.
                If ChEtiTotalesDespiece.Checked Then
                    Return SacaEtiquetaCaja(SSCC, Despiece)
                End If
                Return True
            End If

        Catch ex As Exception
            Util.MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Prints the grouping label for a box code. When no breakdown is given, it is read from a row
    ''' with that box code so the label template matches it; the EtiTotalesDespiece parameter is
    ''' used when the breakdown has no total label. Returns the print call's result, or False after
    ''' showing an error.
    ''' </summary>
    Private Function SacaEtiquetaCaja(CodCaja As String, Optional Despiece As String = "") As Boolean
        Try
            Dim sql As String
            If Despiece = "" Then
                sql = "SELECT DESPIECE FROM ELEM_RECEPCION WHERE CODCAJA=" & _Sesion.Db.SQL.PonComillas(CodCaja)
                Despiece = _Sesion.Db.DimeValorCampo(sql)
            End If
            Dim EtTotal As String
            EtTotal = StrT.Datos.Articulos.Despieces.DimeEtiquetaTotal(Despiece)
            If EtTotal = "" Then
                EtTotal = _ST.Core.ParametroConfiguracion("EtiTotalesDespiece")
            End If
            Return _ST.Core.Empresa.ProduccionAgrupaciones.SacarEtiquetaAgrupacion(CodCaja, , ChEtiquetarConDatosProcesados.Checked, , EtTotal, True, , Extensiones.A_Integer(CoEtiquetadoraCaja.Text))
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function


#End Region

#Region "KJ"
    ''' <summary>
    ''' Registers a weighed container in KJ after the operator confirms it by scanning its label. It
    ''' acts only when the destination is Almacen and Ubicacion is KJ, ignoring letter case. Any
    ''' other destination or location, or an empty one, returns True at once.
    ''' </summary>
    Private Function RegistraUbicacionKJ(IdContainer As Integer, Ubicacion As String) As Boolean

        Try
            ' The sector comes from the lot text only when it starts with '@': '@A3' gives 'A3',
            ' while '123' gives an empty sector.
            Dim Sector = TLote.Text
            If Sector <> "" Then
                If Sector.Substring(0, 1) = "@" Then
                    Sector = Sector.Substring(1)
                Else
                    Sector = ""
                End If
            End If
            If CoDestino.Text = "Almacen" And Ubicacion <> "" Then
                If Ubicacion.ToUpper = "KJ" Then
                    ' The KJ connection is opened on first use and kept in KJ_BBDD for later
                    ' calls. A failed connection tells the operator to discard the label and
                    ' returns False.
                    If KJ_BBDD Is Nothing Then
                        If StrT.Datos.Almacen.KJ.ConectarBBDD(KJ_BBDD) Then
                            LInfoKj.Text = "Conectado a KJ"
                        Else
                            LInfoKj.Text = "ERROR CONECTANDO CON SERVIDOR KJ"
                            MsgBox("Error conectando con servidor de KJ. TIRE LA ETIQUETA...")
                            Return False
                        End If
                    End If
                    ' Repeats until the scanned number equals IdContainer. A wrong number shows
                    ' NUMERO INCORRECTO and asks again, and cancelling the prompt returns False. A
                    ' non-numeric scan makes CInt throw, which the catch shows before returning
                    ' False.
                    Do
                        Dim Str As String = ""
                        If Util.StrInputBox _
    ("ESCANEE LA ETIQUETA:", Str, True, , "REGISTRO EN PULMON:     " & Format(IdContainer, "")) Then

                            If CInt(Str) = IdContainer Then
                                Dim Rsp As String = ""
                                ' Registration sends the article, the visor's net weight, the
                                ' container and the sector; on failure the reply text Rsp is shown
                                ' in red with the discard instruction.
                                If ModKJ.KJ_RegistraAlmacen(KJ_BBDD, TCodArticulo.Text,
                                                             Visor1.Logistica.PesoNeto, IdContainer, Sector, Rsp) Then
                                    LInfoKj.Text = "Registrada ubicación KJ"
                                    Return True
                                End If
                                LInfo.ForeColor = Color.Red
                                LInfo.Text = "ERROR REGISTRANDO UBICACION KJ. TIRE LA ETIQUETA." & vbNewLine & Rsp
                                Return False
                            Else
                                LInfoKj.Text = "NUMERO INCORRECTO"
                            End If
                        Else
                            Return False
                        End If
                    Loop
                End If
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Validates and saves the current weighing, possibly as several records; field checks run only
    ''' when ComprobarSiFaltanDatos is True. Returns True only when every requested record was
    ''' saved. Example: three records requested and two saved returns False, though the two stay
    ''' saved.
    ''' </summary>
    Public Function PulsarGrabar(Optional ComprobarSiFaltanDatos As Boolean = True) As Boolean

        Try

            Dim ComprobarCampos As Boolean
            If ComprobarSiFaltanDatos Then
                ComprobarCampos = ComprobarDatos()
            Else
                ComprobarCampos = True
            End If
            If ComprobarCampos Then
                Dim Fecha As Date = CDate(LFecha.Text)
                ' With zero tare and PT_PregTaraCero on, the operator must confirm the tare
                ' screen; declining cancels the save.
                If Visor1.Logistica.Tara = 0 Then
                    Dim TaraCero As Boolean = True
                    If _ST.Core.ParametroConfiguracion("PT_PregTaraCero").A_Boolean Then
                        If Not Visor1.WinPantallaPreguntaTara Then
                            Util.DarMensaje("Cancelado")
                            Return False
                        End If
                    End If
                End If

                ' A negative net weight in PT with no gross reading first asks for the gross
                ' weight, then the net is checked again. If still negative, Recepcion is refused
                ' unless RecPermitirPesoNeg is on, Piezas and Deposito are refused, and PT goes
                ' on.
                If Visor1.Logistica.PesoNeto < 0 Then
                    Select Case _Operacion
                        Case TiposOperacion.PT
                            If Visor1.Logistica.PesoBrutoVisor = 0 Then
                                Visor1.Logistica.WinPantallaPreguntaPesoBruto()
                            End If

                        Case Else

                    End Select


                    If Visor1.Logistica.PesoNeto < 0 Then
                        Select Case _Operacion
                            Case TiposOperacion.Recepcion
                                If _ST.Core.ParametroConfiguracion("RecPermitirPesoNeg").A_Boolean = False Then
                                    MsgBox("Peso incorrecto" & vbNewLine & Visor1.Logistica.PesoNeto.ToString)
                                    Return False
                                End If
                            Case TiposOperacion.Piezas, TiposOperacion.Deposito
                                MsgBox("Peso incorrecto" & vbNewLine & Visor1.Logistica.PesoNeto.ToString)
                                Return False
                        End Select
                    End If
                End If

                Dim CodArt = TCodArticulo.Text


                Select Case _Operacion
                    Case TiposOperacion.Recepcion, TiposOperacion.Piezas, TiposOperacion.Deposito
                        BIncidencia.Visible = True
                End Select

                ' Reception refuses articles not approved for the current supplier and its centre.
                If _Operacion = TiposOperacion.Recepcion Then
                    If Not _ST.Core.Empresa.Centros.EstaHomologadoArticulo(_TipoProveedor,
                                                                           _CodProveedor, _CodCentroProveedor, CodArt) Then
                        Util.DarMensaje($"Articulo no homologado: {CodArt}")
                        Return False
                    End If
                End If

                Dim Repeticiones As Integer = 1

                ' Splitting asks how many records to make, and for fixed-weight items each record
                ' keeps the full weight. Otherwise the visor gross weight and the count field
                ' matching the registration type are divided by that number. Example: 60 kg and 12
                ' units split into 3 give 20 kg and 4 units per record.
                If ChDesglosar.Checked Then
                    Dim Num = "1"
                    If Visor1.Logistica.EsPesoFijo Then
                        If Util.StrInputBox _
("Número de registros de " & Visor1.Logistica.PesoNeto.ToString & " kg", Num) Then
                            Repeticiones = CInt(Num)
                        Else
                            Repeticiones = 0
                        End If
                    Else
                        If Util.StrInputBox _
("Número de registros para desglosar la pesada de " & Visor1.Logistica.PesoNeto.ToString, Num) Then
                            Repeticiones = CInt(Num)
                            If Repeticiones > 1 Then
                                Visor1.PesoBrutoVisor = Visor1.PesoBrutoVisor / Repeticiones

                                Select Case Visor1.Logistica.TipoRegistro
                                    Case TiposRegistros.tiposRegistro.PZ,
                                         TiposRegistros.tiposRegistro.UnidadesPallet
                                        Visor1.Logistica.NumeroUnidadesDato = Visor1.Logistica.NumeroUnidades / Repeticiones
                                    Case TiposRegistros.tiposRegistro.CJ
                                        Visor1.Logistica.NumeroCajas = Visor1.Logistica.NumeroCajas / Repeticiones
                                    Case TiposRegistros.tiposRegistro.PL, TiposRegistros.tiposRegistro.Camiones,
                                        TiposRegistros.tiposRegistro.SemiRemolque
                                        Visor1.Logistica.NumeroPalets = Visor1.Logistica.NumeroPalets / Repeticiones
                                End Select

                            End If
                        Else
                            Repeticiones = 0
                        End If
                    End If
                End If
                ' Cancelling a prompt, or entering 0 or a negative number, stops the save.
                ' Non-numeric input makes CInt throw into the outer catch, which returns False.
                If Repeticiones <= 0 Then
                    Util.DarMensaje("Registro cancelado")
                    Return False
                End If

                Dim NReg = 0

                ' Grabar is called once per record; NReg counts only the calls that return an id.
                For N = 1 To Repeticiones
                    Select Case _Operacion
                        Case TiposOperacion.Recepcion
                            ' When AlbCFechaCaducidadOb is on and the expiry field holds no valid
                            ' date, the operator is asked for it; the save then goes ahead
                            ' whatever the prompt gave.
                            If SL.__DB.__A_Boolean(_ST.Core.ParametroConfiguracion("AlbCFechaCaducidadOb")) Then
                                If Not IsDate(TFechaCaducidad2.Text) Then
                                    Util.DarMensaje("Indique la fecha de caducidad")
                                    frmDatosOrigen.PreguntarFechaCaducidad()
                                End If
                            End If

                            If Grabar(Fecha, CodArt) <> "" Then
                                ' A saved reception makes the finish-reception button and menu
                                ' item visible.
                                BFinRecepcion.Visible = True
                                FinalizarRecepcionMenuItem.Visible = True
                                NReg = NReg + 1
                            End If

                        Case TiposOperacion.PT
                            Dim IdEt As String
                            IdEt = Grabar(Fecha, CodArt)
                            If IdEt <> "" Then
                                ' When a file generator template is set, each saved PT id is
                                ' registered as an expected warehouse entry, with messages going
                                ' to LInfoKj.
                                If Not String.IsNullOrWhiteSpace(_PlantillaStrGeneradorArchivos) Then
                                    _ST.Core.Empresa.Almacen.Mecalux.RegistrarEntradaPrevista(IdEt, _PlantillaStrGeneradorArchivos, LInfoKj)
                                End If
                                NReg = NReg + 1
                            End If
                            Try

                                ' Unless PtMantenerTab is on, the form switches to the groupings
                                ' tab; errors in that switch are ignored so they do not stop the
                                ' save.
                                If _ST.Core.ParametroConfiguracion("PtMantenerTab").A_Boolean Then
                                Else
                                    TabControl2.SelectedTab = TabAgrupaciones
                                End If
                            Catch ex As Exception
                            End Try
                        ' Errors in Grabar are shown here and not passed on. The pass is counted
                        ' only when Grabar returns an id.
                        Case TiposOperacion.Piezas
                            Dim IdEt As String = ""
                            Try
                                IdEt = Grabar(Fecha, CodArt)
                            Catch ex As Exception
                                Util.MostrarError(ex)
                            End Try

                            Dim NombreTabla As String
                            NombreTabla = _ST.Core.ParametroConfiguracion("TablaPiezas")

                            If NombreTabla = "" Then
                                NombreTabla = "ELEM_PIEZAS"
                            End If

                            If IdEt <> "" Then
                                NReg = NReg + 1
                            End If


                        Case TiposOperacion.Deposito
                            Dim IdEt As String
                            IdEt = Grabar(Fecha, CodArt)
                            If IdEt <> "" Then
                                NReg += 1
                            End If
                        Case Else
                            ' Any other operation shows a message and is not counted, so the
                            ' function returns False.
                            MsgBox("Operación incorrecta:" & _Operacion)
                    End Select
                Next

                If NReg = Repeticiones Then
                    Return True
                End If
            End If

            Return False

        Catch ex As Exception
                Util.MostrarError(ex)
            Return False
        End Try

    End Function
#End Region


End Class
End Namespace
