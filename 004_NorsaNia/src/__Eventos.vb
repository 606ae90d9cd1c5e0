''' <summary>
''' Events of the masters and documents (UT_Eventos): SQL statements kept by event type (e.g.
''' "M_Clientes") and trigger (e.g. "CrearDespues"), run in order when the trigger happens. Fields
''' of the record are written in the statement as {Campo}; a condition, when given, decides
''' whether the event runs for that record.
''' </summary>
Public Class __Eventos
    Inherits __Maestro

    Public Sub New(cnx As __Conexion, Optional base As __Conexion.BasesDeDatos = __Conexion.BasesDeDatos.Principal)
        MyBase.New(cnx, "Eventos", Crear_DD("UT_Eventos", "EV", "IdEvento", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                           "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Eventos", 0, base)
        CampoOrden = "Orden"
    End Sub

    ''' <summary>The field that holds the event type ("M_" and the master, "Doc_" and the document...).</summary>
    Public ReadOnly Property CampoTipo As String = "Tipo"

    Private Function DtEventos(tipo As String, desencadenador As String) As DataTable
        Return __Consulta.Tabla(Database, "SELECT * FROM " & Tabla & " WHERE Tipo=@p0 AND Desencadenador=@p1 AND FechaAnulacion IS NULL ORDER BY Orden", tipo, desencadenador)
    End Function

    Public Function ExistenEventos(tipo As String, desencadenador As String) As Boolean
        Dim dt As DataTable = DtEventos(tipo, desencadenador)
        Return dt IsNot Nothing AndAlso dt.Rows.Count > 0
    End Function

    ''' <summary>Runs the events of a type and trigger for a record. False when one of them fails.</summary>
    Public Function EjecutarEvento(tipo As String, desencadenador As String, Optional dr As DataRow = Nothing) As Boolean
        Dim dt As DataTable = DtEventos(tipo, desencadenador)
        If dt Is Nothing Then Return True
        Dim ok As Boolean = True
        For Each ev As DataRow In dt.Rows
            Dim condicion As String = ReemplazaCamposRegistro(SL.__DB.__A_Texto(ev("Condicion")), dr)
            If condicion.Trim <> "" AndAlso Not Database.ValidarCondicionExpresionSql(condicion) Then Continue For
            Dim accion As String = ReemplazaCamposRegistro(SL.__DB.__A_Texto(ev("Accion")), dr)
            If accion.Trim = "" Then Continue For
            Try
                Database.EjecutarSql(accion, True)
            Catch ex As Exception
                SW.Util.MostrarError(ex, accion)
                ok = False
            End Try
        Next
        Return ok
    End Function

    ''' <summary>Writes the fields of the record ({Campo}) in a statement as SQL values.</summary>
    Public Function ReemplazaCamposRegistro(texto As String, dr As DataRow) As String
        If dr Is Nothing OrElse texto.IndexOf("{"c) < 0 Then Return texto
        For Each c As DataColumn In dr.Table.Columns
            Dim marca As String = "{" & c.ColumnName & "}"
            If texto.IndexOf(marca, StringComparison.OrdinalIgnoreCase) >= 0 Then
                texto = Microsoft.VisualBasic.Strings.Replace(texto, marca, Database.SQL.FormateaValor(dr(c)), 1, -1, CompareMethod.Text)
            End If
        Next
        Return texto
    End Function

End Class
