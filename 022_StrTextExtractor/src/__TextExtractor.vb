' Adds a helper that writes timestamped messages to a list control used as the extractor's log.
Imports SW
Imports System
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports SL.Sistema.Archivo.Entorno
Imports SL.Sistema.Archivo
Imports SL.Datos
Imports Microsoft.VisualBasic.FileIO
Imports NorsaNia
Imports DevExpress.XtraEditors

Imports SW.__DB

Partial Public Class __TextExtractor

#Region "Sección Funciones para Leer Parámetros"
    ''' <summary>
    ''' Returns False when no list is given; otherwise adds the entry in the general date-time
    ''' format and scrolls it into view.
    ''' </summary>
    Public Function RegistrarLogLista(listaLog As ListBoxControl, msg As String) As Boolean
        If listaLog Is Nothing Then
            Return False
        End If

        listaLog.Items.Add(Format(Now, "G") & " - " & msg)
        listaLog.MakeItemVisible(listaLog.Items.Count - 1)
        Return True
    End Function


#End Region

End Class
