' Declares on a caller-supplied schema object the column layout of up to three SQL Server tables
' in the dbo schema. One table is keyed by Id alone and the other two by the pair Id and Linea.
' The single Shared method CargarEstructura adds each table only when its name argument is
' non-empty. It then declares every column of that table through a With block on the object
' IncrementarTablas returns. The method keeps no state of its own, so calls on different schema
' objects are independent. It returns True on success; any exception is passed to
' SW.Util.MostrarError and the call returns False.
Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    ''' <summary>
    ''' Adds up to three table definitions to Esquema, in the fixed order TablaC, TablaL, TablaR,
    ''' and returns True once every requested table and column has been declared. Esquema is passed
    ''' ByRef but never reassigned; only methods are called on it. BaseDatos is forwarded unchanged
    ''' to every IncrementarTablas call, so all tables go under one database name. For example,
    ''' TablaC set, TablaL empty and TablaR set declares 120 plus 26, or 146, columns and returns
    ''' True.
    ''' </summary>
    Friend Shared Function CargarEstructura(ByRef Esquema As SL.__Estructura, ByVal BaseDatos As String, ByVal TablaC As String, ByVal TablaL As String, ByVal TablaR As String) As Boolean
        ' The whole body sits in one Try, so a failure in any IncrementarTablas or
        ' IncrementarCampos call stops every declaration after it. Calls already made on Esquema
        ' before the exception are not undone by this method, so the schema object can be left
        ' holding only part of the requested layout.
        Try
            ' The table is declared only when its name is not empty. In Visual Basic a Nothing
            ' string compares equal to an empty string, so passing Nothing also skips the table
            ' quietly instead of raising an exception.
            If TablaC <> "" Then
                ' IncrementarTablas gets the database name, the fixed schema dbo, the table name
                ' and the string Id, with the remaining arguments empty or Nothing. Its return
                ' value is the target of this With block, so every IncrementarCampos call down to
                ' End With applies to this table. The string Id names the only column in this
                ' block whose seventh argument is True.
                With Esquema.IncrementarTablas(BaseDatos, "dbo", TablaC, "Id", "", Nothing, "")
                    ' Each column call passes, in order: the SQL Server connection type, the
                    ' column name, the SQL type as text, a length, two further numbers, and then
                    ' the flags and strings. This Id is the only column in all three tables whose
                    ' tenth argument is True. The ninth argument is True for every column, and the
                    ' seventh is True here because Id is the key named above.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Id", "INT", 0, 0, 0, True, "", True, True, False, "", "", "")
                    ' VARCHAR columns give their maximum length in the fourth argument, here 4.
                    ' BIT, DATETIME, FLOAT and TEXT columns always pass 0 there. The fifth and
                    ' sixth arguments are 0 for every column this method declares, so a new column
                    ' should follow that same shape.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoDoc", "VARCHAR", 4, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "SubTipo", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    ' EsCompra is the first of seven BIT columns. The others are AplicarTasas,
                    ' RepartoPropio, RepartoExterno, TransporteIncrementaDoc,
                    ' PuntoVerdeIncrementaDoc and EsAgrupacion. All seven belong to this table;
                    ' the Id,Linea tables declare no BIT columns.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "EsCompra", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' CodTercero is VARCHAR 12, the same length as TerceroInterno, the last column
                    ' of this block. A value moved between the two therefore fits without
                    ' truncation.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodTercero", "VARCHAR", 12, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoTercero", "VARCHAR", 2, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodCentro", "VARCHAR", 8, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "NombreTercero", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "NombreCentro", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    ' Fecha is the first of twelve DATETIME columns, and all of them are declared
                    ' in this table; the two Id,Linea tables have no DATETIME column. Like the
                    ' other fixed-size types, DATETIME passes 0 as its length.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Fecha", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Referencia", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Estado", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Delegacion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Ejercicio", "VARCHAR", 4, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Serie", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Numero", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaPedido", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "RefPedido", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaEntrega", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "RefAlbaran", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaExpedicion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaCierre", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaFactura", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodFactura", "VARCHAR", 25, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ContadorDia", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' The Usuario, Fecha and Equipo columns from here on come in groups by suffix.
                    ' Creacion and Modificacion have all three. Exportacion, Impresion, Anulacion
                    ' and Conformacion have only the Usuario and Fecha columns. Every Usuario
                    ' column is VARCHAR 10 and every Equipo column is VARCHAR 30, so a value from
                    ' one group fits the same-named column of another.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "UsuarioCreacion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaCreacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "EquipoCreacion", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "UsuarioExportacion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaExportacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "UsuarioModificacion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaModificacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "EquipoModificacion", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "UsuarioImpresion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaImpresion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "UsuarioAnulacion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaAnulacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "MotivoAnulacion", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "NumImpresiones", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "UsuarioConformacion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FechaConformacion", "DATETIME", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' Origen is VARCHAR 1, the same width as SubTipo and Estado declared earlier
                    ' in this block.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Origen", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    ' IdOrigen with TipoOrigen, and IdDestino with TipoDestino, repeat the
                    ' INT-plus-VARCHAR 4 shape of Id and TipoDoc. A TipoDoc value therefore fits
                    ' either Tipo column at full length.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "IdOrigen", "INT", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoOrigen", "VARCHAR", 4, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "IdDestino", "INT", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoDestino", "VARCHAR", 4, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Tarifa", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "FormaPago", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "AplicarTasas", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "SerieIva", "VARCHAR", 2, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoOperacion", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Moneda", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CentroCoste", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodCanal", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodCadena", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
                    ' PDto1 to PDto3, PRappel, PProntoPago and PDtoCab are FLOAT. The line-style
                    ' table declared further down reuses PDto1 to PDto3 and PDtoCab under the same
                    ' names and adds PDto4, PDto5 and PDtoLin. A query joining the two tables
                    ' needs aliases to tell these same-named columns apart.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto1", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto2", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto3", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PRappel", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PProntoPago", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDtoCab", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "RepartoPropio", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Repartidor", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Ruta", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "OrdenRuta", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Agente", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Agente2", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Agente3", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ComercialInterno", "VARCHAR", 10, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "RepartoExterno", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Transportista", "VARCHAR", 18, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpTransporte", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TransporteIncrementaDoc", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpPuntoVerde", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PuntoVerdeIncrementaDoc", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "EsAgrupacion", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "AgrupadoEn", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' Bultos, Palets, Cajas, Unidades and Kgs are FLOAT. The second table also
                    ' declares Unidades but names its counterpart column Kg rather than Kgs. Code
                    ' mapping between the tables cannot rely on identical names for that pair.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Bultos", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Palets", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Cajas", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Unidades", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Kgs", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' ObsExternas is the first of four TEXT columns in this table, and TEXT passes
                    ' 0 as its length like the other fixed-size types. The second table has one
                    ' TEXT column, Observacion; the third has none.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ObsExternas", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ObsInternas", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ObsPreparacion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ObsTransporte", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Vehiculo", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Matricula", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "IdExpediente", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Sigla", "VARCHAR", 2, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Direccion", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Direccion2", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodPostal", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Poblacion", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodPais", "VARCHAR", 4, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodProvincia", "VARCHAR", 4, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Provincia", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Pais", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                    ' CambioEur is followed by amount columns declared in pairs that differ only
                    ' by the suffix Mon or Eur, always with Mon first. This table has nine such
                    ' pairs: ImpBrutoLin, ImpDescLin, ImpNetoLin, ImpDescCab, ImpBase, ImpIva,
                    ' ImpRe, ImpIrpf and ImpTotal. All nine recur under the same names in the
                    ' third table.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CambioEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBrutoLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBrutoLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpNetoLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpNetoLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescCabMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescCabEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBaseMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBaseEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIvaMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIvaEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpReMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpReEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIrpfMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIrpfEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpTotalMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpTotalEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' ImpComAgenteEur and ImpComRepartoEur are the only amount columns with no Mon
                    ' partner in any table. They are declared here and again in the second table,
                    ' but not in the third.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpComAgenteEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpComRepartoEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' TerceroInterno is the 120th and last column declared for this table. After
                    ' End With, the With target is no longer used by this method.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TerceroInterno", "VARCHAR", 12, 0, 0, False, "", True, False, False, "", "", "")
                End With
            End If
            ' The same guard applies to the second table, independently of the first. An empty or
            ' Nothing TablaL skips only this block, whether or not TablaC was declared.
            If TablaL <> "" Then
                ' The key string here is Id,Linea. The two column calls that follow are the only
                ' ones in this block with True in the seventh argument, matching the two names in
                ' that string. Changing the string without changing the flags, or the reverse,
                ' would leave the two out of step.
                With Esquema.IncrementarTablas(BaseDatos, "dbo", TablaL, "Id,Linea", "", Nothing, "")
                    ' Unlike the first table's Id, this Id passes False in the tenth argument, and
                    ' so does Linea. Id has the same name and INT type as the first table's Id,
                    ' and Linea is INT as well.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Id", "INT", 0, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Linea", "INT", 0, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Orden", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' CodArticulo is VARCHAR 20, the same length as Envase, Marca and Lote near
                    ' the end of this block.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodArticulo", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Concepto", "VARCHAR", 70, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Descripcion", "VARCHAR", 100, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoPrecio", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' Unidades and Kg are FLOAT, as are Cantidad and the price and amount columns
                    ' after them. TipoUd and Ud are both VARCHAR 5.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Unidades", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoUd", "VARCHAR", 5, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Kg", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Cantidad", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Ud", "VARCHAR", 5, 0, 0, False, "", True, False, False, "", "", "")
                    ' PrecioMon and PrecioEur open this table's Mon/Eur pairs, again always Mon
                    ' first. Besides the amount pairs shared with the first table, this table adds
                    ' the PrecioNeto and PrecioII pairs and the ImpDesc pair.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PrecioMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PrecioEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBrutoMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBrutoEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' PDto1 to PDto5 and PDtoLin are FLOAT and appear just before the ImpDescLin
                    ' pair. PDtoCab is placed just before the ImpDescCab pair.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto1", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto2", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto3", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto4", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDto5", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDtoLin", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpNetoLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpNetoLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' PDtoCab and the ImpDescCab pair repeat columns of the first table under the
                    ' same names, so each row here carries its own copy of those values.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PDtoCab", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescCabMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescCabEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBaseMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBaseEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PrecioNetoMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PrecioNetoEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' CodIva is VARCHAR 2 here. TipoIva, TipoRe and TipoIrpf are FLOAT and share
                    ' their suffixes with the ImpIva, ImpRe and ImpIrpf pairs below. The third
                    ' table declares the same three Tipo columns.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodIva", "VARCHAR", 2, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoIva", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoRe", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoIrpf", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIvaMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIvaEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpReMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpReEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIrpfMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIrpfEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PrecioIIMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "PrecioIIEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpTotalMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpTotalEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' Estado is VARCHAR 1 in this table as in the first, and CentroCoste is
                    ' VARCHAR 15 in both. A value copied between the tables therefore fits without
                    ' truncation.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Estado", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CentroCoste", "VARCHAR", 15, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Envase", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Marca", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Lote", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpComAgenteEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpComRepartoEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' Observacion is the 57th and last column of this table and its only TEXT
                    ' column.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Observacion", "TEXT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With
            End If
            ' The third table is guarded the same way and is declared even when both earlier names
            ' were empty.
            If TablaR <> "" Then
                ' This table uses the same Id,Linea key string as the second. Its Id and Linea
                ' calls carry the same flags as the second table's.
                With Esquema.IncrementarTablas(BaseDatos, "dbo", TablaR, "Id,Linea", "", Nothing, "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Id", "INT", 0, 0, 0, True, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "Linea", "INT", 0, 0, 0, True, "", True, False, False, "", "", "")
                    ' Each row of this table has CodIva and the three FLOAT rate columns TipoIva,
                    ' TipoRe and TipoIrpf, then only Mon/Eur amount pairs. It declares no article,
                    ' quantity, date, BIT or TEXT columns.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "CodIva", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoIva", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoRe", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "TipoIrpf", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' These pairs follow the first table's order: ImpBrutoLin, ImpDescLin,
                    ' ImpNetoLin, ImpDescCab, then ImpBase through ImpTotal. The ImpDesc pair is
                    ' inserted after ImpDescCab, matching the second table.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBrutoLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBrutoLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpNetoLinMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpNetoLinEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescCabMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescCabEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpDescEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBaseMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpBaseEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIvaMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIvaEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpReMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpReEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIrpfMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpIrpfEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpTotalMon", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                    ' ImpTotalEur closes the 26 columns of this table. That total is Id and Linea,
                    ' CodIva, three rate columns and ten Mon/Eur pairs.
                    .IncrementarCampos(SL.__DB.TiposConexion.Tipo_SQLServer, "ImpTotalEur", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                End With
            End If
            ' This line is reached only when no call threw. True does not mean a table was
            ' declared: with all three names empty, nothing is added and the method still returns
            ' True.
            Return True
        Catch ex As Exception
            ' The exception goes to SW.Util.MostrarError with an empty second argument. Execution
            ' then leaves the Catch and reaches End Function without a Return, so Visual Basic
            ' returns the Boolean default False. That False is the only failure signal the caller
            ' receives.
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

End Class
End Namespace
