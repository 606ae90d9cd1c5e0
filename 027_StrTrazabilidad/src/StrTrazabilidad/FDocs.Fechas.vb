' Sets up the FDocs form's date view and its behaviour on activation. On activation the form
' maximizes itself and raises the _FormActivado flag. CargarGridFechas fills StrGrFecha.StrGr with
' three columns and one labelled row per kind of document date. It picks the wording of row 2, and
' whether a ninth row exists, from z_TipoDoc. It returns True when the grid is built; on any
' exception it reports through MostrarError and returns False.
Option Strict Off
Imports System.Data.OleDb
Imports SW.Util
Imports StrLib.mUtilidades
Imports StrMaestro.M
Imports StrMaestro.Bd
Imports StrControles
Imports StrInformes
Imports StrLib.mInformes
Imports StrTrazabilidad.StrT.Doc
Imports StrTrazabilidad.St
Imports StrTrazabilidad.StrT
Imports StrMaestro
Imports StrPrint
Imports CalriRia
Imports StrLib.StrConstantes.c
Imports DrameZa
Imports DorraLor
Imports NorsaNia
Namespace StrTrazabilidad
Partial Public Class FDocs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are public WithEvents fields, so handlers elsewhere in the partial class can
    ''' attach to them through Handles clauses.
    ''' </summary>
    Public WithEvents Label1 As Label
    Public WithEvents Label9 As Label
    Public WithEvents Label11 As Label
    Public WithEvents Label21 As Label
    Public WithEvents Label20 As Label
    Public WithEvents Label18 As Label
    Public WithEvents TextBox1 As TextBox
    Public WithEvents Button1 As Button
    Public WithEvents Label12 As Label
    Public WithEvents TextBox2 As TextBox
    Public WithEvents Button2 As Button
    Public WithEvents Button3 As Button
    Public WithEvents TextBox3 As TextBox
    Public WithEvents TextBox4 As TextBox
    Public WithEvents Button4 As Button
    Public WithEvents TextBox6 As TextBox
    Public WithEvents Button6 As Button
    Public WithEvents Button7 As Button
    Public WithEvents TextBox7 As TextBox
    Public WithEvents Label13 As Label
    Public WithEvents Label14 As Label
    Public WithEvents Label15 As Label
    Public WithEvents Label16 As Label
    Public WithEvents Label17 As Label
    Public WithEvents Label19 As Label
    Public WithEvents TextBox5 As TextBox
    Public WithEvents TextBox8 As TextBox
    Public WithEvents Label22 As Label
    Public WithEvents Label23 As Label
    Public WithEvents TextBox9 As TextBox
    Public WithEvents Label24 As Label
    Public WithEvents TextBox10 As TextBox
    Public WithEvents Label25 As Label
    Public WithEvents TextBox11 As TextBox
    Public WithEvents Label26 As Label
    Public WithEvents TextBox12 As TextBox
    Public WithEvents Label27 As Label
    Public WithEvents Label29 As Label
    Public WithEvents Label28 As Label
    Public WithEvents Label31 As Label
    Public WithEvents Label30 As Label
    Public WithEvents TReferencia As TextBox
    Public WithEvents Label32 As Label
    Public WithEvents Label33 As Label
    Public WithEvents Label34 As Label

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the form is maximized again each time.
    ''' Any exception here is swallowed without notice.
    ''' </summary>
    Private Sub FDocs_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            Me.WindowState = FormWindowState.Maximized
            _FormActivado = True
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each call appends columns and rows, so it must run only once per form; a second call would
    ''' duplicate the layout.
    ''' </summary>
    Private Function CargarGridFechas() As Boolean
        Try
            StrGrFecha.StrGr.RowHeadersVisible = False

            StrGrFecha.StrGr.Columns.Add("Fecha", "Fecha")
            StrGrFecha.StrGr.Columns.Add("Desde", "Desde")
            StrGrFecha.StrGr.Columns.Add("Hasta", "Hasta")

            ' Column 0 holds fixed row captions, so it is read-only and highlighted; only the
            ' Desde and Hasta cells stay editable.
            StrGrFecha.StrGr.Columns.Item(0).ReadOnly = True
            StrGrFecha.StrGr.Columns.Item(0).DefaultCellStyle.BackColor = Color.Yellow
            StrGrFecha.StrGr.Columns.Item(0).Width = 75
            StrGrFecha.StrGr.Columns.Item(1).Width = 70
            StrGrFecha.StrGr.Columns.Item(2).Width = 70

            ' Eight rows, indices 0 to 7, match the captions assigned below. Item takes (column,
            ' row), so Item(0, 2) is the caption cell of the third row.
            StrGrFecha.StrGr.Rows.Add()
            StrGrFecha.StrGr.Rows.Add()
            StrGrFecha.StrGr.Rows.Add()
            StrGrFecha.StrGr.Rows.Add()
            StrGrFecha.StrGr.Rows.Add()
            StrGrFecha.StrGr.Rows.Add()
            StrGrFecha.StrGr.Rows.Add()
            StrGrFecha.StrGr.Rows.Add()

            StrGrFecha.StrGr.Item(0, 0).Value = "Fecha"
            StrGrFecha.StrGr.Item(0, 1).Value = "Conformación"
            ' The row 2 caption depends on the document family; for a type not listed here the
            ' cell is left empty.
            Select Case z_TipoDoc
                Case StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeV, StrTrazabilidad.StrT.Doc.TiposDocumentos.OfeC
                    StrGrFecha.StrGr.Item(0, 2).Value = "Aceptación"
                Case StrTrazabilidad.StrT.Doc.TiposDocumentos.PedV, StrTrazabilidad.StrT.Doc.TiposDocumentos.PedC
                    StrGrFecha.StrGr.Item(0, 2).Value = "Servido"
                Case StrTrazabilidad.StrT.Doc.TiposDocumentos.AlbV, StrTrazabilidad.StrT.Doc.TiposDocumentos.AlbC
                    StrGrFecha.StrGr.Item(0, 2).Value = "Preparación"
                Case StrTrazabilidad.StrT.Doc.TiposDocumentos.FraV, StrTrazabilidad.StrT.Doc.TiposDocumentos.FraC
                    StrGrFecha.StrGr.Item(0, 2).Value = "Cierre"
            End Select
            StrGrFecha.StrGr.Item(0, 3).Value = "Exportación"
            StrGrFecha.StrGr.Item(0, 4).Value = "Creación"
            StrGrFecha.StrGr.Item(0, 5).Value = "Modificación"
            StrGrFecha.StrGr.Item(0, 6).Value = "Anulación"
            StrGrFecha.StrGr.Item(0, 7).Value = "Impresión"
            ' Only PedV and AlbV get a ninth row. It has to be added before Item(0, 8) is written,
            ' because that index does not exist in the default eight-row grid.
            Select Case z_TipoDoc
                Case TiposDocumentos.PedV, TiposDocumentos.AlbV
                    StrGrFecha.StrGr.Rows.Add()
                    StrGrFecha.StrGr.Item(0, 8).Value = "Expedición"
                Case Else
            End Select

            ' Turning these off after the rows are added fixes the count at 8 or 9 and drops any
            ' new-row placeholder.
            StrGrFecha.StrGr.AllowUserToAddRows = False
            StrGrFecha.StrGr.AllowUserToDeleteRows = False
            StrGrFecha.StrGr.AllowUserToOrderColumns = False
            Return True
        Catch ex As System.Exception
            ' Execution then leaves the function without a Return, so it yields the Boolean
            ' default, False.
            MostrarError(ex, "")
        End Try
    End Function

End Class

End Namespace
