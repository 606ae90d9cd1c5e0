' Edits a single company record. On load, the form sets up the F12 selection events on three
' fields, fills the operation-type and VAT-type combos for purchases and sales, and attaches
' enter/change handlers to the input controls. It then loads the company's row from T_Empresas and
' binds it through _FormDatos. Non-administrators lose the connection tab, and without the
' company-access permission the save and data toolbar buttons are disabled. F3 and the save button
' both go through PulsarGrabar, while Escape and the cancel button go through PulsarCancelar.
Option Explicit On
Option Strict On

Namespace StrTrazabilidad
Partial Public Class FEmpresa
    Inherits System.Windows.Forms.Form

  Private Sub FEmpresa_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    'Provocada justo antes de KeyPress cuando se pulsa una tecla.

    Try
      'Los KeyDown se producen antes que los KeyPress, 
      'ya que los KeyDown se provocan cuando se pulsan teclas no carácter

      Select Case e.KeyCode

        Case Keys.F3

          ' F3 follows the save button's state, so the shortcut cannot save when the button is
          ' hidden or disabled by the permission check in Load.
          If TSB_Grabar.Enabled And TSB_Grabar.Visible Then
            PulsarGrabar()
          End If

        Case Keys.Escape
          PulsarCancelar()

      End Select

    Catch ex As Exception

    End Try

  End Sub

  Private Sub FEmpresa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TImagenFondo)
      SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFechaMinima)
      SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFechaMaxima)

      _ST.Core.Sistema.TiposOperacion.WinRellenaCombo(Me.CoTipoOperacionCompra, True, True)
      _ST.Core.Sistema.TiposOperacion.WinRellenaCombo(Me.CoTipoOperacionVenta, False, True)

      _ST.Core.Sistema.TiposIva.WinRellenaCombo(Me.CoTipoIvaCompras, True, "{OmitirAnulados}", "{CampoNombre}", False, False, "", True, "")
      _ST.Core.Sistema.TiposIva.WinRellenaCombo(Me.CoTipoIvaVentas, True, "{OmitirAnulados}", "{CampoNombre}", False, False, "", True, "")

      ' Handlers are attached before RellenarDatos fills the fields. This means the change events
      ' fire during the fill while _Rellenando is True.
      AsignarEventos(Me)

      RellenarDatos()

      ' Only administrators keep the connection tab. Non-administrators are also checked for the
      ' company-access permission.
      If _ST.Core.Sistema.EsAdministrador(True, "") = False Then
        TabC.TabPages.Remove(TabConexion)

        'Acceso a Empresa
        If _ST.Core.Permisos.TienePermisos("ADM_ACCESO_EMPRESA", False) = False Then

          Me.TSB_Grabar.Enabled = False
          Me.TSB_Datos.Enabled = False

        End If
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    End Try

  End Sub

#Region "Asignar Eventos a Campos"

  Private Function AsignarEventos(Contenedor As Windows.Forms.Control) As Boolean

    Try

      ' Controls that are not text boxes, check boxes or combos are searched recursively, which
      ' reaches fields inside panels and tab pages. Matched controls skip the recursion through
      ' Continue For.
      For Each C As Windows.Forms.Control In Contenedor.Controls

        If TypeOf C Is Windows.Forms.TextBox Then

          With DirectCast(C, Windows.Forms.TextBox)

            AddHandler .KeyPress, AddressOf TDato_KeyPress

            AddHandler .Enter, AddressOf TDato_Enter

            AddHandler .TextChanged, AddressOf TDato_TextChanged

            Continue For

          End With

        ElseIf TypeOf C Is Windows.Forms.CheckBox Then

          With DirectCast(C, Windows.Forms.CheckBox)

            AddHandler .CheckedChanged, AddressOf ChDatos_CheckStateChanged

            AddHandler .Enter, AddressOf ChDatos_Enter

            Continue For

          End With
        ElseIf TypeOf C Is Windows.Forms.ComboBox Then

          With DirectCast(C, Windows.Forms.ComboBox)

            AddHandler .SelectedIndexChanged, AddressOf Combo_SelectedIndexChanged

            AddHandler .TextChanged, AddressOf CoDato_TextChanged

            AddHandler .Enter, AddressOf CoDato_Enter

            Continue For

          End With

        End If

        AsignarEventos(C)

      Next

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    End Try

  End Function

#End Region

#Region "Leer/Rellenar Ficha"

  Private Function RellenarDatos() As Boolean

    Try
      _Rellenando = True

      ' With no company given, the form closes, yet the function still returns True.
      If z_Empresa = "" Then
        MsgBox("No se ha indicado la empresa")
        Me.Close()
      Else

        Dim S As String
        ' The company code is quoted by PonComillas before being concatenated into the query. Only
        ' the first matching row is used.
        S = "SELECT * FROM T_Empresas WHERE Empresa=" + _ST.Core.dbComunes.SQL.PonComillas(z_Empresa)

        Dim DT As DataTable = _ST.Core.dbComunes.DataTable(S, Nothing, "Table", False)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then
          MsgBox("Empresa no encontrada:" + z_Empresa)
          Me.Close()
        Else

          Dim R As DataRow = DT.Rows(0)

          _FormDatos = New DorraLor.__XtraForm.__Datos(Me, "", R, LCampo, False, False)

          ' An empty ColorFondo leaves the label's colour unchanged. Otherwise the value is read
          ' as a packed ARGB integer. For example, -16777216 is 0xFF000000, which is opaque black.
          If R.Item("ColorFondo").ToString <> "" Then
            Dim colorInt As Integer = _ST.Core.dbComunes.A_Integer(R.Item("ColorFondo"))
            LColorFondo.BackColor = Drawing.Color.FromArgb(colorInt)
          End If

        End If
      End If

      Return True

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    Finally
      ' The flag is reset in Finally, so a failed load cannot leave the form in the filling state.
      _Rellenando = False

    End Try

  End Function

#End Region

#Region "Botones (Grabar/Cancelar)"

  Private Function PulsarGrabar() As Boolean

    Try
      ' The form stays open when GrabarDatos does not return True. In that case this function
      ' returns the default False.
      If GrabarDatos() = True Then
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

        Return True
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    End Try

  End Function

  Private Function PulsarCancelar() As Boolean

    Try
      ' DialogResult is set before Close so that the caller of ShowDialog receives Cancel.
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
      Me.Close()

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")

    End Try

  End Function

  Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
    PulsarCancelar()
  End Sub

  Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
    PulsarGrabar()
  End Sub

#End Region

End Class
End Namespace
