' A full-screen picker that drives a hidden weighing form (FOpPesaje) with buttons: the operator
' picks a type, then an article, and each article press triggers the weighing form's save through
' PulsarGrabar. On load it reads layout coefficients and the group type for the current operation,
' fills the type buttons and hides the weighing form. A type click stores that button's tag in
' _Tipo and rebuilds the article buttons from a query filtered by the part, production order or
' article list given to the constructor. An article click either sets the article code on the
' weighing form and saves once, or selects the matching part line in its list and saves once per
' label.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing
Imports DevExpress.XtraEditors
Imports System.Data
Imports DorraLor
Imports DevExpress.XtraLayout
Imports CalriRia
Imports CalriRia.__Core.__Empresa
Imports SW
Imports SL
Imports NorsaNia

Namespace StrTrazabilidad
Friend Class XF_PesajePorTipos

    ''' <summary>
    ''' Weighing form whose controls (labels, TCodArticulo, LVArticulos, Visor) are read and written
    ''' directly; it stays hidden while this window is open.
    ''' </summary>
    Private _FPesaje As FOpPesaje
    Private _Parte As String
    ''' <summary>
    ''' Pasted verbatim into an SQL IN (...) list, so it must already be a comma-separated list of
    ''' quoted literals.
    ''' </summary>
    Private _CodArticulos As String
    Private _ordenProd As String
    ''' <summary>
    ''' Set on load from configuration for Piezas or PT only; for any other operation it stays
    ''' Nothing, which VB compares equal to "", so no group join is made.
    ''' </summary>
    Private _tipoGrupo As String
    ''' <summary>
    ''' Sizing coefficients passed to both button-layout helpers.
    ''' </summary>
    Private _CoefW As Double
    Private _CoefH As Double
    Private _CoefF As Double
    ''' <summary>
    ''' Passed to WinRellenaLayoutTipos and used by CheckTipo_Click as the count of BTipo_ buttons
    ''' to uncheck.
    ''' </summary>
    Private _NTipos As Integer
    ''' <summary>
    ''' Tag of the last type clicked; empty means no type filter on the article query.
    ''' </summary>
    Private _Tipo As String = ""
    Private _NArticulos As Integer
    Private _DTNumero As DataTable
    Private _GrArticulos As LayoutGroup

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Builds the label-count choices once (Numero "1" to "15", empty Nombre) and returns the same
    ''' cached table on later calls.
    ''' </summary>
    Private Function DtNumero() As DataTable
        Try
            If _DTNumero Is Nothing Then
                _DTNumero = New DataTable("Numero")
                _DTNumero.Columns.Add("Numero")
                _DTNumero.Columns.Add("Nombre")
                For i As Integer = 1 To 15
                    _DTNumero.Rows.Add(i.ToString, "")
                Next
            End If
            Return _DTNumero
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds the article query from three modes (part, production order, or all articles) plus
    ''' optional group, type and code filters, then lays out one button per row. Example: part "X",
    ''' Piezas, no group or type gives SELECT DISTINCT A.COD_ARTICULO,COALESCE(P.ARTICULO,A.NOMBRE)
    ''' NOMBRE,A.ESTADO,P.LINEA FROM ARTICULOS A JOIN TB_PARTES_PT P ON P.COD_PIEZAS=A.COD_ARTICULO
    ''' WHERE P.PARTE='X' AND (P.PUESTO IS NULL OR P.PUESTO=...) ORDER BY P.LINEA.
    ''' </summary>
    Private Function RellenaArticulos() As Boolean
        Try
            Dim Tablas As String
            Dim where As String = ""
            Dim campos As String = "DISTINCT A.COD_ARTICULO"

            ' In part mode P.LINEA is the fourth column (index 3), which later becomes each
            ' button's tag.
            If _Parte <> "" Then
                campos += ",COALESCE(P.ARTICULO,A.NOMBRE) NOMBRE,A.ESTADO,P.LINEA"
                Tablas = "ARTICULOS A"
                Tablas += " JOIN TB_PARTES_PT P ON"
                ' Piece operations match the part's piece code, every other operation its box
                ' code.
                If _FPesaje.Operacion = FOpPesaje.TiposOperacion.Piezas Then
                    Tablas += " P.COD_PIEZAS=A.COD_ARTICULO"
                Else
                    Tablas += " P.COD_CAJAS=A.COD_ARTICULO"
                End If

                where = "P.PARTE=" + _Sesion.Db.SQL.PonComillas(_Parte)
                ' Unless the whole part is requested, only lines with no station or this station's
                ' Puesto are offered.
                If _FPesaje.ChParteCompleto.Checked Then
                    'Todo OK
                Else
                    where += " AND (P.PUESTO IS NULL OR P.PUESTO=" + _Sesion.Db.SQL.PonComillas(_ST.Core.Puesto) + ")"
                End If

            ElseIf _ordenProd <> "" Then
                campos += ",A.NOMBRE,A.ESTADO"
                Tablas = "ARTICULOS A"
                ' Order lines with zero units are left out.
                Tablas += " JOIN P_OrdenProdPT P ON P.CodArticulo=A.COD_ARTICULO AND P.Unidades<>0"
                where = "P.OrdenProd=" & _Sesion.Db.SQL.PonComillas(_ordenProd)

            Else
                campos += ",A.NOMBRE,A.ESTADO"
                Tablas = "ARTICULOS A"
                ' Always-true seed so the group, type and code clauses can all be appended with a
                ' leading " AND ".
                where = "0<1"
            End If
            ' With a group type the selected type is a group in UT_GruposLin; without one it is
            ' matched against A.TIPO_ARTICULO.
            If _tipoGrupo <> "" Then
                campos += ",L.Orden"
                Tablas += " JOIN UT_GruposLin L ON L.Codigo=A.Cod_Articulo"
                where += " AND L.TipoGrupo=" & _Sesion.Db.SQL.PonComillas(_tipoGrupo)
                If _Tipo <> "" Then
                    where += " AND L.Grupo=" & _Sesion.Db.SQL.PonComillas(_Tipo)
                End If

            Else
                If _Tipo <> "" Then
                    where += " AND A.TIPO_ARTICULO=" & _Sesion.Db.SQL.PonComillas(_Tipo)
                End If

            End If
            If _CodArticulos <> "" Then
                where += " AND A.COD_ARTICULO IN (" + _CodArticulos + ")"
            End If
            Dim Sql As String
            Sql = "SELECT " + campos + " FROM " + Tablas + " WHERE " + where
            If _Parte <> "" Then
                Sql += " ORDER BY P.LINEA"
            ElseIf _tipoGrupo <> "" Then
                Sql += " ORDER BY L.Orden,A.COD_ARTICULO"

            Else
                Sql += " ORDER BY A.COD_ARTICULO"
            End If

            Dim DTArticulos As DataTable
            DTArticulos = _Sesion.Db.DataTable(Sql, Nothing, "Art", False)
            ' Row column copied into each button's tag: COD_ARTICULO (0) normally, P.LINEA (3) in
            ' part mode.
            Dim columnaTag As Integer = 0
            If _Parte <> "" Then columnaTag = 3

            __XtraLayout.SH_RellenaBotones(LayoutArticulos, DTArticulos, AddressOf BArticulo_Click, _CoefW, _CoefH, _CoefF, columnaTag, __XtraLayout.tiposBotones.Normal)

            ' Colouring assumes four fixed controls precede the article buttons, which follow in
            ' row order; if the count differs, buttons keep the default look.
            If LayoutArticulos.Controls.Count = DTArticulos.Rows.Count + 4 Then
                For i As Integer = 0 To DTArticulos.Rows.Count - 1
                    Dim dr As DataRow = DTArticulos.Rows(i)
                    Dim b As SimpleButton = LayoutArticulos.Controls(i + 4)
                    Dim esPedido As Boolean
                    ' The tag is checked against the same column used as the tag, so a button is
                    ' coloured only when it matches its row.
                    If _Parte = "" Then
                        If b.Tag.ToString = dr(0).ToString Then esPedido = True
                    Else
                        If b.Tag.ToString = dr(3).ToString Then esPedido = True
                    End If
                    If esPedido Then
                        b.ButtonStyle = BorderStyles.HotFlat
                        Dim estado As String = dr("Estado").ToString
                        ' Estado F/f paints the button light red and C/c cyan; other states get
                        ' only the HotFlat border.
                        Select Case estado
                            Case "F", "f"
                                b.Appearance.BackColor = Color.FromArgb(255, 128, 128)
                            Case "C", "c"
                                b.Appearance.BackColor = Color.Cyan
                        End Select
                    End If
                Next
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Only stores the filters; all content is built in the Load handler.
    ''' </summary>
    Sub New(FPesaje As FOpPesaje, Optional Parte As String = "", Optional codArticulos_ As String = "", Optional ordenProd_ As String = "")

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        _FPesaje = FPesaje
        _Parte = Parte
        _CodArticulos = codArticulos_
        _ordenProd = ordenProd_

    End Sub



    Private Sub XF_PesajePorTipos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.WindowState = FormWindowState.Maximized

            _CoefW = _ST.Core.ParametroConfiguracion("PT_Coef_W").A_Double
            _CoefH = _ST.Core.ParametroConfiguracion("PT_Coef_H").A_Double
            _CoefF = _ST.Core.ParametroConfiguracion("PT_Coef_F").A_Double

            ' The operation decides which configuration key supplies the group type.
            Select Case _FPesaje.Operacion

                Case FOpPesaje.TiposOperacion.Piezas
                    _tipoGrupo = _ST.Core.ParametroConfiguracion("PZ_TipoGrupoArt")

                Case FOpPesaje.TiposOperacion.PT
                    _tipoGrupo = _ST.Core.ParametroConfiguracion("PT_TipoGrupoArt")

            End Select

            RellenaTipos()
            ' The weighing form is hidden after the type buttons exist and is driven through its
            ' controls from here on.
            _FPesaje.Visible = False
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the part and date headers from the weighing form, clears the result labels (a
    ''' production order replaces the part text) and has WinRellenaLayoutTipos build the type
    ''' buttons, passing COD_PIEZAS or COD_CAJAS by operation.
    ''' </summary>
    Function RellenaTipos() As Boolean
        Try
            LParte.Text = _FPesaje.LParte.Text
            LParteLinea.Text = ""
            LFecha.Text = _FPesaje.LFecha.Text
            LCodArticulo.Text = ""
            LNombreArticulo.Text = ""
            LPeso.Text = ""
            If _ordenProd <> "" Then
                LParte.Text = _ordenProd
            End If
            Dim SoloConPiezas As Boolean
            SoloConPiezas = True
            RellenaTipos = _ST.Core.Empresa.Articulos.WinRellenaLayoutTipos(_tipoGrupo, _Parte, _ordenProd, _CodArticulos, LayoutTipos, AddressOf CheckTipo_Click, _NTipos, _CoefW, _CoefH, _CoefF, If(_FPesaje.Operacion = FOpPesaje.TiposOperacion.Piezas, "COD_PIEZAS", "COD_CAJAS"))

        Catch ex As Exception
            Util.MostrarError(ex, "")
            ' Nothing in a Boolean function returns False.
            Return Nothing
        End Try


    End Function


    ''' <summary>
    ''' Type buttons act as a single choice: every BTipo_0 to BTipo_(_NTipos-1) is found by name
    ''' among nested controls and unchecked, and a missing one only shows a message box before the
    ''' click goes on.
    ''' </summary>
    Sub CheckTipo_Click(sender As Object, e As EventArgs)
        Try

            Try
                For i As Integer = 0 To _NTipos - 1
                    Dim cb As CheckButton = Me.Controls.Find("BTipo_" & i.ToString, True)(0)
                    cb.Checked = False
                Next
            Catch exx As Exception
                MsgBox(exx.ToString)
            End Try

            Dim b As CheckButton = sender
            ' The tag drives both the article filter and the window title.
            _Tipo = b.Tag.ToString
            Me.Text = _Tipo
            RellenaArticulos()
            b = Nothing

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The article layout turns green as a busy sign while the save runs; Finally restores the
    ''' colour even after an error.
    ''' </summary>
    Private Sub BArticulo_Click(sender As Object, e As EventArgs)


        Dim BackArticulos As Color = LayoutArticulos.BackColor
        Try
            LayoutArticulos.BackColor = Color.Green
            Me.Refresh()
            ' The tag holds an article code without a part, or a part line with one.
            Dim parteLinea As String = CType(sender, SimpleButton).Tag.ToString
            ' Without a part: set the article, and for non-piece operations also push it to the
            ' logistics record, then save once, show the results and clear the article code.
            If _Parte = "" Then
                _FPesaje.CambiarCodArticulo(parteLinea)
                Dim precioUnitario As Decimal
                Dim CodArticulo As String
                If _FPesaje.Operacion = FOpPesaje.TiposOperacion.Piezas Then
                Else
                    CodArticulo = _FPesaje.TCodArticulo.Text
                    _FPesaje.Visor.Logistica.CodArticulo = CodArticulo
                    Dim cajas As String = ""
                    ' The box count is asked only for pallet records (PL) with a TipoCaja set.
                    ' Cancelling leaves NumeroCajas unchanged.
                    If _FPesaje.Visor.Logistica.TipoRegistro = TiposRegistros.tiposRegistro.PL Then
                        If _FPesaje.Visor.TipoCaja <> "" Then
                            If Util.StrInputBox("Nº de cajas", cajas, True, False, "", False, False, True, False) Then
                                _FPesaje.Visor.NumeroCajas = cajas.A_Integer
                            End If

                        End If

                    End If
                End If
                ' Cleared before each save so it runs with that option off.
                _FPesaje.ChPreguntarNumeroEtiquetas.Checked = False
                _FPesaje.PulsarGrabar(True)
                LCodArticulo.Text = _FPesaje.TCodArticulo.Text
                LNombreArticulo.Text = _FPesaje.LNombreArticulo.Text
                LPeso.Text = Format(_FPesaje.UltimoPesoNeto, "0.00")

                ' Clearing the code keeps the article from carrying over to the next press.
                _FPesaje.CambiarCodArticulo("")
            Else
                ' An empty tag does nothing.
                If parteLinea <> "" Then
                    Dim encontrado As Boolean = False
                    _FPesaje.LVArticulos.SelectedItems.Clear()
                    ' Sub-item 4 of the weighing form's list holds the part line; the first match
                    ' becomes the only selected item.
                    For Each i As ListViewItem In _FPesaje.LVArticulos.Items
                        If i.SubItems.Item(4).Text = parteLinea Then
                            i.Selected = True
                            _FPesaje.LVArticulos.Refresh()
                            encontrado = True
                            Exit For
                        End If
                    Next
                    If encontrado Then
                        'Esto es para que me pregunte el numero de etiquetas aunque no escoja 
                        Dim numEtiquetas_ As Integer = 1
                        ' With ChRistra checked the operator picks 1 to 15 labels; cancelling
                        ' gives 0, so nothing is saved but the result labels still refresh. Both
                        ' paths reset the visor's gross weight to 0.
                        If ChRistra.Checked Then
                            Dim fc As New FSeleccionBotones("NUMERO DE ETIQUETAS:", DtNumero, 1, 1, 5)
                            If fc.ShowDialog = DialogResult.OK Then
                                numEtiquetas_ = CInt(fc.z_SeleccionCodigo)
                            Else
                                numEtiquetas_ = 0
                            End If
                            _FPesaje.Visor.PesoBrutoVisor = 0
                        End If
                        ' One save per label; with ChRistra unchecked this runs once.
                        For i As Integer = 1 To numEtiquetas_
                            _FPesaje.ChPreguntarNumeroEtiquetas.Checked = False

                            _FPesaje.PulsarGrabar(True)
                        Next
                        LParteLinea.Text = parteLinea
                        LCodArticulo.Text = _FPesaje.TCodArticulo.Text
                        LNombreArticulo.Text = _FPesaje.LNombreArticulo.Text
                        LPeso.Text = Format(_FPesaje.UltimoPesoNeto, "0.00")

                        _FPesaje.CambiarCodArticulo("")
                    Else
                        ' No list item carries this part line, so nothing is saved.
                        Util.DarMensaje("No encontrado linea parte " + parteLinea)
                    End If

                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")

        Finally
            LayoutArticulos.BackColor = BackArticulos
            Me.Refresh()
        End Try

    End Sub

    ''' <summary>
    ''' Only in production-order mode: lets the operator pick another order on the weighing form,
    ''' then rebuilds the type buttons for it.
    ''' </summary>
    Private Sub LParte_Click(sender As Object, e As EventArgs) Handles LParte.Click
        Try
            If _ordenProd <> "" Then
                If _FPesaje.SeleccionarOrdenProduccion Then
                    _ordenProd = _FPesaje.OrdenProd
                    RellenaTipos()
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
