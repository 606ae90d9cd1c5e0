' Lists for the deposit's data, built on FListaDatos. Each constructor creates its filter boxes
' through NuevoFiltro, and each Preparar hands Consulta a base SELECT, an ordering or grouping
' clause, and (condition, filter text) pairs. FDepoMovCliente reuses FDepoMovim's query and only
' presets its four filters. FDepoConfiguracion lists the current company's CFG_Deposito rows and
' always reports OK when it closes.
Namespace StrTrazabilidad
    ''' <summary>
    ''' The weighings (elements) of the deposit: each one's entry and exit document, article,
    ''' customs code, lot and weights; filtered by document, article, customs code and order.
    ''' </summary>
    Public Class FDepoPesadas
        Inherits FListaDatos
        Friend ReadOnly TDocumento As TextBox
        Friend ReadOnly TArticulo As TextBox
        Friend ReadOnly TAduana As TextBox
        Friend ReadOnly TPedido As TextBox
        Public ReadOnly Property TipoDocumento As String

        Public Sub New(documento As String, codDepo As String, articulo As String, codAduana As String, pedido As String)
            Text = "Depósito: pesadas"
            TipoDocumento = documento
            ' Each filter box is created before it is filled, so callers can open the list already
            ' narrowed to a document, article, customs code or order.
            TDocumento = NuevoFiltro("Documento") : TDocumento.Text = codDepo
            TArticulo = NuevoFiltro("Artículo") : TArticulo.Text = articulo
            TAduana = NuevoFiltro("Cód. aduana") : TAduana.Text = codAduana
            TPedido = NuevoFiltro("Pedido") : TPedido.Text = pedido
        End Sub

        Protected Overrides Sub Preparar()
            ' NETO treats a missing tare as zero: BRUTO 1200 with TARA NULL gives 1200, and with
            ' TARA 200 gives 1000. The LEFT JOIN keeps elements whose entry header is missing,
            ' with an empty customer. The document filter matches the code as either the entry or
            ' the exit document.
            Consulta("SELECT E.ID,E.COD_DEPO_E,E.COD_DEPO_S,C.COD_TERCERO,E.COD_ARTICULO,E.CODIGO_ADUANA,E.Lote,E.N_BULTOS,E.BRUTO,E.TARA,E.BRUTO-COALESCE(E.TARA,0) AS NETO," &
                     "E.FECHA_ENTRADA,E.FECHA_SALIDA,E.UBICACION FROM TB_DEPO_ELEM E LEFT JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E", "E.FECHA_ENTRADA DESC",
                     ("(E.COD_DEPO_E=? OR E.COD_DEPO_S=?)", TDocumento.Text), ("E.COD_ARTICULO=?", TArticulo.Text), ("E.CODIGO_ADUANA=?", TAduana.Text), ("C.REF_TERCERO=?", TPedido.Text))
        End Sub
    End Class

    ''' <summary>The deposit's balances: what each customer holds of each article (elements entered and not yet out).</summary>
    Public Class FDepoSaldos
        Inherits FListaDatos
        Private ReadOnly TTercero As TextBox
        Private ReadOnly TArticulo As TextBox

        Public Sub New()
            Text = "Depósito: saldos por artículos"
            TTercero = NuevoFiltro("Cliente")
            TArticulo = NuevoFiltro("Artículo")
        End Sub

        Protected Overrides Sub Preparar()
            ' An element counts toward the balance while its exit document is NULL or empty. The
            ' inner JOIN drops elements that have no entry header. For each customer and article,
            ' the query counts elements, sums packages and sums the net weight, with a missing
            ' tare taken as zero.
            Consulta("SELECT C.COD_TERCERO,E.COD_ARTICULO,COUNT(*) AS ELEMENTOS,SUM(E.N_BULTOS) AS BULTOS,SUM(E.BRUTO-COALESCE(E.TARA,0)) AS NETO" &
                     " FROM TB_DEPO_ELEM E JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E WHERE (E.COD_DEPO_S IS NULL OR E.COD_DEPO_S='')",
                     "GROUP BY C.COD_TERCERO,E.COD_ARTICULO ORDER BY C.COD_TERCERO,E.COD_ARTICULO",
                     ("C.COD_TERCERO=?", TTercero.Text), ("E.COD_ARTICULO=?", TArticulo.Text))
        End Sub
    End Class

    ''' <summary>The deposit's movements by article: the lines of its entry and exit documents, filtered by party type, party, centre and article.</summary>
    Public Class FDepoMovim
        Inherits FListaDatos
        Friend ReadOnly TTipoTercero As TextBox
        Friend ReadOnly TTercero As TextBox
        Friend ReadOnly TCentro As TextBox
        Friend ReadOnly TArticulo As TextBox

        Public Sub New()
            Text = "Depósito: movimientos"
            TTipoTercero = NuevoFiltro("Tipo", 40)
            TTercero = NuevoFiltro("Tercero")
            TCentro = NuevoFiltro("Centro", 60)
            TArticulo = NuevoFiltro("Artículo")
        End Sub

        Protected Overrides Sub Preparar()
            ' Each row is one document line joined to its header, ordered by date, then by
            ' document, then by line number within the document.
            Consulta("SELECT C.Fecha,C.COD_DEPO,C.TIPO_DOC,C.TIPO_MOV,C.TIPO_TERCERO,C.COD_TERCERO,C.COD_CENTRO,L.NUM_LINEA,L.COD_ARTICULO,L.CONCEPTO,L.NUM_BULTOS,L.KGS,L.Precio" &
                     " FROM TB_DEPO_CAB C JOIN TB_DEPO_LIN L ON L.COD_DEPO=C.COD_DEPO", "C.Fecha,C.COD_DEPO,L.NUM_LINEA",
                     ("C.TIPO_TERCERO=?", TTipoTercero.Text), ("C.COD_TERCERO=?", TTercero.Text), ("C.COD_CENTRO=?", TCentro.Text), ("L.COD_ARTICULO=?", TArticulo.Text))
        End Sub
    End Class

    ''' <summary>The movements of one customer of the deposit.</summary>
    Public Class FDepoMovCliente
        Inherits FDepoMovim

        ''' <summary>
        ''' FDepoMovim's constructor runs first and creates the four filter boxes, so they exist by
        ''' the time they are filled here.
        ''' </summary>
        Public Sub New(tipo As String, tercero As String, centro As String, articulo As String)
            Text = "Depósito: movimientos de " & tercero
            TTipoTercero.Text = tipo
            TTercero.Text = tercero
            TCentro.Text = centro
            TArticulo.Text = articulo
        End Sub
    End Class

    ''' <summary>The deposit's configuration of the company (CFG_Deposito), edited in place; it closes with OK.</summary>
    Public Class FDepoConfiguracion
        Inherits FListaDatos
        Public z_Documento As String = ""

        Public Sub New()
            Text = "Depósito: configuración"
            Tabla = "CFG_Deposito"
        End Sub

        Protected Overrides Sub Preparar()
            ' Only the current company's configuration rows are listed.
            Consulta("SELECT * FROM CFG_Deposito", "", ("Empresa=?", _ST.Core.Sistema.Empresa.Codigo))
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            ' OK is set on every close, however the window was closed, so the caller always sees
            ' OK. It is set before the base call so that FormClosing handlers already see it.
            DialogResult = DialogResult.OK
            MyBase.OnFormClosing(e)
        End Sub
    End Class
End Namespace
