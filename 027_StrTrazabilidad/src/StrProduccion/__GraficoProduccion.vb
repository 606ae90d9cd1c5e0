' Sums the boxes of the day's pallets, grouped by centre, production line or platform, and draws
' them as horizontal bars in a PictureBox. __GraficoProduccion keeps the date as text and an
' optional article. Datos runs the grouped query and Dibujar paints the rows onto a new bitmap
' that replaces the picture's image. Its constructor draws once straight away. FGraficoProduccion
' holds one such chart and redraws it when the date, the grouping or the picture's size changes.
Namespace StrProduccion
    ''' <summary>
    ''' The chart of the day's pallets (P_PaletsAut) drawn into a picture box: boxes per centre,
    ''' per production line or per platform, for one article when filtroArticulo is set.
    ''' </summary>
    Public Class __GraficoProduccion
        ''' <summary>
        ''' The order must match CoTipo's items, since the window casts SelectedIndex to this type.
        ''' </summary>
        Public Enum tiposGrafico
            PT_XCentro
            Lineas
            Plataforma
        End Enum

        Private ReadOnly _db As SL.__DB
        Private ReadOnly _pict As PictureBox
        ''' <summary>
        ''' Text parsed by Datos with Date.TryParse; when it cannot be parsed, today is used.
        ''' </summary>
        Public fecha As String
        Public filtroArticulo As String

        Public Sub New(db As SL.__DB, pict As PictureBox, fecha As String, tipo As tiposGrafico, filtroArticulo As String)
            _db = db
            _pict = pict
            Me.fecha = fecha
            Me.filtroArticulo = filtroArticulo
            Dibujar(tipo)
        End Sub

        ''' <summary>The sums of the chart: group and boxes (and the boxes still missing).</summary>
        Public Function Datos(tipo As tiposGrafico) As DataTable
            Dim campo = If(tipo = tiposGrafico.Lineas, "LineaProduccion", If(tipo = tiposGrafico.Plataforma, "Plataforma", "Centro"))
            Dim dia As Date
            If Not Date.TryParse(fecha, dia) Then dia = Today
            Dim sql = "SELECT COALESCE(" & campo & ",'') AS Grupo,SUM(COALESCE(NumCajasFinales,0)) AS Cajas,SUM(COALESCE(CajasFaltan,0)) AS Faltan FROM P_PaletsAut" &
                      " WHERE FechaProd>=@p0 AND FechaProd<@p1"
            If filtroArticulo <> "" Then sql &= " AND CodArticulo=@p2"
            ' The range from midnight to the next midnight covers every time within the day.
            Return ConsultaDT(_db, sql & " GROUP BY " & campo & " ORDER BY " & campo, dia.Date, dia.Date.AddDays(1), filtroArticulo)
        End Function

        Public Function Dibujar(tipo As tiposGrafico) As Boolean
            Dim dt = Datos(tipo)
            ' Minimum sizes give a tiny or collapsed picture box a usable bitmap.
            Dim w = Math.Max(_pict.Width, 200), h = Math.Max(_pict.Height, 100)
            Dim bmp As New Bitmap(w, h)
            Using g = Graphics.FromImage(bmp), f As New Font("Tahoma", 9)
                g.Clear(Color.White)
                ' Starting at 1 avoids dividing by zero when there are no rows or all sums are
                ' zero. The longest bar, boxes plus missing boxes, spans w - 130 pixels.
                Dim maximo = 1.0
                For Each r As DataRow In dt.Rows
                    maximo = Math.Max(maximo, SL.__DB.__A_Double(r("Cajas")) + SL.__DB.__A_Double(r("Faltan")))
                Next
                ' With h = 300 and 4 rows, 290 \ 4 = 72, capped to 30. With 20 rows, each gets 14.
                Dim alto = If(dt.Rows.Count = 0, 0, Math.Min(30, (h - 10) \ dt.Rows.Count))
                Dim y = 5
                For Each r As DataRow In dt.Rows
                    Dim cajas = SL.__DB.__A_Double(r("Cajas")), faltan = SL.__DB.__A_Double(r("Faltan"))
                    ' With w = 800 and maximo 200, each box is 3.35 px, so 100 boxes draw 335 px
                    ' of blue followed by grey for the missing ones.
                    Dim ancho = (w - 130) / maximo
                    g.DrawString(r("Grupo").ToString, f, Brushes.Black, 2, y)
                    g.FillRectangle(Brushes.SteelBlue, 100, y, CSng(cajas * ancho), alto - 4)
                    g.FillRectangle(Brushes.LightGray, CSng(100 + cajas * ancho), y, CSng(faltan * ancho), alto - 4)
                    g.DrawString(cajas.ToString, f, Brushes.Black, 102, y)
                    y += alto
                Next
                If dt.Rows.Count = 0 Then g.DrawString("Sin palets el " & fecha, f, Brushes.Gray, 5, 5)
            End Using
            _pict.Image = bmp
            Return True
        End Function
    End Class

    ''' <summary>The production chart window: a day and the grouping chosen.</summary>
    Public Class FGraficoProduccion
        Inherits Form
        Private ReadOnly _grafico As __GraficoProduccion
        Private ReadOnly TFecha As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private ReadOnly CoTipo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly Pict As New PictureBox With {.Dock = DockStyle.Fill}

        Public Sub New(db As SL.__DB)
            Text = "Gráfico de producción"
            Size = New Size(800, 500)
            CoTipo.Items.AddRange({"Centros", "Líneas", "Plataformas"})
            CoTipo.SelectedIndex = 0
            Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
            barra.Controls.AddRange({TFecha, CoTipo})
            Controls.Add(Pict)
            Controls.Add(barra)
            _grafico = New __GraficoProduccion(db, Pict, Format(TFecha.Value, "d"), __GraficoProduccion.tiposGrafico.PT_XCentro, "")
            AddHandler TFecha.ValueChanged, Sub() Dibujar()
            AddHandler CoTipo.SelectedIndexChanged, Sub() Dibujar()
            ' The image is redrawn at the new size, so bars keep fitting the window.
            AddHandler Pict.Resize, Sub() Dibujar()
        End Sub

        Private Sub Dibujar()
            ' Short date in the current culture, which Datos parses back with the same culture.
            _grafico.fecha = Format(TFecha.Value, "d")
            _grafico.Dibujar(CType(CoTipo.SelectedIndex, __GraficoProduccion.tiposGrafico))
        End Sub
    End Class
End Namespace
