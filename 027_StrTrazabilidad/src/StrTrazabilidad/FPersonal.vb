' A staff maintenance form that shows the PERSONAL table split across three tabs (agents, delivery
' staff and operatives), each tied to its own flag column. Every refresh goes through RellenaLV,
' which uses the selected tab to pick a fill method. Each fill method first assigns every
' unflagged row to its own role and then lists that role's rows. The new, edit and delete buttons
' are shared by all three tabs and work on the row selected in the active tab. They act through
' the session database, then refresh the list.
Namespace StrTrazabilidad
Public Class FPersonal

  ''' <summary>
  ''' F5 re-runs the fill for whichever tab is active; RellenaLV reports its own errors, so this
  ''' outer Catch only sees anything it lets through.
  ''' </summary>
  Private Sub FPersonal_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

    Try

      Select Case e.KeyCode

        Case Keys.F5
          RellenaLV()

      End Select

    Catch ex As Exception

    End Try

  End Sub

  Private Sub FPersonal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try

      RellenaLV()

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

  ''' <summary>
  ''' One handler serves the close button of all three tab toolbars.
  ''' </summary>
  Private Sub TSB_AgentesCerrar_Click(sender As Object, e As EventArgs) Handles TSB_AgentesCerrar.Click, TSB_RepartidoresCerrar.Click, TSB_OperariosCerrar.Click
    Me.Close()
  End Sub

  Private Sub TSB_Vehiculos_Click(sender As Object, e As EventArgs) Handles TSB_Vehiculos.Click
    _ST.Core.Empresa.Vehiculos.WinPantallaMaestro(Me.ParentForm, "")
  End Sub

  ''' <summary>
  ''' Dispatches on TabC.SelectedIndex: 0 agents, 1 delivery staff, 2 operatives. Any other index
  ''' leaves the result False and touches no list. It returns whatever the chosen fill method
  ''' returns.
  ''' </summary>
  Private Function RellenaLV() As Boolean

    RellenaLV = False

    Try


      Select Case Me.TabC.SelectedIndex

        Case 0
          RellenaLV = RellenaLvAgentes()

        Case 1
          RellenaLV = RellenaLvRepartidores()

        Case 2
          RellenaLV = RellenaLvOperarios()

      End Select

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Private Function RellenaLvAgentes() As Boolean

    RellenaLvAgentes = False

    Try

      Dim Sql As String

      ' Before listing, any PERSONAL row whose three flags are all 0 or NULL is marked as an
      ' agent, so unclassified staff land in whichever tab is filled first.
      Sql = "UPDATE PERSONAL SET CH_AGENTE=1"
      Sql = Sql & " WHERE (CH_AGENTE=0 OR CH_AGENTE IS NULL) AND (CH_REPARTIDOR=0 OR CH_REPARTIDOR IS NULL) AND (CH_DESHUESADOR=0 OR CH_DESHUESADOR IS NULL)"
      _Sesion.Db.EjecutarSql(Sql, False)

      Sql = "SELECT * FROM PERSONAL WHERE CH_AGENTE=1 ORDER BY COD_PERSONAL"

      ' Keeps the SELECT just used for this list. The same assignment is made in each of the three
      ' fill methods.
      _UltimaSql = Sql
      _Sesion.Db.LV_Rellenar(Me.LVAgentes, Sql, Nothing, Nothing, True, 0, True, False)

      RellenaLvAgentes = True

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Private Function RellenaLvRepartidores() As Boolean

    RellenaLvRepartidores = False

    Try

      Dim Sql As String

      ' Same claim step as for agents: a row with all three flags 0 or NULL becomes a
      ' delivery-staff row.
      Sql = "UPDATE PERSONAL SET CH_REPARTIDOR=1"
      Sql = Sql & " WHERE (CH_AGENTE=0 OR CH_AGENTE IS NULL) AND (CH_REPARTIDOR=0 OR CH_REPARTIDOR IS NULL) AND (CH_DESHUESADOR=0 OR CH_DESHUESADOR IS NULL)"
      _Sesion.Db.EjecutarSql(Sql, False)

      Sql = "SELECT * FROM PERSONAL WHERE CH_REPARTIDOR=1 ORDER BY COD_PERSONAL"

      _UltimaSql = Sql
      _Sesion.Db.LV_Rellenar(Me.LVRepartidores, Sql, Nothing, Nothing, True, 0, True, False)

      RellenaLvRepartidores = True

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Private Function RellenaLvOperarios() As Boolean

    RellenaLvOperarios = False

    Try

      Dim Sql As String

      ' Same claim step: a row with no role flag set is given CH_DESHUESADOR=1.
      Sql = "UPDATE PERSONAL SET CH_DESHUESADOR=1"
      Sql = Sql & " WHERE (CH_AGENTE=0 OR CH_AGENTE IS NULL) AND (CH_REPARTIDOR=0 OR CH_REPARTIDOR IS NULL) AND (CH_DESHUESADOR=0 OR CH_DESHUESADOR IS NULL)"
      _Sesion.Db.EjecutarSql(Sql, False)

      Sql = "SELECT * FROM PERSONAL WHERE CH_DESHUESADOR=1 ORDER BY COD_PERSONAL"

      _UltimaSql = Sql
      _Sesion.Db.LV_Rellenar(Me.LVOperarios, Sql, Nothing, Nothing, True, 0, True, False)

      RellenaLvOperarios = True

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  Private Sub TSB_AgentesRehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_AgentesRehacerLista.Click, TSB_RepartidoresRehacerLista.Click, TSB_OperariosRehacerLista.Click
    RellenaLV()
  End Sub

  Private Sub TSB_AgentesCopiar_Click(sender As Object, e As EventArgs) Handles TSB_AgentesCopiar.Click
    SW.Form.Control.LV.Copiar(Me.LVAgentes, True, False)
  End Sub

  Private Sub TSB_RepartidoresCopiar_Click(sender As Object, e As EventArgs) Handles TSB_RepartidoresCopiar.Click
    SW.Form.Control.LV.Copiar(Me.LVRepartidores, True, False)
  End Sub

  Private Sub TSB_OperariosCopiar_Click(sender As Object, e As EventArgs) Handles TSB_OperariosCopiar.Click
    SW.Form.Control.LV.Copiar(Me.LVOperarios, True, False)
  End Sub

  ''' <summary>
  ''' Shared by all three tabs. The editor opens over the whole PERSONAL table, and the refresh
  ''' afterwards runs the active tab's claim step. If the new row leaves all three flags 0 or empty
  ''' and it was added on tab 1, it gets CH_REPARTIDOR=1 and shows in that list.
  ''' </summary>
  Private Sub TSB_AgentesNuevo_Click(sender As Object, e As EventArgs) Handles TSB_AgentesNuevo.Click, TSB_RepartidoresNuevo.Click, TSB_OperariosNuevo.Click

    Try

      Using Registro As New SW.FEdRegistro()

        Registro.NuevoRegistro(_Sesion.Db, "SELECT * FROM PERSONAL", "NUEVO REGISTRO", Nothing)

        RellenaLV()

      End Using

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Sub

  ''' <summary>
  ''' Returns the id of the selected row in the active tab's list. A selection warning is shown
  ''' unless NoAvisar is True. It returns "" on an error or for a tab index outside 0–2, and callers
  ''' treat "" as "nothing selected".
  ''' </summary>
  Private Function DimeCodigoActual(Optional ByVal NoAvisar As Boolean = False) As String
    Try

      Select Case Me.TabC.SelectedIndex

        Case 0
          Return SW.Form.Control.LV.SeleccionId(Me.LVAgentes, Not NoAvisar)

        Case 1
          Return SW.Form.Control.LV.SeleccionId(Me.LVRepartidores, Not NoAvisar)

        Case 2
          Return SW.Form.Control.LV.SeleccionId(Me.LVOperarios, Not NoAvisar)

      End Select

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
      Return ""
    End Try


    Return ""

  End Function
  Private Sub TSB_AgentesEditar_Click(sender As Object, e As EventArgs) Handles TSB_AgentesEditar.Click, TSB_RepartidoresEditar.Click, TSB_OperariosEditar.Click
    Try

      Dim Cod As String

      Cod = DimeCodigoActual()

      If Cod <> "" Then

        Using Registro As New SW.FEdRegistro

          ' The code is passed through PonComillas before being joined into the WHERE clause, so
          ' the editor opens only that person's row.
          Registro.EditarRegistro(_Sesion.Db, "SELECT * FROM PERSONAL WHERE COD_PERSONAL=" & _Sesion.Db.SQL.PonComillas(Cod), "", Nothing)

          RellenaLV()

        End Using

      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Sub

  Private Sub TSB_AgentesBorrrar_Click(sender As Object, e As EventArgs) Handles TSB_AgentesBorrrar.Click, TSB_RepartidoresBorrar.Click, TSB_OperariosBorrar.Click

    Try

      Dim Sql As String
      Dim Cod As String

      Cod = DimeCodigoActual()

      If Cod <> "" Then

        ' Deletion happens only after the user answers Yes. The list is then refilled so the
        ' removed row disappears.
        If MsgBox("¿Está seguro de que desea borrar el registro?", vbYesNo) = vbYes Then

          Sql = "DELETE FROM PERSONAL WHERE COD_PERSONAL=" & _Sesion.Db.SQL.PonComillas(Cod)
          _Sesion.Db.EjecutarSql(Sql, False)

          RellenaLV()

        End If

      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Sub

  Private Sub TSB_AgentesImprimir_Click(sender As Object, e As EventArgs) Handles TSB_AgentesImprimir.Click
    SW.Form.Control.LV.Imprimir(Me.LVAgentes, "Lista de agentes", "", "", Nothing)
  End Sub

  Private Sub TSB_RepartidoresImprimir_Click(sender As Object, e As EventArgs) Handles TSB_RepartidoresImprimir.Click
    SW.Form.Control.LV.Imprimir(Me.LVRepartidores, "Lista de repartidores", "", "", Nothing)
  End Sub

  Private Sub TSB_OperariosImprimir_Click(sender As Object, e As EventArgs) Handles TSB_OperariosImprimir.Click
    SW.Form.Control.LV.Imprimir(Me.LVOperarios, "Lista de operarios", "", "", Nothing)
  End Sub

  ''' <summary>
  ''' Tipo names the person column in the commission table TablaComisiones. The selected code is
  ''' suggested silently (NoAvisar True) and the prompt advertises "*" for all. The rows are sorted
  ''' by person, then by the remaining key columns in descending order.
  ''' </summary>
  Private Function MostrarComisiones(ByVal Tipo As String, ByVal TablaComisiones As String) As Boolean
    Try


      Dim Cod As String = DimeCodigoActual(True)

      If SW.Util.StrInputBox("Código: (* todos)", Cod, False, False, "", False, False, False, False) Then


        Dim Sql As String

        Sql = "SELECT * FROM " & TablaComisiones & " WHERE " & Tipo & " IS NOT NULL"

        ' The filter on Tipo is built by DimeFiltroSucesivo from the entered code, with ";" passed
        ' as its separator argument.
        Sql = Sql & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaComisiones, Tipo, Cod, False, False, ";")

        Sql = Sql & " ORDER BY " & Tipo & ",COD_TERCERO DESC,COD_CENTRO DESC,TIPO_TERCERO DESC,FAMILIA DESC"

        Using GrDatos As New SW.FGrDatos

          GrDatos.MostrarLista(_Sesion.Db, Sql, "COMISIONES DE " & Cod, False, False, False, False, False, Nothing)

        End Using
      End If


    Catch ex As Exception
      SW.Util.MostrarError(ex, "")
    End Try

  End Function

  ''' <summary>
  ''' Commission buttons exist only for agents and delivery staff; operatives have none.
  ''' </summary>
  Private Sub TSB_AgentesComisiones_Click(sender As Object, e As EventArgs) Handles TSB_AgentesComisiones.Click
    MostrarComisiones("AGENTE", "TB_COM_AGENTE")
  End Sub

  Private Sub TSB_RepartidoresComisiones_Click(sender As Object, e As EventArgs) Handles TSB_RepartidoresComisiones.Click
    MostrarComisiones("REPARTIDOR", "TB_COM_REPARTO")
  End Sub

  Private _UltimaSql As String


  ''' <summary>
  ''' Switching tabs refills the newly shown list, which also runs that tab's claim step on any
  ''' unflagged staff.
  ''' </summary>
  Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
    RellenaLV()
  End Sub
End Class

End Namespace
