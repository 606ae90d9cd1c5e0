' Declares the state of a Windows Forms form: public strings and a flag that outside code can
' assign, plus private fields held per form instance.
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel
Imports StrExtensiones.StrExtensiones
Imports DrameZa
Imports StrControles

Namespace StrTrazabilidad
Partial Public Class FFra
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are public fields, so any code holding the form can set them directly.
    ''' </summary>
    Public CodFra, TipoDoc As String
    Public EsCompra As Boolean

    Private _Eventos As SW.Form.__Eventos

    ''' <summary>
    ''' None of these strings has an initializer, so each is Nothing until assigned.
    ''' </summary>
    Private TablaCab As String
    Private TablaLin As String
    Private TablaRes As String
    Private TablaDet As String

    Private FMTMoneda As String
    Private EjercFRA As String

    ''' <summary>
    ''' Until assigned, the Boolean fields are False and TipoIrpf is 0.
    ''' </summary>
    Private _Editable As Boolean
    Private TipoIrpf As Double
    Private Tarifa As String
    Private FraCDefinitivaDirect As Boolean
    Private colorCambio As Color
End Class
End Namespace
