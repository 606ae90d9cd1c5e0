Namespace StrTrazabilidad
Public Class XF_Tercero
    ''' <summary>
    ''' Starting classification of the search. The constructor sets it and
    ''' CoTipoBasico_SelectedIndexChanged can replace it. It decides which type column
    ''' LCodTercero_TextChanged reads and which Tipo filter CondicionTipoTercero adds.
    ''' </summary>
    Private _tipoBasico As TiposBasicos
    ''' <summary>
    ''' Passed unchanged to the type-combo fill in CoTipoBasico_SelectedIndexChanged; no other code
    ''' here reads it.
    ''' </summary>
    Private _tipoTercero As String

    ''' <summary>
    ''' Both arguments are stored only after InitializeComponent, so the designer controls exist
    ''' before any handler that reads these fields can run.
    ''' </summary>
    Public Sub New(ByVal tipoBasico_ As TiposBasicos, ByVal tipoTercero_ As String)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _tipoBasico = tipoBasico_
        _tipoTercero = tipoTercero_
    End Sub

    ''' <summary>
    ''' F3 accepts and Escape cancels. Anything thrown here is swallowed, although both actions also
    ''' catch and report their own errors.
    ''' </summary>
    Private Sub XF_Tercero_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3 : PulsarAceptar()
                Case Keys.Escape : PulsarCancelar()
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Built in Load with CoTercero and the labels LCodTercero, LNombreTercero and LNTerceros.
    ''' Changes to LCodTercero.Text then drive LCodTercero_TextChanged, which loads the third
    ''' party's details.
    ''' </summary>
    Private WithEvents _BusquedaTercero As NorsaNia.__BusquedaMaestro
    Private WithEvents _BusquedaCentro As NorsaNia.__BusquedaMaestro

    Private Sub XF_Tercero_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            '------------------------------
            'Tipo básico
            '------------------------------
            DorraLor.ClXtraEditors.ComboBoxEdit.ComboRellenar(CoTipoBasico, GetType(TiposBasicos), False, False, "", False, False, False)
            ' Positions the combo on the enum name of the constructor value.
            DorraLor.ClXtraEditors.ComboBoxEdit.Situar(CoTipoBasico, _tipoBasico.ToString)
            Select Case _tipoBasico
                Case TiposBasicos.cliente : CoTipoBasico.Enabled = False
                Case TiposBasicos.proveedor : CoTipoBasico.Enabled = False
            End Select
            '------------------------------

            _BusquedaTercero = New NorsaNia.__BusquedaMaestro(_ST.Core.Empresa.Clientes, CoTercero, LCodTercero, LNombreTercero, LNTerceros, 300)




            ' Starting with empty labels makes PulsarAceptar reject acceptance until a third party
            ' has actually been loaded.
            LTipoTercero.Text = ""
            LCodTercero.Text = ""
            LNombreTercero.Text = ""
            LNTerceros.Text = ""

            LCentro.Text = ""
            LNombreCentro.Text = ""
            LNTerceros.Text = ""
            LNCentros.Text = ""


            ' Set as the last step, so it stays False if anything earlier in Load throws.
            _formCargado = True
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Result fields, written by PulsarAceptar just before the form closes with OK. A caller should
    ''' read them only when DialogResult is OK.
    ''' </summary>
    Public z_Tipo As String
    Public z_TipoNombre As String

    Public z_Tercero As String
    Public z_TerceroNombre As String

    Public z_Centro As String
    Public z_CentroNombre As String

    ''' <summary>
    ''' Returns False and keeps the form open when the type label is empty, or when the code or name
    ''' label is empty. The centre fields may be empty.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            ' The type comes from the label that LCodTercero_TextChanged fills from the database
            ' row, not from the CoTipo combo.
            Dim Tipo As String = LTipoTercero.Text
            If Tipo = "" Then
                SW.Util.DarMensaje("Tipo incorrecto")
                Return False
            End If

            Dim Tercero As String = LCodTercero.Text
            Dim TerceroNombre As String = LNombreTercero.Text
            If Tercero = "" OrElse TerceroNombre = "" Then
                SW.Util.DarMensaje("Tercero incorrecto")
                Return False
            End If


            Me.z_Tipo = Tipo
            Try
                ' The name is read from column 1 of the row selected in CoTipo. With no selected
                ' row the exception is swallowed and z_TipoNombre keeps its previous value, which
                ' is Nothing on first use.
                Me.z_TipoNombre = DorraLor.ClXtraEditors.SearchLookupEdit.FilaSeleccionada(CoTipo)(1).ToString
            Catch ex As Exception
            End Try

            Me.z_Tercero = Tercero
            Me.z_TerceroNombre = LNombreTercero.Text

            Me.z_Centro = LCentro.Text
            Me.z_CentroNombre = LNombreCentro.Text

            ' DialogResult is set before Close so that a ShowDialog caller receives OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Always closes with Cancel and leaves the result fields untouched.
    ''' </summary>
    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Copies the combo's selected value into TTipo. That fires TTipo_EditValueChanged, which
    ''' repositions the combo, keeping the two controls in step.
    ''' </summary>
    Private Sub CoTipo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoTipo.EditValueChanged
        Try
            TTipo.Text = DorraLor.ClXtraEditors.SearchLookupEdit.ValorSeleccionado(CoTipo)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TTipo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTipo.EditValueChanged
        Try

            ' An empty name means the code is unknown, and the combo is cleared. If EditValue is
            ' Nothing, ToString throws and the catch leaves the combo unchanged.
            Dim Tipo As String = TTipo.EditValue.ToString
            Dim Nombre As String = _ST.Core.Empresa.TiposTercero.DimeNombre(Tipo)

            If Nombre = "" Then
                CoTipo.EditValue = Nothing
            Else
                DorraLor.ClXtraEditors.SearchLookupEdit.Situar(CoTipo, Tipo)
                Select Case _tipoBasico
                    Case TiposBasicos.cliente
                    Case TiposBasicos.proveedor
                End Select
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub TTipo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTipo.TextChanged
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BBI_Aceptar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
        PulsarAceptar()
    End Sub
    Private Sub BBI_Cancelar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        PulsarCancelar()
    End Sub

    Private Sub LCodTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCodTercero.Click

    End Sub

    ''' <summary>
    ''' Every detail field starts empty. A blank code, the placeholder text or a missing row
    ''' therefore clears every box instead of leaving the previous third party's data.
    ''' </summary>
    Private Sub LCodTercero_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LCodTercero.TextChanged
        Try
            Dim Direccion As String = ""
            Dim Contacto As String = ""
            Dim ContactoTel As String = ""
            Dim ContactoMovil As String = ""
            Dim ContactoEmail As String = ""
            Dim AdminContacto As String = ""
            Dim AdminTel As String = ""
            Dim AdminMovil As String = ""
            Dim AdminEmail As String = ""
            Dim Telefono1 As String = ""
            Dim Telefono2 As String = ""
            Dim Email As String = ""
            Dim Web As String = ""


            ' The placeholder text "..Código.." is treated the same as an empty code.
            If LCodTercero.Text = "" OrElse LCodTercero.Text = "..Código.." Then
                '----------------------------------------------
                'Sin datos que buscar
                '----------------------------------------------
            Else

                Dim Sql As String
                Dim DrTercero As DataRow
                ' The code is quoted with PonComillas before being concatenated into the query.
                Sql = "SELECT * FROM TB_TERCEROS WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(LCodTercero.Text)
                DrTercero = _ST.Core.dbE.DimeDataRow(Sql)

                If DrTercero Is Nothing Then
                Else

                    Select Case _tipoBasico
                        Case TiposBasicos.cliente : LTipoTercero.Text = DrTercero("COD_TIPO_DEFECTO").ToString
                        Case TiposBasicos.proveedor : LTipoTercero.Text = DrTercero("COD_TIPO_P").ToString
                        Case TiposBasicos.todos : LTipoTercero.Text = If(DrTercero("COD_TIPO_DEFECTO").ToString <> "", DrTercero("COD_TIPO_DEFECTO").ToString, DrTercero("COD_TIPO_P").ToString)
                    End Select


                    ' Example: SIGLA "C/", DIRECCION "Mayor" and an empty NUMERO give "C/ Mayor"
                    ' after Trim. Escalera "B", Piso "2" and Letra "A" then extend it to "C/
                    ' Mayor, esc.B, 2A".
                    Direccion = (DrTercero("SIGLA").ToString & " " & DrTercero("DIRECCION").ToString & " " & DrTercero("NUMERO").ToString).Trim
                    Dim escalera As String = DrTercero("Escalera").ToString
                    If escalera <> "" Then Direccion &= ", esc." & escalera
                    Dim pisoLetra As String = DrTercero("Piso").ToString & DrTercero("Letra").ToString
                    If pisoLetra <> "" Then Direccion &= ", " & pisoLetra

                    ' Each further address part goes on its own line, separated by vbCrLf.
                    Dim PolidustrialComplementos As String = DrTercero("POL_INDUSTRIAL").ToString
                    If PolidustrialComplementos <> "" Then
                        Direccion &= vbCrLf & PolidustrialComplementos
                    End If
                    Dim CPostal As String = DrTercero("CDPOSTAL").ToString
                    Dim Poblacion As String = DrTercero("POBLACION").ToString
                    Dim Provincia As String = DrTercero("PROVINCIA").ToString
                    ' The province is dropped when it equals the town. CDPOSTAL "28001" with town
                    ' and province both "X" yields the single line "28001 X".
                    If Poblacion = Provincia Then Provincia = ""
                    Poblacion = (CPostal & " " & Poblacion).Trim
                    If Poblacion <> "" Then Direccion &= vbCrLf & Poblacion
                    If Provincia <> "" Then Direccion &= vbCrLf & Provincia
                    Dim Pais As String = DrTercero("Pais").ToString
                    ' The country line is omitted when it is ESPAÑA in any letter case.
                    If Pais.ToUpper = "ESPAÑA" Then Pais = ""
                    If Pais <> "" Then Direccion &= vbCrLf & Pais


                    Contacto = DrTercero("CONTACTO").ToString
                    ContactoTel = DrTercero("TFNO_CONTACTO").ToString
                    ContactoMovil = DrTercero("CONTACTO_MOVIL").ToString
                    ContactoEmail = DrTercero("CONTACTO_EMAIL").ToString
                    AdminContacto = DrTercero("ADMON_CONTACTO").ToString
                    AdminTel = DrTercero("ADMON_TEL").ToString
                    AdminMovil = DrTercero("ADMON_MOVIL").ToString
                    AdminEmail = DrTercero("ADMON_EMAIL").ToString
                    Email = DrTercero("EMAIL").ToString
                    Web = DrTercero("WWW").ToString
                    Telefono1 = DrTercero("TELEFONO1").ToString
                    Telefono2 = DrTercero("TELEFONO2").ToString

                End If

            End If

            ' The boxes are assigned after the branch, so every path, including the empty ones,
            ' writes all thirteen fields.
            TDireccion.Text = Direccion
            TContacto.Text = Contacto
            TContactoTel.Text = ContactoTel
            TContactoMovil.Text = ContactoMovil
            TContactoEmail.Text = ContactoEmail
            TContactoAdmin.Text = AdminContacto
            TContactoAdminTel.Text = AdminTel
            TContactoAdminMovil.Text = AdminMovil
            TContactoAdminEmail.Text = AdminEmail
            TEmail.Text = Email
            TTelefono1.Text = Telefono1
            TTelefono2.Text = Telefono2
            Twww.Text = Web

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The combo text must exactly match an enum member name. Otherwise Parse throws, and the
    ''' swallowed exception leaves the title, caption and type combo unchanged.
    ''' </summary>
    Private Sub CoTipoBasico_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoTipoBasico.SelectedIndexChanged
        Try

            _tipoBasico = CType([Enum].Parse(GetType(TiposBasicos), Me.CoTipoBasico.Text), TiposBasicos)

            Me.Text = "Búsqueda de " & _tipoBasico.ToString

            LLCodigo.Text = _tipoBasico.ToString.ToUpperInvariant


            ' Refills the type combo with the filter from CondicionTipoTercero. That filter
            ' depends on _tipoBasico, so this must run after the field is updated above.
            _ST.Core.Empresa.TiposTercero.WinRellenaCombo(CoTipo, CondicionTipoTercero, "{CampoNombre}", False, _tipoTercero, "", False)

        Catch ex As Exception
        End Try
    End Sub


    Private Function CondicionTipoTercero() As String
        Dim Condi As String
        If ChVerAnulados.Checked Then
            Condi = "0=0"
        Else
            Condi = "{OmitirAnulados}"
        End If

        Select Case _tipoBasico
            Case TiposBasicos.cliente : Condi &= " AND Tipo='C'"
            Case TiposBasicos.proveedor : Condi &= " AND Tipo='P'"
        End Select

        Return Condi
    End Function
    Private Sub TTipo_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TTipo.ButtonClick
        Try


            ' Uses the same CondicionTipoTercero filter as the combo fill, so the selection screen
            ' and the combo offer the same types.
            _ST.Core.Empresa.TiposTercero.WinPantallaSeleccionar(TTipo, "{Codigo},{Nombre}", "", False, CondicionTipoTercero, "{CampoCodigo}", False, Nothing, "")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hands the web text to the system shell with the "open" verb; an empty box does nothing.
    ''' </summary>
    Private Sub Twww_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Twww.Click
        Try

            If Twww.Text <> "" Then
                SW.Sistema.EjecutarArchivo(Twww.Text, "", "", ProcessWindowStyle.Normal, "open", 0)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' One handler serves three email boxes. The sender is cast to Control to read the text of
    ''' whichever box was clicked.
    ''' </summary>
    Private Sub TEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEmail.Click, TContactoEmail.Click,
        TContactoAdminEmail.Click
        Try
            Dim email As String = CType(sender, Control).Text

            If email <> "" Then
                _ST.Core.Utilidades.W_PantallaNuevoEMail(email)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TDireccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDireccion.Click
        MostrarMapa(TDireccion.Text)
    End Sub

    ''' <summary>
    ''' Builds a map query URL from the address and appends output=embed when embed is set. CRLF
    ''' pairs become "+", so "C/ Mayor" + vbCrLf + "28001 X" becomes "C/ Mayor+28001 X". The URL is
    ''' stored in TMapaURL and opened through W_www_Explorar; the embedded browser is only navigated
    ''' by Navegar. Returns True only for a non-empty address.
    ''' </summary>
    Private Function MostrarMapa(ByVal direccion As String, Optional ByVal embed As Boolean = False) As Boolean
        Try

            If direccion <> "" Then
                Dim URL As String = "http://maps.google.es/maps?q=" & direccion
                If embed Then
                    URL &= "&output=embed"
                End If
                TMapaURL.Text = URL.Replace(vbCrLf, "+")
                _ST.Core.Utilidades.W_www_Explorar(TMapaURL.Text)

                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BMapaImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMapaImprimir.Click
        Try
            WebBrowserMapa.ShowPrintPreviewDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BMapaActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BMapaActualizar.Click
        Navegar()
    End Sub


    Private Function Navegar() As Boolean
        Try
            Dim strURL As String = TMapaURL.Text
            If strURL <> "" Then
                If strURL.Length > 3 Then
                    If strURL.Substring(0, 3).ToUpper = "WWW" Then
                        strURL = "http://" & strURL
                    End If
                End If

                Dim MyURL As New System.Uri(strURL)

                WebBrowserMapa.Url = MyURL
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TMapaURL_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMapaURL.EditValueChanged

    End Sub


    Private Sub TMapaURL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TMapaURL.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Navegar()
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' _formActivado makes the Activated handler move focus to CoTercero only the first time, not
    ''' each time the user returns to the form.
    ''' </summary>
    Private _formActivado As Boolean
    Private _formCargado As Boolean


    Private Sub XF_Tercero_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If _formActivado = False Then
                _formActivado = True

                CoTercero.Focus()

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BVentaNuevoAlbaran_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVentaNuevoAlbaran.Click

        ' Passes the current code, centre and type labels to the new delivery-note screen; any of
        ' them may be empty if no third party was loaded.
        StrTrazabilidad.StrT.Doc.AlbV.PantallaNuevo(Me.ParentForm, LCodTercero.Text, LCentro.Text, LTipoTercero.Text)
    End Sub

    Private Sub BVentaNuevoPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVentaNuevoPedido.Click
        StrTrazabilidad.StrT.Doc.PedV.PantallaNuevo(Me.ParentForm, LCodTercero.Text, LCentro.Text, LTipoTercero.Text)
    End Sub

    Private Sub BVentaNuevaFactura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVentaNuevaFactura.Click

        ' The invoice screen receives the code and today's date formatted with "d", the short date
        ' pattern of the current culture.
        StrTrazabilidad.StrT.Doc.Fra.PantallaNueva(False, LCodTercero.Text, Format(Now, "d"), Me.ParentForm)
    End Sub

    Private Sub BVentaNuevaOferta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVentaNuevaOferta.Click

        ' The offer screen receives none of the loaded third party's values.
        StrTrazabilidad.StrT.Doc.Ofertas.PantallaNuevo(False, Me.ParentForm)
    End Sub

    Private Sub BCrmNuevaAccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCrmNuevaAccion.Click
        SW.Util.DarMensaje("No disponible")
    End Sub


    ''' <summary>
    ''' The member names double as the combo item texts, the window title word and the code caption.
    ''' Renaming a member changes what users see and what Enum.Parse accepts.
    ''' </summary>
    Public Enum TiposBasicos
        cliente
        proveedor
        todos
    End Enum


End Class
End Namespace
