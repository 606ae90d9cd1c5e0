Namespace StrProduccion
    ''' <summary>
    ''' The production screen of the cut-and-pack line, opened for the task the start names: the
    ''' production orders of the plan with what their rows planned and produced (Produccion), the
    ''' cutting parts (Proceso), or else what was produced on the day (the elements with that
    ''' production date).
    ''' </summary>
    Public Class FormProduccion
        Inherits FListaDatos

        Public Enum AccionesInicio
            Ninguna
            Produccion
            Proceso
            ParteDeEquipos
            EtiquetadoCarroViandaPieza
            EncajadoCarroVianda
            EnfardadoFiambres
        End Enum

        Private Shared ReadOnly Titulos As New Dictionary(Of AccionesInicio, String) From {
            {AccionesInicio.Ninguna, "Producción"}, {AccionesInicio.Produccion, "Órdenes de producción"}, {AccionesInicio.Proceso, "Partes de despiece"},
            {AccionesInicio.ParteDeEquipos, "Parte de equipos"}, {AccionesInicio.EtiquetadoCarroViandaPieza, "Etiquetado de carros de vianda (piezas)"},
            {AccionesInicio.EncajadoCarroVianda, "Encajado de carros de vianda"}, {AccionesInicio.EnfardadoFiambres, "Enfardado de fiambres"}}

        Private Shared ReadOnly Consultas As New Dictionary(Of AccionesInicio, String) From {
            {AccionesInicio.Produccion, "SELECT PT.OrdenProd,OP.Nombre,OP.Fecha,COUNT(*) AS Lineas,SUM(PT.Cajas) AS Cajas,SUM(PT.CajasProd) AS CajasProd," &
                "SUM(PT.Peso_kg) AS Peso_kg,SUM(PT.kgProd) AS kgProd FROM P_OrdenProdPt PT LEFT JOIN P_OrdenProd OP ON OP.OrdenProd=PT.OrdenProd" &
                " WHERE PT.FechaAnulacion IS NULL GROUP BY PT.OrdenProd,OP.Nombre,OP.Fecha ORDER BY OP.Fecha,PT.OrdenProd"},
            {AccionesInicio.Proceso, "SELECT PARTE,NOMBRE,Fecha,Lote,FAMILIA,FECHA_DESPIECE FROM TB_PARTES WHERE Tipo='D' AND FechaAnulacion IS NULL ORDER BY Fecha DESC,PARTE"}}

        Public ReadOnly Property Accion As AccionesInicio
        Friend ReadOnly StrProduccion As __StrProduccion

        Public Sub New(strProduccion As __StrProduccion, Optional accion As AccionesInicio = AccionesInicio.Ninguna)
            MyBase.New(Titulos(accion), "SELECT ID,COD_ARTICULO,Lote,NumCajas,NumUnidades,PESO_BRUTO,TARA,Cantidad,COD_PALET,Destino,DestinoDetalle,FECHA_PROD FROM ELEM_RECEPCION" &
                       " WHERE FECHA_PROD>=@p0 AND FECHA_PROD<@p1 ORDER BY FECHA_PROD", Today, Today.AddDays(1))
            If Consultas.ContainsKey(accion) Then Sql = Consultas(accion) : Valores = {}
            Me.StrProduccion = strProduccion
            Me.Accion = accion
        End Sub
    End Class

    ''' <summary>The production report of the day: units, boxes and kilos produced of each article.</summary>
    Public Class FParteProduccion
        Inherits FListaDatos
        Friend ReadOnly StrProduccion As __StrProduccion

        Public Sub New(strProduccion As __StrProduccion)
            MyBase.New("Parte de producción", "SELECT COD_ARTICULO,COUNT(*) AS Elementos,SUM(NumCajas) AS Cajas,SUM(Cantidad) AS Cantidad,SUM(PESO_BRUTO-COALESCE(TARA,0)) AS Neto" &
                       " FROM ELEM_RECEPCION WHERE FECHA_PROD>=@p0 AND FECHA_PROD<@p1 GROUP BY COD_ARTICULO ORDER BY COD_ARTICULO", Today, Today.AddDays(1))
            Me.StrProduccion = strProduccion
        End Sub
    End Class

    ''' <summary>Entry of raw material into the cut-and-pack line: the program's entry into transformation.</summary>
    Public Class FEntradaTransformacion
        Inherits StrTrazabilidad.FEntradaTransformacion
        Friend ReadOnly StrProduccion As __StrProduccion

        Public Sub New(strProduccion As __StrProduccion)
            Me.StrProduccion = strProduccion
            Text = "Entrada de materia prima (CYE)"
        End Sub
    End Class
End Namespace
