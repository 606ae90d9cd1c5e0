' Shows two grids of today's slaughter lines that refresh themselves on a timer: lines still
' waiting for classification and the eight latest classified ones. Load reads the refresh
' interval, creates one grid manager per grid and runs RehacerLista. RehacerLista fills both grids
' through RellenaLista, rearms Timer1 for the next automatic refresh and starts Timer2, which
' counts the seconds down on LCuentaAtras. F5, BRehacerLista and Timer1 all run the same refresh,
' and closing stops both timers before emptying the grids.
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FInfoGanaderos
    ''' <summary>
    ''' Created in Load. RellenaLista returns False without querying while this is still Nothing.
    ''' </summary>
    Private _StrGridPte As DorraLor.XtraGridManager
    Private _StrGridFin As DorraLor.XtraGridManager

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The timers are stopped first so that no tick can start a refresh while the grids are being
    ''' emptied.
    ''' </summary>
    Private Sub FInfoGanaderos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Timer1.Stop()
            Timer2.Stop()

            If _StrGridPte IsNot Nothing Then _StrGridPte.VaciarLista()
            If _StrGridFin IsNot Nothing Then _StrGridFin.VaciarLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            ' If cleanup fails, the error is shown and the form stays open.
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' F5 runs the same refresh as the button and Timer1. Any error it raises is silently ignored.
    ''' </summary>
    Private Sub FInfoGanaderos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RehacerLista()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FInfoGanaderos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim S As String
        Try
            ' The interval is in seconds. A value that is not numeric leaves the text already in
            ' TIntervalo.
            S = _ST.Core.ParametroConfiguracion("MatVInfoGanSegundos")
            If IsNumeric(S) Then
                TIntervalo.Text = S
            End If

            _StrGridPte = New DorraLor.XtraGridManager(GridPte, _Sesion.Db, "StrT_RomV_Pte", "", "")
            _StrGridFin = New DorraLor.XtraGridManager(GridFin, _Sesion.Db, "StrT_RomV_Fin", "", "")
            RehacerLista()
        Catch ex As Exception
            '... No avisamos nada para no parar la matanza
        End Try
    End Sub

    ''' <summary>
    ''' Each tick lowers the seconds shown by one. For example, with an interval of 3 the label
    ''' shows 2, then 1, and then "..." when Timer2 stops itself. A label that is not numeric is
    ''' left unchanged.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim I As Integer
        Try
            If IsNumeric(LCuentaAtras.Text) Then
                I = CInt(LCuentaAtras.Text) - 1
                If I <= 0 Then
                    LCuentaAtras.Text = "..."
                    Timer2.Stop()
                Else
                    LCuentaAtras.Text = I.ToString
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Timer1 is stopped during loading so that a slow query cannot overlap the next tick. After
    ''' loading, it is rearmed with seconds × 1000; for example, "20" gives 20000 ms. If that value
    ''' is not above zero, Timer1 stays stopped and only F5 or the button refresh the grids.
    ''' </summary>
    Private Function RehacerLista() As Boolean
        Dim I As Integer
        Try
            Timer1.Stop()

            LCuentaAtras.Text = "..##.."
            'Deshabilitamos la Timer todo el tiempo que haya carga

            LCuentaAtras.Text = TIntervalo.Text.A_Integer.ToString
            RellenaLista(_StrGridPte, True)
            RellenaLista(_StrGridFin, False)
            Timer2.Start()

            'Nos guardamos el valor en milisegundos del tiempo
            'transcurrido entre refrescos
            I = TIntervalo.Text.A_Integer * 1000
            Timer1.Interval = I
            If I > 0 Then
                Timer1.Start()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Returns True whenever the query was handed to the grid, even if the grid's own fill failed.
    ''' It returns False only for a Nothing grid or after an exception.
    ''' </summary>
    Private Function RellenaLista(StrGrid As DorraLor.XtraGridManager, Pendiente As Boolean) As Boolean
        Dim S As String
        Try
            If StrGrid Is Nothing Then Return False
            Cursor.Current = Cursors.WaitCursor

            S = "SELECT"
            If Pendiente Then
            Else
                ' The pending list has no row limit. The finished list keeps only the 8 rows with
                ' the highest OrdenMatanza.
                S += " TOP 8"
            End If

            S += " L.Id,L.Linea,L.FechaMatanza,L.OrdenMatanza,L.MarcaPelo MPelo,L.NumeroPelo NPelo"
            S += ",L.Crotal,L.CodArticulo,A.Nombre,L.PesoNetoConOreo Peso"
            ' COALESCE turns a missing part into an empty string, so a NULL age class does not
            ' make the whole column NULL.
            S += ",COALESCE(L.ClasifEdad,'')+COALESCE(L.Clasificacion,'') Clasificación"
            S += ",L.ClasifInterna,L.ClasifInternaT"
            S += ",C.CodTercero,T.Nombre,L.PaisOri,L.PaisCri"
            S += ",L.ExplotacionNacimiento,L.FechaNacimiento,L.EdadMeses,L.EdadDias,L.Sexo,L.Raza"
            S += ",L.ClasifEdad,L.Clasificacion Clasif"
            S += ",L.TipoClasificacion,L.Precinto1"
            S += ",L.PesoBruto,L.Tara,L.PorcOreo,L.NetoDecomisado,L.PesoNeto_SD,L.ResultadoAnalisis Análisis,L.BajaAnteMortem"
            S += ",L.FechaCrea,L.UsuarioCrea,L.IdElem"
            S += " FROM " & _ST.Core.Empresa.TablaTerceros & " T JOIN MV_Partidas C ON T.COD_TERCERO=C.CodTercero"
            S += " JOIN MV_PartidasLin L ON C.Id=L.Id"
            S += " JOIN Articulos A ON L.CodArticulo=A.COD_ARTICULO"

            ' Only lines whose slaughter date is on or after the value built from Now are shown.
            ' Classification being NULL or not decides which grid a line goes to.
            S += " WHERE L.FechaMatanza>=" & _Sesion.Db.SQL.A_Fecha(Now, False)
            If Pendiente Then
                S += " AND L.Clasificacion IS NULL"
            Else
                S += " AND L.Clasificacion IS NOT NULL"
            End If
            S += " ORDER BY L.OrdenMatanza DESC"

            StrGrid.CodigoLista = ""
            If Not StrGrid.RellenaLista(S) Then
                If StrGrid.ErrorEx IsNot Nothing Then
                End If
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            ' The wait cursor is reset in Finally, so it is restored after errors too.
            Cursor.Current = Cursors.Default
        End Try
    End Function

    Private Sub BRehacerLista_Click(sender As Object, e As EventArgs) Handles BRehacerLista.Click
        RehacerLista()
    End Sub

    ''' <summary>
    ''' This is the automatic refresh. RehacerLista stops this timer again until loading is done.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        RehacerLista()
    End Sub


    Public Sub New()
        InitializeComponent()
        SW.Form.Posicion.generarEventosMantenerPosicion(Me)

        SW.Form.AmpliarSystemMenu(Me)

    End Sub

    Private Sub BMas_Click(sender As Object, e As EventArgs) Handles BMas.Click

    End Sub
End Class
End Namespace
