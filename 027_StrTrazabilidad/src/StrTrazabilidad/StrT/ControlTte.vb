' Creates rows in the DocControlTte table, opens the modal forms that edit one row or list all of
' them, and declares the table's columns to the schema builder. Nuevo inserts the row and reads
' back its Id in the same SQL batch. It then stamps the creation audit columns for that Id and
' fills the default Estado and reparto flags. PantallaEditar takes that Id to open the edit form.
' Any column passed to Nuevo through Campos must exist among those CargarEstructura declares.
Imports SW

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class AlbV
        Partial Friend Class ControlTte
            ''' <summary>
            ''' Returns the new Id, or 0 when the field arrays differ in size, the insert reads
            ''' nothing back, or an exception is caught; each failure is reported through
            ''' Util.MostrarError. Campos and Valores are parallel arrays: Valores(c) goes into
            ''' column Campos(c), and entries with an empty name are skipped.
            ''' </summary>
            Public Shared Function Nuevo(ByVal Fecha As Date, Optional ByVal TipoDoc As Doc.TiposDocumentos = Doc.TiposDocumentos.AlbV, Optional ByVal EsCompra As Boolean = False,
                                         Optional ByVal Campos() As String = Nothing, Optional ByVal Valores() As String = Nothing) As Integer
                Try
                    Dim Sql As String

                    ' Starts from an empty INSERT template; each ColocarCampoINSERT call adds one
                    ' column and its value. TipoDoc is stored as its enum name, e.g. "AlbV", which
                    ' fills the 4-character TipoDoc column exactly.
                    Sql = "INSERT INTO DocControlTte () VALUES ()"
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Fecha", _Sesion.Db.SQL.A_Fecha(Fecha))
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TipoDoc", TipoDoc.ToString, True)
                    ' CInt(True) is -1 in Visual Basic, so Math.Abs turns True into "1" and False
                    ' into "0" for the BIT column.
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EsCompra", Math.Abs(CInt(EsCompra)).ToString)
                    If Campos IsNot Nothing AndAlso Campos.GetUpperBound(0) >= 0 Then
                        ' Equal upper bounds mean equal lengths, so every name in Campos has a
                        ' matching value.
                        If Campos.GetUpperBound(0) = Valores.GetUpperBound(0) Then
                            For c As Integer = 0 To Campos.GetUpperBound(0)
                                If Not Campos(c) = "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campos(c), Valores(c))
                            Next c
                        Else
                            Util.MostrarError(New Exception("Los campos/valores no tienen el mismo tamaño"))
                            ' Return Nothing in an Integer function yields 0, which the caller
                            ' gets instead of an Id.
                            Return Nothing
                        End If
                    End If
                    ' SCOPE_IDENTITY returns the identity value created by this INSERT in the same
                    ' batch and scope, so the Id read back belongs to this row even when other
                    ' sessions insert at the same time. This only works if Id is an identity
                    ' column.
                    Sql = Sql + ";SELECT Id FROM DocControlTte WHERE Id = SCOPE_IDENTITY();"
                    ' DR stays 0 when the read fails; the function then ends without a Return and
                    ' yields 0.
                    Dim DR As Integer = Nothing
                    Dim Valor() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    If Valor Is Nothing Then
                        Util.MostrarError(New Exception("Error grabando"))
                    Else
                        DR = _Sesion.Db.A_Integer(Valor(0))

                        ' The audit stamp is a separate statement keyed on the new Id: current
                        ' user, local time and machine name. UsuarioCreacion holds 10 characters
                        ' and EquipoCreacion 30.
                        Sql = "UPDATE DocControlTte SET"
                        Sql &= " UsuarioCreacion=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                        Sql &= ",FechaCreacion=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                        Sql &= ",EquipoCreacion=" & _Sesion.Db.SQL.PonComillas(My.Computer.Name)
                        Sql &= " WHERE Id=" & DR.ToString
                        _Sesion.Db.EjecutarSql(Sql)

                        ' These two updates have no Id condition, so they touch every row still
                        ' missing a value, not only the new one. Any row with a null Estado
                        ' becomes 'P'. Any row with neither RepartoPropio nor RepartoExterno set
                        ' gets RepartoPropio=1. They run after the insert so the new row also
                        ' receives these defaults when Campos did not set them.
                        _Sesion.Db.EjecutarSql("UPDATE DocControlTte SET Estado='P' WHERE Estado IS NULL")
                        _Sesion.Db.EjecutarSql("UPDATE DocControlTte SET RepartoPropio=1 WHERE COALESCE(RepartoPropio,0)=0 AND COALESCE(RepartoExterno,0)=0")
                        Return DR
                    End If
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Opens the edit form modally for the given Id and disposes it after it closes.
            ''' Returns True once the dialog returns, or False, the Boolean default, after a
            ''' reported exception.
            ''' </summary>
            Public Shared Function PantallaEditar(ByVal Id As Integer) As Boolean
                Try
                    Dim Formulario As New FAlbVHojaControlTte
                    Formulario.z_Id = Id
                    Formulario.ShowDialog()
                    Formulario.Dispose()
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Same pattern as PantallaEditar, but for the list form, which needs no Id.
            ''' </summary>
            Public Shared Function PantallaLista() As Boolean
                Try
                    Dim Formulario As New FAlbVHojaControlTteLista
                    Formulario.ShowDialog()
                    Formulario.Dispose()
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Registers dbo.DocControlTte with key column Id in BaseDatos; the With block adds
            ''' each column to the table object that IncrementarTablas returns. Returns True, or
            ''' False after a reported exception.
            ''' </summary>
            Friend Shared Function CargarEstructura(ByRef Esquema As SL.__Estructura, ByVal BaseDatos As String) As Boolean
                Try
                    With Esquema.IncrementarTablas(BaseDatos, "dbo", "DocControlTte", "Id")
                        ' Id is declared with different flag arguments from every other column.
                        ' Nuevo reads Id back through SCOPE_IDENTITY, so the database must
                        ' generate its value.
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Id", "INT", 0, 0, 0, True, , True, True)
                        ' The number after the type is 0 for fixed-size types and the width for
                        ' VARCHAR columns. For example, Estado has width 1 and holds the single
                        ' letter 'P' that Nuevo assigns.
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "TipoDoc", "VARCHAR", 4, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "SubTipo", "VARCHAR", 1, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "EsCompra", "BIT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Fecha", "DATETIME", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Referencia", "VARCHAR", 30, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Estado", "VARCHAR", 1, 0, 0, False, "", True, False)

                        'Auditoria
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "UsuarioCreacion", "VARCHAR", 10, 0, 0, False, "", True, False)
                        ' Of the audit columns, Nuevo stamps only UsuarioCreacion, FechaCreacion
                        ' and EquipoCreacion; it does not write the modification, print or
                        ' conformation columns.
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "FechaCreacion", "DATETIME", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "EquipoCreacion", "VARCHAR", 30, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "FechaModificacion", "DATETIME", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "EquipoModificacion", "VARCHAR", 30, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "UsuarioImpresion", "VARCHAR", 10, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "FechaImpresion", "DATETIME", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "NumImpresiones", "INT", 0, 0, 0, False, "", True, False)

                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "UsuarioConformacion", "VARCHAR", 10, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "FechaConformacion", "DATETIME", 0, 0, 0, False, "", True, False)

                        ' RepartoPropio and RepartoExterno form the pair Nuevo checks: when both
                        ' are null or 0 it sets RepartoPropio to 1.
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "RepartoPropio", "BIT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Repartidor", "VARCHAR", 10, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Ruta", "VARCHAR", 10, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Vehiculo", "VARCHAR", 15, 0, 0, False, "", True, False)

                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "RepartoExterno", "BIT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Transportista", "VARCHAR", 18, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "ImpTransporte", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "DocTransporte", "INT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Matricula", "VARCHAR", 15, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Conductor", "VARCHAR", 50, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "DniConductor", "VARCHAR", 15, 0, 0, False, "", True, False)

                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "NumeroLineas", "INT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "KgNetoDoc", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "KgBrutoDoc", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "KgBrutoBascula", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Unidades", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Bultos", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Palets", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Cajas", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "BandejasG", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "BandejasP", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Contenedores", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Carros", "FLOAT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "Perchas", "FLOAT", 0, 0, 0, False, "", True, False)

                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "ObsExternas", "TEXT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "ObsInternas", "TEXT", 0, 0, 0, False, "", True, False)
                        .IncrementarCampos(SL.__DB.TiposConexion.SqlServer, "ObsTransporte", "TEXT", 0, 0, 0, False, "", True, False)
                    End With
                    Return True
                Catch ex As Exception
                    Util.MostrarError(ex)
                End Try
            End Function
        End Class
    End Class
End Class
End Namespace
