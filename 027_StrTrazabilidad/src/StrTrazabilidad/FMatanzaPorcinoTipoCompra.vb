' Dialog that sets up how a supplier's pig slaughter batch is bought. On load it counts the
' batch's rows and sums their net weight from the table named in the constructor, then fills in
' the supplier's defaults, the latest reference prices and the latest planning transport and
' discount data. The caller must set Tercero and Partida before the form loads, because every load
' query filters on them. Accept checks the transport data, sets Cancelado to False, stores the
' discount back in DescuentoPP and only hides the form. Cancel sets Cancelado to True and closes
' it.
Imports StrExtensiones
Imports SW.Util

Namespace StrTrazabilidad
Public Class FMatanzaPorcinoTipoCompra
    ''' <summary>
    ''' Name of the slaughter table, put straight into the first load query. It is fixed at
    ''' construction.
    ''' </summary>
    Dim _TablaMat As String

    Public Sub New(TablaMat As String)

        InitializeComponent()
        _TablaMat = TablaMat
    End Sub

    Public Cancelado As Boolean

    Public Tercero As String
    Public Partida As String

    ''' <summary>
    ''' Discount percentage used both ways: it fills TPDto when planning gives none, and Accept
    ''' overwrites it with the value the user confirms.
    ''' </summary>
    Public DescuentoPP As Double
    Private Sub FMatanzaPorcinoTipoCompra_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            TDivisa.Text = _ST.Core.Empresa.Moneda
            Dim Datos() As Object, Consulta As String

            Dim NetoVivo As Double
            Dim TipoDefecto As String
            Dim Neto As Double, Kg As Double
            Consulta = "SELECT COUNT(ID),SUM(BRUTO-TARA) AS NETO FROM " & _TablaMat & " WHERE COD_TERCERO='" & Replace(Me.Tercero, "'", "''") & "' AND PARTIDA='" & Replace(Me.Partida, "'", "''") & "'"
            Datos = _Sesion.Db.DimeValorCampos(Consulta)
            If Datos IsNot Nothing Then
                Me.TUds.Text = Datos(0).ToString
                Neto = _Sesion.Db.A_Double(Datos(1))
            End If

            Consulta = "SELECT TIPO_COMPRA,CH_APLICAR_DESCUENTOS,PORC_RENDIMIENTO,INCR_VIVO,INCR_CANAL"
            Consulta = Consulta & " FROM TB_TERC_MATANZA"
            Consulta = Consulta & " WHERE COD_TERCERO='" & Replace(Me.Tercero, "'", "''") & "'"
            Datos = _Sesion.Db.DimeValorCampos(Consulta)
            If Datos IsNot Nothing Then
                TipoDefecto = Datos(0).ToString
                ' Only the codes C and V select a radio button. Any other code leaves both
                ' unchecked.
                Select Case TipoDefecto
                    Case "C"
                        Me.OTipo_0.Checked = True
                    Case "V"
                        Me.OTipo_1.Checked = True
                End Select
                Me.TIncrVivo.Text = Datos(3).ToString
                Me.TIncrCanal.Text = Datos(4).ToString
                ' The purchase type and discount flag come from the supplier's settings and cannot
                ' be edited here.
                Me.OTipo_0.Enabled = False
                Me.OTipo_1.Enabled = False
                Me.ChDto.Checked = _Sesion.Db.A_Boolean(Datos(1))
                Me.ChDto.Enabled = False
                Kg = _Sesion.Db.A_Double(Datos(2))
                ' With a zero or missing yield percentage, the live weight is skipped and TNeto
                ' stays empty, which also avoids dividing by zero.
                If Kg <> 0 Then
                    ' Carcass net weight is turned into live weight using the yield percentage.
                    ' For example, 8000 kg at 80 gives 8000 / 0.8 = 10000 kg.
                    NetoVivo = Neto / (Kg / 100)
                    Me.TNeto.Text = Format(NetoVivo, _ST.Core.FormatoPeso)
                End If
            End If
            Consulta = "SELECT PRECIO_LONJA_VIVO,PRECIO_LONJA_CANAL"
            Consulta = Consulta & " FROM TB_PRECIOS_TESTIGO"
            Consulta = Consulta & " WHERE FECHA<=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.Fecha, False)
            ' Newest first, so the row read is the latest price dated on or before the working
            ' date.
            Consulta = Consulta & " ORDER BY FECHA DESC"
            Datos = _Sesion.Db.DimeValorCampos(Consulta)
            If Datos IsNot Nothing Then
                Me.TPrecioVivo.Text = Datos(0).ToString
                Me.TPrecioCanal.Text = Datos(1).ToString
            End If

            Consulta = "SELECT CH_TRANSPORTE,COD_TRANSPORT,TTE_BASE_EUR,P_DTO"
            Consulta = Consulta & " FROM TB_MATANZA_PLANIF"
            Consulta = Consulta & " WHERE PROVEEDOR='" & Replace(Me.Tercero, "'", "''") & "' AND FECHA<=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha(False), False)
            Consulta = Consulta & " ORDER BY FECHA DESC"
            Datos = _Sesion.Db.DimeValorCampos(Consulta)

            If Datos IsNot Nothing Then
                Me.ChTransporte.Checked = _Sesion.Db.A_Boolean(Datos(0))
                Me.TTTE.Text = Datos(1).ToString
                Me.TBaseTte.Text = Datos(2).ToString
                Me.TPDto.Text = Datos(3).ToString
                ' A zero planned discount is treated as none, and the caller's DescuentoPP is used
                ' instead.
                If Me.TPDto.Text.A_Double = 0 Then
                    Me.TPDto.Text = Format(Me.DescuentoPP, "")
                End If
            Else
                Me.TPDto.Text = Format(Me.DescuentoPP, "")
            End If

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BCancelar.Click
        Try
            Me.Cancelado = True
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BAceptar.Click
        Try
            ' Transport cost and carrier are only checked when transport is ticked.
            If Me.ChTransporte.Checked Then
                If Me.TBaseTte.Text.A_Double = 0 Then
                    MsgBox("¿Importe tte?")
                    Exit Sub
                End If
                ' An empty name means the code does not match any known third party.
                If _ST.Core.Empresa.Terceros.DimeNombre(Me.TTTE.Text) = "" Then
                    MsgBox("¿Tercero tte?")
                    Exit Sub
                End If
            End If
            Me.Cancelado = False

            Me.DescuentoPP = Me.TPDto.Text.A_Double
            ' The form is hidden rather than closed, unlike Cancel.
            Me.Hide()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BDivisa_Click(sender As System.Object, e As System.EventArgs) Handles BDivisa.Click
        _ST.Core.Sistema.Monedas.WinPantallaSeleccionar(Me.TDivisa, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub BTTE_Click(sender As System.Object, e As System.EventArgs) Handles BTTE.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(Me.TTTE, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub
    Private Sub ChTransporte_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChTransporte.CheckedChanged
        Me.FrTransporte.Visible = Me.ChTransporte.Checked
    End Sub


    ''' <summary>
    ''' Both radio buttons share this handler. The live-price frame shows only when type V is
    ''' selected.
    ''' </summary>
    Private Sub OTipo_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OTipo_1.CheckedChanged, OTipo_0.CheckedChanged
        Me.FrVivo.Visible = Me.OTipo_1.Checked
    End Sub

    ''' <summary>
    ''' Any change to a reference price or to an increment recalculates both final prices.
    ''' </summary>
    Private Sub TPrecioVivo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TPrecioVivo.TextChanged, TPrecioCanal.TextChanged, TIncrVivo.TextChanged, TIncrCanal.TextChanged
        PonPrecios()
    End Sub

    Private Function PonPrecios() As Boolean
        Try
            ' Each final price is the reference price plus its increment, shown to three decimals.
            ' For example, 1.2 + 0.05 shows as 1.250.
            Me.LPrecioVivo.Text = Format(Me.TPrecioVivo.Text.A_Double + Me.TIncrVivo.Text.A_Double, "0.000")
            Me.LPrecioCanal.Text = Format(Me.TPrecioCanal.Text.A_Double + Me.TIncrCanal.Text.A_Double, "0.000")
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' TPrecio follows the live final price, so it is refreshed each time PonPrecios changes that
    ''' label.
    ''' </summary>
    Private Sub LPrecioVivo_TextChanged(sender As System.Object, e As System.EventArgs) Handles LPrecioVivo.TextChanged
        Me.TPrecio.Text = Me.LPrecioVivo.Text
    End Sub


End Class
End Namespace
