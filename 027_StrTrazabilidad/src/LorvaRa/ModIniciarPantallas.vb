' Opens the application's windows: each function creates a new form and either shows it modally or
' attaches it as an MDI child of the given parent. When the parent is Nothing, several functions
' fall back to ShowDialog, which blocks the caller until the window closes. Any exception is
' caught and passed to SW.Util.MostrarError, so callers never receive it. Only
' IniciarEscandallosTeoricos, IniciarPartidas and IniciarTareas return True on success; every
' other path returns the Boolean default, False.
Imports NorsaNia

Namespace LorvaRa
Module ModIniciarPantallas
  Public Function IniciarTemporizador(ByVal VentanaPadre As Form, ByVal FinalizarAlCerrar As Boolean) As Boolean

    Try

      Dim frmVen As New FTemporizador
      frmVen.FinalizarAlCerrar = FinalizarAlCerrar

      ' With FinalizarAlCerrar set, the parent is hidden and the window is shown modally.
      ' Otherwise it becomes a non-modal MDI child, or a parentless window if VentanaPadre is
      ' Nothing.
      If FinalizarAlCerrar Then
        '----------------------------------------------------------------------------
        'Ocultamos la ventana padre, de tal forma que cunado finalicemos no nos salga 
        '   cogiendo el foco la ventana padre esta. De tal forma que salga directamente
        '   la ppal.
        '----------------------------------------------------------------------------
        If VentanaPadre IsNot Nothing Then VentanaPadre.Visible = False
        '----------------------------------------------------------------------------
        frmVen.Visible = False
        frmVen.WindowState = FormWindowState.Normal
        ' Blocks until FTemporizador closes, so the parent stays hidden for that whole time.
        frmVen.ShowDialog()
      Else
        If VentanaPadre IsNot Nothing Then frmVen.MdiParent = VentanaPadre
        frmVen.Show()
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Public Function IniciarPocketPc(ByVal VentanaPadre As Form, Optional ByVal FinalizarAlCerrar As Boolean = False) As Boolean

    Try
      Dim frmVen As New FPocketPc
      frmVen.FinalizarAlCerrar = FinalizarAlCerrar

      Dim sFormKey As String = "PocketPC"

      If VentanaPadre Is Nothing Then
        ' Without a parent, the form is shown modally and no duplicate check is made.
        frmVen.ShowDialog()

      Else


        ' The key is stored in Tag and also passed to EstaCargado, so both calls use the same
        ' identifier for the form.
        frmVen.Tag = sFormKey
        ' The new form is attached and shown only when EstaCargado returns False for this key;
        ' otherwise the new instance is never displayed.
        If Not SW.Form.MDI.EstaCargado(VentanaPadre, sFormKey, True) Then

          frmVen.MdiParent = VentanaPadre
          frmVen.Show()

        End If
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Public Function IniciarAlmacenKJOrder(ByVal VentanaPadre As Form, Optional ByVal FinalizarAlCerrar As Boolean = False) As Boolean

    Try

      Dim frmVen As New FAlmacenKJOrders

      frmVen.MdiParent = VentanaPadre
      frmVen.Show()


    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Public Function IniciarNuevoPedidoBarquetas(ByVal VentanaPadre As Form, Optional ByVal FinalizarAlCerrar As Boolean = False) As Boolean

    Try

      Dim frmVen As New FPedidoBarquetas

      frmVen.MdiParent = VentanaPadre
      frmVen.Show()


    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Public Function IniciarEscandallosTeoricos(ByVal VentanaPadre As Form) As Boolean

    Try

      Dim Ventana As New FEscandalloTeorico

      Ventana.MdiParent = VentanaPadre
      Ventana.WindowState = FormWindowState.Maximized
      Ventana.Show()

      ' Reached only if Show did not throw; after a caught exception the function returns False.
      Return True

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    End Try

  End Function

  Public Function IniciarPartidas(ByVal VentanaPadre As Form) As Boolean

    Try

      Dim Ventana As New FPartidas

      Ventana.WindowState = FormWindowState.Maximized
      ' Without a parent, the maximized window is shown modally and the call returns only after it
      ' closes.
      If VentanaPadre Is Nothing Then
        Ventana.ShowDialog()

      Else
        Ventana.MdiParent = VentanaPadre
        Ventana.Show()
      End If


      Return True

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    End Try

  End Function
  Public Function IniciarTareas(ByVal VentanaPadre As Form) As Boolean

    Try

      Dim Ventana As New FTareas

      Ventana.WindowState = FormWindowState.Maximized
      ' The same parent/no-parent choice as IniciarPartidas, applied to FTareas.
      If VentanaPadre Is Nothing Then
        Ventana.ShowDialog()

      Else
        Ventana.MdiParent = VentanaPadre
        Ventana.Show()
      End If


      Return True

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    End Try

  End Function


End Module
End Namespace
