' Permission-gated entry points for terceros (third parties), their centres, their contacts and
' their article data. Each screen method calls TienePermisos with codes such as ACCESO_TERCEROS
' and goes on only when it returns True. For new and edit screens, the parameters
' TercPantallaNuevo and TercPantallaEdicion choose between the generic "Maestro" screen and this
' module's own forms. Centres are addressed by type, tercero and centre joined with commas, and
' contacts by the four-column condition from DimeCondicion. Articulos keeps one shared article
' table, cached for the last tercero and tariff, which DimeArticulo searches. Exceptions go to
' MostrarError, and the method then returns its Catch value or its return type's default.
Imports CalriRia
Imports NorsaNia
Imports SL
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports SW
Imports System.Web
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Datos




    Partial Public Class Terceros

        ''' <summary>
        ''' Opens the tercero list modally when no parent is given, or else as a maximized MDI child
        ''' of VentanaPadre tagged "TERCEROS". It returns True once ACCESO_TERCEROS is granted, even
        ''' when the new form is discarded. Without the permission, or after an exception, it ends
        ''' with the Boolean default False.
        ''' </summary>
        Public Shared Function PantallaLista(Optional ByRef VentanaPadre As Windows.Forms.Form = Nothing, Optional TipoCorto As String = "", Optional FinalizarAlCerrar As Boolean = False) As Boolean
            Dim oForm As FTercerosLista

            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TERCEROS", True) = True Then
                    oForm = New FTercerosLista
                    ' Both options are assigned before Show or ShowDialog, so they are in place
                    ' when the form is displayed.
                    oForm._FinalizarAlCerrar = FinalizarAlCerrar
                    oForm._TipoBasico = TipoCorto
                    If VentanaPadre Is Nothing Then
                        oForm.ShowDialog()
                        ' A form closed after ShowDialog is not disposed automatically, so it is
                        ' disposed here once the dialog returns.
                        oForm.Dispose()
                    Else
                        Dim cTag As String = "TERCEROS"
                        ' The tag is what EstaCargado is asked about. When it returns True, the
                        ' freshly created form is disposed without ever being shown.
                        If Not SW.Form.MDI.EstaCargado(VentanaPadre, cTag, True) Then
                            oForm.Tag = cTag
                            oForm.WindowState = Windows.Forms.FormWindowState.Maximized
                            oForm.MdiParent = VentanaPadre
                            oForm.Show()
                        Else
                            oForm.Dispose()
                        End If
                    End If
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Creates a tercero after both ACCESO_TERCEROS and TERCEROS_NUEVO pass. With
        ''' TercPantallaNuevo set to "Maestro", the master screen's DialogResult decides the result.
        ''' Otherwise FTerceroNuevo is shown, seeded with the type and code, and on OK its code is
        ''' written back through the ByRef codTercero.
        ''' </summary>
        Public Shared Function PantallaNuevo(Optional TipoCorto As String = "", Optional TipoTercero As String = "", Optional ByRef codTercero As String = "") As Boolean
            Dim oForm As FTerceroNuevo

            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TERCEROS") = True Then
                    Dim cPermiso As String = "TERCEROS_NUEVO"
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, cPermiso, True) = True Then
                        If _ST.Core.ParametroConfiguracion("TercPantallaNuevo") = "Maestro" Then
                            If _ST.Core.Empresa.Terceros.WinPantallaNuevo(-1, codTercero) = Windows.Forms.DialogResult.OK Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                        oForm = New FTerceroNuevo
                        oForm._TipoCorto = TipoCorto
                        oForm._TipoTercero = TipoTercero
                        oForm._CodTercero = codTercero
                        ' On Cancel or any other result, codTercero keeps its incoming value and
                        ' the method falls through to return False.
                        If oForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            codTercero = oForm._CodTercero
                            Return True
                        End If
                    End If
                End If

                Return False
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function

        Partial Public Class Centros

            ''' <summary>
            ''' Picks or creates a centre and hands back its tercero, type and centre through the
            ''' three ByRef arguments. Both branches need ACCESO_TERCEROS and TERCEROS_NUEVO.
            ''' TercPantallaNuevo chooses between the master screen and FTercerosCentro.
            ''' </summary>
            Public Shared Function PantallaNuevo(Optional ByRef RespCodTercero As String = "", Optional ByRef RespTipoTercero As String = "", Optional ByRef RespCodCentro As String = "") As Boolean
                Dim oForm As FTercerosCentro

                Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TERCEROS") = True Then
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TERCEROS_NUEVO", True) = True Then
                        If _ST.Core.ParametroConfiguracion("TercPantallaNuevo") = "Maestro" Then
                            Dim cCodigo As String

                            cCodigo = ""
                            Dim cCondicion As String = ""
                            ' A given tercero and type become a filter for the master screen.
                            ' Example: tercero T01 and type CLI give COD_TERCERO and COD_TIPO
                            ' conditions joined by AND, each value quoted by SQL_EntreComillas.
                            ' With only the type, no leading AND is added, because cCondicion is
                            ' still empty.
                            If RespCodTercero <> "" Then
                                    cCondicion = "COD_TERCERO=" & RespCodTercero.SQL_EntreComillas("'")
                            End If
                            If RespTipoTercero <> "" Then
                                If cCondicion <> "" Then cCondicion += " AND "
                                cCondicion += "COD_TIPO=" & RespTipoTercero.SQL_EntreComillas("'")
                            End If

                            If _ST.Core.Empresa.Centros.WinPantallaNuevo(-1, cCodigo, , , cCondicion) = DialogResult.OK Then
                                ' The ByRef results are filled from cCodigo in type, tercero,
                                ' centre order, the same layout Borrar uses when it joins a centre
                                ' key with commas.
                                RespTipoTercero = SL.Datos.VCad(cCodigo, ",")
                                RespCodTercero = SL.Datos.VCad(cCodigo, ",")
                                RespCodCentro = SL.Datos.VCad(cCodigo, ",")
                                Return True
                            Else
                                Return False
                            End If

                        Else
                            oForm = New FTercerosCentro
                            oForm._CodTercero = RespCodTercero
                            oForm._TipoTercero = RespTipoTercero
                            ' The dialog result is not checked. Success is judged by _CodTercero
                            ' being non-empty after the form closes, and the three ByRef arguments
                            ' are overwritten with the form's values either way.
                            oForm.ShowDialog()
                            RespCodTercero = oForm._CodTercero
                            RespTipoTercero = oForm._TipoTercero
                            RespCodCentro = oForm._CodCentro
                            If oForm._CodTercero <> "" Then Return True

                            Return False
                        End If

                    End If

                End If

                Return False
                Catch ex As Exception
                    MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Edits one centre identified by tercero, type and centre, after ACCESO_TERCEROS and
            ''' TERCEROS_EDITAR pass. An empty codTercero leaves the Try at once, so the method
            ''' returns the Boolean default False without checking permissions.
            ''' </summary>
            Public Shared Function PantallaEditar(codTercero As String, tipoTercero As String, codCentro As String) As Boolean
                Dim oForm As FTercerosCentro

                Try
                    If codTercero = "" Then Exit Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TERCEROS") = True Then
                        Dim cPermiso As String = "TERCEROS_EDITAR"
                        If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, cPermiso, True) = True Then
                            ' Editing uses its own parameter, TercPantallaEdicion, separate from
                            ' the one for new centres. In Maestro mode, DimeCodigoCentro turns the
                            ' three parts into the code that the master screen receives.
                            If _ST.Core.ParametroConfiguracion("TercPantallaEdicion") = "Maestro" Then
                                Dim cCodigo As String = _ST.Core.Empresa.Centros.DimeCodigoCentro(tipoTercero, codTercero, codCentro)
                                If _ST.Core.Empresa.Centros.WinPantallaEditar(cCodigo) = DialogResult.OK Then
                                    Return True
                                Else
                                    Return False
                                End If
                            Else
                                oForm = New FTercerosCentro
                                oForm._CodTercero = codTercero
                                oForm._TipoTercero = tipoTercero
                                oForm._CodCentro = codCentro
                                If oForm.ShowDialog() = Windows.Forms.DialogResult.OK Then Return True
                            End If
                        End If
                    End If

                    Return False
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Deletes one centre, or every centre matching a partial key, after TERCEROS_BORRAR
            ''' and an optional Yes/No prompt. Answering No, lacking the permission, or an exception
            ''' all end with False. The exception case includes the one thrown for an empty
            ''' CodTercero. True means the delete calls were issued.
            ''' </summary>
            Public Shared Function Borrar(CodTercero As String, Optional TipoTercero As String = "", Optional CodCentro As String = "", Optional Preguntar As Boolean = True) As Boolean
                Dim cCondicion As String

                Try
                    If CodTercero = "" Then Throw New Exception("No se ha indicado el tercero")
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TERCEROS_BORRAR", True) = True Then
                        If Preguntar Then
                            If MsgBox("¿Desea borrar el centro?" & vbCrLf & "Tercero:" & CodTercero & vbCrLf & "Tipo:" & TipoTercero & vbCrLf & "Centro:" & CodCentro, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Function
                        End If
                        ' With all three parts known, one key of type, tercero and centre joined
                        ' by commas goes straight to Centros.Borrar. Otherwise the matching rows
                        ' are looked up first.
                        If CodTercero <> "" And CodCentro <> "" And TipoTercero <> "" Then
                            _ST.Core.Empresa.Centros.Borrar(TipoTercero & "," & CodTercero & "," & CodCentro)
                        Else
                            ' Example: tercero T01 with no type and no centre gives only the
                            ' COD_TERCERO condition, so every centre of T01 under every type is
                            ' fetched. Each row's COD_TIPO (column 0) and COD_CENTRO (column 1)
                            ' are then recombined with T01 into a full key and deleted one by one.
                            cCondicion = "COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                            If TipoTercero <> "" Then cCondicion += " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                            If CodCentro <> "" Then cCondicion += " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)
                            Dim oTdb = _ST.Core.Empresa.Centros.DataTable("COD_TIPO,COD_CENTRO", cCondicion)
                            ' A Nothing table means nothing is deleted, yet the method still
                            ' returns True.
                            If Not oTdb Is Nothing Then
                                For Each oFila As DataRow In oTdb.Rows
                                    _ST.Core.Empresa.Centros.Borrar(oFila(0).ToString & "," & CodTercero & "," & oFila(1).ToString)
                                Next
                            End If
                        End If
                        Return True
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Writes the centre description into LabelCentro. If any key part is empty, the label
            ''' is cleared and no lookup is made. Otherwise DimeDatos supplies the text; it takes
            ''' tercero, centre and type in that order, unlike this method's parameters.
            ''' </summary>
            Public Shared Function ColocarNombre(TipoTercero As String, CodTercero As String, CodCentro As String,
                                     LabelCentro As Windows.Forms.Label,
                                     Optional OmitirMensajesError As Boolean = False) As Boolean
                Dim cDesc As String

                Try
                    If CodCentro = "" Or CodTercero = "" Or TipoTercero = "" Then
                        LabelCentro.Text = ""
                        Exit Try
                    End If
                    cDesc = DimeDatos(CodTercero, CodCentro, TipoTercero)
                    LabelCentro.Text = cDesc
                Catch ex As Exception
                    If OmitirMensajesError = False Then
                        MostrarError(ex)
                    End If
                End Try
            End Function

            ''' <summary>
            ''' Fills LVC with the given columns for every centre of CodTercero. An empty Campos
            ''' returns False without touching the list. Otherwise the items are cleared, and the
            ''' columns too when RehacerColumnas is set, before LV_Rellenar loads the query.
            ''' </summary>
            Public Shared Function LV_RellenaLista(ByRef LVC As Windows.Forms.ListView, CodTercero As String, Campos As String, Optional RehacerColumnas As Boolean = False) As Boolean
                Dim cSql As String

                Try

                    If Campos <> "" Then
                        LVC.Items.Clear()
                        If RehacerColumnas Then LVC.Columns.Clear()
                        ' The alias C lets Campos name columns as C.column.
                        cSql = "SELECT " & Campos & " FROM " & _ST.Core.Empresa.TablaCentros & " AS C "
                        ' Single quotes are doubled so the code stays inside its SQL string
                        ' literal; AB'C becomes AB''C.
                        cSql += " WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' "
                        cSql += " ORDER BY COD_TERCERO,COD_CENTRO,COD_TIPO"
                        _Sesion.Db.LV_Rellenar(LVC, cSql,,, True)

                        Return True
                    End If

                Catch ex As Exception
                    MostrarError(ex)

                End Try
            End Function

            ''' <summary>
            ''' Returns what DimeValorCampos yields for the one centre matched by tercero, type and
            ''' centre, each with its quotes doubled. It returns Nothing when that call yields
            ''' Nothing or after an exception is shown.
            ''' </summary>
            Public Shared Function DimeDatos1(Tercero As String, Centro As String, TipoTercero As String, Campos As String) As Object()
                Dim cSql As String
                Dim vP() As Object

                Try
                    cSql = "SELECT " & Campos & " FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO='" & Replace(Tercero, "'", "''") & "' AND COD_TIPO='" & Replace(TipoTercero, "'", "''") & "'"
                    cSql += " AND COD_CENTRO='" & Replace(Centro, "'", "''") & "'"
                    vP = _Sesion.Db.DimeValorCampos(cSql)
                    If vP Is Nothing Then Return Nothing
                    Return vP
                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try

            End Function

        End Class

        Public Class Contactos
            ''' <summary>
            ''' Opens the contact form for a new contact of CodTercero. Only TERCEROS_NUEVO is
            ''' checked here, and the form's outcome is not read.
            ''' </summary>
            Public Shared Function Nuevo(Optional CodTercero As String = "") As Boolean
                Dim oForm As FContacto

                Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TERCEROS_NUEVO") = True Then
                        oForm = New FContacto
                        oForm._CodTercero = CodTercero
                        oForm.ShowDialog()
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Inserts a contact row into TablaContactos. NuevoRegistro receives one tab-separated
            ''' string alternating column name and value: TERCERO, CENTRO, TIPO_TER, CODIGO and
            ''' NOMBRE in turn. A value containing a tab would shift the pairs. Returns True only
            ''' when NuevoRegistro does.
            ''' </summary>
            Public Shared Function GrabarNuevo(CodTercero As String, CodCentro As String, CodTipo As String, CodContacto As String, Nombre As String) As Boolean

                Try
                    If _Sesion.Db.NuevoRegistro(TablaContactos, "TERCERO" & vbTab & CodTercero & vbTab & "CENTRO" & vbTab & CodCentro &
                                           vbTab & "TIPO_TER" & vbTab & CodTipo &
                                           vbTab & "CODIGO" & vbTab & CodContacto &
                                           vbTab & "NOMBRE" & vbTab & Nombre) Then Return True
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Deletes one contact after TERCEROS_BORRAR. All four key parts are required; if any
            ''' is empty, a message asks for a selection and nothing is deleted. With Confirmar set,
            ''' answering No returns False.
            ''' </summary>
            Public Shared Function Borrar(CodTercero As String, CodCentro As String, CodTipo As String, CodContacto As String, Optional Confirmar As Boolean = False) As Boolean
                Dim cSql As String

                Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TERCEROS_BORRAR", True) = True Then
                        If CodTercero = "" Or CodCentro = "" Or CodTipo = "" Or CodContacto = "" Then
                            MsgBox("SELECCIONE EL CONTACTO A BORRAR")
                        Else
                            If Confirmar Then
                                If MsgBox("¿Está seguro de que desea borrar el contacto?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Function
                            End If
                            ' The WHERE clause comes from DimeCondicion with no table prefix, so
                            ' all four key columns must match.
                            cSql = "DELETE FROM " & TablaContactos & " WHERE " & DimeCondicion(CodTercero, CodCentro, CodTipo, CodContacto)
                            If _Sesion.Db.EjecutarSql(cSql) Then Return True
                            MsgBox("Error borrando el tercero")
                        End If
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Builds the four-column contact condition. A given Tabla prefixes each column: Tabla
            ''' C yields " C.TERCERO=… AND C.TIPO_TER=… AND C.CENTRO=… AND C.CODIGO=…", with values
            ''' quoted by PonComillas. The leading space lets it follow WHERE directly. Tabla is
            ''' ByVal, so the added dot never reaches the caller.
            ''' </summary>
            Public Shared Function DimeCondicion(CodTercero As String, CodCentro As String, CodTipo As String, CodContacto As String,
                                      Optional Tabla As String = "") As String
                Try
                    If Tabla <> "" Then Tabla += "."
                    Dim cCondicion As String = " " & Tabla & "TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                    cCondicion += " AND " & Tabla & "TIPO_TER=" & _Sesion.Db.SQL.PonComillas(CodTipo)
                    cCondicion += " AND " & Tabla & "CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)
                    cCondicion += " AND " & Tabla & "CODIGO=" & _Sesion.Db.SQL.PonComillas(CodContacto)

                    Return cCondicion
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Opens the contact form on an existing contact after TERCEROS_EDITAR. CodTipo goes
            ''' into the form's _TipoTercero, and the dialog result is not read.
            ''' </summary>
            Public Shared Function Editar(CodTercero As String, CodCentro As String, CodTipo As String, CodContacto As String) As Boolean
                Dim oForm As FContacto

                Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TERCEROS_EDITAR", True) = True Then
                        oForm = New FContacto
                        oForm._CodTercero = CodTercero
                        oForm._CodCentro = CodCentro
                        oForm._TipoTercero = CodTipo
                        oForm._CodContacto = CodContacto
                        oForm.ShowDialog()
                    End If

                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

        End Class

        ''' <summary>
        ''' Article lookup per tercero, backed by shared fields. These hold the last loaded table
        ''' plus the tercero and tariff it was built for, and every caller of this class sees the
        ''' same values.
        ''' </summary>
        Public Class Articulos
            ''' <summary>
            ''' Stays Nothing until CargarDataTableArticulos first completes a load.
            ''' </summary>
            Public Shared z_DT_Articulos As DataTable
            ''' <summary>
            ''' Together with z_Tarifa, the key z_DT_Articulos was built for; the tariff is stored
            ''' trimmed.
            ''' </summary>
            Public Shared z_Tercero As String
            Public Shared z_Tarifa As String
            ''' <summary>
            ''' Returns the cached table when tercero and tariff equal the stored ones and Forzar is
            ''' False. Otherwise it rebuilds the table and replaces all three shared fields. On the
            ''' first call the stored keys are Nothing, which VB string equality treats as empty, so
            ''' empty arguments match, but the Nothing table still forces a load.
            ''' </summary>
            Private Shared Function CargarDataTableArticulos(Tercero As String, Tarifa As String, Optional Forzar As Boolean = False) As DataTable
                Dim cSql As String

                Try
                    If z_Tercero = Tercero And z_Tarifa = Tarifa Then
                        If Forzar = False AndAlso Not z_DT_Articulos Is Nothing Then
                            Return z_DT_Articulos
                        End If
                    End If
                    ' The tariff is trimmed after the cache comparison, and before it is used in
                    ' the query and stored as the key.
                    Tarifa = Tarifa.Trim
                    cSql = "SELECT"
                    ' DISTINCT is needed only with a tariff, because the join to TB_TARIFA_LIN can
                    ' yield several lines for one article.
                    If Tarifa <> "" Then cSql += " DISTINCT"
                    cSql += " A.COD_ARTICULO"
                    ' COALESCE prefers the tercero's own article name and falls back to the
                    ' general name when the tercero has no description row.
                    cSql += ",T.COD_ART_TERCERO,COALESCE(T.NOMBRE,A.NOMBRE) NOMBRE,A.FAMILIA,A.ESTADO"
                    cSql += ",A.CH_RECEPCION,A.CH_VENTAS"
                    cSql += ",A.TIPO_PRECIO,A.UD_FACT"
                    cSql += ",A.TipoIvaCompra,A.TipoIvaVenta,T.COD_TERCERO"
                    cSql += " FROM ARTICULOS A "
                    If Tarifa <> "" Then
                        ' Only tariff lines with no FECHA_BAJA, or one later than _ST.Core.Fecha,
                        ' are joined. DimeFiltroSucesivo appends the tariff filter itself.
                        cSql += " JOIN TB_TARIFA_LIN LT ON LT.ARTICULO=A.COD_ARTICULO AND (LT.FECHA_BAJA IS NULL OR LT.FECHA_BAJA>" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha) & ")"
                        cSql += _Sesion.Db.SQL.DimeFiltroSucesivo("LT", "TARIFA", Tarifa)

                    End If
                    ' The tercero test sits in the LEFT JOIN's ON clause rather than in WHERE.
                    ' Articles without a description for this tercero are therefore kept, with
                    ' NULL in every T column, T.COD_TERCERO included.
                    cSql += " LEFT JOIN TB_DESCRIP_ARTICULOS T ON A.COD_ARTICULO=T.COD_ARTICULO AND T.COD_TERCERO='" & Replace(Tercero, "'", "''") & "'"
                    cSql += " WHERE A.FECHA_BLOQUEO IS NULL"
                    ' Where NULL sorts lowest, as in SQL Server, descending order puts articles
                    ' with a tercero code ahead of those without one.
                    cSql += " ORDER BY T.COD_ART_TERCERO DESC,A.COD_ARTICULO"
                    z_DT_Articulos = _Sesion.Db.DataTable(cSql)
                    z_DT_Articulos.TableName = "ArtTercero"
                    z_Tercero = Tercero
                    z_Tarifa = Tarifa
                    Return z_DT_Articulos
                Catch ex As Exception
                    MostrarError(ex)
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Searches the cached table for Dato and returns BuscaArticulo's integer result, with
            ''' the article fields in the ByRef arguments. The filter limits rows to purchase or
            ''' sales articles, and, with SoloSusArticulos, to the tercero's own. TipoIva is then
            ''' fetched for CodArticulo as it stands after the search. An exception returns 0.
            ''' </summary>
            Public Shared Function DimeArticulo(EsCompra As Boolean, CodTercero As String, Tarifa As String,
                                                SoloSusArticulos As Boolean, Dato As String,
                                                Optional ByRef CodArticulo As String = "", Optional ByRef Nombre As String = "",
                                                Optional ByRef Familia As String = "", Optional ByRef Estado As String = "",
                                                Optional ByRef TipoPrecio As Integer = 0,
                                                Optional ByRef TipoIva As String = "",
                                                Optional ByRef TipoUd As String = "",
                                                Optional ByRef DV As DataView = Nothing) As Integer
                Dim cCh As String
                Dim cCondTer As String

                Try

                    If EsCompra = True Then
                        cCh = "CH_RECEPCION=1"
                    Else
                        cCh = "CH_VENTAS=1"
                    End If
                    Dim cFiltroOrden As String = ""
                    Dim cFiltroOrdenCapa As String = ""
                    cCondTer = ""
                    ' Example: SoloSusArticulos with tercero T01 and EsCompra gives COD_TERCERO
                    ' set to quoted T01 AND CH_RECEPCION=1. COD_TERCERO comes from the left-joined
                    ' description table, so articles without a description for T01 have NULL there
                    ' and fail this filter.
                    If SoloSusArticulos = True Then
                        cCondTer = "COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                    End If
                    ' cCh is set on both branches above, so the purchase or sales flag is always
                    ' part of the filter.
                    If cCh <> "" Then
                        If cCondTer <> "" Then cCondTer += " AND "
                        cCondTer += cCh
                    End If

                    ' Forzar is passed as False, so a cached table for the same tercero and tariff
                    ' is reused rather than reloaded.
                    Dim nResultado As Integer = Datos.Articulos.BuscaArticulo(CargarDataTableArticulos(CodTercero, Tarifa, False),
                                                         cCondTer, True, Dato, CodArticulo, Nombre, Familia, Estado,
                                                         TipoPrecio, TipoUd, cFiltroOrden, cFiltroOrdenCapa, DV)

                    TipoIva = _ST.Core.Empresa.Articulos.DimeTipoIva(EsCompra, CodArticulo)
                    Return nResultado
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Returns UDS_CAJA from the tercero's description row for the article, converted by
            ''' A_Integer. It returns 0 when there is no row or on an exception.
            ''' </summary>
            Public Shared Function UdsCaja(CodTercero As String, CodArticulo As String) As Integer
                Dim cSql As String, oCampos() As Object

                Try
                    cSql = "SELECT UDS_CAJA"
                    cSql += " FROM TB_DESCRIP_ARTICULOS"
                    cSql += " WHERE COD_TERCERO='" & Replace(CodTercero, "'", "''") & "' AND COD_ARTICULO='" & Replace(CodArticulo, "'", "''") & "'"
                    oCampos = _Sesion.Db.DimeValorCampos(cSql)
                    If oCampos Is Nothing Then Return 0

                    Return _Sesion.Db.A_Integer(oCampos(0))
                Catch ex As Exception
                    MostrarError(ex)
                    Return 0
                End Try
            End Function

        End Class

    End Class

End Class
End Namespace
