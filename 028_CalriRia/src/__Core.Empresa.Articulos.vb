' Provides the article master operations: choosing the VAT type for a purchase or a sale, finding
' the other piece in a quartering definition, prompting the user for an article or a group, and
' building the SQL that lists articles. The class inherits the generic master behaviour. It
' reaches the other masters (Cuarteos, Terceros, Grupos) and the company settings through the core
' object that the constructor stores, so that object must be set before any other method runs.
' Most functions catch their own errors, show them and return an empty string.
Imports StrExtensiones

Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __Articulos
            Inherits NorsaNia.__Maestro

            ''' <summary>
            ''' Binds the master to the ARTICULOS table with alias A and the column names the base
            ''' class uses, then keeps the core for the cross-master lookups below.
            ''' </summary>
            Public Sub New(core_ As __Core)
                MyBase.New(core_.Conexion, "Articulos", NorsaNia.__Maestro.Crear_DD("ARTICULOS", "A", "", "Cod_Articulo", "Nombre", "Usuario_Crea", "Fecha_Crea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 7))
                Me._core = core_
                ' Sets the default columns of the master list, with Tipo_Articulo shown under the
                ' alias Tipo.
                Me.CamposListaDefectoEvdebexMaestro = "Cod_Articulo,Nombre,Familia,Tipo_Articulo AS Tipo,Clase"
            End Sub


            ''' <summary>
            ''' Resolves the VAT type in three steps: the article's own TipoIvaCompra or
            ''' TipoIvaVenta column, then the company default for that direction, then the literal
            ''' RED10. An empty code skips the article lookup, and a read that throws counts as no
            ''' value.
            ''' </summary>
            Public Function DimeTipoIva(esCompra As Boolean, codArticulo As String) As String
                Try
                    Dim tipoIva As String
                    If codArticulo = "" Then
                        tipoIva = ""
                    Else
                        Dim c As String
                        If esCompra Then
                            c = "TipoIvaCompra"
                        Else
                            c = "TipoIvaVenta"
                        End If
                        Try
                            tipoIva = Me._core.Empresa.Articulos.ValorCampo_s(codArticulo, c, False)
                        Catch ex As Exception
                            'Entiendo que no hay valor
                            tipoIva = ""
                        End Try
                    End If
                    ' Example: selling an article whose TipoIvaVenta is empty, in a company with
                    ' no sales default, ends up as RED10.
                    If tipoIva = "" Then
                        If esCompra Then
                            tipoIva = Me._core.Sistema.Empresa.TipoIvaCompraDefecto
                        Else
                            tipoIva = Me._core.Sistema.Empresa.TipoIvaVentaDefecto
                        End If
                        If tipoIva = "" Then tipoIva = "RED10"
                    End If

                    Return tipoIva
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Looks for a quartering row whose parent is CodPadre or the wildcard '*' and in which
            ''' CodHijo is either child, then returns the other child. RespArticuloMediaCanal
            ''' receives that row's ArticuloMediaCanal. Returns an empty string when no row matches
            ''' or on error.
            ''' </summary>
            Public Function DimeArticuloCuarteo(CodPadre As String, CodHijo As String, Optional ByRef RespArticuloMediaCanal As String = "") As String
                Try
                    ' When parent and child are the same code, it is returned at once, before
                    ' RespArticuloMediaCanal is cleared, so the caller's value stays as passed.
                    If CodPadre = CodHijo Then Return CodPadre
                    RespArticuloMediaCanal = ""
                    Dim Cnd As String = "(ArticuloPadre=" & Me._DB.SQL.PonComillas(CodPadre) & " OR ArticuloPadre='*')"
                    Cnd = Cnd & " AND (ArticuloHijo1=" & Me._DB.SQL.PonComillas(CodHijo) & " OR ArticuloHijo2=" & Me._DB.SQL.PonComillas(CodHijo) & ")"
                    ' The field list fixes the order read below: indexes 0 and 1 are the two
                    ' children and index 2 is ArticuloMediaCanal.
                    Dim rw As DataRow = Me._core.Empresa.Cuarteos.Registro_C(Cnd, False, "ArticuloHijo1,ArticuloHijo2,ArticuloMediaCanal,ArticuloPadre")
                    If Not (rw Is Nothing) Then
                        Dim primero As String = rw(0).ToString
                        Dim segundo As String = rw(1).ToString
                        RespArticuloMediaCanal = rw(2).ToString
                        ' The comparison ignores case and surrounding spaces. With children 'A1'
                        ' and 'A2', a CodHijo of 'a1 ' returns 'A2', and a match on 'A2' returns
                        ' 'A1'.
                        If primero.ToUpper.Trim = CodHijo.ToUpper.Trim Then
                            Return segundo
                        Else
                            Return primero
                        End If
                    Else
                        Return ""
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Opens the touch selector of group types, limited to those whose Maestro is
            ''' 'Articulos'.
            ''' </summary>
            Public Function WinPantallaSeleccionarTipoGrupo() As String
                Return Me.Grupos.TiposGrupos.WinPantallaSeleccionarTactil(Nothing, "Maestro='Articulos'", "", "{CampoCodigo}", "", "")
            End Function

            Public Function WinPantallaSeleccionarGrupo(tipoGrupo As String) As String
                ' Without a type there is nothing to filter, so no screen is shown. Otherwise the
                ' type is quoted into the filter and the groups are ordered by Orden, then Grupo.
                If tipoGrupo = "" Then Return ""
                Return Me.Grupos.WinPantallaSeleccionarTactil(Nothing, "TipoGrupo=" & tipoGrupo.SQL_EntreComillas("'"), "", "Orden,Grupo", "Grupo,Nombre", "")
            End Function

            ''' <summary>
            ''' Asks for an article code and returns it directly when DimeNombre finds a name for
            ''' it. Otherwise the text is treated as a fragment, and the user picks from the
            ''' articles whose code or name contains it. An empty answer, which is also what
            ''' InputBox returns on cancel, gives an empty string.
            ''' </summary>
            Public Function Preguntar(Optional Pregunta As String = "", Optional MultiSeleccion As Boolean = False, Optional CodArticuloDefecto As String = "") As String
                Try
                    If Pregunta = "" Then Pregunta = "Introduzca ARTICULO:"
                    Dim Articulo As String = InputBox(Pregunta, , CodArticuloDefecto)
                    If Articulo <> "" Then
                        Dim Nombre As String = Me.DimeNombre(Articulo)
                        If Nombre <> "" Then
                            Return Articulo
                        End If
                        ' Wrapping the text in % lets LIKE match anywhere: typing 'TOM' finds both
                        ' the code 'XTOM1' and the name 'TOMATE'.
                        Dim c As String = ("%" & Articulo & "%").SQL_EntreComillas("'")
                        Dim FGr As New SW.FGrDatos
                        Dim Consulta As String = "SELECT COD_ARTICULO,NOMBRE FROM ARTICULOS WHERE (COD_ARTICULO LIKE " & c & " OR NOMBRE LIKE " & c & ") ORDER BY COD_ARTICULO"
                        FGr.MostrarLista(Me._DB, Consulta, "Seleccione artículo", False, False, True, True, MultiSeleccion, Nothing)
                        Articulo = FGr.Seleccion
                        Return Articulo
                    End If
                    Return ""
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function


            ''' <summary>
            ''' Builds the SELECT used to list articles. It also returns its FROM list and WHERE
            ''' condition through RespTablas and RespCondicion, so callers can compose their own
            ''' query on the same base. Campos and CamposOrden are ByRef and come back filled with
            ''' their defaults when passed empty.
            ''' </summary>
            Public Function DimeSqlListaArticulos(CodTercero As String, FiltroArticulos As String, Optional CamposFiltro As String = "A.COD_ARTICULO,A.NOMBRE",
                Optional ByRef Campos As String = "A.COD_ARTICULO,A.NOMBRE", Optional SoloCompras As Boolean = False, Optional SoloVentas As Boolean = False,
                Optional CondicionAdicional As String = "", Optional IncluirBloqueados As Boolean = False, Optional ByRef CamposOrden As String = "A.NOMBRE",
                Optional ForzarSoloArticulosDelTercero As Boolean = False,
                Optional ByRef RespTablas As String = "", Optional ByRef RespCondicion As String = "") As String
                Try

                    ' The query is restricted to the third party's own articles only when a third
                    ' party code is given, and either the caller forces it or SoloSusArticulos
                    ' reports it for that third party.
                    Dim QuitarDelTercero As Boolean
                    If CodTercero = "" Then
                        QuitarDelTercero = False
                    Else
                        QuitarDelTercero = ForzarSoloArticulosDelTercero
                        If Not QuitarDelTercero Then QuitarDelTercero = Me._core.Empresa.Terceros.SoloSusArticulos(CodTercero)
                    End If

                    If Campos = "" Then Campos = "A.COD_ARTICULO,A.NOMBRE"
                    If CamposOrden = "" Then CamposOrden = "A.NOMBRE"
                    Dim s As String = "SELECT " & Campos & " FROM "
                    RespTablas = "ARTICULOS A"
                    If QuitarDelTercero Then RespTablas = RespTablas & ",TB_DESCRIP_ARTICULOS AT"
                    s = s & RespTablas

                    ' Either branch gives a base condition, so each later part can be joined with
                    ' AND. Blocked articles are those with FECHA_BLOQUEO set.
                    If IncluirBloqueados Then
                        RespCondicion = "A.NOMBRE IS NOT NULL"
                    Else
                        RespCondicion = "A.FECHA_BLOQUEO IS NULL"
                    End If
                    CondicionAdicional = CondicionAdicional.Trim
                    ' An extra condition is used only if it has more than four characters after
                    ' trimming. It gets its own AND unless it already starts with one: 'CLASE=1'
                    ' is joined with an added AND, while 'AND CLASE=1' is appended as it is.
                    If CondicionAdicional.Length > 4 Then
                        If CondicionAdicional.Substring(0, 4).ToUpper <> "AND " Then
                            RespCondicion = RespCondicion & " AND "
                        End If
                        RespCondicion = RespCondicion & " " & CondicionAdicional
                    End If
                    ' With the restriction, the join to TB_DESCRIP_ARTICULOS by article and third
                    ' party replaces the purchase and sale flags, so SoloCompras and SoloVentas
                    ' are ignored.
                    If QuitarDelTercero Then
                        RespCondicion = RespCondicion & " AND AT.COD_ARTICULO=A.COD_ARTICULO"
                        RespCondicion = RespCondicion & " AND AT.COD_TERCERO=" & Me._DB.SQL.PonComillas(CodTercero)
                    Else
                        If SoloCompras Then RespCondicion = RespCondicion & " AND CH_RECEPCION=1"
                        If SoloVentas Then RespCondicion = RespCondicion & " AND CH_VENTAS=1"
                    End If
                    ' Example with no third party, no filter and SoloVentas set: SELECT
                    ' A.COD_ARTICULO,A.NOMBRE FROM ARTICULOS A WHERE A.FECHA_BLOQUEO IS NULL AND
                    ' CH_VENTAS=1 ORDER BY A.NOMBRE.
                    s = s & " WHERE " & RespCondicion
                    If FiltroArticulos <> "" Then
                        ' The text filter goes straight after the condition and searches the
                        ' columns listed in CamposFiltro.
                        s = s & Me._core.Utilidades.DimeCondicionFiltro(CamposFiltro, FiltroArticulos, True)
                    End If
                    s = s & " ORDER BY " & CamposOrden
                    Return s
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function


        End Class

    End Class


End Class
