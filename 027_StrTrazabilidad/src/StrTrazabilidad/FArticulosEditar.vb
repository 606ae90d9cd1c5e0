' Holds state for a partial Windows Forms form: three public fields that outside code can read or
' write, and two private fields; no logic is declared here.
Imports System.data.SqlClient
Imports DevExpress.XtraEditors
Imports StrControles
Imports StrLib
Imports NorsaNia
Imports StrProduccion
Imports CalriRia

Namespace StrTrazabilidad
Partial Public Class FArticulosEditar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are plain public fields, not properties, so other code can read or write them directly
    ''' with no validation or change notification.
    ''' </summary>
    Public CodArticulo As String
    Public FinalizarAlCerrar As Boolean

    Public PlantillaNuevoArticulo As String

    Dim _FormDatos As DorraLor.__XtraForm.__Datos
    Dim _Vinculos As DorraLor.__Vinculos

End Class
End Namespace
