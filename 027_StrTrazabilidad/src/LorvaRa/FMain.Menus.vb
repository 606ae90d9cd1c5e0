' Menu handlers for FMain, each opening a screen, tool or calculation. The two sign-in handlers
' close the open windows, reconnect to the system and then to a company. Only when both steps
' succeed do they refresh the status bar and rebuild the menus with GenerarMenus(True). The
' check-digit tools ask with InputBox, stop on empty input, and take an empty result from their
' routine as rejected input. Screens given MdiParent = Me open inside the main window; the rest
' are dialogs or windows of the called libraries.
Namespace LorvaRa

    ' The handlers of FMain's menu items: each opens
    ' what its name says, through the screens and calls that its neighbouring items use.
    Partial Public Class FMain

        ''' <summary>Signs in again (the sign-in window until a user and password are right), then the default company.</summary>
        Private Sub CambiarUsuarioMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarUsuarioMenuItem.Click
            Try
                ' An exception here ends the handler in the Catch, so no reconnection is tried.
                CerrarVentanasAbiertas()
                ' With AndAlso the company is connected only after the system sign-in succeeds.
                ' The sign-in is called with empty user and password, on the connection already in
                ' use.
                If _ST.ConectarSistema("", "", _ST.ConexionActual) AndAlso _ST.ConectarEmpresa() Then
                    RellenaDatosPie()
                    ' Passing True reapplies permissions and the masters' entries but skips
                    ' StrMenus.CargarMenus, whose menus were loaded into the strip at the first
                    ' load.
                    GenerarMenus(True)
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        ''' <summary>One of the .config's connection slots, signed in again, and a company of it.</summary>
        Private Sub SeleccionarBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarBaseDeDatosToolStripMenuItem.Click
            Try
                Dim n As Integer
                ' The slot is chosen first, into n, so cancelling returns before any window is
                ' closed.
                If Not _ST.SeleccionarConexion(n) Then Exit Sub
                CerrarVentanasAbiertas()
                ' Unlike the change of user, the company is asked for with "{SeleccionarEmpresa}"
                ' rather than taken as the default.
                If _ST.ConectarSistema("", "", n) AndAlso _ST.ConectarEmpresa("{SeleccionarEmpresa}") Then
                    RellenaDatosPie()
                    GenerarMenus(True)
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub ConexionPropiedadesMenuItem_Click(sender As Object, e As EventArgs) Handles ConexionPropiedadesMenuItem.Click
            Dim f As New FConfiguracionGeneralParametros
            ' Modal: the main window waits until the parameters dialog closes.
            f.ShowDialog()
        End Sub

        Private Sub ImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripMenuItem.Click
            SW.Impresora.Mostrar()
        End Sub

        Private Sub CalculoEanMenuItem_Click(sender As Object, e As EventArgs) Handles CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem.Click
            ' InputBox gives "" on Cancel, so Cancel and a blank entry both end at the next line
            ' after Trim.
            Dim Codigo As String = InputBox("Código EAN sin dígito de control:").Trim
            If Codigo = "" Then Exit Sub
            Dim Dc As String = SL.Datos.__CodigosBarras.__DigitoEan(Codigo)
            ' An empty result means __DigitoEan rejected the code; otherwise the message shows the
            ' digit appended to the typed code.
            If Dc = "" Then MsgBox("Código no válido: " & Codigo) Else MsgBox("Dígito de control: " & Dc & vbCrLf & "Código: " & Codigo & Dc)
        End Sub

        ''' <summary>The letter of a NIF (digits only) or the check character of a CIF.</summary>
        Private Sub CalculoNifMenuItem_Click(sender As Object, e As EventArgs) Handles CálculoDeLetraDeNIFToolStripMenuItem.Click
            Dim Nif As String = InputBox("NIF o CIF:").Trim
            If Nif = "" Then Exit Sub
            Dim Dc As String
            ' Text that IsNumeric accepts is converted with CLng for the NIF routine; anything
            ' else, such as a CIF with letters, goes to CIF_DimeDC. Both signal rejection with "".
            If IsNumeric(Nif) Then Dc = DimeDC_Nif(CLng(Nif)) Else Dc = CIF_DimeDC(Nif)
            If Dc = "" Then MsgBox("NIF/CIF no válido: " & Nif) Else MsgBox("Letra / dígito de control: " & Dc)
        End Sub

        Private Sub CalculoDcCuentaMenuItem_Click(sender As Object, e As EventArgs) Handles CalculoDeDCDeCuentasBancariasToolStripMenuItem.Click
            Dim Banco As String = InputBox("Entidad (4 dígitos):").Trim
            ' Only an empty Entidad cancels; a blank Oficina or Cuenta still reaches
            ' DimeDC_CuentaBancaria, whose "" result means the data were rejected.
            If Banco = "" Then Exit Sub
            Dim Sucursal As String = InputBox("Oficina (4 dígitos):").Trim
            Dim Cuenta As String = InputBox("Cuenta (hasta 10 dígitos):").Trim
            Dim Dc As String = DimeDC_CuentaBancaria(Banco, Sucursal, Cuenta)
            ' The account is shown in its written order: Entidad, Oficina, DC, Cuenta.
            If Dc = "" Then MsgBox("Datos no válidos") Else MsgBox("DC: " & Dc & vbCrLf & Banco & " " & Sucursal & " " & Dc & " " & Cuenta)
        End Sub

        Private Sub BasculasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BasculasToolStripMenuItem.Click
            ' These masters' screens all receive Me as their owner window.
            _ST.Core.Utilidades.Basculas.WinPantallaMaestro(Me)
        End Sub

        Private Sub EtiquetadorasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EtiquetadorasToolStripMenuItem.Click
            _ST.Core.Utilidades.Etiquetado.Etiquetadoras.WinPantallaMaestro(Me)
        End Sub

        Private Sub TiposDeBasculasMenuItem_Click(sender As Object, e As EventArgs) Handles TiposDeBásculasToolStripMenuItem.Click
            _ST.Core.Utilidades.Basculas.TiposBasculas.WinPantallaMaestro(Me)
        End Sub

        Private Sub TiposDeEtiquetadorasMenuItem_Click(sender As Object, e As EventArgs) Handles TiposDeEtiquetadorasToolStripMenuItem.Click
            _ST.Core.Utilidades.Etiquetado.TiposEtiquetadoras.WinPantallaMaestro(Me)
        End Sub

        ''' <summary>The report designer (DrameZa), a program of the application's folder as DalteTix is.</summary>
        Private Sub IniciarStrInformesMenuItem_Click(sender As Object, e As EventArgs) Handles IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem.Click
            ' Runs DrameZa.exe from the program's own folder with the "open" verb and a normal
            ' window.
            SW.Sistema.EjecutarArchivo(My.Application.Info.DirectoryPath & "\DrameZa.exe", "", "", ProcessWindowStyle.Normal, "open", 0)
        End Sub

        Private Sub IniciarStrGeneradorArchivosMenu_Click(sender As Object, e As EventArgs) Handles IniciarStrGeneradorArchivosMenu.Click
            _ST.Core.Herramientas.GeneradorArchivos.Mostrar(Me)
        End Sub

        Private Sub IniciarStrSincroMenu_Click(sender As Object, e As EventArgs) Handles IniciarStrSincroMenu.Click
            Dim F As New StrSincro.FMain
            ' The Tag "StrSincro" labels this MDI child, which opens inside the main window.
            F.Tag = "StrSincro"
            F.MdiParent = Me
            F.Show()
        End Sub

        Private Sub InsertarRegistrosPegandoMenuItem_Click(sender As Object, e As EventArgs) Handles InsertarRegistrosPegandoDesdeExcelToolStripMenuItem.Click
            _Sesion.Db.WPantalla_InsertarRegistrosPegando()
        End Sub

        Private Sub DefinicionDeTraspasosMenuItem_Click(sender As Object, e As EventArgs) Handles DefinicionDeTraspasosToolStripMenuItem.Click
            Dim F As New FTraspasos
            F.MdiParent = Me
            F.Show()
        End Sub

        Private Sub DefinicionExportacionArchivosTextoMenu_Click(sender As Object, e As EventArgs) Handles DefinicionExportacionArchivosTextoMenu.Click
            Dim F As New SW.FGrDatos
            ' A grid over every TB_ARCHIVOS_EXP row, ordered by CODIGO, on the session's database.
            F.MostrarLista(_Sesion.Db, "SELECT * FROM TB_ARCHIVOS_EXP ORDER BY CODIGO", "Definición de exportación a archivos de texto", False, True, True)
        End Sub

        Private Sub AsientosDesdeExcelMenuItem_Click(sender As Object, e As EventArgs) Handles AsientosDesdeExcelMenuItem.Click
            ClNexus.GenerarAsientosDesdeExcel()
        End Sub

        ''' <summary>The packing list of a sales order, asked for as the lists that hold one pass it.</summary>
        Private Sub AlbVPackingMenuItem_Click(sender As Object, e As EventArgs) Handles AlbVPackingMenuItem.Click
            Dim CodPedido As String = ""
            ' The packing list opens only when StrInputBox returns True, and it receives the
            ' CodPedido that StrInputBox was given.
            If SW.Util.StrInputBox("Código de pedido de venta", CodPedido) Then StrT.Doc.AlbV.MostrarPackingList(Me, CodPedido)
        End Sub

        ''' <summary>The internal messages of the user (the panel's "Ver mensaje").</summary>
        Private Sub BMensajeVer_Click(sender As Object, e As EventArgs) Handles BMensajeVer.Click
            Dim F As New FMensajes
            F.MdiParent = Me
            F.Show()
        End Sub

    End Class

End Namespace
