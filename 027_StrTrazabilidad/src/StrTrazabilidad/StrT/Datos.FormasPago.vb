' Shared helpers that open Windows Forms screens and run SQL lookups against the session database,
' covering payment forms and their payment media, location tables, staff, production and
' traceability screens, routes, and a master-data class for classifiers. Most methods build a SQL
' string with codes quoted through PonComillas, pass it to a _Sesion.Db helper, and hand any
' exception to SW.Util.MostrarError instead of rethrowing, so callers then get the type's default
' result (False or Nothing) or an explicit "". Screens open modally when no parent form is given
' and as MDI children otherwise. The two Borrar methods check for referencing rows before they
' issue a DELETE.
Imports NorsaNia
Imports SL
Imports System
Imports SW
Imports System.Windows.Forms
Imports DorraLor
Imports CalriRia.__Core
Imports CalriRia.StrT.Datos.Operaciones

Namespace StrTrazabilidad.StrT
Partial Public Class Datos

    Partial Public Class FormasPago
        ''' <summary>
        ''' Returns whatever EditarRegistro reports for the single TB_FPAGO row matching the code;
        ''' an empty code or a caught exception falls through to the Boolean default, False.
        ''' </summary>
        Public Shared Function PantallaEditar(ByVal FormaPago As String) As Boolean
            Try
                If FormaPago <> "" Then
                    Dim Sql As String = "SELECT * FROM TB_FPAGO WHERE FORMA_PAGO=" & _Sesion.Db.SQL.PonComillas(FormaPago)
                    Dim Pantalla As New FEdRegistro
                    Return Pantalla.EditarRegistro(_Sesion.Db, Sql, "Editar forma de pago")
                End If

            Catch ex As System.Exception
                ' The error is shown to the user and swallowed, so the function ends without a
                ' Return and yields False.
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Deletes a payment form only when no row in four tables references it, checked in this
        ''' order: the sales delivery-note header table, the sales invoice header table
        ''' (FORMA_COBRO_PREV), TB_FPAGO_LIN, and the purchase invoice header table. The first table
        ''' with a match decides which message is shown, and the remaining checks are skipped. There
        ''' is no confirmation prompt, and True comes back only when EjecutarSql reports success.
        ''' </summary>
        Public Shared Function Borrar(ByVal FormaPago As String) As Boolean
            Try
                If FormaPago <> "" Then
                    Dim Sql As String = "SELECT * FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE FORMA_PAGO=" & _Sesion.Db.SQL.PonComillas(FormaPago)
                    Dim Campos() As Object
                    ' The code treats a Nothing result as meaning no row matched, which is the
                    ' only case that moves on to the next check.
                    Campos = _Sesion.Db.DimeValorCampos(Sql)
                    If Campos Is Nothing Then
                        Sql = "SELECT * FROM " & TablaFraVCab & " WHERE FORMA_COBRO_PREV=" & _Sesion.Db.SQL.PonComillas(FormaPago)
                        Campos = _Sesion.Db.DimeValorCampos(Sql)
                        If Campos Is Nothing Then
                            ' Detail lines in TB_FPAGO_LIN block the delete, and this method never
                            ' removes them itself, so the caller has to delete them first.
                            Sql = "SELECT * FROM TB_FPAGO_LIN WHERE FORMA_PAGO=" & _Sesion.Db.SQL.PonComillas(FormaPago)
                            Campos = _Sesion.Db.DimeValorCampos(Sql)
                            If Campos Is Nothing Then
                                Sql = "SELECT * FROM " & TablaFraCCab & " WHERE FORMA_COBRO_PREV=" & _Sesion.Db.SQL.PonComillas(FormaPago)
                                Campos = _Sesion.Db.DimeValorCampos(Sql)
                                If Campos Is Nothing Then
                                    Sql = "DELETE FROM TB_FPAGO WHERE FORMA_PAGO=" & _Sesion.Db.SQL.PonComillas(FormaPago)
                                    ' If EjecutarSql returns False the method falls through and
                                    ' returns False without a message.
                                    If _Sesion.Db.EjecutarSql(Sql) Then Return True
                                Else
                                    MsgBox("No se puede borrar" & vbCrLf & "Hay facturas de compra con la forma de pago " & FormaPago)
                                End If
                            Else
                                MsgBox("No se puede borrar" & vbCrLf & "Debe borrar antes las líneas de detalle")
                            End If
                        Else
                            MsgBox("No se puede borrar" & vbCrLf & "Hay facturas con la forma de pago " & FormaPago)
                        End If
                    Else
                        MsgBox("No se puede borrar" & vbCrLf & "Hay albaranes con la forma de pago " & FormaPago)
                    End If
                End If

            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' There is no EstaCargado check here, unlike Personal and Rutas, so each call with a
        ''' parent opens another MDI list window.
        ''' </summary>
        Public Shared Function PantallaLista(Optional Padre As Form = Nothing) As Boolean
            Try
                Dim Pantalla As New FFormasPago
                If Padre Is Nothing Then
                    Pantalla.ShowDialog()
                    Return True
                Else
                    Pantalla.MdiParent = Padre
                    Pantalla.Show()
                    Return True
                End If
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Shows the payment-form codes ordered by FORMA_PAGO and returns the chosen code. The
        ''' optional TextBox is written only when something was chosen, so an empty pick leaves its
        ''' text as it was.
        ''' </summary>
        Public Shared Function Seleccionar(Optional ByRef TBox As TextBox = Nothing) As String
            Try
                Dim Sql As String
                Dim Seleccionado As String
                Sql = "SELECT FORMA_PAGO,DESCRIPCION FROM TB_FPAGO" & _
                " ORDER BY FORMA_PAGO"
                Seleccionado = _Sesion.Db.WPantalla_SeleccionarUnDato(Sql, "Seleccione forma de pago")
                If Seleccionado <> "" Then
                    If Not TBox Is Nothing Then TBox.Text = Seleccionado
                End If
                Return Seleccionado
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' An empty code returns "" without querying. Otherwise Campos(0) is DESCRIPCION, the only
        ''' column selected, and a missing row also gives "".
        ''' </summary>
        Public Shared Function DimeNombre(ByVal CodFormaPago As String) As String
            Try
                Dim Sql As String
                If CodFormaPago = "" Then Return ""
                Sql = "SELECT DESCRIPCION FROM TB_FPAGO WHERE FORMA_PAGO=" & _Sesion.Db.SQL.PonComillas(CodFormaPago)
                Dim Campos() As Object
                Campos = _Sesion.Db.DimeValorCampos(Sql)
                If Campos Is Nothing Then Return ""
                Return Campos(0).ToString
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Linea defaults to 1, so a call without it reads the medium on the first detail line of
        ''' the payment form. The integer is concatenated unquoted, for example "... AND LINEA=2".
        ''' Whatever DimeValorCampo returns is passed straight back, and an empty FormaPago is still
        ''' queried.
        ''' </summary>
        Public Shared Function DimeMedioPago(ByVal FormaPago As String, Optional ByVal Linea As Integer = 1) As String
            Try
                Dim Sql As String
                Sql = "SELECT MEDIO_PAGO FROM TB_FPAGO_LIN"
                Sql &= " WHERE FORMA_PAGO=" & _Sesion.Db.SQL.PonComillas(FormaPago)
                Sql &= " AND LINEA=" & Linea
                Return _Sesion.Db.DimeValorCampo(Sql)
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function
        ''' <summary>
        ''' Helpers for the TB_MEDIOS_PAGO table that payment-form detail lines point to through
        ''' MEDIO_PAGO.
        ''' </summary>
        Public Class MediosPago
            ''' <summary>
            ''' The two ByRef flags are assigned only when a row is found. On an empty code or a
            ''' missing row they keep the caller's values and the name is "".
            ''' </summary>
            Public Shared Function DimeNombre(ByVal Medio As String, Optional ByRef EsEfectivo As Boolean = False, Optional ByRef EsTarjeta As Boolean = False) As String
                Try
                    Dim Sql As String
                    If Medio = "" Then Return ""
                    Sql = "SELECT NOMBRE,CH_EFECTIVO,CH_TARJETA FROM TB_MEDIOS_PAGO"
                    Sql &= " WHERE COD_M_PAGO=" & _Sesion.Db.SQL.PonComillas(Medio)
                    Dim Campos() As Object
                    Campos = _Sesion.Db.DimeValorCampos(Sql)
                    If Campos Is Nothing Then Return ""
                    ' Indexes 1 and 2 follow the SELECT column order, so CH_EFECTIVO feeds
                    ' EsEfectivo and CH_TARJETA feeds EsTarjeta, each converted by A_Boolean.
                    EsEfectivo = _Sesion.Db.A_Boolean(Campos(1))
                    EsTarjeta = _Sesion.Db.A_Boolean(Campos(2))
                    Return Campos(0).ToString
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Condicion is appended verbatim after WHERE, so it must be a complete boolean
            ''' expression over TB_MEDIOS_PAGO columns. For example, "CH_TARJETA=1" yields "SELECT
            ''' COD_M_PAGO,NOMBRE FROM TB_MEDIOS_PAGO WHERE CH_TARJETA=1 ORDER BY COD_M_PAGO".
            ''' </summary>
            Public Shared Function Seleccionar(Optional ByRef TBox As TextBox = Nothing, Optional ByVal Condicion As String = "") As String
                Try
                    Dim Sql As String
                    Dim Seleccionado As String
                    Sql = "SELECT COD_M_PAGO,NOMBRE FROM TB_MEDIOS_PAGO"
                    If Condicion <> "" Then Sql &= " WHERE " & Condicion
                    Sql &= " ORDER BY COD_M_PAGO"
                    Seleccionado = _Sesion.Db.WPantalla_SeleccionarUnDato(Sql, "Seleccione medio de pago")
                    If Seleccionado <> "" Then
                        If Not TBox Is Nothing Then TBox.Text = Seleccionado
                    End If
                    Return Seleccionado
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function
            ''' <summary>
            ''' Opens a blank-record editor over TB_MEDIOS_PAGO with the title "Nueva medio de pago"
            ''' and returns True once NuevoRegistro returns, whatever the user did in the form.
            ''' </summary>
            Public Shared Function PantallaNuevo() As Boolean
                Try
                    Dim TipoReg As String
                    Dim Pantalla As New FEdRegistro
                    TipoReg = "medio de pago"
                    Pantalla.NuevoRegistro(_Sesion.Db, "SELECT * FROM TB_MEDIOS_PAGO", "Nueva " & TipoReg)
                    Return True
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' The result of EditarRegistro is not used, so this returns True after the editor
            ''' closes, unlike FormasPago.PantallaEditar, which passes that result on. An empty code
            ''' is not filtered out.
            ''' </summary>
            Public Shared Function PantallaEditar(ByVal MedioPago As String) As Boolean
                Try
                    Dim Pantalla As New FEdRegistro
                    Pantalla.EditarRegistro(_Sesion.Db, "SELECT * FROM TB_MEDIOS_PAGO WHERE COD_M_PAGO=" & _Sesion.Db.SQL.PonComillas(MedioPago), "Editar medio de pago")
                    Return True
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Refuses the delete while any TB_FPAGO_LIN row uses the medium, showing the
            ''' FORMA_PAGO value that DimeValorCampo returned. Otherwise it asks Yes/No and, on Yes,
            ''' runs the DELETE and returns True without checking EjecutarSql. On No, on an empty
            ''' code or when a reference exists, it returns False.
            ''' </summary>
            Public Shared Function Borrar(ByVal MedioPago As String) As Boolean
                Try
                    Dim Msg As String
                    If MedioPago <> "" Then
                        Msg = _Sesion.Db.DimeValorCampo("SELECT FORMA_PAGO FROM TB_FPAGO_LIN WHERE MEDIO_PAGO=" & _Sesion.Db.SQL.PonComillas(MedioPago))
                        If Msg <> "" Then
                            MsgBox("Hay formas de pago con ese medio de pago asignado." & vbCrLf & Msg)
                        Else
                            If MsgBox("¿Está seguro de que desea borrar el medio de pago '" & MedioPago & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                Dim Sql As String
                                Sql = "DELETE FROM TB_MEDIOS_PAGO WHERE COD_M_PAGO=" & _Sesion.Db.SQL.PonComillas(MedioPago)
                                _Sesion.Db.EjecutarSql(Sql)
                                Return True
                            End If
                        End If
                    End If
                Catch ex As System.Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function
        End Class
    End Class

    ''' <summary>
    ''' Shared entry points for the location lookup tables TB_ZONAS, TB_ZONAS_NIELSEN, TB_SECTORES
    ''' and TB_MERCADOS.
    ''' </summary>
    Public Class Localizacion

        ''' <summary>
        ''' Passes the table name TB_ZONAS_NIELSEN to DefinirDatos and returns its result, or False
        ''' after an exception.
        ''' </summary>
        Public Shared Function DefinirZonasNielsen() As Boolean
            Try
                Return DefinirDatos("TB_ZONAS_NIELSEN")
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Same as DefinirZonasNielsen, but for TB_ZONAS.
        ''' </summary>
        Public Shared Function DefinirZonas() As Boolean
            Try
                Return DefinirDatos("TB_ZONAS")
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' The "..." of a third party's or centre's zone, Nielsen zone, sector or market (BZona → TZona, …):
        ''' a code of the table the Localización menu defines, into the box beside it.
        ''' </summary>
        Public Shared Function Seleccionar(Boton As Control) As String
            ' Drops the first character of the button name, so "BSector" gives "Sector", and "T" &
            ' n then names the paired text box. This method has no Try block, so any exception
            ' here reaches the caller.
            Dim n As String = Boton.Name.Substring(1)
            ' Any suffix other than Zona, ZonaNielsen or Sector maps to TB_MERCADOS. For example,
            ' "BMercado" gives "Mercado" and therefore TB_MERCADOS.
            Dim Tabla As String = If(n = "Zona", "TB_ZONAS", If(n = "ZonaNielsen", "TB_ZONAS_NIELSEN", If(n = "Sector", "TB_SECTORES", "TB_MERCADOS")))
            ' Find searches child containers recursively across the whole form, and FirstOrDefault
            ' yields Nothing when no "T" & n control exists. The title is lower-cased, so
            ' "ZonaNielsen" becomes "Seleccione zonanielsen".
            Return _ST.Core.Utilidades.Seleccionar(Boton.FindForm.Controls.Find("T" & n, True).FirstOrDefault, "SELECT * FROM " & Tabla, "Seleccione " & n.ToLower)
        End Function

    End Class

    Public Class Personal
        ''' <summary>
        ''' The Tag "Personal" lets EstaCargado find an MDI child that is already open. In that case
        ''' the new form is created but never shown, and True is still returned. Without a parent
        ''' the list opens modally.
        ''' </summary>
        Public Shared Function PantallaLista(Optional Padre As Form = Nothing) As Boolean
            Try
                Dim Pantalla As New FPersonal
                Dim Tag As String
                Tag = "Personal"
                Pantalla.Tag = Tag
                If Padre Is Nothing Then
                    Pantalla.ShowDialog()
                Else
                    If Not SW.Form.MDI.EstaCargado(Padre, Tag) Then
                        Pantalla.MdiParent = Padre
                        Pantalla.Show()
                    End If
                End If
                Return True
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        Public Shared Function RellenaComboRepartidores(ByVal Combo As ComboBox) As Boolean
            Try
                Dim Sql As String
                ' With SQL + concatenation a NULL operand would make the whole name NULL, so each
                ' part is COALESCEd to ''. A staff member with a NOMBRE and NULL APELLIDOS
                ' therefore shows as the name followed by a space.
                Sql = "SELECT COD_PERSONAL,COALESCE(NOMBRE,'')+' '+ COALESCE(APELLIDOS,'') AS NOMBRE"
                Sql &= " FROM PERSONAL"
                Sql &= " WHERE CH_REPARTIDOR=1"
                Sql &= " ORDER BY COD_PERSONAL"
                ' Fills the combo with staff flagged CH_REPARTIDOR=1, ordered by code, and returns
                ' Combo_Rellenar's result.
                Return _Sesion.Db.Combo_Rellenar(Sql, Combo)
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Same query shape as RellenaComboRepartidores, filtered on CH_AGENTE=1 instead.
        ''' </summary>
        Public Shared Function RellenaComboAgentes(ByVal Combo As ComboBox) As Boolean
            Try
                Dim Sql As String
                Sql = "SELECT COD_PERSONAL,COALESCE(NOMBRE,'')+' '+ COALESCE(APELLIDOS,'') AS NOMBRE"
                Sql &= " FROM PERSONAL"
                Sql &= " WHERE CH_AGENTE=1"
                Sql &= " ORDER BY COD_PERSONAL"
                Return _Sesion.Db.Combo_Rellenar(Sql, Combo)
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Returns TIPO_ARTICULO for the staff code, or "" when no row matches or an exception is
        ''' caught. An empty code is still queried.
        ''' </summary>
        Public Shared Function TipoArticulo(ByVal Personal As String) As String
            Try
                Dim Sql As String
                Sql = "SELECT TIPO_ARTICULO"
                Sql &= " FROM PERSONAL"
                Sql &= " WHERE COD_PERSONAL=" & _Sesion.Db.SQL.PonComillas(Personal)
                Dim Campos() As Object
                Campos = _Sesion.Db.DimeValorCampos(Sql)
                If Campos Is Nothing Then Return ""
                Return Campos(0).ToString
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function
    End Class
    Public Class Produccion
        ''' <summary>
        ''' Pre-loads every optional filter into the FTrazabilidad z_ fields before the form is
        ''' shown.
        ''' </summary>
        Public Shared Function PantallaTrazabilidad(Optional ByVal VentanaPadre As Form = Nothing,
                    Optional ByVal Desde As String = "", Optional ByVal Hasta As String = "", Optional ByVal Lote As String = "", Optional ByVal Lote2 As String = "",
                    Optional ByVal Serie As String = "", Optional ByVal IdInicial As String = "",
                    Optional ByVal Crotal As String = "", Optional ByVal PartidaT As String = "",
                    Optional ByVal Parte As String = "", Optional ByVal Despiece As String = "",
                    Optional ByVal Operario As String = "") As Boolean
            Try
                ' Without the ACCESO_TRANSFORMACION permission for the current profile, the
                ' function exits at once and returns False, and no form is created.
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TRANSFORMACION") Then Exit Function

                Dim Pantalla As New FTrazabilidad
                Pantalla.z_Crotal = Crotal
                Pantalla.z_Despiece = Despiece
                Pantalla.z_FechaDesde = Desde
                Pantalla.z_FechaHasta = Hasta
                Pantalla.z_IdOrigen = IdInicial
                Pantalla.z_Lote = Lote
                Pantalla.z_Lote2 = Lote2
                Pantalla.z_Operario = Operario
                Pantalla.z_Parte = Parte
                Pantalla.z_PartidaT = PartidaT
                Pantalla.z_SeriePr = Serie
                ' No parent means a modal dialog. With a parent the form opens maximized as an MDI
                ' child tagged "TRAZABILIDAD", with no EstaCargado check, so repeated calls open
                ' separate windows.
                If VentanaPadre Is Nothing Then
                    Pantalla.ShowDialog()
                    Return True
                Else
                    Dim Tag As String
                    Tag = "TRAZABILIDAD"
                    Pantalla.WindowState = FormWindowState.Maximized
                    Pantalla.Tag = Tag
                    Pantalla.MdiParent = VentanaPadre
                    Pantalla.Show()
                    Return True
                End If


            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Opens the XF_Escandallo screen, optionally focused on one part and limited to that
        ''' part's cutting date. It requires the same ACCESO_TRANSFORMACION permission as the
        ''' traceability screen.
        ''' </summary>
        Public Shared Function PantallaEscandallos(ByVal VentanaPadre As Form,
                Optional ByVal Parte As String = "") As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TRANSFORMACION") Then Exit Function

                Dim Desde As String = ""
                If Parte <> "" Then
                    Dim Campos() As Object
                    ' The part's FECHA_DESPIECE is formatted as a short date using the current
                    ' culture ("d") only when IsDate accepts it. Otherwise Desde stays "".
                    Campos = Doc.Partes.DimeValorCampos(Parte, "FECHA_DESPIECE")
                    If Not Campos Is Nothing Then
                        If IsDate(Campos(0)) Then
                            Desde = Format(CDate(Campos(0)), "d")
                        End If
                    End If
                End If
                ' VentanaPadre is a required parameter, but Nothing is still accepted and gives a
                ' modal dialog.
                If VentanaPadre Is Nothing Then
                    Dim Pantalla As New XF_Escandallo()
                    Pantalla.TParte.Text = Parte
                    ' Desde fills both ends of the date range, so a part dated on one day
                    ' restricts the screen to that single day.
                    Pantalla.GrFecha.FechaDesde = Desde
                    Pantalla.GrFecha.FechaHasta = Desde
                    Pantalla.ShowDialog()
                    Return True
                Else
                    Dim Tag As String
                    Tag = "ESCANDALLO"
                    ' With a parent, an already loaded "ESCANDALLO" window blocks a second one,
                    ' and True is returned either way. The window is maximized after Show.
                    If Not SW.Form.MDI.EstaCargado(VentanaPadre, Tag) Then
                        Dim Pantalla As New XF_Escandallo
                        Pantalla.Tag = Tag
                        Pantalla.TParte.Text = Parte
                        Pantalla.GrFecha.FechaDesde = Desde
                        Pantalla.GrFecha.FechaHasta = Desde
                        Pantalla.MdiParent = VentanaPadre
                        Pantalla.Show()
                        Pantalla.WindowState = FormWindowState.Maximized
                    End If
                    Return True
                End If
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Opens the weighing form in Piezas mode with ChProvisional ticked. Lote is in/out: a
        ''' non-empty value pre-fills TLote, and after the dialog closes Lote receives whatever
        ''' TLote holds. Failing the ACCESO_PESAJE check exits before the form opens, leaving Lote
        ''' unchanged.
        ''' </summary>
        Public Shared Function PantallaPiezas(Optional ByVal Familia As String = "",
                        Optional ByRef Lote As String = "",
                        Optional ByRef Ubicacion As String = "") As Boolean
            Try
                If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_PESAJE") Then Exit Function

                Dim Pantalla As New FOpPesaje(FOpPesaje.TiposOperacion.Piezas)
                Pantalla._Familia = Familia
                If Lote <> "" Then Pantalla.TLote.Text = Lote
                Pantalla.ChProvisional.Checked = True
                Pantalla.ShowDialog()
                Lote = Pantalla.TLote.Text
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Loops over orders, one per pass, until the code prompt is declined or
        ''' NoPreguntarSiguientePedido stops it after the first pass. NPedCerrados counts orders for
        ''' which Iniciar succeeded. Declining the prompt before any success returns False, and
        ''' declining after at least one success leaves the loop and returns True.
        ''' </summary>
        Public Shared Function ExpedicionPesaje(Optional ByVal CodPedido As String = "",
        Optional ByVal NoPreguntarSiguientePedido As Boolean = False,
        Optional ByRef Lote As String = "", Optional ByVal fecha As String = "") As Boolean
            Try
                Dim NPedCerrados As Integer = 0
                Do While 1 = 1
                    ' AndAlso means a 15-character CodPedido is used as given, without calling
                    ' PreguntarCodPedido. Any other length, including the "" set at the end of
                    ' each pass, goes through the prompt together with fecha, and its result
                    ' decides whether to continue.
                    If CodPedido.Length <> 15 AndAlso _ST.Core.Empresa.Docs.AlbV.PreguntarCodPedido(CodPedido, fecha) = False Then
                        If NPedCerrados = 0 Then
                            Return False
                        Else
                            Exit Do
                        End If
                    End If
                    Dim Abierto As Boolean = False
                    ' EstaCerrado reports the closed state as its result and fills Abierto through
                    ' the ByRef argument. An order that is neither closed nor open is skipped
                    ' silently.
                    If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, , Abierto) Then
                        MsgBox("El pedido está cerrado" & vbCrLf & CodPedido)
                    Else
                        If Abierto Then
                            ' Lote is passed on to Iniciar. Only a True result counts the order,
                            ' and that count is what later allows a declined prompt to end with
                            ' True.
                            If Operaciones.Produccion.Iniciar(CodPedido, , Lote) Then
                                NPedCerrados = NPedCerrados + 1
                            End If
                        End If
                    End If
                    ' Clearing the code forces the next pass to ask for a new order. For example,
                    ' a 15-character code with NoPreguntarSiguientePedido True processes that one
                    ' order and returns True even if Iniciar fails.
                    CodPedido = ""
                    If NoPreguntarSiguientePedido Then
                        Exit Do
                    End If
                Loop
                Return True
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Lists distinct PartidaT codes and their descriptions from Tabla (ELEM_RECEPCION by
        ''' default) joined to TbPartidas, keeping only rows with a FECHA_ENTRADA. Both table names
        ''' go through ColocarPrefijoTabla.
        ''' </summary>
        Public Shared Function SeleccionarPartidaT(ByVal CasillaTexto As Control,
        ByVal MultiSeleccion As Boolean, ByVal Desde As String, ByVal Hasta As String, Optional Tabla As String = "ELEM_RECEPCION") As Boolean
            Try
                Dim Sql As String
                Sql = "SELECT DISTINCT P.PartidaT,T.Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla(Tabla) & " P," & _Sesion.Db.SQL.ColocarPrefijoTabla("TbPartidas") & " T"
                Sql &= " WHERE T.Codigo=P.PartidaT AND FECHA_ENTRADA IS NOT NULL"
                ' The date condition built from Desde and Hasta is appended directly after the
                ' existing WHERE clause.
                Sql &= _Sesion.Db.SQL.CondicionFechas("FECHA_ENTRADA", Desde, Hasta)
                Dim PantallaSel As New SW.FGrDatos
                PantallaSel.MostrarLista(_Sesion.Db, Sql, "Seleccione partida")
                ' The text box is overwritten only when the user chose something, so cancelling
                ' keeps its current text.
                If PantallaSel.Seleccion <> "" Then CasillaTexto.Text = PantallaSel.Seleccion
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Delegates to Utilidades.Seleccionar over TB_DESPIECES, ordered by COD_DESPIECE, with
        ''' MultiSeleccion passed through. Its result is returned, or "" after an exception.
        ''' </summary>
        Public Shared Function SeleccionarDespiece(ByRef CasillaTexto As System.Windows.Forms.TextBox, ByVal MultiSeleccion As Boolean) As String
            Try
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "COD_DESPIECE,DESCRIPCION", "TB_DESPIECES", "COD_DESPIECE,DESCRIPCION", "", "COD_DESPIECE", "Despiece", MultiSeleccion)
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
                Return ""
            End Try
        End Function
    End Class
    Public Class Rutas
        ''' <summary>
        ''' Same single-instance pattern as Personal.PantallaLista, with the Tag "Rutas": modal
        ''' without a parent, otherwise one MDI child at most, and True in every path that does not
        ''' throw.
        ''' </summary>
        Public Shared Function PantallaLista(Optional Padre As Form = Nothing) As Boolean
            Try
                Dim Pantalla As New FRutas
                Dim Tag As String
                Tag = "Rutas"
                Pantalla.Tag = Tag
                If Padre Is Nothing Then
                    Pantalla.ShowDialog()
                Else
                    If Not SW.Form.MDI.EstaCargado(Padre, Tag) Then
                        Pantalla.MdiParent = Padre
                        Pantalla.Show()
                    End If
                End If
                Return True
            Catch ex As System.Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Master-data class whose constructor passes the connection, the name "Clasificadores" and a
    ''' descriptor from __Maestro.Crear_DD to the __Maestro base. The descriptor arguments are the
    ''' table PR_Clasificadores, "PR_C", the code and name columns, the creating, modifying and
    ''' cancelling user and date columns, the Observacion column, True and 10.
    ''' </summary>
    Friend Class __Clasificadores
        Inherits __Maestro
        Public Sub New(ByVal Conexion As __Conexion)
            MyBase.New(Conexion, "Clasificadores", __Maestro.Crear_DD("PR_Clasificadores", "PR_C", "", "Clasificador", "Nombre", "UsuarioCrea", "FechaCrea",
                         "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 10))
        End Sub
    End Class
End Class
End Namespace
