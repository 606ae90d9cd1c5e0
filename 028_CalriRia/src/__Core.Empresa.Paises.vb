' Country, province, acronym and client master lookups built on __Maestro, each composing SQL text
' and running it through the connection's databases. Filling a country lookup loads it in one of
' two ways: from the country table filtered by a role flag, or, for sanitary registration roles,
' from a union of third parties and their centres. It then shows up to three shortcut buttons,
' whose shared click handler copies their text into the lookup stored in their Tag. Province
' methods resolve a province's community, open a selection screen or find the first province
' matching a text. The client class holds the core to reach the third-party and centre tables and
' builds a one-line address from their columns.
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors.Repository
Imports StrConfig
Imports DorraLor
Imports NorsaNia
Imports StrExtensiones
Imports SW

Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __Paises
            Inherits __Maestro

            ''' <summary>
            ''' Rellena un searchlookupedit con los países indicados como origen, crianza, matanza o despiece
            ''' También rellena hasta 3 botones con los más utilizados por por el proveedor indicado
            ''' </summary>
            ''' <param name="sl">searchlookup a rellenar</param>
            ''' <param name="tipo">ori,origen | cri, crianza | mat,matanza | des,despiece</param>
            ''' <param name="proveedor">si no es "" Hasta tres botones quedarán con los países más frecuentes para el proveedor
            ''' Si es "" se ocultan</param>
            ''' <returns></returns>
            Public Function RellenaControlesPais(sl As StrSearchLookupEdit, tipo As String, valorDefecto As String, proveedor As String, b1 As Control, b2 As Control,
                                                 b3 As Control) As Boolean

                ' bDB records whether tipo matched a known role; it starts False, the country
                ' cases set it True, and otherwise the NRS branch either sets it or returns False.
                Dim bDB As Boolean = 0
                Try

                    ' All three buttons are cleared, disabled and hidden before any query, so a
                    ' failed load or an empty provider leaves them hidden rather than showing
                    ' values from a previous call; Nothing buttons are skipped here.
                    If b1 IsNot Nothing Then
                        b1.Text = ""
                        b1.Enabled = False
                        b1.Visible = False
                    End If
                    If b2 IsNot Nothing Then
                        b2.Text = ""
                        b2.Enabled = False
                        b2.Visible = False
                    End If
                    If b3 IsNot Nothing Then
                        b3.Text = ""
                        b3.Enabled = False
                        b3.Visible = False
                    End If

                    Dim strSQL, campoKey, campoDescripcion As String
                    Dim db As SW.__DB
                    ' Country lists key on the Pais column and show Nombre; the NRS branch
                    ' overrides both.
                    campoKey = "Pais" : campoDescripcion = "Nombre"


                    ' Every country role shares this base query; only the role flag in the WHERE
                    ' clause differs, and ORDER BY is appended after the Select so it lands behind
                    ' the filter.
                    strSQL = "SELECT Pais,Nombre FROM " & Tabla

                    Dim i As Integer
                    ' The match ignores case, so "ori", "Origen" and "PAIS_ORIGEN" all pick the
                    ' origin flag; a Nothing tipo throws here and ends in the catch, returning
                    ' False.
                    Select Case tipo.ToUpper

                        Case "PAIS_ORIGEN", "ORIGEN", "ORI"
                            bDB = True
                            strSQL &= " WHERE PAISORIGEN=1"

                        Case "PAIS_CRIANZA", "CRIANZA", "CRI"
                            bDB = True
                            strSQL &= " WHERE PAISCRIANZA=1"

                        Case "PAIS_MATANZA", "MATANZA", "MAT"
                            bDB = True
                            strSQL &= " WHERE PAISMATANZA=1"

                        Case "PAIS_DESPIECE", "DESPIECE", "DES"
                            bDB = True
                            strSQL &= " WHERE PAISDESPIECE=1"

                    End Select

                    strSQL &= " ORDER BY Nombre"

                    ' Country roles read from the Trazabilidad database; any other tipo falls
                    ' through to the sanitary registration lists, which replace strSQL entirely
                    ' and read from Aplicacion.
                    If bDB Then
                        db = Conexion.Db(__Conexion.BasesDeDatos.Trazabilidad)

                    Else
                        ' The first half lists active third parties that have their own sanitary
                        ' registration number; slaughter roles add the CH_MATADERO flag, cut roles
                        ' add nothing, and an unknown tipo returns False before any query runs.
                        strSQL = "SELECT N_REG_SANITARIO,Nombre,Cod_Pais,Pais,cod_tercero FROM tb_terceros where situacion='A' AND N_REG_SANITARIO IS NOT NULL "
                        campoKey = "N_REG_SANITARIO"
                        campoDescripcion = "NOMBRE"
                        Select Case tipo.ToUpper
                            Case "NRS_DESPIECE", "NRS_DES"
                                bDB = True
                            Case "NRS_MATANZA", "NRS_MAT", "NRS_SACRIFICIO"
                                bDB = True
                                strSQL &= " AND CH_MATADERO=1"
                            Case Else
                                Return False
                        End Select

                        ' The second half adds the centres of active third parties, taking the
                        ' centre's country when present and the owner's otherwise through
                        ' COALESCE, so both halves yield the same five columns the UNION needs.
                        strSQL &= " UNION"
                        strSQL &= " SELECT C.N_REG_SANITARIO,C.Nombre,COALESCE(C.Cod_Pais,T.COD_PAIS) COD_PAIS,COALESCE(C.Pais,T.PAIS) Pais ,C.cod_tercero"
                        strSQL &= " FROM tb_terceros T JOIN TB_CENTROS C ON C.COD_TERCERO=T.COD_TERCERO"
                        strSQL &= " WHERE T.situacion='A'"
                        strSQL &= " and C.N_REG_SANITARIO IS NOT NULL"

                        ' The tipo is checked again because the second SELECT has its own WHERE
                        ' clause; the slaughter flag must be repeated on T here or centres of
                        ' non-slaughterhouses would enter the list.
                        Select Case tipo.ToUpper
                            Case "NRS_DESPIECE", "NRS_DES"
                            Case "NRS_MATANZA", "NRS_MAT", "NRS_SACRIFICIO"
                                strSQL &= " AND T.CH_MATADERO=1"
                            Case Else
                                Return False

                        End Select

                        ' A centre whose number equals its owner's number is left out, since the
                        ' first half already lists the owner; e.g. an owner with number A and
                        ' centres with A and B gives rows for A (owner) and B (centre). COALESCE
                        ' turns a null owner number into an empty string so the comparison still
                        ' holds and the centre is kept.
                        strSQL &= " AND COALESCE(T.N_REG_SANITARIO,'')<>C.N_REG_SANITARIO "

                        ' This ORDER BY applies to the whole UNION result, sorting owners and
                        ' centres together by name.
                        strSQL &= " ORDER BY NOMBRE"

                        db = Conexion.Db(__Conexion.BasesDeDatos.Aplicacion)
                    End If

                    If Not bDB Then Return False

                    ' The lookup is filled with the built query on the chosen database using the
                    ' key and description columns and the default value; if loading fails the
                    ' function returns False and the buttons stay hidden.
                    If sl.CargarFuncionesSeleccion("", campoKey, campoDescripcion, db, strSQL, valorDefecto,
                                                               False, "##MantenerValor##", -1, True) Then


                        ' Shortcut buttons are only filled for a non-empty provider; with no rows
                        ' or a Nothing table they remain hidden from the reset above.
                        If proveedor <> "" Then
                            Dim dt As DataTable = dtPaisesProveedor(proveedor, tipo)
                            If dt IsNot Nothing Then

                                ' The loop runs over at most three rows: with five rows i goes 0
                                ' to 2, with one row only 0, and with none the range 0 to -1 runs
                                ' no pass. Each button used here must not be Nothing, or the
                                ' exception is caught and the function returns False after the
                                ' lookup was already loaded.
                                For i = 0 To Math.Min(2, dt.Rows.Count - 1)
                                    Select Case i
                                        Case 0

                                            ' The first column of the provider query becomes the
                                            ' button text, which the click handler later writes
                                            ' into the lookup; the Tag carries the lookup so one
                                            ' shared handler serves all three buttons.
                                            b1.Text = dt.Rows(i)(0).ToString
                                            b1.Visible = True
                                            b1.Enabled = True
                                            b1.Tag = sl
                                            ' Removing before adding keeps a single subscription
                                            ' when the same button is filled by repeated calls;
                                            ' RemoveHandler on a handler that is not attached does
                                            ' nothing.
                                            RemoveHandler b1.Click, AddressOf bPais_Click
                                            AddHandler b1.Click, AddressOf bPais_Click
                                        Case 1

                                            b2.Text = dt.Rows(i)(0).ToString
                                            b2.Visible = True
                                            b2.Enabled = True
                                            b2.Tag = sl
                                            RemoveHandler b2.Click, AddressOf bPais_Click
                                            AddHandler b2.Click, AddressOf bPais_Click
                                        Case 2

                                            b3.Text = dt.Rows(i)(0).ToString
                                            b3.Visible = True
                                            b3.Enabled = True
                                            b3.Tag = sl
                                            RemoveHandler b3.Click, AddressOf bPais_Click
                                            AddHandler b3.Click, AddressOf bPais_Click
                                    End Select


                                Next
                            End If

                        End If

                        Return True
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    ' Any exception is shown to the user and reported as False, so callers cannot
                    ' tell a failure from an unknown tipo.
                    Util.MostrarError(ex, "")
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Copies the clicked button's caption into the lookup stored in its Tag, relying on
            ''' RellenaControlesPais having set both; any exception here, such as a Tag of another
            ''' type, is swallowed without a message.
            ''' </summary>
            Private Sub bPais_Click(sender As Object, e As EventArgs)
                Try
                    Dim b As Control = CType(sender, Control)
                    Dim sl As StrSearchLookupEdit = CType(b.Tag, StrSearchLookupEdit)
                    sl.Text = b.Text

                Catch ex As Exception

                End Try
            End Sub

            ''' <summary>
            ''' Maps the same tipo aliases to a column of ELEM_RECEPCION and returns up to three
            ''' distinct non-null values of it for the provider. Country matanza maps to
            ''' PAIS_SACRIFICIO and NRS matanza to NRS_MATADERO, so column names differ from the
            ''' role words.
            ''' </summary>
            Private Function dtPaisesProveedor(proveedor As String, tipo As String) As DataTable
                Try
                    If proveedor <> "" Then

                        Dim campoTipo, strSQL As String

                        Select Case tipo.ToUpper


                            Case "PAIS_ORIGEN", "ORIGEN", "ORI"
                                campoTipo = "PAIS_ORIGEN"

                            Case "PAIS_CRIANZA", "CRIANZA", "CRI"
                                campoTipo = "PAIS_CRIANZA"

                            Case "PAIS_MATANZA", "MATANZA", "MAT"
                                campoTipo = "PAIS_SACRIFICIO"

                            Case "PAIS_DESPIECE", "DESPIECE", "DES"
                                campoTipo = "PAIS_DESPIECE"

                            Case "NRS_DESPIECE", "NRS_DES"
                                campoTipo = "NRS_DESPIECE"

                            Case "NRS_MATANZA", "NRS_MAT", "NRS_SACRIFICIO"
                                campoTipo = "NRS_MATADERO"

                            Case Else
                                Return Nothing
                        End Select

                        ' DISTINCT with TOP 3 and ORDER BY on the same column returns the first
                        ' three distinct values in the column's sort order, not a count of how
                        ' often each occurs; the provider is quoted with SQL_EntreComillas while
                        ' campoTipo comes only from the fixed list above.
                        strSQL = "SELECT DISTINCT TOP 3 " & campoTipo
                        strSQL &= " FROM ELEM_RECEPCION"
                        strSQL &= " WHERE PROVEEDOR=" & proveedor.SQL_EntreComillas("'")
                        strSQL &= " AND " & campoTipo & " IS NOT NULL"
                        strSQL &= " ORDER BY " & campoTipo

                        ' The single-column table returned here feeds the button captions in
                        ' RellenaControlesPais; an empty provider or unknown tipo returns Nothing,
                        ' which the caller treats as no buttons.
                        Return Conexion.Db(__Conexion.BasesDeDatos.Trazabilidad).DataTable(strSQL, Nothing, "Table", False)
                    Else
                        Return Nothing
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return Nothing
                End Try

            End Function

            ''' <summary>
            ''' Opens the selection screen over the country table and returns the chosen value
            ''' string, or "" on error.
            ''' </summary>
            Public Function Seleccionar(Optional Tipo As String = "", Optional Multiseleccion As Boolean = False, Optional SeleccionarCodigo As Boolean = False) As String
                Try
                    Dim strSQL, resp, campoReturn As String
                    ' With SeleccionarCodigo the query returns the code and the name; otherwise it
                    ' returns only the name.
                    If SeleccionarCodigo Then
                        campoReturn = "Pais,Nombre"
                    Else
                        campoReturn = "Nombre"
                    End If


                    strSQL = "SELECT " & campoReturn & " FROM " & Tabla

                    ' Unlike RellenaControlesPais, this match is case-sensitive and accepts only
                    ' the full PAIS_ names; an empty or other Tipo leaves the list unfiltered.
                    Select Case Tipo
                        Case "PAIS_ORIGEN"
                            strSQL &= " WHERE PAISORIGEN=1"
                        Case "PAIS_CRIANZA"
                            strSQL &= " WHERE PAISCRIANZA=1"
                        Case "PAIS_MATANZA"
                            strSQL &= " WHERE PAISMATANZA=1"
                        Case "PAIS_DESPIECE"
                            strSQL &= " WHERE PAISDESPIECE=1"
                    End Select

                    strSQL &= " ORDER BY Nombre"

                    resp = _DB.WPantalla_Seleccion(strSQL, "Seleccione País", "Pais,Nombre", "",
                                      Multiseleccion, 1, "~", ";", 0, 0, 2000, False)

                    Return resp

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

        End Class

        Public Class __Provincias
            Inherits __Maestro

            ''' <summary>
            ''' The master is defined on the given table with the composite key Pais,Provincia and
            ''' Nombre as description, and lives in the Aplicacion database.
            ''' </summary>
            Public Sub New(cnxE As __Conexion, tablaProvincias As String)
                MyBase.New(cnxE, "Provincias", Crear_DD(tablaProvincias, "L_PROV", "", "Pais,Provincia", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 4),
                               "", 300, __Conexion.BasesDeDatos.Aplicacion)
            End Sub

            ''' <summary>
            ''' Devuelve la Comunidad a la que pertenece una provincia
            ''' </summary>
            ''' <param name="codProvincia"></param>
            ''' <param name="codPais"></param>
            ''' <returns></returns>
            Public Function DimeComunidad(codProvincia As String, Optional codPais As String = "") As String
                ' Returns the Comunidad column of the province row, or "" on error. When codPais
                ' is empty and the same province code exists in several countries, the ORDER BY
                ' decides which country's row comes first.
                Try
                    Dim strSQL As String
                    strSQL = "SELECT Comunidad FROM " & Tabla
                    strSQL &= " WHERE Provincia=" & _DB.SQL.PonComillas(codProvincia)
                    If codPais <> "" Then
                        strSQL &= " AND Pais=" & _DB.SQL.PonComillas(codPais)
                    End If
                    strSQL &= " ORDER BY Pais,Nombre"

                    Return _DB.DimeValorCampo(strSQL)
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Abre una consola de búsqueda para seleccionar la provincia deseada
            ''' </summary>
            ''' <param name="Nombre">Nombre por el cuál filtrar la búsqueda</param>
            ''' <param name="CodPais">Si deseamos filtrar por pais</param>
            ''' <returns>Cod de provincia</returns>
            Public Function Seleccionar(Nombre As String, Optional ByRef CodPais As String = "") As String
                ' Shows the provinces that have a code, optionally limited to CodPais, and passes
                ' Nombre to the screen as the initial search text.
                Try
                    Dim strSQL, resp As String

                    strSQL = "SELECT Provincia,Pais,Nombre,Nombre2 FROM " & Tabla
                    strSQL &= " WHERE PROVINCIA IS NOT NULL"

                    If CodPais <> "" Then
                        strSQL &= " AND PAIS=" & _DB.SQL.PonComillas(CodPais)
                    End If

                    strSQL &= " ORDER BY Pais,Nombre"

                    resp = _DB.WPantalla_Seleccion(strSQL, "Seleccione provincia", "Provincia,Nombre,Nombre2", Nombre, False,
                                                   2, "~", ";", 0, 0, 2000, False)

                    ' An empty response leaves CodPais unchanged and returns ""; otherwise the
                    ' province code is extracted with VCad and CodPais is then overwritten with
                    ' resp.
                    If resp <> "" Then
                        Dim codProv As String = SL.Datos.VCad(resp, "~")
                        CodPais = resp
                        Return codProv
                    Else
                        Return ""
                    End If

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try

            End Function

            ''' <summary>
            ''' Abre una consola de búsqueda para seleccionar la provincia deseada
            ''' </summary>
            ''' <param name="nombre">Nombre por el cuál filtrar la búsqueda</param>
            ''' <param name="codPais">Si deseamos filtrar por pais</param>
            ''' <returns>Cod de provincia</returns>
            Public Function DimeCodProvincia(nombre As String, Optional ByRef codPais As String = "", Optional ByRef respNombre As String = "",
                                         Optional ByRef respNombre2 As String = "") As String
                ' Despite its summary, this opens no screen: it reads the first matching row
                ' directly. The ByRef name outputs are cleared first so a miss returns them empty,
                ' while codPais keeps its input value on a miss.
                Try
                    respNombre = ""
                    respNombre2 = ""

                    Dim strSQL As String

                    strSQL = "SELECT PROVINCIA,PAIS,Nombre,Nombre2 FROM " & Tabla
                    strSQL &= " WHERE PROVINCIA IS NOT NULL"

                    ' A non-empty nombre matches the exact province code or any part of either
                    ' name; e.g. "Mad" matches a Nombre containing "Mad". An empty nombre applies
                    ' no name filter, so the first province by country and name is returned.
                    If nombre <> "" Then
                        strSQL &= " AND (PROVINCIA=" & _DB.SQL.PonComillas(nombre)
                        strSQL &= " OR Nombre LIKE " & _DB.SQL.PonComillas("%" & nombre & "%")
                        strSQL &= " OR Nombre2 LIKE " & _DB.SQL.PonComillas("%" & nombre & "%") & ")"
                    End If

                    If codPais <> "" Then
                        strSQL &= " AND PAIS=" & _DB.SQL.PonComillas(codPais)
                    End If

                    strSQL &= " ORDER BY PAIS,Nombre"

                    ' The four selected columns arrive in query order: code, country, name, second
                    ' name; Nothing means no row matched.
                    Dim aCampos() As Object = _DB.DimeValorCampos(strSQL)

                    If aCampos Is Nothing Then Return ""

                    codPais = aCampos(1).ToString
                    respNombre = aCampos(2).ToString
                    respNombre2 = aCampos(3).ToString

                    Return aCampos(0).ToString

                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

        End Class

        Public Class __Siglas
            Inherits __Maestro

            ''' <summary>
            ''' Siglas is a master keyed by Sigla with Nombre as description, held in the
            ''' Trazabilidad database.
            ''' </summary>
            Public Sub New(cnxS As __Conexion, tablaSiglas As String)
                MyBase.New(cnxS, "Siglas", Crear_DD(tablaSiglas, "L_SIG", "", "Sigla", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "", True, 5),
                               "", 300, __Conexion.BasesDeDatos.Trazabilidad)
            End Sub
        End Class

        Partial Public Class __Clientes
            Inherits __Maestro

            ''' <summary>
            ''' Kept so DimeDireccion can read the third-party and centre table names from the
            ''' company settings.
            ''' </summary>
            Dim _core As __Core
            Public Sub New(core_ As __Core)

                ' The base constructor must run first, so the core is stored only after
                ' MyBase.New; the master reads the V_CLIENTES view keyed by COD_TERCERO.
                MyBase.New(core_.Conexion, "Clientes", Crear_DD("V_CLIENTES", "T", "", "COD_TERCERO", "NOMBRE", "Usuario_Alta", "Fecha_Alta", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 12),
                               "", 300, __Conexion.BasesDeDatos.Aplicacion)

                _core = core_
            End Sub


            ''' <summary>
            ''' Devuelve una dirección en función de cod_tercero o cod_tercero, cod_centro, tipo cliente
            ''' </summary>
            ''' <param name="CodTercero">Cod del tercero. Si se define CodCentro debe estar definido. si no
            ''' se devuelve la dirección del tercero según la tabla terceros (oficina central)</param>
            ''' <param name="CodCentro">Cod del centro. Si no se conoce se devuelve la direccion
            ''' del cliente según la tabla de terceros</param>
            ''' <param name="TipoTercero">Si está definido CodCentro debe estar definido tipo.
            ''' Si no se conoce el tipo se devuelve la dirección del cliente según la tabla de terceros</param>
            ''' <param name="Sigla"></param>
            ''' <param name="Direccion"></param>
            ''' <param name="CodPostal"></param>
            ''' <param name="Poblacion"></param>
            ''' <param name="Provincia"></param>
            ''' <param name="CodPais"></param>
            ''' <param name="Telefono1"></param>
            ''' <returns>False si hubo error, True si no</returns>
            Public Function DimeDireccion(ByRef CodTercero As String, ByRef CodCentro As String, ByRef TipoTercero As String,
                                          Optional ByRef Sigla As String = "", Optional ByRef Direccion As String = "", Optional ByRef CodPostal As String = "",
                                          Optional ByRef Poblacion As String = "", Optional ByRef Provincia As String = "", Optional ByRef CodPais As String = "",
                                          Optional ByRef Telefono1 As String = "") As Boolean

                ' Outputs are reset up front, so an empty CodTercero or a row that is not found
                ' returns True with every field empty; only an exception returns False.
                ' CodTercero, CodCentro and TipoTercero are ByRef but never assigned.
                Try

                    Dim strDir2 As String = ""
                    Dim strDir3 As String = ""
                    Dim strDir4 As String = ""
                    Dim strDir5 As String = ""

                    Sigla = ""
                    Direccion = ""
                    Poblacion = ""
                    CodPostal = ""
                    Poblacion = ""
                    Provincia = ""
                    CodPais = ""
                    Telefono1 = ""

                    If CodTercero <> "" Then

                        ' If either the centre or the type is missing, the third party's own
                        ' address is used; only with all three codes is the centre row read,
                        ' matched on tercero, centro and tipo together.
                        If CodCentro = "" Or TipoTercero = "" Then
                            'El centro o el tipo de tercero no están definidos: dirección de la oficina central
                            Dim strSQL As String = "SELECT SIGLA,DIRECCION,CDPOSTAL,POBLACION,PROVINCIA,COD_PAIS,TELEFONO1,NUMERO,ESCALERA,PISO,LETRA" &
                                        " FROM " & _core.Empresa.TablaTerceros &
                                        " WHERE COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero)


                            ' Columns 7 to 10 (NUMERO, ESCALERA, PISO, LETRA) are kept apart so
                            ' they can be appended to Direccion below.
                            Dim Campos() As Object = _DB.DimeValorCampos(strSQL)
                            If Not Campos Is Nothing Then
                                Sigla = Campos(0).ToString
                                Direccion = Campos(1).ToString
                                CodPostal = Campos(2).ToString
                                Poblacion = Campos(3).ToString
                                Provincia = Campos(4).ToString
                                CodPais = Campos(5).ToString
                                Telefono1 = Campos(6).ToString

                                strDir2 = Campos(7).ToString
                                strDir3 = Campos(8).ToString
                                strDir4 = Campos(9).ToString
                                strDir5 = Campos(10).ToString
                            End If

                        Else

                            Dim strSQL As String = "SELECT SIGLA,DIRECCION,CDPOSTAL,POBLACION,PROVINCIA,COD_PAIS,TELEFONO1,NUMERO,ESCALERA,PISO,LETRA" &
                                            " FROM " & _core.Empresa.TablaCentros &
                                            " WHERE COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero) &
                                            " AND COD_CENTRO=" & _DB.SQL.PonComillas(CodCentro) &
                                            " AND COD_TIPO=" & _DB.SQL.PonComillas(TipoTercero)

                            Dim Campos() As Object = _DB.DimeValorCampos(strSQL)
                            If Not Campos Is Nothing Then

                                Sigla = Campos(0).ToString
                                Direccion = Campos(1).ToString
                                CodPostal = Campos(2).ToString
                                Poblacion = Campos(3).ToString
                                Provincia = Campos(4).ToString
                                CodPais = Campos(5).ToString
                                Telefono1 = Campos(6).ToString

                                strDir2 = Campos(7).ToString
                                strDir3 = Campos(8).ToString
                                strDir4 = Campos(9).ToString
                                strDir5 = Campos(10).ToString
                            End If

                        End If

                        ' The street line is built as the number after a space, staircase and
                        ' floor after hyphens, then the letter; e.g. "Calle Mayor", "12", "", "3",
                        ' "B" gives "Calle Mayor 12-3ºB", and with staircase "A" it gives "Calle
                        ' Mayor 12-A-3ºB".
                        If strDir2 <> "" Then
                            Direccion &= " " & strDir2
                        End If
                        If strDir3 <> "" Then
                            Direccion &= "-" & strDir3
                        End If
                        If strDir4 <> "" Then
                            Direccion &= "-" & strDir4
                            ' The ordinal sign is added only when the floor does not already end
                            ' in º or ª, so "3ª" stays "3ª" rather than becoming "3ªº".
                            If Strings.Right(strDir4, 1) <> "º" And Strings.Right(strDir4, 1) <> "ª" Then Direccion &= "º"
                        End If
                        If strDir5 <> "" Then
                            Direccion &= strDir5
                        End If

                    End If

                    Return True
                Catch ex As Exception
                    ' The message includes the type, third party and centre codes with the full
                    ' exception text before returning False.
                    MsgBox("Error buscando dirección " & TipoTercero & "-" & CodTercero & " - " & CodCentro & ControlChars.NewLine & ex.ToString)
                    Return False
                End Try

            End Function


        End Class

    End Class
End Class
