' Declares the fields of a Windows Forms form as one part of a partial class: public and private
' strings, two flags, an events object and two grid managers.
Imports DevExpress.Utils.Menu
Imports System.Data.SqlClient
Imports PelvoTra

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class FAlbCLista
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public, so code outside the class can assign it; it starts as Nothing.
    ''' </summary>
    Public _Iniciar_P_A As String

    Private _UltimaSql As String
    Private _UltimoFiltro As String
    ''' <summary>
    ''' Both flags start as False, the Boolean default.
    ''' </summary>
    Private _FormActivado As Boolean
    Private _FormCargado As Boolean

    Private _Eventos As SW.Form.__Eventos

    Private _StrGrid As DorraLor.XtraGridManager
    Private _StrGridLineas As DorraLor.XtraGridManager


    Private _TablaC As String
    Private _TablaL As String
    Private _TablaR As String

End Class
End Namespace
