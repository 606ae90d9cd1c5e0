' Gathers shared helpers for partners (terceros): reading fields from the partner table, working
' out a partner's type, tariff and ledger account, checking for linked documents before a
' deletion, copying a partner and its centres to a remote database, and opening the forms that
' show or edit them. Most lookups build SQL text from table names held by _ST.Core.Empresa and
' quote values with _Sesion.Db.SQL.PonComillas, then read one value or one row through _Sesion.Db.
' DimeDato and Existe both go through DimeDatos, and Borrar relies on TieneRegistros for its
' checks. The label of the "tercero interno" field is read from the data dictionary once and kept
' in two shared fields for later calls.
Imports SL
Imports SW

Namespace StrTrazabilidad.StrT
    Partial Public Class Datos
        Partial Public Class Terceros
            ''' <summary>
            ''' Nombre del campo "Terceros internos"
            ''' </summary>
            ''' <remarks></remarks>
            Private Shared DescripcionTerceroInterno As String
            ''' <summary>
            ''' Filled together with DescripcionTerceroInterno by NombreCampoTerceroInterno; an
            ''' empty description is what marks both as not yet loaded.
            ''' </summary>
            Private Shared ObservacionTerceroInterno As String

            ''' <summary>
            ''' Sustituye en la cuenta las posiciones marcadas con 'T' por el código del tercero
            ''' </summary>
            ''' <param name="CodTercero">Código del tercero</param>
            ''' <param name="Cuenta">Cuenta contable</param>
            ''' <param name="PrefijoCont">Prefijo contable</param>
            Private Shared Function CorregirCuenta(CodTercero As String, Cuenta As String, PrefijoCont As String) As String
                ' Length of the longest run of 'T' found in the account; it stays 0 when the
                ' account has no 'T'.
                Dim Posiciones As Integer
                Try
                    ' An empty account is returned unchanged, without a prefix or the removal of
                    ' points.
                    If Cuenta = "" Then Return Cuenta

                    ' The prefix is placed before the mask search, so the search and the
                    ' replacement both act on the prefixed account.
                    Cuenta = Datos.Cuentas.ColocarPrefijoTipoTercero(Cuenta, PrefijoCont)
                    If InStr(Cuenta, "T") > 0 Then
                        Dim Mascara As String = ""
                        ' Counts down from 12 so that the longest run of 'T' is found first; for
                        ' "43TTTT" the loop stops at i=4 with Mascara "TTTT". A run longer than 12
                        ' still matches the 12-long mask.
                        For i As Integer = 12 To 1 Step -1
                            Mascara = StrDup(i, "T")
                            If InStr(Cuenta, Mascara) > 0 Then
                                Posiciones = i
                                Exit For
                            End If
                        Next

                        ' An exact fit puts the code in as it is; Replace changes every occurrence
                        ' of the mask, not only the first one.
                        If CodTercero.Length = Posiciones Then
                            Cuenta = Cuenta.Replace(Mascara, CodTercero)
                        ElseIf CodTercero.Length > Posiciones Then
                            ' A code that is too long keeps only its rightmost digits: with a
                            ' 4-long mask, "123456" becomes "3456".
                            Cuenta = Cuenta.Replace(Mascara, CodTercero.Substring(CodTercero.Length - Posiciones))
                        Else
                            ' A code that is too short is padded with zeros on the left: with a
                            ' 4-long mask, "12" becomes "0012".
                            Cuenta = Cuenta.Replace(Mascara, StrDup(Posiciones - CodTercero.Length, "0") & CodTercero)
                        End If
                    End If

                    ' Points are removed only after the substitution, so the mask search still
                    ' sees the account as it was written.
                    Cuenta = Datos.Cuentas.QuitarPunto(Cuenta)
                    Return Cuenta
                Catch exc As Exception
                    ' After an error the account is returned as far as it was changed, which can
                    ' be prefixed but not yet substituted.
                    SW.Util.MostrarError(exc)
                    Return Cuenta
                End Try
            End Function

#Region "Tipos de terceros"
            ''' <summary>
            ''' Dimeme el tipo que corresponde a un tercero
            ''' **** ERROR. NO SE USA UN TERCERO SI TIENE VARIOS TIPOS
            ''' </summary>
            ''' <param name="Tercero">Código del tercero</param>
            ''' <param name="EsProveedor">Indica si se trata de un tipo de proveedor o cliente</param>
            Public Function a____DimeTipoTercero(Tercero As String, Centro As String, EsProveedor As Boolean) As String
                ' Without a centre, the type column on the partner row wins and the first centre
                ' type is the fallback; with a centre, only that centre row is read.
                Try
                    Dim Campo As String = ""
                    Dim TipoEvdebex As String = ""
                    Dim Sql As String

                    ' An empty code gives an empty type without querying the database.
                    If Tercero = "" Then Return ""

                    ' Providers read COD_TIPO_P and customers read COD_TIPO_DEFECTO from the
                    ' partner table.
                    If EsProveedor Then Campo = "COD_TIPO_P" : TipoEvdebex = "P" Else Campo = "COD_TIPO_DEFECTO" : TipoEvdebex = "C"


                    If Centro = "" Then
                        Sql = "SELECT " & Campo & " FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero)
                        ' Campo is reused here to hold the value read, not the column name.
                        Campo = _Sesion.Db.DimeValorCampo(Sql)
                        If Campo = "" Then
                            ' Without a centre code this reads COD_TIPO from whichever centre row
                            ' of the partner the database returns.
                            Sql = "SELECT COD_TIPO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero)
                            Return _Sesion.Db.DimeValorCampo(Sql)
                        Else
                            Return Campo
                        End If

                    Else
                        ' With a centre, the partner-level type column is not looked at; the type
                        ' comes from that one centre row.
                        Sql = "SELECT COD_TIPO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(Centro)
                    End If
                    Return _Sesion.Db.DimeValorCampo(Sql)

                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' Dimeme el tipo que corresponde a un tercero
            ''' </summary>
            ''' <param name="EsProveedor">Indica si se trata de proveedor o cliente</param>
            ''' <param name="CodTercero">Código del tercero</param>
            ''' <param name="Centro">Código del centro (opcional)</param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function DimeTipoTercero(EsProveedor As Boolean, CodTercero As String, Optional Centro As String = "") As String
                ' Counts the distinct types found, so that one type and several types can be told
                ' apart.
                Dim NumTipos As Integer
                Try
                    Dim Campo As String = ""
                    Dim TipoDefecto As String = ""

                    ' TipoDefecto is the class letter, "P" for providers and "C" for customers,
                    ' used to filter the type tables below.
                    If EsProveedor Then Campo = "COD_TIPO_P" : TipoDefecto = "P" Else Campo = "COD_TIPO_DEFECTO" : TipoDefecto = "C"

                    Dim Sql As String = "SELECT " & Campo & " FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)

                    ' A type set on the partner row itself is returned at once and the tables
                    ' below are not read.
                    Dim TipoT As String = _Sesion.Db.DimeValorCampo(Sql)
                    If TipoT <> "" Then Return TipoT

                    If Centro = "" Then
                        ' Without a centre, the distinct types of the partner listed in
                        ' V_TERCEROS_TIPO are kept when their class letter matches.
                        Sql = "SELECT DISTINCT COD_TIPO_TERCERO FROM V_TERCEROS_TIPO WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND TIPO='" & TipoDefecto & "'"
                    Else
                        ' With a centre, the centre types are joined to TB_TIPOS_TERCERO so that
                        ' only types of the matching class remain; the filter is on the partner
                        ' code.
                        Sql = "SELECT DISTINCT C.COD_TIPO FROM " & _ST.Core.Empresa.TablaCentros & " C"
                        Sql += " JOIN TB_TIPOS_TERCERO TP ON C.COD_TIPO=TP.COD_TIPO_TERCERO"
                        Sql += " WHERE C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND TP.TIPO=" & _Sesion.Db.SQL.PonComillas(TipoDefecto)
                    End If
                    Dim tp As DataTable = _Sesion.Db.DataTable(Sql)
                    ' With no rows this returns TipoT, which is empty here because a non-empty
                    ' partner type was already returned above.
                    If tp Is Nothing OrElse tp.Rows.Count = 0 Then Return TipoT
                    For Each Fila As DataRow In tp.Rows
                        NumTipos += 1
                        ' TipoT keeps the last row read, which matters only when there is exactly
                        ' one row.
                        TipoT = Fila(0).ToString
                    Next

                    ' An ambiguous result gives an empty string: types "A" and "B" make NumTipos 2
                    ' and the result "", the same value callers get when nothing is found.
                    If NumTipos > 1 Then
                        Return "" 'Más de un tipo
                    ElseIf NumTipos = 0 Then
                        ' Si no hay tipo, no debe estar en esta tabla por lo que se debe colocar el tercero
                        MsgBox("NO EXISTE EL TIPO DEL TERCERO:" & CodTercero)
                    End If

                    Return TipoT

                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Muestra una ficha con los datos de matanza
            ''' </summary>
            ''' <param name="CodTercero"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function MostrarDatosMatanza(CodTercero As String) As Boolean
                Try
                    ' Opens the slaughter data form modally for the partner code passed in.
                    Dim F As New FTercerosMatanza
                    F._CodTercero = CodTercero
                    F.ShowDialog()
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function
#End Region

            ''' <summary>
            ''' Exporta el tercero a la base de datos remota
            ''' </summary>
            ''' <param name="StrDbRemoto">Base de datos remota</param>
            ''' <param name="CodTercero">Código del tercero</param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Friend Shared Function Exportar(StrDbRemoto As SW.__DB, CodTercero As String, Optional ByRef ContCentros As Integer = 0, Optional ByVal FLog As SW.FListaMensajes = Nothing) As Boolean
                ' The function name is used as a failure flag during the export, and the result
                ' returned is its negation.
                Exportar = False


                ' Comprobar los terceros
                Dim Msg As String = ""
                ' The same filter selects the partner row and its centre rows on both databases.
                Dim Where As String = "COD_TERCERO = " & _Sesion.Db.SQL.PonComillas(CodTercero)
                ' No row copied means the partner did not reach the remote database.
                If SW.__DB.__SincronizarTablas(_Sesion.Db, StrDbRemoto, "TB_TERCEROS", "TB_TERCEROS", "COD_TERCERO", "*", Where) = 0 Then Msg = "no copiado"
                ' The log line for the partner itself is written only when a log window was
                ' passed.
                If (FLog IsNot Nothing) Then
                    If (Not Msg = "") Then
                        Exportar = True
                        FLog.NuevaLinea(" ***  FALLO " & CodTercero & " " & Msg)
                    Else
                        ' Ok is written only when the partner was copied.
                        FLog.NuevaLinea("· Ok: " & CodTercero)
                    End If
                End If

                ' Centros
                Msg = ""
                ' ContCentros is ByRef, so the caller gets the number of centre rows that the sync
                ' reports, keyed on partner, centre and type.
                ContCentros = SW.__DB.__SincronizarTablas(_Sesion.Db, StrDbRemoto, "TB_CENTROS", "TB_CENTROS", "COD_TERCERO,COD_CENTRO,COD_TIPO", "*", Where)
                ' Fewer centres copied than the partner has here means some did not reach it.
                If ContCentros < _Sesion.Db.A_Integer(_Sesion.Db.DimeValorCampo("SELECT COUNT(*) FROM TB_CENTROS WHERE " & Where)) Then Msg = "no copiados"
                If (Not Msg = "") Then
                    If (FLog IsNot Nothing) Then FLog.NuevaLinea(" ***  FALLO CENTROS " & CodTercero & " " & Msg)
                    Exportar = True
                End If


                ' True when no step set the flag; for a partner with 3 local centres of which 2
                ' were copied, the flag is set and the result is False.
                Return Not Exportar
            End Function


            ''' <summary>
            ''' Returns True only when the edit form chosen closes with OK; every other path,
            ''' including an empty code or missing permissions, ends as False.
            ''' </summary>
            Public Shared Function PantallaEditar(codTercero As String) As Boolean
                Try
                    If codTercero <> "" Then
                        ' Two permissions are needed in turn: general access to partners, then the
                        ' specific edit permission.
                        If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TERCEROS") Then
                            Dim Clave As String = "TERCEROS_EDITAR"
                            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, Clave, True) Then
                                ' The configuration value "Maestro" sends the user to the master
                                ' edit window, and its DialogResult decides the result.
                                If _ST.Core.ParametroConfiguracion("TercPantallaEdicion") = "Maestro" Then
                                    Dim r As System.Windows.Forms.DialogResult = _ST.Core.Empresa.Terceros.WinPantallaEditar(codTercero)
                                    If r = System.Windows.Forms.DialogResult.OK Then Return True
                                    Return False
                                End If

                                ' In every other case the partner form opens in edit mode for the
                                ' existing code.
                                Dim F As New FTercero
                                F._EsNuevo = False
                                F._CodTercero = codTercero
                                If (F.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then Return True
                            End If
                        End If
                        Return False
                    End If

                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function


            ''' <summary>
            ''' Dimeme si el tercero tiene registros en la tabla indicada
            ''' </summary>
            ''' <param name="CodTercero"></param>
            ''' <param name="TablaDoc"></param>
            ''' <param name="CampoTercero"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function TieneRegistros(CodTercero As String, TablaDoc As String, Optional CampoTercero As String = "COD_TERCERO") As Boolean
                Try
                    ' TOP 1 stops at the first matching row, since only presence matters.
                    Dim Sql As String = "SELECT TOP 1 " & CampoTercero
                    Sql &= " FROM " & TablaDoc
                    Sql &= " WHERE " & CampoTercero & "=" & _Sesion.Db.SQL.PonComillas(CodTercero)

                    Dim V As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    ' No row read means no record of the partner in that table.
                    If V Is Nothing Then Return False
                    Return True
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                    ' After an error this returns True, so a check that fails counts as "has
                    ' records" and Borrar stops without deleting.
                    Return True
                End Try
            End Function

            Public Shared Function TieneAlbV(CodTercero As String) As Boolean
                ' Reads the header table of sales documents that the company configuration names.
                Return TieneRegistros(CodTercero, _ST.Core.Empresa.Docs.TablaAlbVCab, "COD_TERCERO")
            End Function

            Public Shared Function Borrar(CodTercero As String, Optional Confirmar As Boolean = False) As Boolean
                Try

                    ' Without the delete permission nothing happens and the function ends as
                    ' False.
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TERCEROS_BORRAR", True) Then

                        Dim BorrarCentros As Boolean

                        ' A partner with centres needs a Yes before going on; answering No cancels
                        ' the whole deletion.
                        If _ST.Core.Empresa.Terceros.TieneCentros(CodTercero) Then
                            BorrarCentros = False
                            If MsgBox("El tercero " & CodTercero & " tiene centros. ¿Desea borrarlos?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then BorrarCentros = True Else Return False
                        End If

                        ' Sales orders and delivery notes, purchase ones, sales invoices and
                        ' purchase invoices are checked in that order, and the first table with
                        ' records stops the deletion with a message.
                        If TieneRegistros(CodTercero, _ST.Core.Empresa.Docs.TablaAlbVCab, "COD_TERCERO") Then
                            MsgBox("El cliente tiene pedidos/albaranes de venta")
                            Return False
                        End If
                        If TieneRegistros(CodTercero, "TB_ALBC_CAB", "COD_TERCERO") Then
                            MsgBox("El proveedor tiene pedidos/albaranes de compra")
                            Return False
                        End If


                        If TieneRegistros(CodTercero, "TB_CABFACT", "COD_TERCERO") Then
                            MsgBox("El cliente tiene facturas de venta")
                            Return False
                        End If
                        If TieneRegistros(CodTercero, "TB_CABFACTC", "COD_TERCERO") Then
                            MsgBox("El proveedor tiene facturas de compra")
                            Return False
                        End If

                        ' The optional last confirmation shows the partner name, and No cancels
                        ' the deletion.
                        If Confirmar Then If MsgBox("¿Está seguro de que desea borrar el tercero " & CodTercero & " " & _ST.Core.Empresa.Terceros.DimeNombre(CodTercero), MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False

                        ' Centres are deleted only after every check and confirmation passed, and
                        ' before the partner row itself.
                        If BorrarCentros Then Centros.Borrar(CodTercero)

                        ' When the company-level delete does not succeed, the function falls
                        ' through to its end and returns False.
                        If _ST.Core.Empresa.Terceros.Borrar(CodTercero) Then Return True

                    End If

                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function


            ''' <summary>
            ''' Selecciona a los terceros internos
            ''' </summary>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function SeleccionarTerceroTraspaso(Optional ByRef CasillaTexto As TextBox = Nothing, Optional MultiSeleccion As Boolean = False) As String
                ' Lists partners whose type equals the transfer type read from the company
                ' settings; DISTINCT merges repeated rows of the same partner in the view.
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "DISTINCT COD_TERCERO,NOMBRE", "V_TERCEROS_TIPO", "", "COD_TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Empresa.Terceros.TipoTerceroTraspasos()), "COD_TERCERO", "Terceros internos", MultiSeleccion)
            End Function


            ''' <summary>
            ''' Coloca en un control o en el tooltip el nombre del 'tercero interno'
            ''' </summary>
            ''' <param name="grupo"></param>
            ''' <param name="tooltip1"></param>
            ''' <param name="casillaTexto"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function ColocarTextoTerceroInterno(Optional grupo As Control = Nothing, Optional etiqueta As Label = Nothing, Optional tooltip1 As ToolTip = Nothing, Optional casillaTexto As Control = Nothing) As Boolean
                Try
                    Dim Observacion As String = ""
                    ' Observacion is filled ByRef with the cached observation alongside the field
                    ' name.
                    Dim NombreCampo As String = NombreCampoTerceroInterno(Observacion)
                    If Not grupo Is Nothing Then grupo.Text = NombreCampo
                    If Not etiqueta Is Nothing Then etiqueta.Text = NombreCampo


                    ' The tooltip is set only when there is an observation and both the tooltip
                    ' and its target control were passed.
                    If Not Observacion = "" Then
                        If Not tooltip1 Is Nothing Then
                            If Not casillaTexto Is Nothing Then
                                tooltip1.SetToolTip(casillaTexto, Observacion)
                            End If
                        End If
                    End If

                    Return True
                Catch exc As Exception
                End Try
            End Function

            ''' <summary>
            ''' Dimeme el nombre del campo 'tercerointerno'
            ''' </summary>
            ''' <param name="Observacion"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Private Shared Function NombreCampoTerceroInterno(Optional ByRef Observacion As String = "") As String
                Try
                    ' A non-empty cached description means the dictionary was already read, so the
                    ' cached observation is reused.
                    If Not DescripcionTerceroInterno = "" Then
                        Observacion = ObservacionTerceroInterno
                    Else
                        Try
                            ' Reads the label and observation of field TERCERO_INTERNO of
                            ' ARTICULOS from the data dictionary and caches both; a failure here
                            ' is ignored and leaves them empty.
                            With _Sesion.Db.Diccionario.DimeCampo("ARTICULOS", "TERCERO_INTERNO")
                                DescripcionTerceroInterno = .Descripcion
                                ObservacionTerceroInterno = .Observacion
                                Observacion = ObservacionTerceroInterno
                            End With
                        Catch
                        End Try
                    End If

                    ' The fallback text is cached as well, so a failed dictionary read is not
                    ' tried again in later calls.
                    If DescripcionTerceroInterno = "" Then DescripcionTerceroInterno = "Terc.Interno"
                    Return DescripcionTerceroInterno
                Catch
                    ' Only an error outside the inner block reaches here, and its fallback texts
                    ' are returned without being cached.
                    Observacion = "Tercero interno/Propietario"
                    Return "Terc.interno"
                End Try
            End Function

            ''' <summary>
            ''' Rellena el combo con los terceros internos
            ''' </summary>
            ''' <param name="Combo"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function RellenaComboTercerosInternos(Combo As ComboBox) As Boolean
                Try
                    Dim sql As String = "SELECT DISTINCT COD_TERCERO,NOMBRE"
                    sql &= " FROM V_TERCEROS_TIPO"
                    ' The type code 'CI' is fixed here, while SeleccionarTerceroTraspaso takes its
                    ' type from the company settings.
                    sql &= " WHERE COD_TIPO_TERCERO='CI'"
                    sql &= " ORDER BY COD_TERCERO"

                    Return _Sesion.Db.Combo_Rellenar(sql, Combo, 15)

                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function


            ''' <summary>
            ''' Dimeme el valor de un campo de la tabla de terceros
            ''' </summary>
            ''' <param name="CodTercero"> Código del tercero</param>
            ''' <param name="Campo">Nombre del campo</param>
            ''' <returns>Valor del campo, VERDADERO o FALSO si se cumple</returns>
            ''' <remarks></remarks>
            Public Shared Function DimeDato(CodTercero As String, Campo As String) As String
                Try
                    ' Any single column name works; the first value of the row is returned as
                    ' text.
                    Dim V As Object() = DimeDatos(CodTercero, Campo)
                    ' An unknown partner gives an empty string; a null column value also ends as
                    ' an empty string through DBNull.ToString.
                    If V Is Nothing Then Return ""
                    Return V(0).ToString
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Dimeme s existe el tercero en la base de datos
            ''' </summary>
            ''' <param name="CodTercero"> Código del tercero</param>
            ''' <returns>VERDADERO o FALSO si se cumple</returns>
            ''' <remarks></remarks>
            Public Shared Function Existe(CodTercero As String) As Boolean
                Try
                    ' Reading the key column is enough to tell whether the row exists.
                    Dim V As Object() = DimeDatos(CodTercero, "COD_TERCERO")
                    If V Is Nothing Then Return False
                    Return True
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function

            ''' <summary>
            ''' Dimeme el valor de los campos de la tabla de terceros
            ''' </summary>
            ''' <param name="CodTercero"> Código del tercero</param>
            ''' <param name="Campos">Nombre de los campos</param>
            ''' <returns>Si se cumple los valores de los campos, Nulo en caso contrario</returns>
            ''' <remarks></remarks>
            Public Shared Function DimeDatos(CodTercero As String, Campos As String) As Object()
                Try
                    ' Campos goes into the SQL unchanged, so it can be a comma-separated list, and
                    ' the array holds the values in that order.
                    Dim Sql As String = "SELECT " & Campos & " FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)

                    Dim V As Object() = _Sesion.Db.DimeValorCampos(Sql)
                    ' Nothing when the partner has no row; after an error the function also ends
                    ' as Nothing.
                    If V Is Nothing Then Return Nothing
                    Return V
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function

            ''' <summary>
            ''' Coloca el valor del campo 'nombre'
            ''' </summary>
            ''' <param name="CodTercero"> Código del tercero</param>
            ''' <param name="LabelTercero">Objeto label</param>
            ''' <param name="OmitirMensajesError">Indica si se omiten los mensajes si se produjera un error en la función</param>
            ''' <returns>Verdadero si no se produjo un error en la función, falso en caso contrario</returns>
            ''' <remarks></remarks>
            Public Shared Function ColocarNombre(CodTercero As String, LabelTercero As System.Windows.Forms.Label, Optional OmitirMensajesError As Boolean = False) As Boolean
                Try
                    ' An empty code clears the label without querying the database.
                    If CodTercero = "" Then
                        LabelTercero.Text = ""
                    Else
                        LabelTercero.Text = _ST.Core.Empresa.Terceros.DimeNombre(CodTercero)
                    End If
                Catch exc As Exception
                    ' Errors can be hidden so that the method can be called repeatedly, for
                    ' example while typing, without a message for each call.
                    If Not OmitirMensajesError Then SW.Util.MostrarError(exc)
                End Try

            End Function

            ''' <summary>
            ''' Selecciona la agencia
            ''' </summary>
            ''' <param name="CasillaTexto"></param>
            ''' <param name="Multiseleccion"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Shared Function SeleccionarAgencia(ByRef CasillaTexto As TextBox, Multiseleccion As Boolean) As String
                Try
                    ' Lists each non-null agency once, in alphabetical order.
                    Dim Sql As String = "SELECT DISTINCT AGENCIA FROM " & _ST.Core.Empresa.TablaTerceros
                    Sql &= " WHERE AGENCIA IS NOT NULL"
                    Sql &= " ORDER BY AGENCIA"


                    Dim Resul As String = _Sesion.Db.WPantalla_Seleccion(Sql, "Seleccione agencia", "AGENCIA", "", Multiseleccion, 1)
                    ' The selection is also written to the text box when one is passed.
                    If Not CasillaTexto Is Nothing Then CasillaTexto.Text = Resul

                    Return Resul

                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                    Return ""
                End Try
            End Function


            Public Shared Function NuevoCentro(CodTercero As String) As Boolean
                Try
                    Dim EdRegistro As New FEdRegistro()
                    ' The key columns come first, followed by all the columns of the centres
                    ' table.
                    Dim Sql As String = "SELECT COD_TERCERO,COD_TIPO,COD_CENTRO,* FROM " & _ST.Core.Empresa.TablaCentros

                    ' The partner code is preset so that the new centre row belongs to this
                    ' partner.
                    EdRegistro.AsignaValorPorDefecto("COD_TERCERO", CodTercero)

                    EdRegistro.NuevoRegistro(_Sesion.Db, Sql)

                    Return True
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function


            Public Shared Function DimeTarifa(EsCompra As Boolean, CodTercero As String, Optional CodCentro As String = "", Optional TipoTercero As String = "", Optional ByRef SoloArtTarifa As Boolean = False, Optional ByRef ListaArtTarifa As Boolean = False) As String
                Try
                    Dim Campos As String = "TARIFA,CH_SOLO_ART_TARIFA,CH_LISTA_ART_TARIFA"
                    Dim Mitarifa As String = ""
                    Dim datos As Object()

                    ' Lookup order: centre tariff, then partner tariff, then company default, then
                    ' a fixed code.
                    If Not CodCentro = "" Then
                        datos = Terceros.Centros.DimeDatos1(CodTercero, CodCentro, TipoTercero, Campos)
                        If Not datos Is Nothing Then
                            Mitarifa = datos(0).ToString
                            ' The flags are read from the centre even when its tariff is empty,
                            ' and in that case the partner values overwrite them below.
                            SoloArtTarifa = SL.__DB.__A_Boolean(datos(1))
                            ListaArtTarifa = SL.__DB.__A_Boolean(datos(2))
                        End If
                        ' A centre with its own tariff returns it and keeps the centre flags.
                        If Not Mitarifa = "" Then Return Mitarifa ' A nivel de centro
                    End If

                    ' Purchases read TARIFA_PRO instead of TARIFA; both flag columns are the same
                    ' in either case.
                    If EsCompra Then Campos = "TARIFA_PRO,CH_SOLO_ART_TARIFA,CH_LISTA_ART_TARIFA" ' Compra
                    datos = DimeDatos(CodTercero, Campos)
                    ' An unknown partner gives an empty tariff, and the ByRef flags keep whatever
                    ' the centre step left in them.
                    If datos Is Nothing Then Return "" ' a nivel de tercero

                    Mitarifa = datos(0).ToString
                    SoloArtTarifa = SL.__DB.__A_Boolean(datos(1))
                    ListaArtTarifa = SL.__DB.__A_Boolean(datos(2))

                    ' A partner without a tariff takes the company default; for a sale with no
                    ' company default either, the result is "V000", and for a purchase it is
                    ' "C000".
                    If Mitarifa = "" Then
                        ' No tiene tarifa.
                        ' Cargar la de defecto
                        If EsCompra Then
                            Mitarifa = _ST.Core.Sistema.Empresa.TarifaCompraDefecto()
                            If Mitarifa = "" Then Mitarifa = "C000"
                        Else
                            Mitarifa = _ST.Core.Sistema.Empresa.TarifaVentaDefecto()
                            If Mitarifa = "" Then Mitarifa = "V000"
                        End If
                    End If
                    Return Mitarifa

                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                    Return ""
                End Try
            End Function


            Public Shared Function MostrarDomiciliosPago(Optional CodTercero As String = "") As Boolean
                Try
                    Dim Sql As String = "SELECT * FROM TB_DOMIC_PAGO "

                    ' With a code, rows whose COD_TERCERO is '-' are listed alongside the
                    ' partner's own rows; without a code, every row is listed.
                    If Not CodTercero = "" Then Sql &= "WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " OR COD_TERCERO='-' "
                    Sql &= "ORDER BY COD_TERCERO,COD_CENTRO,ID"

                    Dim Ef As New FGrDatos
                    Ef.MostrarLista(_Sesion.Db, Sql, "Domicilios de pago")

                    Return True
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function


#Region "Informes"
            ''' <summary>
            ''' Imprimir
            ''' </summary>
            ''' <param name="Conf"></param>
            ''' <param name="CodTercero"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Friend Shared Function ImprimirInforme(ByVal Conf As DrameZa.ControlImpresion.ConfiguracionImpresion, CodTercero As String) As Boolean
                Try
                    ' The filter uses the alias T, so it relies on the report query naming the
                    ' partner table that way.
                    Return _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Conf, "T.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero))
                Catch exc As Exception
                    SW.Util.MostrarError(exc)
                End Try
            End Function

#End Region

        End Class
    End Class
End Namespace
