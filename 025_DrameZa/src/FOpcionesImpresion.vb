' Copies every field of a ConfiguracionImpresion into the dialog's controls when the dialog is
' built, and writes them back to Configuracion only when Aceptar is clicked. Closing the dialog
' any other way leaves Configuracion as it came in. The empty printer name and the "(Defecto)"
' entry are converted into each other in both directions.
Imports System.Drawing.Printing

''' <summary>How a print runs: printer, copies, preview, buffer, PDF file and its mail.</summary>
Public Class FOpcionesImpresion
    Public Configuracion As ControlImpresion.ConfiguracionImpresion

    Public Sub New(ByVal Conf As ControlImpresion.ConfiguracionImpresion)
        InitializeComponent()
        Configuracion = Conf
        ' The two fixed entries come before the installed printers; "{PREGUNTAR}" is kept as
        ' typed, while "(Defecto)" stands for an empty Impresora.
        CoImpresora.Items.AddRange({"(Defecto)", "{PREGUNTAR}"})
        For Each Nombre As String In PrinterSettings.InstalledPrinters
            CoImpresora.Items.Add(Nombre)
        Next
        CoImpresora.Text = If(Conf.Impresora = "", "(Defecto)", Conf.Impresora)
        ' Keeps the copy count within 0..999 before it reaches the control, e.g. 1500 shows as 999
        ' and -2 as 0.
        NCopias.Value = Math.Max(0, Math.Min(999, Conf.NumeroCopias))
        ChVistaPrevia.Checked = Conf.VistaPrevia
        ChMostrarEstado.Checked = Conf.MostrarEstado
        ChBuffer.Checked = Conf.ImprimirEnBuffer
        ChGenerarPdf.Checked = Conf.GenerarPdf
        TArchivoPdf.Text = Conf.ArchivoPdf
        ChAbrirPdf.Checked = Conf.AbrirPdf
        ChEnviarMail.Checked = Conf.EnviarMailPdf
    End Sub

    Private Sub BArchivoPdf_Click(sender As Object, e As EventArgs) Handles BArchivoPdf.Click
        Dim Archivo As String = SW.Util.FormGuardarArchivo("Archivo PDF a generar", TArchivoPdf.Text, "Archivos PDF|*.pdf")
        ' Both statements after Then run only when a file was chosen, so picking a file also ticks
        ' PDF generation.
        If Archivo <> "" Then TArchivoPdf.Text = Archivo : ChGenerarPdf.Checked = True
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' Any printer name other than "(Defecto)" is stored exactly as it appears in the box, even
        ' one that was typed in.
        Configuracion.Impresora = If(CoImpresora.Text = "(Defecto)", "", CoImpresora.Text)
        Configuracion.NumeroCopias = CInt(NCopias.Value)
        Configuracion.VistaPrevia = ChVistaPrevia.Checked
        Configuracion.MostrarEstado = ChMostrarEstado.Checked
        Configuracion.ImprimirEnBuffer = ChBuffer.Checked
        Configuracion.GenerarPdf = ChGenerarPdf.Checked
        Configuracion.ArchivoPdf = TArchivoPdf.Text
        Configuracion.AbrirPdf = ChAbrirPdf.Checked
        Configuracion.EnviarMailPdf = ChEnviarMail.Checked
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
