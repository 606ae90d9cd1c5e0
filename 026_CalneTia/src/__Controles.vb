' Builds WinForms and DevExpress control trees on a parent control from the rows of T_Controles,
' and deletes those rows children-first. CargarControles queries one level of a panel's controls
' and creates each one. It applies the row's stored property text through AsignarPropiedades and
' adds the control to its parent. It then recurses with the new control's code as the parent code.
' Borrar removes the child rows before the row itself.
Imports SL
Public Class __Controles : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Controles",
                   NorsaNia.__Maestro.Crear_DD("T_Controles", "CT", "", "Panel,Control", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 50),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
    ''' <summary>
    ''' Returns the number of controls created at this level and below; for example, two top-level
    ''' GroupBoxes each holding one Label give 4. A null or empty query result returns 0.
    ''' </summary>
    Public Function CargarControles(padre As Control, panel As String, controlPadre As String) As Integer
        Dim Condicion As String
        Dim dt As DataTable
        Dim ctl As Control
        Dim i As Integer = 0
        Dim nombre As String, idControl As String, tipoControl As String, propiedades As String
        Condicion = "{OmitirAnulados}"
        Condicion &= " AND Panel=" & _DB.SQL.PonComillas(panel)
        ' An empty controlPadre selects the top level, whose rows have ControlPadre NULL.
        If controlPadre = "" Then
            Condicion &= " AND ControlPadre IS NULL"
        Else
            Condicion &= " AND ControlPadre=" & _DB.SQL.PonComillas(controlPadre)
        End If
        dt = DataTable("Control,Nombre,TipoControl,Propiedades",
                       Condicion,
                       "Orden", False, False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        For Each dr As DataRow In dt.Rows
            idControl = dr(0).ToString
            nombre = dr(1).ToString
            tipoControl = dr(2).ToString
            propiedades = dr(3).ToString
            ctl = Nothing
            ' Type names match case-insensitively; an unknown type creates nothing, so that row
            ' and every row beneath it are skipped.
            Select Case tipoControl.ToUpper
                Case "GroupBox".ToUpper, "Group".ToUpper
                    ctl = New GroupBox
                Case "Panel".ToUpper
                    ctl = New Panel
                Case "Label".ToUpper
                    ctl = New Label
                Case "Text".ToUpper, "TextBox".ToUpper
                    ctl = New TextBox
                Case "DxLabel".ToUpper, "DxLabelControl".ToUpper
                    ctl = New DevExpress.XtraEditors.LabelControl
                Case "DxPanel".ToUpper, "DxPanelControl".ToUpper
                    ctl = New DevExpress.XtraEditors.PanelControl
                Case "DxGroupBox".ToUpper, "DxGroup".ToUpper, "DxGroupControl".ToUpper
                    ctl = New DevExpress.XtraEditors.GroupControl
            End Select
            If ctl IsNot Nothing Then
                ctl.Name = idControl
                AsignarPropiedades(ctl, propiedades)
                padre.Controls.Add(ctl)
                i += 1
                ' The recursion uses idControl as the parent code, so the children are added
                ' inside ctl, which is already attached to padre.
                i += CargarControles(ctl, panel, idControl)
            End If
        Next
        Return i
    End Function
    ''' <summary>
    ''' Applies one property per line. CargarControles ignores the Boolean result, so a failure is
    ''' shown via SW.Util.MostrarError and loading continues.
    ''' </summary>
    Private Function AsignarPropiedades(ctl As Control, propiedades As String) As Boolean
        Dim codigo, valor As String
        Dim c As String()
        Try
            If propiedades = "" Then Return True
            If propiedades.Trim = "" Then Return True
            ' CRLF is folded to LF so both line endings split the same way; blank lines inside the
            ' text are still passed on one by one.
            propiedades = propiedades.Replace(vbCrLf, vbLf)
            c = propiedades.Split(vbLf)
            For Each s As String In c
                ' codigo comes from SL.Datos.VCad on the line and "=", and valor is taken from s
                ' after that call.
                codigo = SL.Datos.VCad(s, "=")
                valor = s
                SW.Form.Control.PropiedadAsignar(ctl, codigo, valor)
            Next
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Child rows are found by rewriting this control's condition from Control= to ControlPadre=;
    ''' if deleting them fails, the control row itself is kept.
    ''' </summary>
    Public Overrides Function Borrar(Codigo As String) As Boolean
        Dim condi As String
        condi = Condicion(Codigo)
        condi = condi.Replace("Control=", "ControlPadre=")
        If Not _Cnn.Controles.Borrar_C(condi) Then Return False
        Return MyBase.Borrar(Codigo)
    End Function
End Class
