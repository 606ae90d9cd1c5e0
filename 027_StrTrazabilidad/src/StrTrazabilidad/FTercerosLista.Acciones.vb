' Event handlers for a form that lists third parties, their centres and their contacts on three
' tabs of TabC. Most handlers branch on TabC.SelectedIndex against Tabs and act on that tab's
' selection or current row. They hand the work to StrT.Datos or _ST.Core.Empresa, then call
' RellenaLV so the grid shows the change, and report exceptions through Util.MostrarError. One
' handler reads a fixed-width text file, gathers each record's fields and saves them through
' GrabarClienteDebMas06, writing progress to an FListaMensajes window. Another loops over the
' selected third parties, exports each one and shows counts of successes and failures.
Imports DorraLor
Imports DrameZa.ControlImpresion
Imports NorsaNia
Imports CalriRia.__Core
Imports SW

Namespace StrTrazabilidad
Partial Friend Class FTercerosLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the AGENTE column on every selected row of the active tab through
    ''' StrT.Datos.CambiarSeleccion. The key-column list tells that call how to find each row: third
    ''' parties by COD_TERCERO, centres by the composite COD_TERCERO, COD_CENTRO and COD_TIPO. The
    ''' contacts tab has no branch that updates, so it only shows a message.
    ''' </summary>
    Private Sub SelCambiarAgenteMenu_Click(sender As Object, e As EventArgs) Handles SelCambiarAgenteMenu.Click
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    StrT.Datos.CambiarSeleccion( _
                       SeleccionTerceros(), _
                       _ST.Core.Empresa.TablaTerceros, _
                       "AGENTE", "Agente", True, "", "", _
                       "COD_TERCERO", LInfo)

                Case Tabs.Centros
                    StrT.Datos.CambiarSeleccion( _
                      SeleccionCentros(), _
                      _ST.Core.Empresa.TablaCentros, _
                      "AGENTE", "Agente", True, "", "", _
                      "COD_TERCERO,COD_CENTRO,COD_TIPO", LInfo)

                Case Tabs.Contactos
                    MsgBox("Seleccione antes los terceros o centros")
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same bulk change as the agent handler, applied to the RUTA column, with the same per-tab
    ''' tables and key columns.
    ''' </summary>
    Private Sub SelCambiarRutaMenu_Click(sender As Object, e As EventArgs) Handles SelCambiarRutaMenu.Click
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    StrT.Datos.CambiarSeleccion( _
                      SeleccionTerceros(), _
                      _ST.Core.Empresa.TablaTerceros, _
                      "RUTA", "Ruta", True, "", "", _
                      "COD_TERCERO", LInfo)

                Case Tabs.Centros
                    StrT.Datos.CambiarSeleccion( _
                      SeleccionCentros(), _
                      _ST.Core.Empresa.TablaCentros, _
                      "Ruta", "", True, "", "", _
                      "COD_TERCERO,COD_CENTRO,COD_TIPO", LInfo)

                Case Tabs.Contactos
                    MsgBox("Seleccione antes los terceros o centros")
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user type any column name and bulk-set it on the selection. An empty answer,
    ''' including a cancelled InputBox, ends the handler before anything is touched. The name goes
    ''' to CambiarSeleccion as typed, with an empty label.
    ''' </summary>
    Private Sub SelCambiarOtroCampoMenu_Click(sender As Object, e As EventArgs) Handles SelCambiarOtroCampoMenu.Click
        Try
            Dim Campo As String = InputBox("Campo:")
            If Campo = "" Then Exit Sub

            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    StrT.Datos.CambiarSeleccion( _
                       SeleccionTerceros(), _
                       _ST.Core.Empresa.TablaTerceros, _
                       Campo, "", True, "", "", _
                       "COD_TERCERO", LInfo)

                Case Tabs.Centros
                    StrT.Datos.CambiarSeleccion( _
                      SeleccionCentros(), _
                      _ST.Core.Empresa.TablaCentros, _
                      Campo, "", True, "", "", _
                      "COD_TERCERO,COD_CENTRO,COD_TIPO", LInfo)

                Case Tabs.Contactos
                    MsgBox("Seleccione antes los terceros o centros")
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The three locals start empty and are handed to TerceroActual. The code it returns selects
    ''' whose payment addresses are shown.
    ''' </summary>
    Private Sub ActualDomiciliosPagoMenu_Click(Sender As Object, e As EventArgs) Handles ActualDomiciliosPagoMenu.Click
        Dim Terce As String = ""
        Dim Centro As String = ""
        Dim Cont As String = ""
        StrT.Datos.Terceros.MostrarDomiciliosPago(TerceroActual(Terce, Centro, Cont))
    End Sub

    ''' <summary>
    ''' Creates a record of the kind shown on the active tab and reloads the grid afterwards.
    ''' </summary>
    Private Sub TSBNuevo_Click(sender As Object, e As EventArgs) Handles TSBNuevo.Click
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    'Nuevo tercero:
                    Dim TT As String = ""
                    ' CoTipoCorto picks the type code passed to the new-record screen: index 1
                    ' gives "P", index 2 gives "C", and any other index leaves it empty. The list
                    ' is reloaded only when PantallaNuevo returns True.
                    Select Case CoTipoCorto.SelectedIndex
                        Case 1 : TT = "P"
                        Case 2 : TT = "C"
                    End Select
                    If StrT.Datos.Terceros.PantallaNuevo(TT, "", "") Then RellenaLV()
                Case Tabs.Centros
                    'Nuevo centro
                    Dim Terc As String = ""
                    Dim Campo As String = ""
                    Dim Centro As String = ""
                    ' The new centre is attached to the code of the current third party. The grid
                    ' is reloaded whatever the screen's result.
                    Dim Cod As String = TerceroActual(Terc, Campo, Centro)
                    StrT.Datos.Terceros.Centros.PantallaNuevo(Cod, "", "")
                    RellenaLV()
                Case Tabs.Contactos
                    Dim Contacto As String = ""
                    Dim Terc As String = ""
                    Dim Centro As String = ""
                    StrT.Datos.Terceros.Contactos.Nuevo(TerceroActual(Contacto, Terc, Centro))
                    RellenaLV()
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try


    End Sub

    ''' <summary>
    ''' Opens the edit screen that matches the active tab. Each Editar…Actual routine finds its own
    ''' current row.
    ''' </summary>
    Private Sub TSBEditar_Click(sender As Object, e As EventArgs) Handles TSBEditar.Click
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    'Edita el tercero seleccionado:
                    EditarTerceroActual()
                Case Tabs.Centros
                    'Edita el centro seleccionado
                    EditarCentroActual()
                Case Tabs.Contactos
                    'Edita el contacto seleccionado
                    EditarContactoActual()
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' The current row is read once, before the tab is checked, so every branch below uses the same
    ''' Tercero, Tipo, Centro and Contacto values. Those start empty, and the checks below pass only
    ''' if TerceroActual has set them.
    ''' </summary>
    Private Sub TSBBorrar_Click(sender As Object, e As EventArgs) Handles TSBBorrar.Click
        Try

            Dim Centro As String = ""
            Dim Tipo As String = ""
            Dim Contacto As String = ""
            Dim Tercero As String = ""

            Tercero = TerceroActual(Tipo, Centro, Contacto)

            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    'Borra el tercero seleccionado:
                    If StrT.Datos.Terceros.Borrar(Tercero, True) Then
                        MsgBox(Tercero & " BORRADO")
                        RellenaLV()
                    End If
                Case Tabs.Centros
                    'Borra el centro seleccionado
                    If Centro <> "" And Tercero <> "" And Tipo <> "" Then

                        If StrT.Datos.Terceros.Centros.Borrar(Tercero, Centro, Tipo, True) Then
                            Util.DarMensaje("OK")
                            RellenaLV()
                        End If

                    Else
                        MsgBox("SELECCIONE CENTRO A BORRAR")
                    End If
                Case Tabs.Contactos
                    'Borra el contacto seleccionado
                    If Contacto <> "" Then
                        If StrT.Datos.Terceros.Contactos.Borrar(Tercero, Tipo, Centro, Contacto, True) Then
                            Util.DarMensaje("BORRADO")
                            RellenaLV()
                        End If
                    Else
                        MsgBox("SELECCIONE EL CONTACTO A BORRAR")
                    End If
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSBLista_ButtonClick(sender As Object, e As EventArgs) Handles TSBLista.ButtonClick
        RellenaLV()
    End Sub

    ''' <summary>
    ''' Handles two menu items. Copiar(False, False) copies the whole grid of the active tab, while
    ''' the next handler passes True to copy only the selected rows.
    ''' </summary>
    Private Sub CopiarListaToolStripMenu_Click(sender As Object, e As EventArgs) Handles CopiarListaToolStripMenuItem.Click, CopiarListaToolStripMenu.Click
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    _StrGridTerceros.Copiar(False, False)
                Case Tabs.Centros
                    _StrGridCentros.Copiar(False, False)
                Case Tabs.Contactos
                    _StrGridContactos.Copiar(False, False)
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CopiarSelecciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarSelecciónToolStripMenuItem.Click
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    _StrGridTerceros.Copiar(True, False)
                Case Tabs.Centros
                    _StrGridCentros.Copiar(True, False)
                Case Tabs.Contactos
                    _StrGridContactos.Copiar(True, False)
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by a menu item and a toolbar button. The button caption decides the action:
    ''' "Bloquear" blocks the current third party, and any other caption unblocks it. If there is no
    ''' current third party, nothing happens. The list is reloaded afterwards, so the grid shows the
    ''' new block state.
    ''' </summary>
    Private Sub TSBBloquear_Click(sender As Object, e As EventArgs) Handles ActualBloquearMenu.Click, TSBBloquear.Click
        Try
            Dim Tercero As String = ""
            Dim Centro As String = ""
            Dim Contacto As String = ""

            If TerceroActual(Tercero, Centro, Contacto) = "" Then Exit Sub

            If TSBBloquear.Text = "Bloquear" Then
                _ST.Core.Empresa.Terceros.BloquearTercero(TerceroActual("", "", ""), "")
            Else
                _ST.Core.Empresa.Terceros.DesbloquearTercero(TerceroActual("", "", ""))
            End If
            RellenaLV()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub CerrarMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing either filter combo reloads the list right away.
    ''' </summary>
    Private Sub CoSituacion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSituacion.SelectedIndexChanged
        RellenaLV()
    End Sub

    Private Sub CoBloqueo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoBloqueo.SelectedIndexChanged
        RellenaLV()
    End Sub

    ''' <summary>
    ''' Shows only the controls and report menu that belong to the new tab. Blocking applies to
    ''' third parties alone, and the centre box and label appear on the centres and contacts tabs.
    ''' RellenaLV runs after the visibility changes, so the grid is refilled for the tab now shown.
    ''' </summary>
    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    TSBBloquear.Visible = True
                    CoListaTerceros.Visible = True
                    CoListaCentros.Visible = False
                    CoListaContactos.Visible = False

                    InformesTercerosMenuItem.Visible = True
                    InformesCentrosMenuItem.Visible = False
                    InformesContactosMenuItem.Visible = False

                    TCentro.Visible = False
                    LCentro.Visible = False

                Case Tabs.Centros
                    TSBBloquear.Visible = False
                    CoListaTerceros.Visible = False
                    CoListaCentros.Visible = True
                    CoListaContactos.Visible = False
                    InformesTercerosMenuItem.Visible = False
                    InformesCentrosMenuItem.Visible = True
                    InformesContactosMenuItem.Visible = False

                    TCentro.Visible = True
                    LCentro.Visible = True

                Case Tabs.Contactos
                    TSBBloquear.Visible = False
                    CoListaTerceros.Visible = False
                    CoListaCentros.Visible = False
                    CoListaContactos.Visible = True
                    InformesTercerosMenuItem.Visible = False
                    InformesCentrosMenuItem.Visible = False
                    InformesContactosMenuItem.Visible = True

                    TCentro.Visible = True
                    LCentro.Visible = True
            End Select
            RellenaLV()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current third party's row into the same table under a new code. The copy goes
    ''' ahead only when a current third party exists, the user gives a non-empty code, and
    ''' DimeNombre returns an empty name for that code.
    ''' </summary>
    Private Sub Clonar_Click(sender As Object, e As EventArgs) Handles Clonar.Click
        Try
            Dim Terce, Centro, Contacto As String
            Terce = ""
            Centro = ""
            Contacto = ""
            Dim Tercero As String = TerceroActual(Terce, Centro, Contacto)

            If Tercero <> "" Then

                Dim NuevoTercero As String = InputBox("Nuevo código:")
                If NuevoTercero <> "" Then
                    If _ST.Core.Empresa.Terceros.DimeNombre(NuevoTercero) = "" Then
                        ' The source row is found by COD_TERCERO, with the code quoted by
                        ' PonComillas. The replacement argument pairs a column name and its new
                        ' value separated by a tab, so only the key differs in the copy.
                        _Sesion.Db.ClonarRegistros(_ST.Core.Empresa.TablaTerceros, _ST.Core.Empresa.TablaTerceros, "COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(Tercero), "COD_TERCERO" & vbTab & NuevoTercero, "")
                        RellenaLV()
                    Else
                        MsgBox("Ya existe el tercero " & NuevoTercero)
                    End If
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GridListaContactos_DoubleClick(sender As Object, e As EventArgs) Handles GridListaContactos.DoubleClick
        EditarContactoActual()
    End Sub

    ''' <summary>
    ''' Prints the report chosen in SeleccionaInformeDX once for each selected third party. An empty
    ''' Formato ends the handler without printing, and so does an empty selection.
    ''' </summary>
    Private Sub FichasDeTerceroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FichasDeTerceroToolStripMenuItem.Click
        Try
            Select Case TabC.SelectedIndex
                Case Tabs.Terceros
                    Dim CI As ConfiguracionImpresion = _ST.Core.Utilidades.Informes.SeleccionaInformeDX("TE")
                    If CI.Formato = "" Then Exit Sub

                    Dim Lista As System.Data.DataTable = _StrGridTerceros.Seleccion()
                    If Lista Is Nothing OrElse Lista.Rows.Count = 0 Then MsgBox("Seleccione los terceros") : Exit Sub
                    For Each R As System.Data.DataRow In Lista.Rows
                        ' Column 0 of the selection table holds the third-party code. Rows whose
                        ' code is empty are skipped.
                        Dim TTerce As String = R.Item(0).ToString
                        If TTerce <> "" Then StrT.Datos.Terceros.ImprimirInforme(CI, TTerce)
                    Next

                Case Tabs.Centros
                    MsgBox("Seleccione en la lista de terceros")

                Case Tabs.Contactos
                    MsgBox("Seleccione en la lista de terceros")
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reads a record file line by line and gathers one record's fields across several segment
    ''' lines. A header line starts a record, and the next header or the end of the file saves it.
    ''' The messages window collects one line per saved record and is shown modally when parsing
    ''' ends.
    ''' </summary>
    Private Sub ImportarClientesSAPdebmas06ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarClientesSAPdebmas06ToolStripMenuItem.Click
        Try
            Dim Archivo As String = Util.FormAbrirArchivo("Archivo de clientes", "*.txt", "*.TXT|*.txt", False)
            If Archivo = "" Then Exit Sub

            ' A path that does not exist ends the handler silently, with no message.
            If Not IO.File.Exists(Archivo) Then Exit Sub

            Using F As New FListaMensajes
            F.NuevaLinea(Format(Now, "G") & " Importando " & Archivo)
            ' The file is decoded as UTF-8.
            Dim TextoDoc As String = IO.File.ReadAllText(Archivo, System.Text.Encoding.UTF8)
            ' Line ends are made uniform first, so the split on vbLf works for files with either
            ' style of line ending.
            TextoDoc = TextoDoc.Replace(vbCrLf, vbLf)
            Dim Lineas() As String = TextoDoc.Split(vbLf)
            ' HayTercero marks that a header was seen and the fields below belong to a record that
            ' is not yet saved.
            Dim HayTercero As Boolean = False
            Dim CodTercero As String = ""
            Dim Nombre As String = ""
            Dim Cif As String = ""
            Dim Ean As String = ""
            Dim Direccion As String = ""
            Dim Pais As String = ""
            Dim Provincia As String = ""
            Dim Poblacion As String = ""
            Dim Telefono As String = ""
            Dim CdPostal As String = ""
            Dim OtroCodigo As String = ""

            For Each Linea As String In Lineas
                ' Lines of 20 characters or fewer are skipped. The E2KNA1M005 branch reads up to
                ' column 750, so a shorter segment line is padded with blanks to that length.
                If Linea.Length > 20 Then
                    ' The first 10 characters name the segment, padded with blanks. That is why
                    ' the shorter names in the cases below carry trailing spaces.
                    Select Case Linea.Substring(0, 10)
                        Case "EDI_DC40  "

                            'comprobar si hay que grabar
                            If HayTercero Then
                                GrabarClienteDebMas06(CodTercero, Nombre, Cif, Ean, Direccion, CdPostal, Poblacion, Provincia, Pais, Telefono, OtroCodigo, F)
                                HayTercero = False
                            End If

                            'Header
                            If Linea.Substring(39, 30).Trim = "DEBMAS06" Then
                                HayTercero = True
                                CodTercero = ""
                                Nombre = ""
                                Ean = ""
                                Pais = ""
                                Provincia = ""
                                Poblacion = ""
                                Telefono = ""
                                Direccion = ""
                                CdPostal = ""
                                Cif = ""
                                OtroCodigo = ""
                            End If

                        Case "E2KNA1M005"
                            'Datos principales del cliente
                            Linea = Linea.PadRight(750)
                            Ean = Linea.Substring(37, 12).Trim
                            CodTercero = Linea.Substring(66, 10).Trim
                            Pais = Linea.Substring(216, 4).Trim
                            Nombre = Linea.Substring(242, 50).Trim
                            Cif = Linea.Substring(730, 20).Trim
                            Poblacion = Linea.Substring(384, 30).Trim
                            CdPostal = Linea.Substring(474, 8).Trim
                            Provincia = Linea.Substring(474, 2).Trim
                            Direccion = Linea.Substring(540, 50).Trim
                            Telefono = Linea.Substring(590, 15).Trim
                            OtroCodigo = Linea.Substring(653, 18).Trim

                        ' These segment names are recognised but their contents are not read.
                        Case "E2KNA11002"
                            'Observaciones

                        Case "E2KNVVM006"
                            'Ventas?

                        Case "E2KNVPM002"
                            'Ventas?

                        Case "E2KNVIM   "
                            'Ventas?
                        Case "E2KNB1M006"
                            'Cuenta balance
                        Case "E2KNVKM   "

                        Case "E2KNKKM001"

                    End Select
                End If
            Next
            ' The last record has no header after it, so it is saved here once the loop ends.
            If HayTercero Then
                GrabarClienteDebMas06(CodTercero, Nombre, Cif, Ean, Direccion, CdPostal, Poblacion, Provincia, Pais, Telefono, OtroCodigo, F)
            End If
            F.ShowDialog()
            End Using
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Inserts or updates one third party from the imported fields and writes " - OK - " or " * KO
    ''' * " with the stored code to FF. Nothing is written to the database when the code or the name
    ''' is empty. Every value is quoted with PonComillas before it goes into the parallel Campos and
    ''' Valores arrays.
    ''' </summary>
    Private Function _
        GrabarClienteDebMas06( _
            CodigoSap As String, _
            Nombre As String, _
            Cif As String, _
            Ean As String, _
            Direccion As String, _
            CdPostal As String, _
            Poblacion As String, _
            Provincia As String, _
            Pais As String, _
            Telefono As String, _
            OtroCodigo As String, _
            FF As FListaMensajes) As Boolean
        Try
            If CodigoSap <> "" And Nombre <> "" Then
                ' Elements 1 to 11 are filled here. Element 0 stays Nothing unless the update path
                ' below sets it to NOMBRE, because the insert path passes the name as a separate
                ' argument.
                Dim Campos(11) As String
                Dim Valores(11) As String

                Campos(1) = "EAN"
                Valores(1) = _Sesion.Db.SQL.PonComillas(Ean)
                Campos(2) = "DIRECCION"
                Valores(2) = _Sesion.Db.SQL.PonComillas(Direccion)
                Campos(3) = "CDPOSTAL"
                Valores(3) = _Sesion.Db.SQL.PonComillas(CdPostal)
                Campos(4) = "POBLACION"
                Valores(4) = _Sesion.Db.SQL.PonComillas(Poblacion)
                Campos(5) = "COD_PROVINCIA"
                Valores(5) = _Sesion.Db.SQL.PonComillas(Provincia)
                Campos(6) = "COD_PAIS"
                Valores(6) = _Sesion.Db.SQL.PonComillas(Pais)
                Campos(7) = "TELEFONO1"
                Valores(7) = _Sesion.Db.SQL.PonComillas(Telefono)
                Campos(8) = "OTRO_NOMBRE"
                Valores(8) = _Sesion.Db.SQL.PonComillas(OtroCodigo)
                ' COD_TIPO_DEFECTO and SERIE_IVA are given fixed values for every imported record.
                Campos(9) = "COD_TIPO_DEFECTO"
                Valores(9) = _Sesion.Db.SQL.PonComillas("TL")
                Campos(10) = "SERIE_IVA"
                Valores(10) = _Sesion.Db.SQL.PonComillas("R1")
                Campos(11) = "NIF"
                Valores(11) = _Sesion.Db.SQL.PonComillas(Cif)



                ' The stored code is "S" followed by at most the last 10 characters. For example,
                ' "12345" becomes "S12345", and the 12-character "000012345678" keeps "0012345678"
                ' and becomes "S0012345678".
                If Not CodigoSap.Length > 10 Then
                    CodigoSap = "S" & CodigoSap
                Else
                    CodigoSap = "S" & CodigoSap.Substring(CodigoSap.Length - 10)

                End If

                Dim GrabadoOk As Boolean
                ' An existing code is updated with the name included. A new one is created through
                ' GrabarNuevo.
                If StrT.Datos.Terceros.Existe(CodigoSap) Then
                    If Nombre <> "" Then
                        Campos(0) = "NOMBRE"
                        Valores(0) = _Sesion.Db.SQL.PonComillas(Nombre)
                    End If
                    GrabadoOk = StrT.Datos.Terceros.Actualizar(CodigoSap, Campos, Valores)
                Else
                    GrabadoOk = StrT.Datos.Terceros.GrabarNuevo(CodigoSap, Nombre, Campos, Valores)
                End If
                If GrabadoOk Then
                    FF.NuevaLinea(" - OK - " & CodigoSap)

                Else
                    FF.NuevaLinea(" * KO * " & CodigoSap)

                End If
            Else
                FF.NuevaLinea("No se ha indicado el código SAP o el nombre")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub TiposTerceroMenuItem_Click(sender As Object, e As EventArgs) Handles TiposTerceroMenuItem.Click, TiposBasicosDeTercerosMenuItem.Click
        Try

            _ST.Core.Empresa.TiposTercero.WinPantallaMaestro(Me.ParentForm, "")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Works only on the third-parties tab, and a type must be chosen in CoTipoCorto: index 1
    ''' exports as client and index 2 as not-client. Each selected row's column 0 code is exported
    ''' on its own, and a False result counts as a failure. The loop keeps going after a failure,
    ''' and the totals are written to the messages window before it is shown.
    ''' </summary>
    Private Sub ExportarAA3ERPMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarAA3ERPMenuItem.Click
        Try
            If TabC.SelectedIndex <> Tabs.Terceros Then MsgBox("Seleccione en la lista de terceros") : Exit Sub
            Dim EsClie As Boolean
            Select Case CoTipoCorto.SelectedIndex
                Case 0 : MsgBox("Seleccione el tipo de tercero") : Exit Sub
                Case 1 : EsClie = True
                Case 2 : EsClie = False
            End Select

            Dim F As New FListaMensajes
            Dim Ok As Integer = 0
            Dim Err As Integer = 0

            For Each R As System.Data.DataRow In SeleccionTerceros().Rows
                If ClNexus.ExportarTercero("", R(0).ToString, EsClie, F, LInfo, "") Then Ok += 1 Else Err += 1
            Next

            F.NuevaLinea(Ok & " exportados")
            If Err > 0 Then F.NuevaLinea(Err & " FALLOS ***** ")
            F.ShowDialog()

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
