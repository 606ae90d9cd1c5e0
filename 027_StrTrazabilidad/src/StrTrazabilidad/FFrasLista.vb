Imports System.Data.SqlClient
Imports CalriRia.NegociosPedidos

Imports StrLib.SDatos
Imports StrLib.SysDialog
Imports StrLib.StrMensajes
Imports StrLib.SysCalendario
Imports StrLib.SQL
Imports StrLib.Excel
Imports CLib.Libreria


Imports StrGeneradorArchivos
Imports StrMenuDesign
Imports StrSincro

Namespace StrTrazabilidad
Partial Class FFrasLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is declared as IContainer so non-visual components can be added to it. It holds Nothing
    ''' until it is created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'Propiedades para controlar que cuando pasamos de cuentas o rappels el listado no nos elimine nada
    Public FinalizarAlCerrar As Boolean
    ''' <summary>
    ''' A Boolean field starts as False. A caller that never sets this flag gets the False branch of
    ''' whatever code reads it.
    ''' </summary>
    Public EsCompra As Boolean


#Region "Variables y propiedades"

    ''' <summary>
    ''' This holds Nothing until the first assignment. Code that reads it must allow for that case.
    ''' </summary>
    Private UltimaSql As String
    ''' <summary>
    ''' This starts as False when the form is constructed and stays False until something in the
    ''' class sets it.
    ''' </summary>
    Private FormCargado As Boolean
    ''' <summary>
    ''' This also starts as False and is independent of FormCargado. Setting one does not set the
    ''' other.
    ''' </summary>
    Private FormRedimensionado As Boolean

    'Las tablas de las que rellenamos el grid son prop de cada objeto pues dependiendo de si
    'es ventas o compras cuelgan de un sitio o de otro
    Private TablaCab As String
    ''' <summary>
    ''' Like TablaCab, these four names hold Nothing until assigned. Per the comment above, they
    ''' depend on the sales or purchase side, so all of them should be set for the same side as
    ''' TablaCab.
    ''' </summary>
    Private TablaLin As String
    Private TablaRes As String
    Private TablaDet As String
    Private TablaVto As String

    'Propiedad para controlar el filtro inicial de las pedidos
    Private _UltimoFiltro As String

#End Region

    ''' <summary>
    ''' Dim at class level declares a Private field. This field and the next hold Nothing until they
    ''' are created, so any member call on them before that raises NullReferenceException.
    ''' </summary>
    Dim _StrGrid As DorraLor.XtraGridManager
    ''' <summary>
    ''' This field also starts as Nothing and is independent of _StrGrid. Creating one of them does
    ''' not create the other.
    ''' </summary>
    Dim _StrGridLin As DorraLor.XtraGridManager

End Class
End Namespace
