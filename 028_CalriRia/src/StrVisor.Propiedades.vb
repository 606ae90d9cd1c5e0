' Exposes a weighing control's values as properties over an assigned __Logistica object and keeps
' its labels, check boxes and panels in step with that object. The weight, type and box-count
' getters return a default when no object is assigned (0, an empty string, or 1 box), and their
' setters then do nothing. Assigning Logistica, changing NumeroCajas, or a prompt dialog returning
' True each calls RellenaLogistica. RellenaLogistica copies the object's values into the visible
' panels and calls MostrarBrutoTeorico to show or lock the gross-weight entry. The constructor
' runs BorrarValores only after InitializeComponent has created the controls.
Imports CalriRia.__Core
Imports CalriRia.__Core.__Empresa.__Produccion
Imports CalriRia.__Core.Db
Imports CalriRia.__Empresa

Imports DevExpress.XtraEditors
Imports NorsaNia
Imports StrExtensiones
Imports DevExpress.Utils.CommonDialogs

Partial Public Class StrVisor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns the _TimerPeso field as it stands; the getter never creates or replaces the timer.
    ''' </summary>
    Public ReadOnly Property TimerPeso As Timer
        Get
            Return _TimerPeso
        End Get
    End Property

    ''' <summary>
    ''' Setting this stores the object and refreshes every display field at once; assigning Nothing
    ''' instead blanks the record-type labels.
    ''' </summary>
    Public Property Logistica As __Logistica
        Get
            Return _Logistica
        End Get
        Set(value As __Logistica)
            _Logistica = value
            RellenaLogistica()
        End Set
    End Property


    ''' <summary>
    ''' Backed by the ChPesoManual check box rather than by the logistics object, so the value
    ''' survives replacing Logistica.
    ''' </summary>
    Public Property PesoManual As Boolean
        Get
            Return ChPesoManual.Checked
        End Get
        Set(value As Boolean)
            ChPesoManual.Checked = value
        End Set
    End Property


    ''' <summary>
    ''' Selecting the text after focusing means the next typed value replaces it. Returns False when
    ''' the box cannot take focus or when focusing throws.
    ''' </summary>
    Public Function Focus_txtPesoBrutoVisor() As Boolean
        Try
            If TPesoBrutoVisor.CanFocus Then
                TPesoBrutoVisor.Focus()
                TPesoBrutoVisor.SelectAll()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public ReadOnly Property Tara As Decimal
        Get
            If _Logistica Is Nothing Then
                Return 0
            Else : Return _Logistica.Tara
            End If

        End Get
    End Property

    Public ReadOnly Property txtPesoBrutoVisor As TextBox
        Get
            Return TPesoBrutoVisor
        End Get
    End Property


    Public ReadOnly Property lblTara As Label
        Get
            Return LTara
        End Get
    End Property

    Public ReadOnly Property lblPesoNeto As Label
        Get
            Return LPesoNeto
        End Get
    End Property

    ''' <summary>
    ''' A write with no object assigned is ignored, and a write does not redraw the labels; the new
    ''' value appears on the next RellenaLogistica.
    ''' </summary>
    Public Property PesoBrutoVisor As Decimal
        Get
            If _Logistica Is Nothing Then
                Return 0
            Else : Return _Logistica.PesoBrutoVisor
            End If
        End Get
        Set(value As Decimal)
            If _Logistica Is Nothing Then
            Else : _Logistica.PesoBrutoVisor = value
            End If
        End Set
    End Property

    Public ReadOnly Property PesoBrutoConTapas As Decimal
        Get
            If _Logistica Is Nothing Then
                Return 0
            Else : Return _Logistica.PesoBrutoConTapas
            End If
        End Get
    End Property

    Public ReadOnly Property PesoNeto As Decimal
        Get
            If _Logistica Is Nothing Then
                Return 0
            Else : Return _Logistica.PesoNeto
            End If
        End Get
    End Property

    ''' <summary>
    ''' Like TipoCaja, the setter changes the object without redrawing BTipoPalet or the tara
    ''' labels.
    ''' </summary>
    Public Property TipoPalet As String
        Get
            If _Logistica Is Nothing Then
                Return ""
            Else
                Return _Logistica.TipoPalet
            End If
        End Get
        Set(value As String)
            If _Logistica Is Nothing Then
            Else : _Logistica.TipoPalet = value
            End If
        End Set
    End Property

    Public Property TipoCaja As String
        Get
            If _Logistica Is Nothing Then
                Return ""
            Else
                Return _Logistica.TipoCaja
            End If
        End Get
        Set(value As String)
            If _Logistica Is Nothing Then
            Else : _Logistica.TipoCaja = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns 1 rather than 0 when nothing is assigned. Unlike the type setters, a write here
    ''' reruns RellenaLogistica, so the box count and box tara labels update at once.
    ''' </summary>
    Public Property NumeroCajas As Integer
        Get
            If _Logistica Is Nothing Then
                Return 1
            Else
                Return _Logistica.NumeroCajas
            End If
        End Get
        Set(value As Integer)
            If _Logistica Is Nothing Then
            Else
                _Logistica.NumeroCajas = value
                RellenaLogistica()
            End If
        End Set
    End Property

    Public Sub New()

        ' Llamada necesaria al diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        BorrarValores()

    End Sub

    ''' <summary>
    ''' Only when the gross-weight prompt returns True is the display refreshed, and that refresh
    ''' result is returned. Any exception, including one from calling with no object assigned, is
    ''' passed to SW.Util.MostrarError and gives False.
    ''' </summary>
    Public Function WinPantallaPreguntaPesoBruto() As Boolean
        Try
            If Logistica.WinPantallaPreguntaPesoBruto(False) Then
                Return RellenaLogistica()
            Else
                Return False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Follows the same flow as the gross-weight prompt, but opens the tara prompt.
    ''' </summary>
    Public Function WinPantallaPreguntaTara() As Boolean
        Try
            If Logistica.WinPantallaPreguntaTara() Then
                Return RellenaLogistica()
            Else
                Return False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' When the gross weight is calculated, BPeso is hidden and the text box disabled so the weight
    ''' cannot be typed over. Fixed-weight articles also show the theoretical gross in the object's
    ''' weight format. Always returns True.
    ''' </summary>
    Private Function MostrarBrutoTeorico() As Boolean
        If _Logistica Is Nothing Then
            LPesoFijoBruto.Visible = False
        Else
            BPeso.Visible = Not Logistica.ElPesoBrutoEsCalculado
            TPesoBrutoVisor.Enabled = Not Logistica.ElPesoBrutoEsCalculado
            If _Logistica.EsPesoFijo Then
                LPesoFijoBruto.Text = "Peso fijo: Bruto calculado: " & Format(_Logistica.PesoBrutoVisorTeoricoCalculado, _Logistica.Core.FormatoPeso)
                LPesoFijoBruto.Visible = True
            Else
                LPesoFijoBruto.Visible = False


            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' Returns True after a full copy, and False when no object is assigned or when an exception
    ''' was reported.
    ''' </summary>
    Private Function RellenaLogistica() As Boolean
        ' A call made while a refresh is already in progress returns True at once instead of
        ' redoing the work. The Finally block does not run for that call.
        If _RellenandoLogistica AndAlso _Logistica IsNot Nothing Then Return True
        Try
            ' Blanking LTipoRegistro makes the next refresh with an object see a changed type and
            ' call ColocaNombreTipoRegistro. The Finally block still runs on this early return.
            If _Logistica Is Nothing Then
                LTipoRegistro.Text = ""
                BTipoRegistro.Text = ""
                Return False
            End If
            ' Refresh forces the hide to paint now, before the rest of the work runs on the UI
            ' thread. The Finally block shows the label again whether the refresh succeeds or
            ' fails.
            LRellenando.Visible = False
            LRellenando.Refresh()
            _RellenandoLogistica = True

            Dim FormatoPeso = _Logistica.Core.FormatoPeso
            LCodArticulo.Text = _Logistica.CodArticulo
            LNombreArticulo.Text = Logistica.NombreArticulo

            MostrarBrutoTeorico()

            ' ColocaNombreTipoRegistro runs only when the type text changes, for example from CJ
            ' to another type; a refresh with the same type skips it.
            Dim TmpTipoRegistro = LTipoRegistro.Text
            LTipoRegistro.Text = _Logistica.TipoRegistro.ToString
            If TmpTipoRegistro <> LTipoRegistro.Text Then
                ColocaNombreTipoRegistro()
            End If


            ' Only visible panels are filled, and a hidden panel's total tara label is blanked so
            ' no stale total remains. A zero total shows an empty label rather than "+0".
            If PanelPalets.Visible Then
                BTipoPalet.Text = _Logistica.TipoPalet
                CoNPalets.Text = _Logistica.NumeroPalets.ToString
                LTaraPalet.Text = Format(_Logistica.TaraPalet, FormatoPeso) & " kg"
                If _Logistica.TaraPalets = 0 Then
                    LTaraPalets.Text = ""
                Else
                    LTaraPalets.Text = "+" & Format(_Logistica.TaraPalets, FormatoPeso) & " PL"
                End If
            Else
                LTaraPalets.Text = ""
            End If

            If PanelCajas.Visible Then
                BTipoCaja.Text = _Logistica.TipoCaja
                CoNCajas.Text = _Logistica.NumeroCajas.ToString
                LTaraCaja.Text = Format(_Logistica.TaraCaja, FormatoPeso) & " kg"
                If _Logistica.TaraCajas = 0 Then
                    LTaraCajas.Text = ""
                Else
                    LTaraCajas.Text = "+" & Format(_Logistica.TaraCajas, FormatoPeso) & " CJ"
                End If

                If _Logistica.TaraTapa = 0 Then
                    LTaraTapa.Text = ""
                    LTaraTapas.Text = ""
                Else
                    ' The lid tara uses the fixed pattern "0.####", so 0.2500 shows as 0.25,
                    ' instead of FormatoPeso. The lid total is shown only for CJ records.
                    LTaraTapa.Text = "Tapa " & Format(_Logistica.TaraTapa, "0.####")
                    If Logistica.TipoRegistro = __TiposRegistros.tiposRegistro.CJ Then
                        LTaraTapas.Text = "+" & Format(_Logistica.TaraTapas, FormatoPeso)
                    Else
                        'No he definido si se suma las tapas si es otro tipo de registro
                        LTaraTapas.Text = ""
                    End If
                End If

            Else
                LTaraCajas.Text = ""
                LNumeroFlejes.Text = ""
                LTaraTapas.Text = ""
            End If

            If PanelPiezas.Visible Then
                ChDestararUnidades.Checked = _Logistica.DestararUnidades
                LUnidadesCaja.Text = _Logistica.UnidadesCaja.ToString
                CoNPiezas.Text = _Logistica.NumeroUnidades.ToString

                ' ChFijarUds is checked exactly when NumeroUnidadesDato is non-zero.
                If _Logistica.NumeroUnidadesDato = 0 Then
                    ChFijarUds.Checked = False
                Else
                    ChFijarUds.Checked = True

                End If
                If _Logistica.TaraUnidades = 0 Then
                    LTaraPiezas.Text = ""
                Else
                    LTaraPiezas.Text = "+" & Format(_Logistica.TaraUnidades, FormatoPeso) & " PZ"
                End If
            Else
                LTaraPiezas.Text = ""
            End If

            LTara.Text = Format(_Logistica.Tara, FormatoPeso)
            ' The box is rewritten only when its text converts to a different value. Text that
            ' already matches numerically is kept as the user typed it.
            If _Logistica.PesoBrutoVisor - TPesoBrutoVisor.Text.A_Decimal <> 0 Then
                TPesoBrutoVisor.Text = Format(_Logistica.PesoBrutoVisor, FormatoPeso)
            End If
            ' LPesoNetoUdFijo is written only for fixed-weight articles; otherwise it keeps its
            ' earlier text.
            If Logistica.EsPesoFijo Then

                LPesoNetoUdFijo.Text = "Peso neto fijo/ud" & vbCrLf & Logistica.PesoNetoUdFijo.ToString & " kg"
            End If


            ' For example, 40 boxes per pallet shows "40 CJ/PL"; zero leaves the label blank.
            If _Logistica.CajasPalet = 0 Then
                LCajasPalet.Text = ""
            Else
                LCajasPalet.Text = _Logistica.CajasPalet & " CJ/PL"
            End If

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        Finally
            ' Clearing the guard on every exit, errors included, lets later calls refresh again.
            _RellenandoLogistica = False
            LRellenando.Visible = True
        End Try
    End Function



    ''' <summary>
    ''' Unlike NumeroCajas, this has no default for an unassigned object and reads
    ''' Logistica.NumBultos directly.
    ''' </summary>
    Public ReadOnly Property NumBultos As Integer
        Get
            Return Logistica.NumBultos
        End Get
    End Property


End Class
