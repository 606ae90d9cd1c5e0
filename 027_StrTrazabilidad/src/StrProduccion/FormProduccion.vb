Namespace StrProduccion
    ''' <summary>
    ''' The production screen of the cut-and-pack line: what was produced on a day (the elements
    ''' with that production date), opened for the task the start names.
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

        Public ReadOnly Property Accion As AccionesInicio
        Friend ReadOnly StrProduccion As __StrProduccion

        Public Sub New(strProduccion As __StrProduccion, Optional accion As AccionesInicio = AccionesInicio.Ninguna)
            MyBase.New(Titulos(accion), "SELECT ID,COD_ARTICULO,Lote,NumCajas,NumUnidades,PESO_BRUTO,TARA,Cantidad,COD_PALET,Destino,DestinoDetalle,FECHA_PROD FROM ELEM_RECEPCION" &
                       " WHERE FECHA_PROD>=@p0 AND FECHA_PROD<@p1 ORDER BY FECHA_PROD", Today, Today.AddDays(1))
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
