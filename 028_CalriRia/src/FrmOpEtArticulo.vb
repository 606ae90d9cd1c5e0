' Lets the user pick an article and one of its breakdowns, shows that breakdown's component
' elements, and returns the chosen pair through public fields. On load the article list is filled
' first, limited to Familia when that is set, and then the breakdown list. Choosing an article
' refills the breakdowns, and choosing a breakdown refills the element list. Every list entry is
' built from the first two query columns as code, dash, name. Accept closes only when both
' selections stay non-empty after VCad. Cancel clears them, so the caller can treat empty fields
' as no choice.
Imports SL.Datos
Imports SW.Util
Imports StrExtensiones

Public Class FrmOpEtArticulo
    Private _core As __Core
    ''' <summary>
    ''' Optional family filter, read only by RellenaArticulos during Load, so it must be assigned
    ''' before the form is shown.
    ''' </summary>
    Public Familia As String
    ''' <summary>
    ''' Result fields, also overwritten each time the element list is refilled, not only on Accept.
    ''' </summary>
    Public Articulo As String
    Public Despiece As String

    Public Sub New(core_ As __Core)
        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        _core = core_

    End Sub

    Private Sub BAceptar_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles BAceptar.Click
        Try

            Me.Articulo = LArticulo.Text
            Me.Despiece = LDespiece.Text
            ' VCad is applied with the same dash used to build the list entries, and only then are
            ' the values checked for emptiness.
            Me.Articulo = VCad(Articulo, "-")
            Me.Despiece = VCad(Despiece, "-")
            If Articulo <> "" And Despiece <> "" Then Me.Close() Else DarMensaje("SELECCIONE DATOS")

        Catch ex As Exception

            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the current article and breakdown text, clears the element list, then lists that
    ''' breakdown's elements in their D.ORDEN order. Returns False only when a selection is missing
    ''' or an error is caught. An empty result still returns True, leaving the list empty.
    ''' </summary>
    Private Function RellenaListaDespiece() As Boolean
        Try
            Me.Articulo = LArticulo.Text
            Me.Despiece = LDespiece.Text

            Me.LListaDespiece.Items.Clear()

            If Articulo <> "" And Despiece <> "" Then

                Articulo = VCad(Articulo, "-")
                Despiece = VCad(Despiece, "-")
                Dim SQL1 As String
                SQL1 = "SELECT A.COD_ARTICULO,A.NOMBRE FROM ARTICULOS AS A, TB_DESPIECE_ELEM AS D "
                SQL1 += " WHERE A.COD_ARTICULO=D.COD_ELEMENTO"
                ' Single quotes are doubled so each value stays inside its SQL string literal.
                SQL1 += " AND D.COD_ARTICULO='" & Articulo.Replace("'", "''") & "'"
                SQL1 += " AND D.COD_DESPIECE='" & Despiece.Replace("'", "''") & "'"
                SQL1 += " ORDER BY D.ORDEN,A.COD_ARTICULO"


                Dim dt As DataTable
                dt = _core.dbE.DataTable(SQL1, Nothing, "Table", False)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    Return True
                End If
                For Each dr As DataRow In dt.Rows
                    Dim Cadena As String = dr(0).ToString & "-" & dr(1).ToString


                    Me.LListaDespiece.Items.Add(Cadena)
                Next
                Return True
            Else
                DarMensaje("SELECCIONE DATOS")
                Return False
            End If
        Catch ex As Exception

            MostrarError(ex, "")
            Return False

        End Try
    End Function

    Private Sub BCancelar_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles BCancelar.Click
        ' Emptying both fields lets the caller tell a cancel apart from an accepted choice.
        Me.Articulo = ""
        Me.Despiece = ""
        Me.Close()
    End Sub

    Private Sub FrmOpEtArticulo_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        ' Articles are filled first because RellenaDespieces filters on LArticulo.Text.
        RellenaArticulos()
        Me.RellenaDespieces()

    End Sub
    ''' <summary>
    ''' With no article selected the extra filter stays empty, so every breakdown with at least one
    ''' element row is listed. DISTINCT collapses the one row per element that the join produces.
    ''' </summary>
    Private Function RellenaDespieces() As Boolean
        Try
            Dim SQL As String
            Dim CadDesp As String
            Dim Where As String = ""
            CadDesp = LArticulo.Text
            If CadDesp <> "" Then
                CadDesp = VCad(CadDesp, "-")
                Where = " AND L.COD_ARTICULO='" & CadDesp.Replace("'", "''") & "'"
            End If


            SQL = "SELECT DISTINCT L.COD_DESPIECE,D.DESCRIPCION "
            SQL = SQL & " FROM TB_DESPIECES D,TB_DESPIECE_ELEM L "
            SQL = SQL & " WHERE D.COD_DESPIECE=L.COD_DESPIECE"
            SQL = SQL & Where
            SQL = SQL & " ORDER BY L.COD_DESPIECE"

            Me.LDespiece.Items.Clear()

            Dim dt As DataTable
            dt = _core.dbE.DataTable(SQL, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Return True
            End If
            For Each dr As DataRow In dt.Rows

                Dim Cadena As String = dr(0).ToString & "-" & dr(1).ToString


                Me.LDespiece.Items.Add(Cadena)
            Next
            Return True
        Catch ex As Exception

            MostrarError(ex, "")
            Return False

        End Try

    End Function
    Private Function RellenaArticulos() As Boolean
        Dim SqlArt As String

        Try
            SqlArt = "SELECT DISTINCT A.COD_ARTICULO,A.NOMBRE "
            ' The joins keep only articles that have breakdown rows and whose family matches a
            ' TB_FAMILIAS code.
            SqlArt = SqlArt & " FROM TB_DESPIECE_ELEM AS D,TB_FAMILIAS AS F,ARTICULOS AS A "
            SqlArt = SqlArt & " WHERE D.COD_ARTICULO=A.COD_ARTICULO AND A.FAMILIA=F.CODIGO "
            If Familia <> "" Then
                SqlArt = SqlArt & " AND A.FAMILIA=" & Familia.SQL_EntreComillas("'")
            End If
            SqlArt = SqlArt & " ORDER BY A.COD_ARTICULO"
            Me.LArticulo.Items.Clear()

            Dim dt As DataTable = _core.dbE.DataTable(SqlArt, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Return True
            End If
            For Each dr As DataRow In dt.Rows

                Dim Cadena As String = dr(0).ToString & "-" & dr(1).ToString

                Me.LArticulo.Items.Add(Cadena)

            Next

            Return True
        Catch ex As Exception

            MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub LArticulo_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles LArticulo.SelectedIndexChanged
        Try

            RellenaDespieces()
            ' A lone breakdown is selected automatically. SetSelected raises
            ' LDespiece_SelectedIndexChanged, which fills the component list. Otherwise the list
            ' stays empty until a breakdown is chosen.
            If Me.LDespiece.Items.Count = 1 Then
                Me.LDespiece.SetSelected(0, True)
            Else
                ' Clearing stops elements of the previously selected article's breakdown from
                ' staying visible.
                Me.LListaDespiece.Items.Clear()
            End If

        Catch ex As Exception

            MostrarError(ex, "")

        End Try
    End Sub

    Private Sub LDespiece_SelectedIndexChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles LDespiece.SelectedIndexChanged
        Me.RellenaListaDespiece()
    End Sub

End Class
