' Builds part of the FDoc form. The constructor creates the designer controls, read-only integers
' fix the position of each column in the lines grid, and a few mutable fields carry editing state
' between events. Dispose frees the designer's component container before handing off to the base
' form.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports NorsaNia
Imports CalriRia

Namespace StrTrazabilidad
Partial Public Class FDoc
    Inherits System.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Else"

#Region "Declarar Variables"

    'Columnas del gridView de Lineas
    Private ReadOnly _ColLinea As Integer = 0
    ''' <summary>
    ''' Indices are consecutive from 0 to 26, so inserting a grid column means shifting every later
    ''' value by one.
    ''' </summary>
    Private ReadOnly _ColOrden As Integer = 1
    Private ReadOnly _ColBuscar As Integer = 2
    Private ReadOnly _ColCodigo As Integer = 3
    Private ReadOnly _ColNombre As Integer = 4
    Private ReadOnly _ColEstado As Integer = 5
    Private ReadOnly _ColMarca As Integer = 6
    Private ReadOnly _ColDescripcion As Integer = 7
    Private ReadOnly _ColUnidades As Integer = 8
    Private ReadOnly _ColTipoUd As Integer = 9
    Private ReadOnly _ColKg As Integer = 10
    Private ReadOnly _ColTipoPrecio As Integer = 11
    Private ReadOnly _ColCantidad As Integer = 12
    Private ReadOnly _ColUd As Integer = 13
    Private ReadOnly _ColPrecio As Integer = 14
    Private ReadOnly _ColImporte As Integer = 15
    Private ReadOnly _ColDto1 As Integer = 16
    Private ReadOnly _ColDto2 As Integer = 17
    Private ReadOnly _ColDto3 As Integer = 18
    Private ReadOnly _ColDto4 As Integer = 19
    Private ReadOnly _ColDto5 As Integer = 20
    Private ReadOnly _ColImporteDesc As Integer = 21
    Private ReadOnly _ColImporteNeto As Integer = 22
    Private ReadOnly _ColTipIva As Integer = 23
    Private ReadOnly _ColCentroCoste As Integer = 24
    Private ReadOnly _ColCentroCoste2 As Integer = 25
    Private ReadOnly _ColCentroCoste3 As Integer = 26

    Private _CodigoHaCambiado As Integer = 0 'Para controlar los cambios de los textBoxEdit de número
    Private _ColBuscarHaCambiado As Boolean = False

    'Para conocer la tarifa base del cliente
    Private _TarifaBase As String = "?"

#End Region

#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are freed only on explicit disposal and only when the container
        ' exists; during finalization disposing is False and they are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so the form's own resources are released too.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms

End Class
End Namespace
