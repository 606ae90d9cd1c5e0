Namespace StrTrazabilidad
    ''' <summary>
    ''' Import of the registers of the Bizerba scales: the files of the folder set in parameter
    ''' BizerbaRutaRegistros (one register a line: Bizerba code;net kilos[;lot]). Each register
    ''' becomes an element of its article (Bizerba.DimeCodArticulo) in the warehouse, and each file
    ''' imported moves to the folder Importados inside. With z_PulsarPlay the import starts at once.
    ''' </summary>
    Public Class FBizerbaImportarRegistros
        Inherits FListaDatos
        Public z_PulsarPlay As Boolean
        Private _carpeta As String = ""

        Public Sub New()
            Text = "Importar registros de Bizerba"
            Dim bImportar As New Button With {.Text = "Importar", .AutoSize = True}
            AddHandler bImportar.Click, Sub() Importar()
            Barra.Controls.Add(bImportar)
        End Sub

        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            If z_PulsarPlay Then Importar()
        End Sub

        ''' <summary>The registers waiting in the folder.</summary>
        Public Overrides Sub Rellenar()
            _carpeta = _ST.Core.ParametroConfiguracion("BizerbaRutaRegistros")
            Dim dt As New DataTable
            For Each c In {"Archivo", "CodBizerba", "Articulo", "Kilos", "Lote"}
                dt.Columns.Add(c)
            Next
            If _carpeta <> "" AndAlso IO.Directory.Exists(_carpeta) Then
                For Each archivo In IO.Directory.GetFiles(_carpeta)
                    For Each linea In IO.File.ReadAllLines(archivo)
                        Dim p = linea.Split(";"c)
                        If p.Length < 2 OrElse p(0).Trim = "" Then Continue For
                        dt.Rows.Add(IO.Path.GetFileName(archivo), p(0).Trim, StrT.Utilidades.Bizerba.DimeCodArticulo(p(0).Trim), p(1).Trim, If(p.Length > 2, p(2).Trim, ""))
                    Next
                Next
            End If
            Grid.DataSource = dt
            LInfo.Text = dt.Rows.Count & " registros en " & If(_carpeta = "", "(parámetro BizerbaRutaRegistros sin definir)", _carpeta)
        End Sub

        Private Sub Importar()
            Dim dt = TryCast(Grid.DataSource, DataTable)
            If dt Is Nothing Then Return
            Dim n = 0
            For Each r As DataRow In dt.Rows
                Dim el As New Elemento
                Dim log = CalriRia.__Logistica.__NuevaLogistica_CT(_ST.Core, r("Articulo").ToString, 0, CDec(SL.__DB.__A_Double(r("Kilos"))), 1)
                el.AsignarDatosBasicos(log, "F", "Transformacion", "Almacen", Now, Now, "BIZERBA", "", r("Lote").ToString)
                If el.GrabarNuevo() <> "" Then n += 1
            Next
            Dim importados = IO.Path.Combine(_carpeta, "Importados")
            For Each archivo In dt.AsEnumerable.Select(Function(r) r("Archivo").ToString).Distinct
                IO.Directory.CreateDirectory(importados)
                IO.File.Move(IO.Path.Combine(_carpeta, archivo), IO.Path.Combine(importados, Format(Now, "yyyyMMddHHmmss_") & archivo))
            Next
            Rellenar()
            LInfo.Text = n & " registros importados"
        End Sub
    End Class
End Namespace
