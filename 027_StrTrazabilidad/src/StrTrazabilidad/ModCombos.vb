' Fills WinForms and DevExpress combo boxes with stages, origins, destinations, processes, process
' stages and units. Stages, origins and destinations each have one overload per control type,
' building the same list in the same order. The Reagrupacion entry is included only while the
' Prod_Reagrupacion module is active. Errors are shown to the user and leave the function's
' default result.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DorraLor

Namespace StrTrazabilidad
Module ModCombos

    Public Function RellenaComboEtapas(ComboEtapas As DevExpress.XtraEditors.ComboBoxEdit, Optional Prefijo As String = "") As Boolean
        Try
            Dim cmp As String
            If Prefijo = "" Then
                cmp = "Etapa"
            Else
                ' With a prefix, the stage column becomes the quoted prefix joined to Etapa with
                ' the database's concat operator, so prefix P and stage 10 read P10. Quotes inside
                ' the prefix are doubled to keep the literal valid.
                cmp = "'" & Prefijo.Replace("'", "''") & "'" & _Sesion.Db.SQL.concat & " Etapa"
            End If
            Dim Sql As String = "SELECT " & cmp & ",Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbEtapas")
            Sql &= " ORDER BY Orden,Etapa"
            ' The query result is turned into a string array before the DevExpress combo is
            ' filled. Rows are ordered by Orden, then Etapa.
            Dim Etapas() As String = SL.Datos.A_Array(_Sesion.Db.DataTable(Sql))
            Return ClXtraEditors.ComboBoxEdit.ComboRellenar(ComboEtapas, Etapas, False, "", False)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboEtapas(ComboEtapas As Windows.Forms.ComboBox, Optional Prefijo As String = "") As Boolean
        Try
            Dim cmp As String
            If Prefijo = "" Then
                cmp = "Etapa"
            Else
                cmp = "'" & Prefijo.Replace("'", "''") & "'" & _Sesion.Db.SQL.concat & " Etapa"
            End If
            Dim Sql As String = "SELECT " & cmp & ",Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbEtapas")
            Sql &= " ORDER BY Orden,Etapa"
            ' This runs the same query as the DevExpress overload, but the session database fills
            ' the WinForms combo directly.
            Return _Sesion.Db.Combo_Rellenar(Sql, ComboEtapas, 12)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboOrigen(Combo As DevExpress.XtraEditors.ComboBoxEdit, Optional IncluirMatanza As Boolean = True) As Boolean
        Try
            Dim ITEMS() As String
            ' A blank entry always comes first. IncluirMatanza adds Matanza after it, and an
            ' active Prod_Reagrupacion module appends Reagrupacion at the end.
            If IncluirMatanza Then
                If _ST.Modulos.EstaActivado("Prod_Reagrupacion") Then
                    ITEMS = {"", "Matanza", "Recepcion", "Transformacion", "Reagrupacion"}
                Else
                    ITEMS = {"", "Matanza", "Recepcion", "Transformacion"}
                End If
            Else
                If _ST.Modulos.EstaActivado("Prod_Reagrupacion") Then
                    ITEMS = {"", "Recepcion", "Transformacion", "Reagrupacion"}
                Else
                    ITEMS = {"", "Recepcion", "Transformacion"}
                End If
            End If
            Return ClXtraEditors.ComboBoxEdit.ComboRellenar(Combo, ITEMS)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboOrigen(Combo As Windows.Forms.ComboBox, Optional IncluirMatanza As Boolean = True) As Boolean
        Try
            ' Items are appended without clearing the combo first, so calling this twice repeats
            ' the list.
            Combo.Items.Add("")
            If IncluirMatanza Then Combo.Items.Add("Matanza")
            Combo.Items.Add("Recepcion")
            Combo.Items.Add("Transformacion")
            If _ST.Modulos.EstaActivado("Prod_Reagrupacion") Then
                Combo.Items.Add("Reagrupacion")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboDestino(Combo As DevExpress.XtraEditors.ComboBoxEdit) As Boolean
        Try
            ' When the module is active, Reagrupacion sits between Transformacion and Expedicion,
            ' as in the WinForms overload.
            If _ST.Modulos.EstaActivado("Prod_Reagrupacion") Then
                Dim ITEMS() As String = {"", "Almacen", "Transformacion", "Reagrupacion", "Expedicion"}
                ClXtraEditors.ComboBoxEdit.ComboRellenar(Combo, ITEMS)
            Else
                Dim ITEMS() As String = {"", "Almacen", "Transformacion", "Expedicion"}
                ClXtraEditors.ComboBoxEdit.ComboRellenar(Combo, ITEMS)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboDestino(Combo As Windows.Forms.ComboBox) As Boolean
        Try
            ' Items are appended to whatever the combo already holds. The order matches the
            ' DevExpress overload.
            Combo.Items.Add("")
            Combo.Items.Add("Almacen")
            Combo.Items.Add("Transformacion")
            If _ST.Modulos.EstaActivado("Prod_Reagrupacion") Then
                Combo.Items.Add("Reagrupacion")
            End If
            Combo.Items.Add("Expedicion")
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function FijarComboConEtapaPredefinida(ComboEtapas As System.Windows.Forms.ComboBox) As Boolean
        Try
            ' Returns True only when the EtapaPredefinida parameter is set and can be selected in
            ' the combo. The combo is then disabled, so the user cannot pick another stage.
            Dim EtapaPredefinida As String = _ST.Core.ParametroConfiguracion("EtapaPredefinida")
            If EtapaPredefinida <> "" Then
                If SW.Form.Control.Combo.Situar(ComboEtapas, EtapaPredefinida) Then
                    ComboEtapas.Enabled = False
                    Return True
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboProcesos(ComboProcesos As System.Windows.Forms.ComboBox) As Boolean
        Try
            Return _Sesion.Db.Combo_Rellenar("SELECT Codigo,Descripcion FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbProcesos") & " ORDER BY Codigo", ComboProcesos, 15)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboEtapasDeProceso(ComboEtapas As System.Windows.Forms.ComboBox, Proceso As String) As Boolean
        Try
            ' The process code is quote-doubled inside the literal. Stages come back in their
            ' Orden sequence.
            Return _Sesion.Db.Combo_Rellenar("SELECT Etapa FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbProcesosEtapas") & " WHERE Proceso='" & Replace(Proceso, "'", "''") & "' ORDER BY Orden", ComboEtapas, 15, False)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Public Function RellenaComboUd(ByRef Combo As System.Windows.Forms.ComboBox, ByRef Ud() As String) As Boolean
        Try
            ' The combo and Ud are filled in step: index 0 is the blank entry in both, so combo
            ' item n matches key value Ud(n), which comes from TECLA.
            Combo.Items.Clear()
            Combo.Items.Add("")
            ' Ud starts with 21 slots and grows one slot at a time once more rows arrive than fit.
            ReDim Ud(20)
            Ud(0) = ""
            Dim n As Integer
            Dim dt As DataTable = _Sesion.Db.DataTable( _
                    "SELECT UD,TECLA FROM TB_UNIDADES ORDER BY ORDEN,UD")
            If Not dt Is Nothing Then
                For Each dr As DataRow In dt.Rows
                    n += 1
                    If n > UBound(Ud) Then ReDim Preserve Ud(n)
                    Ud(n) = dr(1).ToString()
                    Combo.Items.Add(dr(0).ToString())
                Next
            End If
            ' This trims Ud to n+1 elements. With no rows, Ud ends as a single blank element.
            ReDim Preserve Ud(n)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

End Module
End Namespace
