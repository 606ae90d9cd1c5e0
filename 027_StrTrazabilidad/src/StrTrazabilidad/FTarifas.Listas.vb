Namespace StrTrazabilidad

    ' What FTarifas calls: the list of price lists, the prices of the
    ' one chosen (in the column order of _ColTarifa.._ColObs), the condition that finds a price row,
    ' and the price lists chosen.
    Partial Public Class FTarifas

        Private Function RellenaLvTarifas() As Boolean
            Try
                If _StrGridTarifas Is Nothing Then _StrGridTarifas = New DorraLor.XtraGridManager(GridTarifas, _Sesion.Db, "StrT_Tarifas")
                Return _StrGridTarifas.RellenaLista("SELECT TARIFA,DESCRIPCION,TIPO_TARIFA,CH_ACTIVA FROM TB_TARIFAS WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " ORDER BY TARIFA")
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

        Private Function RellenaLista() As Boolean
            Try
                Dim q = _Sesion.Db.SQL
                Dim Sql As String = "SELECT L.TARIFA,L.ARTICULO,A.NOMBRE,L.PESO_MAYOR_A,L.UDS_MAYOR_A,L.ESTADO,L.MARCA,L.PRECIO,L.PRECIO AS PRECIO_ED,L.DIVISA" &
                                    ",L.FECHA_ALTA,L.FECHA_BAJA,L.USUARIO,L.FECHA_CREA,L.ORDEN,L.ORDEN_IMPR,L.OPERACION,L.CONTRATO,L.OBS_LINEA" &
                                    " FROM TB_TARIFA_LIN L LEFT JOIN ARTICULOS A ON A.COD_ARTICULO=L.ARTICULO" &
                                    " WHERE L.EMPRESA=" & q.PonComillas(_ST.Core.Sistema.Empresa.Codigo) &
                                    q.DimeFiltroSucesivo("L", "TARIFA", TTarifa.Text, False, False, ";") &
                                    q.DimeFiltroSucesivo("L", "ARTICULO", TArticulo.Text, False, False, ";")
                If OTipo_0.Checked Then Sql &= " AND (L.CH_OFERTA=0 OR L.CH_OFERTA IS NULL)"
                If OTipo_1.Checked Then Sql &= " AND L.CH_OFERTA=1"
                Sql &= " ORDER BY L.TARIFA,L.ARTICULO,L.ORDEN"
                Return _Sesion.Db.DataGr_RellenaLista(DataGr.StrGr, Nothing, Sql)
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

        ''' <summary>The WHERE condition (without WHERE) of the price row shown at grid row nRow; "" when it cannot be told.</summary>
        Private Function CondiFila(nRow As Integer) As String
            If nRow < 0 OrElse nRow >= DataGr.StrGr.Rows.Count Then Return ""
            Dim r As DataGridViewRow = DataGr.StrGr.Rows(nRow)
            Dim t As String = r.Cells(_ColTarifa).Value & "", a As String = r.Cells(_ColArticulo).Value & ""
            If t = "" OrElse a = "" Then Return ""
            Dim q = _Sesion.Db.SQL
            Return "EMPRESA=" & q.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND TARIFA=" & q.PonComillas(t) & " AND ARTICULO=" & q.PonComillas(a) & " AND ORDEN=" & SL.__DB.__A_Integer(r.Cells(_ColOrden).Value)
        End Function

        ''' <summary>The price lists chosen (or the one in focus), separated by ';'; with Preguntar the user may change them.</summary>
        Private Function DimeTarifas(Preguntar As Boolean) As String
            Dim l As New List(Of String)
            Dim sel As DataTable = If(_StrGridTarifas Is Nothing, Nothing, _StrGridTarifas.Seleccion())
            If sel IsNot Nothing Then
                For Each r As DataRow In sel.Rows
                    If r(0).ToString <> "" Then l.Add(r(0).ToString)
                Next
            End If
            If l.Count = 0 AndAlso TTarifa.Text <> "" Then l.Add(TTarifa.Text)
            Dim s As String = String.Join(";", l)
            If Preguntar AndAlso Not SW.Util.StrInputBox("Tarifas (separadas por ;):", s, False, False, "", False, False, False, False) Then Return ""
            Return s
        End Function

    End Class

End Namespace
